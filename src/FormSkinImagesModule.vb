' Loads the window-frame, colour and caption-button skin images into public module fields the
' first time the module is used. Each image is read by key from the shared ResourceManager in
' ResourcesClass. A key that the resource set lacks leaves its field Nothing, because CType of
' Nothing to Bitmap gives Nothing.
Option Strict On
Option Explicit On
Module FormSkinImagesModule
#Region " Form "
  '關閉大小按鈕 背景顏色 前景顏色 上下左下皮膚效果
  Public WindowTop As Bitmap = CType(ResourcesClass.Resources.GetObject("WindowFrameTopUis2"), Bitmap)
  Public WindowLeft As Bitmap = CType(ResourcesClass.Resources.GetObject("WindowFrameLeftUis2"), Bitmap)
  Public WindowRight As Bitmap = CType(ResourcesClass.Resources.GetObject("WindowFrameRightUis2"), Bitmap)
  Public WindowBottom As Bitmap = CType(ResourcesClass.Resources.GetObject("WindowFrameBottomUis2"), Bitmap)
  ''' <summary>
  ''' BackColor and FontColor are read here as Bitmap images, while SkinButton reads its own colours
  ''' as Color values.
  ''' </summary>
  Public WindowBackColor As Bitmap = CType(ResourcesClass.Resources.GetObject("BackColor"), Bitmap)
  Public WindowFontColor As Bitmap = CType(ResourcesClass.Resources.GetObject("FontColor"), Bitmap)
  Public WindowCloseButton As Bitmap = CType(ResourcesClass.Resources.GetObject("ButtonClose"), Bitmap)
  Public WindowMinimizeButton As Bitmap = CType(ResourcesClass.Resources.GetObject("ButtonMinimize"), Bitmap)
  Public WindowMaximizeButton As Bitmap = CType(ResourcesClass.Resources.GetObject("ButtonMaximize"), Bitmap)
#End Region

End Module
