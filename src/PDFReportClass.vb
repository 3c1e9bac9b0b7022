' Builds a PDF report with iTextSharp from DataTables and sends it to the printer. It picks the
' page size, then writes Report.pdf in the application's startup folder. Into it go a page-number
' footer, the SchoolInfo heading lines and the report name. Next come a borderless sub-heading
' table, a bordered data table and, optionally, a footer section. Sub-heading and footer entries
' arrive as rows and are laid out in RowNo then ColumnNo order. The document and stream are closed
' before the file is handed to the shell's Print verb.
Option Strict Off
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Public Class PDFReportClass

    ''' <summary>
    ''' Width arrays are relative column widths, and each array's length sets its table's column
    ''' count. SubHeadings rows need RowNo, ColumnNo, ColumnName, ColSpan and ColumnHead. Footers
    ''' rows need RowNo, ColumnNo and ColumnName. Passing Nothing for FootersColumnsCount skips the
    ''' footer section.
    ''' </summary>
    Public Shared Sub GenerateReport(ByVal ReportData As DataTable, ByVal ReportName As String, ByVal ReportColumnsWidth() As Single, ByVal SubHeadingColumnsWitdh() As Single, ByVal SubHeadings As DataTable, ByVal FootersColumnsCount() As Single, ByVal Footers As DataTable, ByVal PSize As String)
        Dim dr As DataRow, drs As DataRow(), i As Integer

        Dim PDFDocument As Document
        ' Codes ending in R rotate the page to landscape. Every size gets 25-point margins on all
        ' sides.
        If PSize = "A4" Then
            PDFDocument = New Document(PageSize.A4, 25, 25, 25, 25)
        ElseIf PSize = "A4R" Then
            PDFDocument = New Document(PageSize.A4.Rotate(), 25, 25, 25, 25)
        ElseIf PSize = "HL" Then
            PDFDocument = New Document(PageSize.POSTCARD, 25, 25, 25, 25)
        ElseIf PSize = "A3" Then
            PDFDocument = New Document(PageSize.A3, 25, 25, 25, 25)
        ElseIf PSize = "A3R" Then
            PDFDocument = New Document(PageSize.A3.Rotate(), 25, 25, 25, 25)
        End If

        ' FileMode.Create replaces any earlier Report.pdf, so each run overwrites the last report.
        ' The iTextSharp build used here leaves the stream it writes to open, so it is closed after the document.
        Dim ReportFile As New FileStream(System.Windows.Forms.Application.StartupPath & "\Report.pdf", FileMode.Create)
        ' The writer must be bound to the document before Open so that added content is written to
        ' the stream.
        PdfWriter.GetInstance(PDFDocument, ReportFile)
        PDFDocument.Open()

        'ADD FOOTER WITH PAGE NO
        Dim PDFFooter As HeaderFooter
        ' Passing True makes iTextSharp append the current page number after the text, giving e.g.
        ' "Page: 3".
        PDFFooter = New HeaderFooter(New Phrase("Page: ", FontFactory.GetFont("Helvetica", 10, Font.NORMAL)), True)
        PDFFooter.Border = 0
        PDFDocument.Footer = PDFFooter

        'ADD REPORT HEADING
        Dim PDFTitle As Paragraph
        PDFTitle = New Paragraph(SchoolInfo.SchoolName, FontFactory.GetFont("Helvetica", 16, Font.BOLD))
        PDFTitle.SetAlignment("center")
        PDFDocument.Add(PDFTitle)

        Dim PDFT2 As Paragraph
        PDFT2 = New Paragraph(SchoolInfo.Address1 + ", " + SchoolInfo.Address2 + "," + SchoolInfo.City + ", " + SchoolInfo.PhoneNo, FontFactory.GetFont("Helvetica", 10, Font.NORMAL))
        PDFT2.SetAlignment("center")
        PDFDocument.Add(PDFT2)

        ' A 5-point blank phrase adds a small gap between the address and the report name.
        PDFDocument.Add(New Phrase(" ", FontFactory.GetFont("Helvetica", 5, Font.NORMAL)))

        Dim PDFSubTitle As New Paragraph(ReportName, FontFactory.GetFont("Helvetica", 10, Font.BOLD))
        PDFSubTitle.SetAlignment("center")
        PDFDocument.Add(PDFSubTitle)

        Dim PDFTable As PdfPTable, ReportColumnWidth() As Single
        Dim HeadingColumnWidth() As Single
        'PRINT SUB HEADINGS
        PDFTable = New PdfPTable(SubHeadingColumnsWitdh.Length)
        PDFTable.DefaultCell.Padding = 3
        HeadingColumnWidth = SubHeadingColumnsWitdh
        PDFTable.SetWidths(HeadingColumnWidth)
        PDFTable.WidthPercentage = 100
        PDFTable.DefaultCell.BorderWidth = 0
        PDFTable.DefaultCell.HorizontalAlignment = PdfPCell.ALIGN_LEFT
        ' An empty filter returns every row, sorted so cells fill the table left to right in
        ' layout order.
        drs = SubHeadings.Select("", "RowNo,ColumnNo")


        ' A normal entry adds three cells (name, colon, value), plus a spacer when ColumnNo is 1.
        ' With 7 widths, a ColumnNo 1 entry and a ColumnNo 2 entry fill 3 + 1 + 3 = 7 cells, one
        ' full row.
        For i = 0 To drs.Length - 1
            dr = drs(i)
            PDFTable.AddCell(New Phrase(dr("ColumnName"), FontFactory.GetFont("Helvetica", 10, Font.BOLD)))
            PDFTable.AddCell(New Phrase(":", FontFactory.GetFont("Helvetica", 10, Font.BOLD)))
            If dr("ColSpan") = "No" Then
                PDFTable.AddCell(New Phrase(dr("ColumnHead"), FontFactory.GetFont("Helvetica", 10, Font.NORMAL)))
                If dr("ColumnNo") = 1 Then
                    PDFTable.AddCell(New Phrase("  "))
                End If
            Else
                Dim HCell As New PdfPCell(New Phrase(dr("ColumnHead"), FontFactory.GetFont("Helvetica", 10, Font.NORMAL)))
                ' A spanning value covers every column except the name and colon cells. With 7
                ' widths it spans 5 columns, so the entry fills exactly one row.
                HCell.Colspan = SubHeadingColumnsWitdh.Length - 2
                HCell.BorderWidth = 0
                PDFTable.AddCell(HCell)
            End If

        Next
        PDFDocument.Add(PDFTable)

        'PRINT SUB HEADING OVER


        PDFTable = New PdfPTable(ReportColumnsWidth.Length)
        PDFTable.DefaultCell.Padding = 3
        ReportColumnWidth = ReportColumnsWidth
        PDFTable.SetWidths(ReportColumnWidth)
        PDFTable.WidthPercentage = 100
        ' The data grid gets thin 0.25-point borders, unlike the borderless sub-heading and footer
        ' tables.
        PDFTable.DefaultCell.BorderWidth = 0.25
        PDFTable.DefaultCell.HorizontalAlignment = PdfPCell.ALIGN_LEFT

        'PRINT HEADINGS HEADING
        For Each DataColumn As DataColumn In ReportData.Columns
            ' The first row repeats each DataTable column name, centred and bold, as the grid's
            ' header.
            Dim HCell As New PdfPCell(New Phrase(DataColumn.ColumnName, FontFactory.GetFont("Helvetica", 8, Font.BOLD)))
            HCell.HorizontalAlignment = PdfPCell.ALIGN_CENTER
            PDFTable.AddCell(HCell)
        Next
        'PRINT HEADINGS HEADING OVER

        'ADD DETAIL DATA
        For Each DataRow As DataRow In ReportData.Rows
            For Each DataColumn As DataColumn In ReportData.Columns
                ' A null value still gets a blank cell so the following values stay under their
                ' own headers.
                If IsDBNull(DataRow(DataColumn.ColumnName)) = True Then
                    PDFTable.AddCell(New Phrase(" ", FontFactory.GetFont("Helvetica", 8, Font.NORMAL)))
                Else
                    Dim RCell As PdfPCell
                    ' DataType.ToString gives the full type name, such as "System.Int32", which
                    ' decides alignment and formatting.
                    Select Case DataColumn.DataType.ToString
                        Case "Int16", "Int32", "Int64", "Integer", "Long", "System.Int16", "System.Int32", "System.Int64", "System.Integer", "System.Long", "System.Byte"
                            RCell = New PdfPCell(New Phrase(DataRow(DataColumn.ColumnName), FontFactory.GetFont("Helvetica", 8, Font.NORMAL)))
                            RCell.HorizontalAlignment = PdfPCell.ALIGN_RIGHT
                        Case "Double", "Decimal", "System.Double", "System.Decimal", "System.Single"
                            ' Two decimals with grouping turned off, so 1234.5 prints as
                            ' "1234.50".
                            RCell = New PdfPCell(New Phrase(FormatNumber(DataRow(DataColumn.ColumnName), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), FontFactory.GetFont("Helvetica", 8, Font.NORMAL)))
                            RCell.HorizontalAlignment = PdfPCell.ALIGN_RIGHT
                        Case "String", "Date", "DateTime", "System.String", "System.DateTime", "System.Boolean"
                            ' With Option Strict Off, the date, string or Boolean converts
                            ' implicitly to text for the phrase.
                            RCell = New PdfPCell(New Phrase(DataRow(DataColumn.ColumnName), FontFactory.GetFont("Helvetica", 8, Font.NORMAL)))
                            RCell.HorizontalAlignment = PdfPCell.ALIGN_LEFT
                    End Select
                    PDFTable.AddCell(RCell)
                End If

            Next
        Next
        'ADD DETAIL DATA OVER
        PDFDocument.Add(PDFTable)

        ' Footers are drawn only when footer widths are supplied.
        If Not FootersColumnsCount Is Nothing Then
            'ADD SPACE BETWEEN HEADING AND FOOTER
            Dim pdfspace As Paragraph
            pdfspace = New Paragraph("", FontFactory.GetFont("Helvetica", 10, Font.NORMAL))
            pdfspace.SpacingAfter = 7
            PDFDocument.Add(pdfspace)

            PDFTable = New PdfPTable(FootersColumnsCount.Length)
            PDFTable.DefaultCell.Padding = 3
            ReportColumnWidth = FootersColumnsCount
            PDFTable.SetWidths(ReportColumnWidth)
            PDFTable.WidthPercentage = 100
            PDFTable.DefaultCell.BorderWidth = 0
            PDFTable.DefaultCell.HorizontalAlignment = PdfPCell.ALIGN_LEFT
            drs = Footers.Select("", "RowNo,ColumnNo")


            For i = 0 To drs.Length - 1
                dr = drs(i)

                ' A footer such as "Total:45" is written straight into the document as bold
                ' "Total: " and normal "45", followed by a 5-point gap. It is not put in the
                ' table, so it appears above the footer table added after the loop.
                If dr("ColumnName").ToString.Contains(":") = True Then
                    Dim h() As String, pd As Chunk, pdd As Chunk
                    h = dr("ColumnName").ToString.Split(":")
                    pd = New Chunk(h(0) & ": ", FontFactory.GetFont("Helvetica", 10, Font.BOLD))
                    pdd = New Chunk(h(1), FontFactory.GetFont("Helvetica", 10, Font.NORMAL))
                    PDFDocument.Add(New Phrase(pd))
                    PDFDocument.Add(New Phrase(pdd))
                    pdfspace = New Paragraph("", FontFactory.GetFont("Helvetica", 10, Font.NORMAL))
                    pdfspace.SpacingAfter = 5
                    PDFDocument.Add(pdfspace)

                Else
                    ' Other footer names fill table cells in order. The spacer after a ColumnNo 1
                    ' entry keeps the column layout used in the sub-headings.
                    PDFTable.AddCell(New Phrase(dr("ColumnName"), FontFactory.GetFont("Helvetica", 10, Font.BOLD)))
                    If dr("ColumnNo") = 1 Then
                        PDFTable.AddCell(New Phrase("  "))
                    End If
                End If


            Next

            PDFDocument.Add(PDFTable)
        End If

        ' Closing the document writes out the finished PDF. It must come before the stream is
        ' closed and before the file is printed.
        PDFDocument.Close()
        ReportFile.Close()

        ' Starting the file with the Print verb has the application registered for PDFs print it,
        ' with its window hidden.
        Dim process As New System.Diagnostics.Process()
        process.StartInfo.FileName = System.Windows.Forms.Application.StartupPath & "\Report.pdf"
        process.StartInfo.Verb = "Print"
        process.StartInfo.WindowStyle = Diagnostics.ProcessWindowStyle.Hidden
        process.StartInfo.CreateNoWindow = True
        process.Start()
    End Sub
End Class
