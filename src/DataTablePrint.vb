''' <summary>
''' Shared helpers that write a DataTable as a fixed-width text report. All state is Shared; the
''' decimal and total settings a caller makes apply to the next report it writes.
''' </summary>
Public Class DataTablePrint

    ''' <summary>
    ''' FilePrint and FilePrint_Receipt only test for Left; Centre and Right both centre the title
    ''' lines on the report width.
    ''' </summary>
    Public Enum Align As Integer
        Left = 1
        Centre = 2
        Right = 3
    End Enum
    ''' <summary>
    ''' Both status controls are optional: when either is Nothing, the report is still written. Only
    ''' progress updates or error display are skipped, and the Catch block checks only StatusLabel.
    ''' </summary>
    Public Shared StatusLabel As ToolStripStatusLabel
    Public Shared StatusProgressBar As ToolStripProgressBar
    ''' <summary>
    ''' Shared by every report in the process; cleared once a report is written. Keys are zero-based column
    ''' indexes stored as Short; lookups pass Short values, so keep that key type or the SortedList
    ''' comparison fails.
    ''' </summary>
    Private Shared m_Col_Decimals As New SortedList()
    ''' <summary>
    ''' Shared and cleared like m_Col_Decimals. Only the key is looked up.
    ''' </summary>
    Public Shared m_Col_Totals As New SortedList()
    ''' <summary>
    ''' A later call for the same column replaces the earlier setting, so the last call before a
    ''' report wins. For example, Col_Decimal(2, 3) then Col_Decimal(2, 1) leaves column 2 formatted
    ''' with one decimal place.
    ''' </summary>
    Public Shared Sub Col_Decimal(ByVal ColNo As Short, ByVal NoofDecimals As Short)
        If m_Col_Decimals.ContainsKey(ColNo) Then
            m_Col_Decimals.Remove(ColNo)
        End If
        m_Col_Decimals.Add(ColNo, NoofDecimals)
    End Sub
    ''' <summary>
    ''' Calling this twice for one column leaves one entry, because the old key is removed first.
    ''' Only numeric columns get a total; a key on any other column prints blanks in the total line.
    ''' </summary>
    Public Shared Sub Col_Total(ByVal ColNo As Short)
        If m_Col_Totals.ContainsKey(ColNo) Then
            m_Col_Totals.Remove(ColNo)
        End If
        m_Col_Totals.Add(ColNo, ColNo)
    End Sub


    ''' <summary>
    ''' Writes the table to Report.txt in the current directory, replacing any earlier file. Output
    ''' order is title lines, blank padding, sub-headings, a rule, column headings, a rule, the data
    ''' rows with form feeds between pages, and a closing rule. Then come an optional totals line
    ''' with its own rule and the footer. ColSizes is indexed by column position and needs an entry
    ''' for every column of the table. Its length alone decides the width of the rules and of title
    ''' centring.
    ''' </summary>
    Public Shared Sub FilePrint(ByVal Table As DataTable, ByVal HeaderText1 As String, _
                                ByVal ColSizes() As Integer, _
        Optional ByVal HeadersAlign As Align = 1, Optional ByVal HeaderText2 As String = Nothing, _
        Optional ByVal SubHeadings() As String = Nothing, Optional ByVal NoofRecordsPerPage As Short = 60, _
        Optional ByVal ColPadding As Short = 2, Optional ByVal HeaderRowPadding As Short = 2, _
        Optional ByVal SubHeadRowPadding As Short = 1, Optional ByVal DataRowPadding As Short = 1, _
        Optional ByVal LineCharSymbol As Char = "-", Optional ByVal HeaderFontIncrease As Boolean = False, _
        Optional ByVal FooterMatter As String = "")


        Try
            ' The bar runs from 0 to rows+2. It is set to 1 after the sub-headings, to RecNo+1 for
            ' each row, and to Maximum once the rows are written.
            If StatusProgressBar IsNot Nothing Then _
                           StatusProgressBar.Maximum = Table.Rows.Count + 2
            ' File number 1 is used for every Print call of this method and is closed in both the
            ' success and the Catch path.
            FileOpen(1, "Report.txt", OpenMode.Output)


            Dim HDR1 As String = HeaderText1
            Dim RecordsPerPage As Short = NoofRecordsPerPage
            Dim Padding As Short = ColPadding
            ' LineNo counts every line written since the last form feed, title and heading lines
            ' included. The first page therefore holds fewer data rows than later pages.
            Dim LineNo As Short = 0

            ' Width is the full line width including padding after every column. For example,
            ' sizes {10, 8, 12} with padding 2 give 12 + 10 + 14 = 36.
            Dim Width As Short = GetWidth(ColSizes, ColPadding)
            Dim Pos As Short

            If HeadersAlign = Align.Left Then
                PrintLine(1, HDR1)
                LineNo += 1
            Else
                ' Width/2 and Length/2 are floating divisions, and the result is rounded when
                ' stored back into the Short. Width 36 and a 11-character title give 18 - 5.5 =
                ' 12.5, which rounds to even as 12 spaces.
                Pos = Width / 2
                Pos -= (HDR1.Length / 2)
                PrintLine(1, SPC(Pos), HDR1)
                LineNo += 1
            End If
            If HeaderText2 IsNot Nothing Then
                If HeadersAlign = Align.Left Then
                    PrintLine(1, HeaderText2)
                    LineNo += 1
                Else
                    Pos = Width / 2
                    Pos -= (HeaderText2.Length / 2)
                    PrintLine(1, SPC(Pos), HeaderText2)
                    LineNo += 1
                End If
            End If
            ' A padding of zero makes this loop run no times, so no blank line is written.
            For I1 As Short = 1 To HeaderRowPadding
                PrintLine(1)
                LineNo += 1
            Next
            If SubHeadings IsNot Nothing Then
                Dim Padding1 As Short
                For IS1 As Short = 0 To SubHeadings.Length - 1
                    Dim SubHead As String = SubHeadings(IS1)
                    ' Each sub-heading is split on ^. One part prints as is. Two parts are spread
                    ' to the ends of the report width. Three or more parts are printed in sequence
                    ' with five spaces after each.
                    Dim SubHeads() As String = Split(SubHead, "^")
                    If SubHeads.Length = 1 Then
                        PrintLine(1, SubHeads(0))
                        LineNo += 1
                    ElseIf SubHeads.Length = 2 Then
                        Print(1, SubHeads(0))
                        ' The gap pushes the second part flush to the right edge. Width 36 with
                        ' "Branch: North" (13) and "Page 1" (6) gives 17 spaces. If the two parts
                        ' together exceed the width, a fixed gap of 5 is used instead.
                        Padding1 = Width - (Len(SubHeads(0)) + Len(SubHeads(1)))
                        If Padding1 < 0 Then Padding1 = 5
                        PrintLine(1, SPC(Padding1), SubHeads(1))
                        LineNo += 1
                    Else
                        For ISH1 As Short = 0 To SubHeads.Length - 1
                            Print(1, SubHeads(ISH1), SPC(5))
                        Next
                        PrintLine(1)
                        LineNo += 1
                    End If


                    ' The sub-heading padding is written after every sub-heading line, not once
                    ' after the block.
                    For I1 As Short = 1 To SubHeadRowPadding
                        PrintLine(1)
                        LineNo += 1
                    Next
                Next
            End If
            If Not StatusProgressBar Is Nothing Then _
               StatusProgressBar.Value = 1
            ' StrDup repeats LineCharSymbol across the whole report width, matching the column
            ' layout computed by GetWidth.
            PrintLine(1, StrDup(Width, LineCharSymbol))
            LineNo += 1
            Dim Headline As String = ""
            Dim HeadLineFlag As Boolean = False
            ' Column names may hold a second heading line after ^. The first part goes on this
            ' line and the second part is collected in Headline for the next line. Columns whose
            ' type matches none of the three groups print nothing here or in the data rows.
            For IC As Short = 0 To Table.Columns.Count - 1
                Dim Type As String = Table.Columns(IC).DataType.ToString()
                ' DataType.ToString() returns the full type name, such as System.Int32, which is
                ' what the System.-prefixed entries match.
                If Type = "Int16" Or Type = "Int32" Or Type = "Int64" Or Type = "Integer" Or Type = "Long" Or Type = "System.Int16" Or Type = "System.Int32" Or Type = "System.Int64" Or Type = "System.Integer" Or Type = "System.Long" Then
                    Dim Head() As String = Split(Table.Columns(IC).ColumnName, "^")
                    If Head.Length >= 2 Then
                        HeadLineFlag = True
                        ' Numeric headings are right-aligned within the column. A size of 8 with
                        ' heading "Amount" writes 2 spaces and then the heading.
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Print(1, Head(0))
                        ' The second heading part is right-aligned in the same column width, so
                        ' "Qty^Units" in a size-8 column puts "Units" under "Qty" at the right
                        ' edge.
                        Headline &= Space(ColSizes(IC) - Len(Head(1))) & Head(1) & Space(ColPadding)
                    Else
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Print(1, Head(0))
                        ' Single-part headings still add blanks of full column width to Headline,
                        ' so second parts of later columns stay under their own columns.
                        Headline &= Space(ColSizes(IC) + ColPadding)
                    End If
                    Print(1, SPC(ColPadding))


                ElseIf Type = "Double" Or Type = "Decimal" Or Type = "System.Double" Or Type = "System.Decimal" Then
                    Dim Head() As String = Split(Table.Columns(IC).ColumnName, "^")
                    If Head.Length >= 2 Then
                        HeadLineFlag = True
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Print(1, Head(0))
                        Headline &= Space(ColSizes(IC) - Len(Head(1))) & Head(1) & Space(ColPadding)
                    Else
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Print(1, Head(0))
                        Headline &= Space(ColSizes(IC) + ColPadding)
                    End If
                    Print(1, SPC(ColPadding))
                ElseIf Type = "String" Or Type = "Date" Or Type = "DateTime" Or Type = "System.String" Or Type = "System.DateTime" Then
                    Dim Head() As String = Split(Table.Columns(IC).ColumnName, "^")
                    If Head.Length >= 2 Then
                        HeadLineFlag = True
                        ' Text and date headings are left-aligned, with the remaining width filled
                        ' after the heading instead of before it.
                        Print(1, Head(0))
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Headline &= Head(1) & Space(ColSizes(IC) - Len(Head(1))) & Space(ColPadding)
                    Else
                        Print(1, Head(0))
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Headline &= Space(ColSizes(IC) + ColPadding)
                    End If
                    Print(1, SPC(ColPadding))
                End If
            Next
            PrintLine(1)
            LineNo += 1
            ' The second heading line is written only when at least one column name contained ^.
            If HeadLineFlag Then
                PrintLine(1, Headline)
                LineNo += 1
            End If
            PrintLine(1, StrDup(Width, LineCharSymbol))
            LineNo += 1
            Dim NoofDecimals As Short = 0
            ' Each row is built from left to right with Print calls and ended by PrintLine, so one
            ' table row becomes exactly one output line.
            For RecNo As Short = 0 To Table.Rows.Count - 1
                If Not StatusProgressBar Is Nothing Then _
                                StatusProgressBar.Value = RecNo + 1
                For ColNo As Short = 0 To Table.Columns.Count - 1
                    Dim Type As String = Table.Columns(ColNo).DataType.ToString()
                    '----------------Here The Columns are Numeric----------------------
                    If Type = "Int16" Or Type = "Int32" Or Type = "Int64" Or Type = "Integer" Or Type = "Long" Or Type = "System.Int16" Or Type = "System.Int32" Or Type = "System.Int64" Or Type = "System.Integer" Or Type = "System.Long" Then
                        ' ColNo is a Short, matching the Short keys stored by Col_Decimal, so the
                        ' lookup finds them.
                        If m_Col_Decimals.ContainsKey(ColNo) Then
                            'all number fields has decimals  
                            If IsDBNull(Table.Rows(RecNo).Item(ColNo)) ' the column has DBnull Value
                                Print(1, SPC(ColSizes(ColNo)))
                            Else
                                ' there is SomeValue in The column
                                NoofDecimals = m_Col_Decimals.Item(ColNo)
                                ' FormatNumber is called once to measure and once to print, with
                                ' grouping turned off. For example, 1234.5 with 2 decimals gives
                                ' "1234.50" (7 characters), and in a size-10 column that value is
                                ' written after 3 spaces.
                                Print(1, SPC(ColSizes(ColNo) - Len(FormatNumber(Table.Rows(RecNo).Item(ColNo), NoofDecimals, , , TriState.False))))
                                Print(1, FormatNumber(Table.Rows(RecNo).Item(ColNo), NoofDecimals, , , TriState.False))
                            End If
                        Else
                            If IsDBNull(Table.Rows(RecNo).Item(ColNo)) ' the column has DBnull Value
                                Print(1, SPC(ColSizes(ColNo)))
                            Else
                                ' Without a decimals setting the value is converted with CType to
                                ' String using the current culture, then right-aligned the same
                                ' way.
                                Print(1, SPC(ColSizes(ColNo) - Len(CType(Table.Rows(RecNo).Item(ColNo), String))))
                                Print(1, CType(Table.Rows(RecNo).Item(ColNo), String))
                            End If
                        End If
                        Print(1, SPC(ColPadding))
                        '-----Here The column is type Double or Decimal----------------
                    ElseIf Type = "Double" Or Type = "Decimal" Or Type = "System.Double" Or Type = "System.Decimal" Then
                        If m_Col_Decimals.ContainsKey(ColNo) Then
                            'all number fields has decimals  
                            If IsDBNull(Table.Rows(RecNo).Item(ColNo)) ' the column has DBnull Value
                                Print(1, SPC(ColSizes(ColNo)))
                            Else
                                ' there is SomeValue in The column
                                NoofDecimals = m_Col_Decimals.Item(ColNo)
                                ' Double and Decimal columns follow exactly the same path as the
                                ' integer columns above. Only the type names tested differ.
                                Print(1, SPC(ColSizes(ColNo) - Len(FormatNumber(Table.Rows(RecNo).Item(ColNo), NoofDecimals, , , TriState.False))))
                                Print(1, FormatNumber(Table.Rows(RecNo).Item(ColNo), NoofDecimals, , , TriState.False))
                            End If
                        Else
                            If IsDBNull(Table.Rows(RecNo).Item(ColNo)) ' the column has DBnull Value
                                Print(1, SPC(ColSizes(ColNo)))
                            Else

                                Print(1, SPC(ColSizes(ColNo) - Len(CType(Table.Rows(RecNo).Item(ColNo), String))))
                                Print(1, CType(Table.Rows(RecNo).Item(ColNo), String))
                            End If
                        End If
                        Print(1, SPC(ColPadding))
                        '-------Here The Columns Are Strings-----------
                    ElseIf Type = "String" Or Type = "Date" Or Type = "DateTime" Or Type = "System.String" Or Type = "System.DateTime" Then
                        ' A DBNull text or date value is written as blanks of the column width
                        ' plus padding, keeping later columns in place.
                        If IsDBNull(Table.Rows(RecNo).Item(ColNo)) Then
                            Print(1, "")
                            Print(1, SPC(ColSizes(ColNo)))
                            Print(1, SPC(ColPadding))
                        Else
                            '----------------Here also check for length ---------------------
                            If CType(Table.Rows(RecNo).Item(ColNo), String).Length > ColSizes(ColNo) Then
                                Print(1, CType(Table.Rows(RecNo).Item(ColNo), String).Substring(0, ColSizes(ColNo)))
                                Print(1, SPC(ColSizes(ColNo) - Len(CType(Table.Rows(RecNo).Item(ColNo), String).Substring(0, ColSizes(ColNo)))))
                                Print(1, SPC(ColPadding))
                            Else
                                ' Shorter text is left-aligned and then filled with spaces to the
                                ' column width. Dates are printed as their culture-dependent
                                ' string form.
                                Print(1, CType(Table.Rows(RecNo).Item(ColNo), String))
                                Print(1, SPC(ColSizes(ColNo) - Len(CType(Table.Rows(RecNo).Item(ColNo), String))))
                                Print(1, SPC(ColPadding))
                            End If
                        End If
                    End If
                Next
                PrintLine(1)
                LineNo += 1
                ' Once the page line count reaches the limit, a form feed is written on its own
                ' line and counting restarts at 0. With the default 60 and, say, 8 heading lines,
                ' page one holds 52 rows and later pages 60. Headings are not repeated on later
                ' pages.
                If LineNo >= RecordsPerPage Then
                    PrintLine(1, Chr(12))
                    LineNo = 0
                End If
            Next
            ' This closing rule and everything after it are not counted toward the page limit.
            PrintLine(1, StrDup(Width, LineCharSymbol))
            'When loops ended Indicate Full progress
            If Not StatusProgressBar Is Nothing Then _
                      StatusProgressBar.Value = StatusProgressBar.Maximum
            '------------------Printing Totals if Any-----------------------------
            If m_Col_Totals.Count > 0 Then
                'Printing Total
                For TC As Short = 0 To Table.Columns.Count - 1
                    ' TC is a Short, so it matches the Short keys that Col_Total stores.
                    If m_Col_Totals.ContainsKey(TC) Then
                        Select Case Table.Columns(TC).DataType.ToString()
                            Case "Int16", "Int32", "Int64", "Integer", "Long", "System.Int16", "System.Int32", "System.Int64", "System.Integer", "System.Long", "Double", "System.Double", "Decimal", "System.Decimal"
                                ' The column name is stripped of ^, spaces, parentheses and
                                ' hyphens so that it can stand as a plain name inside the Compute
                                ' expression. The column in the caller's table is renamed
                                ' permanently. If the stripped name already belongs to another
                                ' column, the rename throws and the report ends in the Catch
                                ' block.
                                Dim ColName As String = Table.Columns(TC).ColumnName
                                ColName = Replace(ColName, "^", "")
                                ColName = Replace(ColName, " ", "")
                                ColName = Replace(ColName, "(", "")
                                ColName = Replace(ColName, ")", "")
                                ColName = Replace(ColName, "-", "")
                                Table.Columns(TC).ColumnName = ColName
                                ' A Sum over no rows, or over a column whose values are all DBNull,
                                ' yields DBNull, which is printed as blanks with or without a
                                ' decimals setting.
                                Dim Value As Object = Table.Compute("Sum(" & ColName & ")", "")
                                ' A total is formatted only when the column has a decimals setting
                                ' and the sum is not DBNull. Otherwise it is written with its
                                ' plain string form.
                                If m_Col_Decimals.ContainsKey(TC) AndAlso Not IsDBNull(Value) Then
                                    NoofDecimals = m_Col_Decimals.Item(TC)
                                    Print(1, SPC(ColSizes(TC) - Len(FormatNumber(Value, NoofDecimals, , , TriState.False))))
                                    Print(1, FormatNumber(Value, NoofDecimals, , , TriState.False))
                                Else
                                    If IsDBNull(Value) Then
                                        ' Len("") is 0, so a DBNull total leaves the full column
                                        ' width blank.
                                        Print(1, SPC(ColSizes(TC) - Len("")))
                                        Print(1, "")
                                    Else
                                        ' A total without a decimals setting is right-aligned
                                        ' using its default string conversion. An integer column,
                                        ' for example, sums to "1500" in a size-8 column after 4
                                        ' spaces.
                                        Print(1, SPC(ColSizes(TC) - Len(CType(Value, String))))
                                        Print(1, CType(Value, String))
                                    End If
                                End If
                                Print(1, SPC(ColPadding))
                            Case Else
                                ' Non-numeric columns marked for a total still occupy their width,
                                ' so the totals of later columns line up under their data.
                                Print(1, SPC(ColSizes(TC) + ColPadding))
                        End Select
                    Else
                        Print(1, SPC(ColSizes(TC) + ColPadding))
                    End If
                Next
                ' The totals line is followed by one more rule, so a report with totals ends with
                ' a rule above and below the sums.
                PrintLine(1)
                PrintLine(1, StrDup(Width, LineCharSymbol))
            End If
            ' The footer is always written, as an empty line when FooterMatter is left at its
            ' default.
            PrintLine(1, FooterMatter)
            FileClose(1)
        Catch ex As Exception
            ' The file is closed on failure too, leaving whatever was written before the exception
            ' in Report.txt.
            FileClose(1)
            ' The exception message is shown on the status label, and the progress bar is reset to
            ' an empty 0-to-1 range.
            If Not StatusLabel Is Nothing Then
                StatusLabel.Text = ex.Message
                StatusProgressBar.Minimum = 0
                StatusProgressBar.Maximum = 1
                StatusProgressBar.Value = 0
            End If
        End Try
        ' This runs after both success and failure, so Col_Decimal and Col_Total settings must be
        ' made again before every report.
        m_Col_Totals.Clear() : m_Col_Decimals.Clear()
    End Sub
    ''' <summary>
    ''' Sums column size plus padding over every entry of ColSizes, whether or not the table has
    ''' that many columns. The result is a Short, so the total width has to stay within the Short
    ''' range.
    ''' </summary>
    Private Shared Function GetWidth(ByVal ColSize() As Integer, ByVal ColPadding As Short) As Short
        Dim Width As Short = 0
        For I As Short = 0 To ColSize.Length - 1
            Width += (ColSize(I) + ColPadding)
        Next
        Return Width
    End Function
    ''' <summary>
    ''' Writes Report.txt step for step like FilePrint. The only difference is that text and date
    ''' values are written in full rather than cut to the column width. It shares the same file
    ''' number, shared settings and clearing of those settings at the end.
    ''' </summary>
    Public Shared Sub FilePrint_Receipt(ByVal Table As DataTable, ByVal HeaderText1 As String, _
                                   ByVal ColSizes() As Integer, _
           Optional ByVal HeadersAlign As Align = 1, Optional ByVal HeaderText2 As String = Nothing, _
           Optional ByVal SubHeadings() As String = Nothing, Optional ByVal NoofRecordsPerPage As Short = 60, _
           Optional ByVal ColPadding As Short = 2, Optional ByVal HeaderRowPadding As Short = 2, _
           Optional ByVal SubHeadRowPadding As Short = 1, Optional ByVal DataRowPadding As Short = 1, _
           Optional ByVal LineCharSymbol As Char = "-", Optional ByVal HeaderFontIncrease As Boolean = False, _
           Optional ByVal FooterMatter As String = "")


        Try
            If StatusProgressBar IsNot Nothing Then _
                           StatusProgressBar.Maximum = Table.Rows.Count + 2
            ' Opening for Output replaces any Report.txt left by an earlier FilePrint or
            ' FilePrint_Receipt call.
            FileOpen(1, "Report.txt", OpenMode.Output)


            Dim HDR1 As String = HeaderText1
            Dim RecordsPerPage As Short = NoofRecordsPerPage
            Dim Padding As Short = ColPadding
            Dim LineNo As Short = 0

            Dim Width As Short = GetWidth(ColSizes, ColPadding)
            Dim Pos As Short

            If HeadersAlign = Align.Left Then
                PrintLine(1, HDR1)
                LineNo += 1
            Else
                ' Centring uses the same rounding as FilePrint. Width 40 and a 9-character title
                ' give 20 - 4.5 = 15.5, stored as 16 spaces.
                Pos = Width / 2
                Pos -= (HDR1.Length / 2)
                PrintLine(1, SPC(Pos), HDR1)
                LineNo += 1
            End If
            If HeaderText2 IsNot Nothing Then
                If HeadersAlign = Align.Left Then
                    PrintLine(1, HeaderText2)
                    LineNo += 1
                Else
                    Pos = Width / 2
                    Pos -= (HeaderText2.Length / 2)
                    PrintLine(1, SPC(Pos), HeaderText2)
                    LineNo += 1
                End If
            End If
            For I1 As Short = 1 To HeaderRowPadding
                PrintLine(1)
                LineNo += 1
            Next
            If SubHeadings IsNot Nothing Then
                Dim Padding1 As Short
                For IS1 As Short = 0 To SubHeadings.Length - 1
                    Dim SubHead As String = SubHeadings(IS1)
                    Dim SubHeads() As String = Split(SubHead, "^")
                    If SubHeads.Length = 1 Then
                        PrintLine(1, SubHeads(0))
                        LineNo += 1
                    ElseIf SubHeads.Length = 2 Then
                        Print(1, SubHeads(0))
                        ' Gives the same two-part spread as FilePrint, falling back to a gap of 5
                        ' when the parts together exceed the report width.
                        Padding1 = Width - (Len(SubHeads(0)) + Len(SubHeads(1)))
                        If Padding1 < 0 Then Padding1 = 5
                        PrintLine(1, SPC(Padding1), SubHeads(1))
                        LineNo += 1
                    Else
                        For ISH1 As Short = 0 To SubHeads.Length - 1
                            Print(1, SubHeads(ISH1), SPC(5))
                        Next
                        PrintLine(1)
                        LineNo += 1
                    End If


                    For I1 As Short = 1 To SubHeadRowPadding
                        PrintLine(1)
                        LineNo += 1
                    Next
                Next
            End If
            If Not StatusProgressBar Is Nothing Then _
               StatusProgressBar.Value = 1
            PrintLine(1, StrDup(Width, LineCharSymbol))
            LineNo += 1
            Dim Headline As String = ""
            Dim HeadLineFlag As Boolean = False
            ' Builds the one- or two-line column headings exactly as FilePrint does, using ^ in a
            ' column name to split it into two heading lines.
            For IC As Short = 0 To Table.Columns.Count - 1
                Dim Type As String = Table.Columns(IC).DataType.ToString()
                If Type = "Int16" Or Type = "Int32" Or Type = "Int64" Or Type = "Integer" Or Type = "Long" Or Type = "System.Int16" Or Type = "System.Int32" Or Type = "System.Int64" Or Type = "System.Integer" Or Type = "System.Long" Then
                    Dim Head() As String = Split(Table.Columns(IC).ColumnName, "^")
                    If Head.Length >= 2 Then
                        HeadLineFlag = True
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Print(1, Head(0))
                        Headline &= Space(ColSizes(IC) - Len(Head(1))) & Head(1) & Space(ColPadding)
                    Else
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Print(1, Head(0))
                        Headline &= Space(ColSizes(IC) + ColPadding)
                    End If
                    Print(1, SPC(ColPadding))


                ElseIf Type = "Double" Or Type = "Decimal" Or Type = "System.Double" Or Type = "System.Decimal" Then
                    Dim Head() As String = Split(Table.Columns(IC).ColumnName, "^")
                    If Head.Length >= 2 Then
                        HeadLineFlag = True
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Print(1, Head(0))
                        Headline &= Space(ColSizes(IC) - Len(Head(1))) & Head(1) & Space(ColPadding)
                    Else
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Print(1, Head(0))
                        Headline &= Space(ColSizes(IC) + ColPadding)
                    End If
                    Print(1, SPC(ColPadding))
                ElseIf Type = "String" Or Type = "Date" Or Type = "DateTime" Or Type = "System.String" Or Type = "System.DateTime" Then
                    Dim Head() As String = Split(Table.Columns(IC).ColumnName, "^")
                    If Head.Length >= 2 Then
                        HeadLineFlag = True
                        Print(1, Head(0))
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Headline &= Head(1) & Space(ColSizes(IC) - Len(Head(1))) & Space(ColPadding)
                    Else
                        Print(1, Head(0))
                        Print(1, SPC(ColSizes(IC) - Len(Head(0))))
                        Headline &= Space(ColSizes(IC) + ColPadding)
                    End If
                    Print(1, SPC(ColPadding))
                End If
            Next
            PrintLine(1)
            LineNo += 1
            If HeadLineFlag Then
                PrintLine(1, Headline)
                LineNo += 1
            End If
            PrintLine(1, StrDup(Width, LineCharSymbol))
            LineNo += 1
            Dim NoofDecimals As Short = 0
            ' Numeric and DBNull handling in this loop matches FilePrint, including the Short key
            ' lookups in m_Col_Decimals.
            For RecNo As Short = 0 To Table.Rows.Count - 1
                If Not StatusProgressBar Is Nothing Then _
                                StatusProgressBar.Value = RecNo + 1
                For ColNo As Short = 0 To Table.Columns.Count - 1
                    Dim Type As String = Table.Columns(ColNo).DataType.ToString()
                    '----------------Here The Columns are Numeric----------------------
                    If Type = "Int16" Or Type = "Int32" Or Type = "Int64" Or Type = "Integer" Or Type = "Long" Or Type = "System.Int16" Or Type = "System.Int32" Or Type = "System.Int64" Or Type = "System.Integer" Or Type = "System.Long" Then
                        If m_Col_Decimals.ContainsKey(ColNo) Then
                            'all number fields has decimals  
                            If IsDBNull(Table.Rows(RecNo).Item(ColNo)) ' the column has DBnull Value
                                Print(1, SPC(ColSizes(ColNo)))
                            Else
                                ' there is SomeValue in The column
                                NoofDecimals = m_Col_Decimals.Item(ColNo)
                                Print(1, SPC(ColSizes(ColNo) - Len(FormatNumber(Table.Rows(RecNo).Item(ColNo), NoofDecimals, , , TriState.False))))
                                Print(1, FormatNumber(Table.Rows(RecNo).Item(ColNo), NoofDecimals, , , TriState.False))
                            End If
                        Else
                            If IsDBNull(Table.Rows(RecNo).Item(ColNo)) ' the column has DBnull Value
                                Print(1, SPC(ColSizes(ColNo)))
                            Else
                                Print(1, SPC(ColSizes(ColNo) - Len(CType(Table.Rows(RecNo).Item(ColNo), String))))
                                Print(1, CType(Table.Rows(RecNo).Item(ColNo), String))
                            End If
                        End If
                        Print(1, SPC(ColPadding))
                        '-----Here The column is type Double or Decimal----------------
                    ElseIf Type = "Double" Or Type = "Decimal" Or Type = "System.Double" Or Type = "System.Decimal" Then
                        If m_Col_Decimals.ContainsKey(ColNo) Then
                            'all number fields has decimals  
                            If IsDBNull(Table.Rows(RecNo).Item(ColNo)) ' the column has DBnull Value
                                Print(1, SPC(ColSizes(ColNo)))
                            Else
                                ' there is SomeValue in The column
                                NoofDecimals = m_Col_Decimals.Item(ColNo)
                                Print(1, SPC(ColSizes(ColNo) - Len(FormatNumber(Table.Rows(RecNo).Item(ColNo), NoofDecimals, , , TriState.False))))
                                Print(1, FormatNumber(Table.Rows(RecNo).Item(ColNo), NoofDecimals, , , TriState.False))
                            End If
                        Else
                            If IsDBNull(Table.Rows(RecNo).Item(ColNo)) ' the column has DBnull Value
                                Print(1, SPC(ColSizes(ColNo)))
                            Else

                                Print(1, SPC(ColSizes(ColNo) - Len(CType(Table.Rows(RecNo).Item(ColNo), String))))
                                Print(1, CType(Table.Rows(RecNo).Item(ColNo), String))
                            End If
                        End If
                        Print(1, SPC(ColPadding))
                        '-------Here The Columns Are Strings-----------
                    ElseIf Type = "String" Or Type = "Date" Or Type = "DateTime" Or Type = "System.String" Or Type = "System.DateTime" Then
                        If IsDBNull(Table.Rows(RecNo).Item(ColNo)) Then
                            Print(1, "")
                            Print(1, SPC(ColSizes(ColNo)))
                            Print(1, SPC(ColPadding))
                        Else
                            ' The whole value is written here, even when it is longer than
                            ' ColSizes for this column.
                            Print(1, CType(Table.Rows(RecNo).Item(ColNo), String))
                            Print(1, SPC(ColSizes(ColNo) - Len(CType(Table.Rows(RecNo).Item(ColNo), String))))

                            Print(1, SPC(ColPadding))

                        End If
                    End If
                Next
                PrintLine(1)
                LineNo += 1
                ' Paging uses the same running LineNo as FilePrint, so the first page holds fewer
                ' rows than later ones.
                If LineNo >= RecordsPerPage Then
                    PrintLine(1, Chr(12))
                    LineNo = 0
                End If
            Next
            PrintLine(1, StrDup(Width, LineCharSymbol))
            'When loops ended Indicate Full progress
            If Not StatusProgressBar Is Nothing Then _
                      StatusProgressBar.Value = StatusProgressBar.Maximum
            '------------------Printing Totals if Any-----------------------------
            If m_Col_Totals.Count > 0 Then
                'Printing Total
                For TC As Short = 0 To Table.Columns.Count - 1
                    If m_Col_Totals.ContainsKey(TC) Then
                        Select Case Table.Columns(TC).DataType.ToString()
                            Case "Int16", "Int32", "Int64", "Integer", "Long", "System.Int16", "System.Int32", "System.Int64", "System.Integer", "System.Long", "Double", "System.Double", "Decimal", "System.Decimal"
                                Dim ColName As String = Table.Columns(TC).ColumnName
                                ColName = Replace(ColName, "^", "")
                                ColName = Replace(ColName, " ", "")
                                ColName = Replace(ColName, "(", "")
                                ColName = Replace(ColName, ")", "")
                                ColName = Replace(ColName, "-", "")
                                ' As in FilePrint, a totalled numeric column keeps its stripped
                                ' name in the caller's table after the report.
                                Table.Columns(TC).ColumnName = ColName
                                ' Sum over no rows, or over only DBNull values, returns DBNull,
                                ' which the branch below prints as blanks.
                                Dim Value As Object = Table.Compute("Sum(" & ColName & ")", "")
                                If m_Col_Decimals.ContainsKey(TC) AndAlso Not IsDBNull(Value) Then
                                    NoofDecimals = m_Col_Decimals.Item(TC)
                                    Print(1, SPC(ColSizes(TC) - Len(FormatNumber(Value, NoofDecimals, , , TriState.False))))
                                    Print(1, FormatNumber(Value, NoofDecimals, , , TriState.False))
                                Else
                                    If IsDBNull(Value) Then
                                        Print(1, SPC(ColSizes(TC) - Len("")))
                                        Print(1, "")
                                    Else
                                        Print(1, SPC(ColSizes(TC) - Len(CType(Value, String))))
                                        Print(1, CType(Value, String))
                                    End If
                                End If
                                Print(1, SPC(ColPadding))
                            Case Else
                                Print(1, SPC(ColSizes(TC) + ColPadding))
                        End Select
                    Else
                        Print(1, SPC(ColSizes(TC) + ColPadding))
                    End If
                Next
                PrintLine(1)
                PrintLine(1, StrDup(Width, LineCharSymbol))
            End If
            ' The footer line follows the totals block, or the closing rule when no totals were
            ' requested.
            PrintLine(1, FooterMatter)
            FileClose(1)
        Catch ex As Exception
            ' The same failure handling as FilePrint applies: the file is closed and the message
            ' shown, with the bar reset to an empty range.
            FileClose(1)
            If Not StatusLabel Is Nothing Then
                StatusLabel.Text = ex.Message
                StatusProgressBar.Minimum = 0
                StatusProgressBar.Maximum = 1
                StatusProgressBar.Value = 0
            End If
        End Try
        ' The column settings are cleared outside the Try, so they are gone after this call
        ' whether or not it succeeded.
        m_Col_Totals.Clear() : m_Col_Decimals.Clear()
    End Sub

End Class
