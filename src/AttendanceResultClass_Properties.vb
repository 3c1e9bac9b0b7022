' Holds one choice as a string Id and a display Title, each in a private backing field;
' AttendanceResultClass fills it with the pairs Y/Yes and N/No.
Imports Microsoft.VisualBasic

Public Class AttendanceResultClass_Properties
    'Properties hold Table's values

    Private _Id As String
    Private _Title As String

    Public Property Id() As String
        Get
            Return _Id
        End Get
        Set(ByVal Value As String)
            _Id = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(ByVal Value As String)
            _Title = Value
        End Set
    End Property
End Class
