' Loads and saves the Units table as a DataSet through OleDb.
Imports System.Data.OleDb
Public Class UnitsClass

    Public Shared Function GetUnits() As DataSet
        Dim Set1 As DataSet = New DataSet()
        Dim Adapter As OleDbDataAdapter = New OleDbDataAdapter("Select * from Units", ConnectionClass.GetConnection())
        Adapter.Fill(Set1)
        Return Set1
    End Function
    ''' <summary>
    ''' Returns 1 after saving pending changes, and 0 when the DataSet has none, since Nothing
    ''' converts to 0 for Integer. ReadBackNewIds is given the adapter and the ID column before
    ''' Update runs.
    ''' </summary>
    Public Shared Function SaveUnits(ByVal Units As DataSet) As Integer

        If Units.HasChanges() Then
            Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter("Select * from Units", ConnectionClass.GetConnection())
            Dim CommandBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(DataAdapter)
            ConnectionClass.ReadBackNewIds(DataAdapter, "ID")
            DataAdapter.Update(Units)
            Return 1
        Else
            Return Nothing
        End If
    End Function


End Class
