' Builds printable PDF reports with iTextSharp and then opens them; GenerateSlips writes one fee
' reminder letter per student row, and GenerateProgressCards writes exam-by-subject mark tables
' for several students per page. Both methods follow the same order: create an A4 document on a
' file stream, open it, add content row by row, close the document and the stream, and only then
' hand the finished file to the shell. They share no state in memory, but both write to Report.pdf
' in the application startup folder, so each run replaces the file from the previous run. School
' details come from the shared SchoolInfo members.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Public Class IntimationSlips_PDFClass

    ''' <summary>
    ''' FeeStudents must have StudentName, AdminNo, ClassName and SectionName columns, and every
    ''' column from index 4 onward is read as a fee item. The four footer strings are printed under
    ''' the school name on every slip. When Print is True the file is sent to the printer instead of
    ''' being opened for viewing.
    ''' </summary>
    Public Shared Sub GenerateSlips(ByVal FeeStudents As DataTable, ByVal ReportHeader As String, ByVal FooterNote1 As String, ByVal FooterNote2 As String, ByVal FooterNote3 As String, ByVal FooterNote4 As String, Optional ByVal Print As Boolean = False)
        Dim doc As Document
        ' A4 with 25-point margins on all four sides; later spacing values are also in points.
        doc = New Document(PageSize.A4, 25.0F, 25.0F, 25.0F, 25.0F)
        ' FileMode.Create makes the file or truncates an existing one. The stream is opened before
        ' the Try below, so a failure here goes to the caller and does not reach the message box.
        Dim output As New FileStream(Application.StartupPath & "\Report.pdf", FileMode.Create)
        Dim writer As PdfWriter = PdfWriter.GetInstance(doc, output)

        doc.Open()
        ' Counts slips starting at 1, so after the last row it equals the row count; the
        ' page-break check near the end of the loop relies on this.
        Dim counter As Integer = 1

        For Each dr As DataRow In FeeStudents.Rows
            ' The date is read again for each slip and printed as day, abbreviated month name and
            ' four-digit year.
            Dim paraDate As New Paragraph("Date: " & Date.Now.ToString("dd/MMM/yyyy"), FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
            paraDate.SetAlignment("right")
            paraDate.SpacingAfter = 10.0F
            doc.Add(paraDate)

            Dim paraStudent As New Paragraph("Dear Parent", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            paraStudent.SetAlignment("left")
            paraStudent.SpacingAfter = 10.0F
            doc.Add(paraStudent)

            Dim para1 As New Paragraph(ReportHeader, FontFactory.GetFont("Helvetica", 14, iTextSharp.text.Font.BOLD))
            para1.SetAlignment("center")
            para1.SpacingAfter = 20.0F
            doc.Add(para1)

            ' These Phrases go into the document as running text. The student name is appended to
            ' the sentence in bold, and the empty paragraph that follows ends the line and adds 10
            ' points of space.
            doc.Add(New Phrase("This is to bring to your notice that certain fees are still outstanding or your ward, ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL)))

            doc.Add(New Phrase(dr("StudentName").ToString, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD)))

            Dim para3 As New Paragraph("", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            para3.SpacingAfter = 10.0F
            doc.Add(para3)

            ' The label and value are separate chunks, so only the label is bold; the same pattern
            ' is used for the class line below.
            Dim admtitle As New Chunk("Admission No: ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
            Dim admnoTxt As New Chunk(dr("AdminNo").ToString, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            doc.Add(New Phrase(admtitle))
            doc.Add(New Phrase(admnoTxt))

            Dim para4 As New Paragraph("", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            para4.SpacingAfter = 10.0F
            doc.Add(para4)

            Dim classTitle As New Chunk("Class & Section ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            ' Class and section are joined with a hyphen. A DBNull in either column becomes an
            ' empty string through ToString.
            Dim classTxt As New Chunk(dr("ClassName").ToString & "-" & dr("SectionName").ToString, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
            Dim classTxt2 As New Chunk(" details whereof are given below. You are requested to remit the said payment within 10 days of receipt of this notice.", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            doc.Add(New Phrase(classTitle))
            doc.Add(New Phrase(classTxt))
            doc.Add(New Phrase(classTxt2))

            Dim para11 As New Paragraph("", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            para11.SpacingAfter = 10.0F
            doc.Add(para11)

            Dim widths As Single()
            ' The widths 10, 40 and 20 are relative. The three columns get 1/7, 4/7 and 2/7 of a
            ' table that is half the usable page width.
            Dim table As New PdfPTable(3)
            table.DefaultCell.Padding = 3
            widths = New Single(2) {}
            widths(0) = 10
            widths(1) = 40
            widths(2) = 20
            table.SetWidths(widths)
            table.WidthPercentage = 50
            table.DefaultCell.BorderWidth = 0.25F
            table.DefaultCell.HorizontalAlignment = Element.ALIGN_LEFT
            ' The header row is always added, so a student with no fee values still gets a table
            ' with only the header.
            Dim cell As New PdfPCell(New Phrase("NO", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            table.AddCell(cell)
            cell = New PdfPCell(New Phrase("PARTICULARS", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            table.AddCell(cell)
            cell = New PdfPCell(New Phrase("BALANCE FEES", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            table.AddCell(cell)

            ' k numbers only the fee rows that are printed, so skipped columns leave no gaps in
            ' the numbering.
            Dim k As Integer = 1
            ' Starts at index 4 to skip the first four columns of the table. For example, if
            ' columns 4, 5 and 6 hold fees and column 5 is DBNull for this student, the rows are
            ' numbered 1 and 2, for columns 4 and 6.
            For jj As Integer = 4 To FeeStudents.Columns.Count - 1
                ' A DBNull value drops the whole line for that fee. A zero value is still printed
                ' as a row.
                If Not IsDBNull(dr(FeeStudents.Columns(jj).ColumnName)) Then
                    cell = New PdfPCell(New Phrase(CStr(k), FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                    cell.HorizontalAlignment = Element.ALIGN_LEFT
                    table.AddCell(cell)
                    ' The column name itself is the fee description shown to the parent, so the
                    ' query that fills FeeStudents controls these labels.
                    cell = New PdfPCell(New Phrase(FeeStudents.Columns(jj).ColumnName, FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                    cell.HorizontalAlignment = Element.ALIGN_LEFT
                    table.AddCell(cell)
                    ' FormatNumber gives two decimals with no digit grouping, so 12500 becomes
                    ' "12500.00". The value must convert to a number, or FormatNumber throws.
                    cell = New PdfPCell(New Phrase(FormatNumber(dr(FeeStudents.Columns(jj).ColumnName), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                    cell.HorizontalAlignment = Element.ALIGN_RIGHT
                    table.AddCell(cell)
                    k = k + 1
                End If
            Next

            doc.Add(table)

            Dim paraMsg As New Paragraph("It may kindly noted that in the event of non-payment by the above said time frame the name of your ward is liable to be struck off the rolls and will not be allowed to attend classes, thereafter, If there is any discrepancies in the statement of accounts stated above, or if the outstanding payments have been remitted before the receipt of this letter, kindly contact the administrative office, along with Receipt for Reconciliation of accounts.", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            paraMsg.SetAlignment("left")
            paraMsg.SpacingBefore = 10.0F
            paraMsg.SpacingAfter = 20.0F
            doc.Add(paraMsg)

            Dim paraYoursFaithfully As New Paragraph("Yours faithfully,", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
            paraYoursFaithfully.SetAlignment("left")
            paraYoursFaithfully.SpacingAfter = 20.0F
            doc.Add(paraYoursFaithfully)

            ' The school name is taken from SchoolInfo and is not a parameter, so it is the same
            ' on every slip.
            Dim para_SchoolName As New Paragraph(SchoolInfo.SchoolName, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
            para_SchoolName.SetAlignment("left")
            para_SchoolName.SpacingAfter = 10.0F
            doc.Add(para_SchoolName)

            Dim para2 As New Paragraph(FooterNote1, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            para2.SetAlignment("left")
            doc.Add(para2)

            Dim para22 As New Paragraph(FooterNote2, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            para22.SetAlignment("left")
            doc.Add(para22)

            Dim para23 As New Paragraph(FooterNote3, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            para23.SetAlignment("left")
            doc.Add(para23)

            Dim para24 As New Paragraph(FooterNote4, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
            para24.SetAlignment("left")
            doc.Add(para24)

            ' Starts a new page after each slip except the last one, so each student's letter
            ' begins on its own page.
            If counter <> FeeStudents.Rows.Count Then
                doc.NewPage()
            End If

            counter += 1
        Next

        Try
            ' Closing writes out the PDF; the iTextSharp build used here leaves the output stream
            ' open, so it is closed too. This must finish before a viewer or printer opens the file.
            doc.Close()
            output.Close()
            If Print = False Then
                Process.Start(Application.StartupPath & "\Report.pdf")
            Else
                Dim p2 As New Process()
                p2.StartInfo.FileName = Application.StartupPath & "\Report.pdf"
                ' Uses the Print shell verb for the file type, so printing depends on the
                ' installed PDF handler registering that verb.
                p2.StartInfo.Verb = "Print"
                p2.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                p2.StartInfo.CreateNoWindow = True
                p2.Start()
            End If
        Catch ex As Exception
            ' This catches failures from closing the document or stream and from starting the
            ' viewer or printer process, and shows the same message for all of them.
            MessageBox.Show("Intimation Slips Word Document should be closed", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' ReportData needs three tables: Students, StudentsMarks and Subjects. PrintType decides which
    ''' extra columns appear after Total and Per(%), and ExamsNo only decides how many cards fit on
    ''' a page.
    ''' </summary>
    Public Shared Sub GenerateProgressCards(ByVal ReportData As DataSet, ByVal PrintType As ReportType, ExamsNo As Integer)
        Dim cards As Integer = 0
        Dim cardsPerPage As Integer = 0
        ' ExamsNo of 3 or less gives 3 cards per page, 4 to 14 gives 2, and anything larger gives
        ' 1. For example, 5 exams gives 2 cards per page.
        If ExamsNo <= 3 Then
            cardsPerPage = 3
        ElseIf ExamsNo >= 4 And ExamsNo <= 14 Then
            cardsPerPage = 2
        Else
            cardsPerPage = 1
        End If
        Dim doc As Document
        doc = New Document(PageSize.A4, 25.0F, 25.0F, 25.0F, 25.0F)
        ' Same output path as GenerateSlips, so this overwrites any slip PDF left from an earlier
        ' run.
        Dim output As New FileStream(Application.StartupPath & "\Report.pdf", FileMode.Create)
        Dim writer As PdfWriter = PdfWriter.GetInstance(doc, output)

        doc.Open()

        ' cards counts cards placed on the current page, not students. Students with no marks are
        ' skipped and are not counted.
        For Each dr As DataRow In ReportData.Tables("Students").Rows
            ' The admin_no value is placed unquoted into the filter string, so it is compared as a
            ' number. Matching mark rows come back sorted by SlNo, which sets the order of the
            ' exam rows.
            Dim marks As DataRow() = ReportData.Tables("StudentsMarks").Select("AdminNo=" & dr("admin_no") & "", "SlNo")

            If marks.Length > 0 Then
                cards += 1

                Dim para1 As New Paragraph(SchoolInfo.SchoolName, FontFactory.GetFont("Helvetica", 14, iTextSharp.text.Font.BOLD))
                para1.SetAlignment("center")
                para1.SpacingAfter = 5.0F
                doc.Add(para1)

                Dim paraAddress As New Paragraph(SchoolInfo.Address1 & ", " & SchoolInfo.Address2 & "," & SchoolInfo.City & ", " & SchoolInfo.PhoneNo, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
                paraAddress.SetAlignment("center")
                paraAddress.SpacingAfter = 10.0F
                doc.Add(paraAddress)

                Dim para2 As New Paragraph("Progress Report", FontFactory.GetFont("Helvetica", 14, iTextSharp.text.Font.BOLD))
                para2.SetAlignment("center")
                para2.SpacingAfter = 10.0F
                doc.Add(para2)

                Dim admtitle As New Chunk("Admission No: ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
                ' The card shows admin_no1, while the mark lookup above uses admin_no.
                Dim admnoTxt As New Chunk(dr("admin_no1").ToString, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
                Dim admnameSpace As New Chunk("     ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
                Dim nametitle As New Chunk("Name: ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
                Dim nameTxt As New Chunk(dr("StudentName").ToString, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
                doc.Add(New Phrase(admtitle))
                doc.Add(New Phrase(admnoTxt))
                doc.Add(New Phrase(admnameSpace))
                doc.Add(New Phrase(nametitle))
                doc.Add(New Phrase(nameTxt))

                Dim para10 As New Paragraph("", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
                para10.SpacingAfter = 7.0F
                doc.Add(para10)

                Dim classTitle As New Chunk("Class: ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
                ' The class is printed as the yea and sec values joined by a hyphen.
                Dim classTxt As New Chunk(dr("yea").ToString & "-" & dr("sec").ToString, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
                doc.Add(New Phrase(classTitle))
                doc.Add(New Phrase(classTxt))

                Dim para11 As New Paragraph("", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
                para11.SpacingAfter = 7.0F
                doc.Add(para11)

                ' One column for the exam name, one per subject, plus Total and Per(%). For
                ' example, 5 subjects give 8 columns; ReportType.All adds 2 more for 10, Grade or
                ' Rank adds 1 for 9, and Both adds none.
                Dim cols As Integer = 1 + ReportData.Tables("Subjects").Rows.Count + 2
                If PrintType = ReportType.All Then
                    cols += 2

                ElseIf PrintType = ReportType.Both Then

                ElseIf PrintType = ReportType.Grade Then
                    cols += 1
                ElseIf PrintType = ReportType.Rank Then
                    cols += 1
                End If
                ' Every column starts with an equal share. The first column is then doubled,
                ' because SetWidths uses relative widths. With 10 columns each gets 10 and the
                ' exam name column gets 20, so it is about twice as wide as the others.
                Dim tmpPer As Single = 100 / cols
                Dim widths(cols - 1) As Single

                For jj As Integer = 0 To cols - 1
                    widths(jj) = tmpPer
                Next
                widths(0) += tmpPer

                ' The column count set here must match the number of cells added in each row. The
                ' header and row code below add exactly one cell for each extra column chosen by
                ' PrintType.
                Dim table As New PdfPTable(cols)
                table.DefaultCell.Padding = 3

                table.SetWidths(widths)
                table.WidthPercentage = 100
                table.DefaultCell.BorderWidth = 0.25F
                table.DefaultCell.HorizontalAlignment = Element.ALIGN_LEFT

                Dim cell As New PdfPCell(New Phrase("Exam Name", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
                cell.HorizontalAlignment = Element.ALIGN_CENTER
                table.AddCell(cell)
                ' Subject headers use Subjects rows in table order. The per-exam cells below loop
                ' over the same rows, so the columns stay lined up.
                For Each dr1 As DataRow In ReportData.Tables("Subjects").Rows
                    cell = New PdfPCell(New Phrase(dr1("ShortName").ToString, FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
                    cell.HorizontalAlignment = Element.ALIGN_CENTER
                    table.AddCell(cell)
                Next
                cell = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
                cell.HorizontalAlignment = Element.ALIGN_CENTER
                table.AddCell(cell)
                cell = New PdfPCell(New Phrase("Per(%)", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
                cell.HorizontalAlignment = Element.ALIGN_CENTER
                table.AddCell(cell)
                ' The Grade option adds a Rank header and the Rank option adds a Grade header. The
                ' row code further down follows the same mapping, so headers and values stay
                ' matched.
                If PrintType = ReportType.All Then
                    cell = New PdfPCell(New Phrase("Grade", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
                    cell.HorizontalAlignment = Element.ALIGN_CENTER
                    table.AddCell(cell)
                    cell = New PdfPCell(New Phrase("Rank", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
                    cell.HorizontalAlignment = Element.ALIGN_CENTER
                    table.AddCell(cell)
                ElseIf PrintType = ReportType.Both Then

                ElseIf PrintType = ReportType.Grade Then
                    cell = New PdfPCell(New Phrase("Rank", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
                    cell.HorizontalAlignment = Element.ALIGN_CENTER
                    table.AddCell(cell)
                ElseIf PrintType = ReportType.Rank Then
                    cell = New PdfPCell(New Phrase("Grade", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.BOLD)))
                    cell.HorizontalAlignment = Element.ALIGN_CENTER
                    table.AddCell(cell)
                End If

                ' Adds one table row per exam for this student. The cell order must follow the
                ' header order above.
                For Each dr1 As DataRow In marks
                    cell = New PdfPCell(New Phrase(CStr(dr1("ExamName")), FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                    cell.HorizontalAlignment = Element.ALIGN_LEFT
                    table.AddCell(cell)
                    For Each dr2 As DataRow In ReportData.Tables("Subjects").Rows

                        ' The mark column name is built from the subject ID, so ID 7 reads column
                        ' "S_7". CStr here has no DBNull check, unlike Total, Per, Grade and Rank
                        ' below.
                        cell = New PdfPCell(New Phrase(CStr(dr1("S_" & dr2("ID").ToString)), FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                        cell.HorizontalAlignment = Element.ALIGN_LEFT
                        table.AddCell(cell)
                    Next
                    ' A DBNull value still adds an empty cell. Skipping the cell would shift every
                    ' later cell into the wrong column.
                    If IsDBNull(dr1("Total")) Then
                        cell = New PdfPCell(New Phrase("", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                        cell.HorizontalAlignment = Element.ALIGN_LEFT
                        table.AddCell(cell)
                    Else
                        cell = New PdfPCell(New Phrase(CStr(dr1("Total")), FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                        cell.HorizontalAlignment = Element.ALIGN_LEFT
                        table.AddCell(cell)
                    End If
                    If IsDBNull(dr1("Per")) Then
                        cell = New PdfPCell(New Phrase("", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                        cell.HorizontalAlignment = Element.ALIGN_LEFT
                        table.AddCell(cell)
                    Else
                        cell = New PdfPCell(New Phrase(CStr(dr1("Per")), FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                        cell.HorizontalAlignment = Element.ALIGN_LEFT
                        table.AddCell(cell)
                    End If
                    If PrintType = ReportType.All Then
                        If IsDBNull(dr1("Grade")) Then
                            cell = New PdfPCell(New Phrase("", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                            cell.HorizontalAlignment = Element.ALIGN_LEFT
                            table.AddCell(cell)
                        Else
                            cell = New PdfPCell(New Phrase(CStr(dr1("Grade")), FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                            cell.HorizontalAlignment = Element.ALIGN_LEFT
                            table.AddCell(cell)
                        End If
                        If IsDBNull(dr1("Rank")) Then
                            cell = New PdfPCell(New Phrase("", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                            cell.HorizontalAlignment = Element.ALIGN_LEFT
                            table.AddCell(cell)
                        Else
                            cell = New PdfPCell(New Phrase(CStr(dr1("Rank")), FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                            cell.HorizontalAlignment = Element.ALIGN_LEFT
                            table.AddCell(cell)
                        End If
                    ElseIf PrintType = ReportType.Both Then

                    ElseIf PrintType = ReportType.Grade Then
                        If IsDBNull(dr1("Rank")) Then
                            cell = New PdfPCell(New Phrase("", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                            cell.HorizontalAlignment = Element.ALIGN_LEFT
                            table.AddCell(cell)
                        Else
                            cell = New PdfPCell(New Phrase(CStr(dr1("Rank")), FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                            cell.HorizontalAlignment = Element.ALIGN_LEFT
                            table.AddCell(cell)
                        End If
                    ElseIf PrintType = ReportType.Rank Then
                        If IsDBNull(dr1("Grade")) Then
                            cell = New PdfPCell(New Phrase("", FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                            cell.HorizontalAlignment = Element.ALIGN_LEFT
                            table.AddCell(cell)
                        Else
                            cell = New PdfPCell(New Phrase(CStr(dr1("Grade")), FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL)))
                            cell.HorizontalAlignment = Element.ALIGN_LEFT
                            table.AddCell(cell)
                        End If
                    End If
                Next

                doc.Add(table)

                ' The single-space paragraph only adds vertical space between the table and the
                ' signature line.
                Dim paraSpace As New Paragraph(" ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
                paraSpace.SetAlignment("left")
                paraSpace.SpacingBefore = 5.0F
                paraSpace.SpacingAfter = 5.0F
                doc.Add(paraSpace)

                Dim paraPr As New Paragraph("PRINCIPAL SIGNATURE", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
                paraPr.SetAlignment("left")
                paraPr.SpacingAfter = 10.0F
                doc.Add(paraPr)

                ' Starts a new page once the page holds cardsPerPage cards, then resets the count.
                ' Otherwise it adds a spacer before the next card. For example, with 3 per page
                ' and 7 students who have marks, breaks come after the 3rd and 6th cards, and the
                ' 7th card is followed by a spacer.
                If cardsPerPage = cards Then
                    doc.NewPage()
                    cards = 0
                Else
                    Dim paraSpace2 As New Paragraph(" ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
                    paraSpace2.SetAlignment("left")
                    paraSpace2.SpacingBefore = 10.0F
                    paraSpace2.SpacingAfter = 20.0F
                    doc.Add(paraSpace2)
                End If
            End If
        Next

        ' Closing must finish before the viewer is started. This method has no print option and
        ' always opens the file for viewing.
        Try
            doc.Close()
            output.Close()
            Process.Start(Application.StartupPath & "\Report.pdf")
        Catch ex As Exception
            MessageBox.Show("Intimation Slips Word Document should be closed", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
