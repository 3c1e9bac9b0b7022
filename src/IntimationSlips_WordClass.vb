' Builds one Word document holding a fee intimation letter for each row of a DataTable, saves it
' next to the application, and then either opens it or sends it to print. GenerateSlips writes
' every letter into a single WordDocument inside a With block. Each letter shows the row's
' non-null values from column index 4 onward in a three-column table, and a page break separates
' consecutive letters. The file is saved only after the loop, so letters are never written out one
' at a time. WriteWordTabSpace writes repeated tab spaces into a given document.
Imports Gios.Word

Public Class IntimationSlips_WordClass
    Public Shared Sub GenerateSlips(ByVal FeeStudents As DataTable, ByVal ReportHeader As String, ByVal FooterNote1 As String, ByVal FooterNote2 As String, ByVal FooterNote3 As String, ByVal FooterNote4 As String, Optional ByVal Print As Boolean = False)
        With New WordDocument(WordDocumentFormat.Letter_8_5x11)
            Dim FontTimesNewRoman16 As New Font("Times New Roman", 16, FontStyle.Bold)
            Dim FontTimesNewRoman12 As New Font("Times New Roman", 12, FontStyle.Bold)
            Dim FontTimesNewRoman14 As New Font("Times New Roman", 14, FontStyle.Regular)
            ' SlipCount is the 1-based number of the current letter, so the last letter can be
            ' told apart and gets no trailing page break.
            Dim SlipCount As Integer = 1
            Dim MarkCount As Integer
            Dim ValueCount As Integer
            ' If the table has no rows, no letter is written, but an empty document is still saved
            ' and opened or printed.
            For Each dr As DataRow In FeeStudents.Rows
                .SetFont(FontTimesNewRoman12)
                .SetTextAlign(WordTextAlign.Right)
                .WriteLine("Date: " & DateTime.Now.ToString("dd/MMM/yyyy"))
                .SetFont(FontTimesNewRoman14)
                .SetTextAlign(WordTextAlign.Left)
                .WriteLine()
                .WriteLine("Dear Parent,")
                .WriteLine()
                .SetFont(FontTimesNewRoman16)
                .SetTextAlign(WordTextAlign.Center)
                .WriteLine(ReportHeader)
                .WriteLine()
                .SetFont(FontTimesNewRoman14)
                .SetTextAlign(WordTextAlign.Left)
                .Write("This is to bring to your notice that certain fees are still outstanding or your ward, ")
                ' StudentName, AdminNo, ClassName and SectionName are read by name, so each must
                ' exist as a column or the lookup throws.
                .WriteLine(dr("StudentName"))
                .WriteLine()
                .SetFont(FontTimesNewRoman12)
                .Write("Admission No: ")
                .WriteLine(dr("AdminNo"))
                .WriteLine()
                .SetFont(FontTimesNewRoman14)
                .Write("Class & Section ")
                .SetFont(FontTimesNewRoman12)
                .Write(dr("ClassName") & "-" & dr("SectionName"))
                .SetFont(FontTimesNewRoman14)
                .WriteLine(" details whereof are given below. You are requested to remit the said payment within 10 days of receipt of this notice.")
                .WriteLine()

                ' Counting starts at 1 to reserve the header row. For example, if columns 4 to 7
                ' have two non-null values, the table gets 3 rows.
                MarkCount = 1
                For i As Integer = 4 To FeeStudents.Columns.Count - 1
                    If Not IsDBNull(dr(FeeStudents.Columns(i).ColumnName)) Then
                        MarkCount += 1
                    End If
                Next
                Dim MarkTable As WordTable = .NewTable(FontTimesNewRoman14, Color.Black, MarkCount, 3, 2)
                Dim Length() As Integer = {20, 200, 70}
                Dim tableLength As Integer() = Length
                MarkTable.SetBorders(Color.Red, 2, True, True, True, True)
                MarkTable.Cell(0, 0).SetBorders(Color.Black, 1, True, True, True, True)
                MarkTable.Cell(0, 1).SetBorders(Color.Black, 1, True, True, True, True)
                MarkTable.Cell(0, 2).SetBorders(Color.Black, 1, True, True, True, True)
                ' Every cell, header included, ends up with a black 1-width border and 5 padding,
                ' set after the red outer border.
                For row As Int16 = 0 To MarkTable.Rows.Length - 1
                    For col As Int16 = 0 To 2
                        MarkTable.Cell(row, col).SetBorders(Color.Black, 1, True, True, True, True)
                        MarkTable.Cell(row, col).SetBorders(Color.Black, 1, True, True, True, True)
                        MarkTable.Cell(row, col).SetCellPadding(5)
                    Next
                Next
                MarkTable.SetColumnsWidth(tableLength)
                MarkTable.CellRange(0, 0, 0, 2).SetFont(FontTimesNewRoman12)
                MarkTable.CellRange(0, 0, 0, 2).SetContentAlignment(Drawing.ContentAlignment.MiddleLeft)
                ' The balance column of the header is right-aligned, overriding the left alignment
                ' just applied to the whole header row.
                MarkTable.CellRange(0, 2, 0, 2).SetContentAlignment(Drawing.ContentAlignment.MiddleRight)
                MarkTable.Rows(0)(0).Write("NO")
                MarkTable.Rows(0)(1).Write("PARTICULARS")
                MarkTable.Rows(0)(2).Write("BALANCE FEES")

                ' ValueCount is both the next data row index and the serial shown in the NO
                ' column. It uses the same IsDBNull test as the counting loop, so it stops at
                ' MarkCount and stays within the table's rows.
                ValueCount = 1
                For i As Integer = 4 To FeeStudents.Columns.Count - 1
                    If Not IsDBNull(dr(FeeStudents.Columns(i).ColumnName)) Then
                        MarkTable.CellRange(ValueCount, 0, ValueCount, 1).SetContentAlignment(Drawing.ContentAlignment.MiddleLeft)
                        MarkTable.CellRange(ValueCount, 2, ValueCount, 2).SetContentAlignment(Drawing.ContentAlignment.MiddleRight)
                        MarkTable.Rows(ValueCount)(0).Write(CStr(ValueCount))
                        ' The column name itself becomes the particulars text, so fee column names
                        ' appear verbatim in the letter.
                        MarkTable.Rows(ValueCount)(1).Write(FeeStudents.Columns(i).ColumnName)
                        ' The fee value is converted with CStr and applies no number formatting.
                        MarkTable.Rows(ValueCount)(2).Write(CStr(dr(FeeStudents.Columns(i).ColumnName)))
                        ValueCount += 1
                    End If
                Next
                ' The table is added to the document flow only after all its cells are filled.
                MarkTable.SaveToDocument(10000, 0)
                .WriteLine()

                .SetTextAlign(WordTextAlign.Justify)
                .WriteLine("It may kindly noted that in the event of non-payment by the above said time frame the name of your ward is liable to be struck off the rolls and will not be allowed to attend classes, thereafter, If there is any discrepancies in the statement of accounts stated above, or if the outstanding payments have been remitted before the receipt of this letter, kindly contact the administrative office, along with Receipt for Reconciliation of accounts.")
                .WriteLine()

                .SetFont(FontTimesNewRoman12)
                .WriteLine("Yours faithfully,")
                .WriteLine()
                .WriteLine()
                .WriteLine(SchoolInfo.SchoolName)

                .SetFont(FontTimesNewRoman14)
                .WriteLine()
                .WriteLine(FooterNote1)
                .WriteLine(FooterNote2)
                .WriteLine(FooterNote3)
                .WriteLine(FooterNote4)
                ' Comparing with Rows.Count leaves the final letter without a page break after it.
                If Not SlipCount = FeeStudents.Rows.Count Then
                    .NewPage()
                End If
                SlipCount += 1
            Next
            Try
                ' A fixed file name is overwritten on every run. If that file is open elsewhere,
                ' saving throws and the Catch below runs.
                .SaveToFile(Application.StartupPath & "\IntimationSlips.doc")

                ' Without Print, the file opens in its associated application. With Print, the
                ' shell Print verb is used with a hidden window.
                If Not Print Then
                    Process.Start(Application.StartupPath & "\IntimationSlips.doc")
                Else
                    Dim prc As New System.Diagnostics.Process()
                    prc.StartInfo.FileName = Application.StartupPath & "\IntimationSlips.doc"
                    prc.StartInfo.Verb = "Print"
                    prc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                    prc.StartInfo.CreateNoWindow = True
                    prc.Start()
                End If
            Catch ex As Exception
                ' Any exception from saving or starting the process shows this same message.
                MessageBox.Show("Intimation Slips Word Document should be closed", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Writes No tab spaces into rd. If No is zero or negative, the loop writes nothing.
    ''' </summary>
    Private Shared Sub WriteWordTabSpace(ByVal rd As WordDocument, ByVal No As Int16)
        For i As Int16 = 1 To No
            rd.WriteTabSpace()
        Next
    End Sub
End Class
