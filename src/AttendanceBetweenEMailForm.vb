' Fills each row of a supplied attendance table with a personal message built from a stored
' template, then drops rows whose ChkOption is "N" and shows the rest in a grid. Choosing a sender
' account in the combo box loads its login and server details into form fields. The view button
' needs that choice first, since it rejects an empty selection. It then starts one asynchronous
' HTML mail per row that has an Email. The completion handler writes each row's status and updates
' the sent and failed totals, while errors raised when a send starts are recorded at once.
Imports System.ComponentModel
Imports System.Net.Mail
Imports SMS_ClassLibrary
Imports System.Net

Public Class AttendanceBetweenEMailForm
    ''' <summary>
    ''' The caller sets these three before the form loads; the table must carry admin_no1,
    ''' StudentName, Class_Sec, AbsentDates, Per, Message, ChkOption, Email and status columns.
    ''' </summary>
    Public myAbsents As DataTable
    Public myFromDate As Date
    Public myToDate As Date

    Dim EmailId As String
    Dim Password As String
    Dim Port As Integer
    Dim Host As String
    ''' <summary>
    ''' Both totals are reset on each view click; SentEmails rises only in the completion handler,
    ''' FailedEmails in both the handler and SendEmail's catch.
    ''' </summary>
    Dim SentEmails As Integer
    Dim FailedEmails As Integer
    Private Sub TodayAbsentsEMailForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim message As String = EmailSettingsClass.GetMessage("Attendance Between Dates")
        Dim mymessage As String = message
        Dim row As DataRow
        For Each row In myAbsents.Rows
            ' Starting again from the template for each row keeps one student's values out of the
            ' next; a template "(Student Name) was absent" becomes "Ravi was absent" for
            ' StudentName "Ravi".
            mymessage = message
            mymessage = mymessage.Replace("(Admin No)", row("admin_no1").ToString)
            mymessage = mymessage.Replace("(Student Name)", row("StudentName").ToString)
            mymessage = mymessage.Replace("(Class)", row("Class_Sec").ToString)
            mymessage = mymessage.Replace("(From Date)", myFromDate.ToString("dd/MMM/yy"))
            mymessage = mymessage.Replace("(To Date)", myToDate.ToString("dd/MMM/yy"))
            mymessage = mymessage.Replace("(Absent Dates)", row("AbsentDates").ToString)
            mymessage = mymessage.Replace("(Per)", row("Per").ToString)
            mymessage = mymessage.Replace("(School Name)", SchoolInfo.SchoolName)
            mymessage = mymessage.Replace("(Place)", SchoolInfo.City)
            row("Message") = mymessage
            If row("ChkOption") = "N" Then
                row.Delete()
            End If
        Next
        ' Delete only marks the "N" rows; committing here removes them, so the mail count, grid
        ' and send loop see kept rows only.
        myAbsents.AcceptChanges()


        ' With columns not generated, the grid shows only the columns defined on it, bound by
        ' their own property names.
        StudentsDataGridView.AutoGenerateColumns = False
        StudentsDataGridView.DataSource = myAbsents
        FillReportColumnColor(StudentsDataGridView)

        TotalNoofMessagesLabel.Text = "Total No of Mails: " & myAbsents.Rows.Count
        Dim mytable As DataTable = EmailsClass.GetEmails.Tables(0)
        EmailComboBox.DataSource = mytable
        EmailComboBox.DisplayMember = "EmailId"
        EmailComboBox.ValueMember = "Id"
        ' No account is chosen at start, so the login fields stay empty until the user commits a
        ' selection.
        EmailComboBox.SelectedIndex = -1
    End Sub
    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        Dim Count As Integer
        If EmailComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Email is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        SentEmails = 0
        FailedEmails = 0
        For Each row As DataRow In myAbsents.Rows
            ' Rows with an empty Email are skipped and change neither total.
            If row("Email").ToString <> "" Then
                ' True means only that the send was started, so the log entry is written before
                ' delivery succeeds or fails.
                If SendEmail(row("Email"), row("Message")) Then
                    Count += 1
                    Dim newEmail As New EmailsSent_Properties
                    newEmail.ReportName = "Attendance Between Dates"
                    newEmail.tDate = Date.Now
                    newEmail.Email = row("Email")
                    newEmail.Message = row("Message")
                    EmailsSentClass.Insert(newEmail)
                End If

                SentMessagesLabel.Text = "Sent: " & SentEmails
                FailedLabel.Text = "Failed: " & FailedEmails
                ' Sent totals rise only in the completion callback, which shows them again; pumping
                ' messages here lets callbacks and label updates show during the loop.
                Application.DoEvents()
            End If
        Next row
        MessageBox.Show("Completed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Function SendEmail(ByVal ToEmail As String, ByVal Message As String) As Boolean
        Try
            Dim mailMessage As New MailMessage
            mailMessage.To.Add(ToEmail)
            ' The sender is the selected account, shown with the school name as its display name.
            mailMessage.From = New MailAddress(EmailId, SchoolInfo.SchoolName, System.Text.Encoding.UTF8)
            mailMessage.Subject = "Attendance Between Dates"
            mailMessage.SubjectEncoding = System.Text.Encoding.UTF8
            mailMessage.Body = Message
            mailMessage.BodyEncoding = System.Text.Encoding.UTF8
            mailMessage.IsBodyHtml = True
            mailMessage.Priority = MailPriority.High
            Dim SmtpMail As New SmtpClient
            SmtpMail.Credentials = New System.Net.NetworkCredential(EmailId, Password)
            ' Any nonzero stored port is used, with SSL. Zero leaves the client defaults.
            If Port <> 0 Then
                SmtpMail.Port = Port
                SmtpMail.EnableSsl = True
            End If
            SmtpMail.Host = Host

            ' Each call makes a new client with its own handler; passing the message as user state
            ' lets the handler find the recipient again.
            AddHandler SmtpMail.SendCompleted, AddressOf client_SendCompleted
            Dim userState As Object = mailMessage
            SmtpMail.SendAsync(mailMessage, userState)
            Return True
        Catch ex As Exception
            ' Apostrophes are doubled so the address is a valid Select filter literal; every row
            ' sharing the address gets the error text.
            Dim myRows() As DataRow = myAbsents.Select("Email='" & ToEmail.Replace("'", "''") & "'")
            For Each row As DataRow In myRows
                row("status") = ex.Message
            Next row

            FailedEmails += 1
            Return False
        End Try
    End Function
    Private Sub client_SendCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        ' The recipient is the message's first To address, which is the only one SendEmail adds.
        Dim sendmessage As MailMessage = CType(e.UserState, MailMessage)
        Dim subject As String = sendmessage.Subject
        If e.Cancelled Then
            Dim msg As String = [String].Format("[{0}] Send canceled.", subject)
            Dim myRows() As DataRow = myAbsents.Select("Email='" & sendmessage.To(0).Address.Replace("'", "''") & "'")
            For Each row As DataRow In myRows
                row("status") = msg
            Next row
            FailedEmails += 1
        End If
        ' This check runs apart from the cancel check, and its Else branch marks rows "Sent"
        ' whenever no error is reported.
        If e.[Error] IsNot Nothing Then
            Dim msg As String = [String].Format("[{0}] {1}", subject, e.[Error].ToString())
            Dim myRows() As DataRow = myAbsents.Select("Email='" & sendmessage.To(0).Address.Replace("'", "''") & "'")
            For Each row As DataRow In myRows
                row("status") = msg
            Next row
            FailedEmails += 1
        Else
            Dim myRows() As DataRow = myAbsents.Select("Email='" & sendmessage.To(0).Address.Replace("'", "''") & "'")
            For Each row As DataRow In myRows
                row("status") = "Sent"
            Next row
            SentEmails += 1
            MessageBox.Show("Message sent.")
        End If
        SentMessagesLabel.Text = "Sent: " & SentEmails
        FailedLabel.Text = "Failed: " & FailedEmails
    End Sub

    ''' <summary>
    ''' This event fires only on a user's choice, not on the index set to -1 at load.
    ''' </summary>
    Private Sub EmailComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailComboBox.SelectionChangeCommitted
        If EmailComboBox.SelectedIndex >= 0 Then
            Dim row As DataRowView = CType(Me.EmailComboBox.SelectedItem, DataRowView)
            EmailId = row.Row("EmailId")
            Password = row.Row("Pwd")
            ' A null port becomes 0, so SendEmail keeps the client's default port and leaves SSL
            ' off; otherwise Val reads the leading number, e.g. "587" gives 587.
            If IsDBNull(row.Row("Port")) Then
                Port = 0
            Else
                Port = Val(row.Row("Port"))
            End If

            Host = row.Row("Host")
        End If
    End Sub

    Private Sub StudentsDataGridView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StudentsDataGridView.CellContentClick
        ' A click in the column at index 7 opens a preview of the text in cell index 5 of the
        ' current row.
        If e.ColumnIndex = 7 Then
            Dim message As String = StudentsDataGridView.CurrentRow.Cells(5).Value.ToString
            Dim ObjPrevEMessage As New EmailPreviewForm
            ObjPrevEMessage.Message = message
            ObjPrevEMessage.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' This button only closes the form.
    ''' </summary>
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Me.Close()
    End Sub
End Class
