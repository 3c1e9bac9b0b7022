' Draws a skinned button from one resource strip and reshapes the control to fit the drawn pixels.
' Mouse, key and focus overrides set myButtonState and then call ApplyRegion. ApplyRegion runs
' ScanBitmap, which gets the image for the current state either from a bitmap cached in the temp
' folder or freshly drawn by GetFormBitmap and saved there. ScanBitmap then calls baseScanBitmap,
' which builds a Region from every pixel that differs from the top-left one. The resulting bm and
' reg fields are copied onto BackgroundImage and Region, so a scan must run before either Apply
' method.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Partial Public Class SkinButton

  ''' <summary>
  ''' Runs the parameterless constructor first, then adds the button to Container so it is disposed
  ''' along with it.
  ''' </summary>
  Public Sub New(ByVal Container As System.ComponentModel.IContainer)
    MyClass.New()
    'Required for Windows.Forms Class Composition Designer support
    Container.Add(Me)
  End Sub
  Public Sub New()
    MyBase.New()
    'This call is required by the Component Designer.
    InitializeComponent()
  End Sub

#Region "Declare"
  '相關圖片
  Private reg As Region
  Private bm As Bitmap
  ''' <summary>
  ''' Each button makes its own ResourceManager over the FinalShot_WB resources, and the fields
  ''' below read from it in declaration order, so it must stay above them.
  ''' </summary>
  Private Resources As New System.Resources.ResourceManager(GetType(FinalShot_WB))
  ''' <summary>
  ''' The strip holds five equal-width frames side by side; GetFormBitmap reads frame 0 for Normal,
  ''' frame 1 for MouseDown and frame 4 for MouseHover.
  ''' </summary>
  Private myButtonBitmap As Bitmap = CType(Resources.GetObject("Button"), Bitmap)
  Private myForeColor As Color = CType(Resources.GetObject("Button_ForeColor"), Color)
  Private myHighLightColor As Color = CType(Resources.GetObject("Button_HighLightForeColor"), Color)
  
  ''' <summary>
  ''' These are cap and tile widths in pixels within one frame. A missing key gives 0 through
  ''' CShort(Nothing), and a 0 middle width makes the tile count non-finite, so CInt throws inside
  ''' GetFormBitmap's Try.
  ''' </summary>
  Private myLeftWidth As Short = CShort(Resources.GetObject("Button_LeftWidth"))
  Private myRightWidth As Short = CShort(Resources.GetObject("Button_RightWidth"))
  ''' <summary>
  ''' MiddleX is the tile's x offset from the left edge of its frame.
  ''' </summary>
  Private myMiddleX As Short = CShort(Resources.GetObject("Button_MiddleX"))
  Private myMiddleWidth As Short = CShort(Resources.GetObject("Button_MiddleWidth"))
  Private myDivNo As Short = 5
  '3種按鈕狀態列舉
  Private Enum ButtonState
    Normal = 1
    MouseDown = 2
    MouseHover = 3
  End Enum
  '目前按鈕狀態
  Private myButtonState As ButtonState = ButtonState.Normal
  Private myButtonText As String
  ''' <summary>
  ''' Set when drawing threw, so that ScanBitmap does not write the failed image to the cache.
  ''' </summary>
  Private myDrawFailed As Boolean
#End Region

#Region "Handle Events"
  ''' <summary>
  ''' Each handler calls the base method first, so the control's own events are raised before the
  ''' redraw.
  ''' </summary>
  Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
    MyBase.OnMouseEnter(e)
    myButtonState = ButtonState.MouseHover
    ApplyRegion()
  End Sub
  ''' <summary>
  ''' Gaining focus shows the hover frame, and OnLeave returns the button to Normal when focus goes.
  ''' </summary>
  Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
    MyBase.OnEnter(e)
    myButtonState = ButtonState.MouseHover
    ApplyRegion()
  End Sub
  Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
    MyBase.OnLeave(e)
    myButtonState = ButtonState.Normal
    ApplyRegion()
  End Sub
  Protected Overrides Sub OnKeyDown(ByVal kevent As System.Windows.Forms.KeyEventArgs)
    MyBase.OnKeyDown(kevent)
    ' Only Enter and Space show the pressed frame, but releasing any key returns the button to
    ' hover.
    If kevent.KeyCode = System.Windows.Forms.Keys.Enter _
       Or kevent.KeyCode = System.Windows.Forms.Keys.Space Then
      myButtonState = ButtonState.MouseDown
      ApplyRegion()
    End If
  End Sub
  Protected Overrides Sub OnKeyUp(ByVal kevent As System.Windows.Forms.KeyEventArgs)
    MyBase.OnKeyUp(kevent)
    myButtonState = ButtonState.MouseHover
    ApplyRegion()
  End Sub
  Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
    MyBase.OnMouseLeave(e)
    ' A focused button keeps its hover frame after the pointer leaves.
    If Not Focused Then
      myButtonState = ButtonState.Normal
      ApplyRegion()
    End If
  End Sub
  Protected Overrides Sub OnMouseDown(ByVal mevent As MouseEventArgs)
    MyBase.OnMouseDown(mevent)
    myButtonState = ButtonState.MouseDown
    ApplyRegion()
  End Sub
  Protected Overrides Sub OnMouseUp(ByVal mevent As MouseEventArgs)
    MyBase.OnMouseUp(mevent)
    myButtonState = ButtonState.MouseHover
    ApplyRegion()
  End Sub
