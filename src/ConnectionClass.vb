Imports System.Data.OleDb
Public Class ConnectionClass

    ''' <summary>
    ''' Returns a new, unopened connection on each call. The caller opens it and disposes of it.
    ''' </summary>
    Public Shared Function GetConnection() As OleDbConnection

        Dim myCon As OleDbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Application.StartupPath & "\SMGS.mdb; Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD")
        Return myCon

    End Function

End Class
