' Carries the daily header that InsertGroupData writes to Employee_Attendance_Main: the date plus
' its DayType and Remarks, each in a private backing field.
Imports Microsoft.VisualBasic

Public Class Employee_Attendance_MainClass_Properties
    'Properties hold Table's values

    Private _Id As Integer
    Private _tDate As Date
    Private _DayType As String
    Private _Remarks As String

    ''' <summary>
    ''' When a header already exists for the date, InsertGroupData updates the row whose Id matches
    ''' this value.
    ''' </summary>
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal Value As Integer)
            _Id = Value
        End Set
    End Property

    Public Property tDate() As Date
        Get
            Return _tDate
        End Get
        Set(ByVal Value As Date)
            _tDate = Value
        End Set
    End Property

    Public Property DayType() As String
        Get
            Return _DayType
        End Get
        Set(ByVal Value As String)
            _DayType = Value
        End Set
    End Property

    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(ByVal Value As String)
            _Remarks = Value
        End Set
    End Property
End Class