#End Region

#Region "Methods"
  ''' <summary>
  ''' The order matters: ScanBitmap fills bm and reg, and the two Apply calls then write them out.
  ''' BackgroundImage and Region are properties passed ByRef, so VB copies each new value back into
  ''' its property when the call returns.
  ''' </summary>
  Public Sub ApplyRegion()
    myButtonText = Text
    Call ScanBitmap(Me.Size)
    Call ApplyScannedBitmap(Me.BackgroundImage)
    Call ApplyScannedBitmapRegion(Me.Region)
  End Sub
  '取得按鈕外觀
  Public Shadows Function GetFormBitmap(ByVal ButtonSize As Size) As Bitmap
    ' Returns a new bitmap of ButtonSize. After a caught exception, the partly drawn bitmap is
    ' still returned.
    Dim gMain As Graphics, bmMain As New Bitmap(ButtonSize.Width, ButtonSize.Height)

    gMain = Graphics.FromImage(bmMain)
    myDrawFailed = False
    Try
      Dim rtCaptionLeft As New Rectangle, rtCaptionRight As Rectangle
      Dim myDivNo As Short = 5

      Select Case myButtonState
        Case ButtonState.Normal
          'draw left
          Dim rtSrc As New Rectangle(0, 0, myLeftWidth, myButtonBitmap.Height)
          gMain.DrawImage(myButtonBitmap, New Rectangle(0, 0, rtSrc.Width, rtSrc.Height), rtSrc, GraphicsUnit.Pixel)

          'draw middle
          Dim temp As Double = (ButtonSize.Width - myRightWidth) / myMiddleWidth
          Dim nCaptionCur As Integer = myMiddleWidth
          Dim rtMiddle As New Rectangle(myMiddleX, 0, myMiddleWidth, myButtonBitmap.Height)
          For nPos As Integer = 1 To CInt(temp)
            gMain.DrawImage(myButtonBitmap, New Rectangle(nCaptionCur, 0, myMiddleWidth, myButtonBitmap.Height), rtMiddle, GraphicsUnit.Pixel)
            nCaptionCur += myMiddleWidth
          Next
          If temp <> Math.Truncate(temp) Then
            gMain.DrawImage(myButtonBitmap, New Rectangle(nCaptionCur, 0, myMiddleWidth, myButtonBitmap.Height), rtMiddle, GraphicsUnit.Pixel)
          End If
          ''''draw right
          rtCaptionRight = New Rectangle(myButtonBitmap.Width / 5 - myRightWidth, 0, myRightWidth, myButtonBitmap.Height)
          gMain.DrawImage(myButtonBitmap, New Rectangle(ButtonSize.Width - rtCaptionRight.Width, 0, rtCaptionRight.Width, rtCaptionRight.Height), rtCaptionRight, GraphicsUnit.Pixel)

        Case ButtonState.MouseDown
          ' Uses the same layout as Normal with every source x shifted by whole frames. For
          ' example, a 500-pixel strip gives frames 100 wide, so this state reads from x 100 and
          ' hover reads from x 400.
          Dim nCaptionStartX As Integer = CInt(myButtonBitmap.Width / 5 * 1)
          Dim rtCaptionDown As New Rectangle(nCaptionStartX, 0, myLeftWidth, myButtonBitmap.Height)
          gMain.DrawImage(myButtonBitmap, New Rectangle(0, 0, rtCaptionDown.Width, rtCaptionDown.Height), rtCaptionDown, GraphicsUnit.Pixel)
          Dim temp As Double = (ButtonSize.Width - myRightWidth) / myMiddleWidth
          Dim nCaptionCur As Integer = myMiddleWidth
          Dim rtMiddle As New Rectangle(nCaptionStartX + myMiddleX, 0, myMiddleWidth, myButtonBitmap.Height)
          For nPos As Integer = 1 To CInt(temp)
            gMain.DrawImage(myButtonBitmap, New Rectangle(nCaptionCur, 0, myMiddleWidth, myButtonBitmap.Height), rtMiddle, GraphicsUnit.Pixel)
            nCaptionCur += myMiddleWidth
          Next
          If temp <> Math.Truncate(temp) Then
            gMain.DrawImage(myButtonBitmap, New Rectangle(nCaptionCur, 0, myMiddleWidth, myButtonBitmap.Height), rtMiddle, GraphicsUnit.Pixel)
          End If
          rtCaptionRight = New Rectangle(CInt(nCaptionStartX + myButtonBitmap.Width / 5 - myRightWidth), 0, myRightWidth, myButtonBitmap.Height)
          'draw right
          gMain.DrawImage(myButtonBitmap, New Rectangle(ButtonSize.Width - rtCaptionRight.Width, 0, rtCaptionRight.Width, rtCaptionRight.Height), rtCaptionRight, GraphicsUnit.Pixel)

        Case ButtonState.MouseHover
          Dim nCaptionStartX As Integer = CInt(myButtonBitmap.Width / 5 * 4)
          Dim rtCaptionDown As New Rectangle(nCaptionStartX, 0, myLeftWidth, myButtonBitmap.Height)
          gMain.DrawImage(myButtonBitmap, New Rectangle(0, 0, rtCaptionDown.Width, rtCaptionDown.Height), rtCaptionDown, GraphicsUnit.Pixel)
          Dim temp As Double = (ButtonSize.Width - myRightWidth) / myMiddleWidth
          Dim nCaptionCur As Integer = myMiddleWidth
          Dim rtMiddle As New Rectangle(nCaptionStartX + myMiddleX, 0, myMiddleWidth, myButtonBitmap.Height)
          For nPos As Integer = 1 To CInt(temp)
            gMain.DrawImage(myButtonBitmap, New Rectangle(nCaptionCur, 0, myMiddleWidth, myButtonBitmap.Height), rtMiddle, GraphicsUnit.Pixel)
            nCaptionCur += myMiddleWidth
          Next
          If temp <> Math.Truncate(temp) Then
            gMain.DrawImage(myButtonBitmap, New Rectangle(nCaptionCur, 0, myMiddleWidth, myButtonBitmap.Height), rtMiddle, GraphicsUnit.Pixel)
          End If
          rtCaptionRight = New Rectangle(CInt(nCaptionStartX + myButtonBitmap.Width / 5 - myRightWidth), 0, myRightWidth, myButtonBitmap.Height)
          'draw right
          gMain.DrawImage(myButtonBitmap, New Rectangle(ButtonSize.Width - rtCaptionRight.Width, 0, rtCaptionRight.Width, rtCaptionRight.Height), rtCaptionRight, GraphicsUnit.Pixel)
      End Select
    Catch ex As System.Exception
      ' The error message is shown to the user, and myDrawFailed keeps this image out of the
      ' cache.
      myDrawFailed = True
      MsgBox(ex.Message)
    End Try
    gMain.Dispose()
    Return bmMain
  End Function
  Public Sub ScanBitmap(ByVal ButtonSize As Size)
    Dim imgBitmap As Bitmap
    Dim ImgName As String = ""
    If myButtonState = ButtonState.Normal Then
      ' The cache name is the control's Name plus a state suffix, so buttons sharing a Name share
      ' files; size is checked separately below.
      ImgName = Me.Name + "_N"
    ElseIf myButtonState = ButtonState.MouseDown Then
      ImgName = Me.Name + "_D"
    ElseIf myButtonState = ButtonState.MouseHover Then
      ImgName = Me.Name + "_H"
    End If
    If System.IO.File.Exists(System.IO.Path.GetTempPath + "\" + ImgName + ".bmp") Then
      'Make sure all the buttons have the same size here.
      'Otherwise the transparent color will be a mess.
      '使用File.Exists方法檢查要開啟的文件是否存在。

      imgBitmap = New Bitmap(System.IO.Path.GetTempPath + "\" + ImgName + ".bmp")
      ' A cached file of the wrong size is disposed and the image redrawn, but the redraw is not
      ' saved, so the old file stays on disk.
      If imgBitmap.Size <> ButtonSize Then
        imgBitmap.Dispose()
        imgBitmap = GetFormBitmap(ButtonSize)
      End If
    Else
      imgBitmap = GetFormBitmap(ButtonSize)
      If Not myDrawFailed Then
        imgBitmap.Save(System.IO.Path.GetTempPath + "\" + ImgName + ".bmp", System.Drawing.Imaging.ImageFormat.Bmp)
      End If
    End If
    If Not imgBitmap Is Nothing Then
      ' The top-left pixel sets the transparent colour, and every pixel matching it anywhere in
      ' the image is left out of the region.
      Call baseScanBitmap(imgBitmap, imgBitmap.GetPixel(0, 0))
    End If
  End Sub
  Private Sub baseScanBitmap(ByVal imgBitmap As Bitmap, ByVal TransparentColor As Color)
    Dim bkColor As Color
    Dim StartCursor As Integer = -1, StopCursor As Integer = -1, j As Integer, i As Integer
    Dim tempReg, TransparentRegion As Region
    If Not imgBitmap Is Nothing Then
      ' bm keeps this bitmap so that ApplyScannedBitmap can hand it to BackgroundImage.
      bm = imgBitmap
      ' Starts empty; each run of non-transparent pixels is unioned in as a one-pixel-high
      ' rectangle.
      reg = New Region(New Rectangle(0, 0, 0, 0))
      bkColor = TransparentColor
      For j = 0 To imgBitmap.Height - 1
        StartCursor = -1
        StopCursor = -1
        ' i runs one column past the last as a sentinel that closes a run reaching the right edge.
        ' For example, a 5-pixel row T X X T X gives a run at x 1 with width 2 and another at x 4
        ' with width 1.
        For i = 0 To imgBitmap.Width
          If i = imgBitmap.Width Then
            If Not StartCursor = -1 Then
              StopCursor = i
              tempReg = New Region(New Rectangle(StartCursor, j, StopCursor - StartCursor, 1))
              reg.Union(tempReg)
              tempReg.Dispose()
              tempReg = Nothing
            End If
          ElseIf Not imgBitmap.GetPixel(i, j).Equals(bkColor) Then
            If StartCursor = -1 Then StartCursor = i
          ElseIf imgBitmap.GetPixel(i, j).Equals(bkColor) Then
            If Not StartCursor = -1 Then
              StopCursor = i
              TransparentRegion = New Region(New Rectangle(StartCursor, j, StopCursor - StartCursor, 1))
              reg.Union(TransparentRegion)
              TransparentRegion.Dispose()
              TransparentRegion = Nothing
              StartCursor = -1
              StopCursor = -1
            End If
          End If
        Next i
      Next j
    End If
  End Sub
  Public Sub ApplyScannedBitmap(ByRef oldImgBitmap As Bitmap)
    ' Hands out bm itself, so BackgroundImage and bm refer to the same Bitmap.
    oldImgBitmap = bm
  End Sub
  Public Sub ApplyScannedBitmapRegion(ByRef rgnRegion As Region)
    ' Region gets a clone, so the control and the reg field hold separate Region objects; reg must
    ' already be set by a scan, because Clone cannot be called on Nothing.
    rgnRegion = reg.Clone
  End Sub
#End Region


End Class
