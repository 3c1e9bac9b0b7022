' Stand-in for System.Windows.Forms.DataGridView, declared in source so that the designers'
' New System.Windows.Forms.DataGridView() binds here. Mono 6.8's grid, bound to a DataTable, commits an
' empty row when the user enters its new row and never ends the row typed last, so that row is not
' saved; GridFix.EntryGrid (stubs/GridFix, an assembly of its own, as a class declared here under
' this name can't inherit the real one) is the real grid with that mended.
Namespace Global.System.Windows.Forms
    Public Class DataGridView
        Inherits Global.GridFix.EntryGrid
    End Class
End Namespace
