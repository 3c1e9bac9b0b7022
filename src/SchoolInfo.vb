''' <summary>
''' Holds a single process-wide set of school details in shared fields, so every caller reads the
''' same values. SchoolInfoClass.GetSchool fills most of them from the first schoolname row; each
''' stays Nothing until that runs or a caller assigns it.
''' </summary>
Public Class SchoolInfo
    Private Shared _SchName As String
    Public Shared Property SchoolName() As String
        Get
            Return _SchName
        End Get
        Set(ByVal value As String)
            _SchName = value
        End Set
    End Property

    Private Shared _Address1 As String
    Public Shared Property Address1() As String
        Get
            Return _Address1
        End Get
        Set(ByVal value As String)
            _Address1 = value
        End Set
    End Property

    Private Shared _Address2 As String
    Public Shared Property Address2() As String
        Get
            Return _Address2
        End Get
        Set(ByVal value As String)
            _Address2 = value
        End Set
    End Property

    Private Shared _City As String
    Public Shared Property City() As String
        Get
            Return _City
        End Get
        Set(ByVal value As String)
            _City = value
        End Set
    End Property

    Private Shared _PhoneNo As String
    Public Shared Property PhoneNo() As String
        Get
            Return _PhoneNo
        End Get
        Set(ByVal value As String)
            _PhoneNo = value
        End Set
    End Property

    Private Shared _Email As String
    Public Shared Property EmailId() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands back the stored array itself, so changing its bytes changes the shared logo
    ''' for every reader. GetSchool leaves it untouched when the logo column is null.
    ''' </summary>
    Private Shared _Logo As Byte()
    Public Shared Property Logo() As Byte()
        Get
            Return _Logo
        End Get
        Set(ByVal value As Byte())
            _Logo = value
        End Set
    End Property

    Private Shared _Website As String
    Public Shared Property Website() As String
        Get
            Return _Website
        End Get
        Set(ByVal value As String)
            _Website = value
        End Set
    End Property
End Class
