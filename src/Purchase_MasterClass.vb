' Stores purchase invoices in an OleDb database: a header row in purchase_master, its item lines
' in purchase_details, and a pair of JV rows in Vouchers that share the header's acc_transNo.
' Insert, Modify and Delete each work on one connection inside one transaction, so header, lines
' and voucher rows change together. Modify and Delete need the acc_transNo that GetPurchaseById
' reads back. The two property classes carry a header and its lines between the caller and these
' methods. The report subs fill a DataTable, pass it with column indexes and widths to
' DataTablePrint, then open ReportViewerForm.
Imports System.Data.OleDb
''' <summary>
''' Header values for one purchase; Debit, Credit and Amount, written to Vouchers by Insert and
''' Modify, are not declared here and come from the base type.
''' </summary>
Public Class Purchase_MasterClass_Properties
    Inherits VouchersClass_Properties

    ''' <summary>
    ''' Insert uses this only to test whether the purchase already exists; the id it actually stores
    ''' is generated there as the current maximum plus one.
    ''' </summary>
    Private _purchase_id As Integer
    Public Property acc_transNo As Integer
        Get
            Return _acc_transNo
        End Get
        Set(value As Integer)
            _acc_transNo = value
        End Set
    End Property

    Public Property Purchase_Id() As Integer
        Get
            Return _purchase_id
        End Get
        Set(ByVal value As Integer)
            _purchase_id = value
        End Set
    End Property
    Private _supplier_id As Integer

    ''' <summary>
    ''' transNo of the two JV rows in Vouchers that belong to this purchase; Modify finds those rows
    ''' by it, so it must be loaded (GetPurchaseById fills it) before a modify.
    ''' </summary>
    Private _acc_transNo As Integer
    Public Property Supplier_Id() As Integer
        Get
            Return _supplier_id
        End Get
        Set(ByVal value As Integer)
            _supplier_id = value
        End Set
    End Property

    Private _inv_date As Date
    Public Property Inv_Date() As Date
        Get
            Return _inv_date
        End Get
        Set(ByVal value As Date)
            _inv_date = value
        End Set
    End Property

    Private _inv_no As String
    Public Property Inv_No() As String
        Get
            Return _inv_no
        End Get
        Set(ByVal value As String)
            _inv_no = value
        End Set
    End Property

    Private _tax As Double
    Public Property Tax() As Double
        Get
            Return _tax
        End Get
        Set(ByVal value As Double)
            _tax = value
        End Set
    End Property

    Private _discount As Double
    Public Property Discount() As Double
        Get
            Return _discount
        End Get
        Set(ByVal value As Double)
            _discount = value
        End Set
    End Property

End Class

''' <summary>
''' One invoice line; itemName, which GetPurchaseById fills from item_master, comes from the base
''' type.
''' </summary>
Public Class Purchase_DetailsClass_Properties
    Inherits item_masterClass_Properties

    ''' <summary>
    ''' Row key of a purchase_details line; Modify updates and deletes lines by it, so lines to
    ''' change must first be read back with their trans_id.
    ''' </summary>
    Private _trans_id As Integer
    ''' <summary>
    ''' Tells Modify whether the line is inserted, updated or deleted; Insert ignores it and inserts
    ''' every line.
    ''' </summary>
    Private _RecordType As RecordType
    Public Property RecordType() As RecordType
        Get
            Return _RecordType
        End Get
        Set(ByVal value As RecordType)
            _RecordType = value
        End Set
    End Property

    Public Property Trans_Id() As Integer
        Get
            Return _trans_id
        End Get
        Set(ByVal value As Integer)
            _trans_id = value
        End Set
    End Property

    ''' <summary>
    ''' Insert ignores this and uses the header id it generates; Modify writes it as given for Add
    ''' and Modify lines.
    ''' </summary>
    Private _purchase_id As Integer
    Public Property Purchase_Id() As Integer
        Get
            Return _purchase_id
        End Get
        Set(ByVal value As Integer)
            _purchase_id = value
        End Set
    End Property

    Private _item_code As Integer
    Public Property Item_Code() As Integer
        Get
            Return _item_code
        End Get
        Set(ByVal value As Integer)
            _item_code = value
        End Set
    End Property

    Private _qty As Double
    Public Property Qty() As Double
        Get
            Return _qty
        End Get
        Set(ByVal value As Double)
            _qty = value
        End Set
    End Property

    Private _rate As Double
    Public Property Rate() As Double
        Get
            Return _rate
        End Get
        Set(ByVal value As Double)
            _rate = value
        End Set
    End Property

