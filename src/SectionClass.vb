' Loads the SEC column of the SEC table into a DataTable that starts with a blank row.
Imports System.Data.OleDb
Public Class SectionClass
    Public Shared Function GetSections() As DataTable
        Dim Adp As OleDbDataAdapter
        Dim Sections As New DataTable
        Dim Row As DataRow
        Adp = New OleDbDataAdapter("select SEC from SEC", ConnectionClass.GetConnection())
        Adp.Fill(Sections)
        Row = Sections.NewRow()
        ' Column lookup by name ignores case when there is no exact match, so Sec finds SEC.
        Row("Sec") = ""
        Sections.Rows.InsertAt(Row, 0)
        Return Sections
    End Function
End Class
