Imports System.Data.OleDb
Public Class ConnectionClass

    ''' <summary>
    ''' Returns a new, unopened connection on each call. The caller opens it and disposes of it.
    ''' </summary>
    Public Shared Function GetConnection() As OleDbConnection

        Dim myCon As OleDbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Application.StartupPath & "\SMGS.mdb; Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD")
        Return myCon

    End Function

    ''' <summary>
    ''' Makes the adapter read back the AutoNumber of each row it inserts into the row's IdName
    ''' column, so a later change to that row, saved through the same data set, finds it.
    ''' </summary>
    Public Shared Sub ReadBackNewIds(ByVal Adapter As OleDbDataAdapter, ByVal IdName As String)
        AddHandler Adapter.RowUpdated, Sub(sender As Object, e As OleDbRowUpdatedEventArgs)
                                           If e.Status = UpdateStatus.Continue AndAlso e.StatementType = StatementType.Insert Then
                                               e.Row(IdName) = New OleDbCommand("SELECT @@IDENTITY", e.Command.Connection, e.Command.Transaction).ExecuteScalar()
                                           End If
                                       End Sub
    End Sub

End Class
