' Shared helpers and global session state for an OLE DB Windows Forms app. They fill list controls
' from queries, load record values into input controls, check required fields, look up and insert
' fees, and print text reports. Query helpers share one command (myCmd), connection (myCon) and
' reader (myReader). Items_Add_Query closes the old reader, executes into myReader, then passes it
' to a *_Items_Add filler that reads it to the end and closes it. rcnocheck, chkreceiptno,
' receiptnodetails and feeentry replace myCmd with a new command on myCon, so later callers that
' only set CommandText reuse that object.
Imports System.Data.OleDb
Module Mod_Main

    Public MyReader1 As OleDbDataReader
    Public myCmd1 As New OleDbCommand
    ''' <summary>
    ''' Read once, when the module is first used, so it holds the folder of the running executable.
    ''' </summary>
    Public ApplicationPath As String = Application.StartupPath
    Public MyCommand As New OleDbCommand

    Public bal As Boolean = False
    Public pl As Boolean = False
    Public escapeflg As Boolean = False
    Public grossprofit As Double = 0

    'Login Permissions:
    Public P_user, P_AdmnEntry, P_AdmnEdit, P_AdmnDelete, P_FeeEntry, P_FeeConcessionEntry, P_FeeEdit, P_FeeDelete, P_MarksEntry, P_MarksEdit, P_MarksDelete, P_AttnEntry, P_AttnEdit, P_AttnDelete, P_StoresEntry, P_StoresEdit, P_StoresDelete, P_AccountsEntry, P_AccountsEdit, P_AccountsDelete, P_PayrollEntry, P_PayrollEdit, P_PayrollDelete As String
    Public P_Skip As Boolean = False
    Public P_Web As String = "Yes"
    Public glbadmin As String
    Public finyear As String
    Public finstart As Date

    Public glbempno As String
    Public glbinvno As String
    Public glbpayable As String
    Public finclose As Date
    Public capitalval As Double = 0
    Public balgrandval As Double = 0
    Public glbescape As Boolean = False
    Public glbimmclose As Boolean = False
    Public ranktype As String = ""

    Public ProductType As String = "Standard"
    Public SecPassword As String = "YOUR_SECURITY_PASSWORD"
    Public SMSTitle As String = "JalveTo"
    Public comaddress, comcity, acadamicyear As String

    ''' <summary>
    ''' Splits each entry of the form "name^width^readonly" into NameArr, WidthArr and ReadOnlyArr.
    ''' FieldNos is the last index, not a count, so ColumnArr needs FieldNos+1 entries. Each entry
    ''' must contain two carets, or Mid gets a negative length and throws. Example: "Roll
    ''' No^80^True" gives Pos 8, name "Roll No", H "80^True", SclPos 3, width "80", read-only True.
    ''' </summary>
    Public Sub GridColumnNames_Set(ByVal ColumnArr() As String, ByVal FieldNos As Integer)
        Dim Pos, SclPos, I As Integer
        Dim e As String
        Dim H As String = ""
        ReDim NameArr(FieldNos)
        ReDim WidthArr(FieldNos)
        ReDim ReadOnlyArr(FieldNos)
        For I = 0 To FieldNos
            Pos = InStr(ColumnArr(I), "^")
            NameArr(I) = Mid(Trim(ColumnArr(I)), 1, Pos - 1)
            H = Mid(Trim(ColumnArr(I)), Pos + 1, Len(ColumnArr(I)))

            SclPos = InStr(H, "^")
            WidthArr(I) = Mid(Trim(H), 1, SclPos - 1)

            e = Mid(Trim(H), SclPos + 1, Len(H))
            ' Only the exact text "True" marks a column read-only; anything else, including an
            ' empty third part, gives False.
            If e = "True" Then ReadOnlyArr(I) = True Else ReadOnlyArr(I) = False
        Next
    End Sub

    'Execute Query using Ole Db Command
    Public Sub CreateMyOleDbCommand(ByVal myExecuteQuery As String)
        ' Runs one non-query statement on myCmd inside its own transaction on myCon. It commits on
        ' success, rolls back and rethrows the original exception on any error, and disposes the
        ' transaction either way. myCon must be open and myCmd bound to it.
        Dim mytrans As OleDbTransaction
        ' Started before the Try, so a failure to begin never reaches Rollback or Dispose on an
        ' unassigned transaction.
        mytrans = myCon.BeginTransaction()
        Try
            ' OleDb requires a command on a connection with a pending local transaction to carry
            ' that transaction, or ExecuteNonQuery throws.
            myCmd.Transaction = mytrans
            myCmd.CommandText = myExecuteQuery
            myCmd.ExecuteNonQuery()
            mytrans.Commit()
        Catch
            mytrans.Rollback()
            Throw
        Finally
            mytrans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Selects the filler in Items_Add_Query and the check in Control_NullCheck. TextBox is handled
    ''' only by Control_NullCheck; Items_Add_Query runs the query but calls no filler for it.
    ''' </summary>
    Public Enum ControlNameAddEnum
        ListBox = 1
        ListView = 2
        ComboBox = 3
        CheckedListBox = 4
        TextBox = 5
    End Enum

    'Control refresh for List View,list Box,Combo Box, Checked List Box
    Public Sub ListBox_Refresh(ByVal ListBoxName As ListBox)
        ' Made visible before clearing, so a control hidden earlier reappears when it is refilled.
        ListBoxName.Visible = True
        ListBoxName.Items.Clear()
    End Sub
    Public Sub ListView_Refresh(ByVal ListViewName As ListView)
        ListViewName.Visible = True
        ListViewName.Items.Clear()
    End Sub
    Public Sub ComboBox_Refresh(ByVal ComboBoxName As ComboBox)
        ComboBoxName.Visible = True
        ComboBoxName.Items.Clear()
    End Sub
    Public Sub CheckedListBox_Refresh(ByVal CheckedListBoxName As CheckedListBox)
        CheckedListBoxName.Visible = True
        CheckedListBoxName.Items.Clear()
    End Sub

    'Add Items to List Box with one column
    Public Sub ListBox_Items_Add(ByVal ListBoxName As ListBox, ByVal FieldNo As Integer)
        ' Adds column FieldNo of every remaining row of myReader as text. The reader must already
        ' be executed, as Items_Add_Query does. It is closed in Finally even if a read fails, so
        ' the connection is free for the next command.
        ListBox_Refresh(ListBoxName)
        Try
            ListBoxName.BeginUpdate() 'To Reduce loading time
            'Selected Values from Reader are stored to the List Box
            While myReader.Read
                ListBoxName.Items.Add(myReader(FieldNo).ToString)
            End While
            ListBoxName.EndUpdate()
        Finally
            myReader.Close()
        End Try
    End Sub

    'Add Items to Checked List Box with one column
    Public Sub CheckedListBox_Items_Add(ByVal CheckedListBoxName As ListBox, ByVal FieldNo As Integer)
        ' The parameter is a ListBox; a CheckedListBox is passed through because it derives from
        ' ListBox, which is also why ListBox_Refresh serves here.
        ListBox_Refresh(CheckedListBoxName)
        Try
            CheckedListBoxName.BeginUpdate() 'To Reduce loading time
            'Selected Values from Reader are stored to the List Box
            While myReader.Read
                CheckedListBoxName.Items.Add(myReader(FieldNo).ToString)
            End While
            CheckedListBoxName.EndUpdate()
        Finally
            myReader.Close()
        End Try
    End Sub

    'Add Items to List View with multiple columns
    Public Sub ListView_Items_Add(ByVal ListViewName As ListView, ByVal FieldNo As Integer, ByVal No_of_Items As Integer)
        ' Builds one row per record: column 0 becomes the item text and columns 1 through
        ' No_of_Items become sub-items. For example, No_of_Items 2 shows columns 0, 1 and 2, so
        ' the query must return at least No_of_Items+1 columns.
        ListView_Refresh(ListViewName)
        Try
            While myReader.Read
                'Selected Values from Reader are stored to item 0 and 2 using SubItems report generation
                Dim fInfo As ListViewItem
                ' Provider date columns are shown as dd/MM/yyyy whatever the current culture; a
                ' null in such a column makes Convert.ToDateTime throw.
                If myReader.GetDataTypeName(0) = "DBTYPE_DATE" Then
                    Dim staffIDate As Date = Convert.ToDateTime(myReader(0))
                    fInfo = New ListViewItem(staffIDate.ToString("dd/MM/yyyy"), 0)
                Else
                    fInfo = New ListViewItem(myReader(0).ToString, 0)
                End If

                'For adding more sub items to display values from reader if No of items is more than one (Displaying more columns in grid)    
                If No_of_Items >= 1 Then
                    For I As Integer = 1 To No_of_Items
                        If myReader.GetDataTypeName(I) = "DBTYPE_DATE" Then
                            Dim staffIDate As Date = Convert.ToDateTime(myReader(I))
                            fInfo.SubItems.Add(staffIDate.ToString("dd/MM/yyyy"))
                        Else
                            fInfo.SubItems.Add(myReader(I).ToString)
                        End If
                    Next
                End If
                'Adds array of Items to List View
                ListViewName.Items.AddRange(New ListViewItem() {fInfo})
            End While

        Finally
            myReader.Close()
        End Try
    End Sub

    'Add Items to Combo Box with one column
    Public Sub ComboBox_Items_Add(ByVal ComboBoxName As ComboBox, ByVal FieldNo As Integer, Optional ByVal SelectItem As Boolean = True)
        ' Puts a blank entry at index 0 before the rows, so Items.Count is always at least 1. With
        ' SelectItem True the blank is selected.
        ComboBox_Refresh(ComboBoxName)
        ComboBoxName.Items.Add("")
        Try
            ComboBoxName.BeginUpdate() 'To Reduce loading time
            While myReader.Read
                'Selected Values from Reader are stored to the Combo Box
                ComboBoxName.Items.Add(myReader(FieldNo).ToString)
            End While
            ComboBoxName.EndUpdate()
            If SelectItem = True Then
                If ComboBoxName.Items.Count > 0 Then
                    ComboBoxName.SelectedIndex = 0
                End If
            End If
        Finally
            myReader.Close()
            ' Runs after any SelectItem choice. When exactly one row was read (blank plus one
            ' item), that row at index 1 is selected. Example: one row "A" gives items {"", "A"}
            ' and SelectedIndex 1.
            If ComboBoxName.Items.Count = 2 Then
                ComboBoxName.SelectedIndex = 1
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Closes the previous reader first, so myReader must already have been assigned once.
    ''' ControlName is narrowed to the type the enum names; a mismatched pair throws
    ''' InvalidCastException. The combo path passes SelectItem False, so the blank stays unselected
    ''' unless exactly one row comes back.
    ''' </summary>
    Public Sub Items_Add_Query(ByVal MyListViewQuery As String, ByVal ControlName As Control, ByVal FieldNo As Integer, ByVal ControlEnum As ControlNameAddEnum, Optional ByVal No_of_Items As Integer = 1)
        myReader.Close()
        myCmd.CommandText = MyListViewQuery
        myReader = myCmd.ExecuteReader()
        Select Case ControlEnum
            Case ControlNameAddEnum.ListBox
                ListBox_Items_Add(ControlName, FieldNo)
            Case ControlNameAddEnum.ListView
                ListView_Items_Add(ControlName, FieldNo, No_of_Items)
            Case ControlNameAddEnum.ComboBox
                ComboBox_Items_Add(ControlName, FieldNo, False)
            Case ControlNameAddEnum.CheckedListBox
                CheckedListBox_Items_Add(ControlName, FieldNo)
        End Select
    End Sub

    ''' <summary>
    ''' Resets an input control: colour, enabled state and an empty text.
    ''' </summary>
    Public Sub Control_Properties(ByVal ControlName As Control, ByVal Con_BackColor As Color, ByVal Con_Enable As Boolean)
        ControlName.BackColor = Con_BackColor
        ControlName.Enabled = Con_Enable
        ControlName.Text = ""
    End Sub

    ''' <summary>
    ''' Returns True when the control's Text is empty, otherwise the default False. Only the TextBox
    ''' case moves focus to the control. Any other enum value returns False. Text of a single space
    ''' counts as filled.
    ''' </summary>
    Public Function Control_NullCheck(ByVal ControlName As Control, ByVal ControlType As ControlNameAddEnum, ByVal ShowMsg As Boolean, Optional ByVal MsgControlName As String = "") As Boolean
        Select Case ControlType
            Case ControlNameAddEnum.TextBox
                If ControlName.Text = "" Then
                    Control_NullCheck = True
                    If ShowMsg = True Then
                        MessageBox.Show(MsgControlName & " should be filled", Application.CompanyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ControlName.Focus()
                    End If
                End If
            Case ControlNameAddEnum.ComboBox
                If ControlName.Text = "" Then
                    Control_NullCheck = True
                    If ShowMsg = True Then
                        MessageBox.Show(MsgControlName & " should be selected", Application.CompanyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
        End Select
    End Function

    ''' <summary>
    ''' Returns True when the box is unchecked, optionally telling the user it must be selected.
    ''' </summary>
    Public Function CheckBox_NullCheck(ByVal ControlName As CheckBox, ByVal ShowMsg As Boolean, Optional ByVal MsgControlName As String = "") As Boolean
        If ControlName.Checked = False Then
            CheckBox_NullCheck = True
            If ShowMsg = True Then
                MessageBox.Show(MsgControlName & " should be selected", Application.CompanyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Function

    'Control Fill for Text Box
    Public Sub DisplayRecordFill(ByVal DisplayControl As TextBox, ByVal Value As String, ByVal DataType As String)
        ' DataType is a full .NET type name such as "System.Int32". Numeric values equal to 0,
        ' such as "0" or "0.00", show as blank. Any other type name leaves the text unchanged.
        Select Case DataType
            Case "System.Int16", "System.Int32", "System.Int64", "System.Double", "System.Decimal", "System.Byte"
                If Value <> 0 Then
                    DisplayControl.Text = Value
                Else : DisplayControl.Text = ""
                End If
            Case "System.String", "System.DateTime"
                If Value <> "" Then
                    DisplayControl.Text = Value
                Else : DisplayControl.Text = ""
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chosen when the argument is typed DBNull, so a null field blanks the box instead of going
    ''' through the comparisons.
    ''' </summary>
    Public Sub DisplayRecordFill(ByVal DisplayControl As TextBox, ByVal Value As System.DBNull, ByVal DataType As String)
        DisplayControl.Text = ""
    End Sub

    'Control Fill for Combo Box
    Public Sub DisplayRecordFill(ByVal DisplayControl As ComboBox, ByVal Value As String, ByVal DataType As String)
        ' FindStringExact ignores case. The value is added as an item when nothing matches, so
        ' assigning Text can display it.
        If DisplayControl.FindStringExact(Value) < 0 Then
            DisplayControl.Items.Add(Value)
        End If
        Select Case DataType
            Case "System.Int16", "System.Int32", "System.Int64", "System.Double", "System.Decimal", "System.Byte"
                If Value <> 0 Then
                    DisplayControl.Text = Value
                Else
                    ' A blank item is ensured before Text is set to "", so the combo can show an
                    ' empty choice.
                    If DisplayControl.FindStringExact("") < 0 Then
                        DisplayControl.Items.Add("")
                    End If
                    DisplayControl.Text = ""
                End If
            Case "System.String", "System.DateTime"
                If Value <> "" Then
                    DisplayControl.Text = Value
                Else
                    If DisplayControl.FindStringExact("") < 0 Then
                        DisplayControl.Items.Add("")
                    End If
                    DisplayControl.Text = ""
                End If
        End Select
    End Sub

    Public Sub DisplayRecordFill(ByVal DisplayControl As ComboBox, ByVal Value As System.DBNull, ByVal DataType As String)
        If DisplayControl.FindStringExact("") < 0 Then
            DisplayControl.Items.Add("")
        End If
        DisplayControl.Text = ""
    End Sub

    'Control Fill for Date Time Picker
    Public Sub DisplayRecordFill(ByVal DisplayControl As DateTimePicker, ByVal Value As String)
        ' An empty value shows today's date; the ShortDate round trip drops the time part. A
        ' non-empty value must parse with CDate in the current culture.
        If Value <> "" Then
            DisplayControl.Value = CDate(Value)
        Else
            DisplayControl.Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))
        End If
    End Sub

    'Control Fill for Label
    Public Sub DisplayRecordFill(ByVal DisplayControl As Label, ByVal Value As String, ByVal DataType As String)
        Select Case DataType
            ' Same as the TextBox version, except System.Byte is not listed, so Byte fields leave
            ' the label unchanged.
            Case "System.Int16", "System.Int32", "System.Int64", "System.Double", "System.Decimal"
                If Value <> 0 Then
                    DisplayControl.Text = Value
                Else : DisplayControl.Text = ""
                End If
            Case "System.String", "System.DateTime"
                If Value <> "" Then
                    DisplayControl.Text = Value
                Else : DisplayControl.Text = ""
                End If
        End Select
    End Sub

    Public Sub DisplayRecordFill(ByVal DisplayControl As Label, ByVal Value As System.DBNull, ByVal DataType As String)
        DisplayControl.Text = ""
    End Sub

    'Control Fill for Check Box
    Public Sub DisplayRecordFill(ByVal DisplayControl As CheckBox, ByVal Value As String, ByVal CheckedValue As String)
        ' Checked only when the value equals CheckedValue exactly, for example "Yes" against
        ' "Yes".
        If Value = CheckedValue Then
            DisplayControl.Checked = True
        Else
            DisplayControl.Checked = False
        End If
    End Sub

    Public Sub DisplayRecordFill(ByVal DisplayControl As CheckBox, ByVal Value As System.DBNull, ByVal CheckedValue As String)
        DisplayControl.Checked = False
    End Sub

    Public Sub DisplayRecordFill(ByVal DisplayControl1 As RadioButton, ByVal DisplayControl2 As RadioButton, ByVal Value As String)
        ' Matches the value against each button's caption in order. The last button is the
        ' fallback for any unmatched value, including an empty one.
        If DisplayControl1.Text = Value Then
            DisplayControl1.Checked = True
        Else : DisplayControl2.Checked = True
        End If
    End Sub

    Public Sub DisplayRecordFill(ByVal DisplayControl1 As RadioButton, ByVal DisplayControl2 As RadioButton, ByVal DisplayControl3 As RadioButton, ByVal Value As String)
        If DisplayControl1.Text = Value Then
            DisplayControl1.Checked = True
        ElseIf DisplayControl2.Text = Value Then
            DisplayControl2.Checked = True
        Else
            DisplayControl3.Checked = True
        End If
    End Sub

    Public Sub DisplayRecordFill(ByVal DisplayControl1 As RadioButton, ByVal DisplayControl2 As RadioButton, ByVal DisplayControl3 As RadioButton, ByVal DisplayControl4 As RadioButton, _
                                 ByVal Value As String)
        If DisplayControl1.Text = Value Then
            DisplayControl1.Checked = True
        ElseIf DisplayControl2.Text = Value Then
            DisplayControl2.Checked = True
        ElseIf DisplayControl3.Text = Value Then
            DisplayControl3.Checked = True
        Else
            DisplayControl4.Checked = True
        End If
    End Sub

    Public Sub DisplayRecordFill(ByVal DisplayControl1 As RadioButton, ByVal DisplayControl2 As RadioButton, ByVal DisplayControl3 As RadioButton, ByVal DisplayControl4 As RadioButton, _
                                 ByVal DisplayControl5 As RadioButton, ByVal Value As String)
        If DisplayControl1.Text = Value Then
            DisplayControl1.Checked = True
        ElseIf DisplayControl2.Text = Value Then
            DisplayControl2.Checked = True
        ElseIf DisplayControl3.Text = Value Then
            DisplayControl3.Checked = True
        ElseIf DisplayControl4.Text = Value Then
            DisplayControl4.Checked = True
        Else
            DisplayControl5.Checked = True
        End If
    End Sub
    'Total Control Null Check
    Public Sub ControlNullCheck(ByVal ControlName() As TextBox)
        ' Replaces each empty text with a single space; Control_NullCheck then treats these boxes
        ' as filled.
        For I As Integer = 0 To ControlName.Length - 1
            If ControlName(I).Text = "" Then
                ControlName(I).Text = " "
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns 1 when the query yields at least one row, else 0. Only the first row is read, and
    ''' myReader is closed on both paths.
    ''' </summary>
    Public Function checkrecordexist(ByVal myquery As String) As Integer
        myCmd.CommandText = myquery
        myReader = myCmd.ExecuteReader()
        While myReader.Read
            checkrecordexist = 1
            myReader.Close()
            Exit Function
        End While
        myReader.Close()
        checkrecordexist = 0
    End Function
    Public Function rcnocheck(ByVal rcno As String) As Boolean
        ' Replaces the shared myCmd with a new command on myCon. The positional "?" gets rcno,
        ' with Nothing turned into "", and the count is converted to Integer.
        myCmd = New OleDbCommand("select count(*) from formone where rcno=?", myCon)
        myCmd.Parameters.AddWithValue("?", If(rcno, ""))
        Dim recexist As Integer
        recexist = myCmd.ExecuteScalar
        ' Cleared so the next query that reuses myCmd by setting CommandText doesn't carry a
        ' leftover parameter.
        myCmd.Parameters.Clear()
        If recexist > 0 Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function chkreceiptno(ByVal receiptno As String) As Boolean
        myCmd = New OleDbCommand("select count(*) from fees where receiptno=?", myCon)
        myCmd.Parameters.AddWithValue("?", If(receiptno, ""))
        Dim recexist As Integer
        recexist = myCmd.ExecuteScalar
        myCmd.Parameters.Clear()
        If recexist > 0 Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function receiptnodetails(ByVal rcno As String, ByVal feetype As String, ByVal dt As Date) As String
        ' The date is written into the SQL text through its default string form, so the matching
        ' depends on the current culture's date format. It returns the first matching fee as
        ' "receiptno*amount*remarks", for example "R12*500*paid", or "" when none match.
        myCmd = New OleDbCommand("select receiptno,amount,remarks from fees where rcno=? and transtype=? and receiptdt=datevalue(""" & dt & """)", myCon)
        myCmd.Parameters.AddWithValue("?", If(rcno, ""))
        myCmd.Parameters.AddWithValue("?", If(feetype, ""))
        myReader = myCmd.ExecuteReader()
        ' Safe after ExecuteReader, because the parameters have already been used.
        myCmd.Parameters.Clear()
        Try
            While myReader.Read
                ' Returning here still runs Finally, so the reader is closed on both the found and
                ' not-found paths.
                Return myReader(0) & "*" & myReader(1) & "*" & myReader(2)
            End While
        Finally
            myReader.Close()
        End Try
        Return ""
    End Function
    Public Function feeentry(ByVal rcno As String, ByVal trans As String, ByVal dt As Date, ByVal receiptno As String, ByVal fee As Double, _
    ByVal remark As String) As Boolean
        ' OleDb binds "?" markers by position, so the four parameters must be added in the column
        ' order rcno, transtype, receiptno, remarks. The date and the Val(fee) amount are written
        ' into the SQL text instead. Errors propagate as exceptions.
        myCmd = New OleDbCommand("Insert into fees(rcno,transtype,receiptdt,receiptno,amount,remarks) Values(?,?,'" & dt & "',?," & Val(fee) & ",?)", myCon)
        myCmd.Parameters.AddWithValue("?", If(rcno, ""))
        myCmd.Parameters.AddWithValue("?", If(trans, ""))
        myCmd.Parameters.AddWithValue("?", If(receiptno, ""))
        myCmd.Parameters.AddWithValue("?", If(remark, ""))
        myCmd.ExecuteNonQuery()
        myCmd.Parameters.Clear()
        Return True
    End Function
    ''' <summary>
    ''' Adds one column per name, with the type taken from the parallel array ("String", "Double",
    ''' "Int32" or "Date"). Both arrays need the same length. Any other type name leaves myColName
    ''' as the previous column or Nothing, and Columns.Add then throws.
    ''' </summary>
    Public Sub DataTableColumnsAdd(ByVal myDataTable As DataTable, ByVal arrdtColName() As String, ByVal arrdtColType() As String)
        Dim myColName As DataColumn
        For I As Integer = 0 To UBound(arrdtColName)
            Select Case arrdtColType(I)
                Case "String"
                    myColName = New DataColumn(arrdtColName(I), GetType(System.String))
                Case "Double"
                    myColName = New DataColumn(arrdtColName(I), GetType(System.Double))
                Case "Int32"
                    myColName = New DataColumn(arrdtColName(I), GetType(System.Int32))
                Case "Date"
                    myColName = New DataColumn(arrdtColName(I), GetType(System.DateTime))
            End Select
            myDataTable.Columns.Add(myColName)
        Next
    End Sub
    Public Function examgrade()
    End Function
    Public Sub PrintCom(ByVal File As String)
        ' Closes file number 1 first, so an earlier handle with that number cannot block the
        ' FileOpen below.
        FileClose(1)
        FileOpen(1, Application.StartupPath + "\Report.bat", OpenMode.Output)
        ' The batch sends the named file, relative to the startup folder, to the PRN device as raw
        ' text.
        PrintLine(1, "type " & Application.StartupPath & "\" & File & " > prn")
        FileClose(1)
        ' Wait is False, so this returns while the batch may still be running; another call writes
        ' the batch file again.
        Shell(Application.StartupPath + "\Report.bat", AppWinStyle.MinimizedFocus, False)
    End Sub
    'for laser printer
    Public Sub PrintComLaser(ByVal File As String)
        ' Prints Report.txt from the startup folder through the shell "print" verb, with a hidden
        ' window, and does not wait for the printing process to finish.
        Dim process As New System.Diagnostics.Process()
        process.StartInfo.FileName = Application.StartupPath + "\Report.txt"
        process.StartInfo.Verb = "print"
        process.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        process.Start()

    End Sub
End Module
