' Holds one account row of a fee: the amount charged to an account for a given group, class,
' medium, academic year and fee. FeeParticularsClass.Insert reads these values both as the match
' key and as the fee amount for rows in FeeMasterAccounts.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports SMS_ClassLibrary
Public Class FeeParticularsAccountsClass_Properties

    ''' <summary>
    ''' Together with grp, classfor, medium, feeid and accountId, this year forms the key Insert
    ''' uses to find an existing FeeMasterAccounts row, so every part must equal the stored value
    ''' for an update to happen instead of an insert.
    ''' </summary>
    Private _academicyear As String
    Public Property academicyear() As String
        Get
            Return _academicyear
        End Get
        Set(ByVal value As String)
            _academicyear = value
        End Set
    End Property

    ''' <summary>
    ''' Insert never reads ID; only the key fields and fee are written to the database.
    ''' </summary>
    Private _ID As Integer
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property

    Private _grp As String
    Public Property grp() As String
        Get
            Return _grp
        End Get
        Set(ByVal value As String)
            _grp = value
        End Set
    End Property

    Private _classfor As String
    Public Property classfor() As String
        Get
            Return _classfor
        End Get
        Set(ByVal value As String)
            _classfor = value
        End Set
    End Property

    Private _feeid As Integer
    Public Property feeid() As Integer
        Get
            Return _feeid
        End Get
        Set(ByVal value As Integer)
            _feeid = value
        End Set
    End Property

    Private _medium As String
    Public Property medium() As String
        Get
            Return _medium
        End Get
        Set(ByVal value As String)
            _medium = value
        End Set
    End Property

    Private _accountId As Integer
    Public Property accountId() As Integer
        Get
            Return _accountId
        End Get
        Set(ByVal value As Integer)
            _accountId = value
        End Set
    End Property

    ''' <summary>
    ''' Written to the fee column on both insert and update.
    ''' </summary>
    Private _fee As Double
    Public Property fee() As Double
        Get
            Return _fee
        End Get
        Set(ByVal value As Double)
            _fee = value
        End Set
    End Property

End Class
