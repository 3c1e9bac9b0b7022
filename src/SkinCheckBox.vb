''' <summary>
''' Draws a check box from one horizontal strip of equal-width frames loaded from resources,
''' choosing the frame from Checked, Enabled and a hover/focus style field. The focus, mouse, click
''' and CheckedChanged handlers each update myCheckBoxStyle and then call PaintNow, which redraws at
''' once through the same handler that answers normal Paint events. The strip is cut into 5 or 4
''' columns, or otherwise 12, according to the CheckBox_DivNo resource, and the label is drawn just
''' right of the chosen frame. Every paint shares the same resource bitmaps, so the transparency key
''' applied to myImage persists between paints.
''' </summary>
Public Class SkinCheckBox

    Dim reg As Region
    Dim bm As Bitmap

    ''' <summary>
    ''' Resources are looked up through the FinalShot_WB type, so the CheckBox, BackColor and
    ''' CheckBox_DivNo entries must exist there; the field initializers below run in order and all
    ''' depend on this one.
    ''' </summary>
    Dim Resources As New System.Resources.ResourceManager(GetType(FinalShot_WB))

    ''' <summary>
    ''' Strip of state frames, each the full image height and an equal share of the width; magenta
    ''' pixels become transparent at paint time.
    ''' </summary>
    Dim myImage As Bitmap = CType(Resources.GetObject("CheckBox"), Bitmap)
    ''' <summary>
    ''' Only the top-left pixel of this bitmap is read, as the colour that clears the control before
    ''' each draw.
    ''' </summary>
    Dim WindowBackColor As Bitmap = CType(Resources.GetObject("BackColor"), Bitmap)
    ''' <summary>
    ''' Hover/focus style, consulted only while the control is enabled; the event handlers keep it
    ''' in step with Checked.
    ''' </summary>
    Dim myCheckBoxStyle As CheckBoxState = CheckBoxState.Normal
    ''' <summary>
    ''' Column count of the strip; GetObject returns an Object that is converted implicitly, so a
    ''' missing entry yields 0 and painting falls through to the 12-column layout.
    ''' </summary>
    Dim CheckBoxDivNo As Integer = Resources.GetObject("CheckBox_DivNo")

    Public Enum CheckBoxState
        Normal = 1
        Focus = 2
        CheckedNormal = 3
        CheckedFocus = 4
    End Enum

    ''' <summary>
    ''' Runs the parameterless constructor first, so InitializeComponent has executed before the
    ''' control is added to the container.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Alias for Text; painting reads Me.Text, so setting this changes the drawn label on the next
    ''' paint.
    ''' </summary>
    Public Property CheckBoxText() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            MyBase.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Answers real Paint events and is also called directly by PaintNow with a Graphics from
    ''' CreateGraphics.
    ''' </summary>
    Sub SkinCheckBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' Without the strip nothing is drawn, not even the label.
        If myImage Is Nothing Then
            Exit Sub
        End If

        e.Graphics.Clear(WindowBackColor.GetPixel(0, 0))
        ' Magenta is the transparency key; this changes the shared bitmap on every paint, with no
        ' further effect after the first call.
        myImage.MakeTransparent(Color.FromArgb(255, 0, 255))

        Dim s As Rectangle
        s = New Rectangle

        ' Disabled states take priority over myCheckBoxStyle. In the 5-column layout column 0 is
        ' normal, 1 is checked (both styles), 2 disabled unchecked, 3 disabled checked, 4 focus.
        ' Widths use floating division rounded on conversion to Integer, e.g. a 65-pixel strip
        ' gives 13-pixel frames and the disabled-checked frame starts at x = 39.
        If CheckBoxDivNo = 5 Then

            If Checked = False And Enabled = False Then
                s = New Rectangle(myImage.Width / 5 * 2, 0, myImage.Width / 5 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf Checked = True And Enabled = False Then
                s = New Rectangle(myImage.Width / 5 * 3, 0, myImage.Width / 5 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.Normal Then
                s = New Rectangle(0, 0, myImage.Width / 5 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.Focus Then
                s = New Rectangle(myImage.Width / 5 * 4, 0, myImage.Width / 5 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.CheckedNormal Then
                s = New Rectangle(myImage.Width / 5 * 1, 0, myImage.Width / 5 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.CheckedFocus Then
                s = New Rectangle(myImage.Width / 5 * 1, 0, myImage.Width / 5 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            End If
        ElseIf CheckBoxDivNo = 4 Then

            ' 4-column layout: normal and focus share column 0, both checked styles share column
            ' 1, disabled unchecked is column 2 and disabled checked is column 3.
            If Checked = False And Enabled = False Then
                s = New Rectangle(myImage.Width / 4 * 2, 0, myImage.Width / 4 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf Checked = True And Enabled = False Then
                s = New Rectangle(myImage.Width / 4 * 3, 0, myImage.Width / 4 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.Normal Then
                s = New Rectangle(0, 0, myImage.Width / 4 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.Focus Then
                s = New Rectangle(0, 0, myImage.Width / 4 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.CheckedNormal Then
                s = New Rectangle(myImage.Width / 4 * 1, 0, myImage.Width / 4 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.CheckedFocus Then
                s = New Rectangle(myImage.Width / 4 * 1, 0, myImage.Width / 4 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            End If
        Else
            ' Any other count is treated as 12 columns, using only 0, 1, 3, 4, 5 and 7 for normal,
            ' focus, disabled unchecked, checked normal, checked focus and disabled checked; a
            ' 120-pixel strip gives 10-pixel frames with checked focus starting at x = 50.
            If Checked = False And Enabled = False Then
                s = New Rectangle(myImage.Width / 12 * 3, 0, myImage.Width / 12 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf Checked = True And Enabled = False Then
                s = New Rectangle(myImage.Width / 12 * 7, 0, myImage.Width / 12 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.Normal Then
                s = New Rectangle(0, 0, myImage.Width / 12 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.Focus Then
                s = New Rectangle(myImage.Width / 12 * 1, 0, myImage.Width / 12 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.CheckedNormal Then
                s = New Rectangle(myImage.Width / 12 * 4, 0, myImage.Width / 12 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            ElseIf myCheckBoxStyle = CheckBoxState.CheckedFocus Then
                s = New Rectangle(myImage.Width / 12 * 5, 0, myImage.Width / 12 * 1, myImage.Height)
                e.Graphics.DrawImage(myImage, New Rectangle(0, 0, s.Width, s.Height), s, GraphicsUnit.Pixel)
            End If
        End If


        Dim solidBrush As SolidBrush
        solidBrush = New SolidBrush(ForeColor)
        ' Label starts 2 pixels right of the drawn frame; if no branch matched, s is still an
        ' empty rectangle and the label lands at x = 2.
        e.Graphics.DrawString(Me.Text, Me.Font, solidBrush, s.Width + 2, 0)
        solidBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Click, Enter and MouseEnter pick the highlighted variant that matches the current Checked
    ''' value, then redraw at once.
    ''' </summary>
    Private Sub RenleLiaCheckBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If Checked = True Then
            myCheckBoxStyle = CheckBoxState.CheckedFocus
        Else
            myCheckBoxStyle = CheckBoxState.Focus
        End If
        PaintNow(sender)
    End Sub

    Private Sub RenleLiaCheckBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        If Checked = True Then
            myCheckBoxStyle = CheckBoxState.CheckedFocus
        Else
            myCheckBoxStyle = CheckBoxState.Focus
        End If
        PaintNow(sender)
    End Sub

    ''' <summary>
    ''' Leave and MouseLeave return to the plain variant for the current Checked value.
    ''' </summary>
    Private Sub RenleLiaCheckBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        If Checked = True Then
            myCheckBoxStyle = CheckBoxState.CheckedNormal
        Else
            myCheckBoxStyle = CheckBoxState.Normal
        End If
        PaintNow(sender)
    End Sub

    Private Sub RenleLiaCheckBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        If Checked = True Then
            myCheckBoxStyle = CheckBoxState.CheckedFocus
        Else
            myCheckBoxStyle = CheckBoxState.Focus
        End If
        PaintNow(sender)
    End Sub

    Private Sub RenleLiaCheckBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        If Checked = True Then
            myCheckBoxStyle = CheckBoxState.CheckedNormal
        Else
            myCheckBoxStyle = CheckBoxState.Normal
        End If
        PaintNow(sender)
    End Sub

    ''' <summary>
    ''' Switches to the plain variant even while the pointer is over the control, so a focus frame
    ''' shows only once a later Click, Enter or MouseEnter handler sets it.
    ''' </summary>
    Private Sub RenleLiaCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.CheckedChanged
        If Checked = True Then
            myCheckBoxStyle = CheckBoxState.CheckedNormal
        Else
            myCheckBoxStyle = CheckBoxState.Normal
        End If
        PaintNow(sender)
    End Sub

    ''' <summary>
    ''' Paints synchronously instead of invalidating, passing the whole control area as the clip
    ''' rectangle; the Using block disposes the Graphics straight after the draw.
    ''' </summary>
    Private Sub PaintNow(ByVal sender As Object)
        Using g As Graphics = CreateGraphics()
            SkinCheckBox_Paint(sender, New PaintEventArgs(g, New Rectangle(0, 0, Width, Height)))
        End Using
    End Sub

End Class
