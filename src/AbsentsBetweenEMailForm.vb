' Builds one absence email per student from a stored template, shows them in a grid, and sends
' them asynchronously through an SMTP account the user picks. On load, each row's Message is
' filled by replacing placeholders, and rows whose ChkOption is "N" are removed. Picking an
' account copies its credentials into private fields that SendEmail reads, so an account must be
' chosen before sending. ViewButton queues each send. client_SendCompleted later writes a status
' into the matching rows. SendEmail, the callback and the button loop all update SentEmails and
' FailedEmails.
Imports System.Net.Mail
Imports System.Math
Imports System.Text

Public Class AbsentsBetweenEMailForm

    ''' <summary>
    ''' The caller must set this before the form loads. It needs the columns admin_no1, StudentName,
    ''' Class_Sec, AbsentDates, Per, Message, ChkOption, Email and status.
    ''' </summary>
    Public myAbsents As DataTable
    Public myFromDate As Date
    Public myToDate As Date

    ''' <summary>
    ''' These are filled only by EmailComboBox_SelectionChangeCommitted and read by SendEmail.
    ''' </summary>
    Private EmailId As String
    Private Password As String
    Private Port As Integer
    Private Host As String

    Private SentEmails As Integer
    Private FailedEmails As Integer

    Private Sub TodayAbsentsEMailForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dr As DataRow
        Dim Message As String
        Dim tmpMessage As String
        Dim myEmails As DataTable
        Message = EmailSettingsClass.GetMessage("Absents Between Dates")
        tmpMessage = Message

        For Each dr In myAbsents.Rows
            ' Each row starts again from the untouched template, so text filled in for one student
            ' never carries over to the next.
            tmpMessage = Message
            tmpMessage = tmpMessage.Replace("(Admin No)", dr("admin_no1").ToString)
            tmpMessage = tmpMessage.Replace("(Student Name)", dr("StudentName").ToString)
            tmpMessage = tmpMessage.Replace("(Class)", dr("Class_Sec").ToString)
            ' The dates come out as a two-digit day, the month abbreviated by the current culture,
            ' and a two-digit year.
            tmpMessage = tmpMessage.Replace("(From Date)", myFromDate.ToString("dd/MMM/yy"))
            tmpMessage = tmpMessage.Replace("(To Date)", myToDate.ToString("dd/MMM/yy"))
            tmpMessage = tmpMessage.Replace("(Absent Dates)", dr("AbsentDates").ToString)
            tmpMessage = tmpMessage.Replace("(Per)", dr("Per").ToString)
            tmpMessage = tmpMessage.Replace("(School Name)", SchoolInfo.SchoolName)
            tmpMessage = tmpMessage.Replace("(Place)", SchoolInfo.City)
            dr.Item("Message") = tmpMessage
            If dr("ChkOption") = "N" Then
                ' Delete marks the row, and AcceptChanges below drops it, so the grid and the
                ' total count leave out opted-out students.
                dr.Delete()
            End If
        Next
        myAbsents.AcceptChanges()
        Me.StudentsDataGridView.AutoGenerateColumns = False
        StudentsDataGridView.DataSource = myAbsents
        modCommon.FillReportColumnColor(StudentsDataGridView)
        TotalNoofMessagesLabel.Text = "Total No of Mails: " & myAbsents.Rows.Count

        myEmails = EmailsClass.GetEmails.Tables(0)
        EmailComboBox.DataSource = myEmails
        EmailComboBox.DisplayMember = "EmailId"
        EmailComboBox.ValueMember = "Id"
        ' With no account preselected, ViewButton refuses to send. SelectionChangeCommitted fires
        ' only when the user picks an entry, and that is what loads the credentials.
        EmailComboBox.SelectedIndex = -1


    End Sub
    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        If EmailComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Email is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim cnt As Integer
        SentEmails = 0
        FailedEmails = 0
        For Each dr As DataRow In myAbsents.Rows
            ' Rows with an empty address are skipped and are not counted as sent or failed.
            If dr("Email").ToString <> "" Then
                ' True means the message was handed to SmtpClient, not delivered. The log entry is
                ' therefore written before the outcome is known.
                If SendEmail(dr("Email"), dr("Message")) Then
                    cnt = cnt + 1
                    Dim tempEmailsClass As New EmailsSent_Properties
                    tempEmailsClass.ReportName = "Absents Between Dates"
                    tempEmailsClass.tDate = Date.Now
                    tempEmailsClass.Email = dr("Email")
                    tempEmailsClass.Message = dr("Message")
                    EmailsSentClass.Insert(tempEmailsClass)
                End If
                ' Sent and Failed grow as completion callbacks arrive, and each callback shows
                ' them again. DoEvents lets those callbacks run and the labels repaint during the
                ' loop, so "Completed" may appear before every callback has run.
                SentMessagesLabel.Text = "Sent: " & SentEmails
                FailedLabel.Text = "Failed: " & FailedEmails
                Application.DoEvents()
            End If
        Next
        MessageBox.Show("Completed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
    Private Function SendEmail(ByVal ToEmail As String, ByVal Message As String) As Boolean
        Try

            Dim mail As New MailMessage
            Dim SmtpMail As SmtpClient
            Dim userState As Object

            mail.To.Add(ToEmail)
            ' EmailId must already be set by the account selection. The school name is shown as
            ' the sender.
            mail.From = New MailAddress(EmailId, SchoolInfo.SchoolName, Encoding.UTF8)
            mail.Subject = "Absents Between Dates"
            mail.SubjectEncoding = Encoding.UTF8
            mail.Body = Message
            mail.BodyEncoding = Encoding.UTF8
            mail.IsBodyHtml = True
            mail.Priority = MailPriority.High
            SmtpMail = New SmtpClient()
            SmtpMail.Credentials = New System.Net.NetworkCredential(EmailId, Password)
            ' When the stored port is missing or parses to 0, SmtpClient keeps its default port
            ' with SSL off. Any other port also turns on SSL.
            If Port <> 0 Then
                SmtpMail.Port = Port
                SmtpMail.EnableSsl = True
            End If
            SmtpMail.Host = Host
            ' A new client is made for each message, and its handler reports that single send.
            AddHandler SmtpMail.SendCompleted, AddressOf client_SendCompleted
            ' Passing the MailMessage as user state lets the callback recover the subject and the
            ' recipient.
            userState = mail
            SmtpMail.SendAsync(mail, userState)
            Return True
        Catch ex As Exception
            ' Doubling single quotes keeps addresses that contain an apostrophe from breaking the
            ' filter expression. Every row sharing the address gets the error, since siblings may
            ' share one email.
            Dim drs() As DataRow = myAbsents.Select("Email='" & ToEmail.Replace("'", "''") & "'")
            Dim dr As DataRow
            For Each dr In drs
                dr.Item("status") = ex.Message
            Next
            FailedEmails = FailedEmails + 1
            Return False
        End Try
    End Function
    Private Sub client_SendCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        Dim mm As MailMessage = e.UserState
        Dim subject As String = mm.Subject

        If e.Cancelled Then
            Dim dr As DataRow
            Dim tmp As String = String.Format("[{0}] Send canceled.", subject)
            ' SendEmail adds exactly one recipient, so item 0 is that address.
            Dim drs() As DataRow = myAbsents.Select("Email='" & mm.To.Item(0).Address.Replace("'", "''") & "'")
            For Each dr In drs
                dr.Item("status") = tmp
            Next
            FailedEmails = FailedEmails + 1
        End If
        If Not (e.Error Is Nothing) Then
            Dim dr As DataRow
            Dim tmp As String = String.Format("[{0}] {1}", subject, e.Error.ToString())
            Dim drs() As DataRow = myAbsents.Select("Email='" & mm.To.Item(0).Address.Replace("'", "''") & "'")
            For Each dr In drs
                dr.Item("status") = tmp
            Next
            FailedEmails = FailedEmails + 1
        Else
            Dim dr As DataRow
            Dim drs() As DataRow = myAbsents.Select("Email='" & mm.To.Item(0).Address.Replace("'", "''") & "'")
            For Each dr In drs
                dr.Item("status") = "Sent"
            Next
            SentEmails = SentEmails + 1
        End If
        ' The labels are refreshed here because results arrive after ViewButton's loop has already
        ' updated them.
        SentMessagesLabel.Text = "Sent: " & SentEmails
        FailedLabel.Text = "Failed: " & FailedEmails
    End Sub

    Private Sub EmailComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailComboBox.SelectionChangeCommitted
        If EmailComboBox.SelectedIndex >= 0 Then
            Dim drv As DataRowView
            drv = EmailComboBox.SelectedItem
            EmailId = drv.Row.Item("EmailId")
            Password = drv.Row.Item("Pwd")
            If IsDBNull(drv.Row.Item("Port")) Then
                Port = 0
            Else
                ' Val reads the leading number, so "587" gives 587, while text with no leading
                ' digits gives 0 and acts like a missing port.
                Port = CInt(Val(drv.Row.Item("Port")))
            End If
            Host = drv.Row.Item("Host")
        End If
    End Sub

    Private Sub StudentsDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StudentsDataGridView.CellContentClick
        ' Columns are matched by position: 7 is the preview link and 5 holds the message.
        ' Reordering the grid's columns would change what opens.
        If e.ColumnIndex = 7 Then
            Dim strMessage As String = StudentsDataGridView.CurrentRow.Cells(5).Value.ToString
            Dim eprFrm As New EmailPreviewForm
            eprFrm.Message = strMessage
            eprFrm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this button only closes the form.
    ''' </summary>
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Close()
    End Sub
End Class
