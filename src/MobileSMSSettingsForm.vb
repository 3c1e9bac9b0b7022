' Edits and saves one SMS message template per report type. Choosing a report type rebuilds the
' variables drop-down with that report's placeholder names and loads its stored message through
' MobileSMSSettingsClass.GetMessage. Clicking a variable inserts it as "<name>" at the caret. The
' toolbar buttons pass straight through to the RichTextBox editing commands, and the TextChanged
' handler keeps the message at 160 characters or fewer while showing a count. Saving needs a
' report type and a message, hands both to MobileSMSSettingsClass.Insert, and resets the form when
' the call returns a positive number.
Imports SMS_ClassLibrary

Public Class MobileSMSSettingsForm

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Cut, Copy and Paste go through the system clipboard, unlike the Delete button below.
        RichTextBox1.Cut()
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        RichTextBox1.Copy()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        RichTextBox1.Paste()
    End Sub

    ''' <summary>
    ''' Delete removes the selected text directly, leaving the clipboard untouched.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        RichTextBox1.SelectedText = ""
    End Sub


    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        RichTextBox1.SelectAll()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Undo and Redo work on the RichTextBox's own edit history, which also holds text inserted
        ' by the currency and variable items.
        RichTextBox1.Undo()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        RichTextBox1.Redo()
    End Sub

    Private Sub RupeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RupeeToolStripMenuItem.Click
        ' Assigning SelectedText replaces the current selection, or inserts at the caret when
        ' nothing is selected.
        RichTextBox1.SelectedText = "Rs."
    End Sub

    Private Sub DollerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DollerToolStripMenuItem.Click
        RichTextBox1.SelectedText = "$"
    End Sub


    ''' <summary>
    ''' This has no Handles clause and is attached to each variable item built in
    ''' ReportTypeComboBox_SelectionChangeCommitted. The sender is read late-bound, so it must
    ''' expose a Text property.
    ''' </summary>
    Public Sub ToolStripVariables_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' An item with the text "New Column" inserts nothing.
        If sender.text = "New Column" Then Exit Sub

        ' For example, clicking "Roll No" inserts "<Roll No>" at the caret.
        Dim columnTitle As String = "<" & sender.text & ">"
        RichTextBox1.SelectedText = columnTitle
    End Sub

    Private Sub ReportTypeComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportTypeComboBox.SelectionChangeCommitted
        ' Clearing first stops items from the previous report type from piling up, and a type that
        ' matches no branch leaves the menu empty.
        VariablesToolStripDropDownButton.DropDownItems.Clear()
        ' This is the only branch that uses Contains, so any type text that includes "Today
        ' Absents" matches here. Every other branch needs an exact match.
        If ReportTypeComboBox.Text.Contains("Today Absents") Then

            VariablesToolStripDropDownButton.DropDownItems.Add("Admin No", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Roll No", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Student Name", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Class", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Date", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)

        ElseIf ReportTypeComboBox.Text = "Absents Between Dates" Then


            VariablesToolStripDropDownButton.DropDownItems.Add("Admin No", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Roll No", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Student Name", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Class", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("From Date", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("To Date", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Absent Dates", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Percentage", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)

        ElseIf ReportTypeComboBox.Text = "Attendance Between Dates" Then


            VariablesToolStripDropDownButton.DropDownItems.Add("Admin No", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Roll No", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Student Name", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Class", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("From Date", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("To Date", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Percentage", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)

        ElseIf ReportTypeComboBox.Text = "Progress Card" Then


            VariablesToolStripDropDownButton.DropDownItems.Add("Admin No", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Student Name", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Exam Name", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Subjects", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
        ElseIf ReportTypeComboBox.Text = "Fee Receipt" Then


            VariablesToolStripDropDownButton.DropDownItems.Add("Admin No", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Student Name", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Receipt No", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Receipt Date", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Paid Amount", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
        ElseIf ReportTypeComboBox.Text = "Due Reminder" Then

            VariablesToolStripDropDownButton.DropDownItems.Add("Admin No", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Student Name", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Due Amount", My.Resources.Resources._26, AddressOf ToolStripVariables_Click)

        End If

        ' This runs for every committed selection and overwrites whatever was typed. Setting Text
        ' raises TextChanged, which updates the character count or trims the message.
        Dim message As String = MobileSMSSettingsClass.GetMessage(ReportTypeComboBox.Text)
        RichTextBox1.Text = message

    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
        ' Holds how many characters are over the limit.
        Dim average As Short

        ' For example, 150 characters shows "Characters: 150 used (10 left)".
        If RichTextBox1.TextLength <= 160 Then
            ToolStripLabel2.Text = "Characters: " & RichTextBox1.TextLength & " used (" & 160 - RichTextBox1.TextLength & " left)"
        Else
            ' For example, pasting up to 175 characters gives 15, and Remove(160, 15) keeps the
            ' first 160.
            average = RichTextBox1.TextLength - 160
            ' Setting Text raises TextChanged again, now at 160 characters, so the count label is
            ' refreshed on that second pass rather than in this branch.
            RichTextBox1.Text = RichTextBox1.Text.Remove(160, average)
            ' Replacing Text moves the caret, so it is put back at the end of the kept text.
            RichTextBox1.SelectionStart = 160
            RichTextBox1.SelectionLength = 0
        End If
    End Sub


    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        ' The checks run in order, so only the first missing field is reported.
        If ReportTypeComboBox.Text = String.Empty Then

            MessageBox.Show("Report Type is required")
            Exit Sub

        ElseIf RichTextBox1.Text = String.Empty Then

            MessageBox.Show("Message is required")
            Exit Sub

        End If

        Dim SMSSettingsProperties As New MobileSMSSettings_Properties
        SMSSettingsProperties.ReportName = ReportTypeComboBox.Text
        SMSSettingsProperties.SMS_Message = RichTextBox1.Text

        ' Only a positive result counts as saved. Otherwise no message is shown and the entered
        ' data stays on the form.
        Dim Result As Integer = MobileSMSSettingsClass.Insert(SMSSettingsProperties)
        If Result > 0 Then
            MessageBox.Show("Data Saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the
            ' variables menu keeps the previous report's items.
            ReportTypeComboBox.SelectedIndex = -1
            RichTextBox1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Nothing runs on load, so the variables menu stays empty until a report type is chosen.
    ''' </summary>
    Private Sub MobileSMSSettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
