''' <summary>
''' Plain holder for one routeMaster row, whose ID and routeName RouteMasterClass fills from the
''' matching columns or reads in its write methods.
''' </summary>
Public Class RouteMasterClass_Properties
    Private _ID As Integer
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property

    Private _routeName As String
    Public Property routeName() As String
        Get
            Return _routeName
        End Get
        Set(ByVal value As String)
            _routeName = value
        End Set
    End Property
End Class
