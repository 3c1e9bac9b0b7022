''' <summary>
''' Holds one heads row's id and name. The OHNo value that HeadsClass reads and writes is not
''' declared here and comes from the inherited OverHeads_Properties.
''' </summary>
Public Class heads_Properties
    Inherits OverHeads_Properties

#Region "Public Properties"

    Private _hId As Int32
    Public Property hId() As Int32
        Get
            Return _hId
        End Get
        Set(ByVal value As Int32)
            _hId = value
        End Set
    End Property

    Private _hName As String
    Public Property hName() As String
        Get
            Return _hName
        End Get
        Set(ByVal value As String)
            _hName = value
        End Set
    End Property

#End Region

End Class
