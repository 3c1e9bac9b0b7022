Imports System.Data.OleDb

Public Class AttendanceResultClass
    'Instance Functions
    Public Shared Function GetResult() As List(Of AttendanceResultClass_Properties)
        Dim geneProperties As AttendanceResultClass_Properties
        'creating an instance of our function list
        Dim newList As New List(Of AttendanceResultClass_Properties)
        'create a new list item
        '1st record
        geneProperties = New AttendanceResultClass_Properties
        geneProperties.Id = "Y"
        geneProperties.Title = "Yes"
        newList.Add(geneProperties)
        '2nd record
        geneProperties = New AttendanceResultClass_Properties
        geneProperties.Id = "N"
        geneProperties.Title = "No"
        newList.Add(geneProperties)
        'return list
        Return newList
    End Function

End Class
