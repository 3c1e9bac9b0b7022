' Builds one student's transfer certificate as an A4 PDF and then opens it. TC_Report writes
' header lines from SchoolInfo, a fifteen-row table of fields from the TCInfo object and a
' three-cell signature row. Every table cell goes through AddPDFColumn, so all cells are
' borderless. The output is always Report.pdf in the application's startup folder. The writer must
' be bound before the document opens, and the document must close before its stream closes and the
' file is launched.
Imports System.IO
Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Public Class TCClass
    ''' <summary>
    ''' Each call adds one cell to the next free column, and the table starts a new row after its
    ''' last column. The cell carries its own alignment and zero border, so the result does not
    ''' depend on the table's DefaultCell settings.
    ''' </summary>
    Public Shared Sub AddPDFColumn(ByVal Table As PdfPTable, ByVal Font As Font, ByVal TextValue As String, Optional ByVal Center As Boolean = False)
        Dim Cell As New PdfPCell(New Phrase(TextValue, Font))
        If Center = True Then
            Cell.HorizontalAlignment = PdfPCell.ALIGN_CENTER
        Else
            Cell.HorizontalAlignment = PdfPCell.ALIGN_LEFT
        End If
        ' A zero border hides the grid lines, so the table reads as aligned text rather than a
        ' boxed form.
        Cell.BorderWidth = 0
        Table.AddCell(Cell)
    End Sub
    ''' <summary>
    ''' Duplicate changes only the title line; every other part of the output comes from TCC and
    ''' SchoolInfo in the same way.
    ''' </summary>
    Public Shared Sub TC_Report(ByVal TCC As TCInfo, ByVal Duplicate As Boolean)
        Dim doc As New Document(PageSize.A4, 25, 25, 25, 25)
        ' FileMode.Create overwrites the Report.pdf from the previous run. If another program
        ' still holds that file open, opening the stream fails before anything is drawn.
        ' The iTextSharp build used here leaves the stream it writes to open, so it is closed after the document.
        Dim ReportFile As New FileStream(Application.StartupPath + "\Report.pdf", FileMode.Create)
        ' Binding the writer to the document before doc.Open is what sends the content drawn after
        ' it into ReportFile.
        PdfWriter.GetInstance(doc, ReportFile)
        doc.Open()
        Dim School_Name As New Paragraph(SchoolInfo.SchoolName, FontFactory.GetFont("Helvetica", 16, Font.BOLD))
        School_Name.SetAlignment("center")
        doc.Add(School_Name)
        ' The school's address parts and phone number are joined in order into one centered line
        ' under the name.
        Dim School_Address As New Paragraph(SchoolInfo.Address1 + ", " + SchoolInfo.Address2 + "," + SchoolInfo.City + ", " + SchoolInfo.PhoneNo, FontFactory.GetFont("Helvetica", 10, Font.NORMAL))
        School_Address.SetAlignment("center")
        doc.Add(School_Address)
        ' A 5-point blank phrase acts as a small vertical gap between the address and the
        ' certificate title.
        doc.Add(New Phrase(" ", FontFactory.GetFont("Helvetica", 5, Font.NORMAL)))
        If Duplicate = False Then
            Dim TC_Certificate As New Paragraph("TC CERTIFICATE", FontFactory.GetFont("Helvetica", 10, Font.BOLD))
            TC_Certificate.SetAlignment("center")
            doc.Add(TC_Certificate)
        Else
            Dim TC_Certificate As New Paragraph("TC CERTIFICATE (Duplicate)", FontFactory.GetFont("Helvetica", 10, Font.BOLD))
            TC_Certificate.SetAlignment("center")
            doc.Add(TC_Certificate)
        End If
        ' The certificate number is set left and the register number right, each followed by 10
        ' points of space before the table.
        Dim TC_NO As New Paragraph("T.C.No: " + TCC.TCNo, FontFactory.GetFont("Helvetica", 10, Font.BOLD))
        TC_NO.SetAlignment("left")
        TC_NO.SpacingAfter = 10
        doc.Add(TC_NO)
        Dim Register_NO As New Paragraph("Register No: " + TCC.RegisterNo, FontFactory.GetFont("Helvetica", 10, Font.NORMAL))
        Register_NO.SetAlignment("right")
        Register_NO.SpacingAfter = 10
        doc.Add(Register_NO)
        ' The four columns are serial number, label, colon and value. Widths are relative,
        ' 10:40:5:45, and WidthPercentage 100 spreads them across the 545 points between A4's
        ' 25-point margins. The label column therefore gets 40% of 545, which is 218 points.
        Dim table As New PdfPTable(4)
        table.DefaultCell.Padding = 3
        Dim columnWidths As Single() = New Single() {10, 40, 5, 45}
        table.SetWidths(columnWidths)
        table.WidthPercentage = 100
        table.DefaultCell.BorderWidth = 0
        table.DefaultCell.HorizontalAlignment = Element.ALIGN_LEFT
        Dim Row_Font As Font = FontFactory.GetFont("Helvetica", 8, Font.NORMAL)
        Dim Header_Font As Font = FontFactory.GetFont("Helvetica", 8, Font.BOLD)
        ' Each row needs exactly four calls in this order. A row with a missing or extra call
        ' would shift every later value into the wrong column. Labels use the normal font, and
        ' values from TCC use the bold one.
        AddPDFColumn(table, Row_Font, "1.", False)
        AddPDFColumn(table, Row_Font, "Name", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.Name, False)

        AddPDFColumn(table, Row_Font, "2.", False)
        AddPDFColumn(table, Row_Font, "Father's Name", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.FatherName, False)

        AddPDFColumn(table, Row_Font, "3.", False)
        AddPDFColumn(table, Row_Font, "Nationality", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.Nationality, False)

        AddPDFColumn(table, Row_Font, "4.", False)
        AddPDFColumn(table, Row_Font, "Date of Birth", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.DOB, False)

        AddPDFColumn(table, Row_Font, "5.", False)
        AddPDFColumn(table, Row_Font, "Present Class", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.LClass, False)

        AddPDFColumn(table, Row_Font, "6.", False)
        AddPDFColumn(table, Row_Font, "Date of Admission", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.DOA, False)

        AddPDFColumn(table, Row_Font, "7.", False)
        AddPDFColumn(table, Row_Font, "Class in which the pupil was first admitted", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.JClass, False)

        AddPDFColumn(table, Row_Font, "8.", False)
        AddPDFColumn(table, Row_Font, "Whether qualified for promotion or not", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.PromotionQualified, False)

        AddPDFColumn(table, Row_Font, "9.", False)
        AddPDFColumn(table, Row_Font, "Whether the pupil has paid all fee & dues fee", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.PaidFee, False)

        AddPDFColumn(table, Row_Font, "10.", False)
        AddPDFColumn(table, Row_Font, "Date of Leaving", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.DOL, False)

        AddPDFColumn(table, Row_Font, "11.", False)
        AddPDFColumn(table, Row_Font, "Conduct", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.Conduct, False)

        AddPDFColumn(table, Row_Font, "12.", False)
        AddPDFColumn(table, Row_Font, "Date of application for transfer Certificate", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.DOATC, False)

        AddPDFColumn(table, Row_Font, "13.", False)
        AddPDFColumn(table, Row_Font, "Mother Tongue", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.MotherTongue, False)

        AddPDFColumn(table, Row_Font, "14.", False)
        AddPDFColumn(table, Row_Font, "Medium", False)
        AddPDFColumn(table, Row_Font, ":", False)
        AddPDFColumn(table, Header_Font, TCC.Medium, False)

        AddPDFColumn(table, Row_Font, "15.", False)
        AddPDFColumn(table, Row_Font, "Marks of Identification", False)
        AddPDFColumn(table, Row_Font, ":", False)
        ' Only Identification1 from TCC is printed for marks of identification.
        AddPDFColumn(table, Header_Font, TCC.Identification1, False)
        
        ' The table is added only after all fifteen rows are filled, so it is laid out as one
        ' block.
        doc.Add(table)
        ' An empty paragraph with 17 points of SpacingAfter opens space above the signature row,
        ' where the date, seal and signature are filled in by hand.
        Dim Space As New Paragraph("", FontFactory.GetFont("Helvetica", 10, Font.NORMAL))
        Space.SpacingAfter = 17
        doc.Add(Space)
        ' This is a single row of three centered captions. The 35:30:35 widths put the seal
        ' caption in the middle.
        Dim table2 As New PdfPTable(3)
        table2.DefaultCell.Padding = 3
        Dim columnWidths2 As Single() = New Single() {35, 30, 35}
        table2.SetWidths(columnWidths2)
        table2.WidthPercentage = 100
        table2.DefaultCell.BorderWidth = 0
        table2.DefaultCell.HorizontalAlignment = Element.ALIGN_LEFT
        AddPDFColumn(table2, Row_Font, "DATE", True)
        AddPDFColumn(table2, Row_Font, "School Seal", True)
        AddPDFColumn(table2, Row_Font, "Principal", True)

        doc.Add(table2)
        ' Closing the document writes out the finished PDF. It must happen before ReportFile is
        ' closed, or the file is left incomplete.
        doc.Close()
        ReportFile.Close()
        ' Starting the file path hands Report.pdf to whatever program the system associates with
        ' PDF files.
        System.Diagnostics.Process.Start(Application.StartupPath + "\Report.pdf")
    End Sub
End Class
