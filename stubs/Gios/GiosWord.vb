' Stand-in for the Gios Word .NET library (a small third-party library that writes RTF documents,
' which Word opens as .doc). No package registry serves it, so this was written from the program's
' own calls in Conduct.vb, Mod_Letter.vb and IntimationSlips_WordClass.vb and has only the members
' they use. Sizes are in twips (1440 to the inch); border widths and cell padding are in pixels (15
' twips); column widths are shares of the width given to WordTable.SaveToDocument.
Imports System.Drawing
Imports System.IO
Imports System.Text

Namespace Global.Gios.Word

    Public Enum WordTextAlign
        Left
        Center
        Right
        Justify
    End Enum

    ''' <summary>Page size and margins.</summary>
    Public Class WordDocumentFormat
        Friend ReadOnly Width, Height, Margin As Integer
        Friend ReadOnly Landscape As Boolean

        Private Sub New(ByVal width As Integer, ByVal height As Integer, ByVal margin As Integer, ByVal landscape As Boolean)
            Me.Width = width : Me.Height = height : Me.Margin = margin : Me.Landscape = landscape
        End Sub

        Public Shared ReadOnly Property Letter_8_5x11() As WordDocumentFormat
            Get
                Return New WordDocumentFormat(12240, 15840, 1080, False)
            End Get
        End Property

        Public Shared ReadOnly Property Letter_8_5x11_Horizontal() As WordDocumentFormat
            Get
                Return New WordDocumentFormat(15840, 12240, 1080, True)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Text written as RTF with the current font and alignment: the base of the document and of a
    ''' table cell. A document opens a paragraph (\pard) at its first output; a cell's paragraph is
    ''' opened when its table is saved.
    ''' </summary>
    Public MustInherit Class WordArea
        Friend ReadOnly Body As New StringBuilder
        Friend ReadOnly Doc As WordDocument
        Friend TextFont As Font
        Friend TextColor As Color = Color.Black
        Friend Align As WordTextAlign
        Friend FontDone As Boolean
        Friend ParagraphOpen As Boolean

        Friend Sub New(ByVal doc As WordDocument)
            Me.Doc = If(doc, TryCast(Me, WordDocument))
        End Sub

        Public Sub SetFont(ByVal font As Font)
            TextFont = font
            FontDone = False
        End Sub

        Public Sub Write(ByVal text As String)
            Start()
            For Each ch As Char In If(text, "")
                Select Case ch
                    Case "\"c, "{"c, "}"c : Body.Append("\"c).Append(ch)
                    Case ControlChars.Tab : Body.Append("\tab ")
                    Case ControlChars.Lf : Body.Append("\line ")
                    Case ControlChars.Cr
                    Case Else
                        If AscW(ch) < 128 Then Body.Append(ch) Else Body.Append("\u" & CShort(AscW(ch) - If(AscW(ch) > 32767, 65536, 0)) & "?")
                End Select
            Next
        End Sub

        Friend Sub Start()
            If Not ParagraphOpen Then
                Body.Append("\pard").Append(AlignCode())
                ParagraphOpen = True
            End If
            If Not FontDone Then
                Body.Append(Doc.FontCode(TextFont, TextColor))
                FontDone = True
            End If
        End Sub

        Friend Function AlignCode() As String
            Return New String() {"\ql ", "\qc ", "\qr ", "\qj "}(Align)
        End Function
    End Class

    Public Class WordDocument
        Inherits WordArea

        Private ReadOnly PageFormat As WordDocumentFormat
        Private ReadOnly Fonts As New List(Of String)
        Private ReadOnly Colors As New List(Of Color)
        Private PageStart As Integer

        Public Sub New(ByVal format As WordDocumentFormat)
            MyBase.New(Nothing)
            PageFormat = format
            Fonts.Add("Times New Roman")
        End Sub

        Friend Function FontCode(ByVal f As Font, ByVal c As Color) As String
            Dim s As New StringBuilder
            If f IsNot Nothing Then
                ' the name asked for, not the one the system put in its place
                Dim name As String = If(String.IsNullOrEmpty(f.OriginalFontName), f.Name, f.OriginalFontName)
                Dim i As Integer = Fonts.IndexOf(name)
                If i < 0 Then Fonts.Add(name) : i = Fonts.Count - 1
                s.Append("\f" & i & "\fs" & CInt(f.SizeInPoints * 2))
                s.Append(If(f.Bold, "\b", "\b0")).Append(If(f.Italic, "\i", "\i0")).Append(If(f.Underline, "\ul", "\ulnone"))
            End If
            Return s.Append("\cf" & ColorIndex(c) & " ").ToString
        End Function

        Friend Function ColorIndex(ByVal c As Color) As Integer
            Dim i As Integer = Colors.FindIndex(Function(x) x.ToArgb = c.ToArgb)
            If i < 0 Then Colors.Add(c) : i = Colors.Count - 1
            Return i + 1
        End Function

        Public Sub SetTextAlign(ByVal align As WordTextAlign)
            Me.Align = align
            If ParagraphOpen Then Body.Append(AlignCode())
        End Sub

        Public Sub WriteLine(Optional ByVal text As String = "")
            Write(text)
            Body.Append("\par" & vbCrLf)
            ParagraphOpen = False
        End Sub

        Public Sub WriteTabSpace()
            Start()
            Body.Append("\tab ")
        End Sub

        Public Sub NewPage()
            Start()
            Body.Append("\page ")
        End Sub

        ''' <summary>Numbers the pages in the footer, counting from the given number.</summary>
        Public Sub SetPageNumbering(ByVal startNumber As Integer)
            PageStart = startNumber
        End Sub

        ''' <summary>
        ''' Puts the picture at the writing position, sized for the given dots per inch. PNG and JPEG
        ''' are embedded as they are, other formats as PNG. A missing file puts nothing.
        ''' </summary>
        Public Sub PutImage(ByVal path As String, ByVal dpi As Integer)
            If Not File.Exists(path) Then Return
            Dim data() As Byte = File.ReadAllBytes(path)
            Dim kind As String = Nothing
            If data.Length > 1 AndAlso data(0) = &H89 AndAlso data(1) = &H50 Then kind = "\pngblip"
            If data.Length > 1 AndAlso data(0) = &HFF AndAlso data(1) = &HD8 Then kind = "\jpegblip"
            Dim w, h As Integer
            Using ms As New MemoryStream(data), img As Image = Image.FromStream(ms)
                w = img.Width : h = img.Height
                If kind Is Nothing Then
                    Using png As New MemoryStream
                        img.Save(png, Imaging.ImageFormat.Png)
                        data = png.ToArray()
                    End Using
                    kind = "\pngblip"
                End If
            End Using
            Start()
            Body.Append("{\pict" & kind & "\picw" & w & "\pich" & h & "\picwgoal" & (w * 1440 \ dpi) & "\pichgoal" & (h * 1440 \ dpi) & vbCrLf)
            Body.Append(BitConverter.ToString(data).Replace("-", "")).Append("}")
        End Sub

        Public Function NewTable(ByVal font As Font, ByVal color As Color, ByVal rows As Integer, ByVal columns As Integer, ByVal cellPadding As Integer) As WordTable
            Return New WordTable(Me, font, color, rows, columns, cellPadding)
        End Function

        ''' <summary>Tables start on a paragraph of their own; text after them starts another.</summary>
        Friend Sub AppendTable(ByVal rtf As String)
            If ParagraphOpen Then Body.Append("\par" & vbCrLf)
            Body.Append(rtf)
            ParagraphOpen = False
            FontDone = False
        End Sub

        Public Sub SaveToFile(ByVal path As String)
            Dim s As New StringBuilder("{\rtf1\ansi\ansicpg1252\deff0\uc1{\fonttbl")
            For i As Integer = 0 To Fonts.Count - 1
                s.Append("{\f" & i & "\fnil\fcharset0 " & Fonts(i) & ";}")
            Next
            s.Append("}{\colortbl;")
            For Each c As Color In Colors
                s.Append("\red" & c.R & "\green" & c.G & "\blue" & c.B & ";")
            Next
            s.Append("}" & vbCrLf)
            With PageFormat
                s.Append("\paperw" & .Width & "\paperh" & .Height & "\margl" & .Margin & "\margr" & .Margin & "\margt" & .Margin & "\margb" & .Margin)
                If .Landscape Then s.Append("\landscape")
                s.Append("\sectd\pgwsxn" & .Width & "\pghsxn" & .Height & If(.Landscape, "\lndscpsxn", ""))
            End With
            If PageStart > 0 Then
                s.Append("\pgnstarts" & PageStart & "\pgnrestart{\footer\pard\qc\f0\fs20 {\field{\*\fldinst PAGE }{\fldrslt " & PageStart & "}}\par}")
            End If
            s.Append(vbCrLf).Append(Body.ToString).Append("}")
            File.WriteAllText(path, s.ToString, Encoding.ASCII)
        End Sub
    End Class

    Public Class WordColumn
        Friend Width As Integer = 1
    End Class

    Public Class WordCell
        Inherits WordArea

        Friend VAlign As String = "\clvertalt"
        Friend Padding As Integer
        Friend ReadOnly BorderColor(3) As Color
        Friend ReadOnly BorderWidth(3) As Integer   ' top, left, bottom, right; 0 is no border
        Friend MergedLeft, MergedUp, MergeFirst As Boolean

        Friend Sub New(ByVal doc As WordDocument, ByVal font As Font, ByVal color As Color, ByVal padding As Integer)
            MyBase.New(doc)
            TextFont = font
            TextColor = color
            Me.Padding = padding
            ParagraphOpen = True
        End Sub

        Public Sub SetBorders(ByVal color As Color, ByVal width As Integer, ByVal top As Boolean, ByVal left As Boolean, ByVal bottom As Boolean, ByVal right As Boolean)
            Dim sides() As Boolean = {top, left, bottom, right}
            For i As Integer = 0 To 3
                If sides(i) Then BorderColor(i) = color : BorderWidth(i) = width
            Next
        End Sub

        Public Sub SetCellPadding(ByVal padding As Integer)
            Me.Padding = padding
        End Sub
    End Class

    Public Class WordRow
        Private ReadOnly Cells() As WordCell

        Friend Sub New(ByVal cells() As WordCell)
            Me.Cells = cells
        End Sub

        Default Public ReadOnly Property Item(ByVal column As Integer) As WordCell
            Get
                Return Cells(column)
            End Get
        End Property

        Public Sub SetFont(ByVal font As Font)
            For Each c As WordCell In Cells
                c.SetFont(font)
            Next
        End Sub
    End Class

    ''' <summary>A block of cells; an end beyond the table is cut back to the table's edge.</summary>
    Public Class WordCellRange
        Private ReadOnly Table As WordTable
        Private ReadOnly Row1, Col1, Row2, Col2 As Integer

        Friend Sub New(ByVal table As WordTable, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            Me.Table = table
            Me.Row1 = row1 : Me.Col1 = col1
            Me.Row2 = Math.Min(row2, table.Rows.Length - 1) : Me.Col2 = Math.Min(col2, table.Columns.Length - 1)
        End Sub

        Private Function Cells() As List(Of WordCell)
            Dim list As New List(Of WordCell)
            For r As Integer = Row1 To Row2
                For c As Integer = Col1 To Col2
                    list.Add(Table.Cell(r, c))
                Next
            Next
            Return list
        End Function

        Public Sub SetFont(ByVal font As Font)
            For Each c As WordCell In Cells()
                c.SetFont(font)
            Next
        End Sub

        Public Sub SetContentAlignment(ByVal alignment As ContentAlignment)
            Dim a As Integer = alignment
            For Each c As WordCell In Cells()
                c.Align = If((a And &H111) <> 0, WordTextAlign.Left, If((a And &H222) <> 0, WordTextAlign.Center, WordTextAlign.Right))
                c.VAlign = If(a < &H10, "\clvertalt", If(a < &H100, "\clvertalc", "\clvertalb"))
            Next
        End Sub

        ''' <summary>The top-left cell spans the block and keeps its text; the others are hidden.</summary>
        Public Sub MergeCells()
            For r As Integer = Row1 To Row2
                For c As Integer = Col1 To Col2
                    With Table.Cell(r, c)
                        .MergedLeft = c > Col1
                        .MergedUp = r > Row1
                        .MergeFirst = r = Row1 AndAlso Row2 > Row1
                    End With
                Next
            Next
        End Sub
    End Class

    Public Class WordTable
        Private ReadOnly Doc As WordDocument
        Private ReadOnly _Rows() As WordRow
        Private ReadOnly _Columns() As WordColumn

        Friend Sub New(ByVal doc As WordDocument, ByVal font As Font, ByVal color As Color, ByVal rows As Integer, ByVal columns As Integer, ByVal cellPadding As Integer)
            Me.Doc = doc
            ReDim _Rows(rows - 1)
            ReDim _Columns(columns - 1)
            For r As Integer = 0 To rows - 1
                Dim cells(columns - 1) As WordCell
                For c As Integer = 0 To columns - 1
                    cells(c) = New WordCell(doc, font, color, cellPadding)
                Next
                _Rows(r) = New WordRow(cells)
            Next
            For c As Integer = 0 To columns - 1
                _Columns(c) = New WordColumn
            Next
        End Sub

        Public ReadOnly Property Rows() As WordRow()
            Get
                Return _Rows
            End Get
        End Property

        Public ReadOnly Property Columns() As WordColumn()
            Get
                Return _Columns
            End Get
        End Property

        Public Function Cell(ByVal row As Integer, ByVal column As Integer) As WordCell
            Return _Rows(row)(column)
        End Function

        Public Function CellRange(ByVal row1 As Integer, ByVal column1 As Integer, ByVal row2 As Integer, ByVal column2 As Integer) As WordCellRange
            Return New WordCellRange(Me, row1, column1, row2, column2)
        End Function

        ''' <summary>Borders on the outer edges of the table.</summary>
        Public Sub SetBorders(ByVal color As Color, ByVal width As Integer, ByVal top As Boolean, ByVal left As Boolean, ByVal bottom As Boolean, ByVal right As Boolean)
            For r As Integer = 0 To _Rows.Length - 1
                For c As Integer = 0 To _Columns.Length - 1
                    Cell(r, c).SetBorders(color, width, top AndAlso r = 0, left AndAlso c = 0, bottom AndAlso r = _Rows.Length - 1, right AndAlso c = _Columns.Length - 1)
                Next
            Next
        End Sub

        Public Sub SetColumnsWidth(ByVal widths() As Integer)
            For c As Integer = 0 To Math.Min(widths.Length, _Columns.Length) - 1
                _Columns(c).Width = widths(c)
            Next
        End Sub

        ''' <summary>
        ''' Writes the table into the document, width twips wide and posX twips in from the left
        ''' margin, the columns sharing the width in proportion to their widths.
        ''' </summary>
        Public Sub SaveToDocument(ByVal width As Integer, ByVal posX As Integer)
            Dim total As Double = 0
            For Each col As WordColumn In _Columns
                total += col.Width
            Next
            Dim edges(_Columns.Length - 1) As Integer
            Dim sum As Double = 0
            For c As Integer = 0 To _Columns.Length - 1
                sum += _Columns(c).Width
                edges(c) = posX + CInt(width * sum / total)
            Next
            Dim s As New StringBuilder
            Dim sides() As String = {"t", "l", "b", "r"}
            For Each row As WordRow In _Rows
                s.Append("\trowd\trgaph0\trleft" & posX)
                Dim shown As New List(Of WordCell)
                For c As Integer = 0 To _Columns.Length - 1
                    Dim cell As WordCell = row(c)
                    If cell.MergedLeft Then Continue For
                    Dim last As Integer = c
                    While last + 1 < _Columns.Length AndAlso row(last + 1).MergedLeft
                        last += 1
                    End While
                    If cell.MergedUp Then s.Append("\clvmrg") Else If cell.MergeFirst Then s.Append("\clvmgf")
                    s.Append(cell.VAlign)
                    For i As Integer = 0 To 3
                        If cell.BorderWidth(i) > 0 Then s.Append("\clbrdr" & sides(i) & "\brdrs\brdrw" & cell.BorderWidth(i) * 15 & "\brdrcf" & Doc.ColorIndex(cell.BorderColor(i)))
                    Next
                    For Each side As String In sides
                        s.Append("\clpad" & side & cell.Padding * 15 & "\clpadf" & side & "3")
                    Next
                    s.Append("\cellx" & edges(last))
                    shown.Add(cell)
                Next
                For Each cell As WordCell In shown
                    s.Append("\pard\intbl").Append(cell.AlignCode()).Append(Doc.FontCode(cell.TextFont, cell.TextColor))
                    If Not cell.MergedUp Then s.Append(cell.Body.ToString)
                    s.Append("\cell ")
                Next
                s.Append("\row" & vbCrLf)
            Next
            Doc.AppendTable(s.ToString)
        End Sub
    End Class

End Namespace
