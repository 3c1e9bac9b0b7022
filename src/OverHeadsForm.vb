''' <summary>
''' One form adds, modifies and deletes over head records, and the button captions serve as its mode
''' state. A search fills the form from the chosen record, stores its key in PK_OHNo and switches
''' the captions to Modify, Delete and Clear. Save then updates and Clear deletes that record.
''' RefreshControls empties the controls and restores the Save, Clear and Search captions.
''' </summary>
Public Class OverHeadsForm

    ''' <summary>
    ''' Key of the record picked in the search dialog, used by FillSingleRecord, Modify and Delete;
    ''' RefreshControls does not reset it, so it keeps its last value until the next search.
    ''' </summary>
    Dim PK_OHNo As Integer

    Private Sub OverHeadsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Types As List(Of OverHeadTypesClass_Prop)
        Types = OverHeadTypesClass.GetTypes()

        OverHeadComboBox.DataSource = Types
        OverHeadComboBox.DisplayMember = "Name"
        OverHeadComboBox.ValueMember = "Id"
    End Sub

    ''' <summary>
    ''' Returns the message for the first missing field, checking the name before the type, or an
    ''' empty string when both are given; a name made only of spaces passes.
    ''' </summary>
    Private Function NullCheck() As String
        Dim strMessage As String = String.Empty
        If OverHeadNameTextBox.Text = String.Empty Then
            strMessage = "Over Head Name is required."
            Return strMessage
        ElseIf OverHeadComboBox.SelectedIndex < 0 Then
            strMessage = "Over Head Type is required."
            Return strMessage
        End If
        Return strMessage
    End Function

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim strMessage As String = NullCheck()
        If strMessage <> String.Empty Then
            MessageLabel.Text = strMessage
            Exit Sub
        End If

        ' The caption selects insert or update, and any other caption does nothing.
        If SaveButton.Text = "Save" Then
            Dim ObjOverHeads As New OverHeads_Properties
            Dim Result As Integer
            With ObjOverHeads
                .OHName = OverHeadNameTextBox.Text
                .OHType = Convert.ToInt16(OverHeadComboBox.SelectedValue)
            End With
            ' A result of zero or less is shown as an existing record, and the controls are
            ' cleared only on success, so a rejected entry stays on screen to edit.
            Result = OverHeadsClass.Insert(ObjOverHeads)
            If Result > 0 Then
                MessageLabel.Text = "Over Head Information Saved"
                ControlsClass.ClearControls(Me)
            Else
                MessageLabel.Text = "Over Head Information already exists"
            End If
        ElseIf SaveButton.Text = "Modify" Then
            Dim ObjOverHeads As New OverHeads_Properties
            Dim Result As Integer
            With ObjOverHeads
                .OHNo = PK_OHNo
                .OHName = OverHeadNameTextBox.Text
                .OHType = Convert.ToInt16(OverHeadComboBox.SelectedValue)
            End With
            Result = OverHeadsClass.Modify(ObjOverHeads)
            If Result > 0 Then
                ' RefreshControls blanks MessageLabel, so the success text has to be set after it.
                RefreshControls()
                MessageLabel.Text = "Over Head Information Modified"
            Else
                MessageLabel.Text = "Invalid Over Head Information"
            End If
        End If
    End Sub

    Private Sub RefreshControls()

        ControlsClass.ClearControls(Me)
        MessageLabel.Text = ""
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        fsButton1.Text = "Search"

    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        ' The same button clears the form in Save mode and deletes the loaded record once a search
        ' has switched it to Delete.
        If ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "Delete" Then
            Dim Result As Integer
            Result = OverHeadsClass.Delete(PK_OHNo)
            If Result > 0 Then
                MessageLabel.Text = "Over Head Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub

    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If fsButton1.Text = "Search" Then
            Dim frmSfr As New OverHeadsSearchForm
            frmSfr.ShowDialog()
            ' Pk_OHNo is read only after the modal dialog closes; if no record comes back for it,
            ' FillSingleRecord leaves the form and its captions unchanged.
            PK_OHNo = frmSfr.Pk_OHNo
            FillSingleRecord()
        ElseIf fsButton1.Text = "Clear" Then
            RefreshControls()
        End If
    End Sub

    Private Sub FillSingleRecord()
        Dim ObjOH As OverHeads_Properties = OverHeadsClass.GetOverHeadById(PK_OHNo)
        If ObjOH IsNot Nothing Then
            With ObjOH
                OHIdTextBox.Text = PK_OHNo.ToString()
                OverHeadNameTextBox.Text = .OHName
                ' The type is selected by matching OHType against the combo's Id value member.
                OverHeadComboBox.SelectedValue = .OHType
                SaveButton.Text = "Modify"
                ClearButton.Text = "Delete"
                fsButton1.Text = "Clear"
            End With
        End If
    End Sub

End Class
