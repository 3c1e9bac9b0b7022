' Holds one instalment of a fee plan: its key (group, class, medium, academic year and feeId), its
' instalment number, due date, amount and row ID. It inherits FeeMasterClass_Properties.
' FeeParticularsClass reads these objects to write Adm_classfeemaster rows and creates them again
' when reading instalments back.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports SMS_ClassLibrary
Public Class FeeParticularsClass_Properties
    Inherits FeeMasterClass_Properties

    ''' <summary>
    ''' This is the database row id. ModifyInstallment finds the row by it, and DeleteByInstallment
    ''' compares it with fee_transaction.ParticularId.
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

    Private _feeId As Integer
    Public Property feeId() As Integer
        Get
            Return _feeId
        End Get
        Set(ByVal value As Integer)
            _feeId = value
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

    ''' <summary>
    ''' Insert treats the number of records passed as the highest instno to keep. Example: a stored
    ''' instalment 4 is deleted when only three records are saved.
    ''' </summary>
    Private _instno As Integer
    Public Property instno() As Integer
        Get
            Return _instno
        End Get
        Set(ByVal value As Integer)
            _instno = value
        End Set
    End Property

    Private _duedt As DateTime
    Public Property duedt() As DateTime
        Get
            Return _duedt
        End Get
        Set(ByVal value As DateTime)
            _duedt = value
        End Set
    End Property

    Private _amt As Double
    Public Property amt() As Double
        Get
            Return _amt
        End Get
        Set(ByVal value As Double)
            _amt = value
        End Set
    End Property

    ''' <summary>
    ''' Part of the key that every query in FeeParticularsClass matches on, together with grp,
    ''' classfor, medium and feeId.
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


End Class
