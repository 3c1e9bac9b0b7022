' Fills a per-student absence notice from the stored "Today Absents" template, drops rows whose
' option is "N", and shows the rest in a grid. Choosing a sender account in the combo box loads
' its SMTP settings into private fields, which SendEmail reads, so an account must be chosen
' before sending. The view button queues one asynchronous mail per row with an address. The
' SendCompleted handler later writes a status into every row sharing that address and updates the
' sent and failed counters.
Imports System.Net.Mail
Imports System.ComponentModel
Public Class TodayAbsentsEMailForm

    ''' <summary>
    ''' The caller must set this before the form loads. Load reads admin_no1, StudentName,
    ''' Class_Sec, tDate, Message and ChkOption, and sending uses Email and status.
    ''' </summary>
    Public myAbsents As DataTable
    Private EmailId As String
    Private Password As String
    Private Port As Integer
    Private Host As String
    ''' <summary>
    ''' Only the SendCompleted handler raises this count, while FailedEmails is also raised by
    ''' exceptions thrown while queuing.
    ''' </summary>
    Private SentEmails As Integer
    Private FailedEmails As Integer

    Private Sub TodayAbsentsEMailForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim EmailMessage As String = EmailSettingsClass.GetMessage("Today Absents")
        ' Keeps the untouched template so each row's substitutions start again from the
        ' placeholders.
        Dim MessageClone As String = EmailMessage

        For Each oRow As DataRow In myAbsents.Rows
            EmailMessage = MessageClone
            EmailMessage = EmailMessage.Replace("(Admin No)", oRow("admin_no1").ToString)
            EmailMessage = EmailMessage.Replace("(Student Name)", oRow("StudentName").ToString)
            EmailMessage = EmailMessage.Replace("(Class)", oRow("Class_Sec").ToString)
            ' Writes the date as a two-digit day, an abbreviated month name and a two-digit year,
            ' separated by slashes.
            EmailMessage = EmailMessage.Replace("(Date)", Convert.ToDateTime(oRow("tDate")).ToString("dd/MMM/yy"))
            EmailMessage = EmailMessage.Replace("(School Name)", SchoolInfo.SchoolName)
            EmailMessage = EmailMessage.Replace("(Place)", SchoolInfo.City)
            oRow("Message") = EmailMessage

            ' Rows marked "N" still get a message but are flagged for deletion here, to be removed
            ' by the AcceptChanges below.
            If oRow("ChkOption") = "N" Then
                oRow.Delete()
            End If
        Next
        ' Commits the deletions so the grid and Rows.Count cover only the students who will be
        ' mailed.
        myAbsents.AcceptChanges()
        StudentsDataGridView.AutoGenerateColumns = False
        StudentsDataGridView.DataSource = myAbsents
        FillReportColumnColor(StudentsDataGridView)
        TotalNoofMessagesLabel.Text = "Total No of Mails: " & myAbsents.Rows.Count

        Dim tmpEmailOptions As DataTable = EmailsClass.GetEmails().Tables(0)
        EmailComboBox.DataSource = tmpEmailOptions
        EmailComboBox.DisplayMember = "EmailId"
        EmailComboBox.ValueMember = "Id"
        ' No account starts selected, so the sender fields stay empty until a selection is
        ' committed.
        EmailComboBox.SelectedIndex = -1
    End Sub

    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        Dim myCount As Integer = 0
        If EmailComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Email is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Counters restart for each run, since callbacks from an earlier run also add to them.
        SentEmails = 0
        FailedEmails = 0

        For Each oRow As DataRow In myAbsents.Rows
            If oRow("Email").ToString <> "" Then
                ' True means only that the message was queued; the delivery outcome is counted
                ' later in client_SendCompleted.
                Dim IsSent As Boolean = SendEmail(CStr(oRow("Email")), CStr(oRow("Message")))
                If IsSent = True Then
                    myCount = myCount + 1
                    Dim myEmail As EmailsSent_Properties = New EmailsSent_Properties
                    myEmail.ReportName = "Today Absents"
                    myEmail.tDate = Date.Now
                    myEmail.Email = CStr(oRow("Email"))
                    myEmail.Message = CStr(oRow("Message"))
                    EmailsSentClass.Insert(myEmail)
                End If
                SentMessagesLabel.Text = "Sent: " & SentEmails
                FailedLabel.Text = "Failed: " & FailedEmails
                ' Pumps the message loop so the counter labels repaint and pending SendCompleted
                ' callbacks, which show the counts again, can run before the next row.
                Application.DoEvents()
            End If
        Next
        MessageBox.Show("Completed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Function SendEmail(ByVal ToEmail As String, ByVal Message As String) As Boolean
        Try

            Dim myMail As MailMessage = New MailMessage
            myMail.To.Add(ToEmail)
            myMail.From = New MailAddress(EmailId, SchoolInfo.SchoolName, System.Text.Encoding.UTF8)
            myMail.Subject = "Today Absents"
            myMail.SubjectEncoding = System.Text.Encoding.UTF8
            myMail.Body = Message
            myMail.BodyEncoding = System.Text.Encoding.UTF8
            ' The body is sent as HTML, so any markup in the template renders in the recipient's
            ' client.
            myMail.IsBodyHtml = True
            myMail.Priority = MailPriority.High

            Dim myMailClient As SmtpClient = New SmtpClient
            myMailClient.Credentials = New System.Net.NetworkCredential(EmailId, Password)
            ' Any nonzero stored port is used, with SSL; zero leaves the client's default port and no
            ' SSL.
            If Port <> 0 Then
                myMailClient.Port = Port
                myMailClient.EnableSsl = True
            End If
            myMailClient.Host = Host
            ' A new client is built per message with this handler attached. The message itself is
            ' passed as the user token so the callback can recover its subject and recipient.
            AddHandler myMailClient.SendCompleted, New SendCompletedEventHandler(AddressOf client_SendCompleted)
            Dim MailToken As Object = myMail
            myMailClient.SendAsync(myMail, MailToken)
            Return True
        Catch ex As Exception
            ' Apostrophes are doubled so an address containing one still forms a valid filter
            ' string, and every row with that address gets the error text.
            Dim sRows() As DataRow = myAbsents.Select("Email='" & ToEmail.Replace("'", "''") & "'")
            For Each mRow As DataRow In sRows
                mRow("status") = ex.Message
            Next
            FailedEmails = FailedEmails + 1
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each lookup uses the first To address, which is the only one SendEmail adds, and labels the
    ''' result with the message subject.
    ''' </summary>
    Private Sub client_SendCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        Dim myMail As MailMessage = CType(e.UserState, MailMessage)
        Dim subject As String = myMail.Subject
        If e.Cancelled = True Then
            Dim message As String = String.Format("[{0}] Send canceled.", subject)
            Dim sRows() As DataRow = myAbsents.Select("Email='" & myMail.To.Item(0).Address.Replace("'", "''") & "'")
            For Each mRow As DataRow In sRows
                mRow("status") = message
            Next
            FailedEmails = FailedEmails + 1
        End If
        If Not (e.Error Is Nothing) Then
            Dim message As String = String.Format("[{0}] {1}", subject, e.Error.ToString())
            Dim sRows() As DataRow = myAbsents.Select("Email='" & myMail.To.Item(0).Address.Replace("'", "''") & "'")
            For Each mRow As DataRow In sRows
                mRow("status") = message
            Next
            FailedEmails = FailedEmails + 1
        Else
            ' A completion without an error marks all matching rows "Sent" and counts one success.
            Dim sRows() As DataRow = myAbsents.Select("Email='" & myMail.To.Item(0).Address.Replace("'", "''") & "'")
            For Each mRow As DataRow In sRows
                mRow("status") = "Sent"
            Next
            SentEmails = SentEmails + 1
        End If
        SentMessagesLabel.Text = "Sent: " & SentEmails
        FailedLabel.Text = "Failed: " & FailedEmails
    End Sub

    Private Sub EmailComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailComboBox.SelectionChangeCommitted
        Dim drv As DataRowView
        If EmailComboBox.SelectedIndex >= 0 Then
            drv = EmailComboBox.SelectedItem
            EmailId = drv.Row("EmailId")
            Password = drv.Row("Pwd")
            ' A null port becomes 0, which means the client's default port without SSL. Val reads
            ' only leading digits, so text with no leading number also gives 0.
            If IsDBNull(drv.Row("Port")) Then
                Port = 0
            Else
                Port = CInt(Val(drv.Row("Port")))
            End If
            Host = drv.Row("Host")
        End If
    End Sub

    Private Sub StudentsDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StudentsDataGridView.CellContentClick

        ' Clicking content in the eighth column opens the text of the current row's sixth cell in
        ' a modal preview.
        If e.ColumnIndex = 7 Then
            Dim PreviewMessage As String = StudentsDataGridView.CurrentRow.Cells(5).Value.ToString
            Dim PriviewMessageForm As EmailPreviewForm = New EmailPreviewForm
            PriviewMessageForm.Message = PreviewMessage
            PriviewMessageForm.ShowDialog()
        End If
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' This button only closes the form.
        Me.Close()
    End Sub
End Class
