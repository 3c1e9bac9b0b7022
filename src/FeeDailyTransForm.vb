''' <summary>
''' Loads the fees paid on a chosen date for an academic year into myDailyFees, shows them in a
''' grid, and prints them either as a text report or as an A4 PDF. AllColumns and SelectedColumns
''' are comma-terminated lists of column names: FillColumns builds them after a load, the column
''' dialog changes the selection, and SaveColumns stores it under ReportName. The grid hides
''' columns, and printing removes them, by looking up each name followed by a comma in
''' SelectedColumns. Printing renames and removes columns in the shared table and deletes its totals
''' row, so it ends by reloading through ShowButton_Click.
''' </summary>
Public Class FeeDailyTransForm
    Dim myDailyFees As DataTable
    Dim ReportName As String = "DailyFeeStatement"
    Dim ReportColumns As String
    Dim myItem As ListViewItem


    Dim AllColumns As String
    Dim SelectedColumns As String

    ''' <summary>
    ''' Reads myDailyFees, so it must run after a load. Each name gets a trailing comma, so a table
    ''' with AdminNo and StudentName yields "AdminNo,StudentName,".
    ''' </summary>
    Private Sub FillColumns()
        ReportColumns = ""
        AllColumns = ""
        Dim column As DataColumn
        For Each column In myDailyFees.Columns
            AllColumns += column.ColumnName + ","
        Next
        SelectedColumns = ""

        ' An empty stored list leaves SelectedColumns empty, which callers treat as no filter, so
        ' every column stays visible.
        ReportColumns = ColumnsClass.GetColumns(ReportName)
        If ReportColumns.Length > 0 Then
            SelectedColumns = ReportColumns
        End If
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        myDailyFees = Fee_TransactionClass.GetDailyPaidListByDate(tDateTimePicker.Value, AcademicYearComboBox.Text, ProgressBar1)
        ' The rename runs before binding, so the grid header and AllColumns both read "Old Due",
        ' and a saved selection must use that name.
        myDailyFees.Columns("Due").ColumnName = "Old Due"

        DailyFeesDataGridView.DataSource = myDailyFees
        FillReportColumnColor(DailyFeesDataGridView)
        FillTotalsRowColor(DailyFeesDataGridView)

        ' The loader gets ProgressBar1 to report progress; it is reset here once loading is done.
        ProgressBar1.Value = 0

        ReportColumns = ""
        FillColumns()
        ' With no selection, the grid keeps its default visibility for every column.
        If SelectedColumns.Length > 0 Then
            Dim i As Integer
            Dim colVis As String

            For i = 0 To DailyFeesDataGridView.Columns.Count - 1
                colVis = DailyFeesDataGridView.Columns(i).HeaderText
                ' Header text is matched together with its comma, so a name that is only the start
                ' of a longer name, such as "Extra" against "ExtraFee,", does not match.
                If SelectedColumns.Contains(DailyFeesDataGridView.Columns(i).HeaderText + ",") Then
                    DailyFeesDataGridView.Columns.Item(i).Visible = True
                Else
                    DailyFeesDataGridView.Columns.Item(i).Visible = False
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' An empty selection is never written, so the stored list for ReportName is left as it was.
    ''' </summary>
    Private Sub SaveColumns()
        ReportColumns = SelectedColumns
        If ReportColumns.Length > 0 Then
            Dim col As New Columns_Properties

            col.ReportName = ReportName
            col.Columns = ReportColumns

            ColumnsClass.Insert_Modify(col)
        End If
    End Sub
    Private Sub FeeDailyTransForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The global acadamicyear is the only item added to the list and the default year for
        ' every load.
        AcademicYearComboBox.Items.Add(acadamicyear)
        AcademicYearComboBox.Text = acadamicyear
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        myDailyFees = Fee_TransactionClass.GetDailyPaidListByDate(tDateTimePicker.Value, AcademicYearComboBox.Text, ProgressBar1)
        ProgressBar1.Value = 0

        If Not myDailyFees Is Nothing Then
            ' Transport is dropped when every row but one has a null Transport, for example 20
            ' null rows out of 21.
            If myDailyFees.Select("Transport is null").Length = myDailyFees.Rows.Count - 1 Then
                myDailyFees.Columns.Remove("Transport")
            End If

            ' AutoIncrementSeed holds each column's text-print width in characters. The first
            ' three columns get 10, 10 and 30, and each later column gets the length of its
            ' caption, so an 8-character caption gives width 8.
            myDailyFees.Columns(0).AutoIncrementSeed = 10
            myDailyFees.Columns(1).AutoIncrementSeed = 10
            myDailyFees.Columns(2).AutoIncrementSeed = 30
            For i As Integer = 3 To myDailyFees.Columns.Count - 1
                myDailyFees.Columns(i).AutoIncrementSeed = myDailyFees.Columns(i).Caption.Length
            Next

            ' The totals row holds "Totals:" in StudentName, so it is found before that column may
            ' be removed.
            Dim TotalsRow As DataRow = myDailyFees.Select("StudentName='Totals:'")(0)
            If SelectedColumns IsNot Nothing AndAlso SelectedColumns.Length > 0 Then
                ' Removing columns from the end keeps the indexes of the columns still to be
                ' checked valid, and the widths stay with the columns that remain.
                For idx As Integer = myDailyFees.Columns.Count - 1 To 0 Step -1
                    Dim column As DataColumn = myDailyFees.Columns(idx)
                    If Not (SelectedColumns.Contains(column.ColumnName + ",")) Then
                        myDailyFees.Columns.Remove(column)
                    End If
                Next
                myDailyFees.AcceptChanges()
            End If

            ' Only the columns left after the selection are renamed.
            If myDailyFees.Columns.Contains("AdminNo") Then myDailyFees.Columns("AdminNo").ColumnName = "Admin No"
            If myDailyFees.Columns.Contains("StudentName") Then myDailyFees.Columns("StudentName").ColumnName = "Student Name"
            If myDailyFees.Columns.Contains("ExtraFee") Then myDailyFees.Columns("ExtraFee").ColumnName = "Extra Fee"
            ' LaserPrint chooses the PDF path; otherwise a fixed-width text report is built.
            If Not LaserPrint Then

                ' The array is sized after columns were removed, so it has one width for each
                ' printed column, read back from the seeds.
                Dim ColumnClmWidths(myDailyFees.Columns.Count - 1) As Integer
                For i As Integer = 0 To myDailyFees.Columns.Count - 1
                    ColumnClmWidths(i) = CInt(myDailyFees.Columns(i).AutoIncrementSeed)
                Next i
                ' The totals row is removed, and the text printer totals columns from index 3 on.
                TotalsRow.Delete()
                myDailyFees.AcceptChanges()
                For i As Int16 = 3 To myDailyFees.Columns.Count - 1
                    DataTablePrint.Col_Total(i)
                Next
                Dim TitlesArray() As String
                ReDim TitlesArray(0)
                ' The text report has a single title line, the selected date.
                TitlesArray(0) = "Date: " + tDateTimePicker.Value.ToString("dd/MM/yyyy")

                DataTablePrint.FilePrint(myDailyFees, SchoolInfo.SchoolName, ColumnClmWidths, DataTablePrint.Align.Left, "Daily Fee Collection", TitlesArray, 60, 2, 2, 1, 1, "-"c, False, "")
                PrintCom("Report.txt")
            Else
                ' Each row describes one header cell by label, value, column, row and span; only
                ' the date cell at row 1, column 1 is added.
                Dim TitlesTable As DataTable
                TitlesTable = New DataTable
                TitlesTable.Columns.Add("ColumnName", Type.GetType("System.String"))
                TitlesTable.Columns.Add("ColumnHead", Type.GetType("System.String"))
                TitlesTable.Columns.Add("ColumnNo", Type.GetType("System.Int32"))
                TitlesTable.Columns.Add("RowNo", Type.GetType("System.Int32"))
                TitlesTable.Columns.Add("ColSpan", Type.GetType("System.String"))

                Dim TitleRow As DataRow
                TitleRow = TitlesTable.NewRow
                TitleRow("ColumnName") = "Date"
                TitleRow("ColumnHead") = tDateTimePicker.Value.ToString("dd/MM/yyyy")
                TitleRow("ColumnNo") = 1
                TitleRow("RowNo") = 1
                TitleRow("ColSpan") = "No"
                TitlesTable.Rows.Add(TitleRow)

                Dim ClmWidths() As Single = {6, 2, 30, 72}
                Dim ColumnClmWidths(myDailyFees.Columns.Count - 1) As Single
                ' Columns share 100 equally; with 8 columns each gets 12.5, and the third column,
                ' index 2, is doubled to 25.
                Dim w As Single = 100 / myDailyFees.Columns.Count
                For i As Integer = 0 To myDailyFees.Columns.Count - 1
                    ColumnClmWidths(i) = w
                Next i
                ColumnClmWidths(2) = ColumnClmWidths(2) + w

                PDFReportClass.GenerateReport(myDailyFees, "Daily Fee Collection", ColumnClmWidths, ClmWidths, _
                                              TitlesTable, Nothing, Nothing, "A4")

            End If
            ' Reloads and rebinds the grid, because the shared table now has renamed and removed
            ' columns and no totals row.
            ShowButton_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub FeeDailyTransForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub DailyFeesDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DailyFeesDataGridView.CellContentClick

    End Sub

    Private Sub ReqColumnsCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReqColumnsCheckBox.CheckedChanged
        ' The check box acts as a button: checking it opens the dialog, and it is cleared at the
        ' end. Clearing it raises this event again with Checked false, which does nothing.
        If ReqColumnsCheckBox.Checked Then
            Dim myRepColsForm As New FeeDailyTransReqColumnsForm
            myRepColsForm.AllColumns = AllColumns
            myRepColsForm.SelectedColumns = SelectedColumns
            myRepColsForm.ShowDialog()

            ' An empty result means the selection was not changed, so the current grid and
            ' selection are kept.
            If myRepColsForm.ChangedSelColumns <> "" Then
                SelectedColumns = myRepColsForm.ChangedSelColumns
                SaveColumns()
                ' Repeats ShowButton_Click's load but not FillColumns, so the new SelectedColumns
                ' is not replaced by the stored list.
                myDailyFees = Fee_TransactionClass.GetDailyPaidListByDate(tDateTimePicker.Value, AcademicYearComboBox.Text, ProgressBar1)
                myDailyFees.Columns("Due").ColumnName = "Old Due"

                DailyFeesDataGridView.DataSource = myDailyFees
                FillReportColumnColor(DailyFeesDataGridView)
                FillTotalsRowColor(DailyFeesDataGridView)

                ProgressBar1.Value = 0

                If SelectedColumns.Length > 0 Then
                    Dim i As Integer

                    For i = 0 To DailyFeesDataGridView.Columns.Count - 1
                        If SelectedColumns.Contains(DailyFeesDataGridView.Columns(i).HeaderText + ",") Then
                            DailyFeesDataGridView.Columns.Item(i).Visible = True
                        Else
                            DailyFeesDataGridView.Columns.Item(i).Visible = False
                        End If
                    Next i
                End If
            End If
            ' Disposed only after ChangedSelColumns has been read.
            myRepColsForm.Dispose()
            ReqColumnsCheckBox.Checked = False
        End If
    End Sub

End Class
