' Stand-in for System.Windows.Forms.DataGridViewComboBoxColumn, declared in source so that the
' designers' New System.Windows.Forms.DataGridViewComboBoxColumn binds here. Mono 6.8's combo box cell
' does not turn the picked item's text into its ValueMember value, nor a stored value back into its
' DisplayMember text; GridFix.ComboBoxColumn (stubs/GridFix) is the real column with a cell that does.
Namespace Global.System.Windows.Forms
    Public Class DataGridViewComboBoxColumn
        Inherits Global.GridFix.ComboBoxColumn
    End Class
End Namespace
