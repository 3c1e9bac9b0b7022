' Sets the header text, width, visibility, read-only flags and colours of WinForms DataGrid and
' DataGridView columns, and loads and saves grid data through OLE DB. Callers first fill the
' shared arrays (NameArr, WidthArr, ReadOnlyArr, or the set ending in 1) with one entry per column
' position, then call a styling method. The unsuffixed mapping and save pair works on m_DataSet
' and the pair ending in 1 works on m_DataSet1, so two grids can be loaded and saved side by side.
' The save methods rebuild an adapter from the same select query, so the command builder can
' derive update commands from it.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms.DataGridTableStyle

Module ModDataGridTableStyles
    ''' <summary>
    ''' Header captions indexed by column position; they need at least as many entries as the styled
    ''' table has columns, or the indexing throws IndexOutOfRangeException.
    ''' </summary>
    Public NameArr As String()
    ''' <summary>
    ''' Pixel widths by column position; in the DataGridView methods a 0 hides the column instead of
    ''' sizing it.
    ''' </summary>
    Public WidthArr As Integer()
    Public ReadOnlyArr As Boolean()
    Public ControlTypeArr As String()
    ''' <summary>
    ''' Only Mod_DataGridViewTableStyle1 reads this second set of arrays; both DataGrid styling
    ''' methods read the unsuffixed set.
    ''' </summary>
    Public NameArr1 As String()
    Public WidthArr1 As Integer()
    Public ReadOnlyArr1 As Boolean()
    ''' <summary>
    ''' Mod_DataGridMapping replaces this instance on each load, and Mod_DataGrid_HasChanges writes
    ''' it back.
    ''' </summary>
    Public m_DataSet As New DataSet
    Public m_DataSet1 As New DataSet
    ''' <summary>
    ''' Chooses between the editable and read-only colour schemes in Mod_DataGridTableStyle and
    ''' Mod_DataGridTableStyle1.
    ''' </summary>
    Public Enum Ixrelin_GridStyles
        LWGWSBD_Edit = 1
        LWDLSBD_ReadOnly = 2
    End Enum
    ''' <summary>
    ''' Styles the grid's existing columns by position. The loop count comes from the DataSet table
    ''' named StyleMapName, so the grid must already hold at least that many columns, or Columns(i)
    ''' throws.
    ''' </summary>
    Public Sub Mod_DataGridViewTableStyle1(ByVal GridName As DataGridView, ByVal GridDataSet As DataSet, ByVal StyleMapName As String, ByVal IxrelinGridStyles As Ixrelin_GridStyles)

        Dim i As Integer
        For i = 0 To GridDataSet.Tables(StyleMapName).Columns.Count - 1
            Dim ObjtempGridColumnStyle As DataGridViewColumn = GridName.Columns(i)
            ObjtempGridColumnStyle.HeaderText = NameArr1(i)
            ' Width is set only when it is nonzero. For example, widths {80, 0, 120} give columns
            ' 0 and 2 widths of 80 and 120, and column 1 is hidden below.
            If WidthArr1(i) <> 0 Then ObjtempGridColumnStyle.Width = WidthArr1(i)
            ObjtempGridColumnStyle.ReadOnly = ReadOnlyArr1(i)
            If WidthArr1(i) = 0 Then
                ObjtempGridColumnStyle.Visible = False
            End If
            ObjtempGridColumnStyle = Nothing

        Next

    End Sub
    ''' <summary>
    ''' Same steps as Mod_DataGridViewTableStyle1, but it reads NameArr, WidthArr and ReadOnlyArr.
    ''' </summary>
    Public Sub Mod_DataGridViewTableStyle(ByVal GridName As DataGridView, ByVal GridDataSet As DataSet, ByVal StyleMapName As String, ByVal IxrelinGridStyles As Ixrelin_GridStyles)
        Dim i As Integer
        For i = 0 To GridDataSet.Tables(StyleMapName).Columns.Count - 1
            Dim ObjtempGridColumnStyle As DataGridViewColumn = GridName.Columns(i)
            ObjtempGridColumnStyle.HeaderText = NameArr(i)
            If WidthArr(i) <> 0 Then ObjtempGridColumnStyle.Width = WidthArr(i)
            ObjtempGridColumnStyle.ReadOnly = ReadOnlyArr(i)
            If WidthArr(i) = 0 Then
                ObjtempGridColumnStyle.Visible = False
            End If
            ObjtempGridColumnStyle = Nothing

        Next

    End Sub
    ''' <summary>
    ''' Fills a new DataSet from SelectQuery, makes it m_DataSet and binds the DataGrid to the table
    ''' named TableName. Any error is shown in a message box and swallowed. If Fill fails, m_DataSet
    ''' keeps its previous contents because the assignment comes after Fill.
    ''' </summary>
    Public Sub Mod_DataGridMapping(ByVal GridName As DataGrid, ByVal SelectQuery As String, ByVal TableName As String)
        Try
            Dim DataAdapter As OleDbDataAdapter
            ' The adapter gets only the connection string, so Fill opens and closes its own
            ' connection rather than using myCon's state.
            DataAdapter = New OleDbDataAdapter(SelectQuery, myCon.ConnectionString)
            ' Renames the adapter's default first result table from "Table" to TableName, which is
            ' the name the binding lines below look up.
            DataAdapter.TableMappings.Add("Table", TableName)
            Dim NewDataSet As New DataSet
            DataAdapter.Fill(NewDataSet)
            m_DataSet = NewDataSet
            ' Marks the freshly loaded rows as Unchanged, so HasChanges reports only edits made
            ' afterwards.
            m_DataSet.AcceptChanges()
            GridName.DataSource = Nothing
            GridName.DataSource = m_DataSet.Tables(TableName)
            ' Binding through the DataSet with TableName as the member makes the grid's list name
            ' TableName, which a table style's MappingName must equal to take effect.
            GridName.SetDataBinding(m_DataSet, TableName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Writes pending edits in m_DataSet back to the database, and does nothing when there are
    ''' none. The adapter and its "Table" mapping are rebuilt from the same query, so the command
    ''' builder can generate INSERT, UPDATE and DELETE commands for TableName. Update errors reach
    ''' the caller.
    ''' </summary>
    Public Sub Mod_DataGrid_HasChanges(ByVal SelectQuery As String, ByVal TableName As String)
        If m_DataSet.HasChanges = True Then
            Dim DataAdapter As OleDbDataAdapter
            DataAdapter = New OleDbDataAdapter(SelectQuery, myCon.ConnectionString)
            DataAdapter.TableMappings.Add("Table", TableName)
            ' Creating the builder attaches it to the adapter, and that is what supplies Update
            ' with its commands.
            Dim ObjCmdBuilder As New OleDbCommandBuilder(DataAdapter)
            DataAdapter.Update(m_DataSet)
        End If
    End Sub
    ''' <summary>
    ''' Same as Mod_DataGrid_HasChanges, but it saves m_DataSet1.
    ''' </summary>
    Public Sub Mod_DataGrid_HasChanges1(ByVal SelectQuery As String, ByVal TableName As String)
        If m_DataSet1.HasChanges = True Then
            Dim DataAdapter As OleDbDataAdapter
            DataAdapter = New OleDbDataAdapter(SelectQuery, myCon.ConnectionString)
            DataAdapter.TableMappings.Add("Table", TableName)
            Dim ObjCmdBuilder As New OleDbCommandBuilder(DataAdapter)
            DataAdapter.Update(m_DataSet1)
        End If
    End Sub
    ''' <summary>
    ''' Builds one DataGridTableStyle holding a text-box column for each column of the StyleMapName
    ''' table. Each column takes its caption, width and read-only flag from the unsuffixed arrays by
    ''' position, and null values show as empty text. The style then replaces any styles already on
    ''' the grid.
    ''' </summary>
    Public Sub Mod_DataGridTableStyle(ByVal GridName As DataGrid, ByVal GridDataSet As DataSet, ByVal StyleMapName As String, ByVal IxrelinGridStyles As Ixrelin_GridStyles)
        Dim Column_Style As New DataGridTableStyle
        Column_Style.MappingName = StyleMapName
        Dim _DataGridTextBoxColumn As New DataGridTextBoxColumn
        Dim x As String
        Dim y As String
        Dim Grid_Width As Integer
        Dim i As Integer
        For i = 0 To GridDataSet.Tables(StyleMapName).Columns.Count - 1
            ' A DataColumn's ToString returns its ColumnName, which becomes the column style's
            ' MappingName.
            x = GridDataSet.Tables(StyleMapName).Columns(i).ToString
            y = GridDataSet.Tables(StyleMapName).Columns(i).DataType.ToString
            _DataGridTextBoxColumn = New DataGridTextBoxColumn

            With _DataGridTextBoxColumn
                .MappingName = x
                .NullText = ""
                .TextBox.BackColor = Color.SeaShell
                .HeaderText = NameArr(i)
                .Width = WidthArr(i)
                Grid_Width += WidthArr(i)
                .ReadOnly = ReadOnlyArr(i)
            End With

            Column_Style.GridColumnStyles.Add(_DataGridTextBoxColumn)


            ' The scheme is set again on every pass, which gives the same result as setting it
            ' once. For a table with no columns, no scheme is applied.
            With Column_Style
                Select Case IxrelinGridStyles
                    Case Ixrelin_GridStyles.LWGWSBD_Edit
                        .HeaderBackColor = Color.LightSlateGray
                        .HeaderForeColor = Color.White
                        .BackColor = Color.Gainsboro
                        .AlternatingBackColor = Color.White
                        .GridLineColor = Color.SlateGray
                        .ForeColor = Color.Black
                        .SelectionBackColor = Color.DarkKhaki
                        ' The editable scheme opens the grid for editing, but a column flagged in
                        ' ReadOnlyArr stays locked.
                        GridName.ReadOnly = False

                    Case Ixrelin_GridStyles.LWDLSBD_ReadOnly

                        .HeaderBackColor = Color.LightSlateGray
                        .HeaderForeColor = Color.White
                        .BackColor = Color.DarkSeaGreen
                        .AlternatingBackColor = Color.LightGray
                        .GridLineColor = Color.SlateGray
                        .ForeColor = Color.Black
                        .SelectionBackColor = Color.DarkKhaki
                        .HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, _
                                      GraphicsUnit.Point, CType(0, Byte))
                        GridName.ReadOnly = True

                End Select
            End With
        Next
        GridName.CaptionVisible = True
        ' Clearing first leaves this as the only style; DataGrid throws if a second style with the
        ' same MappingName is added.
        GridName.TableStyles.Clear()
        GridName.TableStyles.Add(Column_Style)

    End Sub
    ''' <summary>
    ''' Same as Mod_DataGridTableStyle, but it also resizes the grid to fit the summed column
    ''' widths.
    ''' </summary>
    Public Sub Mod_DataGridTableStyle1(ByVal GridName As DataGrid, ByVal GridDataSet As DataSet, ByVal StyleMapName As String, ByVal IxrelinGridStyles As Ixrelin_GridStyles)
        Dim Column_Style As New DataGridTableStyle
        Column_Style.MappingName = StyleMapName
        Dim _DataGridTextBoxColumn As New DataGridTextBoxColumn
        Dim x As String
        Dim y As String
        Dim Grid_Width As Integer
        Dim i As Integer
        For i = 0 To GridDataSet.Tables(StyleMapName).Columns.Count - 1
            x = GridDataSet.Tables(StyleMapName).Columns(i).ToString
            y = GridDataSet.Tables(StyleMapName).Columns(i).DataType.ToString
            _DataGridTextBoxColumn = New DataGridTextBoxColumn

            With _DataGridTextBoxColumn
                .MappingName = x
                .NullText = ""
                .TextBox.BackColor = Color.SeaShell
                .HeaderText = NameArr(i)
                .Width = WidthArr(i)
                Grid_Width += WidthArr(i)
                .ReadOnly = ReadOnlyArr(i)
            End With

            Column_Style.GridColumnStyles.Add(_DataGridTextBoxColumn)


            With Column_Style
                Select Case IxrelinGridStyles
                    Case Ixrelin_GridStyles.LWGWSBD_Edit
                        .HeaderBackColor = Color.LightSlateGray
                        .HeaderForeColor = Color.White
                        .BackColor = Color.Gainsboro
                        .AlternatingBackColor = Color.White
                        .GridLineColor = Color.SlateGray
                        .ForeColor = Color.Black
                        .SelectionBackColor = Color.DarkKhaki
                        GridName.ReadOnly = False

                    Case Ixrelin_GridStyles.LWDLSBD_ReadOnly

                        .HeaderBackColor = Color.LightSlateGray
                        .HeaderForeColor = Color.White
                        .BackColor = Color.DarkSeaGreen
                        .AlternatingBackColor = Color.LightGray
                        .GridLineColor = Color.SlateGray
                        .ForeColor = Color.Black
                        .SelectionBackColor = Color.DarkKhaki
                        .HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, _
                                      GraphicsUnit.Point, CType(0, Byte))
                        GridName.ReadOnly = True

                End Select
            End With
        Next
        ' For example, widths 100 + 200 + 150 = 450 give a grid width of 490; a total of 750 or
        ' more gives a fixed width of 792.
        If Grid_Width < 750 Then
            GridName.Width = Grid_Width + 40
        Else
            GridName.Width = 792

        End If
        GridName.CaptionVisible = True
        GridName.TableStyles.Clear()
        GridName.TableStyles.Add(Column_Style)

    End Sub
    ''' <summary>
    ''' Same as Mod_DataGridMapping, but it fills m_DataSet1 and has no Try, so fill and binding
    ''' errors reach the caller.
    ''' </summary>
    Public Sub Mod_DataGridMapping1(ByVal GridName As DataGrid, ByVal SelectQuery As String, ByVal TableName As String)
        Dim DataAdapter As OleDbDataAdapter
        DataAdapter = New OleDbDataAdapter(SelectQuery, myCon.ConnectionString)
        DataAdapter.TableMappings.Add("Table", TableName)
        Dim NewDataSet As New DataSet
        DataAdapter.Fill(NewDataSet)
        m_DataSet1 = NewDataSet
        m_DataSet1.AcceptChanges()
        GridName.DataSource = Nothing
        GridName.DataSource = m_DataSet1.Tables(TableName)
        GridName.SetDataBinding(m_DataSet1, TableName)


    End Sub
End Module
