' Shows each student's dues for a class and a month range in a grid, and prints them either as a
' text report or as a PDF. FillGrid loads the dues table for the chosen class, academic year and
' months. FillColumns then reloads the saved column choice, a list of column names each followed
' by a comma, kept under the report name "DuesStatement", and FillGrid hides columns not in that
' list. The column dialog changes the list, SaveColumns stores it, and the grid is rebuilt from
' the store. Printing rebuilds the table, strips columns and the totals row from it, prints, and
' then calls FillGrid again to restore the grid.
Option Strict On
Public Class ClassWiseStudentDuesForm

    Private ReportName As String = "DuesStatement"
    Private ReportColumns As String
    Private AllColumns As String
    Private SelectedColumns As String
    ''' <summary>
    ''' Set only by FillGrid. The print path removes columns and rows from this table, so it is
    ''' rebuilt after printing.
    ''' </summary>
    Private myFeeData As DataTable

    ''' <summary>
    ''' Needs myFeeData to be filled first. AllColumns puts a comma after every name, for example
    ''' "Class,StudentName,", which the Contains checks elsewhere rely on. SelectedColumns stays
    ''' empty when nothing is saved, and an empty list means every column is shown.
    ''' </summary>
    Private Sub FillColumns()
        ReportColumns = ""

        AllColumns = ""
        For Each column As DataColumn In myFeeData.Columns
            AllColumns = AllColumns & column.ColumnName & ","
        Next

        SelectedColumns = ""
        ReportColumns = ColumnsClass.GetColumns(ReportName)
        If ReportColumns.Length > 0 Then SelectedColumns = ReportColumns
    End Sub

    ''' <summary>
    ''' The academic year box holds only the current global year. FromMonthPicker starts at the
    ''' STDATE of that year's ACADEMIC row, which is read through the shared connection myCon, so
    ''' myCon must already be open.
    ''' </summary>
    Private Sub ClassWiseStudentDuesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ClassComboBox.DataSource = ClsClass.GroupClassSections
        ClassComboBox.DisplayMember = "Class"
        ClassComboBox.ValueMember = "Class"
        ClassComboBox.SelectedIndex = -1

        AcademicYearComboBox.Items.Add(acadamicyear)
        AcademicYearComboBox.Text = acadamicyear

        Dim Dt As Date
        myCmd = New OleDb.OleDbCommand("Select STDATE from ACADEMIC Where ACADEMIC=?", myCon)
        myCmd.Parameters.AddWithValue("@ACADEMIC", acadamicyear)
        Dt = Convert.ToDateTime(myCmd.ExecuteScalar)
        FromMonthPicker.Value = Dt
    End Sub

    Private Sub FillGrid()
        ' Without a class the method exits before myFeeData is touched, so any earlier table stays
        ' in place.
        If ClassComboBox.SelectedIndex = -1 Then
            MessageBox.Show("Class is required.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The range covers whole months, from the first day of the From month to the last day of
        ' the To month. For example, a To picker on 15 Mar 2024 gives 1 Mar, then 1 Apr, then 31
        ' Mar.
        Dim fromDt As Date = New Date(FromMonthPicker.Value.Year, FromMonthPicker.Value.Month, 1)
        Dim toDt As Date = New Date(ToMonthPicker.Value.Year, ToMonthPicker.Value.Month, 1)
        toDt = toDt.AddMonths(1)
        toDt = toDt.AddDays(-1)

        myFeeData = Fee_TransactionClass.GetStudentDuesByClass(ClassComboBox.Text, fromDt, toDt, AcademicYearComboBox.Text, ProgressBar1)
        DuesDataGridView.DataSource = myFeeData
        FillReportColumnColor(DuesDataGridView)
        FillTotalsRowColor(DuesDataGridView)
        ' The progress bar is handed to the loader and is reset once the grid is bound.
        ProgressBar1.Value = 0

        ReportColumns = ""
        FillColumns()

        ' Columns are matched on their header text followed by a comma. With an empty selection,
        ' this block is skipped and all columns stay visible.
        If SelectedColumns.Length > 0 Then
            Dim ColumnName As String
            For i As Integer = 0 To DuesDataGridView.Columns.Count - 1
                ColumnName = DuesDataGridView.Columns(i).HeaderText
                If SelectedColumns.Contains(DuesDataGridView.Columns(i).HeaderText & ",") Then
                    DuesDataGridView.Columns(i).Visible = True
                Else
                    DuesDataGridView.Columns(i).Visible = False
                End If
            Next
        End If
    End Sub

    Private Sub SaveColumns()
        ' An empty selection is not stored, so the list saved earlier stays in force.
        ReportColumns = SelectedColumns
        If ReportColumns.Length > 0 Then
            Dim col As Columns_Properties
            col = New Columns_Properties With {.ReportName = ReportName, _
                                               .Columns = ReportColumns}
            ColumnsClass.Insert_Modify(col)
        End If
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        FillGrid()
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' Rebuilding first means the print starts from an untouched table with the current class,
        ' months and column choice.
        FillGrid()
        If Not myFeeData Is Nothing Then
            ' AutoIncrementSeed carries each column's text print width along with the column, so
            ' the widths survive the column removal below. The first two columns get 10, the third
            ' gets 30, and each later column gets the length of its caption.
            myFeeData.Columns(0).AutoIncrementSeed = 10
            myFeeData.Columns(1).AutoIncrementSeed = 10
            myFeeData.Columns(2).AutoIncrementSeed = 30
            For i As Integer = 3 To myFeeData.Columns.Count - 1
                myFeeData.Columns(i).AutoIncrementSeed = myFeeData.Columns(i).Caption.Length
            Next
            ' The totals row holds 'Totals:' in StudentName, so it is found before that column may
            ' be removed.
            Dim TotalsRow As DataRow = myFeeData.Select("StudentName='Totals:'")(0)

            If SelectedColumns.Length > 0 Then
                Dim removed As Boolean
                ' Each removal leaves the For Each at once and starts a fresh pass, because the
                ' column collection cannot change while it is being enumerated. The loop ends when
                ' a full pass removes nothing.
                Do
                    removed = False
                    For Each col As DataColumn In myFeeData.Columns
                        If Not SelectedColumns.Contains(col.ColumnName & ",") Then
                            myFeeData.Columns.Remove(col)
                            removed = True
                            Exit For
                        End If
                    Next
                Loop While removed
                myFeeData.AcceptChanges()
            End If
            If LaserPrint = False Then
                ' The widths are read after the columns are removed, so SpaceWidth(i) matches the
                ' remaining column i.
                Dim SpaceWidth(myFeeData.Columns.Count - 1) As Integer
                For i As Integer = 0 To myFeeData.Columns.Count - 1
                    SpaceWidth(i) = CInt(myFeeData.Columns(i).AutoIncrementSeed)
                Next
                ' Deleting the row and committing it removes the totals row from the table, so it
                ' is not printed as a student row.
                TotalsRow.Delete()
                myFeeData.AcceptChanges()

                For i As Integer = 2 To myFeeData.Columns.Count - 1
                    DataTablePrint.Col_Total(CShort(i))
                Next

                ' The two header lines give the year and class, then the month range by month name
                ' and year, for example "From Month: April-2024".
                Dim RptHdr(1) As String
                RptHdr(0) = "Academic Year: " & AcademicYearComboBox.Text & "     Class: " & ClassComboBox.Text
                RptHdr(1) = "From Month: " & FromMonthPicker.Value.ToString("MMMM") & "-" & FromMonthPicker.Value.Year & _
                            "     To Month: " & ToMonthPicker.Value.ToString("MMMM") & "-" & ToMonthPicker.Value.Year
                DataTablePrint.FilePrint(myFeeData, SchoolInfo.SchoolName, SpaceWidth, DataTablePrint.Align.Left, "Dues Statement", RptHdr, 60, 2, 2, 1, 1, "-"c, False, "")
                PrintCom("Report.txt")
            Else
                ' The PDF header is passed as a table in which RowNo and ColumnNo place each label
                ' and value pair. This gives two rows, each holding two pairs.
                Dim RptHdr As New DataTable
                RptHdr.Columns.Add("ColumnName", GetType(String))
                RptHdr.Columns.Add("ColumnHead", GetType(String))
                RptHdr.Columns.Add("ColumnNo", GetType(Integer))
                RptHdr.Columns.Add("RowNo", GetType(Integer))
                RptHdr.Columns.Add("ColSpan", GetType(String))
                Dim dRow As DataRow
                dRow = RptHdr.NewRow
                dRow("ColumnName") = "Academic Year"
                dRow("ColumnHead") = AcademicYearComboBox.Text
                dRow("ColumnNo") = 1
                dRow("RowNo") = 1
                dRow("ColSpan") = "No"
                RptHdr.Rows.Add(dRow)

                dRow = RptHdr.NewRow
                dRow("ColumnName") = "Class"
                dRow("ColumnHead") = ClassComboBox.Text
                dRow("ColumnNo") = 2
                dRow("RowNo") = 1
                dRow("ColSpan") = "No"
                RptHdr.Rows.Add(dRow)

                dRow = RptHdr.NewRow
                dRow("ColumnName") = "From Month"
                dRow("ColumnHead") = FromMonthPicker.Value.ToString("MMMM") & "-" & FromMonthPicker.Value.Year
                dRow("ColumnNo") = 1
                dRow("RowNo") = 2
                dRow("ColSpan") = "No"
                RptHdr.Rows.Add(dRow)

                dRow = RptHdr.NewRow
                dRow("ColumnName") = "To Month"
                dRow("ColumnHead") = ToMonthPicker.Value.ToString("MMMM") & "-" & ToMonthPicker.Value.Year
                dRow("ColumnNo") = 2
                dRow("RowNo") = 2
                dRow("ColSpan") = "No"
                RptHdr.Rows.Add(dRow)

                Dim ColWidth() As Single = {16, 2, 26, 12, 10, 2, 32}
                Dim RowWidth(myFeeData.Columns.Count - 1) As Single
                ' Each column gets an equal share of 100, and StudentName, when chosen, gets a second
                ' share. For example, 8 columns give 12.5 each and 25 for StudentName.
                Dim spacewidth As Single = CSng(100 / myFeeData.Columns.Count)

                For i As Integer = 0 To myFeeData.Columns.Count - 1
                    RowWidth(i) = spacewidth
                Next
                If myFeeData.Columns.Contains("StudentName") Then RowWidth(myFeeData.Columns("StudentName").Ordinal) = RowWidth(myFeeData.Columns("StudentName").Ordinal) + spacewidth
                PDFReportClass.GenerateReport(myFeeData, "Dues Statement", RowWidth, ColWidth, RptHdr, Nothing, Nothing, "A4")
            End If
            ' Rebuilds myFeeData and the grid, because printing removed columns and, for the text
            ' print, the totals row.
            FillGrid()
        End If
    End Sub

    Private Sub AcademicYearComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcademicYearComboBox.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' AllColumns and SelectedColumns come from the last FillGrid, so the dialog lists the columns
    ''' of the last table shown.
    ''' </summary>
    Private Sub ReqColumnsCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReqColumnsCheckBox.CheckedChanged
        If ReqColumnsCheckBox.Checked = True Then
            Dim reqCols As New FeeDailyTransReqColumnsForm
            reqCols.AllColumns = AllColumns
            reqCols.SelectedColumns = SelectedColumns
            reqCols.ShowDialog()

            ' An empty ChangedSelColumns means nothing was changed, so nothing is saved or
            ' refreshed.
            If reqCols.ChangedSelColumns <> "" Then
                SelectedColumns = reqCols.ChangedSelColumns
                ' SaveColumns must run before FillGrid, because FillGrid reloads SelectedColumns
                ' from the store through FillColumns and would otherwise bring back the old
                ' choice.
                SaveColumns()
                FillGrid()

                DuesDataGridView.DataSource = myFeeData
                ProgressBar1.Value = 0

                If SelectedColumns.Length > 0 Then
                    For i As Integer = 0 To DuesDataGridView.Columns.Count - 1
                        If SelectedColumns.Contains(DuesDataGridView.Columns(i).HeaderText & ",") Then
                            DuesDataGridView.Columns(i).Visible = True
                        Else
                            DuesDataGridView.Columns(i).Visible = False
                        End If
                    Next
                End If
            End If
            ' Unchecking raises this event again, but Checked is then False, so the dialog does
            ' not reopen and the box acts like a button.
            ReqColumnsCheckBox.Checked = False
        End If
    End Sub

End Class
