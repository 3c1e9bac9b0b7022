''' <summary>
''' Carries one Item_Groups row between Item_GroupsClass and its callers: GroupID identifies the row
''' and GroupName holds its name, and neither is validated.
''' </summary>
Public Class Item_GroupsClass_Properties
    Private _GroupID As Integer
    Public Property GroupID() As Integer
        Get
            Return _GroupID
        End Get
        Set(ByVal value As Integer)
            _GroupID = value
        End Set
    End Property
    Private _GroupName As String
    Public Property GroupName() As String
        Get
            Return _GroupName
        End Get
        Set(ByVal value As String)
            _GroupName = value
        End Set
    End Property
End Class
