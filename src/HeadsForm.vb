''' <summary>
''' Lets the user add, look up, change and delete account heads, with each button's action chosen by
''' its current caption. Searching stores the picked key in PK_HNo, and FillSingleRecord loads that
''' head and relabels the buttons as Modify, Delete and Clear, depending on the edit and delete
''' permission flags. The Save, Modify and Delete actions call HeadsClass, and RefreshControls puts
''' every caption back to its default role. Head types are stored as the numbers 1 to 4, mapped to
''' and from the combo box text.
''' </summary>
Public Class HeadsForm
    ''' <summary>
    ''' Key of the head loaded by the last search, used by both Modify and Delete. RefreshControls
    ''' does not reset it.
    ''' </summary>
    Dim PK_HNo As Integer
    Private Sub HeadsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without entry permission the save button starts hidden. FillSingleRecord can show it
        ' again as Modify when edit permission is "Yes".
        If P_AccountsEntry <> "Yes" Then
            SaveButton.Visible = False

        End If
    End Sub

#Region "ValidatingUserInputs"
    ''' <summary>
    ''' Returns the first failing rule's message, checking the name before the type, or an empty
    ''' string when both pass.
    ''' </summary>
    Private Function NullCheck() As String
        Dim Message As String = String.Empty
        If HeadNameTextBox.Text = String.Empty Then
            Message = "Head Name is required."
        ElseIf OverHeadComboBox.SelectedIndex < 0 OrElse OverHeadComboBox.Text.Trim() = String.Empty Then
            Message = "Head Type is required."
        End If
        Return Message
    End Function
#End Region

#Region "SavingData"
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim Message As String = NullCheck()
        If Message <> String.Empty Then
            MessageLabel.Text = Message
        Else
            If SaveButton.Text = "Save" Then
                Dim hp As New heads_Properties

                hp.hName = HeadNameTextBox.Text
                ' Any text other than Asset, Liability or Income becomes 4. For example, "Expense"
                ' gives 4, which FillSingleRecord turns back into "Expense".
                If OverHeadComboBox.Text = "Asset" Then
                    hp.OHNo = 1
                ElseIf OverHeadComboBox.Text = "Liability" Then
                    hp.OHNo = 2
                ElseIf OverHeadComboBox.Text = "Income" Then
                    hp.OHNo = 3
                Else
                    hp.OHNo = 4
                End If

                Dim id As Integer = HeadsClass.Insert(hp)

                ' An id of zero or less is reported as a duplicate head.
                If id > 0 Then
                    MessageLabel.Text = "Head Information Saved"
                    RefreshControls()
                Else
                    MessageLabel.Text = "Head Information already exists"
                End If
            ElseIf SaveButton.Text = "Modify" Then
                Dim hp As New heads_Properties
                hp.hId = PK_HNo
                hp.hName = HeadNameTextBox.Text
                If OverHeadComboBox.Text = "Asset" Then
                    hp.OHNo = 1
                ElseIf OverHeadComboBox.Text = "Liability" Then
                    hp.OHNo = 2
                ElseIf OverHeadComboBox.Text = "Income" Then
                    hp.OHNo = 3
                Else
                    hp.OHNo = 4
                End If
                ' Updates the head whose key came from the last search.
                Dim RowsAffected As Integer = HeadsClass.Modify(hp) 'Calling Modify Method from Classes
                If RowsAffected > 0 Then
                    MessageLabel.Text = "Head Information Modified"
                    RefreshControls()
                Else
                    MessageLabel.Text = "Invalid Head Information"
                End If
            End If
        End If
    End Sub
#End Region

#Region "Refresh_ClearControls"
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        MessageLabel.Text = ""
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        fsButton1.Text = "Search"
        ' Repeats the load-time rule because FillSingleRecord may have made the save button
        ' visible.
        If P_AccountsEntry <> "Yes" Then
            SaveButton.Visible = False
        End If

    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "Delete" Then
            Dim PK_CId As Integer = HeadsClass.Delete(PK_HNo)
            If PK_CId > 0 Then
                MessageLabel.Text = "Head Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"

            End If
        End If
    End Sub

#End Region

#Region "Search&FillFunctionalities"
    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If fsButton1.Text = "Search" Then
            Dim frmSearch As New HeadsSearchForm
            frmSearch.ShowDialog()
            ' The key is read after the dialog closes, whatever the user did there. If no head
            ' matches it, FillSingleRecord leaves the form unchanged.
            PK_HNo = frmSearch.Pk_HNo
            frmSearch.Dispose()
            FillSingleRecord()

        ElseIf fsButton1.Text = "Clear" Then
            RefreshControls()
        End If
    End Sub

    Private Sub FillSingleRecord()
        Dim hp As heads_Properties = HeadsClass.GetHeadById(PK_HNo)

        If hp IsNot Nothing Then
            HIdTextBox.Text = PK_HNo.ToString
            HeadNameTextBox.Text = hp.hName
            ' Text is set afterwards from the same 1 to 4 mapping used when saving.
            OverHeadComboBox.SelectedValue = hp.OHNo
            If hp.OHNo = 1 Then
                OverHeadComboBox.Text = "Asset"
            ElseIf hp.OHNo = 2 Then
                OverHeadComboBox.Text = "Liability"
            ElseIf hp.OHNo = 3 Then
                OverHeadComboBox.Text = "Income"
            Else
                OverHeadComboBox.Text = "Expense"
            End If
            ' Without edit permission the caption stays "Save", so clicking it inserts the loaded
            ' values as a new head.
            If P_AccountsEdit = "Yes" Then
                SaveButton.Text = "Modify"
                SaveButton.Visible = True
            End If

            If P_AccountsDelete = "Yes" Then
                ClearButton.Text = "Delete"
            End If

            ' The next click on this button clears the form instead of searching.
            fsButton1.Text = "Clear"
        End If

    End Sub
#End Region

End Class
