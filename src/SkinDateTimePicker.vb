' Skins a DateTimePicker by painting its frame and drop-down arrow from two resource bitmaps onto
' the window DC after the native control has painted. A 20 ms timer and the EnabledChanged handler
' call UpdateState, which sets the shared state field and invalidates only when that state
' changes. The WM_PAINT that follows passes through WndProc to DrawButton, which chooses the
' bitmap slices for that state. WM_SETFOCUS, WM_KILLFOCUS and WM_MOUSELEAVE set state to focused
' and redraw at once, and the next tick corrects the state. The colour and gradient properties
' feed ApplyGradient, which fills the interior according to the same state.
Imports System.Runtime.InteropServices
Public Class SkinDateTimePicker
    Inherits System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Bound to the FinalShot_WB type's resources and read only in the constructor.
    ''' </summary>
    Private Resources As System.Resources.ResourceManager
    ''' <summary>
    ''' Frame strip. DrawButton reads the frame from the left quarter of this strip. The left edge
    ''' is columns 0 to 2, the right edge is the 3 columns ending at Width/4, and the top and bottom
    ''' edges are the first and last rows.
    ''' </summary>
    Private myImage As Bitmap
    ''' <summary>
    ''' Five equal-width arrow frames laid side by side. DrawButton uses frame 0 for normal, 1 for
    ''' dropped down, 2 for disabled and 3 for focused.
    ''' </summary>
    Private myArrowImage As Bitmap
    ''' <summary>
    ''' UpdateState and WndProc write this field, and DrawButton and ApplyGradient read it to pick
    ''' slices and colours.
    ''' </summary>
    Private state As states = states.normal
    Private BorderPen As Pen
    Private ArrowBrush, ButtonBrush, TextBrush As Brush
    Private MainRect, ButtonSurRect, ButtonRect As Rectangle
    Private pntArrow(2), TextLocation As PointF
    Private ArrowPath As System.Drawing.Drawing2D.GraphicsPath = New System.Drawing.Drawing2D.GraphicsPath
    Private VerticalMiddle As Int32
    ''' <summary>
    ''' Holds the Graphics for one WndProc repaint only. It is disposed right after DrawButton
    ''' returns, so it must not be kept for later use.
    ''' </summary>
    Private g As Graphics
    ''' <summary>
    ''' Takes the base BackColor as it is when the control is constructed. It is not kept in step
    ''' with later BackColor changes.
    ''' </summary>
    Private m_BackColor As Color = MyBase.BackColor
    Private m_BackColorGradient1 As Color = Color.Blue
    Private m_BackColorGradient2 As System.Drawing.Color = Color.LightBlue
    Private m_FocusBackColor As System.Drawing.Color = Color.LightGray
    Private m_FocusBackColorGradient1 As System.Drawing.Color = Color.Red
    Private m_FocusBackColorGradient2 As System.Drawing.Color = Color.LightCoral
    Private m_bool_Gradient As Boolean = False
    Private m_bool_FocusGradient As Boolean = False
    ''' <summary>
    ''' Lets the native control handle each message first, then draws the skin over the result for
    ''' the paint, focus and mouse-leave messages.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        ' With either bitmap missing, no skinning happens and the control looks like a stock
        ' DateTimePicker.
        If myImage Is Nothing Then Exit Sub
        If myArrowImage Is Nothing Then Exit Sub
        Dim h As IntPtr = System.IntPtr.Zero
        Select Case m.Msg
            ' WM_PAINT. GetWindowDC returns a DC for the whole window, including the non-client
            ' border, so the frame can cover the native border. Each GetWindowDC must be paired
            ' with ReleaseDC on the same handle.
            Case &HF
                MyBase.WndProc(m)
                h = GetWindowDC(m.HWnd)
                g = Graphics.FromHdc(h)
                DrawButton(g)
                ReleaseDC(m.HWnd, h)
                g.Dispose()
            ' WM_SETFOCUS, WM_KILLFOCUS and WM_MOUSELEAVE all force the focused look, even when
            ' focus or the mouse is leaving. The timer's next UpdateState recomputes the real
            ' state within about 20 ms and invalidates if it differs.
            Case &H7, &H8, &H7, &H8, &H2A3
                state = states.focused
                h = GetWindowDC(m.HWnd)
                g = Graphics.FromHdc(h)
                DrawButton(g)
                ReleaseDC(m.HWnd, h)
                g.Dispose()
        End Select
    End Sub

    Private Sub SendPrintClientMsg()
        Dim gx As System.Drawing.Graphics = CreateGraphics()
        Dim dc As IntPtr = gx.GetHdc()
        SendMessage(Handle, &H318, dc, 0)
        gx.ReleaseHdc(dc)
        gx.Dispose()
    End Sub
    ''' <summary>
    ''' Win32 call that returns a device context covering the full window rectangle, not just the
    ''' client area.
    ''' </summary>
    <DllImport("User32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function GetWindowDC(ByVal hWnd As IntPtr) As IntPtr
    End Function
    <DllImport("User32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function ReleaseDC(ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As Integer
    End Function
    <DllImport("User32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As Object) As Integer
    End Function
    ''' <summary>
    ''' Updates the state as soon as Enabled changes, so the disabled skin appears without waiting
    ''' for a timer tick.
    ''' </summary>
    Private Sub FlatComboBox_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        UpdateState()
    End Sub
    ''' <summary>
    ''' Declared WithEvents so the Handles Timer.Tick clause can bind Timer_Tick.
    ''' </summary>
    Public WithEvents Timer As System.Windows.Forms.Timer
    ''' <summary>
    ''' DrawButton selects on the numeric values 0 to 3, so reordering these members changes which
    ''' skin each state draws.
    ''' </summary>
    Enum states
        normal
        focused
        dropeddown
        disabled
    End Enum

    ''' <summary>
    ''' Loads both bitmaps and starts hover polling. If either GetObject returns Nothing, WndProc
    ''' leaves painting to the base control.
    ''' </summary>
    Public Sub New()
        Resources = New System.Resources.ResourceManager(GetType(FinalShot_WB))
        myImage = Resources.GetObject("ComboBox")
        myArrowImage = Resources.GetObject("ComboBox_Arrow")

        Timer = New System.Windows.Forms.Timer
        ' Hover is polled rather than tracked through mouse events. At 20 ms, UpdateState runs
        ' about 50 times a second.
        Timer.Interval = 20
        Timer.Enabled = True
    End Sub
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        UpdateState()
    End Sub
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' Stops ticks before the base disposes the handle, so UpdateState is not called on a
        ' disposed control.
        Timer.Enabled = False
        MyBase.Dispose(e)
    End Sub
    ''' <summary>
    ''' Derives state from Enabled, mouse position and focus. The result is always normal, focused
    ''' or disabled here, never dropeddown.
    ''' </summary>
    Function UpdateState()

        Dim state2 As states = state
        If Me.Enabled = True Then
            ' MousePosition is in screen coordinates, so it is converted to client coordinates
            ' before the hit test. A control at screen x 300 with the mouse at 310 gives client x
            ' 10, which counts as hovering.
            If Me.ClientRectangle.Contains(Me.PointToClient(MousePosition)) Then state = states.focused _
            Else If Me.Focused = True Then state = states.focused Else state = states.normal
        Else
            state = states.disabled
        End If

        ' Invalidating only on a change keeps the 20 ms poll from repainting the control
        ' continuously.
        If state <> state2 Then
            Me.Invalidate()
        End If
    End Function
    ''' <summary>
    ''' Solid fill colour that ApplyGradient uses in the normal state when Gradient is False.
    ''' </summary>
    Public Property BackColors() As Color
        Get
            Return m_BackColor
        End Get
        Set(Value As Color)
            m_BackColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Chooses, for every state other than normal, between the FocusBackColorGradient1/2 gradient
    ''' and the solid FocusBackColor.
    ''' </summary>
    Public Property FocusGradient As Boolean
        Get
            Return m_bool_FocusGradient
        End Get
        Set(ByVal Value As Boolean)
            m_bool_FocusGradient = Value
        End Set
    End Property

    ''' <summary>
    ''' Chooses, for the normal state, between the BackColorGradient1/2 gradient and the solid
    ''' BackColors fill.
    ''' </summary>
    Public Property Gradient As Boolean
        Get
            Return m_bool_Gradient
        End Get
        Set(ByVal Value As Boolean)
            m_bool_Gradient = Value
        End Set
    End Property
    Public Property FocusBackColor As System.Drawing.Color
        Get
            Return m_FocusBackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_FocusBackColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Top colour of the vertical gradient used for non-normal states when FocusGradient is True.
    ''' </summary>
    Public Property FocusBackColorGradient1 As System.Drawing.Color
        Get
            Return m_FocusBackColorGradient1
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_FocusBackColorGradient1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Bottom colour of that focus gradient.
    ''' </summary>
    Public Property FocusBackColorGradient2 As System.Drawing.Color
        Get
            Return m_FocusBackColorGradient2
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_FocusBackColorGradient2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Top colour of the normal-state vertical gradient when Gradient is True.
    ''' </summary>
    Public Property BackColorGradient1 As System.Drawing.Color
        Get
            Return m_BackColorGradient1
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_BackColorGradient1 = Value
        End Set
    End Property
    ''' <summary>
    ''' Bottom colour of the normal-state gradient.
    ''' </summary>
    Public Property BackColorGradient2 As System.Drawing.Color
        Get
            Return m_BackColorGradient2
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_BackColorGradient2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Paints the frame edges, corners and arrow for the current state using fixed 3-pixel borders
    ''' from myImage. Every case tiles the top and bottom edges in 2-pixel steps starting at x = 2
    ''' and stretches the side edges to the full Height.
    ''' </summary>
    Function DrawButton(ByVal g As Graphics)
    
        Select Case state
            Case 0 ' "Normal"
                ' In the normal state the top-left corner and top tiles are taken 5 pixels tall.
                ' The other states use 3.
                Dim From1 As New Rectangle(0, 0, 3, 5)
                g.DrawImage(myImage, New Rectangle(0, 0, From1.Width, From1.Height), From1, GraphicsUnit.Pixel)  '1 left-up corner
                ' "/" is floating division. For Width 120 this gives 58.5; the loop limit rounds
                ' half to even, so 58 two-pixel tiles run from x = 2 to 117, and the fraction
                ' test below adds one at x = 118 to reach the edge.
                Dim nrofsep = (Width - 3) / 2            '2 buttons-Up line
                Dim xsep As Integer = 2
                Dim From1S As New Rectangle(3, 0, 2, 5)
                For x As Integer = 1 To nrofsep
                    g.DrawImage(myImage, New Rectangle(xsep, 0, 2, 5), From1S, GraphicsUnit.Pixel)
                    xsep = xsep + 2
                Next
                ' The extra tile is drawn only when nrofsep has a fraction, which happens when
                ' Width is even.
                If nrofsep <> Math.Truncate(nrofsep) Then g.DrawImage(myImage, New Rectangle(xsep, 0, 2, 5), From1S, GraphicsUnit.Pixel)
                ' Right-edge source x is myImage.Width/4 - 3. For a 200-pixel-wide strip this is
                ' 47, the last three columns of the first quarter.
                Dim From2 As New Rectangle(CInt(myImage.Width / 4 - 3), 0, 3, 3)
                g.DrawImage(myImage, New Rectangle(Width - From2.Width, 0, From2.Width, From2.Height), From2, GraphicsUnit.Pixel)  '3 rightup corner
                Dim From3 As New Rectangle(0, myImage.Height - 3, 3, 3)
                g.DrawImage(myImage, New Rectangle(0, Height - 3, From3.Width, From3.Height), From3, GraphicsUnit.Pixel)  ' leftdown corner
                'next line
                nrofsep = (Width - 3) / 2            '2 buttons-Up line
                xsep = 2
                Dim From3S As New Rectangle(3, myImage.Height - 3, 2, 3)
                ' The bottom edge is tiled the same way as the top, using the strip's last 3 rows
                ' and placed at Height - 3.
                For x As Integer = 1 To nrofsep
                    g.DrawImage(myImage, New Rectangle(xsep, Height - 3, 2, 3), From3S, GraphicsUnit.Pixel)
                    xsep = xsep + 2
                Next
                ' For Width 118, nrofsep is 57.5 and the loop limit rounds to the even value 58,
                ' so the tiles already reach x = 117. This extra tile at x = 118 lies outside the
                ' window and is clipped.
                If nrofsep <> Math.Truncate(nrofsep) Then g.DrawImage(myImage, New Rectangle(xsep, Height - 3, 2, 3), From3S, GraphicsUnit.Pixel)
                'last + corner
                Dim From4 As New Rectangle(CInt(myImage.Width / 4 - 3), myImage.Height - 3, 3, 3)
                g.DrawImage(myImage, New Rectangle(Width - From4.Width, Height - 3, From4.Width, From4.Height), From4, GraphicsUnit.Pixel)
                '3 vertical lines
                g.DrawImage(myImage, New Rectangle(0, 0, 3, Height), New Rectangle(0, 0, 3, myImage.Height), GraphicsUnit.Pixel)   'left vertical
                ' The 3-pixel right-edge column is stretched from the full strip height to the
                ' control's Height.
                Dim From5 As New Rectangle(CInt(myImage.Width / 4 - 3), 0, 3, myImage.Height)
                g.DrawImage(myImage, New Rectangle(Width - 3, 0, 3, Height), From5, GraphicsUnit.Pixel)
                'arrow********************
                Dim From7 As New Rectangle(0, 0, CInt(myImage.Width / 4), myImage.Height)
                ' Pure magenta (255, 0, 255) is the key colour. Those pixels become transparent so
                ' the native control shows around the arrow shape.
                myArrowImage.MakeTransparent(Color.FromArgb(255, 0, 255))
                Dim From8 As New Rectangle(0, 0, CInt(myArrowImage.Width / 5), myArrowImage.Height)
                ' The arrow frame is right-aligned and vertically centred. With a 15-pixel-tall
                ' arrow strip and Height 21, the top is (21 - 15) / 2 = 3.
                g.DrawImage(myArrowImage, New Rectangle(Width - myArrowImage.Width / 5, (Height - myArrowImage.Height) / 2, myArrowImage.Width / 5, myArrowImage.Height), From8, GraphicsUnit.Pixel)
            Case 1 ' "Focused"
                Dim From1 As New Rectangle(0, 0, 3, 3)
                g.DrawImage(myImage, New Rectangle(0, 0, From1.Width, From1.Height), From1, GraphicsUnit.Pixel)  '1 left-up corner
                Dim nrofsep = (Width - 3) / 2            '2 buttons-Up line
                Dim xsep As Integer = 2
                Dim From1S As New Rectangle(3, 0, 2, 3)
                For x As Integer = 1 To nrofsep
                    g.DrawImage(myImage, New Rectangle(xsep, 0, 2, 3), From1S, GraphicsUnit.Pixel)
                    xsep = xsep + 2
                Next
                If nrofsep <> Math.Truncate(nrofsep) Then g.DrawImage(myImage, New Rectangle(xsep, 0, 2, 3), From1S, GraphicsUnit.Pixel)
                ' Stretches the 2-by-3 top tile to a 5-pixel-wide strip, running from y = 3 to
                ' Height - 3, just left of the arrow. This draws a divider before the button,
                ' which the normal state lacks.
                g.DrawImage(myImage, New Rectangle(CInt(Width - myArrowImage.Width / 5 - 3), 3, 5, Height - 6), From1S, GraphicsUnit.Pixel)
                'first line
                Dim From2 As New Rectangle(CInt(myImage.Width / 4 - 3), 0, 3, 3)
                g.DrawImage(myImage, New Rectangle(Width - From2.Width, 0, From2.Width, From2.Height), From2, GraphicsUnit.Pixel)  '3 rightup corner
                Dim From3 As New Rectangle(0, myImage.Height - 3, 3, 3)
                g.DrawImage(myImage, New Rectangle(0, Height - 3, From3.Width, From3.Height), From3, GraphicsUnit.Pixel)  ' leftdown corner
                'next line
                nrofsep = (Width - 3) / 2            '2 buttons-Up line
                xsep = 2
                Dim From3S As New Rectangle(3, myImage.Height - 3, 2, 3)
                For x As Integer = 1 To nrofsep
                    g.DrawImage(myImage, New Rectangle(xsep, Height - 3, 2, 3), From3S, GraphicsUnit.Pixel)
                    xsep = xsep + 2
                Next
                If nrofsep <> Math.Truncate(nrofsep) Then g.DrawImage(myImage, New Rectangle(xsep, Height - 3, 2, 3), From3S, GraphicsUnit.Pixel)
                'last + corner
                Dim From4 As New Rectangle(CInt(myImage.Width / 4 - 3), myImage.Height - 3, 3, 3)
                g.DrawImage(myImage, New Rectangle(Width - From4.Width, Height - 3, From4.Width, From4.Height), From4, GraphicsUnit.Pixel)
                '4 vertical lines
                g.DrawImage(myImage, New Rectangle(0, 0, 3, Height), New Rectangle(0, 0, 3, myImage.Height), GraphicsUnit.Pixel)   'left vertical
                Dim From5 As New Rectangle(CInt(myImage.Width / 4 - 3), 0, 3, myImage.Height)
                g.DrawImage(myImage, New Rectangle(Width - 3, 0, 3, Height), From5, GraphicsUnit.Pixel)
                'arrow********************
                myArrowImage.MakeTransparent(Color.FromArgb(255, 0, 255))
                ' Frame 3 of the arrow strip. For an 85-pixel-wide strip each frame is 17 wide, so
                ' the source starts at x = 51.
                Dim From6 As New Rectangle(CInt(myArrowImage.Width / 5 * 3), 0, CInt(myArrowImage.Width / 5), myArrowImage.Height)
                g.DrawImage(myArrowImage, New Rectangle(Width - myArrowImage.Width / 5, (Height - myArrowImage.Height) / 2, myArrowImage.Width / 5, myArrowImage.Height), From6, GraphicsUnit.Pixel)
            Case 2 ' "DroppedDown"
                Dim From1 As New Rectangle(0, 0, 3, 3)
                g.DrawImage(myImage, New Rectangle(0, 0, From1.Width, From1.Height), From1, GraphicsUnit.Pixel)  '1 left-up corner
                Dim nrofsep = (Width - 3) / 2            '2 buttons-Up line
                Dim xsep As Integer = 2
                Dim From1S As New Rectangle(3, 0, 2, 3)
                For x As Integer = 1 To nrofsep
                    g.DrawImage(myImage, New Rectangle(xsep, 0, 2, 3), From1S, GraphicsUnit.Pixel)
                    xsep = xsep + 2
                Next
                If nrofsep <> Math.Truncate(nrofsep) Then g.DrawImage(myImage, New Rectangle(xsep, 0, 2, 3), From1S, GraphicsUnit.Pixel)
                g.DrawImage(myImage, New Rectangle(CInt(Width - myArrowImage.Width / 5 - 3), 3, 5, Height - 6), From1S, GraphicsUnit.Pixel)
                Dim From2 As New Rectangle(CInt(myImage.Width / 4 - 3), 0, 3, 3)
                g.DrawImage(myImage, New Rectangle(Width - From2.Width, 0, From2.Width, From2.Height), From2, GraphicsUnit.Pixel)  '3 rightup corner
                Dim From3 As New Rectangle(0, myImage.Height - 3, 3, 3)
                g.DrawImage(myImage, New Rectangle(0, Height - 3, From3.Width, From3.Height), From3, GraphicsUnit.Pixel)  ' leftdown corner
                'next line
                nrofsep = (Width - 3) / 2            '2 buttons-Up line
                xsep = 2
                Dim From3S As New Rectangle(3, myImage.Height - 3, 2, 3)
                For x As Integer = 1 To nrofsep
                    g.DrawImage(myImage, New Rectangle(xsep, Height - 3, 2, 3), From3S, GraphicsUnit.Pixel)
                    xsep = xsep + 2
                Next
                If nrofsep <> Math.Truncate(nrofsep) Then g.DrawImage(myImage, New Rectangle(xsep, Height - 3, 2, 3), From3S, GraphicsUnit.Pixel)
                Dim From4 As New Rectangle(CInt(myImage.Width / 4 - 3), myImage.Height - 3, 3, 3)
                g.DrawImage(myImage, New Rectangle(Width - From4.Width, Height - 3, From4.Width, From4.Height), From4, GraphicsUnit.Pixel)
                '4 vertical lines
                g.DrawImage(myImage, New Rectangle(0, 0, 3, Height), New Rectangle(0, 0, 3, myImage.Height), GraphicsUnit.Pixel)   'left vertical
                Dim From5 As New Rectangle(CInt(myImage.Width / 4 - 3), 0, 3, myImage.Height)
                g.DrawImage(myImage, New Rectangle(Width - 3, 0, 3, Height), From5, GraphicsUnit.Pixel)
                'arrow********************
                Dim From7 As New Rectangle(CInt(myArrowImage.Width / 5), 0, CInt(myArrowImage.Width / 5), myArrowImage.Height)
                myArrowImage.MakeTransparent(Color.FromArgb(255, 0, 255))
                ' Uses frame 1, which starts at one frame width into the arrow strip.
                g.DrawImage(myArrowImage, New Rectangle(Width - myArrowImage.Width / 5, (Height - myArrowImage.Height) / 2, myArrowImage.Width / 5, myArrowImage.Height), From7, GraphicsUnit.Pixel)
            Case 3 ' "Disabled"
                Dim From1 As New Rectangle(0, 0, 3, 3)
                g.DrawImage(myImage, New Rectangle(0, 0, From1.Width, From1.Height), From1, GraphicsUnit.Pixel)  '1 left-up corner
                Dim nrofsep = (Width - 3) / 2            '2 buttons-Up line
                Dim xsep As Integer = 2
                Dim From1S As New Rectangle(3, 0, 2, 3)
                For x As Integer = 1 To nrofsep
                    g.DrawImage(myImage, New Rectangle(xsep, 0, 2, 3), From1S, GraphicsUnit.Pixel)
                    xsep = xsep + 2
                Next
                If nrofsep <> Math.Truncate(nrofsep) Then g.DrawImage(myImage, New Rectangle(xsep, 0, 2, 3), From1S, GraphicsUnit.Pixel)
                g.DrawImage(myImage, New Rectangle(CInt(Width - myArrowImage.Width / 5 - 3), 3, 5, Height - 6), From1S, GraphicsUnit.Pixel)
                'first line
                Dim From2 As New Rectangle(CInt(myImage.Width / 4 - 3), 0, 3, 3)
                g.DrawImage(myImage, New Rectangle(Width - From2.Width, 0, From2.Width, From2.Height), From2, GraphicsUnit.Pixel)  '3 rightup corner
                Dim From3 As New Rectangle(0, myImage.Height - 3, 3, 3)
                g.DrawImage(myImage, New Rectangle(0, Height - 3, From3.Width, From3.Height), From3, GraphicsUnit.Pixel)  ' leftdown corner
                'next line
                nrofsep = (Width - 3) / 2               '2 buttons-Up line
                xsep = 2
                Dim From3S As New Rectangle(3, myImage.Height - 3, 2, 3)
                For x As Integer = 1 To nrofsep
                    g.DrawImage(myImage, New Rectangle(xsep, Height - 3, 2, 3), From3S, GraphicsUnit.Pixel)
                    xsep = xsep + 2
                Next
                If nrofsep <> Math.Truncate(nrofsep) Then g.DrawImage(myImage, New Rectangle(xsep, Height - 3, 2, 3), From3S, GraphicsUnit.Pixel)
                'last + corner
                Dim From4 As New Rectangle(CInt(myImage.Width / 4 - 3), myImage.Height - 3, 3, 3)
                g.DrawImage(myImage, New Rectangle(Width - From4.Width, Height - 3, From4.Width, From4.Height), From4, GraphicsUnit.Pixel)
                '4 vertical lines
                g.DrawImage(myImage, New Rectangle(0, 0, 3, Height), New Rectangle(0, 0, 3, myImage.Height), GraphicsUnit.Pixel)   'left vertical
                Dim From5 As New Rectangle(CInt(myImage.Width / 4 - 3), 0, 3, myImage.Height)
                g.DrawImage(myImage, New Rectangle(Width - 3, 0, 3, Height), From5, GraphicsUnit.Pixel)
                'arrow********************
                myArrowImage.MakeTransparent(Color.FromArgb(255, 0, 255))
                ' Frame 2 of the arrow strip, the disabled look.
                Dim From6 As New Rectangle(CInt(myArrowImage.Width / 5 * 2), 0, CInt(myArrowImage.Width / 5), myArrowImage.Height)
                g.DrawImage(myArrowImage, New Rectangle(Width - myArrowImage.Width / 5, (Height - myArrowImage.Height) / 2, myArrowImage.Width / 5, myArrowImage.Height), From6, GraphicsUnit.Pixel)
        End Select
    End Function

    ''' <summary>
    ''' Fills the interior, inset one pixel, with a vertical gradient or a solid colour chosen by
    ''' state and the Gradient/FocusGradient switches. A zero-size ClientRectangle makes the
    ''' LinearGradientBrush constructor throw.
    ''' </summary>
    Function ApplyGradient(ByVal g As System.Drawing.Graphics)
        MainRect = Me.ClientRectangle
        Select Case state
            Case states.normal
                Dim brush As System.Drawing.Drawing2D.LinearGradientBrush
                If m_bool_Gradient = True Then
                    brush = New System.Drawing.Drawing2D.LinearGradientBrush(MainRect, m_BackColorGradient1, m_BackColorGradient2, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                ElseIf m_bool_Gradient = False Then
                    ' A gradient brush with equal start and end colours gives a solid fill while
                    ' keeping one brush type for both branches.
                    brush = New System.Drawing.Drawing2D.LinearGradientBrush(MainRect, m_BackColor, m_BackColor, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                End If
                ' The 1-pixel inset leaves the outermost row and column on each side unpainted.
                g.FillRectangle(brush, New Rectangle(1, 1, MyBase.Width - 2, MyBase.Height - 2))
                brush.Dispose()
            ' Focused, dropped-down and disabled states all share the focus colours.
            Case Else
                Dim brush As System.Drawing.Drawing2D.LinearGradientBrush
                If m_bool_FocusGradient = True Then
                    brush = New System.Drawing.Drawing2D.LinearGradientBrush(MainRect, m_FocusBackColorGradient1, m_FocusBackColorGradient2, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                ElseIf m_bool_FocusGradient = False Then
                    brush = New System.Drawing.Drawing2D.LinearGradientBrush(MainRect, m_FocusBackColor, m_FocusBackColor, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                End If
                g.FillRectangle(brush, New Rectangle(1, 1, MyBase.Width - 2, MyBase.Height - 2))
                brush.Dispose()
        End Select
    End Function
    ''' <summary>
    ''' Invalidating after focus arrives forces a WM_PAINT, so WndProc redraws the skin for the
    ''' updated state.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        Me.Invalidate()
    End Sub
End Class
