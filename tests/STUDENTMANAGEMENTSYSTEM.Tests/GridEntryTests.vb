''' <summary>Rows typed into a bound grid's new row, as the user enters them, reach the table that the form saves.</summary>
Public Class GridEntryTests

    <Fact>
    Public Sub ReligionsTypedIntoTheNewRowAreSavedWithNoBlankRow()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim f As ReligionForm = OpenFromMenu(Of ReligionForm)(menu, "Setup", "Religions")
        Dim grid = f.ReligionDataGridView
        f.ActiveControl = grid
        For Each name As String In {"Hindu", "Christian"}
            ' The user's click on the new row, then typing: the edit starts there.
            grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells(0)
            grid.BeginEdit(True)
            grid.EditingControl.Text = name
        Next
        ' The click on Save takes the focus from the grid first.
        f.ActiveControl = f.ShowButton
        f.ShowButton.PerformClick()
        Assert.Equal("Data Saved", f.MessageLabel.Text)
        Dim saved As New List(Of String)
        Using r = Sql("select religion from religion order by religion").ExecuteReader()
            While r.Read()
                saved.Add(CStr(r(0)))
            End While
        End Using
        Assert.Equal({"Christian", "Hindu"}, saved)
        Assert.Equal(3, grid.Rows.Count)
    End Sub

    <Fact>
    Public Sub ItemPickedInTheSuppliersGridIsSavedAsItsCodeAndShownAsItsName()
        Dim menu As MainMenuForm = StartAsAdmin()
        For Each name As String In {"Notebook", "Pencil"}
            Sql("insert into item_master(itemName, sale_Price, opBal, groupId, purchaseUnit, saleUnit, purchaseFactor, saleFactor) values(?, 5, 0, 1, 1, 1, 1, 1)", name).ExecuteNonQuery()
        Next
        Dim f As SupplierMasterForm = OpenFromMenu(Of SupplierMasterForm)(menu, "Stores", "Suppliers")
        For Each box As String() In {({"SupplierNameTextBox", "Sri Traders"}), ({"AddressTextBox", "1 Market Road"}), ({"MobileTextBox", "9800000001"}), ({"OPBalTextBox", "0"}), ({"OPBalTypeComboBox", "Cr"})}
            f.Controls.Find(box(0), True)(0).Text = box(1)
        Next
        Dim grid = f.ItemsDataGridView
        f.ActiveControl = grid
        ' The user's pick of Pencil in the new row's Item Name list.
        grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells(1)
        grid.BeginEdit(True)
        CType(grid.EditingControl, ComboBox).Text = "Pencil"
        grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells(1)
        Assert.Equal(2, grid.Rows(0).Cells(1).Value)
        Assert.Equal("Pencil", grid.Rows(0).Cells(1).FormattedValue)
        f.ActiveControl = f.SaveButton
        f.SaveButton.PerformClick()
        Assert.Equal("Supplier Information Saved", f.MessageLabel.Text)
        Assert.Equal(2L, Convert.ToInt64(Sql("select item_code from supplier_item").ExecuteScalar()))
    End Sub
End Class
