''' <summary>
''' Shows a student table supplied by the caller and, on print, builds header and footer tables and
''' passes them with the data to PDFReportClass.GenerateReport before closing. The caller must set
''' StudentsData, AYear, AClass and Gender before the form loads or prints; myColSizes is not read
''' here.
''' </summary>
Public Class AdmissionReportViewForm

    Public StudentsData As DataTable
    Public myColSizes As Integer()

    Public AYear As String
    Public AClass As String
    Public Gender As String

    Private Sub AdmissionReportViewForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load reads StudentsData.Rows.Count right after binding, so StudentsData must be set
        ' before the form is shown.
        Me.StudentsDataGridView.DataSource = Me.StudentsData

        FillReportColumnColor(Me.StudentsDataGridView)

        Me.TotalStudentsLabel.Text = "Total Students: " & Me.StudentsData.Rows.Count

    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click

        ' Each header row pairs a label with a value and places it by RowNo and ColumnNo: year
        ' alone on row 1, class and gender side by side on row 2.
        Dim HeaderData As New DataTable
        HeaderData.Columns.Add("ColumnName", GetType(System.String))
        HeaderData.Columns.Add("ColumnHead", GetType(System.String))
        HeaderData.Columns.Add("ColumnNo", GetType(System.Int32))
        HeaderData.Columns.Add("RowNo", GetType(Integer))
        HeaderData.Columns.Add("ColSpan", GetType(System.String))

        Dim HeaderRow As DataRow

        HeaderRow = HeaderData.NewRow
        HeaderRow("ColumnName") = "Academic Year"
        HeaderRow("ColumnHead") = Me.AYear
        HeaderRow("ColumnNo") = 1
        HeaderRow("RowNo") = 1
        HeaderRow("ColSpan") = "Yes"
        HeaderData.Rows.Add(HeaderRow)

        HeaderRow = HeaderData.NewRow
        HeaderRow("ColumnName") = "Class"
        HeaderRow("ColumnHead") = Me.AClass
        HeaderRow("ColumnNo") = 1
        HeaderRow("RowNo") = 2
        HeaderRow("ColSpan") = "No"
        HeaderData.Rows.Add(HeaderRow)

        HeaderRow = HeaderData.NewRow
        HeaderRow("ColumnName") = "Gender"
        HeaderRow("ColumnHead") = Gender
        HeaderRow("ColumnNo") = 2
        HeaderRow("RowNo") = 2
        HeaderRow("ColSpan") = "No"
        HeaderData.Rows.Add(HeaderRow)

        ' These seven widths go to GenerateReport for the header layout; the body uses pdfColSizes
        ' instead.
        Dim ColumnSizes As Single() = {16, 2, 26, 12, 10, 2, 32}

        Dim pdfColSizes(StudentsData.Columns.Count - 1) As Single
        ' Each column gets 100 divided by one less than the column count, so five columns get 25
        ' each.
        Dim pdfColSize As Single = 100 / (StudentsData.Columns.Count - 1)
        For i As Integer = 0 To StudentsData.Columns.Count - 1
            pdfColSizes(i) = pdfColSize
        Next

        Dim FooterData As New DataTable
        FooterData.Columns.Add("ColumnName", GetType(System.String))
        FooterData.Columns.Add("ColumnHead", GetType(System.String))
        FooterData.Columns.Add("ColumnNo", GetType(System.Int32))
        FooterData.Columns.Add("RowNo", GetType(Integer))
        FooterData.Columns.Add("ColSpan", GetType(System.String))

        Dim FooterRow As DataRow

        FooterRow = FooterData.NewRow
        FooterRow("ColumnName") = "Total Students: " & Me.StudentsData.Rows.Count
        FooterRow("ColumnHead") = ""
        FooterRow("ColumnNo") = 1
        FooterRow("RowNo") = 1
        FooterRow("ColSpan") = "No"
        FooterData.Rows.Add(FooterRow)

        ' Footer widths for its two cells.
        Dim ColumnSizes1 As Single() = {90, 10}

        PDFReportClass.GenerateReport(Me.StudentsData, "Current Academic Year Students", pdfColSizes, ColumnSizes, HeaderData, ColumnSizes1, FooterData, "A4R")

        ' The form closes as soon as the report call returns.
        Me.Close()

    End Sub
End Class
