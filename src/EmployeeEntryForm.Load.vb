' Checks required employee fields and prepares the form when it loads. NullCheck returns the
' message for the first empty field in a fixed order, or an empty string if none is empty. The
' Load handler binds the experience and increment lists to their grids and shows Save only when
' P_PayrollEntry is "Yes".
Partial Public Class EmployeeEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first failing check is reported, so an empty Emp No hides a missing Name, and an
    ''' empty result means every check passed.
    ''' </summary>
    Private Function NullCheck() As String
        Dim MessageString As String = String.Empty
        If EmpNoTextBox.Text = String.Empty Then
            MessageString = "Emp No is required."
            'Set Message
        ElseIf NameTextBox.Text = String.Empty Then
            MessageString = "Name is required."
            'Set Message
        ElseIf GenderComboBox.SelectedIndex < 0 Then
            MessageString = "Gender is required."
            'Set Message
        ElseIf MaritalStatusComboBox.SelectedIndex < 0 Then
            MessageString = "Marital Status is required."
            'Set Message
        ElseIf QualificationTextBox.Text = String.Empty Then
            MessageString = "Qualification is required."
            'Set Message
        End If
        Return MessageString
    End Function

    Private Sub EmployeeEntryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExperiencesData = EmployeeClass.GetDummyExperiences
        ' With automatic columns off, each grid shows only its predefined columns instead of one
        ' column per bound property.
        PrevExpDetailsDataGridView.AutoGenerateColumns = False
        PrevExpDetailsDataGridView.DataSource = ExperiencesData
        IncrementsData = EmployeeClass.GetDummyIncrements
        IncrementsDataGridView.AutoGenerateColumns = False
        IncrementsDataGridView.DataSource = IncrementsData
        TypeComboBox.SelectedIndex = 0
        ' Any value other than exactly "Yes" hides Save, including an empty one.
        If P_PayrollEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
    End Sub
End Class
