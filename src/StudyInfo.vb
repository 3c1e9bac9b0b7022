''' <summary>
''' Plain record of one student's details; every field is a public String, with no behavior or
''' validation.
''' </summary>
Public Class StudyInfo
    Public RegisterNo As String
    Public Name As String
    Public FatherName As String
    Public DOB As String
    Public jaca As String
    Public lastaca As String
    Public joinedcls As String
    Public lastcls As String
    Public issdt As String
End Class
