''' <summary>
''' Holds the values of one Concessions row for ConcessionsClass, each in a private field behind a
''' plain get/set property with no checks, so whatever is set is what gets written.
''' </summary>
Public Class Concessions_Properties

    ''' <summary>
    ''' Used only by Modify, as the key of the row to edit; the insert methods do not send it.
    ''' </summary>
    Private _id As Integer
    Public Property id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property

    Private _admin_No As Integer
    Public Property admin_No() As Integer
        Get
            Return _admin_No
        End Get
        Set(ByVal Value As Integer)
            _admin_No = Value
        End Set
    End Property

    Private _tDate As Date
    Public Property tDate() As Date
        Get
            Return _tDate
        End Get
        Set(ByVal Value As Date)
            _tDate = Value
        End Set
    End Property


    Private _concessionAmount As Double
    Public Property concessionAmount() As Double
        Get
            Return _concessionAmount
        End Get
        Set(ByVal Value As Double)
            _concessionAmount = Value
        End Set
    End Property

    ''' <summary>
    ''' Insert never sends it, so rows from Insert have no receipt; Insert_WithReceipt and
    ''' Modify_Receipt send it.
    ''' </summary>
    Private _receiptNo As String
    Public Property receiptNo() As String
        Get
            Return _receiptNo
        End Get
        Set(ByVal Value As String)
            _receiptNo = Value
        End Set
    End Property

    ''' <summary>
    ''' Sent only together with receiptNo, by the receipt methods.
    ''' </summary>
    Private _recDate As Date
    Public Property recDate() As Date
        Get
            Return _recDate
        End Get
        Set(ByVal Value As Date)
            _recDate = Value
        End Set
    End Property

    Private _remarks As String
    Public Property remarks() As String
        Get
            Return _remarks
        End Get
        Set(ByVal Value As String)
            _remarks = Value
        End Set
    End Property

    ''' <summary>
    ''' The insert methods store it; Modify leaves the stored year unchanged.
    ''' </summary>
    Private _academicyear As String
    Public Property academicyear() As String
        Get
            Return _academicyear
        End Get
        Set(ByVal Value As String)
            _academicyear = Value
        End Set
    End Property

    Private _RecordType As String

    Public Property RecordType() As String
        Get
            Return _RecordType
        End Get
        Set(ByVal Value As String)
            _RecordType = Value
        End Set
    End Property
End Class
