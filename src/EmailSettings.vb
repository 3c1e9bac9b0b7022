' Looks up the e-mail text stored for a report name in the EmailSettings table;
' EmailSettings_Properties only carries the two fields, and GetMessage opens its own connection
' for the lookup.
Imports System.Data.OleDb
Public Class EmailSettings_Properties

    Private _ReportName As String
    Public Property ReportName() As String
        Get
            Return _ReportName
        End Get
        Set(ByVal Value As String)
            _ReportName = Value
        End Set
    End Property

    Private _Email_Message As String
    Public Property Email_Message() As String
        Get
            Return _Email_Message
        End Get
        Set(ByVal Value As String)
            _Email_Message = Value
        End Set
    End Property

End Class
Public Class EmailSettingsClass

    Public Shared Function GetMessage(ByVal ReportName As String) As String

        Using myCon As OleDbConnection = ConnectionClass.GetConnection

            MyCommand = New OleDbCommand("Select Email_Message from EmailSettings Where ReportName=@ReportName", myCon)
            MyCommand.Parameters.AddWithValue("@ReportName", ReportName)
            myCon.Open()
            Dim ObjResult As Object = MyCommand.ExecuteScalar
            ' DBNull means the row exists with an empty column and Nothing means no row matched;
            ' both give an empty string, so callers never get Nothing.
            If IsDBNull(ObjResult) Then
                Return ""

            End If

            If ObjResult Is Nothing Then
                Return ""

            Else
                Return ObjResult.ToString

            End If


        End Using

    End Function


End Class
