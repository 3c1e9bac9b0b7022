' Fills a stored absence message template for each student, shows the results in a grid, and sends
' each one as a text message through a phone on a chosen COM port. Load fills the shared myAbsents
' table and the port list. ViewButton then opens an SMSClass on that port and passes each row to
' SendSMS. It logs each successful send with MobileSMSClass.Insert. The open SMSClass stays in a
' field, so it is closed before a new one is made and again when the form closes. Callers must set
' myAbsents and AbsentType before the form loads.
Imports SMS_ClassLibrary

Public Class TodayAbsentsSMSForm

    ''' <summary>
    ''' Must hold the columns admin_no1, StudentName, RollNo, Class_Sec, tDate, ChkOption and
    ''' Mobile, plus the Message and status columns this form writes.
    ''' </summary>
    Public myAbsents As DataTable
    Dim mySMSClass As SMSClass
    Dim MobileType As PhoneType = PhoneType.Mobile
    Public AbsentType As String

    Private Sub TodayAbsentsSMSForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' AbsentType picks the template, and the same key text is used as the report name when
        ' logging sends.
        Dim myMessage = MobileSMSSettingsClass.GetMessage("Today Absents (" & AbsentType & ")")
        TextBox1.Text = myMessage
        Dim msg As String = myMessage
        For Each dr As DataRow In myAbsents.Rows
            ' Start again from the untouched template so the previous student's values are not
            ' carried into this row.
            msg = myMessage
            msg = msg.Replace("<Admin No>", dr("admin_no1").ToString())
            msg = msg.Replace("<Student Name>", dr("StudentName").ToString())
            msg = msg.Replace("<Roll No>", dr("RollNo").ToString())
            msg = msg.Replace("<Class>", dr("Class_Sec").ToString())
            ' The format gives a two-digit day, abbreviated month name and two-digit year, with
            ' the month name taken from the current culture.
            msg = msg.Replace("<Date>", Convert.ToDateTime(dr("tDate")).ToString("dd/MMM/yy"))
            dr("Message") = msg
            If dr("ChkOption") = "N" Then
                dr.Delete()
            End If
        Next
        ' Commits the deletions, so only rows not marked "N" reach the grid and the total count.
        myAbsents.AcceptChanges()
        StudentsDataGridView.AutoGenerateColumns = False
        StudentsDataGridView.DataSource = myAbsents
        FillReportColumnColor(StudentsDataGridView)
        TotalNoofMessagesLabel.Text = "Total No of Messages: " & myAbsents.Rows.Count
        'Getting the ComPort values from the ComPortSettingsClass to fill the ComboBox.
        Dim comPortDataTable As DataTable = ComPortSettingsClass.GetCommPortData()
        MobileComboBox.DataSource = comPortDataTable
        MobileComboBox.DisplayMember = "MobileNo"
        MobileComboBox.ValueMember = "CommPort"
        ' With no port the form cannot send, so it closes. With exactly one port, that port is
        ' selected and the choice is hidden.
        If comPortDataTable.Rows.Count = 0 Then
            MessageBox.Show("ComPort not available", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        ElseIf comPortDataTable.Rows.Count = 1 Then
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
        Dim myCommPort As String = MobileComboBox.SelectedValue

        Try
            ' Releases the port held from an earlier click before opening it again.
            If (mySMSClass IsNot Nothing) Then
                mySMSClass.Close()
            End If
            mySMSClass = New SMSClass(myCommPort, MobileType)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Dim failCount, cnt, sentCount As Integer
        For Each dr As DataRow In myAbsents.Rows
            ' Rows with no mobile number are skipped and counted as neither sent nor failed.
            If Not dr("Mobile").ToString() = "" Then
                If SendSMS(dr) = True Then
                    cnt += 1
                    sentCount += 1
                    SentMessagesLabel.Text = "Sent: " & sentCount
                    ' Lets the counter labels repaint while the loop is still running.
                    Application.DoEvents()
                    Dim prop1 As New MobileSMS_Properties
                    prop1.ReportName = "Today Absents (" & AbsentType & ")"
                    prop1.tDate = Date.Now
                    prop1.MobileNo = dr("Mobile")
                    prop1.Message = dr("Message")
                    ' Only successful sends are logged.
                    MobileSMSClass.Insert(prop1)
                Else
                    failCount += 1
                    FailedLabel.Text = "Failed: " & failCount
                    Application.DoEvents()
                End If
            End If

        Next
        MessageBox.Show("Completed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Function SendSMS(ByVal myRow As DataRow) As Boolean
        Try
            ' The message is sent prefixed with SMSTitle and a colon.
            Dim strStatus As String = mySMSClass.SendSMS(SMSTitle & ":" & myRow("Message"), myRow("Mobile"), SecPassword)
            ' Only the exact reply "Sent" counts as success. Any other reply is stored in the
            ' status column, and an exception returns False, so the loop moves on to the next row.
            If strStatus = "Sent" Then
                myRow("status") = "Sent"
                Return True
            Else
                myRow("status") = strStatus
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub EditMessageCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMessageCheckBox.CheckedChanged
        ' Edit mode swaps the name column for the message column and doubles the row height from
        ' 22 to 44 to fit the longer text.
        If EditMessageCheckBox.Checked = True Then
            StudentsDataGridView.Columns("StudentName1").Visible = False
            StudentsDataGridView.Columns("Message").Visible = True
            For a As Integer = 0 To StudentsDataGridView.Rows.Count - 1
                StudentsDataGridView.Rows(a).Height = 44
            Next
        Else
            StudentsDataGridView.Columns("StudentName1").Visible = True
            StudentsDataGridView.Columns("Message").Visible = False
            For a As Integer = 0 To StudentsDataGridView.Rows.Count - 1
                StudentsDataGridView.Rows(a).Height = 22
            Next
        End If
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' Closing the form raises FormClosed, which releases the SMS connection.
        Me.Close()
    End Sub

    Private Sub TodayAbsentsSMSForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        If (mySMSClass IsNot Nothing) Then
            mySMSClass.Close()
            mySMSClass = Nothing
        End If
    End Sub
End Class
