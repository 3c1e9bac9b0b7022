''' <summary>
''' Fee heads (FeeMasterClass) with their ledgers: each fee head has a sub-head of the same name
''' under the Fees head (37), which the class fees take as their account. As in HeadsForm the
''' button captions are the form's mode: SaveButton "Save"/"Modify", ClearButton "Clear"/"Delete",
''' fsButton1 "Search"/"Clear"; Search loads the fee head chosen in the list.
''' </summary>
Public Class FeeMasterForm
    ''' <summary>
    ''' Id and ledger (sub-head number) of the fee head loaded by the last search.
    ''' </summary>
    Dim PK_FeeId, PK_SHNo As Integer

    Private Sub FeeMasterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FeeForComboBox.SelectedIndex = 0
        FillGrid()
        If P_FeeEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
    End Sub

#Region "ValidatingUserInputs"
    Private Function NullCheck() As String
        Dim Message As String = String.Empty
        If FeeNameTextBox.Text = String.Empty Then
            Message = "Fee Name is required."
        ElseIf FeeForComboBox.SelectedIndex < 0 Then
            Message = "Fee For is required."
        End If
        Return Message
    End Function
#End Region

#Region "SavingData"
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim Message As String = NullCheck()
        If Message <> String.Empty Then
            MessageLabel.Text = Message
            Exit Sub
        End If
        Dim fp As New FeeMasterClass_Properties
        fp.FeeName = FeeNameTextBox.Text
        fp.FeeFor = FeeForComboBox.Text
        fp.printName = IIf(PrintNameTextBox.Text = String.Empty, FeeNameTextBox.Text, PrintNameTextBox.Text)
        fp.orderNo = Val(OrderNoTextBox.Text)
        ' The ledger is the sub-head of the same name under the Fees head.
        fp.SHName = fp.FeeName
        fp.hId = 37
        fp.OPBalType = ""
        If SaveButton.Text = "Save" Then
            If FeeMasterClass.Insert(fp) > 0 Then
                SubHeadsClass.Insert(fp)
                MessageLabel.Text = "Fee Information Saved"
                RefreshControls()
            Else
                MessageLabel.Text = "Fee Information already exists"
            End If
        ElseIf SaveButton.Text = "Modify" Then
            fp.Id = PK_FeeId
            fp.SHNo = PK_SHNo
            If FeeMasterClass.Modify(fp) > 0 Then
                ' The ledger keeps the fee's name, as GetFeeList finds it by name.
                If PK_SHNo > 0 Then SubHeadsClass.Modify(fp) Else SubHeadsClass.Insert(fp)
                MessageLabel.Text = "Fee Information Modified"
                RefreshControls()
            Else
                MessageLabel.Text = "Invalid Fee Information"
            End If
        End If
    End Sub
#End Region

#Region "Refresh_ClearControls"
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        fsButton1.Text = "Search"
        If P_FeeEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
        FillGrid()
    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If ClearButton.Text = "Clear" Then
            RefreshControls()
            MessageLabel.Text = ""
        ElseIf ClearButton.Text = "Delete" Then
            ' Refused (0) while a class fee uses the fee or a voucher uses its ledger.
            If FeeMasterClass.Delete(PK_FeeId, PK_SHNo) > 0 Then
                MessageLabel.Text = "Fee Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Fee is in use"
            End If
        End If
    End Sub
#End Region

#Region "Search&FillFunctionalities"
    ''' <summary>
    ''' The fee heads in print order (print name and fee name).
    ''' </summary>
    Private Sub FillGrid()
        FeeHeadsDataGridView.DataSource = FeeMasterClass.GetFeeHeads()
    End Sub

    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If fsButton1.Text = "Search" Then
            If FeeHeadsDataGridView.CurrentRow Is Nothing Then
                MessageLabel.Text = "Select a fee in the list."
                Exit Sub
            End If
            Dim FeeName As String = FeeHeadsDataGridView.CurrentRow.Cells("feename").Value.ToString()
            ' The list holds names only; the fee's id and ledger come from the fee list, as the
            ' main menu's Class Fee Instalments finds a fee by its name.
            For Each Fee As FeeMasterClass_Properties In FeeMasterClass.GetFeeList()
                If UCase(Fee.FeeName) = UCase(FeeName) Then PK_FeeId = Fee.Id : PK_SHNo = Fee.SHNo
            Next
            FillSingleRecord()
        ElseIf fsButton1.Text = "Clear" Then
            RefreshControls()
            MessageLabel.Text = ""
        End If
    End Sub

    Private Sub FeeHeadsDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FeeHeadsDataGridView.CellDoubleClick
        fsButton1.Text = "Search"
        fsButton1.PerformClick()
    End Sub

    Private Sub FillSingleRecord()
        Dim fp As FeeMasterClass_Properties = FeeMasterClass.GetFeeById(PK_FeeId)
        If fp IsNot Nothing Then
            FeeIdTextBox.Text = PK_FeeId.ToString
            FeeNameTextBox.Text = fp.FeeName
            PrintNameTextBox.Text = fp.printName
            FeeForComboBox.Text = fp.FeeFor
            OrderNoTextBox.Text = fp.orderNo.ToString
            If P_FeeEntry = "Yes" Then
                SaveButton.Text = "Modify"
                SaveButton.Visible = True
            End If
            If P_FeeDelete = "Yes" Then
                ClearButton.Text = "Delete"
            End If
            fsButton1.Text = "Clear"
        End If
    End Sub
#End Region

End Class
