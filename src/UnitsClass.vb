Imports System.Data.OleDb
Public Class UnitsClass

    Public Shared Function GetUnits() As DataSet
        Dim Set1 As DataSet = New DataSet()
        Dim Adapter As OleDbDataAdapter = New OleDbDataAdapter("Select * from Units", ConnectionClass.GetConnection())
        Adapter.Fill(Set1)
        Return Set1
    End Function
    Public Shared Function SaveUnits(ByVal Units As DataSet) As Integer

        ' Skips the database when nothing has changed. Returning Nothing from an Integer function
        ' yields 0, so callers see 1 for saved and 0 for no changes.
        If Units.HasChanges() Then
            Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter("Select * from Units", ConnectionClass.GetConnection())
            Dim CommandBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(DataAdapter)
            Dim Schema As DataTable = New DataTable()
            DataAdapter.FillSchema(Schema, SchemaType.Source)
            Dim IdName As String = Nothing
            For Each Column As DataColumn In Schema.Columns
                If Column.AutoIncrement Then IdName = Column.ColumnName
            Next
            AddHandler DataAdapter.RowUpdated, Sub(sender As Object, e As OleDbRowUpdatedEventArgs)
                                                   If IdName IsNot Nothing AndAlso e.Status = UpdateStatus.Continue AndAlso e.StatementType = StatementType.Insert Then
                                                       Dim IdCommand As OleDbCommand = New OleDbCommand("SELECT @@IDENTITY", e.Command.Connection, e.Command.Transaction)
                                                       e.Row(IdName) = IdCommand.ExecuteScalar()
                                                   End If
                                               End Sub
            DataAdapter.Update(Units)
            Return 1
        Else
            Return Nothing
        End If
    End Function


End Class