End Class


Public Class Purchase_MasterClass

    ''' <summary>
    ''' Saves a new purchase and returns the row count of its last statement, the credit voucher
    ''' insert, or -1 after a message box when InsertRecord.Purchase_Id already exists. The
    ''' existence check runs before the transaction; every later statement runs inside Trans, and if
    ''' one throws, Commit is never reached, so none of the inserts are committed.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As Purchase_MasterClass_Properties, ByVal myList As List(Of Purchase_DetailsClass_Properties)) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select purchase_id from purchase_master Where purchase_id=@purchase_id", Conn)
            cmd.Parameters.AddWithValue("@purchase_id", InsertRecord.Purchase_Id)
            Conn.Open()
            ' ExecuteScalar gives Nothing when no row matches, and only that case goes on to
            ' insert.
            Dim ReturnValue = cmd.ExecuteScalar
            If ReturnValue Is Nothing Then
                Dim Trans As OleDbTransaction = Conn.BeginTransaction
                '===========================GenerATE Purchase Id============================'
                cmd = New OleDbCommand("Select max(purchase_id) from purchase_master", Conn, Trans)
                ' Max over an empty table is DBNull, giving id 1; otherwise a maximum of 41 gives
                ' 42. The value is read inside Trans, on the same transaction as the inserts that
                ' use it.
                Dim PurchaseId = cmd.ExecuteScalar
                Dim tPurchaseId As Integer
                If IsDBNull(PurchaseId) = True Then
                    tPurchaseId = 1
                Else
                    tPurchaseId = Convert.ToInt32(PurchaseId) + 1
                End If
                '============================================================================'
                'For Vouchers Table
                cmd = New OleDbCommand("Select max(transNo) from Vouchers Where transType=@transType", Conn, Trans)
                cmd.Parameters.AddWithValue("@transType", "JV")
                ' The next voucher number is found the same way but only among JV rows, so rows of
                ' other transType values do not affect it.
                Dim acc_transNo = cmd.ExecuteScalar
                Dim tAccTransNo As Integer
                If IsDBNull(acc_transNo) = True Then
                    tAccTransNo = 1
                Else
                    tAccTransNo = Convert.ToInt32(acc_transNo) + 1
                End If

                ' OleDb binds parameters by position, not by name, so the AddWithValue calls must
                ' stay in the same order as the placeholders in the SQL.
                cmd = New OleDbCommand("Insert into purchase_master(purchase_id, supplier_id, inv_date, inv_no, tax, discount, acc_transNo) values(@purchase_id, @supplier_id, @inv_date, @inv_no, @tax, @discount, @acc_transNo)", Conn, Trans)
                cmd.Parameters.AddWithValue("@purchase_id", tPurchaseId)
                cmd.Parameters.AddWithValue("@supplier_id", InsertRecord.Supplier_Id)
                cmd.Parameters.AddWithValue("@inv_date", InsertRecord.Inv_Date)
                cmd.Parameters.AddWithValue("@inv_no", InsertRecord.Inv_No)
                cmd.Parameters.AddWithValue("@tax", InsertRecord.Tax)
                cmd.Parameters.AddWithValue("@discount", InsertRecord.Discount)
                cmd.Parameters.AddWithValue("@acc_transNo", tAccTransNo)
                Dim Affected As Long = cmd.ExecuteNonQuery
                ' Every line gets the generated tPurchaseId; an empty myList stores a header with
                ' no lines.
                For Each Item In myList
                    cmd = New OleDbCommand("Insert into purchase_details(purchase_id, item_code, qty, rate) values(@purchase_id, @item_code, @qty, @rate)", Conn, Trans)
                    cmd.Parameters.AddWithValue("@purchase_id", tPurchaseId)
                    cmd.Parameters.AddWithValue("@item_code", Item.Item_Code)
                    cmd.Parameters.AddWithValue("@qty", Item.Qty)
                    cmd.Parameters.AddWithValue("@rate", Item.Rate)
                    Affected = cmd.ExecuteNonQuery
                Next
                '==============================================================================================
                'For Vouchers Table
                cmd = New OleDbCommand("Insert into Vouchers(transNo, transType, tDate, debit, credit, amount, narration) values(@transNo, @transType, @tDate, @debit, @credit, @amount, @narration)", Conn, Trans)
                ' Two JV rows share tAccTransNo, date and Amount: this one has credit 0 and the
                ' next has debit 0. Modify and GetPurchaseById tell the two apart only by which of
                ' those columns is 0.
                cmd.Parameters.AddWithValue("@transNo", tAccTransNo)
                cmd.Parameters.AddWithValue("@transType", "JV")
                cmd.Parameters.AddWithValue("@tDate", InsertRecord.Inv_Date)
                cmd.Parameters.AddWithValue("@debit", InsertRecord.Debit)
                cmd.Parameters.AddWithValue("@credit", 0)
                cmd.Parameters.AddWithValue("@amount", InsertRecord.Amount)
                cmd.Parameters.AddWithValue("@narration", "")
                Affected = cmd.ExecuteNonQuery
                'Insert the Credit Record in Vouchers
                cmd = New OleDbCommand("Insert into Vouchers(transNo, transType, tDate, debit, credit, amount, narration) values(@transNo, @transType, @tDate, @debit, @credit, @amount, @narration)", Conn, Trans)
                cmd.Parameters.AddWithValue("@transNo", tAccTransNo)
                cmd.Parameters.AddWithValue("@transType", "JV")
                cmd.Parameters.AddWithValue("@tDate", InsertRecord.Inv_Date)
                cmd.Parameters.AddWithValue("@debit", 0)
                cmd.Parameters.AddWithValue("@credit", InsertRecord.Credit)
                cmd.Parameters.AddWithValue("@amount", InsertRecord.Amount)
                cmd.Parameters.AddWithValue("@narration", "")
                Affected = cmd.ExecuteNonQuery
                '==============================================================================================
                Trans.Commit()
                ' Affected holds only the count from the last insert, the credit voucher, not a
                ' total across statements.
                Return Convert.ToInt32(Affected)
            Else
                ' The duplicate path shows a message box from this data method and returns -1
                ' without starting a transaction.
                MessageBox.Show("Purchase already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Previews the id Insert would assign: DBNull from an empty table gives 1, otherwise the
    ''' maximum plus one. Insert computes the id again itself, so a purchase saved between this call
    ''' and Insert makes the preview differ from the stored id.
    ''' </summary>
    Public Shared Function Max_PurchaseId() As Integer
        Using Con As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select max(purchase_id) from purchase_master", Con)
            Con.Open()
            Dim ReturnValue = cmd.ExecuteScalar
            If IsDBNull(ReturnValue) = True Then
                Return 1
            Else
                Return Convert.ToInt32(ReturnValue) + 1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Updates the header, both JV voucher rows and the listed lines in one transaction. Returns -1
    ''' after a message when the purchase is missing; otherwise the count from the last line
    ''' statement, or from the header update when myList is empty, because the voucher updates'
    ''' counts are discarded.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As Purchase_MasterClass_Properties, ByVal myList As List(Of Purchase_DetailsClass_Properties)) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select supplier_id from purchase_master Where purchase_id=@purchase_id", Conn)
            cmd.Parameters.AddWithValue("@purchase_id", ModifyRecord.Purchase_Id)
            Conn.Open()
            ' Selecting supplier_id only tests existence: Nothing means no header row has this id.
            Dim ReturnValue = cmd.ExecuteScalar
            If ReturnValue IsNot Nothing Then
                Dim Trans As OleDbTransaction = Conn.BeginTransaction
                'Modify Purchase Master 
                cmd = New OleDbCommand("Update purchase_master set supplier_id=@supplier_id, inv_date=@inv_date, inv_no=@inv_no, tax=@tax, discount=@discount Where purchase_id=@purchase_id", Conn, Trans)
                ' The WHERE placeholder comes last in the SQL, so @purchase_id is added last; with
                ' positional binding, moving it would put values into the wrong columns.
                cmd.Parameters.AddWithValue("@supplier_id", ModifyRecord.Supplier_Id)
                cmd.Parameters.AddWithValue("@inv_date", ModifyRecord.Inv_Date)
                cmd.Parameters.AddWithValue("@inv_no", ModifyRecord.Inv_No)
                cmd.Parameters.AddWithValue("@tax", ModifyRecord.Tax)
                cmd.Parameters.AddWithValue("@discount", ModifyRecord.Discount)
                cmd.Parameters.AddWithValue("@purchase_id", ModifyRecord.Purchase_Id)
                ' acc_transNo is not in the SET list, so the voucher link made by Insert is kept.
                Dim Affected As Long = cmd.ExecuteNonQuery
                '============================================================================================
                'FOR ACCOUNTS MODIFICATION
                'For Debit Record in Vouchers
                cmd = New OleDbCommand("Update Vouchers set debit=@debit, amount=@amount Where transNo=@transNo and transType=@transType and credit=0", Conn, Trans)
                ' The debit row is found by credit=0 and the credit row below by debit=0. tDate is
                ' not updated, so both vouchers keep the date from Insert even when Inv_Date
                ' changes.
                cmd.Parameters.AddWithValue("@debit", ModifyRecord.Debit)
                cmd.Parameters.AddWithValue("@amount", ModifyRecord.Amount)
                cmd.Parameters.AddWithValue("@transNo", ModifyRecord.acc_transNo)
                cmd.Parameters.AddWithValue("@transType", "JV")
                cmd.ExecuteNonQuery()
                'For Credit Record in Vouchers
                cmd = New OleDbCommand("Update Vouchers set credit=@credit, amount=@amount Where transNo=@transNo and transType=@transType and debit=0", Conn, Trans)
                cmd.Parameters.AddWithValue("@credit", ModifyRecord.Credit)
                cmd.Parameters.AddWithValue("@amount", ModifyRecord.Amount)
                cmd.Parameters.AddWithValue("@transNo", ModifyRecord.acc_transNo)
                cmd.Parameters.AddWithValue("@transType", "JV")
                cmd.ExecuteNonQuery()
                '==============================================================================================
                For Each Item In myList
                    ' Only Add, Modify and Delete build a new command. Add uses each line's own
                    ' Purchase_Id, so the caller must set it to the header's id.
                    If Item.RecordType = RecordType.Add Then
                        cmd = New OleDbCommand("Insert into purchase_details(purchase_id, item_code, qty, rate) values(@purchase_id, @item_code, @qty, @rate)", Conn, Trans)
                        cmd.Parameters.AddWithValue("@purchase_id", Item.Purchase_Id)
                        cmd.Parameters.AddWithValue("@item_code", Item.Item_Code)
                        cmd.Parameters.AddWithValue("@qty", Item.Qty)
                        cmd.Parameters.AddWithValue("@rate", Item.Rate)
                    ElseIf Item.RecordType = RecordType.Modify Then
                        ' Update and delete address lines by Trans_Id alone, and this update also
                        ' rewrites the line's purchase_id from Item.Purchase_Id.
                        cmd = New OleDbCommand("Update purchase_details set purchase_id=@purchase_id, item_code=@item_code, qty=@qty, rate=@rate where trans_id=@trans_id", Conn, Trans)
                        cmd.Parameters.AddWithValue("@purchase_id", Item.Purchase_Id)
                        cmd.Parameters.AddWithValue("@item_code", Item.Item_Code)
                        cmd.Parameters.AddWithValue("@qty", Item.Qty)
                        cmd.Parameters.AddWithValue("@rate", Item.Rate)
                        cmd.Parameters.AddWithValue("@trans_id", Item.Trans_Id)
                    ElseIf Item.RecordType = RecordType.Delete Then
                        cmd = New OleDbCommand("Delete from purchase_details where trans_id=@trans_id", Conn, Trans)
                        cmd.Parameters.AddWithValue("@trans_id", Item.Trans_Id)
                    End If
                    Affected = cmd.ExecuteNonQuery
                Next
                Trans.Commit()
                Return Convert.ToInt32(Affected)
            Else
                MessageBox.Show("Invalid Purchase", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Removes the header, its lines and both JV rows for AccTransNo in one transaction, without
    ''' checking that the purchase exists. AccTransNo is passed separately, so it must be the
    ''' purchase's acc_transNo. Returns the voucher delete count, normally 2, or 0 when no vouchers
    ''' match.
    ''' </summary>
    Public Shared Function Delete(ByVal Purchase_Id As Integer, ByVal AccTransNo As Integer) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection()
            Conn.Open()
            Dim Trans As OleDbTransaction = Conn.BeginTransaction
            Dim cmd As New OleDbCommand("Delete from purchase_master Where purchase_id=@purchase_id", Conn, Trans)
            cmd.Parameters.AddWithValue("@purchase_id", Purchase_Id)
            Dim Affected As Long = cmd.ExecuteNonQuery()
            '===============================================================================
            'Delete Purchases from purchase_details table
            cmd = New OleDbCommand("Delete from purchase_details Where purchase_id=@purchase_id", Conn, Trans)
            cmd.Parameters.AddWithValue("@purchase_id", Purchase_Id)
            Affected = cmd.ExecuteNonQuery
            '===============================================================================
            'Delete Purchase from Vouchers Table
            cmd = New OleDbCommand("Delete from Vouchers Where transNo=@transNo and transType=@transType", Conn, Trans)
            ' Matching transNo with transType JV removes the debit row and the credit row
            ' together.
            cmd.Parameters.AddWithValue("@transNo", AccTransNo)
            cmd.Parameters.AddWithValue("@transType", "JV")
            Affected = cmd.ExecuteNonQuery
            Trans.Commit()
            Return Convert.ToInt32(Affected)
        End Using
    End Function

    ''' <summary>
    ''' Returns the header with its acc_transNo and Credit and replaces Items with its lines; when
    ''' no header exists it returns Nothing and leaves Items as passed.
    ''' </summary>
    Public Shared Function GetPurchaseById(ByVal Purchase_Id As Integer, ByRef Items As List(Of Purchase_DetailsClass_Properties)) As Purchase_MasterClass_Properties
        Using Conn As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select * from purchase_master Where purchase_id=@purchase_id", Conn)
            cmd.Parameters.AddWithValue("@purchase_id", Purchase_Id)
            Conn.Open()
            Using Reader As OleDbDataReader = cmd.ExecuteReader
                If Reader.HasRows Then
                    Reader.Read()
                    Dim Record As New Purchase_MasterClass_Properties
                    Record.Purchase_Id = Convert.ToInt32(Reader.Item("purchase_id"))
                    Record.Supplier_Id = Convert.ToInt32(Reader.Item("supplier_id"))
                    Record.Inv_Date = Convert.ToDateTime(Reader.Item("inv_date"))
                    Record.Inv_No = Reader.Item("inv_no").ToString
                    Record.Tax = Convert.ToDouble(Reader.Item("tax"))
                    Record.Discount = Convert.ToDouble(Reader.Item("discount"))
                    ' Converted through Double and then CInt, which rounds any fraction to the
                    ' nearest integer, ties to even.
                    Record.acc_transNo = CInt(Convert.ToDouble(Reader.Item("acc_transNo")))

                    '===============================================================================

                    cmd = New OleDbCommand("Select credit from Vouchers Where transNo=@transNo and transType=@transType and debit=0", Conn)
                    cmd.Parameters.AddWithValue("@transNo", Record.acc_transNo)
                    cmd.Parameters.AddWithValue("@transType", "JV")
                    ' Only the credit row (debit=0) is read, and only its credit goes into Record;
                    ' Debit and Amount are not loaded here.
                    Dim CreditValue = cmd.ExecuteScalar
                    If CreditValue IsNot Nothing Then
                        Record.Credit = Convert.ToInt32(CreditValue)
                    End If

                    '===============================================================================
                    '-----------------
                    cmd = New OleDbCommand("Select p.trans_id, p.item_code, i.itemName, p.qty, p.rate from purchase_details p INNER JOIN item_master i ON p.item_code=i.itemCode Where p.purchase_id=@purchase_id", Conn)
                    ' The INNER JOIN leaves out lines whose item_code has no item_master row.
                    cmd.Parameters.AddWithValue("@purchase_id", Purchase_Id)
                    Using Reader2 As OleDbDataReader = cmd.ExecuteReader
                        ' Items is replaced only after the header is found. Loaded lines leave
                        ' Purchase_Id and RecordType unset, so a caller passing them to Modify
                        ' must set both.
                        Items = New List(Of Purchase_DetailsClass_Properties)
                        While Reader2.Read
                            Dim InvItem As New Purchase_DetailsClass_Properties
                            InvItem.Trans_Id = Convert.ToInt32(Reader2.Item("trans_id"))
                            InvItem.Item_Code = Convert.ToInt32(Reader2.Item("item_code"))
                            InvItem.itemName = Reader2.Item("itemName").ToString
                            InvItem.Qty = Convert.ToDouble(Reader2.Item("qty"))
                            InvItem.Rate = Convert.ToDouble(Reader2.Item("rate"))
                            Items.Add(InvItem)
                        End While
                    End Using
                    '----------------

                    Return Record
                Else
                    Return Nothing
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns headers, with supplier_name as SupplierName, for invoices in the date range. .Date
    ''' drops the time and BETWEEN includes both ends, so 1 Mar to 31 Mar has an upper bound of 31
    ''' Mar at 00:00. The INNER JOIN leaves out purchases whose supplier_id is not in
    ''' supplier_master. Fill opens and closes the connection itself.
    ''' </summary>
    Public Shared Function GetPurchases(ByVal FromDate As Date, ByVal ToDate As Date) As DataSet
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter("Select p.purchase_id, p.supplier_id, p.inv_date, p.inv_no, p.tax, p.discount, s.supplier_name as SupplierName from purchase_master p INNER JOIN supplier_master s ON p.supplier_id=s.supplier_id Where inv_date between @FromDate and @ToDate", ConnectionClass.GetConnection())
        da.SelectCommand.Parameters.AddWithValue("@FromDate", FromDate.Date)
        da.SelectCommand.Parameters.AddWithValue("@ToDate", ToDate.Date)
        da.Fill(ds)
        Return ds
    End Function

    '===============REPORT=MODULE=======================
    Public Shared Sub PurchaseBySupplier(ByVal SupplierId As Integer, ByVal SupplierName As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal StatusLabel As ToolStripStatusLabel, ByVal StatusProgressBar As ToolStripProgressBar)
        ' Prints one supplier's invoice lines in a date range, each with Amount = qty * rate (4 ×
        ' 12.5 gives 50), then opens ReportViewerForm modally; with no rows it only sets the
        ' status label.
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter("SELECT p.inv_date as Inv_Date, p.Inv_No, i.ItemName, pd.Qty, pd.Rate, (pd.qty * pd.rate) as Amount from ((purchase_details pd INNER JOIN item_master i ON pd.item_code=i.itemCode) INNER JOIN purchase_master p ON pd.purchase_id=p.purchase_id) Where p.supplier_id=@supplier_id and p.inv_date between @FromDate and @ToDate", ConnectionClass.GetConnection())
        da.SelectCommand.Parameters.AddWithValue("@supplier_id", SupplierId)
        da.SelectCommand.Parameters.AddWithValue("@FromDate", FromDate.Date)
        da.SelectCommand.Parameters.AddWithValue("@ToDate", ToDate.Date)
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            ' wds holds one width per result column; the six SELECT columns fill indexes 0 to 5.
            Dim wds(dt.Columns.Count - 1) As Integer
            wds(0) = 12
            wds(1) = 10
            wds(2) = 30
            wds(3) = 10
            wds(4) = 10
            wds(5) = 12
            ' These indexes follow the SELECT order (3 Qty, 4 Rate, 5 Amount), so reordering the
            ' SELECT shifts what they refer to.
            DataTablePrint.Col_Total(3)
            DataTablePrint.Col_Total(5)
            DataTablePrint.Col_Decimal(3, 1)
            DataTablePrint.Col_Decimal(4, 1)
            DataTablePrint.Col_Decimal(5, 2)

            Dim hStr() As String = {"Supplier Name: " & SupplierName, "From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            DataTablePrint.StatusLabel = StatusLabel
            DataTablePrint.StatusProgressBar = StatusProgressBar
            DataTablePrint.FilePrint(dt, "Purchases By Supplier", wds, DataTablePrint.Align.Left, Nothing, hStr, 60, 2, 2, 1, 1, "-"c, False, "")
            StatusLabel.Text = "Report Completed"
            dt.Dispose()
            Dim RV As New ReportViewerForm
            RV.ShowDialog()
        Else
            StatusLabel.Text = "No data found"
        End If
    End Sub

    Public Shared Sub PurchaseByAccount(ByVal PurchaseId As Integer, ByVal PurchaseName As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal StatusLabel As ToolStripStatusLabel, ByVal StatusProgressBar As ToolStripProgressBar)
        Dim dt As New DataTable
        Dim da As OleDbDataAdapter

        ' The subquery keeps only suppliers found in supplier_master, which the INNER JOIN already
        ' requires, so -1 adds no further filter.
        If PurchaseId = -1 Then
            da = New OleDbDataAdapter("SELECT s.Supplier_Name, p.Inv_No, p.Inv_Date, p.Tax, (sum(pd.qty * pd.rate))+ Tax as InvAmount, p.discount as Discount, InvAmount - Discount as Net from ((purchase_master p INNER JOIN purchase_details pd ON p.purchase_id=pd.purchase_id) INNER JOIN supplier_master s ON p.supplier_id=s.supplier_id) Where p.supplier_id in (SELECT supplier_id from supplier_master) and p.inv_date between @FromDate and @ToDate group by p.inv_No, p.inv_date, p.supplier_id, s.supplier_name, p.tax, p.discount", ConnectionClass.GetConnection())
            da.SelectCommand.Parameters.AddWithValue("@FromDate", FromDate.Date)
            da.SelectCommand.Parameters.AddWithValue("@ToDate", ToDate.Date)
        Else
            ' PurchaseId is matched against Vouchers.credit, not a purchase id: a purchase is kept
            ' when its acc_transNo equals the transNo of a voucher with that credit value. The
            ' subquery does not filter by transType. In both queries, invoices without detail rows
            ' drop out through the INNER JOIN.
            da = New OleDbDataAdapter("SELECT s.Supplier_Name, p.Inv_No, p.Inv_Date, p.Tax, (sum(pd.qty * pd.rate))+ Tax as InvAmount, p.discount as Discount, InvAmount - Discount as Net from ((purchase_master p INNER JOIN purchase_details pd ON p.purchase_id=pd.purchase_id) INNER JOIN supplier_master s ON p.supplier_id=s.supplier_id) Where p.acc_transNo in (SELECT transNo from Vouchers where credit=@credit) and p.inv_date between @FromDate and @ToDate group by p.inv_No, p.inv_date, p.supplier_id, s.supplier_name, p.tax, p.discount", ConnectionClass.GetConnection())
            da.SelectCommand.Parameters.AddWithValue("@credit", PurchaseId)
            da.SelectCommand.Parameters.AddWithValue("@FromDate", FromDate.Date)
            da.SelectCommand.Parameters.AddWithValue("@ToDate", ToDate.Date)
        End If

        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            ' Seven columns: 0 Supplier_Name, 1 Inv_No, 2 Inv_Date, 3 Tax, 4 InvAmount, 5
            ' Discount, 6 Net; indexes 3 to 6 below are the four money columns.
            Dim wds(dt.Columns.Count - 1) As Integer
            wds(0) = 30
            wds(1) = 10
            wds(2) = 12
            wds(3) = 8
            wds(4) = 10
            wds(5) = 10
            wds(6) = 12
            DataTablePrint.Col_Total(3)
            DataTablePrint.Col_Total(4)
            DataTablePrint.Col_Total(5)
            DataTablePrint.Col_Total(6)

            DataTablePrint.Col_Decimal(3, 2)
            DataTablePrint.Col_Decimal(4, 2)
            DataTablePrint.Col_Decimal(5, 2)
            DataTablePrint.Col_Decimal(6, 2)

            Dim hStr() As String
            ' The -1 report has no account name to show, so its header has only the date line.
            If PurchaseId = -1 Then
                hStr = {"From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            Else
                hStr = {"Purchase Name: " & PurchaseName, "From Date: " & FromDate.ToString("dd/MMM/yyyy") & "     To Date: " & ToDate.ToString("dd/MMM/yyyy")}
            End If

            DataTablePrint.StatusLabel = StatusLabel
            DataTablePrint.StatusProgressBar = StatusProgressBar
            DataTablePrint.FilePrint(dt, "Purchases By Account", wds, DataTablePrint.Align.Left, Nothing, hStr, 60, 2, 2, 1, 1, "-"c, False, "")
            StatusLabel.Text = "Report Completed"
            dt.Dispose()
            Dim RV As New ReportViewerForm
            RV.ShowDialog()
        Else
            StatusLabel.Text = "No data found"
        End If
    End Sub

End Class
