' Turns a table of students absent between two dates into personalised SMS texts, shows them in a
' grid, and sends them through a phone on a COM port. The caller must set myAbsents, FromDate and
' ToDate before the form loads, because Load reads all three. Load fills each row's Message column
' from a stored template and drops rows whose ChkOption is "N". The view button then opens one
' SMSClass connection and sends every remaining row that has a mobile number, logging each
' success. The connection is kept in a field so a later click can replace it and closing the form
' can release it.
Imports SMS_ClassLibrary
Imports System.Management

Public Class AbsentsBetweenSMSForm
    Public myAbsents As DataTable
    Public FromDate As Date
    Public ToDate As Date
    Private mySMSClass As SMSClass
    ''' <summary>
    ''' Passed to every SMSClass this form creates.
    ''' </summary>
    Private MobileType As PhoneType = PhoneType.GSM
#Region " Control Events "
    Private Sub TodayAbsentsSMSForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Message As String = MobileSMSSettingsClass.GetMessage("Absents Between Dates")
        TextBox1.Text = Message
        Dim myNewMessage As String = Message
        ' Each row starts again from the unchanged template, so placeholders filled for one
        ' student never carry into the next. Dates use dd-MMM, so 5 March becomes "05-Mar".
        For Each myRow As DataRow In myAbsents.Rows
            myNewMessage = Message
            myNewMessage = myNewMessage.Replace("<Admin No>", myRow.Item("admin_no1").ToString)
            myNewMessage = myNewMessage.Replace("<Student Name>", myRow.Item("StudentName").ToString)
            myNewMessage = myNewMessage.Replace("<Roll No>", myRow.Item("RollNo").ToString)
            myNewMessage = myNewMessage.Replace("<Class>", myRow.Item("Class_Sec").ToString)
            myNewMessage = myNewMessage.Replace("<From Date>", FromDate.ToString("dd-MMM"))
            myNewMessage = myNewMessage.Replace("<To Date>", ToDate.ToString("dd-MMM"))
            myNewMessage = myNewMessage.Replace("<Absent Dates>", myRow.Item("AbsentDates").ToString)
            myNewMessage = myNewMessage.Replace("<Percentage>", myRow.Item("Per").ToString)
            myRow.Item("Message") = myNewMessage
            If myRow.Item("ChkOption") = "N" Then myRow.Delete()
        Next
        ' Delete only marks rows; AcceptChanges removes the marked ones, so the grid and the
        ' message total below cover only the kept rows.
        myAbsents.AcceptChanges()
        StudentsDataGridView.AutoGenerateColumns = False
        StudentsDataGridView.DataSource = myAbsents
        FillReportColumnColor(StudentsDataGridView)
        TotalNoofMessagesLabel.Text = "Total No of Messages: " & myAbsents.Rows.Count
        Dim dtCommPort As DataTable = ComPortSettingsClass.GetCommPortData
        MobileComboBox.DataSource = dtCommPort
        MobileComboBox.DisplayMember = "MobileNo"
        MobileComboBox.ValueMember = "CommPort"
        ' With no port the form closes at once. With exactly one, it is selected and the picker is
        ' hidden, so the user chooses only when two or more exist.
        If dtCommPort.Rows.Count = 0 Then
            MessageBox.Show("ComPort not available", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        ElseIf dtCommPort.Rows.Count = 1 Then
            MobileComboBox.SelectedIndex = 0
            MobileComboBox.Visible = False
            MobileLabel.Visible = False
        End If
    End Sub
    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        If MobileComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Mobile is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim ComPort As String = MobileComboBox.SelectedValue
        Try
            ' Any earlier connection is closed before a new one opens, so repeated clicks do not
            ' leave a port held open.
            If Not mySMSClass Is Nothing Then mySMSClass.Close()
            mySMSClass = New SMSClass(ComPort, MobileType)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' TotalRaised and TotalSent always rise together; the label shows TotalRaised.
        Dim TotalRaised, TotalFailed, TotalSent As Integer
        For Each myRow As DataRow In myAbsents.Rows
            ' Rows with an empty Mobile are skipped and counted neither as sent nor as failed.
            If myRow.Item("Mobile").ToString <> "" Then
                If SendSMS(myRow) = True Then
                    TotalSent = TotalSent + 1
                    TotalRaised = TotalRaised + 1
                    SentMessagesLabel.Text = "Sent: " & TotalRaised
                    ' DoEvents lets the counter label repaint while the loop is still running.
                    Application.DoEvents()
                    Dim myProp As New MobileSMS_Properties
                    myProp.ReportName = "Absents Between Dates"
                    myProp.tDate = Date.Now
                    myProp.MobileNo = myRow.Item("Mobile")
                    myProp.Message = myRow.Item("Message")
                    ' Only successful sends are logged, with the report name and the current time.
                    MobileSMSClass.Insert(myProp)
                Else
                    TotalFailed = TotalFailed + 1
                    FailedLabel.Text = "Failed: " & TotalFailed
                    Application.DoEvents()
                End If
            End If
        Next
        MessageBox.Show("Completed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Function SendSMS(ByVal myRow As DataRow) As Boolean
        Try
            ' The text is prefixed with SMSTitle and a colon. Only an exact "Sent" counts as
            ' success; any other returned text is stored in the row's status. An exception shows a
            ' message box and counts as a failure without setting status.
            Dim ErrMessage As String = mySMSClass.SendSMS(SMSTitle & ":" & myRow.Item("Message"), myRow.Item("Mobile"), SecPassword)
            If ErrMessage = "Sent" Then
                myRow.Item("status") = "Sent"
                Return True
            Else
                myRow.Item("status") = ErrMessage
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' This button only closes the form.
    ''' </summary>
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Me.Close()
    End Sub
    Private Sub AbsentsBetweenSMSForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Releases the port whenever the form closes, whether or not anything was sent.
        If Not mySMSClass Is Nothing Then mySMSClass.Close()
        mySMSClass = Nothing
    End Sub
    Private Sub EditMessageCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMessageCheckBox.CheckedChanged
        ' Checked shows the Message column in place of StudentName1 and doubles the row height
        ' from 22 to 44 to fit longer text.
        If EditMessageCheckBox.Checked = True Then
            StudentsDataGridView.Columns("StudentName1").Visible = False
            StudentsDataGridView.Columns("Message").Visible = True
            For i As Integer = 0 To StudentsDataGridView.Rows.Count - 1
                StudentsDataGridView.Rows(i).Height = 44
            Next
        Else
            StudentsDataGridView.Columns("StudentName1").Visible = True
            StudentsDataGridView.Columns("Message").Visible = False
            For i As Integer = 0 To StudentsDataGridView.Rows.Count - 1
                StudentsDataGridView.Rows(i).Height = 22
            Next
        End If
    End Sub
#End Region
End Class
