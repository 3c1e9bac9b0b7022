''' <summary>
''' Value holder with no validation. Unset members keep their defaults: Nothing for the strings, 0
''' for Id and maxmarks, and Date.MinValue for examdt.
''' </summary>
Public Class MarksClass_Properties
    ''' <summary>
    ''' Id is a plain Integer, so it can never be Nothing, and a holder never given an Id can't be
    ''' told apart by Id alone from one given 0.
    ''' </summary>
    Private _id As Integer
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property

    Private _acyear As String
    ''' <summary>
    ''' Each string property stores and returns exactly the reference it was given, so case, padding
    ''' and empty text reach whatever reads them unchanged.
    ''' </summary>
    Public Property acyear() As String
        Get
            Return _acyear
        End Get
        Set(ByVal value As String)
            _acyear = value
        End Set
    End Property

    Private _cls As String
    Public Property cls() As String
        Get
            Return _cls
        End Get
        Set(ByVal value As String)
            _cls = value
        End Set
    End Property

    Private _sec As String
    Public Property sec() As String
        Get
            Return _sec
        End Get
        Set(ByVal value As String)
            _sec = value
        End Set
    End Property

    Private _subject As String
    Public Property subject() As String
        Get
            Return _subject
        End Get
        Set(ByVal value As String)
            _subject = value
        End Set
    End Property

    ''' <summary>
    ''' A Date also carries a time of day, kept as set, so two values on the same calendar day
    ''' compare unequal when their times differ.
    ''' </summary>
    Private _examdt As Date
    Public Property examdt() As Date
        Get
            Return _examdt
        End Get
        Set(ByVal value As Date)
            _examdt = value
        End Set
    End Property

    ''' <summary>
    ''' If maxmarks stays 0, integer division by it throws DivideByZeroException, while floating
    ''' division yields Infinity or NaN.
    ''' </summary>
    Private _maxmarks As Integer
    Public Property maxmarks() As Integer
        Get
            Return _maxmarks
        End Get
        Set(ByVal value As Integer)
            _maxmarks = value
        End Set
    End Property

    Private _examtype As String
    Public Property examtype() As String
        Get
            Return _examtype
        End Get
        Set(ByVal value As String)
            _examtype = value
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
End Class
