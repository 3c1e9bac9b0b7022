''' <summary>
''' Plain holder that pairs a numeric id with a display name, as filled by
''' OverHeadTypesClass.GetTypes, with no checks in either setter.
''' </summary>
Public Class OverHeadTypesClass_Prop
    Private _Id As Integer
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            _Id = value
        End Set
    End Property
    Private _Name As String
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
End Class
