' Draws a window skin from resource images onto a bitmap the size of the form, uses that bitmap as
' the form's background, and cuts the form's window region down to the pixels that differ from the
' bitmap's top-left color. OnLoad calls ScanBitmap, which takes a cached copy from the temp folder
' or calls GetFormBitmap, then hands the result to baseScanBitmap. baseScanBitmap fills the shared
' fields bm and reg, which ApplyScannedBitmap and ApplyScannedBitmapRegion then copy into
' BackgroundImage and Region, so a scan must come before either apply call. The mouse handlers
' hit-test three caption button areas measured from the right edge, draw sprite frames for hover
' and press, and on release close, maximize or minimize the form. Maximizing runs the
' scan-and-apply chain again for the new size.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.IO
Imports System.Resources
Public Class SkinForm
    ''' <summary>
    ''' Designer-style constructor: runs this class's parameterless constructor first, so the skin
    ''' fields and designer controls exist, then adds the form to the given container so it is
    ''' disposed along with it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Union of one-pixel-high rectangles built by baseScanBitmap; ApplyScannedBitmapRegion gives
    ''' out a clone, so this instance stays owned here and is replaced on the next scan.
    ''' </summary>
    Private reg As Region 'The complete region I made
    ''' <summary>
    ''' The last bitmap passed to baseScanBitmap, held as the same object rather than a copy;
    ''' ApplyScannedBitmap assigns it to the caller's variable.
    ''' </summary>
    Private bm As Bitmap 'Something to draw to ;)
    Private Button_Close_Y As Short = 0
    Private Button_Close_X As Short = 0
    ''' <summary>
    ''' Every skin image and number below is looked up by name from the resources tied to
    ''' FinalShot_WB; these initializers run during construction, after MyBase.New and before
    ''' InitializeComponent.
    ''' </summary>
    Private Resources As New ResourceManager(GetType(FinalShot_WB))
    ''' <summary>
    ''' GetFormBitmap draws only the first 1/SkinDiv of each frame image: the leading part of the
    ''' width for the left and right images, and of the height for the top and bottom images.
    ''' GetObject returns an Image, which is narrowed to Bitmap by implicit conversion.
    ''' </summary>
    Private WindowTop As Bitmap = CType(Resources.GetObject("WindowFrameTopUis2"), Image)
    Private WindowLeft As Bitmap = CType(Resources.GetObject("WindowFrameLeftUis2"), Image)
    Private WindowRight As Bitmap = CType(Resources.GetObject("WindowFrameRightUis2"), Image)
    Private WindowBottom As Bitmap = CType(Resources.GetObject("WindowFrameBottomUis2"), Image)
    ''' <summary>
    ''' Pixel (0,0) of this image supplies the solid fill color, and the whole image is also tiled
    ''' over the interior.
    ''' </summary>
    Private WindowBackColor As Bitmap = CType(Resources.GetObject("BackColor"), Image)
    Private WindowFontColor As Bitmap = CType(Resources.GetObject("FontColor"), Image)
    ''' <summary>
    ''' Each button image is a horizontal strip of DivNo equal frames: frame 0 is drawn normally,
    ''' frame 1 on hover and frame 2 while pressed. Magenta pixels are made transparent before each
    ''' draw.
    ''' </summary>
    Private WindowCloseButton As Bitmap = CType(Resources.GetObject("ButtonClose"), Image)
    Private WindowMinimizeButton As Bitmap = CType(Resources.GetObject("ButtonMinimize"), Image)
    Private WindowMaximizeButton As Bitmap = CType(Resources.GetObject("ButtonMaximize"), Image)
    ''' <summary>
    ''' Pixel metrics read from resources; a missing entry comes back as Nothing, which CInt turns
    ''' into 0. TopLeftWidth2 and TopRightWidth2 are the widths of the end pieces cut from
    ''' WindowTop, and TopMiddleX with TopMiddleWidth is the slice repeated between them.
    ''' </summary>
    Private TopLeftWidth2 As Short = CInt(Resources.GetObject("TopLeftWidth2"))
    Private TopMiddleX As Short = CInt(Resources.GetObject("TopMiddleX"))
    Private TopMiddleWidth As Short = CInt(Resources.GetObject("TopMiddleWidth"))
    Private TopRightWidth2 As Short = CInt(Resources.GetObject("TopRightWidth2"))
    ''' <summary>
    ''' Each Y and Height pair chooses the vertical slice of a side image that is repeated down that
    ''' edge.
    ''' </summary>
    Private LeftY As Short = CInt(Resources.GetObject("LeftY"))
    Private LeftHeight As Short = CInt(Resources.GetObject("LeftHeight"))
    Private RightY As Short = CInt(Resources.GetObject("RightY"))
    Private RightHeight As Short = CInt(Resources.GetObject("RightHeight"))
    ''' <summary>
    ''' The bottom edge uses the same layout as the top: two fixed end pieces from WindowBottom and
    ''' a middle slice repeated between them.
    ''' </summary>
    Private BottomLeftWidth2 As Short = CInt(Resources.GetObject("BottomLeftWidth2"))
    Private BottomMiddleX As Short = CInt(Resources.GetObject("BottomMiddleX"))
    Private BottomMiddleWidth As Short = CInt(Resources.GetObject("BottomMiddleWidth"))
    Private BottomRightWidth2 As Short = CInt(Resources.GetObject("BottomRightWidth2"))
    ''' <summary>
    ''' X is measured leftward from the form's right edge and Y downward from the top, so the
    ''' buttons stay anchored to the right at any width; DivNo is the number of frames in the strip.
    ''' </summary>
    Private CloseButtonDivNo As Short = CInt(Resources.GetObject("CloseButtonDivNo"))
    Private CloseButtonY As Short = CInt(Resources.GetObject("CloseButtonY"))
    Private CloseButtonX As Short = CInt(Resources.GetObject("CloseButtonX"))
    Private MinimizeButtonDivNo As Short = CInt(Resources.GetObject("MinimizeButtonDivNo"))
    Private MinimizeButtonY As Short = CInt(Resources.GetObject("MinimizeButtonY"))
    Private MinimizeButtonX As Short = CInt(Resources.GetObject("MinimizeButtonX"))
    Private MaximizeButtonDivNo As Short = CInt(Resources.GetObject("MaximizeButtonDivNo"))
    Private MaximizeButtonY As Short = CInt(Resources.GetObject("MaximizeButtonY"))
    Private MaximizeButtonX As Short = CInt(Resources.GetObject("MaximizeButtonX"))
    ''' <summary>
    ''' Divisor applied to the frame images' width or height to get the size of the part that is
    ''' actually drawn.
    ''' </summary>
    Private SkinDiv As Short = CInt(Resources.GetObject("SkinDiv"))

    Private m_SkinApplyAllControls As Boolean = True
    Private m_SkinDrawFailed As Boolean = False

    ''' <summary>
    ''' The background and region are built here for the Size at load time, and rebuilt when the
    ''' maximize area is released.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' ResizeRedraw makes any size change repaint the whole client area, not only the newly
        ' exposed part.
        SetStyle(ControlStyles.ResizeRedraw, True)
        ' User painting with double buffering avoids flicker. Button frames that the mouse
        ' handlers draw straight to the screen are replaced by the background image, with its
        ' frame-0 buttons, on the next paint.
        SetStyle(ControlStyles.UserPaint Or _
        ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        ' Scan the bitmap
        ScanBitmap(Size)
        ' Now, apply this to your Form here. In this example, I will create
        ' a form that is just an image. (This was the main reason why I created
        ' the regionalised buttons
        ApplyScannedBitmap(Me.BackgroundImage)
        ' Both Apply methods take their argument ByRef, and Visual Basic writes the assigned value
        ' back into the BackgroundImage and Region properties after each call. They depend on bm
        ' and reg, so they must follow ScanBitmap.
        ApplyScannedBitmapRegion(Me.Region)
        ' Only direct children are visited, not controls nested inside containers. cnt is typed
        ' Object, so ApplyRegion is bound late, at run time, on each SkinButton or SkinTextBox.
        For Each cnt As Object In Me.Controls
            If TypeOf cnt Is SkinButton Then
                cnt.ApplyRegion()
            ElseIf TypeOf cnt Is SkinTextBox Then
                cnt.ApplyRegion()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Draws the pressed frame of whichever button is under the pointer, straight onto the screen;
    ''' the button's action waits for OnMouseUp.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)
        If WindowCloseButton IsNot Nothing Then
            ' The hit box is one frame wide, starting at Width - CloseButtonX, and every bound is
            ' strict. Example: a 60-wide strip, CloseButtonDivNo 3, CloseButtonX 30 and a form 400
            ' wide give X strictly between 370 and 390, and Y must lie strictly between
            ' CloseButtonY and CloseButtonY plus the strip height.
            If e.X > Me.Width - CloseButtonX And e.X < Me.Width - (CloseButtonX - WindowCloseButton.Width / CloseButtonDivNo) And e.Y < CloseButtonY + WindowCloseButton.Height And e.Y > CloseButtonY Then
                ' Frame 2 starts two frame widths into the strip: x 40 and width 20 in the
                ' 60-wide, 3-frame example. The Double results are rounded to Integer by implicit
                ' conversion.
                Dim SpriteSelectR As New Rectangle(WindowCloseButton.Width / CloseButtonDivNo * 2, 0, WindowCloseButton.Width / CloseButtonDivNo, WindowCloseButton.Height)
                ' Magenta pixels become transparent so the frame beneath shows around the button
                ' shape.
                WindowCloseButton.MakeTransparent(Color.FromArgb(255, 0, 255))
                ' Drawing through CreateGraphics bypasses OnPaint, so the pressed look lasts only
                ' until the form next repaints.
                Using Gr As Graphics = Me.CreateGraphics
                    Gr.DrawImage(WindowCloseButton, New Rectangle(Me.Width - CloseButtonX, CloseButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)
                End Using
            End If
        End If
        ' Unlike the close button, which is tested whenever its image loaded, the minimize and
        ' maximize buttons respond only while MinimizeBox or MaximizeBox is set.
        If WindowMinimizeButton IsNot Nothing And MinimizeBox Then
            If e.X > Me.Width - MinimizeButtonX And e.X < Me.Width - (MinimizeButtonX - WindowMinimizeButton.Width / MinimizeButtonDivNo) And e.Y < MinimizeButtonY + WindowMinimizeButton.Height And e.Y > MinimizeButtonY Then
                Dim SpriteSelectR As New Rectangle(WindowMinimizeButton.Width / MinimizeButtonDivNo * 2, 0, WindowMinimizeButton.Width / MinimizeButtonDivNo, WindowMinimizeButton.Height)
                WindowMinimizeButton.MakeTransparent(Color.FromArgb(255, 0, 255))
                Using Gr As Graphics = Me.CreateGraphics
                    Gr.DrawImage(WindowMinimizeButton, New Rectangle(Me.Width - MinimizeButtonX, MinimizeButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)
                End Using
            End If
        End If
        If WindowMaximizeButton IsNot Nothing And MaximizeBox Then
            If e.X > Me.Width - MaximizeButtonX And e.X < Me.Width - (MaximizeButtonX - WindowMaximizeButton.Width / MaximizeButtonDivNo) And e.Y < MaximizeButtonY + WindowMaximizeButton.Height And e.Y > MaximizeButtonY Then
                Dim SpriteSelectR As New Rectangle(WindowMaximizeButton.Width / MaximizeButtonDivNo * 2, 0, WindowMaximizeButton.Width / MaximizeButtonDivNo, WindowMaximizeButton.Height)
                WindowMaximizeButton.MakeTransparent(Color.FromArgb(255, 0, 255))
                Using Gr As Graphics = Me.CreateGraphics
                    Gr.DrawImage(WindowMaximizeButton, New Rectangle(Me.Width - MaximizeButtonX, MaximizeButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts on release inside a button's hit box, using the same strict bounds as OnMouseDown; only
    ''' the release position is checked, not where the press began.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp(e)
        If WindowCloseButton IsNot Nothing Then
            If e.X > Me.Width - CloseButtonX And e.X < Me.Width - (CloseButtonX - WindowCloseButton.Width / CloseButtonDivNo) And e.Y < CloseButtonY + WindowCloseButton.Height And e.Y > CloseButtonY Then
                Me.Close()
            End If
        End If
        If WindowMaximizeButton IsNot Nothing And MaximizeBox Then
            If e.X > Me.Width - MaximizeButtonX And e.X < Me.Width - (MaximizeButtonX - WindowMaximizeButton.Width / MaximizeButtonDivNo) And e.Y < MaximizeButtonY + WindowMaximizeButton.Height And e.Y > MaximizeButtonY Then
                ' After the state change the skin is rebuilt from Size, in the same order as in
                ' OnLoad; child control regions are not reapplied here.
                Me.WindowState = FormWindowState.Maximized
                ' Because the cached file has the old size, ScanBitmap draws a new bitmap here and
                ' does not save it.
                ScanBitmap(Size)
                ApplyScannedBitmap(Me.BackgroundImage)
                ApplyScannedBitmapRegion(Me.Region)
            End If
        End If
        If WindowMinimizeButton IsNot Nothing And MinimizeBox Then
            If e.X > Me.Width - MinimizeButtonX And e.X < Me.Width - (MinimizeButtonX - WindowMinimizeButton.Width / MinimizeButtonDivNo) And e.Y < MinimizeButtonY + WindowMinimizeButton.Height And e.Y > MinimizeButtonY Then
                ' Minimizing does not rebuild the skin.
                Me.WindowState = FormWindowState.Minimized
            End If
        End If
    End Sub
    ''' <summary>
    ''' On every move each button is redrawn: frame 1 while the pointer is inside its hit box and
    ''' frame 0 otherwise, which clears the hover look once the pointer leaves. Each redraw creates
    ''' its own Graphics.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If WindowCloseButton IsNot Nothing Then
            If e.X > Me.Width - CloseButtonX And e.X < Me.Width - (CloseButtonX - WindowCloseButton.Width / CloseButtonDivNo) And e.Y < CloseButtonY + WindowCloseButton.Height And e.Y > CloseButtonY Then
                ' Frame 1 starts one frame width into the strip: x 20 for a 60-wide strip of 3
                ' frames.
                Dim SpriteSelectR As New Rectangle(WindowCloseButton.Width / CloseButtonDivNo, 0, WindowCloseButton.Width / CloseButtonDivNo, WindowCloseButton.Height)
                WindowCloseButton.MakeTransparent(Color.FromArgb(255, 0, 255))
                Using Gr As Graphics = Me.CreateGraphics
                    Gr.DrawImage(WindowCloseButton, New Rectangle(Me.Width - CloseButtonX, CloseButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)
                End Using
            Else
                ' Frame 0 is the normal look, the same frame GetFormBitmap draws into the
                ' background.
                Dim SpriteSelectR As New Rectangle(0, 0, WindowCloseButton.Width / CloseButtonDivNo, WindowCloseButton.Height)
                WindowCloseButton.MakeTransparent(Color.FromArgb(255, 0, 255))
                Using Gr As Graphics = Me.CreateGraphics
                    Gr.DrawImage(WindowCloseButton, New Rectangle(Me.Width - CloseButtonX, CloseButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)
                End Using
            End If
        End If
        If WindowMinimizeButton IsNot Nothing And MinimizeBox Then
            If e.X > Me.Width - MinimizeButtonX And e.X < Me.Width - (MinimizeButtonX - WindowMinimizeButton.Width / MinimizeButtonDivNo) And e.Y < MinimizeButtonY + WindowMinimizeButton.Height And e.Y > MinimizeButtonY Then
                Dim SpriteSelectR As New Rectangle(WindowMinimizeButton.Width / MinimizeButtonDivNo, 0, WindowMinimizeButton.Width / MinimizeButtonDivNo, WindowMinimizeButton.Height)
                WindowMinimizeButton.MakeTransparent(Color.FromArgb(255, 0, 255))
                Using Gr As Graphics = Me.CreateGraphics
                    Gr.DrawImage(WindowMinimizeButton, New Rectangle(Me.Width - MinimizeButtonX, MinimizeButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)
                End Using
            Else
                Dim SpriteSelectR As New Rectangle(0, 0, WindowMinimizeButton.Width / MinimizeButtonDivNo, WindowMinimizeButton.Height)
                WindowMinimizeButton.MakeTransparent(Color.FromArgb(255, 0, 255))
                Using Gr As Graphics = Me.CreateGraphics
                    Gr.DrawImage(WindowMinimizeButton, New Rectangle(Me.Width - MinimizeButtonX, MinimizeButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)
                End Using
            End If
        End If
        If WindowMaximizeButton IsNot Nothing And MaximizeBox Then
            If e.X > Me.Width - MaximizeButtonX And e.X < Me.Width - (MaximizeButtonX - WindowMaximizeButton.Width / MaximizeButtonDivNo) And e.Y < MaximizeButtonY + WindowMaximizeButton.Height And e.Y > MaximizeButtonY Then
                Dim SpriteSelectR As New Rectangle(WindowMaximizeButton.Width / MaximizeButtonDivNo, 0, WindowMaximizeButton.Width / MaximizeButtonDivNo, WindowMaximizeButton.Height)
                WindowMaximizeButton.MakeTransparent(Color.FromArgb(255, 0, 255))
                Using Gr As Graphics = Me.CreateGraphics
                    Gr.DrawImage(WindowMaximizeButton, New Rectangle(Me.Width - MaximizeButtonX, MaximizeButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)
                End Using
            Else
                Dim SpriteSelectR As New Rectangle(0, 0, WindowMaximizeButton.Width / MaximizeButtonDivNo, WindowMaximizeButton.Height)
                WindowMaximizeButton.MakeTransparent(Color.FromArgb(255, 0, 255))
                Using Gr As Graphics = Me.CreateGraphics
                    Gr.DrawImage(WindowMaximizeButton, New Rectangle(Me.Width - MaximizeButtonX, MaximizeButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)
                End Using
            End If
        End If
    End Sub

    Protected Overrides Sub OnClientSizeChanged(ByVal e As System.EventArgs)
        MyBase.OnClientSizeChanged(e)
    End Sub

    ''' <summary>
    ''' Builds the skin for a given size in this order: solid fill, tiled interior, the top edge,
    ''' the left and right edges, the bottom edge, then the three buttons in their normal frame.
    ''' Each repeated edge may overshoot, and a later corner or end piece covers the overshoot. The
    ''' caller owns the returned bitmap, and m_SkinDrawFailed reports whether drawing completed.
    ''' </summary>
    Public Function GetFormBitmap(ByVal FormSize As Size) As Bitmap
        ' A width or height of 0 makes this constructor throw before the Try, so the failure flag
        ' is not set in that case.
        Dim Bmp As New Bitmap(FormSize.Width, FormSize.Height)
        Dim G As Graphics = Graphics.FromImage(Bmp)
        ' Reset on each call so ScanBitmap sees the outcome of this drawing only.
        m_SkinDrawFailed = False

        Try
            'Draw Background
            Dim Rec = New Rectangle(0, 0, FormSize.Width, FormSize.Height)
            ' Both gradient colors are the same pixel, so the fill is solid and covers any strip
            ' the tiles below leave bare.
            Using bgBrush As New LinearGradientBrush(Rec, WindowBackColor.GetPixel(0, 0), WindowBackColor.GetPixel(0, 0), LinearGradientMode.Horizontal)
                G.FillRectangle(bgBrush, 0, 0, FormSize.Width, FormSize.Height)
            End Using
            ' t and f count background tiles across and down the area inside the frame parts,
            ' rounded to Integer. Example: width 400, side parts 10 each and a 32-wide tile give
            ' 380/32 = 11.875, rounded to 12 tiles.
            Dim t As Integer = (FormSize.Width - (WindowLeft.Width / SkinDiv + WindowRight.Width / SkinDiv)) / WindowBackColor.Width
            Dim f As Integer = (FormSize.Height - (WindowTop.Height / SkinDiv + WindowBottom.Height / SkinDiv)) / WindowBackColor.Height
            For w As Integer = 1 To t
                For h As Integer = 1 To f
                    ' Tile (w, h) sits (w-1) tile widths and (h-1) tile heights from the inner
                    ' top-left corner.
                    G.DrawImage(WindowBackColor, New Rectangle(WindowLeft.Width / SkinDiv + w * WindowBackColor.Width - WindowBackColor.Width, WindowTop.Height / SkinDiv + h * WindowBackColor.Height - WindowBackColor.Height, WindowBackColor.Width, WindowBackColor.Height), _
                    New Rectangle(0, 0, WindowBackColor.Width, WindowBackColor.Height), GraphicsUnit.Pixel)
                Next
            Next
            ' Top-left corner: the top-left block of WindowLeft, one side part wide and one top
            ' part high.
            Dim cTL1 As New Rectangle(0, 0, WindowLeft.Width / SkinDiv, WindowTop.Height / SkinDiv)
            G.DrawImage(WindowLeft, New Rectangle(0, 0, cTL1.Width, cTL1.Height), cTL1, GraphicsUnit.Pixel)
            ' The fixed left end of WindowTop, TopLeftWidth2 wide, placed just right of the
            ' corner.
            Dim cTL2 As New Rectangle(0, 0, TopLeftWidth2, WindowTop.Height / SkinDiv)
            G.DrawImage(WindowTop, New Rectangle(cTL1.Width, 0, TopLeftWidth2, cTL2.Height), cTL2, GraphicsUnit.Pixel)

            ' Number of middle slices, kept as a Double so a fractional remainder can be detected.
            ' Example: width 400, end pieces 50 and 50, right part 10 and slice 40 give 290/40 =
            ' 7.25.
            Dim RemainingSpace As Double = (FormSize.Width - (TopLeftWidth2 + TopRightWidth2 + WindowRight.Width / SkinDiv)) / TopMiddleWidth
            Dim X As Integer = cTL1.Width + TopLeftWidth2
            Dim cTM As New Rectangle(TopMiddleX, 0, TopMiddleWidth, WindowTop.Height / SkinDiv)
            ' The For bound is the Double rounded to Integer, which is 7 in the example; slices
            ' are laid left to right starting at X.
            For a As Integer = 1 To RemainingSpace
                G.DrawImage(WindowTop, New Rectangle(X, 0, TopMiddleWidth, cTM.Height), cTM, GraphicsUnit.Pixel)
                X += TopMiddleWidth
            Next
            ' A fractional remainder adds one more slice; any part past the space is covered by
            ' the top-right pieces drawn next.
            If RemainingSpace <> Math.Truncate(RemainingSpace) Then
                G.DrawImage(WindowTop, New Rectangle(X, 0, TopMiddleWidth, cTM.Height), cTM, GraphicsUnit.Pixel)
            End If

            ' Top-right corner from the top-left block of WindowRight, flush with the right edge.
            Dim cTR1 As New Rectangle(0, 0, WindowRight.Width / SkinDiv, WindowTop.Height / SkinDiv)
            G.DrawImage(WindowRight, New Rectangle(FormSize.Width - cTR1.Width, 0, cTR1.Width, cTR1.Height), cTR1, GraphicsUnit.Pixel)
            ' Right end of WindowTop, cut from its last TopRightWidth2 pixels and placed just left
            ' of the corner.
            Dim cTR2 As New Rectangle(WindowTop.Width - TopRightWidth2, 0, TopRightWidth2, WindowTop.Height / SkinDiv)
            G.DrawImage(WindowTop, New Rectangle(FormSize.Width - cTR1.Width - cTR2.Width, 0, TopRightWidth2, cTR2.Height), cTR2, GraphicsUnit.Pixel)

            ' Left edge: LeftHeight-high slices taken from LeftY and repeated below the top
            ' corner, with X now holding a y position. The rounding and the extra slice work as on
            ' the top edge, and the bottom-left corner drawn later covers any overshoot.
            RemainingSpace = (FormSize.Height - (WindowTop.Height / SkinDiv + WindowBottom.Height / SkinDiv)) / LeftHeight
            X = cTL1.Height
            For A As Integer = 1 To RemainingSpace
                Dim cL1 As New Rectangle(0, LeftY, WindowLeft.Width / SkinDiv, LeftHeight)
                G.DrawImage(WindowLeft, New Rectangle(0, X, cL1.Width, cL1.Height), cL1, GraphicsUnit.Pixel)
                X += LeftHeight
            Next
            If RemainingSpace <> Math.Truncate(RemainingSpace) Then
                Dim cL1 As New Rectangle(0, LeftY, WindowLeft.Width / SkinDiv, LeftHeight)
                G.DrawImage(WindowLeft, New Rectangle(0, X, cL1.Width, cL1.Height), cL1, GraphicsUnit.Pixel)
            End If

            ' The right edge repeats the same steps with the RightY slice, flush with the right
            ' border.
            RemainingSpace = (FormSize.Height - (WindowTop.Height / SkinDiv + WindowBottom.Height / SkinDiv)) / RightHeight
            X = cTR1.Height
            For A As Integer = 1 To RemainingSpace
                Dim cR1 As New Rectangle(0, RightY, WindowRight.Width / SkinDiv, RightHeight)
                G.DrawImage(WindowRight, New Rectangle(FormSize.Width - cR1.Width, X, cR1.Width, cR1.Height), cR1, GraphicsUnit.Pixel)
                X += RightHeight
            Next
            If RemainingSpace <> Math.Truncate(RemainingSpace) Then
                Dim cR1 As New Rectangle(0, RightY, WindowRight.Width / SkinDiv, RightHeight)
                G.DrawImage(WindowRight, New Rectangle(FormSize.Width - cR1.Width, X, cR1.Width, cR1.Height), cR1, GraphicsUnit.Pixel)
            End If

            ' Bottom pieces fill the last bottom-part rows of the bitmap; cBM is the repeated
            ' slice starting at BottomMiddleX.
            Dim cBM As New Rectangle(BottomMiddleX, 0, BottomMiddleWidth, WindowBottom.Height / SkinDiv)
            ' The bottom-left corner is cut from the bottom of WindowLeft, so that image must be
            ' at least one bottom part high.
            Dim cBL2 As New Rectangle(0, WindowLeft.Height - WindowBottom.Height / SkinDiv, WindowLeft.Width / SkinDiv, WindowBottom.Height / SkinDiv)
            G.DrawImage(WindowLeft, New Rectangle(0, FormSize.Height - WindowBottom.Height / SkinDiv, cBL2.Width, cBL2.Height), cBL2, GraphicsUnit.Pixel)
            Dim cBL1 As New Rectangle(0, 0, BottomLeftWidth2, WindowBottom.Height / SkinDiv)
            G.DrawImage(WindowBottom, New Rectangle(cBL2.Width, FormSize.Height - WindowBottom.Height / SkinDiv, BottomLeftWidth2, cBL1.Height), cBL1, GraphicsUnit.Pixel)

            ' Same slice count and overshoot handling as the top edge; the bottom-right pieces
            ' drawn after it cover the excess.
            RemainingSpace = (FormSize.Width - (BottomLeftWidth2 + BottomRightWidth2 + WindowRight.Width / SkinDiv)) / BottomMiddleWidth
            X = cBL2.Width + BottomLeftWidth2
            For a As Integer = 1 To RemainingSpace
                G.DrawImage(WindowBottom, New Rectangle(X, FormSize.Height - WindowBottom.Height / SkinDiv, BottomMiddleWidth, cBM.Height), cBM, GraphicsUnit.Pixel)
                X += BottomMiddleWidth
            Next
            If RemainingSpace <> Math.Truncate(RemainingSpace) Then
                G.DrawImage(WindowBottom, New Rectangle(X, FormSize.Height - WindowBottom.Height / SkinDiv, BottomMiddleWidth, cBM.Height), cBM, GraphicsUnit.Pixel)
            End If

            ' Bottom-right corner from the bottom of WindowRight, then the right end of
            ' WindowBottom just left of it.
            Dim cBR2 As New Rectangle(0, WindowRight.Height - WindowBottom.Height / SkinDiv, WindowRight.Width / SkinDiv, WindowBottom.Height / SkinDiv)
            G.DrawImage(WindowRight, New Rectangle(FormSize.Width - cBR2.Width, FormSize.Height - WindowBottom.Height / SkinDiv, cBR2.Width, cBR2.Height), cBR2, GraphicsUnit.Pixel)
            Dim cBR1 As New Rectangle(WindowBottom.Width - BottomRightWidth2, 0, BottomRightWidth2, WindowBottom.Height / SkinDiv)
            G.DrawImage(WindowBottom, New Rectangle(FormSize.Width - cBR2.Width - cBR1.Width, FormSize.Height - WindowBottom.Height / SkinDiv, BottomRightWidth2, cBR1.Height), cBR1, GraphicsUnit.Pixel)

            ' Buttons are placed as in the mouse handlers so the hit boxes match what is drawn.
            ' Unlike the handlers, these lines do not check for Nothing or for MinimizeBox and
            ' MaximizeBox, so a missing button image ends in the Catch.
            Dim SpriteSelectR As New Rectangle(0, 0, Convert.ToInt32(WindowCloseButton.Width / CloseButtonDivNo), WindowCloseButton.Height)
            WindowCloseButton.MakeTransparent(Color.FromArgb(255, 0, 255))
            G.DrawImage(WindowCloseButton, New Rectangle(FormSize.Width - CloseButtonX, CloseButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)

            SpriteSelectR = New Rectangle(0, 0, Convert.ToInt32(WindowMaximizeButton.Width / MaximizeButtonDivNo), WindowMaximizeButton.Height)
            WindowMaximizeButton.MakeTransparent(Color.FromArgb(255, 0, 255))
            G.DrawImage(WindowMaximizeButton, New Rectangle(FormSize.Width - MaximizeButtonX, MaximizeButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)

            SpriteSelectR = New Rectangle(0, 0, Convert.ToInt32(WindowMinimizeButton.Width / MinimizeButtonDivNo), WindowMinimizeButton.Height)
            WindowMinimizeButton.MakeTransparent(Color.FromArgb(255, 0, 255))
            G.DrawImage(WindowMinimizeButton, New Rectangle(FormSize.Width - MinimizeButtonX, MinimizeButtonY, SpriteSelectR.Width, SpriteSelectR.Height), SpriteSelectR, GraphicsUnit.Pixel)

        Catch ex As Exception
            ' On any failure the message is shown and the partly drawn bitmap is still returned,
            ' but ScanBitmap does not cache it.
            m_SkinDrawFailed = True
            MsgBox(ex.Message)
        Finally
            ' The Graphics is disposed even on failure; the bitmap is returned undisposed.
            G.Dispose()
        End Try
        Return Bmp
    End Function

    ''' <summary>
    ''' Uses a file named after the form in the temp folder when one of matching size exists;
    ''' otherwise it draws a new bitmap, then scans the result. A file is saved only when none
    ''' exists and drawing succeeded. A size mismatch redraws without replacing the file, so the
    ''' file keeps its first size, and resource changes show only once that file is gone.
    ''' </summary>
    Public Sub ScanBitmap(ByVal formSize As Size)
        Dim TransparentColor As Bitmap
        If File.Exists(Path.GetTempPath() + "\" + Me.Name + ".bmp") Then
            TransparentColor = New Bitmap(Path.GetTempPath() + "\" + Me.Name + ".bmp")
            ' A cached skin of another size, for example after maximizing, is discarded and
            ' redrawn.
            If TransparentColor.Size <> formSize Then
                TransparentColor.Dispose()
                TransparentColor = Me.GetFormBitmap(formSize)
            End If
        Else
            TransparentColor = GetFormBitmap(formSize)
            ' A failed drawing is still used for this run but never written, so the next run draws
            ' again.
            If Not m_SkinDrawFailed Then
                TransparentColor.Save(Path.GetTempPath() + "\" + Me.Name + ".bmp", ImageFormat.Bmp)
            End If
        End If
        If TransparentColor IsNot Nothing Then
            ' The top-left pixel, which is WindowLeft's corner pixel, sets the transparent color;
            ' every pixel of exactly that color anywhere in the bitmap, the interior included, is
            ' left out of the region.
            baseScanBitmap(TransparentColor, TransparentColor.GetPixel(0, 0))
        End If
    End Sub
    ' This is the actual function that will scan your Bitmap
    Private Sub baseScanBitmap(ByVal imgBitmap As Bitmap, ByVal TransparentColor As Color)
        ' At first, if the bitmap was invalid, exit this sub
        If imgBitmap IsNot Nothing Then
            ' Behind scenes matter the most:
            ' Here, work begins behind scenes. Your bitmap must be something
            ' which has some scope to draw something but is untouched by you.
            ' It means that your bitmap should be something which has been Read-Only
            ' in it's function or it's storage!
            bm = imgBitmap
            ' Now, define a few critical variables
            Dim X As Integer
            Dim Y As Integer
            Dim StartingX As Integer
            Dim EndingX As Integer
            Dim XT As Color
            ' Everything starts on a black thing ;)
            Me.reg = New Region(New Rectangle(0, 0, 0, 0))
            Dim TColor As Color = TransparentColor
            ' Rows are independent: a run never continues onto the next row.
            For Y = 0 To imgBitmap.Height - 1
                StartingX = -1 ' Reset the start of row
                EndingX = -1 ' Reset the end of row
                ' X runs one past the last column so that a run reaching the right edge is still
                ' closed at X = Width. Example: a row T,A,A,T,A of width 5 gives the rectangles
                ' (1,y,2,1) and (4,y,1,1).
                For X = 0 To imgBitmap.Width
                    ' What's happening here? Just read carefully.
                    ' If the X reached the Bitmap width, it means that there's no point to khtm. Create a region.
                    If X = imgBitmap.Width Then
                        If StartingX <> -1 Then
                            EndingX = X
                            ' Region Creation
                            Dim rg As New Region(New Rectangle(StartingX, Y, EndingX - StartingX, 1))
                            ' Each temporary region is merged into reg and then disposed, since
                            ' reg holds its own copy of the area.
                            reg.Union(rg)
                            rg.Dispose()
                            rg = Nothing
                        End If
                    Else
                        ' Otherwise if the X h still not reached the Bitmap Width, run the Loop.
                        ' Core Logic: Check Pixel.
                        ' If it isn't Transparent and StartingX = -1, then that is the Starting X.
                        ' If it is Becoming Transparent, then if we did not specify an end X then specify one. Draw a rectangle and add it to region.
                        XT = imgBitmap.GetPixel(X, Y)
                        If Not XT.Equals(TColor) Then
                            ' The first opaque pixel after the row start or after a transparent
                            ' pixel begins a run.
                            If StartingX = -1 Then StartingX = X
                        Else
                            XT = imgBitmap.GetPixel(X, Y)
                            If XT.Equals(TColor) Then
                                If StartingX <> -1 Then
                                    ' The run ends just before this transparent pixel, so its
                                    ' width is X - StartingX.
                                    EndingX = X
                                    Dim rg As New Region(New Rectangle(StartingX, Y, EndingX - StartingX, 1))
                                    reg.Union(rg)
                                    rg.Dispose()
                                    rg = Nothing
                                    ' Resetting lets the next opaque pixel in the row start a new
                                    ' run.
                                    StartingX = -1
                                    EndingX = -1
                                End If
                            End If
                        End If
                    End If
                Next
            Next
        End If

    End Sub
    ''' <summary>
    ''' Assigns bm to the caller's variable by reference; passed BackgroundImage, the property
    ''' receives the same bitmap object. It gives Nothing if no scan has run.
    ''' </summary>
    Public Sub ApplyScannedBitmap(ByRef oldImgBitmap As Bitmap)
        oldImgBitmap = bm
    End Sub
    ''' <summary>
    ''' Returns a clone so the form and this class each own a separate Region; reg must already be
    ''' set by a scan, because Clone is called on it.
    ''' </summary>
    Public Sub ApplyScannedBitmapRegion(ByRef rgnRegion As Region)
        rgnRegion = reg.Clone
    End Sub

End Class
