''' <summary>
''' Carries the values of one extra_fee row for Extra_FeeClass as plain properties, with no checks
''' or conversion.
''' </summary>
Public Class Extra_FeeClass_Properties

    ''' <summary>
    ''' adminNo is the Adm_CurrentStudent admin_no stored in extra_fee.adminNo, not the admin_no1
    ''' that the class tables use.
    ''' </summary>
    Public Property adminNo() As Integer
        Get
            Return _adminNo
        End Get
        Set(ByVal value As Integer)
            _adminNo = value
        End Set
    End Property
    Private _adminNo As Integer

    Public Property amount() As Double
        Get
            Return _amount
        End Get
        Set(ByVal value As Double)
            _amount = value
        End Set
    End Property
    Private _amount As Double

    ''' <summary>
    ''' Only Modify_SingleRecord reads ID, as its row key; Insert_ExtraFeeDetails does not send it.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property
    Private _ID As Integer

    Public Property dueDate() As Date
        Get
            Return _dueDate
        End Get
        Set(ByVal value As Date)
            _dueDate = value
        End Set
    End Property
    Private _dueDate As Date

    ''' <summary>
    ''' status is free text, but Extra_FeeClass compares it with 'Completed' and 'Running', so any
    ''' other spelling is left out by those filters.
    ''' </summary>
    Public Property status() As String
        Get
            Return _status
        End Get
        Set(ByVal value As String)
            _status = value
        End Set
    End Property
    Private _status As String

    Public Property particulars() As String
        Get
            Return _particulars
        End Get
        Set(ByVal value As String)
            _particulars = value
        End Set
    End Property
    Private _particulars As String

    Public Property academicYear() As String
        Get
            Return _academicYear
        End Get
        Set(ByVal value As String)
            _academicYear = value
        End Set
    End Property
    Private _academicYear As String

End Class
