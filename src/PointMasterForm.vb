''' <summary>
''' Manages point records, each linked to a route, through one form whose button captions act as its
''' mode. After a search loads a record, Save becomes Modify, Clear becomes Delete and the search
''' button becomes Clear. RefreshControls returns all three to their defaults. PK_No holds the key
''' of the loaded record: the search dialog sets it, and Modify and Delete use it.
''' </summary>
Public Class PointMasterForm
    ''' <summary>
    ''' RefreshControls does not reset this key, so it keeps the last searched value after a clear.
    ''' </summary>
    Dim PK_No As Integer
    Private Sub PointMasterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo's ValueMember is ID, so SelectedValue later supplies the routeId saved with
        ' the point.
        Dim Rlist As List(Of RouteMasterClass_Properties) = RouteMasterClass.GetRouteList()
        RouteComboBox.DataSource = Rlist
        RouteComboBox.DisplayMember = "routeName"
        RouteComboBox.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' Tests the fields in order and returns the message for the first empty one only, or an empty
    ''' string when all three are filled.
    ''' </summary>
    Private Function NullCheck() As String
        Dim ErrorMessage As String = String.Empty
        If PointNameTextBox.Text = String.Empty Then
            ErrorMessage = "Point Name is required."
        ElseIf RouteComboBox.SelectedIndex < 0 Then
            ErrorMessage = "Route is required."
        ElseIf AmountTextBox.Text = String.Empty Then
            ErrorMessage = "Amount is required."
        End If
        Return ErrorMessage
    End Function
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim ErrorMessage As String = NullCheck()
        If ErrorMessage <> String.Empty Then
            MessageLabel.Text = ErrorMessage
            Return
        End If
        ' The caption picks insert or update; FillSingleRecord sets it to Modify and
        ' RefreshControls sets it back to Save.
        If SaveButton.Text = "Save" Then
            Dim pm As New PointMasterClass_Properties
            pm.pointName = PointNameTextBox.Text
            pm.routeId = Convert.ToInt16(RouteComboBox.SelectedValue)
            pm.amount = Convert.ToDouble(AmountTextBox.Text)
            Dim intRowAffected As Integer = PointMasterClass.Insert(pm)
            If intRowAffected > 0 Then
                RefreshControls()
                MessageLabel.Text = "Point Information Saved"
            Else
                ' A zero row count from Insert is reported to the user as an existing point.
                MessageLabel.Text = "Point Information already exists"
            End If
        ElseIf SaveButton.Text = "Modify" Then
            Dim pm As New PointMasterClass_Properties
            pm.ID = PK_No
            pm.pointName = PointNameTextBox.Text
            pm.routeId = Convert.ToInt16(RouteComboBox.SelectedValue)
            pm.amount = Convert.ToDouble(AmountTextBox.Text)
            Dim intRowAffected As Integer = PointMasterClass.Modify(pm)
            If intRowAffected > 0 Then
                RefreshControls()
                MessageLabel.Text = "Point Information Modified"
            Else
                MessageLabel.Text = "Invalid Point Information"
            End If
        End If

    End Sub
    Private Sub RefreshControls()
        ' Clearing the controls comes before resetting the captions, which leaves the form in
        ' insert mode.
        ControlsClass.ClearControls(Me)
        MessageLabel.Text = ""
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        fsButton1.Text = "Search"
    End Sub
    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "Delete" Then
            If PointMasterClass.Delete(PK_No) > 0 Then
                MessageLabel.Text = "Point Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub
    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If fsButton1.Text = "Search" Then
            Dim bm As New PointMasterSearchForm()
            bm.ShowDialog()
            ' The key is read after the dialog closes, and FillSingleRecord returns without
            ' changing the mode if GetPointById finds no point for it.
            PK_No = bm.Pk_No
            FillSingleRecord()
        ElseIf fsButton1.Text = "Clear" Then
            RefreshControls()
        End If
    End Sub
    Private Sub FillSingleRecord()
        Dim p_m As PointMasterClass_Properties = PointMasterClass.GetPointById(PK_No)
        If p_m Is Nothing Then
            Return
        End If
        IdTextBox.Text = PK_No.ToString()
        PointNameTextBox.Text = p_m.pointName
        ' Selecting by value matches routeId against the ID member bound at load.
        RouteComboBox.SelectedValue = p_m.routeId
        AmountTextBox.Text = p_m.amount
        SaveButton.Text = "Modify"
        ClearButton.Text = "Delete"
        fsButton1.Text = "Clear"
    End Sub
End Class
