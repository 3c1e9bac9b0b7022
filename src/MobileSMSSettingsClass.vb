' Keeps one SMS message text per report name in MobileSMSSettings and hands it back on request.
' Insert acts as an upsert: it looks the report name up first, then either inserts a new row or
' updates the existing message. Because of this, repeated saves never add a second row for the
' same name. GetMessage reads the stored text for a report.
Imports System.Data.OleDb

Public Class MobileSMSSettingsClass

    Public Shared Function Insert(ByVal InsertRecord As MobileSMSSettings_Properties) As Integer
        Try

            Using con As OleDbConnection = ConnectionClass.GetConnection()
                Dim cmd As New OleDbCommand("Select ReportName from MobileSMSSettings Where ReportName=@ReportName", con)
                Dim intRowsAffected As Integer
                cmd.Parameters.AddWithValue("@ReportName", InsertRecord.ReportName)
                con.Open()
                ' ExecuteScalar returns Nothing when no row matches, and that is the signal that
                ' the report has no setting yet.
                Dim scalar = cmd.ExecuteScalar()
                If scalar Is Nothing Then
                    cmd = New OleDbCommand("Insert into MobileSMSSettings(ReportName, SMS_Message) values(@ReportName, @SMS_Message)", con)
                    cmd.Parameters.AddWithValue("@ReportName", InsertRecord.ReportName)
                    cmd.Parameters.AddWithValue("@SMS_Message", InsertRecord.SMS_Message)
                    intRowsAffected = cmd.ExecuteNonQuery
                Else
                    ' Parameters are bound by position, so @SMS_Message is added before
                    ' @ReportName to match their order in the statement.
                    cmd = New OleDbCommand("Update MobileSMSSettings set SMS_Message=@SMS_Message Where ReportName=@ReportName", con)
                    cmd.Parameters.AddWithValue("@SMS_Message", InsertRecord.SMS_Message)
                    cmd.Parameters.AddWithValue("@ReportName", InsertRecord.ReportName)
                    intRowsAffected = cmd.ExecuteNonQuery
                End If
                ' This is the row count from whichever branch ran. On an exception the message box
                ' shows and the function returns 0.
                Return intRowsAffected
            End Using


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Public Shared Function GetMessage(ByVal ReportName As String) As String
        Using con As OleDbConnection = ConnectionClass.GetConnection()
            MyCommand = New OleDbCommand("Select SMS_Message from MobileSMSSettings Where ReportName=@ReportName", con)
            MyCommand.Parameters.AddWithValue("@ReportName", ReportName)
            con.Open()
            Dim val = MyCommand.ExecuteScalar
            ' A missing row (Nothing) and a stored null (DBNull) both come back as an empty
            ' string, so callers never receive Nothing.
            If IsDBNull(val) Then
                Return ""
            Else
                If val Is Nothing Then
                    Return ""
                Else
                    Return val.ToString
                End If

            End If

        End Using
    End Function


End Class

Public Class MobileSMSSettings_Properties
    Private _ReportName As String
    Public Property ReportName() As String
        Get
            Return _ReportName
        End Get
        Set(ByVal value As String)
            _ReportName = value
        End Set
    End Property

    Private _SMS_Message As String
    Public Property SMS_Message() As String
        Get
            Return _SMS_Message
        End Get
        Set(ByVal value As String)
            _SMS_Message = value
        End Set
    End Property

End Class
