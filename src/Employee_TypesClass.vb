' Reads the whole Employee_Types table and writes a DataSet's edits back to it.
Imports System.Data.OleDb

Public Class Employee_TypesClass
    Public Shared Function GetTypes() As DataSet
        Dim Types As New DataSet
        Dim Adapt_class As New OleDbDataAdapter("Select * from Employee_Types", ConnectionClass.GetConnection)
        Adapt_class.Fill(Types)
        Return Types
    End Function

    Public Shared Function SaveTypes(ByVal Types As DataSet) As Integer
        ' An unchanged DataSet returns 0 without touching the database. Otherwise the builder
        ' derives commands from the select, and Update returns the number of rows written.
        If Types.HasChanges = True Then
            Dim Adapt_Types As New OleDbDataAdapter("Select * from Employee_Types", ConnectionClass.GetConnection)
            Dim Build_Types As New OleDbCommandBuilder(Adapt_Types)
            Return Adapt_Types.Update(Types.Tables(0))
        Else
            Return 0
        End If
    End Function
End Class
