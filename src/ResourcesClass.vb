' Holds one shared ResourceManager bound to the resources of the FinalShot_WB type. It also loads
' the same nine skin images, under the same keys as FormSkinImagesModule, into Shared fields.
Option Strict On
Option Explicit On
Imports System.Resources
Public Class ResourcesClass
  ''' <summary>
  ''' Shared fields initialise in declaration order, so this must stay above the image fields that
  ''' read it, or they would call GetObject on Nothing.
  ''' </summary>
  Public Shared Resources As New ResourceManager(GetType(FinalShot_WB))
#Region " Images "
  Public Shared WindowTop As Bitmap = CType(Resources.GetObject("WindowFrameTopUis2"), Bitmap)
  Public Shared WindowLeft As Bitmap = CType(Resources.GetObject("WindowFrameLeftUis2"), Bitmap)
  Public Shared WindowRight As Bitmap = CType(Resources.GetObject("WindowFrameRightUis2"), Bitmap)
  Public Shared WindowBottom As Bitmap = CType(Resources.GetObject("WindowFrameBottomUis2"), Bitmap)
  Public Shared WindowBackColor As Bitmap = CType(Resources.GetObject("BackColor"), Bitmap)
  Public Shared WindowFontColor As Bitmap = CType(Resources.GetObject("FontColor"), Bitmap)
  Public Shared WindowCloseButton As Bitmap = CType(Resources.GetObject("ButtonClose"), Bitmap)
  Public Shared WindowMinimizeButton As Bitmap = CType(Resources.GetObject("ButtonMinimize"), Bitmap)
  Public Shared WindowMaximizeButton As Bitmap = CType(Resources.GetObject("ButtonMaximize"), Bitmap)
#End Region
End Class
