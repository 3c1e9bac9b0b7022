''' <summary>
''' Provides a form for entering, editing and deleting sub heads, each tied to a head and an over
''' head and carrying an optional opening balance. The captions of the three buttons act as the
''' form's mode. Save inserts and Modify updates; Clear resets and Delete removes; Search opens a
''' lookup and Clear resets. Picking a record through the search dialog stores its key in PK_SHNo
''' and loads it through FillSingleRecord. That step switches the captions to the edit modes the
''' user's permissions allow. RefreshControls restores the entry mode.
''' </summary>
Public Class SubHeadsForm

    ''' <summary>
    ''' Key of the record loaded from the search dialog; Modify and Delete both act on this value,
    ''' so it must be set by a search first.
    ''' </summary>
    Private PK_SHNo As Integer

#Region "Form Events"

    Private Sub SubHeadsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Head names are shown, but SelectedValue yields the hId used when saving.
        Dim hList As List(Of heads_Properties) = HeadsClass.GetHeadsList()
        Me.HeadComboBox.DataSource = hList
        Me.HeadComboBox.DisplayMember = "hName"
        Me.HeadComboBox.ValueMember = "hId"
        ' Without entry permission the Save button is hidden; FillSingleRecord can show it again
        ' for users with edit permission.
        If P_AccountsEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
    End Sub
    Private Sub OverHeadComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles OverHeadComboBox.SelectionChangeCommitted
    End Sub
#End Region

#Region "User Defined Functions"

    ''' <summary>
    ''' Returns an empty string when the input is valid, otherwise only the first problem found,
    ''' checking the name before the head.
    ''' </summary>
    Private Function NullCheck() As String
        Dim result As String = String.Empty
        If Me.SubHeadNameTextBox.Text = String.Empty Then
            result = "Sub Head Name is required."
        ElseIf Me.HeadComboBox.SelectedIndex < 0 Then
            result = "Head is required."
        End If
        Return result
    End Function
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim msg As String = NullCheck()
        If msg <> String.Empty Then
            Me.MessageLabel.Text = msg
        Else
            ' The button caption selects the operation: "Save" inserts a new row, while "Modify"
            ' is set by FillSingleRecord and updates the row keyed by PK_SHNo.
            If Me.SaveButton.Text = "Save" Then
                Dim sht As SubHeads_Properties = New SubHeads_Properties()
                sht.SHName = Me.SubHeadNameTextBox.Text
                sht.hId = Convert.ToInt16(Me.HeadComboBox.SelectedValue)
                sht.OHNo = Convert.ToInt16(Me.OverHeadComboBox.SelectedValue)
                ' A blank balance leaves OPBal at its default and stores an empty balance type; a
                ' non-numeric one stops the save before anything is written.
                If Me.OPBalTextBox.Text <> String.Empty Then
                    Dim opBal As Double
                    If Not Double.TryParse(Me.OPBalTextBox.Text, opBal) Then
                        Me.MessageLabel.Text = "Opening Balance must be a number."
                        Return
                    End If
                    sht.OPBal = opBal
                    sht.OPBalType = Me.OPBalTypeComboBox.Text
                Else
                    sht.OPBalType = ""
                End If

                Dim rv As Integer = SubHeadsClass.Insert(sht)
                ' A positive count means success; zero or less is reported as a duplicate.
                If rv > 0 Then
                    Me.MessageLabel.Text = "Sub Head Information Saved"
                    RefreshControls()
                Else
                    Me.MessageLabel.Text = "Sub Head Information already exists"
                End If
            ElseIf Me.SaveButton.Text = "Modify" Then
                Dim sht As SubHeads_Properties = New SubHeads_Properties()
                sht.SHNo = PK_SHNo
                sht.SHName = Me.SubHeadNameTextBox.Text
                sht.hId = Convert.ToInt16(Me.HeadComboBox.SelectedValue)
                sht.OHNo = Convert.ToInt16(Me.OverHeadComboBox.SelectedValue)
                If Me.OPBalTextBox.Text <> String.Empty Then
                    Dim opBal As Double
                    If Not Double.TryParse(Me.OPBalTextBox.Text, opBal) Then
                        Me.MessageLabel.Text = "Opening Balance must be a number."
                        Return
                    End If
                    sht.OPBal = opBal
                    sht.OPBalType = Me.OPBalTypeComboBox.Text
                Else
                    sht.OPBalType = ""
                End If

                ' The update targets PK_SHNo, so the record loaded by the last search is the one
                ' changed.
                Dim rv As Integer = SubHeadsClass.Modify(sht)
                If rv > 0 Then
                    Me.MessageLabel.Text = "Sub Head Information Modified"
                    RefreshControls()
                Else
                    Me.MessageLabel.Text = "Invalid Sub Head Information"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts every button caption back to its entry mode, undoing what FillSingleRecord set, and
    ''' re-applies the entry permission to Save.
    ''' </summary>
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        Me.MessageLabel.Text = ""
        Me.SaveButton.Text = "Save"
        Me.ClearButton.Text = "Clear"
        Me.fsButton1.Text = "Search"
        If P_AccountsEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
    End Sub
    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If Me.ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf Me.ClearButton.Text = "Delete" Then
            Dim rv As Integer = SubHeadsClass.Delete(PK_SHNo)
            If rv > 0 Then
                Me.MessageLabel.Text = "Sub Head Information Deleted"
                RefreshControls()
            Else
                Me.MessageLabel.Text = "Error"
            End If
        End If
    End Sub
    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If Me.fsButton1.Text = "Search" Then
            Dim SubHeadsSearch As New SubHeadsSearchForm
            SubHeadsSearch.ShowDialog()
            ' The key is read after the modal dialog closes; FillSingleRecord leaves the form
            ' unchanged if no sub head is found for it.
            PK_SHNo = SubHeadsSearch.Pk_SHNo
            FillSingleRecord()
        ElseIf Me.fsButton1.Text = "Clear" Then
            RefreshControls()
        End If
    End Sub
    Private Sub FillSingleRecord()
        Dim sht As SubHeads_Properties = SubHeadsClass.GetSubHeadById(PK_SHNo)
        If Not sht Is Nothing Then
            Me.SHIdTextBox.Text = PK_SHNo.ToString()
            Me.SubHeadNameTextBox.Text = sht.SHName
            ' The over head is selected and its change handler is run before the head is selected,
            ' so the head selection is applied last.
            Me.OverHeadComboBox.SelectedValue = sht.OHNo
            OverHeadComboBox_SelectionChangeCommitted(Nothing, Nothing)
            Me.HeadComboBox.SelectedValue = sht.hId
            Me.OPBalTextBox.Text = sht.OPBal.ToString()
            If sht.OPBalType <> String.Empty Then
                Me.OPBalTypeComboBox.Text = sht.OPBalType
            End If
            ' Edit permission turns Save into Modify and shows it, even for users without entry
            ' permission.
            If P_AccountsEdit = "Yes" Then
                Me.SaveButton.Text = "Modify"
                SaveButton.Visible = True
            End If
            If P_AccountsDelete = "Yes" Then
                Me.ClearButton.Text = "Delete"
            End If
            Me.fsButton1.Text = "Clear"
        End If
    End Sub

#End Region

End Class
