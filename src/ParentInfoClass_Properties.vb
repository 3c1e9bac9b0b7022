' Holds one student's father, mother and guardian details as plain settable properties with no
' logic of its own. Each group shares a prefix (fat_, mot_, gua_), and the guardian group has
' Relationship but no email or income fields.
Imports System.Data.OleDb
Imports STUDENTMANAGEMENTSYSTEM.ConnectionClass

Public Class ParentInfoClass_Properties
    ''' <summary>
    ''' admin_no1 is a String while admin_no is an Integer; nothing in this class keeps the two in
    ''' step.
    ''' </summary>
    Public Property admin_no1 As String
    Public Property ID As Integer
    Public Property admin_no As Integer
    Public Property fat_Name As String
    Public Property fat_Qualification As String
    Public Property fat_Occupation As String
    Public Property fat_Phone As String
    Public Property fat_Mobile As String
    Public Property fat_Email As String
    Public Property fat_AnnualIncome As Double
    Public Property mot_Name As String
    Public Property mot_Qualification As String
    Public Property mot_Occupation As String
    Public Property mot_Phone As String
    Public Property mot_Mobile As String
    Public Property mot_Email As String
    Public Property mot_AnnualIncome As Double
    Public Property gua_Name As String
    Public Property gua_Relationship As String
    Public Property gua_Qualification As String
    Public Property gua_Occupation As String
    Public Property gua_Phone As String
    Public Property gua_Mobile As String
End Class
