' Saves, edits, deletes and reads store-usage bills, and prints four reports built from them. A
' bill is kept in three tables: one header row in store_usage, its item lines in store_details
' keyed by store_usage_id, and two rows of type "JV" in Vouchers that share the header's
' acc_transNo. Insert, Modify and Delete do all of a bill's writes in one OleDb transaction on a
' connection they open themselves. Modify needs the acc_transNo that GetStoreById reads back, so a
' bill is loaded before it is edited. The report subs fill a DataTable, pass column settings to
' the shared DataTablePrint, print, and then open ReportViewerForm.
Imports System.Data.OleDb

''' <summary>
''' The class keeps no fields, and every member is Shared. Each call gets a new connection from
''' ConnectionClass.GetConnection, so one call never sees state left by another.
''' </summary>
Public Class StoreUsageClass

    ''' <summary>
    ''' Creates a bill and returns 1 on success, taken from the last voucher insert, or -1 if
    ''' InsertRecord.trans_id already names a row. InsertRecord.trans_id is used only for that
    ''' duplicate check. The stored id is worked out again inside the transaction from
    ''' max(trans_id), so it can differ from the number shown to the user.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As StoreUsageClass_Properties, ByVal myList As List(Of StoreDetailsClass_Properties)) As Integer

        Using myConn As OleDbConnection = ConnectionClass.GetConnection()

            ' OleDb binds parameters by the order they are added, not by name. In every command
            ' here, the AddWithValue calls must follow the order of the placeholders in the SQL.
            Dim myCmd As OleDbCommand = New OleDbCommand("Select trans_id from store_usage Where trans_id=@trans_id", myConn)
            myCmd.Parameters.AddWithValue("@trans_id", InsertRecord.trans_id)
            myConn.Open()

            Dim Max_Id As Object = myCmd.ExecuteScalar()
            ' ExecuteScalar returns Nothing when the query yields no row, so Nothing means the
            ' trans_id is free.
            If Max_Id Is Nothing Then
                ' The transaction starts only after the duplicate check. Every command after this
                ' point must be given myTrans, or OleDb refuses to run it on this connection.
                Dim myTrans As OleDbTransaction = myConn.BeginTransaction()
                myCmd = New OleDbCommand("Select max(trans_id) from store_usage", myConn, myTrans)
                Dim MaxObj = myCmd.ExecuteScalar()
                Dim newStoreId As Integer
                ' max() over an empty table gives DBNull, not Nothing, so the first bill gets id
                ' 1. If the largest trans_id is 41, the new id is 42.
                If IsDBNull(MaxObj) Then
                    newStoreId = 1
                Else
                    newStoreId = Convert.ToInt32(MaxObj) + 1
                End If
                Dim newTransNo As Integer
                ' Journal numbers are counted only among "JV" vouchers. If the highest JV transNo
                ' is 17, this bill's voucher pair gets 18. Other voucher types keep their own
                ' numbering.
                myCmd = New OleDbCommand("Select max(transNo) from Vouchers Where transType=@transType", myConn, myTrans)
                myCmd.Parameters.AddWithValue("@transType", "JV")
                Dim MaxObj2 = myCmd.ExecuteScalar()
                If IsDBNull(MaxObj2) Then
                    newTransNo = 1
                Else
                    newTransNo = Convert.ToInt32(MaxObj2) + 1
                End If

                myCmd = New OleDbCommand("Insert into store_usage(trans_id, tdate, adm_no, bill_amt, discount, tax, remarks, acc_transNo) values(@trans_id, @tdate, @adm_no, @bill_amt, @discount, @tax, @remarks, @acc_transNo)", myConn, myTrans)
                myCmd.Parameters.AddWithValue("@trans_id", newStoreId)
                myCmd.Parameters.AddWithValue("@tdate", InsertRecord.tdate)
                myCmd.Parameters.AddWithValue("@adm_no", InsertRecord.adm_no)
                myCmd.Parameters.AddWithValue("@bill_amt", InsertRecord.bill_amt)
                myCmd.Parameters.AddWithValue("@discount", InsertRecord.discount)
                myCmd.Parameters.AddWithValue("@tax", InsertRecord.tax)
                myCmd.Parameters.AddWithValue("@remarks", InsertRecord.remarks)
                ' acc_transNo is what Modify, GetStoreById, Delete and the reports use to find
                ' this bill's voucher rows.
                myCmd.Parameters.AddWithValue("@acc_transNo", newTransNo)
                Dim rowsAffected As Long = myCmd.ExecuteNonQuery()

                ' Every line is written with the newly computed id, whatever store_usage_id the
                ' caller set on it. An empty list still saves the header and the vouchers.
                For Each d As StoreDetailsClass_Properties In myList
                    myCmd = New OleDbCommand("Insert into store_details(store_usage_id, item_code, qty, rate) values(@store_usage_id, @item_code, @qty, @rate)", myConn, myTrans)
                    myCmd.Parameters.AddWithValue("@store_usage_id", newStoreId)
                    myCmd.Parameters.AddWithValue("@item_code", d.item_code)
                    myCmd.Parameters.AddWithValue("@qty", d.qty)
                    myCmd.Parameters.AddWithValue("@rate", d.rate)
                    rowsAffected = myCmd.ExecuteNonQuery()
                Next

                'Insert in Voucher table
                myCmd = New OleDbCommand("Insert into Vouchers(transNo, transType, tDate, debit, credit, amount, narration) values(@transNo, @transType, @tDate, @debit, @credit, @amount, @narration)", myConn, myTrans)
                myCmd.Parameters.AddWithValue("@transNo", newTransNo)
                myCmd.Parameters.AddWithValue("@transType", "JV")
                myCmd.Parameters.AddWithValue("@tDate", InsertRecord.tdate)
                ' This is the debit leg. Its credit is fixed at 0, and Modify and GetStoreById
                ' find it by that zero. The debit column holds the value that the reports compare
                ' with SaleId.
                myCmd.Parameters.AddWithValue("@debit", InsertRecord.Debit)
                myCmd.Parameters.AddWithValue("@credit", 0)
                myCmd.Parameters.AddWithValue("@amount", InsertRecord.Amount)
                myCmd.Parameters.AddWithValue("@narration", "")
                rowsAffected = myCmd.ExecuteNonQuery()

                'Insert second entry
                myCmd = New OleDbCommand("Insert into Vouchers(transNo, transType, tDate, debit, credit, amount, narration) values(@transNo, @transType, @tDate, @debit, @credit, @amount, @narration)", myConn, myTrans)
                myCmd.Parameters.AddWithValue("@transNo", newTransNo)
                myCmd.Parameters.AddWithValue("@transType", "JV")
                myCmd.Parameters.AddWithValue("@tDate", InsertRecord.tdate)
                ' This is the credit leg, marked by debit = 0. Both legs carry the same Amount.
                myCmd.Parameters.AddWithValue("@debit", 0)
                myCmd.Parameters.AddWithValue("@credit", InsertRecord.Credit)
                myCmd.Parameters.AddWithValue("@amount", InsertRecord.Amount)
                myCmd.Parameters.AddWithValue("@narration", "")
                rowsAffected = myCmd.ExecuteNonQuery()
                ' Nothing is kept before this Commit. An exception in any earlier step leaves the
                ' transaction uncommitted, and End Using closes the connection without saving it.
                myTrans.Commit()

                ' rowsAffected holds only the count from the last voucher insert, so success reads
                ' as 1, not as the total number of rows written.
                Insert = Convert.ToInt32(rowsAffected)
            Else
                ' The message is shown from the data layer itself. Callers receive -1 and should
                ' not show a second message.
                MessageBox.Show("Store Usage already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Insert = -1
            End If

        End Using

    End Function

    ''' <summary>
    ''' Predicts the next bill number for display. It opens no transaction, and Insert computes its
    ''' own id, so the two can differ if another bill is saved in between.
    ''' </summary>
    Public Shared Function Max_StoreId() As Integer

        Using myConn As OleDbConnection = ConnectionClass.GetConnection()
            Dim myCmd As OleDbCommand = New OleDbCommand("Select max(trans_id) from store_usage", myConn)
            myConn.Open()
            Dim Max_Id As Object = myCmd.ExecuteScalar()
            ' An empty table makes max() return DBNull, giving 1. If the largest trans_id is 9,
            ' the result is 10.
            If IsDBNull(Max_Id) Then
                Return 1
            Else
                Return Convert.ToInt32(Max_Id) + 1
            End If
        End Using

    End Function

    ''' <summary>
    ''' Updates a bill's header, both voucher legs and the changed lines, and returns the row count
    ''' of the last statement run, or -1 if the bill is not found. An empty myList returns the
    ''' header update count, normally 1.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As StoreUsageClass_Properties, ByVal myList As List(Of StoreDetailsClass_Properties)) As Integer

        Using myConn As OleDbConnection = ConnectionClass.GetConnection()

            Dim myCmd As OleDbCommand = New OleDbCommand("Select trans_id from store_usage Where trans_id=@trans_id", myConn)
            myCmd.Parameters.AddWithValue("@trans_id", ModifyRecord.trans_id)
            myConn.Open()

            Dim Max_Id As Object = myCmd.ExecuteScalar()
            ' A non-Nothing result means a row with this trans_id exists. Only then is anything
            ' written.
            If Not Max_Id Is Nothing Then
                Dim myTrans As OleDbTransaction = myConn.BeginTransaction()
                ' trans_id and acc_transNo are not changed, so the link from the header to its
                ' vouchers stays as Insert set it.
                myCmd = New OleDbCommand("Update store_usage set tdate=@tdate, adm_no=@adm_no, bill_amt=@bill_amt, discount=@discount, tax=@tax, remarks=@remarks Where trans_id=@trans_id", myConn, myTrans)
                myCmd.Parameters.AddWithValue("@tdate", ModifyRecord.tdate)
                myCmd.Parameters.AddWithValue("@adm_no", ModifyRecord.adm_no)
                myCmd.Parameters.AddWithValue("@bill_amt", ModifyRecord.bill_amt)
                myCmd.Parameters.AddWithValue("@discount", ModifyRecord.discount)
                myCmd.Parameters.AddWithValue("@tax", ModifyRecord.tax)
                myCmd.Parameters.AddWithValue("@remarks", ModifyRecord.remarks)
                myCmd.Parameters.AddWithValue("@trans_id", ModifyRecord.trans_id)
                Dim rowsAffected As Long = myCmd.ExecuteNonQuery()

                'Update Debit Entry
                myCmd = New OleDbCommand("Update Vouchers set debit=@debit, amount=@amount Where transNo=@transNo and transType=@transType and credit=0", myConn, myTrans)
                ' ModifyRecord.acc_transNo must come from the stored header, as GetStoreById fills
                ' it. The legs are told apart only by which side is 0, so both Debit and Credit
                ' should be nonzero for each update to reach exactly one row.
                myCmd.Parameters.AddWithValue("@debit", ModifyRecord.Debit)
                myCmd.Parameters.AddWithValue("@amount", ModifyRecord.Amount)
                myCmd.Parameters.AddWithValue("@transNo", ModifyRecord.acc_transNo)
                myCmd.Parameters.AddWithValue("@transType", "JV")
                myCmd.ExecuteNonQuery()

                'Update Credit entry
                myCmd = New OleDbCommand("Update Vouchers set credit=@credit, amount=@amount Where transNo=@transNo and transType=@transType and debit=0", myConn, myTrans)
                myCmd.Parameters.AddWithValue("@credit", ModifyRecord.Credit)
                myCmd.Parameters.AddWithValue("@amount", ModifyRecord.Amount)
                myCmd.Parameters.AddWithValue("@transNo", ModifyRecord.acc_transNo)
                myCmd.Parameters.AddWithValue("@transType", "JV")
                myCmd.ExecuteNonQuery()

                ' Each line says what to do through RecordType: Add inserts it, Modify rewrites it
                ' by its own trans_id, and Delete removes it by trans_id. Lines not touched by the
                ' user should not be passed.
                For Each d As StoreDetailsClass_Properties In myList
                    If d.RecordType = RecordType.Add Then
                        ' New lines take store_usage_id from the line object itself, so the caller
                        ' must set it to the bill's trans_id.
                        myCmd = New OleDbCommand("Insert into store_details(store_usage_id, item_code, qty, rate) values(@store_usage_id, @item_code, @qty, @rate)", myConn, myTrans)
                        myCmd.Parameters.AddWithValue("@purchase_id", d.store_usage_id)
                        myCmd.Parameters.AddWithValue("@item_code", d.item_code)
                        myCmd.Parameters.AddWithValue("@qty", d.qty)
                        myCmd.Parameters.AddWithValue("@rate", d.rate)
                    ElseIf d.RecordType = RecordType.Modify Then
                        ' The line's trans_id is the primary key of the store_details row, not the
                        ' bill id, and GetStoreById fills it.
                        myCmd = New OleDbCommand("Update store_details set store_usage_id=@store_usage_id, item_code=@item_code, qty=@qty, rate=@rate where trans_id=@trans_id", myConn, myTrans)
                        myCmd.Parameters.AddWithValue("@store_usage_id", d.store_usage_id)
                        myCmd.Parameters.AddWithValue("@item_code", d.item_code)
                        myCmd.Parameters.AddWithValue("@qty", d.qty)
                        myCmd.Parameters.AddWithValue("@rate", d.rate)
                        myCmd.Parameters.AddWithValue("@trans_id", d.trans_id)
                    ElseIf d.RecordType = RecordType.Delete Then
                        myCmd = New OleDbCommand("Delete from store_details where trans_id=@trans_id", myConn, myTrans)
                        myCmd.Parameters.AddWithValue("@trans_id", d.trans_id)
                    End If
                    ' One ExecuteNonQuery serves all three branches, and rowsAffected is
                    ' overwritten each time. Only the last line's count reaches the return value.
                    rowsAffected = myCmd.ExecuteNonQuery()
                Next
                myTrans.Commit()

                Modify = Convert.ToInt32(rowsAffected)
            Else
                MessageBox.Show("Invalid Store", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Modify = -1
            End If

        End Using

    End Function

    ''' <summary>
    ''' Removes the header, every line with this store_usage_id and every JV row with this
    ''' transNo, which is both legs of a bill made by Insert. Nothing checks that the bill exists.
    ''' The return value is the number of voucher rows deleted, normally 2.
    ''' </summary>
    Public Shared Function Delete(ByVal Store_Id As Integer, ByVal AccTransNo As Integer) As Integer

        Using myConn As OleDbConnection = ConnectionClass.GetConnection()
            myConn.Open()
            ' The three deletes share one transaction. A failure before Commit leaves all three
            ' tables unchanged.
            Dim myTrans As OleDbTransaction = myConn.BeginTransaction()

            'Delete from main table
            Dim myCmd As New OleDbCommand("Delete from store_usage Where trans_id=@trans_id", myConn, myTrans)
            myCmd.Parameters.AddWithValue("@trans_id", Store_Id)
            Dim rowsAffected As Long = myCmd.ExecuteNonQuery()

            'Delete from details table
            myCmd = New OleDbCommand("Delete from store_details Where store_usage_id=@store_usage_id", myConn, myTrans)
            myCmd.Parameters.AddWithValue("@store_usage_id", Store_Id)
            rowsAffected = myCmd.ExecuteNonQuery()

            'Delete from voucher table
            myCmd = New OleDbCommand("Delete from Vouchers Where transNo=@transNo and transType=@transType", myConn, myTrans)
            myCmd.Parameters.AddWithValue("@transNo", AccTransNo)
            myCmd.Parameters.AddWithValue("@transType", "JV")
            ' Deleting by transNo and "JV" removes both legs at once. This count is the one
            ' returned.
            rowsAffected = myCmd.ExecuteNonQuery()
            myTrans.Commit()

            Delete = Convert.ToInt32(rowsAffected)
        End Using

    End Function

    ''' <summary>
    ''' Returns the header with Debit and Credit filled from its vouchers, or Nothing if Store_Id is
    ''' not found. Items is replaced with the bill's lines only when the header exists, so on
    ''' Nothing the caller's list stays as it was.
    ''' </summary>
    Public Shared Function GetStoreById(ByVal Store_Id As Integer, ByRef Items As List(Of StoreDetailsClass_Properties)) As StoreUsageClass_Properties

        Using myConn As OleDbConnection = ConnectionClass.GetConnection()

            Dim myCmd As OleDbCommand = New OleDbCommand("Select * from store_usage Where trans_id=@trans_id", myConn)
            myCmd.Parameters.AddWithValue("@trans_id", Store_Id)
            myConn.Open()

            Using myReader As OleDbDataReader = myCmd.ExecuteReader()
                ' trans_id is the key, so at most one row comes back and only the first is read.
                If myReader.HasRows() Then
                    myReader.Read()
                    Dim myProp As New StoreUsageClass_Properties
                    With myProp
                        .trans_id = Convert.ToInt32(myReader.Item("trans_id"))
                        .tdate = Convert.ToDateTime(myReader.Item("tdate"))
                        .adm_no = myReader.Item("adm_no").ToString()
                        .bill_amt = Convert.ToDouble(myReader.Item("bill_amt"))
                        .discount = Convert.ToDouble(myReader.Item("discount"))
                        .tax = Convert.ToDouble(myReader.Item("tax"))
                        .remarks = myReader.Item("remarks").ToString
                        ' Only the header field is read here. The voucher legs are looked up next
                        ' by this number.
                        .acc_transNo = Convert.ToDouble(myReader.Item("acc_transNo"))
                    End With

                    'Fill credit
                    myCmd = New OleDbCommand("Select credit from Vouchers Where transNo=@transNo and transType=@transType and debit=0", myConn)
                    ' The credit leg is the JV row whose debit is 0. If no such row exists,
                    ' ExecuteScalar gives Nothing and Credit keeps its default.
                    myCmd.Parameters.AddWithValue("@transNo", myProp.acc_transNo)
                    myCmd.Parameters.AddWithValue("@transType", "JV")
                    Dim obj = myCmd.ExecuteScalar()
                    If Not obj Is Nothing Then myProp.Credit = Convert.ToInt32(obj)

                    'Fill debit
                    myCmd = New OleDbCommand("Select debit from Vouchers Where transNo=@transNo and transType=@transType and credit=0", myConn)
                    myCmd.Parameters.AddWithValue("@transNo", myProp.acc_transNo)
                    myCmd.Parameters.AddWithValue("@transType", "JV")
                    obj = myCmd.ExecuteScalar()
                    ' The debit leg is found the same way, through credit = 0.
                    If Not obj Is Nothing Then myProp.Debit = Convert.ToInt32(obj)

                    'Get Details
                    myCmd = New OleDbCommand("Select s.trans_id, s.item_code, i.itemName, s.qty, s.rate from store_details s INNER JOIN item_master i ON s.item_code=i.itemCode Where s.store_usage_id=@store_usage_id", myConn)
                    ' The inner join drops any line whose item_code has no row in item_master, so
                    ' such lines are missing from Items. itemName comes from item_master for
                    ' display.
                    myCmd.Parameters.AddWithValue("@store_usage_id", Store_Id)
                    Using subReader As OleDbDataReader = myCmd.ExecuteReader()
                        ' A new list is created on each successful call, so lines from an earlier
                        ' bill never mix in.
                        Items = New List(Of StoreDetailsClass_Properties)
                        While subReader.Read()
                            Dim myDProp As New StoreDetailsClass_Properties
                            With myDProp
                                .trans_id = Convert.ToInt32(subReader.Item("trans_id"))
                                .item_code = Convert.ToInt32(subReader.Item("item_code"))
                                .itemName = subReader.Item("itemName").ToString()
                                .qty = Convert.ToDouble(subReader.Item("qty"))
                                .rate = Convert.ToDouble(subReader.Item("rate"))
                            End With
                            Items.Add(myDProp)
                        End While
                    End Using

                    GetStoreById = myProp
                Else
                    ' No header row was found.
                    GetStoreById = Nothing
                End If
            End Using

        End Using

    End Function

    ''' <summary>
    ''' Returns every header dated from FromDate to ToDate, both days included. The adapter opens
    ''' and closes the connection itself during Fill.
    ''' </summary>
    Public Shared Function GetStores(ByVal FromDate As Date, ByVal ToDate As Date) As DataSet

        Dim myDs As New DataSet
        ' Each Date is turned into text by VB's default conversion under the current culture and
        ' read back by DateValue. That text must be a date format the database can parse.
        Dim myAdapter As New OleDbDataAdapter("Select * from store_usage Where tdate between DateValue(""" & FromDate & """) and DateValue(""" & ToDate & """)", ConnectionClass.GetConnection())
        myAdapter.Fill(myDs)
        GetStores = myDs

    End Function
    ''' <summary>
    ''' Prints the bill lines in the date range, one row per line, with Amount = qty × rate; 2.5 at
    ''' 40 gives 100. A SaleId of -1 prints all bills. Any other value keeps only bills whose
    ''' acc_transNo matches a voucher with that debit value. SaleName appears only in the report
    ''' heading.
    ''' </summary>
    Public Shared Sub StoresDateWiseItem(ByVal SaleId As Integer, ByVal SaleName As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal StatusLabel As ToolStripStatusLabel, ByVal StatusProgressBar As ToolStripProgressBar)
        Dim myTable As New DataTable
        Dim myAdapter As OleDbDataAdapter
        If SaleId = -1 Then
            myAdapter = New OleDbDataAdapter("SELECT s.trans_id as BillNo, s.tdate as BillDate, i.ItemName, sd.Qty, sd.Rate, (sd.qty * sd.rate) as Amount from ((store_details sd INNER JOIN store_usage s ON sd.store_usage_id=s.trans_id) INNER JOIN item_master i ON sd.item_code=i.itemCode) Where s.tdate between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """)", ConnectionClass.GetConnection())
        Else
            ' The subquery checks debit against every voucher row, whatever its transType.
            myAdapter = New OleDbDataAdapter("SELECT s.trans_id as BillNo, s.tdate as BillDate, i.ItemName, sd.Qty, sd.Rate, (sd.qty * sd.rate) as Amount from ((store_details sd INNER JOIN store_usage s ON sd.store_usage_id=s.trans_id) INNER JOIN item_master i ON sd.item_code=i.itemCode) Where s.acc_transNo in (SELECT transNo from Vouchers where debit=@debit) and s.tdate between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """)", ConnectionClass.GetConnection())
            myAdapter.SelectCommand.Parameters.AddWithValue("@debit", SaleId)
        End If
        myAdapter.Fill(myTable)

        If myTable.Rows.Count > 0 Then
            ' Widths are set for six columns: BillNo, BillDate, ItemName, Qty, Rate and Amount.
            ' The SELECT must keep this column order.
            Dim columnWidths(myTable.Columns.Count - 1) As Integer
            columnWidths(0) = 10
            columnWidths(1) = 12
            columnWidths(2) = 30
            columnWidths(3) = 10
            columnWidths(4) = 10
            columnWidths(5) = 12
            ' Indexes are zero-based, as in columnWidths: 3 is Qty and 5 is Amount. Qty is shown
            ' with 1 decimal and Amount with 2.
            DataTablePrint.Col_Total(3)
            DataTablePrint.Col_Total(5)
            DataTablePrint.Col_Decimal(3, 1)
            DataTablePrint.Col_Decimal(5, 2)
            Dim myPara() As String
            ' The filtered report adds a "Sale Account" line above the date line.
            If SaleId = -1 Then
                myPara = {"From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            Else
                myPara = {"Sale Account: " & SaleName, "From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            End If
            DataTablePrint.StatusLabel = StatusLabel
            DataTablePrint.StatusProgressBar = StatusProgressBar
            ' Printing must finish before the viewer opens, because the form is shown only after
            ' FilePrint returns.
            DataTablePrint.FilePrint(myTable, "Stores By Date", columnWidths, DataTablePrint.Align.Left, Nothing, myPara, 60, 2, 2, 1, 1, "-"c, False, "")
            StatusLabel.Text = "Report Completed"
            myTable.Dispose()
            Dim myForm As New ReportViewerForm
            ' ShowDialog blocks until the viewer is closed, so the status text has already been
            ' updated by then.
            myForm.ShowDialog()
        Else
            StatusLabel.Text = "No data found"
        End If
    End Sub
    ''' <summary>
    ''' Totals quantity and value per item over the date range. Two lines of one item, 3 at 10 and 2
    ''' at 12, give Qty 5 and Amount 54. The SaleId filter and heading work as in
    ''' StoresDateWiseItem.
    ''' </summary>
    Public Shared Sub StoresSummary(ByVal SaleId As Integer, ByVal SaleName As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal StatusLabel As ToolStripStatusLabel, ByVal StatusProgressBar As ToolStripProgressBar)
        Dim myTable As New DataTable
        Dim myAdapter As OleDbDataAdapter
        If SaleId = -1 Then
            ' Grouping on item_code as well as itemName keeps two items with the same name apart.
            myAdapter = New OleDbDataAdapter("SELECT i.ItemName, sum(s.qty) as Qty, sum(s.qty * s.rate) as Amount from ((store_details s INNER JOIN item_master i ON s.item_code=i.itemCode) INNER JOIN store_usage su ON s.store_usage_id=su.trans_id) Where su.tdate between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """) group by s.item_code, i.itemName", ConnectionClass.GetConnection())
        Else
            myAdapter = New OleDbDataAdapter("SELECT i.ItemName, sum(s.qty) as Qty, sum(s.qty * s.rate) as Amount from ((store_details s INNER JOIN item_master i ON s.item_code=i.itemCode) INNER JOIN store_usage su ON s.store_usage_id=su.trans_id) Where su.acc_transNo in (SELECT transNo from Vouchers where debit=@debit) and su.tdate between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """) group by s.item_code, i.itemName", ConnectionClass.GetConnection())
            myAdapter.SelectCommand.Parameters.AddWithValue("@debit", SaleId)
        End If
        myAdapter.Fill(myTable)

        If myTable.Rows.Count > 0 Then
            Dim columnWidths(myTable.Columns.Count - 1) As Integer
            columnWidths(0) = 30
            columnWidths(1) = 10
            columnWidths(2) = 12
            ' Columns here are ItemName, Qty and Amount, so indexes 1 and 2 get totals and
            ' decimals.
            DataTablePrint.Col_Total(1)
            DataTablePrint.Col_Total(2)
            DataTablePrint.Col_Decimal(1, 1)
            DataTablePrint.Col_Decimal(2, 2)
            Dim myPara() As String
            If SaleId = -1 Then
                myPara = {"From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            Else
                myPara = {"Sale Account: " & SaleName, "From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            End If
            DataTablePrint.StatusLabel = StatusLabel
            DataTablePrint.StatusProgressBar = StatusProgressBar
            DataTablePrint.FilePrint(myTable, "Stores Summary", columnWidths, DataTablePrint.Align.Left, Nothing, myPara, 60, 2, 2, 1, 1, "-"c, False, "")
            StatusLabel.Text = "Report Completed"
            myTable.Dispose()
            Dim myForm As New ReportViewerForm
            myForm.ShowDialog()
        Else
            StatusLabel.Text = "No data found"
        End If
    End Sub
    ''' <summary>
    ''' Prints one row per bill: Amount is the sum of its lines, and NetAmount = Amount + Tax -
    ''' Discount. Lines totalling 500 with tax 25 and discount 10 give 515. Because of the inner
    ''' join, a bill with no lines is left out.
    ''' </summary>
    Public Shared Sub StoresBook(ByVal SaleId As Integer, ByVal SaleName As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal StatusLabel As ToolStripStatusLabel, ByVal StatusProgressBar As ToolStripProgressBar)
        Dim myTable As New DataTable
        Dim myAdapter As OleDbDataAdapter
        If SaleId = -1 Then
            ' Tax and Discount come from the header and are in the GROUP BY, so each bill
            ' contributes them once, not once per line.
            myAdapter = New OleDbDataAdapter("SELECT s.trans_id as BillNo, s.tdate as BillDate, sum(sd.qty * sd.rate) as Amount, s.Tax, s.Discount, ((Amount + Tax) - Discount) as NetAmount from store_usage s INNER JOIN store_details sd ON s.trans_id=sd.store_usage_id Where s.tdate between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """) group by s.trans_id, s.tdate, s.tax, s.discount", ConnectionClass.GetConnection())
        Else
            myAdapter = New OleDbDataAdapter("SELECT s.trans_id as BillNo, s.tdate as BillDate, sum(sd.qty * sd.rate) as Amount, s.Tax, s.Discount, ((Amount + Tax) - Discount) as NetAmount from store_usage s INNER JOIN store_details sd ON s.trans_id=sd.store_usage_id Where s.acc_transNo in (SELECT transNo from Vouchers where debit=@debit) and s.tdate between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """) group by s.trans_id, s.tdate, s.tax, s.discount", ConnectionClass.GetConnection())
            myAdapter.SelectCommand.Parameters.AddWithValue("@debit", SaleId)
        End If
        myAdapter.Fill(myTable)

        If myTable.Rows.Count > 0 Then
            ' The six columns are BillNo, BillDate, Amount, Tax, Discount and NetAmount. Every
            ' column from index 2 on is totalled with 2 decimals.
            Dim columnWidths(myTable.Columns.Count - 1) As Integer
            columnWidths(0) = 10
            columnWidths(1) = 12
            columnWidths(2) = 10
            columnWidths(3) = 10
            columnWidths(4) = 10
            columnWidths(5) = 12
            DataTablePrint.Col_Total(2)
            DataTablePrint.Col_Total(3)
            DataTablePrint.Col_Total(4)
            DataTablePrint.Col_Total(5)
            DataTablePrint.Col_Decimal(2, 2)
            DataTablePrint.Col_Decimal(3, 2)
            DataTablePrint.Col_Decimal(4, 2)
            DataTablePrint.Col_Decimal(5, 2)
            Dim myPara() As String
            If SaleId = -1 Then
                myPara = {"From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            Else
                myPara = {"Sale Account: " & SaleName, "From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            End If
            DataTablePrint.StatusLabel = StatusLabel
            DataTablePrint.StatusProgressBar = StatusProgressBar
            DataTablePrint.FilePrint(myTable, "Stores By Bill", columnWidths, DataTablePrint.Align.Left, Nothing, myPara, 60, 2, 2, 1, 1, "-"c, False, "")
            StatusLabel.Text = "Report Completed"
            myTable.Dispose()
            Dim myForm As New ReportViewerForm
            myForm.ShowDialog()
        Else
            StatusLabel.Text = "No data found"
        End If
    End Sub
    ''' <summary>
    ''' Builds a stock statement for each item: opening stock before FromDate, purchases and usage
    ''' within the range, and closing stock. A GroupId of -1 covers all items; otherwise only items
    ''' of that group. Five independent queries are run, then combined in memory per item.
    ''' </summary>
    Public Shared Sub StoresStock(ByVal GroupId As Integer, ByVal GroupName As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal StatusLabel As ToolStripStatusLabel, ByVal StatusProgressBar As ToolStripProgressBar)
        'Fetch the items first
        Dim ItemTable As New DataTable
        Dim myAdapter As OleDbDataAdapter
        ' The item list decides which rows appear. An item with no movements still gets a row with
        ' its opening balance.
        If GroupId = -1 Then
            myAdapter = New OleDbDataAdapter("SELECT * from item_master", ConnectionClass.GetConnection())
        Else
            myAdapter = New OleDbDataAdapter("SELECT * from item_master Where groupId=@groupId", ConnectionClass.GetConnection())
            myAdapter.SelectCommand.Parameters.AddWithValue("@groupId", GroupId)
        End If
        myAdapter.Fill(ItemTable)

        'Fill the opening purchase
        Dim OpPurTable As New DataTable
        If GroupId = -1 Then
            ' Opening purchases count invoices dated strictly before FromDate. Range totals below
            ' use an inclusive between, so no day is counted twice.
            myAdapter = New OleDbDataAdapter("SELECT pd.item_code, sum(pd.Qty) as Qty from purchase_details pd INNER JOIN purchase_master p ON pd.purchase_id=p.purchase_id Where p.inv_date < datevalue(""" & FromDate & """) group by pd.item_code", ConnectionClass.GetConnection())
        Else
            myAdapter = New OleDbDataAdapter("SELECT pd.item_code, sum(pd.Qty) as Qty from purchase_details pd INNER JOIN purchase_master p ON pd.purchase_id=p.purchase_id Where pd.item_code in (SELECT itemCode from item_master Where groupId=@groupId) and p.inv_date < datevalue(""" & FromDate & """) group by pd.item_code", ConnectionClass.GetConnection())
            myAdapter.SelectCommand.Parameters.AddWithValue("@groupId", GroupId)
        End If
        myAdapter.Fill(OpPurTable)

        'Fill the opening sale
        Dim OpSTable As New DataTable
        If GroupId = -1 Then
            ' Opening usage is store lines on bills dated before FromDate, summed per item.
            myAdapter = New OleDbDataAdapter("SELECT sd.item_code, sum(sd.Qty) as Qty from store_details sd INNER JOIN store_usage s ON sd.store_usage_id=s.trans_id Where s.tdate < datevalue(""" & FromDate & """) group by sd.item_code", ConnectionClass.GetConnection())
        Else
            myAdapter = New OleDbDataAdapter("SELECT sd.item_code, sum(sd.Qty) as Qty from store_details sd INNER JOIN store_usage s ON sd.store_usage_id=s.trans_id Where sd.item_code in (SELECT itemCode from item_master Where groupId=@groupId) and s.tdate < datevalue(""" & FromDate & """) group by sd.item_code", ConnectionClass.GetConnection())
            myAdapter.SelectCommand.Parameters.AddWithValue("@groupId", GroupId)
        End If
        myAdapter.Fill(OpSTable)

        'Fill the Purchase table
        Dim PurTable As New DataTable
        If GroupId = -1 Then
            ' Purchases within the range, with both end dates included.
            myAdapter = New OleDbDataAdapter("SELECT pd.item_code, sum(pd.Qty) as Qty from purchase_details pd INNER JOIN purchase_master p ON pd.purchase_id=p.purchase_id Where p.inv_date between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """) group by pd.item_code", ConnectionClass.GetConnection())
        Else
            myAdapter = New OleDbDataAdapter("SELECT pd.item_code, sum(pd.Qty) as Qty from purchase_details pd INNER JOIN purchase_master p ON pd.purchase_id=p.purchase_id Where pd.item_code in (SELECT itemCode from item_master Where groupId=@groupId) and p.inv_date between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """) group by pd.item_code", ConnectionClass.GetConnection())
            myAdapter.SelectCommand.Parameters.AddWithValue("@groupId", GroupId)
        End If
        myAdapter.Fill(PurTable)

        'Fill the sale
        Dim SaleTable As New DataTable
        If GroupId = -1 Then
            myAdapter = New OleDbDataAdapter("SELECT sd.item_code, sum(sd.Qty) as Qty from store_details sd INNER JOIN store_usage s ON sd.store_usage_id=s.trans_id Where s.tdate between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """) group by sd.item_code", ConnectionClass.GetConnection())
        Else
            myAdapter = New OleDbDataAdapter("SELECT sd.item_code, sum(sd.Qty) as Qty from store_details sd INNER JOIN store_usage s ON sd.store_usage_id=s.trans_id Where sd.item_code in (SELECT itemCode from item_master Where groupId=@groupId) and s.tdate between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """) group by sd.item_code", ConnectionClass.GetConnection())
            myAdapter.SelectCommand.Parameters.AddWithValue("@groupId", GroupId)
        End If
        myAdapter.Fill(SaleTable)

        'Now fill the display table
        Dim DisplayTable As New DataTable
        ' The display columns are fixed here. Their order must match the widths and total indexes
        ' used when printing.
        DisplayTable.Columns.Add("ItemName", GetType(String))
        DisplayTable.Columns.Add("OpStock", GetType(Double))
        DisplayTable.Columns.Add("Units", GetType(String))
        DisplayTable.Columns.Add("Purchase", GetType(Double))
        DisplayTable.Columns.Add("Sale", GetType(Double))
        DisplayTable.Columns.Add("ClStock", GetType(Double))

        ' Each movement table is grouped by item_code, so a lookup finds at most one row. Rows(0)
        ' is that row, and a missing item keeps 0.
        For Each r As DataRow In ItemTable.Rows
            'Calculate the Purchase qty
            Dim OpPurQty As Double = 0.0
            Dim OpSaleQty As Double = 0.0
            Dim PurQty As Double = 0.0
            Dim SaleQty As Double = 0.0
            Dim ClStock As Double = 0.0
            ' The filter text is built from the item code as a number, e.g. "item_code=12".
            Dim Rows() As DataRow = OpPurTable.Select("item_code=" & r.Item("itemCode") & "")
            If Rows.Length > 0 Then
                If Not IsDBNull(Rows(0)("Qty")) Then OpPurQty = Rows(0)("Qty")
            End If
            Rows = OpSTable.Select("item_code=" & r.Item("itemCode") & "")
            If Rows.Length > 0 Then
                If Not IsDBNull(Rows(0)("Qty")) Then OpSaleQty = Rows(0)("Qty")
            End If

            Rows = PurTable.Select("item_code=" & r.Item("itemCode") & "")
            If Rows.Length > 0 Then
                If Not IsDBNull(Rows(0)("Qty")) Then PurQty = Rows(0)("Qty")
            End If
            Rows = SaleTable.Select("item_code=" & r.Item("itemCode") & "")
            If Rows.Length > 0 Then
                If Not IsDBNull(Rows(0)("Qty")) Then SaleQty = Rows(0)("Qty")
            End If

            'Get final opening
            If r.Item("purchaseFactor") = r.Item("saleFactor") Then
                ' When the two factors are equal, opening = earlier purchases + opBal - earlier
                ' usage, and closing = opening + purchases - usage. With opBal 10, earlier
                ' purchases 40 and earlier usage 15, the opening is 35. Adding purchases 20 and
                ' subtracting usage 12 gives a closing of 43.
                OpPurQty = OpPurQty + Convert.ToDouble(r.Item("opBal")) - OpSaleQty
                ClStock = OpPurQty + PurQty - SaleQty
            Else
                ' When the factors differ, the opening is (earlier purchases + opBal) /
                ' saleFactor, and usage in the range is also divided by saleFactor. With 40 + 10
                ' and saleFactor 4, the opening is 12.5. Usage of 12 becomes 3, so with purchases
                ' of 20 the closing is 29.5.
                OpPurQty = OpPurQty + Convert.ToDouble(r.Item("opBal"))
                OpPurQty = OpPurQty / (Convert.ToDouble(r.Item("saleFactor")))
                SaleQty = SaleQty / (Convert.ToDouble(r.Item("saleFactor")))
                ClStock = OpPurQty + PurQty - SaleQty
            End If

            'Now insert this row in display table
            Dim myRow As DataRow = DisplayTable.NewRow()
            ' Units shows the item's purchaseUnit. It is the one text column and is not totalled.
            myRow("ItemName") = r.Item("itemName")
            myRow("OpStock") = OpPurQty
            myRow("Units") = r.Item("purchaseUnit")
            myRow("Purchase") = PurQty
            myRow("Sale") = SaleQty
            myRow("ClStock") = ClStock
            DisplayTable.Rows.Add(myRow)
        Next

        'Finally print
        If DisplayTable.Rows.Count > 0 Then
            ' The check is true whenever the item list was not empty, since every item adds a row.
            Dim columnWidths(DisplayTable.Columns.Count - 1) As Integer
            columnWidths(0) = 30
            columnWidths(1) = 10
            columnWidths(2) = 10
            columnWidths(3) = 10
            columnWidths(4) = 10
            columnWidths(5) = 10
            ' Totals cover OpStock, Purchase, Sale and ClStock, at indexes 1, 3, 4 and 5. Index 2
            ' is skipped because it is the Units text.
            DataTablePrint.Col_Total(1)
            DataTablePrint.Col_Total(3)
            DataTablePrint.Col_Total(4)
            DataTablePrint.Col_Total(5)
            DataTablePrint.Col_Decimal(1, 1)
            DataTablePrint.Col_Decimal(3, 1)
            DataTablePrint.Col_Decimal(4, 1)
            DataTablePrint.Col_Decimal(5, 1)
            Dim myPara() As String
            If GroupId = -1 Then
                myPara = {"From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            Else
                myPara = {"Group Name: " & GroupName, "From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            End If
            DataTablePrint.StatusLabel = StatusLabel
            DataTablePrint.StatusProgressBar = StatusProgressBar
            ' The table is disposed only after FilePrint returns, so printing has finished with it
            ' by then.
            DataTablePrint.FilePrint(DisplayTable, "Stock", columnWidths, DataTablePrint.Align.Left, Nothing, myPara, 60, 2, 2, 1, 1, "-"c, False, "")
            StatusLabel.Text = "Report Completed"
            DisplayTable.Dispose()
            Dim myForm As New ReportViewerForm
            myForm.ShowDialog()
        Else
            StatusLabel.Text = "No data found"
        End If
    End Sub

End Class
