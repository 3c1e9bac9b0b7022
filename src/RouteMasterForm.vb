''' <summary>
''' Adds, changes and deletes route records through RouteMasterClass. Button captions act as the
''' form's mode: "Save", "Clear" and "Search" mean insert mode, and FillSingleRecord switches them
''' to "Modify", "Delete" and "Clear" once a record is loaded from RouteMasterSearchForm. PK_No
''' holds the ID of that record for Modify and Delete. RefreshControls clears the inputs and returns
''' every caption to insert mode after each successful action.
''' </summary>
Public Class RouteMasterForm


#Region "Essential Variables"
    ''' <summary>
    ''' ID of the record loaded from the search form, where 0 means no record, and the key passed to
    ''' Modify and Delete.
    ''' </summary>
    Private PK_No As Integer
    Private PK_Name As String
#End Region

#Region "Null Check"
    ''' <summary>
    ''' Returns an empty string when the input is valid, or else the message to show; the caller
    ''' relies on this.
    ''' </summary>
    Private Function NullCheck() As String
        Dim str As String = String.Empty
        If RouteNameTextBox.Text = String.Empty Then str = "Route Name is required."
        Return str
    End Function
#End Region

#Region "Save Buuton Click"
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim NullString As String = NullCheck()
        If NullString <> String.Empty Then
            MessageLabel.Text = NullString
        Else
            ' "Modify" appears only after FillSingleRecord, so that branch always has a loaded
            ' PK_No.
            If SaveButton.Text = "Save" Then
                Dim RouteMasterClass_Properties_Object As New RouteMasterClass_Properties
                RouteMasterClass_Properties_Object.routeName = RouteNameTextBox.Text
                Dim x As Integer = RouteMasterClass.Insert(RouteMasterClass_Properties_Object)
                ' Any result of 0 or less is reported as a duplicate route.
                If x > 0 Then
                    RefreshControls()
                    MessageLabel.Text = "Route Information Saved"
                Else
                    MessageLabel.Text = "Route Information already exists"
                End If
            ElseIf SaveButton.Text = "Modify" Then
                Dim RouteMasterClass_Properties_Object As New RouteMasterClass_Properties
                RouteMasterClass_Properties_Object.ID = PK_No
                RouteMasterClass_Properties_Object.routeName = RouteNameTextBox.Text

                Dim noOfRowsEffected As Integer = RouteMasterClass.Modify(RouteMasterClass_Properties_Object)
                ' A count of 0 means no row had that ID.
                If noOfRowsEffected > 0 Then
                    RefreshControls()
                    MessageLabel.Text = "Route Information Modified"
                Else
                    MessageLabel.Text = "Invalid Route Information"
                End If
            End If
        End If
    End Sub
#End Region

#Region "Refresh Controls"
    ''' <summary>
    ''' Putting the captions back returns the form to insert mode, so the next Save inserts instead
    ''' of updating.
    ''' </summary>
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        MessageLabel.Text = ""
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        fsButton1.Text = "Search"
    End Sub
#End Region

#Region "Clear Button Click"
    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "Delete" Then
            ' This branch is reached only after a record has been loaded, so PK_No refers to that
            ' record.
            Dim noOfRowsAffected As Integer = RouteMasterClass.Delete(PK_No)
            If noOfRowsAffected > 0 Then
                MessageLabel.Text = "Route Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If

        End If
    End Sub
#End Region

#Region "Show Search Form"
    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If fsButton1.Text = "Search" Then
            Dim frm As New RouteMasterSearchForm
            frm.ShowDialog()
            ' The returned values are copied whether or not a row was chosen, and a Pk_No of 0
            ' makes FillSingleRecord leave the form unchanged.
            Me.PK_No = frm.Pk_No
            Me.PK_Name = frm.Pk_Name
            FillSingleRecord()
        ElseIf fsButton1.Text = "Clear" Then
            RefreshControls()
        End If
    End Sub
#End Region

#Region "Fill Single Record"
    Private Sub FillSingleRecord()
        ' A zero ID means nothing was selected, so the form stays in insert mode.
        If Me.PK_No <> 0 Then
            IdTextBox.Text = PK_No.ToString()
            RouteNameTextBox.Text = PK_Name
            SaveButton.Text = "Modify"
            ClearButton.Text = "Delete"
            fsButton1.Text = "Clear"
        End If
    End Sub
#End Region

End Class
