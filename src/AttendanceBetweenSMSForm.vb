' Builds one attendance SMS per student from a stored template, shows the messages in a grid and
' sends them through a phone on a serial port. The caller must set myAbsents, FromDate and ToDate
' before the form loads, because Load fills each row's Message column and drops rows whose
' ChkOption is "N". ViewButton opens an SMSClass on the chosen port and sends every row that has a
' mobile number through SendSMS, which writes a status back into that row. The SMSClass is kept in
' a field so it can be closed on a repeat click and when the form closes.
Imports SMS_ClassLibrary
Public Class AttendanceBetweenSMSForm
    Public myAbsents As DataTable
    Public FromDate As Date
    Public ToDate As Date

    Dim mySMSClass As SMSClass
    Dim MobileType As PhoneType = PhoneType.Mobile

    Private Sub TodayAbsentsSMSForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SubjectTemplate As String = MobileSMSSettingsClass.GetMessage("Attendance Between Dates")
        TextBox1.Text = SubjectTemplate

        Dim Message As String = SubjectTemplate
        For Each Row As DataRow In myAbsents.Rows
            ' Each row starts again from the unfilled template; otherwise the previous row's text,
            ' with no placeholders left, would be reused for every student.
            Message = SubjectTemplate

            Message = Message.Replace("<Admin No>", Row("admin_no1").ToString)
            Message = Message.Replace("<Student Name>", Row("StudentName").ToString)
            Message = Message.Replace("<Roll No>", Row("RollNo").ToString)
            Message = Message.Replace("<Class>", Row("Class_Sec").ToString)
            ' The dd-MMM format gives a day and a short month name, e.g. 5 March becomes "05-Mar".
            Message = Message.Replace("<From Date>", FromDate.ToString("dd-MMM"))
            Message = Message.Replace("<To Date>", ToDate.ToString("dd-MMM"))
            Message = Message.Replace("<Percentage>", Row("Per").ToString)

            Row("Message") = Message
            ' Delete only marks the row. AcceptChanges below removes the marked rows, so the grid
            ' and the message total show only the kept rows.
            If Row("ChkOption") = "N" Then Row.Delete()
        Next
        myAbsents.AcceptChanges()

        StudentsDataGridView.AutoGenerateColumns = False
        StudentsDataGridView.DataSource = myAbsents
        FillReportColumnColor(StudentsDataGridView)

        TotalNoofMessagesLabel.Text = "Total No of Messages: " & myAbsents.Rows.Count

        Dim dt As DataTable = ComPortSettingsClass.GetCommPortData

        MobileComboBox.DataSource = dt
        MobileComboBox.DisplayMember = "MobileNo"
        MobileComboBox.ValueMember = "CommPort"

        ' With no port there is nothing to send through, so the form closes at once.
        If dt.Rows.Count = 0 Then
            MessageBox.Show("ComPort not available", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        ElseIf dt.Rows.Count = 1 Then

            ' With exactly one port it is chosen automatically and the picker is hidden.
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
        Dim strPort As String = MobileComboBox.SelectedValue
        Try

            ' Closing the earlier connection first lets the button be clicked again without
            ' leaving a port open.
            If Not mySMSClass Is Nothing Then
                mySMSClass.Close()
            End If
            mySMSClass = New SMSClass(strPort, MobileType)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        Dim SuccessCount As Integer
        Dim FailCount As Integer
        Dim SentCount As Integer
        For Each Row As DataRow In myAbsents.Rows
            ' Rows with an empty mobile number are skipped and count as neither a success nor a
            ' failure.
            If Row("Mobile").ToString <> "" Then
                Dim rtValue As Boolean = SendSMS(Row)
                If rtValue = True Then
                    SuccessCount += 1
                    SentCount += 1
                    SentMessagesLabel.Text = "Sent: " & SentCount
                    ' DoEvents lets the label repaint while this loop holds the UI thread.
                    Application.DoEvents()

                    Dim MobileSMS As New MobileSMS_Properties
                    MobileSMS.ReportName = "Attendance Between Dates"
                    MobileSMS.tDate = Date.Now
                    MobileSMS.MobileNo = Row("Mobile")
                    MobileSMS.Message = Row("Message")
                    ' Only successful sends are logged.
                    MobileSMSClass.Insert(MobileSMS)
                Else
                    FailCount += 1
                    FailedLabel.Text = "Failed: " & FailCount
                    Application.DoEvents()
                End If
            End If
        Next
        MessageBox.Show("Completed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Function SendSMS(ByVal myRow As DataRow) As Boolean
        Try
            ' The text sent is SMSTitle, a colon, and then the row's filled message.
            Dim SendStatus As String = mySMSClass.SendSMS(SMSTitle & ":" & myRow.Item("Message"), myRow.Item("Mobile"), SecPassword)
            ' Any status other than exactly "Sent" counts as a failure, and that status text is
            ' stored in the row.
            If SendStatus = "Sent" Then
                myRow.Item("status") = "Sent"
                Return True
            Else
                myRow.Item("status") = SendStatus
                Return False
            End If
        Catch ex As Exception
            ' On an exception, returning False lets the calling loop count a failure and go on to
            ' the next row.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Me.Close()
    End Sub
    Private Sub AttendanceBetweenSMSForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' This also runs when PrintButton closes the form, so the port is released either way.
        If Not mySMSClass Is Nothing Then mySMSClass.Close()
        mySMSClass = Nothing
    End Sub

    Private Sub EditMessageCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMessageCheckBox.CheckedChanged
        ' The name column is swapped for the message column, and rows grow from 22 to 44 pixels to
        ' fit the longer text.
        If EditMessageCheckBox.Checked Then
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
End Class
