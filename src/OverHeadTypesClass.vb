' Supplies a fixed set of four overhead types, Income, Expense, Asset and Liabilities, with ids 1
' to 4. The list is built in memory without touching the database. Each call returns a new list,
' so a caller can change it freely.
Imports System.Data.OleDb
Public Class OverHeadTypesClass
    Public Shared Function GetTypes() As List(Of OverHeadTypesClass_Prop)
        Dim list As New List(Of OverHeadTypesClass_Prop)()
        Dim record As OverHeadTypesClass_Prop

        record = New OverHeadTypesClass_Prop()
        record.Id = 1
        record.Name = "Income"
        list.Add(record)

        record = New OverHeadTypesClass_Prop()
        record.Id = 2
        record.Name = "Expense"
        list.Add(record)

        record = New OverHeadTypesClass_Prop()
        record.Id = 3
        record.Name = "Asset"
        list.Add(record)

        record = New OverHeadTypesClass_Prop()
        record.Id = 4
        record.Name = "Liabilities"
        list.Add(record)

        Return list
    End Function
End Class
