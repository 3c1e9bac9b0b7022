Imports System.Data.OleDb

''' <summary>
''' Shared method builds the leave types afresh on every call, so each caller gets its own new list.
''' </summary>
Public Class LeaveTypes
    'Instance Functions
    Public Shared Function GetLeaves() As List(Of LeaveTypes_Properties)
        ' One variable is reused, so each record needs its own New before it is filled, or all
        ' five entries would be one shared object.
        Dim geneProperties As LeaveTypes_Properties
        'creating an instance of our function list
        Dim newList As New List(Of LeaveTypes_Properties)
        '1st record
        geneProperties = New LeaveTypes_Properties
        ' Id holds a short code and Title the readable text; the list keeps the order of the Add
        ' calls, so "No" is item 0.
        geneProperties.Id = "No"
        geneProperties.Title = "No Leave"
        newList.Add(geneProperties)
        '2nd record
        geneProperties = New LeaveTypes_Properties
        geneProperties.Id = "LOP"
        geneProperties.Title = "Loss of Pay"
        newList.Add(geneProperties)
        '3rd record
        geneProperties = New LeaveTypes_Properties
        geneProperties.Id = "CL"
        geneProperties.Title = "Casual Leave"
        newList.Add(geneProperties)
        '4th record
        geneProperties = New LeaveTypes_Properties
        geneProperties.Id = "SL"
        geneProperties.Title = "Sick Leave"
        newList.Add(geneProperties)
        '5th record
        geneProperties = New LeaveTypes_Properties
        ' Earned Leave is added last, as item 4.
        geneProperties.Id = "EL"
        geneProperties.Title = "Earned Leave"
        newList.Add(geneProperties)
        'return list
        Return newList
    End Function

End Class
