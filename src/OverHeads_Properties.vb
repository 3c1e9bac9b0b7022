''' <summary>
''' Carries one overheads row between OverHeadsClass and its callers. OHNo is the key used by
''' Modify, Delete and GetOverHeadById, OHName is the name Insert keeps unique, and OHType is an
''' integer read through Convert.ToInt32.
''' </summary>
Public Class OverHeads_Properties
    Private _OHNo As Integer
    Public Property OHNo() As Integer
        Get
            Return _OHNo
        End Get
        Set(ByVal value As Integer)
            _OHNo = value
        End Set
    End Property
    Private _OHName As String
    Public Property OHName() As String
        Get
            Return _OHName
        End Get
        Set(ByVal value As String)
            _OHName = value
        End Set
    End Property
    Private _OHType As Integer
    Public Property OHType() As Integer
        Get
            Return _OHType
        End Get
        Set(ByVal value As Integer)
            _OHType = value
        End Set
    End Property

End Class
