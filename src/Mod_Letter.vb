Imports Microsoft.VisualBasic
Imports Gios.Word
Imports System.Drawing
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Module Mod_Letter

    ''' <summary>
    ''' Resolves only types that are Image or derive from it. Any other type named in the stream
    ''' throws SerializationException, so a logo or photo blob holding anything else fails to load
    ''' instead of being built.
    ''' </summary>
    Friend Class ImageOnlyBinder
        Inherits SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' The name is built as "typeName, assemblyName" so Type.GetType can search the named
            ' assembly rather than only the calling one.
            Dim t As Type = Type.GetType(typeName & ", " & assemblyName)
            ' An unresolvable name gives Nothing and is refused here instead of being returned,
            ' because a Nothing result would let the formatter resolve the type by its own rules.
            If t Is Nothing OrElse Not GetType(Image).IsAssignableFrom(t) Then
                Throw New SerializationException("Type not allowed: " & typeName)
            End If
            Return t
        End Function
    End Class

    ''' <summary>
    ''' Kills every WINWORD process whose window title is exactly Title followed by " - Microsoft
    ''' Word", so a document with the name about to be saved is not held open when the report
    ''' overwrites it.
    ''' </summary>
    Private Sub KillWord(ByVal Title As String)
        Dim pp As Process
        Dim Processes() As Process = Process.GetProcessesByName("WINWORD")
        For Each pp In Processes
            If pp.MainWindowTitle = Title & " - Microsoft Word" Then
                pp.Kill()
                ' Pauses two seconds after each kill to give the process time to exit before the
                ' caller saves over its file; with no matching window there is no wait at all.
                System.Threading.Thread.Sleep(2000)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes No tab stops; a value of zero or less writes nothing because the For loop body never
    ''' runs.
    ''' </summary>
    Private Sub WriteWordTabSpace(ByVal rd As WordDocument, ByVal No As Int16)
        For i As Int16 = 1 To No
            rd.WriteTabSpace()
        Next
    End Sub

    ''' <summary>
    ''' Writes No empty lines, with the same zero-or-less behaviour as WriteWordTabSpace.
    ''' </summary>
    Private Sub WriteWordLine(ByVal rd As WordDocument, ByVal No As Int16)
        For i As Int16 = 1 To No
            rd.WriteLine()
        Next
    End Sub

    ''' <summary>
    ''' Builds the study certificate from a StudyInfo. It closes and overwrites Bonafide.doc, the
    ''' same window title and file that BonafideCertificate_Report uses, so the last of the two to
    ''' run decides the file's content.
    ''' </summary>
    Public Sub TC_Report1(ByVal TCClass1 As StudyInfo)
        KillWord("Bonafide")
        Dim Doc As New WordDocument(WordDocumentFormat.Letter_8_5x11)
        Dim SubTitleLargeFont As New Font("Times New Roman", 24, FontStyle.Bold)
        Dim SubTitleFont As New Font("Times New Roman", 14, FontStyle.Bold)
        Dim MainTitleLargeFont As New Font("Times New Roman", 18, FontStyle.Bold)
        Dim TextFont As New Font("Times New Roman", 14, FontStyle.Regular)
        Doc.SetTextAlign(WordTextAlign.Center)
        ' Both the Nothing check and the length check must pass; an empty or missing logo just
        ' leaves the header without an image.
        If SchoolInfo.Logo Is Nothing = False Then
            Dim img() As Byte = SchoolInfo.Logo
            If Not img Is Nothing Then
                If img.Length > 0 Then
                    Dim ms As New MemoryStream(img, True)
                    Dim binaryFormatter As New BinaryFormatter()
                    ' The binder limits deserialization to Image types; any other type in the blob
                    ' throws out of this method before the document is saved.
                    binaryFormatter.Binder = New ImageOnlyBinder()
                    Dim image As Image = CType(binaryFormatter.Deserialize(ms), Image)
                    ' Scales the logo to 100 pixels wide and keeps the aspect ratio: a 400x300
                    ' image gives multi = 4 and height = 300 / 4 = 75, so a 100x75 bitmap.
                    Dim multi As Double = image.Width / 100
                    Dim height As Double = image.Height / multi
                    Dim newBitmap As New System.Drawing.Bitmap(100, CInt(height))
                    Dim g As Graphics = Graphics.FromImage(newBitmap)
                    g.DrawImage(image, New Rectangle(0, 0, 100, height), New Rectangle(0, 0, image.Width, image.Height), GraphicsUnit.Pixel)
                    ' The scaled logo always goes to logo.jpg in the startup folder, replacing any
                    ' earlier one; BonafideCertificate_Report later reads this same file.
                    newBitmap.Save(Application.StartupPath & "\logo.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    Doc.PutImage(Application.StartupPath & "\logo.jpg", 90)
                    ' The graphics objects are disposed only after PutImage, which takes the image
                    ' from the saved file path rather than from the bitmap.
                    g.Dispose()
                    newBitmap.Dispose()
                    image.Dispose()
                    ms.Dispose()
                End If
            End If
        End If
        Doc.WriteLine()
        Doc.WriteLine()
        Dim SchoolName As String = SchoolInfo.SchoolName
        Dim city As String = SchoolInfo.City
        Doc.SetTextAlign(WordTextAlign.Center)
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(SchoolName)
        Doc.SetFont(SubTitleFont)
        Doc.WriteLine(city)
        WriteWordLine(Doc, 2)
        Doc.SetFont(TextFont)
        Doc.SetTextAlign(WordTextAlign.Left)
        Doc.Write("Admission No:")
        Doc.SetFont(SubTitleFont)
        ' Labels use the regular TextFont and values the bold SubTitleFont; every value is
        ' followed by a SetFont back to TextFont so the next label is not bold.
        Doc.Write(TCClass1.RegisterNo)

        Doc.SetFont(TextFont)
        ' Eight tabs are written before the line break, leaving the rest of the admission line
        ' blank.
        WriteWordTabSpace(Doc, 8)
        Doc.WriteLine()

        Doc.SetFont(MainTitleLargeFont)
        Doc.SetTextAlign(WordTextAlign.Center)
        Doc.WriteLine("STUDY CERTIFICATE")
        WriteWordLine(Doc, 2)
        Doc.SetTextAlign(WordTextAlign.Left)
        Doc.SetFont(TextFont)
        Doc.WriteTabSpace()
        ' The certificate sentence is one paragraph built from alternating Write calls, with no
        ' line break until WriteWordLine below.
        Doc.Write("This is certify that Mast/Miss ")
        Doc.SetFont(SubTitleFont)
        Doc.Write(TCClass1.Name)

        Doc.SetFont(TextFont)
        Doc.Write(" S/o Sri ")
        Doc.SetFont(SubTitleFont)
        Doc.Write(TCClass1.FatherName)
        Doc.SetFont(TextFont)
        Doc.Write(" was a student of this School and studied classes from  ")
        Doc.SetFont(SubTitleFont)
        Doc.Write(TCClass1.joinedcls)
        Doc.SetFont(TextFont)
        Doc.Write(" to ")
        Doc.SetFont(SubTitleFont)
        Doc.Write(TCClass1.lastcls)
        Doc.SetFont(TextFont)
        Doc.Write(" during the year from ")
        Doc.SetFont(SubTitleFont)
        Doc.Write(TCClass1.jaca)
        Doc.SetFont(TextFont)
        Doc.Write(" to ")
        Doc.SetFont(SubTitleFont)
        Doc.Write(TCClass1.lastaca)


        WriteWordLine(Doc, 2)
        Doc.SetFont(TextFont)
        Doc.Write(" His/Her date of birth as per our Office records is ")
        Doc.SetFont(SubTitleFont)
        Doc.Write(TCClass1.DOB)
        ' Writing empty strings with WriteLine ends the date-of-birth line and adds one blank line
        ' before the DATE block.
        Doc.WriteLine("")
        Doc.WriteLine("")
        Doc.SetTextAlign(WordTextAlign.Left)
        Doc.SetFont(TextFont)
        Doc.WriteLine("DATE")
        Doc.SetFont(SubTitleFont)
        ' The issue date and PRINCIPAL share one line, with eight tabs between them in the larger
        ' bold font.
        Doc.Write(TCClass1.issdt)
        Doc.SetTextAlign(WordTextAlign.Left)
        Doc.SetFont(MainTitleLargeFont)
        WriteWordTabSpace(Doc, 8)
        Doc.Write("PRINCIPAL")

        Doc.SetPageNumbering(1)
        Try
            ' Save or launch failures, such as the file still being locked by Word, are caught and
            ' reported to the user; the document is then neither saved nor opened.
            Doc.SaveToFile(Application.StartupPath & "\Bonafide.doc")
            Process.Start(Application.StartupPath & "\Bonafide.doc")
        Catch ex As Exception
            MessageBox.Show("Bonafide Certificate Word Document should be closed", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the transfer certificate from a TCInfo. It writes TC.doc and uses the same logo
    ''' handling as TC_Report1, so a change to one logo block should be made in both.
    ''' </summary>
    Public Sub TC_Report(ByVal TCClass As TCInfo)
        KillWord("TC")
        Dim Doc As New WordDocument(WordDocumentFormat.Letter_8_5x11)
        Dim SubTitleLargeFont As New Font("Times New Roman", 14, FontStyle.Bold)
        Dim SubTitleFont As New Font("Times New Roman", 12, FontStyle.Bold)
        Dim TextFont As New Font("Times New Roman", 14, FontStyle.Regular)
        Doc.SetTextAlign(WordTextAlign.Center)
        If SchoolInfo.Logo Is Nothing = False Then
            Dim img() As Byte = SchoolInfo.Logo
            If Not img Is Nothing Then
                If img.Length > 0 Then
                    Dim ms As New MemoryStream(img, True)
                    Dim binaryFormatter As New BinaryFormatter()
                    binaryFormatter.Binder = New ImageOnlyBinder()
                    Dim image As Image = CType(binaryFormatter.Deserialize(ms), Image)
                    Dim multi As Double = image.Width / 100
                    Dim height As Double = image.Height / multi
                    Dim newBitmap As New System.Drawing.Bitmap(100, CInt(height))
                    Dim g As Graphics = Graphics.FromImage(newBitmap)
                    g.DrawImage(image, New Rectangle(0, 0, 100, height), New Rectangle(0, 0, image.Width, image.Height), GraphicsUnit.Pixel)
                    newBitmap.Save(Application.StartupPath & "\logo.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    Doc.PutImage(Application.StartupPath & "\logo.jpg", 90)
                    g.Dispose()
                    newBitmap.Dispose()
                    image.Dispose()
                    ms.Dispose()
                End If
            End If
        End If
        Doc.WriteLine()
        Dim SchoolName As String = SchoolInfo.SchoolName
        Dim city As String = SchoolInfo.City
        Doc.SetTextAlign(WordTextAlign.Center)
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(SchoolName)
        Doc.SetFont(SubTitleFont)
        Doc.WriteLine(city)
        WriteWordLine(Doc, 2)
        Doc.WriteLine()
        Doc.SetTextAlign(WordTextAlign.Left)
        ' The TC number and register number share one line, with seven tabs between them;
        ' WriteLine after the register number ends that line.
        Doc.Write("T.C.NO. ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.Write(TCClass.TCNo)
        Doc.SetFont(TextFont)
        WriteWordTabSpace(Doc, 7)
        Doc.Write("REGISTER NO.: ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.RegisterNo)
        Doc.SetFont(TextFont)
        Doc.WriteLine()

        ' Each numbered item writes the number, a tab, the label, a run of tabs, then ": " and the
        ' value in bold. The tab count changes with the label length, so changing a label's text
        ' means changing its tab count too.
        Doc.SetFont(TextFont)
        Doc.Write("1.")
        Doc.WriteTabSpace()
        Doc.Write("Name")
        WriteWordTabSpace(Doc, 7)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.Name)

        Doc.SetFont(TextFont)
        Doc.Write("2.")
        Doc.WriteTabSpace()
        Doc.Write("Father's Name ")
        WriteWordTabSpace(Doc, 5)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.FatherName)

        Doc.SetFont(TextFont)
        Doc.Write("4.")
        Doc.WriteTabSpace()
        Doc.Write("Nationality ")
        WriteWordTabSpace(Doc, 6)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.Nationality)

        Doc.SetFont(TextFont)
        Doc.Write("5.")
        Doc.WriteTabSpace()
        ' Here the spacing before the colon comes from trailing spaces inside the label as well as
        ' the four tabs, so both must change together.
        Doc.Write("Date of Birth                   ")
        WriteWordTabSpace(Doc, 4)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.DOB)

        Doc.SetFont(TextFont)
        Doc.Write("6.")
        Doc.WriteTabSpace()
        Doc.Write("Present Class                            ")
        ' Three tabs are written in total here, one directly and two through WriteWordTabSpace.
        Doc.WriteTabSpace() : WriteWordTabSpace(Doc, 2)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.LClass)

        Doc.SetFont(TextFont)
        Doc.Write("7.")
        Doc.WriteTabSpace()
        Doc.Write("Date of Admission")
        WriteWordTabSpace(Doc, 5)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.DOA)

        Doc.SetFont(TextFont)
        Doc.Write("8.")
        Doc.WriteTabSpace()
        Doc.Write("Class in which the pupil was")
        WriteWordTabSpace(Doc, 3)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.JClass)
        Doc.SetFont(TextFont)
        ' A label too long for one line continues on the next line, indented one tab, after its
        ' value has already ended the first line.
        Doc.WriteTabSpace()
        Doc.WriteLine("first admitted.")

        Doc.Write("9.")
        Doc.WriteTabSpace()
        Doc.Write("Whether qualified for")
        WriteWordTabSpace(Doc, 4)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.PromotionQualified)
        Doc.SetFont(TextFont)
        Doc.WriteTabSpace()
        Doc.WriteLine("promotion or not")

        Doc.Write("10.")
        Doc.WriteTabSpace()
        Doc.Write("Whether the pupil has paid")
        WriteWordTabSpace(Doc, 3)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.PaidFee)
        Doc.SetFont(TextFont)
        Doc.WriteTabSpace()
        Doc.WriteLine("all fee & dues fee.")

        ' An extra blank line separates item 10 from item 11.
        Doc.WriteLine()
        Doc.Write("11.")
        Doc.WriteTabSpace()
        Doc.Write("Date of Leaving")
        WriteWordTabSpace(Doc, 5)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.DOL)

        Doc.SetFont(TextFont)
        Doc.Write("12.")
        Doc.WriteTabSpace()
        Doc.Write("Conduct")
        WriteWordTabSpace(Doc, 6)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.Conduct)

        Doc.SetFont(TextFont)
        Doc.Write("13.")
        Doc.WriteTabSpace()
        Doc.Write("Date of application for")
        WriteWordTabSpace(Doc, 4)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.DOATC)

        Doc.SetFont(TextFont)
        Doc.WriteTabSpace()
        Doc.WriteLine("transfer Certificate")
        Doc.WriteLine()

        Doc.Write("14.")
        Doc.WriteTabSpace()
        Doc.Write("Mother Tongue")
        WriteWordTabSpace(Doc, 5)
        Doc.Write(": ")
        ' No SetFont comes before this value, so the mother tongue is written in the regular
        ' TextFont.
        Doc.WriteLine(TCClass.MotherTongue)

        Doc.Write("15.")
        Doc.WriteTabSpace()
        Doc.Write("Medium  ")
        WriteWordTabSpace(Doc, 6)
        ' The bold font is set before the colon, so both ": " and the medium value are bold.
        Doc.SetFont(SubTitleLargeFont)
        Doc.Write(": ")
        Doc.WriteLine(TCClass.Medium)

        Doc.SetFont(TextFont)
        Doc.Write("16.")
        Doc.WriteTabSpace()
        Doc.Write("Marks of Identification")
        WriteWordTabSpace(Doc, 4)
        Doc.Write(": ")
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(TCClass.Identification1)

        ' The footer labels are spaced with literal spaces inside one string rather than with
        ' tabs.
        Doc.SetFont(TextFont)
        Doc.SetFont(TextFont)
        WriteWordLine(Doc, 4)
        Doc.WriteLine("DATE                          School Seal                          Principal")

        Doc.SetPageNumbering(1)
        Try
            Doc.SaveToFile(Application.StartupPath & "\TC.doc")

            Process.Start(Application.StartupPath & "\TC.doc")
        Catch ex As Exception
            MessageBox.Show("TC Word Document should be closed", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Takes each field as a separate argument instead of an info object. The logo comes only from
    ''' a logo.jpg already on disk, and the output file is Bonafide.doc.
    ''' </summary>
    Public Sub BonafideCertificate_Report(ByVal RefNo As String, ByVal IssueDate As Date, ByVal Name As String, ByVal FatherName As String, ByVal StudentClass As String, ByVal DOB As Date)
        KillWord("Bonafide")

        Dim Doc As New WordDocument(WordDocumentFormat.Letter_8_5x11)
        Dim SubTitleLargeFont As New Font("Times New Roman", 24, FontStyle.Bold)
        Dim SubTitleFont As New Font("Times New Roman", 14, FontStyle.Bold)
        Dim MainTitleLargeFont As New Font("Times New Roman", 18, FontStyle.Bold)
        Dim TextFont As New Font("Times New Roman", 14, FontStyle.Regular)

        Doc.SetTextAlign(WordTextAlign.Center)
        ' Without an existing logo.jpg the header simply has no image; this method never creates
        ' that file.
        If File.Exists(Application.StartupPath & "\logo.jpg") Then
            Doc.PutImage(Application.StartupPath & "\logo.jpg", 90)
        End If
        Doc.WriteLine()

        Doc.SetTextAlign(WordTextAlign.Center)
        Doc.SetFont(SubTitleLargeFont)
        Doc.WriteLine(SchoolInfo.SchoolName)
        Doc.SetFont(SubTitleFont)
        ' The address line always joins Address1, Address2 and City with ", ", so an empty part
        ' still leaves its separator in the text.
        Doc.WriteLine(SchoolInfo.Address1 & ", " & SchoolInfo.Address2 & ", " & SchoolInfo.City)
        WriteWordLine(Doc, 2)

        Doc.SetFont(TextFont)
        Doc.SetTextAlign(WordTextAlign.Left)
        Doc.Write("Ref:")
        Doc.SetFont(SubTitleFont)
        Doc.Write(RefNo)

        Doc.SetFont(TextFont)
        WriteWordTabSpace(Doc, 8)
        Doc.Write("Date:")
        Doc.SetFont(SubTitleFont)
        ' The issue date is written with a WriteLine overload that takes a Date, so its text form
        ' comes from that call, not from a format string here.
        Doc.WriteLine(IssueDate)

        Doc.SetFont(TextFont)
        Doc.WriteLine()

        Doc.SetFont(MainTitleLargeFont)
        Doc.SetTextAlign(WordTextAlign.Center)
        Doc.WriteLine("BONAFIDE CERTIFICATE")
        WriteWordLine(Doc, 2)
        Doc.SetTextAlign(WordTextAlign.Left)
        Doc.SetFont(TextFont)
        Doc.WriteTabSpace()
        Doc.Write("This is certify that ")
        Doc.SetFont(SubTitleFont)
        Doc.Write(Name)
        Doc.SetFont(TextFont)
        Doc.Write(" S/o, D/o Sri ")
        Doc.SetFont(SubTitleFont)
        Doc.Write(FatherName)
        Doc.SetFont(TextFont)
        Doc.Write(" was a bonafide student of this School.  He/She was in Class ")
        Doc.SetFont(SubTitleFont)
        Doc.Write(StudentClass)
        Doc.SetFont(TextFont)
        Doc.Write(" His/Her Date of Birth is ")
        Doc.SetFont(SubTitleFont)
        ' The date of birth goes to Write as a Date, not a formatted string, like IssueDate above.
        Doc.Write(DOB)
        Doc.SetFont(TextFont)
        Doc.WriteLine(" as per school records.")

        WriteWordLine(Doc, 5)
        Doc.SetTextAlign(WordTextAlign.Left)
        Doc.SetFont(MainTitleLargeFont)

        WriteWordTabSpace(Doc, 8)
        Doc.WriteLine("PRINCIPAL")
        Doc.SetPageNumbering(1)
        Try
            Doc.SaveToFile(Application.StartupPath & "\Bonafide.doc")
            Process.Start(Application.StartupPath & "\Bonafide.doc")
        Catch ex As Exception
            MessageBox.Show("Bonafide Certificate Word Document should be closed", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the landscape class strength table. Strength must hold a SlNo column, which is
    ''' left out of a copy; the caller's table stays as it is. The remaining columns must be, in
    ''' order: class, section, one *_Boys column per category, boys total, the same *_Girls
    ''' columns, girls total, grand total (by gender: class, section, Boys, Girls, Total).
    ''' </summary>
    Public Sub Strength_Report(ByVal Strength As DataTable)
        ' Header cells, merges and data placement all depend on the column order described above;
        ' a table in another order puts values under the wrong headings.
        KillWord("Strength")
        ' The table's own *_Boys columns give the header order for both the boys and girls groups.
        Dim Categories As New List(Of String)
        ' Collects each *_Boys column name except Total_Boys and strips the five-character "_Boys"
        ' suffix, so "OBC_Boys" gives "OBC". The list is read before SlNo is removed, which does
        ' not affect it.
        For Each dc As DataColumn In Strength.Columns
            If dc.ColumnName.EndsWith("_Boys") And dc.ColumnName <> "Total_Boys" Then Categories.Add(dc.ColumnName.Substring(0, dc.ColumnName.Length - 5))
        Next
        Dim MaleStart As Integer
        Dim FemaleStart As Integer


        ' Working on a copy lets SlNo be dropped without changing the caller's DataTable, and
        ' makes data column C line up with table column C below.
        Strength = Strength.Copy()
        Strength.Columns.Remove("SlNo")

        Dim Doc As New WordDocument(WordDocumentFormat.Letter_8_5x11_Horizontal)
        Dim BiggerFont As New Font("Times New Roman", 24, FontStyle.Bold)
        Dim TitleFont As New Font("Times New Roman", 12, FontStyle.Bold)
        Dim MainTitleLargeFont As New Font("Times New Roman", 18, FontStyle.Bold)
        Dim normalFont As New Font("Times New Roman", 12, FontStyle.Regular)
        Doc.SetTextAlign(WordTextAlign.Center)
        Doc.WriteLine()


        Doc.SetTextAlign(WordTextAlign.Center)
        Doc.SetFont(BiggerFont)
        Doc.WriteLine(SchoolInfo.SchoolName)
        Doc.SetFont(TitleFont)
        Doc.WriteLine(SchoolInfo.City)
        WriteWordLine(Doc, 2)
        Doc.SetFont(normalFont)
        Doc.WriteLine()
        Doc.SetFont(MainTitleLargeFont)

        Doc.SetTextAlign(WordTextAlign.Center)
        Doc.WriteLine("CLASS STRENGTH")
        WriteWordLine(Doc, 2)
        Doc.SetTextAlign(WordTextAlign.Left)
        Doc.SetFont(normalFont)

        ' Two extra rows are reserved for the two-level header: group names in row 0 and category
        ' names in row 1.
        Dim MyTable As WordTable = Doc.NewTable(normalFont, Color.Black, Strength.Rows.Count + 2, Strength.Columns.Count, 2)
        Dim I, J As Integer
        Dim Co(Strength.Columns.Count - 1) As Integer
        ' MaleStart starts at 3500 and gains 900 for each column from index 2 on: with 9 columns
        ' it ends at 3500 + 7 × 900 = 9800, the value later passed to SaveToDocument.
        MaleStart = 3500
        ' Class is 1500 wide, section 1000, and every other column 900.
        Co(0) = 1500
        Co(1) = 1000
        For I = 2 To MyTable.Columns.Length - 1
            Co(I) = 900
            MaleStart = MaleStart + 900
        Next
        MyTable.CellRange(0, 0, 1, Strength.Columns.Count - 1).SetFont(TitleFont)
        MyTable.CellRange(0, 0, 1, Strength.Columns.Count - 1).SetContentAlignment(ContentAlignment.MiddleCenter)
        MyTable.Rows(0).SetFont(TitleFont)
        MyTable.Rows(1).SetFont(TitleFont)

        MyTable.Rows(0)(0).Write("CLASS")
        MyTable.Rows(0)(1).Write("SEC")
        ' CLASS and SEC each span both header rows.
        MyTable.CellRange(0, 0, 1, 0).MergeCells()
        MyTable.CellRange(0, 1, 1, 1).MergeCells()
        ' Trace with categories GEN and OBC: boys GEN and OBC go to columns 2 and 3 and boys TOTAL
        ' to 4; row 0 columns 2 to 4 merge under BOYS.
        J = 2
        For Each Category As String In Categories
            MyTable.Rows(1)(J).Write(Category.ToUpper)
            J = J + 1
        Next
        MyTable.Rows(1)(J).Write("TOTAL")
        MyTable.CellRange(0, 2, 0, J).MergeCells()
        MyTable.Rows(0)(2).Write("BOYS")
        J = J + 1
        ' Continuing the trace, the girls group starts at column 5 with GEN 5, OBC 6 and TOTAL 7;
        ' column 8 is the grand total.
        FemaleStart = J
        For Each Category As String In Categories
            MyTable.Rows(1)(J).Write(Category.ToUpper)
            J = J + 1
        Next
        MyTable.Rows(1)(J).Write("TOTAL")
        ' The grand total heading goes in the last table column, which the trace puts at J + 1 = 8
        ' and which is merged down both header rows below.
        MyTable.Rows(0)(MyTable.Columns.Length - 1).Write("TOTAL")
        MyTable.CellRange(0, FemaleStart, 0, J).MergeCells()
        MyTable.Rows(0)(FemaleStart).Write("GIRLS")
        MyTable.CellRange(0, J + 1, 1, J + 1).MergeCells()

        ' The loop below then gives every cell, header cells included, a black border of width 1
        ' and padding of 5.
        MyTable.SetBorders(Color.Red, 2, True, True, True, True)
        MyTable.Cell(0, 0).SetBorders(Color.Black, 1, True, True, True, True)
        MyTable.Cell(0, 1).SetBorders(Color.Black, 1, True, True, True, True)
        MyTable.Cell(0, 2).SetBorders(Color.Black, 1, True, True, True, True)
        For Col As Int16 = 0 To MyTable.Rows.Length - 1
            For Row As Int16 = 0 To MyTable.Columns.Length - 1
                MyTable.Cell(Col, Row).SetBorders(Color.Black, 1, True, True, True, True)
                MyTable.Cell(Col, Row).SetBorders(Color.Black, 1, True, True, True, True)
                MyTable.Cell(Col, Row).SetCellPadding(5)
            Next
        Next
        MyTable.SetColumnsWidth(Co)
        I = 2
        ' Data rows start at table row 2, under the two header rows.
        For Each dr As DataRow In Strength.Rows
            MyTable.Rows(I).SetFont(normalFont)
            For C As Integer = 0 To MyTable.Columns.Length - 1
                ' DBNull values leave their cell empty; other values are written as their CStr
                ' text.
                If Not IsDBNull(dr(C)) Then
                    MyTable.Rows(I)(C).Write(CStr(dr(C)))
                End If
            Next
            I = I + 1
        Next
        ' MaleStart is the first argument here; the table is only added to the document by this
        ' call, so all cell content and formatting must be set before it.
        MyTable.SaveToDocument(MaleStart, 0)
        Doc.SetPageNumbering(1)
        Try
            Doc.SaveToFile(Application.StartupPath & "\Strength.doc")
            Process.Start(Application.StartupPath & "\Strength.doc")
        Catch ex As Exception
            MessageBox.Show("Strength Word Document should be closed", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Module
