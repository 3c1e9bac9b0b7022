' Loads the whole religion table into a DataSet and writes edits made to it back.
Imports System.Data.OleDb
Public Class ReligionClass

    Public Shared Function GetReligions() As DataSet
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter("Select * from religion", ConnectionClass.GetConnection())
        da.Fill(ds)
        Return ds
    End Function

    ''' <summary>
    ''' The command builder derives insert, update and delete commands from the SELECT; returns 1
    ''' when there were changes, else 0.
    ''' </summary>
    Public Shared Function SaveReligions(ByVal Religions As DataSet) As Integer
        If Religions.HasChanges Then
            Dim da As New OleDbDataAdapter("Select * from Religion", ConnectionClass.GetConnection())
            Dim cb As New OleDbCommandBuilder(da)
            da.Update(Religions)
            Return 1
        Else
            Return 0
        End If
    End Function

End Class
