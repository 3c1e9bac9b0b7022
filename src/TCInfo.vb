''' <summary>
''' Plain record of one transfer entry mixing String and Date fields, with no methods.
''' PromotionQualified and Conduct start as "Good". Any Date field never assigned keeps the Date
''' default, Date.MinValue.
''' </summary>
Public Class TCInfo
    Public TCNo As String
    Public RegisterNo As String
    Public Name As String
    Public FatherName As String
    Public DOB As Date
    Public LClass As String
    Public DOA As Date
    Public JClass As String
    Public PromotionQualified As String = "Good"
    Public PaidFee As String
    Public DOL As Date
    Public Conduct As String = "Good"
    Public DOATC As Date
    Public MotherTongue As String
    Public Medium As String
    Public Identification1 As String
    Public Nationality As String
    Public Attendance As String
    Public gender As String
    Public mother As String
    Public guardian As String
End Class
