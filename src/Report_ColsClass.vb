' Reads and saves the Report_Cols rows that belong to a named report through OLE DB, using one
' data adapter for each call.
Imports System.Data.OleDb
Public Class Report_ColsClass

    Public Shared Function GetReportColumns(ByVal ReportName As String) As DataSet

        Dim ReportColumns As New DataSet
        Dim cmd As New OleDbDataAdapter("Select * from Report_Cols Where ReportName=?", ConnectionClass.GetConnection)
        ' A Nothing name is passed as an empty string, so the query parameter always carries a
        ' value.
        cmd.SelectCommand.Parameters.AddWithValue("@ReportName", If(ReportName, ""))
        cmd.Fill(ReportColumns)
        Return ReportColumns
    End Function
    Public Shared Function SaveReportColumns(ByVal ReportColumns As DataSet) As Integer
        Dim UpdateCount As Integer
        If ReportColumns.HasChanges Then
            Dim cmd As New OleDbDataAdapter("Select * from Report_Cols", ConnectionClass.GetConnection)
            Dim cb As New OleDbCommandBuilder(cmd)
            ' The command builder generates the insert, update and delete commands from the
            ' select. Only the first table is saved, and the count of affected rows is returned.
            UpdateCount = cmd.Update(ReportColumns.Tables(0))
            Return UpdateCount
        Else
            Return 0
        End If


    End Function
End Class
