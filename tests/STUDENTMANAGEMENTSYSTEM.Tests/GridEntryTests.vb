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
End Class
