' Carries one employee's attendance for one day from the grid to Employee_AttendanceClass.Insert,
' with each value in a private backing field behind a plain getter and setter.
Imports Microsoft.VisualBasic

Public Class Employee_AttendanceClass_Properties
    'Properties hold Table's values

    Private _Id As Integer
    Private _EmpId As String
    Private _tDate As Date
    Private _AM As String
    Private _PM As String
    Private _AM_LeaveType As String
    Private _PM_LeaveType As String

    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal Value As Integer)
            _Id = Value
        End Set

    End Property

    Public Property EmpId() As String
        Get
            Return _EmpId
        End Get
        Set(ByVal Value As String)
            _EmpId = Value
        End Set
    End Property

    ''' <summary>
    ''' Insert builds its SQL from the date part only, so any time component is ignored.
    ''' </summary>
    Public Property tDate() As Date
        Get
            Return _tDate
        End Get
        Set(ByVal Value As Date)
            _tDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the morning mark; GetAttendanceByDateWise counts "Y" as present and "N" as absent, and
    ''' a null grid cell arrives as an empty string.
    ''' </summary>
    Public Property AM() As String
        Get
            Return _AM
        End Get
        Set(ByVal Value As String)
            _AM = Value
        End Set
    End Property

    Public Property PM() As String
        Get
            Return _PM
        End Get
        Set(ByVal Value As String)
            _PM = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the leave-type text that GetEmployeeLeavesByType counts against the Employees column
    ''' of the same name; new grid rows default it to "No".
    ''' </summary>
    Public Property AM_LeaveType() As String
        Get
            Return _AM_LeaveType
        End Get
        Set(ByVal Value As String)
            _AM_LeaveType = Value
        End Set
    End Property

    Public Property PM_LeaveType() As String
        Get
            Return _PM_LeaveType
        End Get
        Set(ByVal Value As String)
            _PM_LeaveType = Value
        End Set
    End Property
End Class
