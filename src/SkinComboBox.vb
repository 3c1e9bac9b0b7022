''' <summary>
''' A ComboBox that keeps a visual state (normal, focused, dropped down or disabled) and paints its
''' interior with colors chosen by that state. A 20 ms timer and the EnabledChanged event both call
''' UpdateState, which recomputes the state and invalidates the control only when the state actually
''' changes. ApplyGradient reads that state and fills the area inside a one-pixel margin on the
''' Graphics it is given. In the normal state it uses the normal colors; in every other state it
''' uses the focus colors. The color and gradient properties only store values.
''' </summary>
Public Class SkinComboBox
Inherits ComboBox



    Private Resources As New System.Resources.ResourceManager(GetType(FinalShot_WB))
    ''' <summary>
    ''' The bitmaps are loaded once, when each control is constructed; DirectCast throws if the
    ''' resource object is not a Bitmap.
    ''' </summary>
    Private myImage As Bitmap = DirectCast(Resources.GetObject("ComboBox"), Bitmap)
    Private myArrowImage As Bitmap = DirectCast(Resources.GetObject("ComboBox_Arrow"), Bitmap)
    Private state As states = states.normal
    Private BorderPen As Pen
    Private ArrowBrush As Brush
    Private ButtonBrush As Brush
    Private TextBrush As Brush
    Private MainRect As Rectangle
    Private ButtonSurRect As Rectangle
    Private ButtonRect As Rectangle
    Private pntArrow(2) As PointF
    Private VerticalMiddle As Integer
    Private ArrowPath As New Drawing2D.GraphicsPath
    Private TextLocation As PointF
    Private g As Graphics

    ''' <summary>
    ''' Captures the inherited BackColor at field initialization, so later changes to BackColor do
    ''' not reach this field; only BackColors updates it.
    ''' </summary>
    Private m_BackColor As Color = BackColor
    Private m_BackColorGradient1 As Color = Color.Blue
    Private m_BackColorGradient2 As Color = Color.LightBlue
    Private m_FocusBackColor As Color = Color.LightGray
    Private m_FocusBackColorGradient1 As Color = Color.Red
    Private m_FocusBackColorGradient2 As Color = Color.LightCoral
    Private m_bool_Gradient As Boolean = False
    Private m_bool_FocusGradient As Boolean = False


    Public WithEvents Timer As New Timer


    Public Sub New()
        ' Polling every 20 ms lets the control notice the mouse entering or leaving it without
        ' handling any mouse events.
        Me.Timer.Interval = 20
        Me.Timer.Enabled = True
    End Sub
    Private Sub FlatComboBox_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        Me.UpdateState()
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
        Me.UpdateState()
    End Sub

    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The timer is stopped before base disposal so that a later Tick cannot run UpdateState
        ' against a disposed control.
        Me.Timer.Enabled = False

        MyBase.Dispose(e)
    End Sub


    ''' <summary>
    ''' The checks run in priority order: an open drop-down wins over hover, and hover wins over
    ''' keyboard focus. A mouse over the client area counts as focused even when the control lacks
    ''' input focus.
    ''' </summary>
    Public Function UpdateState()
        Dim Temp As states = state
        If Me.Enabled Then
            If DroppedDown Then
                state = states.dropeddown
            ElseIf Me.ClientRectangle.Contains(Me.PointToClient(MousePosition)) Then
                state = states.focused
            ElseIf Focused Then
                state = states.focused
            Else
                state = states.normal
            End If
        Else
            state = states.disabled
        End If
        ' Invalidating only on a change keeps the 20 ms polling from repainting constantly; for
        ' example, moving the mouse onto an idle control repaints once (normal to focused), and
        ' later ticks repaint nothing.
        If state <> Temp Then Invalidate()
    End Function

    ''' <summary>
    ''' None of these setters calls Invalidate, so a new color or gradient flag appears only after
    ''' the next repaint.
    ''' </summary>
    Public Property BackColors() As Color
        Get
            Return Me.m_BackColor
        End Get
        Set(ByVal value As Color)
            Me.m_BackColor = value
        End Set
    End Property
    Public Property FocusGradient() As Boolean
        Get
            Return Me.m_bool_FocusGradient
        End Get
        Set(ByVal value As Boolean)
            Me.m_bool_FocusGradient = value

        End Set
    End Property

    Public Property Gradient() As Boolean
        Get
            Return Me.m_bool_Gradient
        End Get
        Set(ByVal value As Boolean)
            Me.m_bool_Gradient = value

        End Set
    End Property
    Public Property FocusBackColor() As Color
        Get
            Return Me.m_FocusBackColor
        End Get
        Set(ByVal value As Color)
            Me.m_FocusBackColor = value
        End Set
    End Property
    Public Property FocusBackColorGradient1() As Color
        Get
            Return Me.m_FocusBackColorGradient1
        End Get
        Set(ByVal value As Color)
            Me.m_FocusBackColorGradient1 = value
        End Set
    End Property
    Public Property FocusBackColorGradient2() As Color
        Get
            Return Me.m_FocusBackColorGradient2
        End Get
        Set(ByVal value As Color)
            Me.m_FocusBackColorGradient2 = value
        End Set
    End Property
    Public Property BackColorGradient1() As Color
        Get
            Return Me.m_BackColorGradient1
        End Get
        Set(value As Color)
            Me.m_BackColorGradient1 = value

        End Set
    End Property
    Public Property BackColorGradient2() As Color
        Get
            Return Me.m_BackColorGradient2
        End Get
        Set(value As Color)
            Me.m_BackColorGradient2 = value

        End Set
    End Property
    Public Enum states
        normal
        focused
        dropeddown
        disabled
    End Enum

    ''' <summary>
    ''' MainRect is refreshed from ClientRectangle on every call, so the gradient always spans the
    ''' control's current size.
    ''' </summary>
    Public Function ApplyGradient(ByVal g As Graphics)


        Me.MainRect = Me.ClientRectangle

        Select Case state
            Case states.normal


                Dim grbrush As Drawing2D.LinearGradientBrush
                If Me.m_bool_Gradient = True Then
                    grbrush = New Drawing2D.LinearGradientBrush(MainRect, Me.m_BackColorGradient1, Me.m_BackColorGradient2, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                Else
                    ' Passing the same color as both gradient endpoints gives a solid fill through
                    ' the same brush type.
                    grbrush = New Drawing2D.LinearGradientBrush(MainRect, Me.m_BackColor, Me.m_BackColor, System.Drawing.Drawing2D.LinearGradientMode.Vertical)

                End If
                ' The fill is inset by one pixel on each side; a 120x21 control is filled from
                ' (1,1) with a 118x19 rectangle, which leaves a one-pixel edge unpainted.
                g.FillRectangle(grbrush, New Rectangle(1, 1, Me.Width - 2, Me.Height - 2))
                grbrush.Dispose()
            ' Focused, dropped-down and disabled states all share the focus colors.
            Case Else
                Dim grbrush As Drawing2D.LinearGradientBrush
                If Me.m_bool_FocusGradient = True Then
                    grbrush = New Drawing2D.LinearGradientBrush(MainRect, Me.m_FocusBackColorGradient1, Me.m_FocusBackColorGradient2, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                Else
                    grbrush = New Drawing2D.LinearGradientBrush(MainRect, Me.m_FocusBackColor, Me.m_FocusBackColor, System.Drawing.Drawing2D.LinearGradientMode.Vertical)

                End If
                g.FillRectangle(grbrush, New Rectangle(1, 1, Me.Width - 2, Me.Height - 2))
                grbrush.Dispose()
        End Select

    End Function

End Class
