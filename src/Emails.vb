' Loads the whole Emails table into a DataSet and saves edits back; the command builder derives
' the write commands from the same Select, and new rows get their AutoNumber Id written back.
Imports System.Data.OleDb
Public Class Emails_Properties

End Class

Public Class EmailsClass

    Public Shared Function GetEmails() As DataSet

        Dim myDs As New DataSet
        Dim myAdapter As New OleDbDataAdapter("Select * from Emails", ConnectionClass.GetConnection)
        myAdapter.Fill(myDs)
        Return myDs

    End Function

    Public Shared Function SaveEmails(ByVal Emails As DataSet) As Integer

        Dim myAdapter As New OleDbDataAdapter("Select * from Emails", ConnectionClass.GetConnection)
        Dim myBuilder As New OleDbCommandBuilder(myAdapter)
        ConnectionClass.ReadBackNewIds(myAdapter, "Id")
        Dim intresult As Integer
        intresult = myAdapter.Update(Emails.Tables(0))
        Return intresult


    End Function

End Class
