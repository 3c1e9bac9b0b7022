' Loads query results through OleDb into shared module-level DataSets, binds them to DataGridView
' or DataGrid controls, saves pending edits of m_DataSet back to the database, and builds a
' DataGrid table style from parallel column arrays. Each loader replaces its shared DataSet on
' every call. Mod_DataGrid_HasChanges_New therefore works on whatever Mod_DataGridMapping_NewView
' loaded last, and should get the same query and table name. NameArr_New, WidthArr_New and
' ReadOnlyArr_New must be filled before Mod_DataGridTableStyle1_New runs. Load errors are shown in
' a critical message box, not raised.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.Data.SqlClient

Module ModDataGridTableStyles_New
    Public myGrid As System.Windows.Forms.DataGrid
    Public myListView As System.Windows.Forms.ListView
    Public myListView1 As System.Windows.Forms.ListView
    Public NameArr_New As String()
    Public WidthArr_New As Integer()
    Public ReadOnlyArr_New As Boolean()
    Public ControlTypeArr_New As String()
    Private Col1 As Short, Col2 As Short, MainCol As Short
    Public myDataTable As New DataTable
    Public mySelectItems As DataTable
    Public glbfeetype As String = ""
    Public m_DataSet_New As New DataSet
    ''' <summary>
    ''' Picks the colour scheme and whether the DataGrid accepts edits.
    ''' </summary>
    Public Enum Ixrelin_GridStyles
        LWGWSBD_Edit = 1
        LWDLSBD_ReadOnly = 2
    End Enum
    Sub Mod_DataGridMapping_NewView(ByVal GridName As DataGridView, ByVal SelectQuery As String, ByVal TableName As String)
        Try
            Dim da As New OleDbDataAdapter(SelectQuery, myCon.ConnectionString)
            ' Mapping the adapter's default "Table" to TableName names the filled DataTable, so
            ' DataMember can find it by that name.
            da.TableMappings.Add("Table", TableName)
            Dim NewDataSet As New DataSet()
            da.Fill(NewDataSet)
            ' AcceptChanges marks every loaded row unchanged, so HasChanges later reports only
            ' user edits.
            m_DataSet = NewDataSet
            m_DataSet.AcceptChanges()

            ' Clearing the source first detaches the grid from the previous DataSet before the new
            ' one is attached.
            GridName.DataSource = Nothing
            GridName.DataSource = m_DataSet
            GridName.DataMember = TableName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Stores its data in m_DataSet1 instead, so a second grid can stay bound while the first
    ''' loader reloads.
    ''' </summary>
    Sub Mod_DataGridMapping_NewView1(ByVal GridName As DataGridView, ByVal SelectQuery As String, ByVal TableName As String)
        Try
            Dim da As New OleDbDataAdapter(SelectQuery, myCon.ConnectionString)
            da.TableMappings.Add("Table", TableName)
            Dim NewDataSet As New DataSet()
            da.Fill(NewDataSet)
            m_DataSet1 = NewDataSet
            m_DataSet1.AcceptChanges()

            GridName.DataSource = Nothing
            GridName.DataSource = m_DataSet1
            GridName.DataMember = TableName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub Mod_DataGridMapping_New(ByVal GridName As DataGrid, ByVal SelectQuery As String, ByVal TableName As String)
        Try
            Dim da As New OleDbDataAdapter(SelectQuery, myCon.ConnectionString)
            da.TableMappings.Add("Table", TableName)
            Dim NewDataSet As New DataSet()
            da.Fill(NewDataSet)
            m_DataSet_New = NewDataSet

            m_DataSet_New.AcceptChanges()
            GridName.DataSource = Nothing
            GridName.DataSource = m_DataSet_New.Tables(TableName)
            ' Binds with TableName as the member, which must equal a table style's MappingName for
            ' that style to apply.
            GridName.SetDataBinding(m_DataSet_New, TableName)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Saves only when m_DataSet has edits. The command builder derives insert, update and delete
    ''' commands from SelectQuery, which needs a key column. Failures here are not caught.
    ''' </summary>
    Sub Mod_DataGrid_HasChanges_New(ByVal SelectQuery As String, ByVal TableName As String)
        If m_DataSet.HasChanges Then
            Dim da As New OleDbDataAdapter(SelectQuery, myCon.ConnectionString)
            Dim cb As OleDbCommandBuilder
            ' Same mapping as the load, so Update writes the DataTable named TableName rather than
            ' looking for one called "Table".
            da.TableMappings.Add("Table", TableName)
            cb = New OleDbCommandBuilder(da)
            da.Update(m_DataSet)
            cb = Nothing
        End If
    End Sub

    Sub Mod_DataGridTableStyle_New(ByVal GridName As DataGrid, ByVal GridDataSet As DataSet, ByVal StyleMapName As String, ByVal IxrelinGridStyles As Ixrelin_GridStyles)

    End Sub
    Sub Mod_DataGridTableStyle1_New(ByVal GridName As DataGrid, ByVal GridDataSet As DataSet, ByVal StyleMapName As String, ByVal IxrelinGridStyles As Ixrelin_GridStyles)
        Dim TS As New DataGridTableStyle
        Dim I, ReqWidth As Integer
        Dim tcs As DataGridTextBoxColumn
        Dim strColName, strColDataType As String

        TS.MappingName = StyleMapName
        tcs = New DataGridTextBoxColumn

        ' Walks the table's columns by position, so any array shorter than the column count raises
        ' an index error.
        For I = 0 To GridDataSet.Tables(StyleMapName).Columns.Count - 1
            strColName = GridDataSet.Tables(StyleMapName).Columns(I).ToString
            strColDataType = GridDataSet.Tables(StyleMapName).Columns(I).DataType.ToString
            tcs = New DataGridTextBoxColumn
            With tcs
                .MappingName = strColName
                .NullText = ""
                .TextBox.BackColor = Color.SeaShell
                .HeaderText = NameArr_New(I)
                .Width = WidthArr_New(I)
                ReqWidth = ReqWidth + WidthArr_New(I)  'for each visible column
                .ReadOnly = ReadOnlyArr_New(I)
            End With
            TS.GridColumnStyles.Add(tcs)

            ' The scheme is set again on every pass. A value other than 1 or 2 leaves default
            ' colours and keeps the grid's ReadOnly setting. A table with no columns sets no
            ' scheme at all.
            Select Case IxrelinGridStyles
                Case Ixrelin_GridStyles.LWGWSBD_Edit
                    With TS
                        .HeaderBackColor = Color.LightSlateGray
                        .HeaderForeColor = Color.White
                        .BackColor = Color.Gainsboro
                        .AlternatingBackColor = Color.White
                        .GridLineColor = Color.SlateGray
                        .ForeColor = Color.Black
                        .SelectionBackColor = Color.DarkKhaki
                    End With
                    GridName.ReadOnly = False

                Case Ixrelin_GridStyles.LWDLSBD_ReadOnly
                    With TS
                        .HeaderBackColor = Color.LightSlateGray
                        .HeaderForeColor = Color.White
                        .BackColor = Color.DarkSeaGreen
                        .AlternatingBackColor = Color.LightGray
                        .GridLineColor = Color.SlateGray
                        .ForeColor = Color.Black
                        .SelectionBackColor = Color.DarkKhaki
                        .HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                    End With
                    GridName.ReadOnly = True
            End Select
        Next

        ' Widths 100, 200 and 150 give 450, so the grid becomes 490 wide. Totals of 750 or more
        ' use a fixed 792.
        If ReqWidth < 750 Then
            GridName.Width = ReqWidth + 40
        Else
            GridName.Width = 792
        End If

        GridName.CaptionVisible = True
        ' Clearing leaves this style as the only one the grid can match.
        GridName.TableStyles.Clear()
        GridName.TableStyles.Add(TS)

    End Sub
End Module
