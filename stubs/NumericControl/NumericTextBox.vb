' Stand-in for the third-party NumericControl library (a small numeric TextBox control), which no
' package registry serves. Written from the program's own uses: the designers construct it with
' New NumericTextBox(Me.components) and set AllowDecimal; the forms read and set Text and handle
' TextChanged, and ControlsClass tests TypeOf ... Is NumericTextBox.
Namespace Global.NumericControl

    ''' <summary>
    ''' A TextBox that takes only the digits 0 to 9 and control keys such as Backspace from the
    ''' keyboard, plus one decimal point when AllowDecimal is True. Text set from code is not checked.
    ''' </summary>
    Public Class NumericTextBox
        Inherits System.Windows.Forms.TextBox

        Private _AllowDecimal As Boolean

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal Container As System.ComponentModel.IContainer)
            Me.New()

            'Required for Windows.Forms Class Composition Designer support
            Container.Add(Me)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        Public Property AllowDecimal() As Boolean
            Get
                Return _AllowDecimal
            End Get
            Set(ByVal value As Boolean)
                _AllowDecimal = value
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
            If Char.IsControl(e.KeyChar) OrElse (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) Then
                ' accepted
            ElseIf e.KeyChar = "."c AndAlso _AllowDecimal AndAlso _
                   Not (Text.Remove(SelectionStart, SelectionLength)).Contains(".") Then
                ' one decimal point; a selected point being typed over does not count
            Else
                e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

    End Class

End Namespace
