''' <summary>
''' Carries one exam_name_master row for ExamNamesClass.Insert and Modify as plain properties, each
''' backed by a private field with no validation.
''' </summary>
Public Class ExamNamesClass_Properties
    ''' <summary>
    ''' orderNo decides the position of the exam in the lists ExamNamesByClass returns, since those
    ''' queries sort on it.
    ''' </summary>
    Public Property orderNo() As Integer
        Get
            Return _orderNo
        End Get
        Set(ByVal value As Integer)
            _orderNo = value
        End Set
    End Property
    Private _orderNo As Integer


    Public Property maxmarks() As Double
        Get
            Return _maxmarks
        End Get
        Set(ByVal value As Double)
            _maxmarks = value
        End Set
    End Property
    Private _maxmarks As Double

    ''' <summary>
    ''' id defaults to 0. Insert overwrites it with the next free id before writing, while Modify
    ''' uses the caller's value as its Where key, so the caller must set it first.
    ''' </summary>
    Public Property id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property
    Private _id As Integer

    Public Property acyear() As String
        Get
            Return _acyear
        End Get
        Set(ByVal value As String)
            _acyear = value
        End Set
    End Property
    Private _acyear As String

    Public Property cls() As String
        Get
            Return _cls
        End Get
        Set(ByVal value As String)
            _cls = value
        End Set
    End Property
    Private _cls As String

    Public Property examName() As String
        Get
            Return _examName
        End Get
        Set(ByVal value As String)
            _examName = value
        End Set
    End Property
    Private _examName As String

    Public Property medium() As String
        Get
            Return _medium
        End Get
        Set(ByVal value As String)
            _medium = value
        End Set
    End Property
    Private _medium As String

End Class
