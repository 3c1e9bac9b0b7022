' Lets the user add, rename and delete item groups, using the captions on the three buttons as the
' form's mode. A search fills PK_No from the search dialog, and FillSingleRecord loads that group
' and switches the captions to Modify, Delete and Clear. RefreshControls clears the fields and
' restores Save, Clear and Search. Each click handler branches on the current caption, so the
' captions must stay in step with whether a record is loaded.
Imports System.Data.SqlClient
Imports SMS_ClassLibrary

Public Class ItemGroupsForm
    ''' <summary>
    ''' Id of the group loaded through the search dialog. Modify and Delete act on this id, but only
    ''' while a loaded record has switched the captions.
    ''' </summary>
    Private PK_No As Integer

    ''' <summary>
    ''' Returns an empty string when the name is filled in, otherwise the message to show, so
    ''' callers treat any non-empty result as a failure.
    ''' </summary>
    Private Function NullCheck() As String
        Dim message As [String] = [String].Empty
        If GroupNameTextBox.Text = [String].Empty Then
            message = "Group Name is required."
        End If
        Return message
    End Function

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        Dim message As String = NullCheck()
        If message <> [String].Empty Then
            MessageLabel.Text = message
        Else
            Dim result As Integer
            ' The caption decides between inserting a new group and updating the loaded one.
            If SaveButton.Text = "Save" Then
                Dim Group As New Item_GroupsClass_Properties
                Group.GroupName = GroupNameTextBox.Text
                result = Item_GroupsClass.Insert(Group)
                ' Any result that is not positive is reported as a duplicate name.
                If result > 0 Then
                    MessageLabel.Text = "Group Information Saved"
                    ControlsClass.ClearControls(Me)
                Else
                    MessageLabel.Text = "Group Information already exists"
                End If
            ElseIf SaveButton.Text = "Modify" Then
                Dim Group As New Item_GroupsClass_Properties
                Group.GroupID = PK_No
                Group.GroupName = GroupNameTextBox.Text

                result = Item_GroupsClass.Modify(Group)
                If result > 0 Then
                    ' RefreshControls blanks MessageLabel, so the success message has to be set
                    ' after it.
                    RefreshControls()
                    MessageLabel.Text = "Group Information Modified"
                Else
                    MessageLabel.Text = "Invalid Group Information"
                End If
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

    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearButton.Click
        If ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "Delete" Then
            Dim result As Integer = Item_GroupsClass.Delete(PK_No)
            If result > 0 Then
                MessageLabel.Text = "Group Information Deleted"

                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub

    Private Sub fsButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles fsButton1.Click
        If fsButton1.Text = "Search" Then
            Dim _frmSearch As New ItemGroupsSearchForm
            _frmSearch.ShowDialog()
            ' The dialog's Pk_No keeps its default of 0 unless a row was chosen with the edit
            ' menu, and PK_No is overwritten either way.
            PK_No = _frmSearch.Pk_No
            _frmSearch.Dispose()
            FillSingleRecord()
        ElseIf fsButton1.Text = "Clear" Then
            RefreshControls()
        End If

    End Sub
    Private Sub FillSingleRecord()
        Dim objProGrp As Item_GroupsClass_Properties = Item_GroupsClass.GetGroupById(PK_No)
        ' When no group comes back, the fields and captions are left as they were.
        If Not (objProGrp Is Nothing) Then

            GroupIdTextBox.Text = PK_No.ToString
            GroupNameTextBox.Text = objProGrp.GroupName
            SaveButton.Text = "Modify"
            ClearButton.Text = "Delete"
            fsButton1.Text = "Clear"
        End If
    End Sub
End Class
