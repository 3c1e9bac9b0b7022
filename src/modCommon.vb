' Holds program-wide settings and state, plus helpers that paint DataGridView cells with the
' shared colour fields. Each helper builds one DataGridViewCellStyle from the current colours and
' assigns it to the chosen cells, so a colour change affects only grids painted afterwards.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Module modCommon
    Public m_Q_Bln As Boolean = False
    Public m_Q_SelNo As Short = 0
    Public m_Q_SelPath As String = ""
    Public m_SchoolName As String = ""
    Public m_ImageFrom As String = ""
    Public m_ImageSel As Boolean = False
    Public m_SavedImage As Bitmap = Nothing
    Public m_ValidSerialKey As Boolean = False
    Public m_FirstLogin As Boolean = False
    Public LaserPrint As Boolean = False
    Public ReceiptNoEnable As Boolean = False
    Public TotalsBackColor As Color = Color.IndianRed
    Public TotalsForeColor As Color = Color.White
    Public ReadOnlyBackColor As Color = Color.LightSteelBlue
    Public ReadOnlyForeColor As Color = Color.Black
    Public ReportBackColor As Color = Color.LightPink
    Public ReportForeColor As Color = Color.Black
    Public m_Width As Short
    Public m_Height As Short
    Public m_Click_EqChar As Short
    Public m_Click_EqFontName As String
    Public m_Click_EqFont As Font
    Public myUsers As DataSet
    Public m_LoginUser As String
    Public myZoomValue As Single
    Public m_QuestionEntry As Boolean
    Public m_QuestionModify As Boolean
    Public m_QuestionDelete As Boolean
    Public m_QuestionPrepare As Boolean
    ''' <summary>
    ''' Paints every cell of the last row with the totals colours. The grid needs at least one row,
    ''' because Rows(Count - 1) throws on an empty grid.
    ''' </summary>
    Public Sub FillTotalsRowColor(ByVal DataGridName As DataGridView)
        Dim TotalsCellStyle As New DataGridViewCellStyle()
        TotalsCellStyle.BackColor = TotalsBackColor
        TotalsCellStyle.ForeColor = TotalsForeColor
        Dim i As Short
        For i = 0 To DataGridName.ColumnCount - 1
            DataGridName.Rows(DataGridName.Rows.Count - 1).Cells(i).Style = TotalsCellStyle
        Next
    End Sub
    ''' <summary>
    ''' Paints every cell in each read-only column. Setting SelectionBackColor to the back colour
    ''' means selecting such a cell shows no highlight.
    ''' </summary>
    Public Sub FillReadOnlyColumnColor(ByVal DataGridName As DataGridView)
        Dim ReadOnlyCellStyle As New DataGridViewCellStyle()
        ReadOnlyCellStyle.BackColor = ReadOnlyBackColor
        ReadOnlyCellStyle.ForeColor = ReadOnlyForeColor
        ReadOnlyCellStyle.SelectionBackColor = ReadOnlyBackColor
        ' Short counters cap the loops at 32767; a grid with more columns or rows would overflow
        ' them.
        Dim i, j As Short
        For i = 0 To DataGridName.ColumnCount - 1
            If DataGridName.Columns(i).ReadOnly = True Then
                For j = 0 To DataGridName.Rows.Count - 1
                    DataGridName.Rows(j).Cells(i).Style = ReadOnlyCellStyle
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Targets the same read-only columns as FillReadOnlyColumnColor, using the report colours
    ''' instead. Each call replaces the cell Style, so whichever runs last decides the colours.
    ''' </summary>
    Public Sub FillReportColumnColor(ByVal DataGridName As DataGridView)
        Dim ReportCellStyle As New DataGridViewCellStyle()
        ReportCellStyle.BackColor = ReportBackColor
        ReportCellStyle.ForeColor = ReportForeColor
        ReportCellStyle.SelectionBackColor = ReportBackColor
        Dim i, j As Short
        For i = 0 To DataGridName.ColumnCount - 1
            If DataGridName.Columns(i).ReadOnly = True Then
                For j = 0 To DataGridName.Rows.Count - 1
                    DataGridName.Rows(j).Cells(i).Style = ReportCellStyle
                Next
            End If
        Next
    End Sub
End Module
