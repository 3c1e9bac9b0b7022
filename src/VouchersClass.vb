' Performs the reads and writes on the Vouchers table, plus lookups on SubHeads, as shared
' functions. Each one gets its own connection from ConnectionClass.GetConnection, except
' Insert_OpenedConnection, which runs inside a connection and transaction supplied by the caller.
' Voucher numbers are allocated per transaction type as one more than the current maximum transNo
' of that type, and Max_TransNo applies the same rule to preview the next number. JV and Contra
' vouchers are stored as several rows that share one transNo, so their insert, modify, read and
' delete methods work on lists keyed by transNo rather than by transID. The list and DayBook
' methods join the debit or credit column to SubHeads.SHNo to show account names.
Imports System.Data.OleDb

''' <summary>
''' Holds no state: every member is Shared and works only through the database.
''' </summary>
Public Class VouchersClass
    ''' <summary>
    ''' Shows a message and returns -1 when a row with the same transNo and transType already
    ''' exists; otherwise it inserts one row and returns the affected count, normally 1. The stored
    ''' transNo is the newly computed maximum plus one, not InsertRecord.TransNo, so the caller's
    ''' number is used only for the duplicate check.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As VouchersClass_Properties) As Integer
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            ' OleDb binds parameters in the order they are added, not by name, so in every command
            ' of this class the AddWithValue calls must follow the order in which the placeholders
            ' appear in the SQL.
            Dim cmd As New OleDbCommand("Select transID from Vouchers Where transNo=@transNo and transType=@transType", MyCon)
            cmd.Parameters.AddWithValue("@transNo", InsertRecord.TransNo)
            cmd.Parameters.AddWithValue("@transType", InsertRecord.TransType)
            MyCon.Open()
            Dim obj As Object = cmd.ExecuteScalar()
            ' ExecuteScalar returns Nothing when no row matches, and only that case goes on to
            ' insert.
            If obj Is Nothing Then
                Dim mx As Integer
                ' MAX over no matching rows still yields one row whose value is DBNull, so the
                ' first voucher of a type gets 1; otherwise a maximum of 41 gives 42.
                cmd = New OleDbCommand("Select max(transNo) from Vouchers Where transType=@transType", MyCon)
                cmd.Parameters.AddWithValue("@transType", InsertRecord.TransType)
                Dim objMax As Object = cmd.ExecuteScalar()
                If IsDBNull(objMax) Then
                    mx = 1
                Else
                    mx = CInt(objMax) + 1
                End If

                cmd = New OleDbCommand("Insert into Vouchers(transNo, transType, tDate, debit, credit, amount, paymentMode, bankName, chqDDNo, chqDDDate, narration) values(@transNo, @transType, @tDate, @debit, @credit, @amount, @paymentMode, @bankName, @chqDDNo, @chqDDDate, @narration)", MyCon)
                cmd.Parameters.AddWithValue("@transNo", mx)
                cmd.Parameters.AddWithValue("@transType", InsertRecord.TransType)
                cmd.Parameters.AddWithValue("@tDate", InsertRecord.tDate)
                cmd.Parameters.AddWithValue("@debit", InsertRecord.Debit)
                cmd.Parameters.AddWithValue("@credit", InsertRecord.Credit)
                cmd.Parameters.AddWithValue("@amount", InsertRecord.Amount)
                cmd.Parameters.AddWithValue("@paymentMode", InsertRecord.PaymentMode)
                cmd.Parameters.AddWithValue("@bankName", InsertRecord.BankName)
                cmd.Parameters.AddWithValue("@chqDDNo", InsertRecord.ChqDDNo)
                cmd.Parameters.AddWithValue("@chqDDDate", InsertRecord.ChqDDDate)
                cmd.Parameters.AddWithValue("@narration", InsertRecord.Narration)
                Dim k As Long = cmd.ExecuteNonQuery()
                ' Returns the ExecuteNonQuery count, 1 when the single row was inserted.
                Return CInt(k)
            Else
                MessageBox.Show(InsertRecord.TransType & " already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Works inside a larger unit of work: the caller supplies an open connection and an active
    ''' transaction, and remains responsible for committing or rolling back and for closing. There
    ''' is no duplicate check here. Both commands are enlisted in the transaction because OleDb
    ''' rejects commands on a connection with a pending local transaction otherwise, and the max
    ''' lookup therefore also sees rows the caller has already inserted in it.
    ''' </summary>
    Public Shared Function Insert_OpenedConnection(ByVal InsertRecord As VouchersClass_Properties, ByVal myCon As OleDbConnection, ByVal myTransaction As OleDbTransaction) As Integer
        Dim mx As Integer
        Dim cmd As New OleDbCommand("Select max(transNo) from Vouchers Where transType=@transType", myCon, myTransaction)
        cmd.Parameters.AddWithValue("@transType", InsertRecord.TransType)
        Dim objMax As Object = cmd.ExecuteScalar()
        If IsDBNull(objMax) Then
            mx = 1
        Else
            mx = CInt(objMax) + 1
        End If

        cmd = New OleDbCommand("Insert into Vouchers(transNo, transType, tDate, debit, credit, amount, paymentMode, bankName, chqDDNo, chqDDDate, narration) values(@transNo, @transType, @tDate, @debit, @credit, @amount, @paymentMode, @bankName, @chqDDNo, @chqDDDate, @narration)", myCon, myTransaction)
        cmd.Parameters.AddWithValue("@transNo", mx)
        cmd.Parameters.AddWithValue("@transType", InsertRecord.TransType)
        cmd.Parameters.AddWithValue("@tDate", InsertRecord.tDate)
        cmd.Parameters.AddWithValue("@debit", InsertRecord.Debit)
        cmd.Parameters.AddWithValue("@credit", InsertRecord.Credit)
        cmd.Parameters.AddWithValue("@amount", InsertRecord.Amount)
        cmd.Parameters.AddWithValue("@paymentMode", InsertRecord.PaymentMode)
        cmd.Parameters.AddWithValue("@bankName", InsertRecord.BankName)
        cmd.Parameters.AddWithValue("@chqDDNo", InsertRecord.ChqDDNo)
        cmd.Parameters.AddWithValue("@chqDDDate", InsertRecord.ChqDDDate)
        cmd.Parameters.AddWithValue("@narration", InsertRecord.Narration)
        Dim k As Long = cmd.ExecuteNonQuery()
        ' Returns the allocated voucher number rather than a row count, so the caller can reuse it
        ' for related rows; for example, 42 when the previous highest number of this type was 41.
        Return mx
    End Function

    ''' <summary>
    ''' Stores all lines of one journal voucher under a single new transNo computed from the first
    ''' item's TransType, so the list must hold at least one item. Only the journal columns are
    ''' written; payment mode, bank and cheque fields are left out. Returns the row count of the
    ''' last insert, not the allocated number.
    ''' </summary>
    Public Shared Function Insert_JV(ByVal myList As List(Of VouchersClass_Properties)) As Integer
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand
            Dim k As Long
            MyCon.Open()

            ' The number is read before the transaction begins, so this command is not given the
            ' transaction.
            cmd = New OleDbCommand("Select max(transNo) from Vouchers Where transType=@transType", MyCon)
            cmd.Parameters.AddWithValue("@transType", myList(0).TransType)
            Dim obj As Object = cmd.ExecuteScalar()
            Dim mx As Integer
            If IsDBNull(obj) Then
                mx = 1
            Else
                mx = CInt(obj) + 1
            End If

            Dim myTransaction As OleDbTransaction
            myTransaction = MyCon.BeginTransaction()

            ' Every line receives the same mx, while each item's own TransType is written as
            ' given.
            For Each v As VouchersClass_Properties In myList
                cmd = New OleDbCommand("Insert into Vouchers(transNo, transType, tDate, debit, credit, amount, narration) values(@transNo, @transType, @tDate, @debit, @credit, @amount, @narration)", MyCon)
                cmd.Transaction = myTransaction
                cmd.Parameters.AddWithValue("@transNo", mx)
                cmd.Parameters.AddWithValue("@transType", v.TransType)
                cmd.Parameters.AddWithValue("@tDate", v.tDate)
                cmd.Parameters.AddWithValue("@debit", v.Debit)
                cmd.Parameters.AddWithValue("@credit", v.Credit)
                cmd.Parameters.AddWithValue("@amount", v.Amount)
                cmd.Parameters.AddWithValue("@narration", v.Narration)
                k = cmd.ExecuteNonQuery()
            Next
            ' All lines become visible together here; if an insert throws, Commit is not reached
            ' and disposing the connection at End Using rolls back the pending transaction.
            myTransaction.Commit()

            Return CInt(k)
        End Using
    End Function

    ''' <summary>
    ''' Updates the row with ModifyRecord.TransID. transNo and transType are not in the SET list, so
    ''' a voucher keeps its number and type. Returns the affected row count, or -1 after a message
    ''' box when no row has that TransID.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As VouchersClass_Properties) As Integer
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select transID from Vouchers Where transID=@transID", MyCon)
            cmd.Parameters.AddWithValue("@transID", ModifyRecord.TransID)
            MyCon.Open()
            Dim obj As Object = cmd.ExecuteScalar()
            ' A matching row makes ExecuteScalar return its transID; a missing row gives Nothing.
            If Not obj Is Nothing Then
                cmd = New OleDbCommand("Update Vouchers set tDate=@tDate, debit=@debit, credit=@credit, amount=@amount, paymentMode=@paymentMode, bankName=@bankName, chqDDNo=@chqDDNo, chqDDDate=@chqDDDate, narration=@narration Where transID=@transID", MyCon)
                cmd.Parameters.AddWithValue("@tDate", ModifyRecord.tDate)
                cmd.Parameters.AddWithValue("@debit", ModifyRecord.Debit)
                cmd.Parameters.AddWithValue("@credit", ModifyRecord.Credit)
                cmd.Parameters.AddWithValue("@amount", ModifyRecord.Amount)
                cmd.Parameters.AddWithValue("@paymentMode", ModifyRecord.PaymentMode)
                cmd.Parameters.AddWithValue("@bankName", ModifyRecord.BankName)
                cmd.Parameters.AddWithValue("@chqDDNo", ModifyRecord.ChqDDNo)
                cmd.Parameters.AddWithValue("@chqDDDate", ModifyRecord.ChqDDDate)
                cmd.Parameters.AddWithValue("@narration", ModifyRecord.Narration)
                ' @transID is added last because its placeholder comes after all the SET values in
                ' the statement.
                cmd.Parameters.AddWithValue("@transID", ModifyRecord.TransID)
                Dim k As Long = cmd.ExecuteNonQuery()
                Return CInt(k)
            Else
                MessageBox.Show("Invalid Receipt", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Applies a batch of line changes to a journal voucher in one transaction, choosing insert,
    ''' update or delete from each item's JVRecordType. Added lines use the caller's TransNo, so
    ''' they join the existing voucher instead of getting a new number. Updates change only date,
    ''' accounts, amount and narration. Returns the row count of the last statement executed.
    ''' </summary>
    Public Shared Function Modify_JV(ByVal myList As List(Of VouchersClass_Properties)) As Integer
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand = Nothing
            Dim k As Long
            MyCon.Open()
            Dim myTransaction As OleDbTransaction
            myTransaction = MyCon.BeginTransaction()

            For Each v As VouchersClass_Properties In myList
                If v.JVRecordType = RecordType.Add Then
                    cmd = New OleDbCommand("Insert into Vouchers(transNo, transType, tDate, debit, credit, amount, narration) values(@transNo, @transType, @tDate, @debit, @credit, @amount, @narration)", MyCon)
                    cmd.Transaction = myTransaction
                    cmd.Parameters.AddWithValue("@transNo", v.TransNo)
                    cmd.Parameters.AddWithValue("@transType", v.TransType)
                    cmd.Parameters.AddWithValue("@tDate", v.tDate)
                    cmd.Parameters.AddWithValue("@debit", v.Debit)
                    cmd.Parameters.AddWithValue("@credit", v.Credit)
                    cmd.Parameters.AddWithValue("@amount", v.Amount)
                    cmd.Parameters.AddWithValue("@narration", v.Narration)
                ElseIf v.JVRecordType = RecordType.Modify Then
                    cmd = New OleDbCommand("Update Vouchers set tDate=@tDate, debit=@debit, credit=@credit, amount=@amount, narration=@narration Where transID=@transID", MyCon)
                    cmd.Transaction = myTransaction
                    cmd.Parameters.AddWithValue("@tDate", v.tDate)
                    cmd.Parameters.AddWithValue("@debit", v.Debit)
                    cmd.Parameters.AddWithValue("@credit", v.Credit)
                    cmd.Parameters.AddWithValue("@amount", v.Amount)
                    cmd.Parameters.AddWithValue("@narration", v.Narration)
                    cmd.Parameters.AddWithValue("@transID", v.TransID)
                ElseIf v.JVRecordType = RecordType.Delete Then
                    cmd = New OleDbCommand("Delete from Vouchers Where transID=@transID", MyCon)
                    cmd.Transaction = myTransaction
                    cmd.Parameters.AddWithValue("@transID", v.TransID)
                End If
                ' cmd holds the statement chosen for the current item and runs inside the shared
                ' transaction.
                k = cmd.ExecuteNonQuery()
            Next
            ' The changes of all items become visible together only at this commit.
            myTransaction.Commit()
            Return CInt(k)
        End Using
    End Function

    ''' <summary>
    ''' Computes the number the next voucher of this type would receive, using the same rule as the
    ''' insert methods: 1 when none exist, otherwise the maximum plus one, such as 7 giving 8.
    ''' Nothing is reserved, so the insert methods compute the number again themselves.
    ''' </summary>
    Public Shared Function Max_TransNo(ByVal TransType As String) As Integer
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select max(transNo) from Vouchers Where transType=@transType", MyCon)
            cmd.Parameters.AddWithValue("@transType", TransType)
            MyCon.Open()
            Dim obj As Object = cmd.ExecuteScalar()
            If IsDBNull(obj) Then
                Return 1
            Else
                Return CInt(obj) + 1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Returns the head number that owns a sub-head. A matching row with a DBNull HNo gives -1;
    ''' when no SubHeads row matches, ExecuteScalar returns Nothing, IsDBNull is False and
    ''' CInt(Nothing) yields 0.
    ''' </summary>
    Public Shared Function GetHeadBySubHead(ByVal SubHead As Integer) As Integer
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select HNo from SubHeads Where SHNo=@SHNo", MyCon)
            cmd.Parameters.AddWithValue("@SHNo", SubHead)
            MyCon.Open()
            Dim obj As Object = cmd.ExecuteScalar()
            If IsDBNull(obj) Then
                Return -1
            Else
                Return CInt(obj)
            End If
        End Using
    End Function

    ''' <summary>
    ''' Removes the row with this transID and returns the count removed, 0 when none matched.
    ''' </summary>
    Public Shared Function Delete(ByVal TransId As Integer) As Integer
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Delete from Vouchers Where transID=@transID", MyCon)
            cmd.Parameters.AddWithValue("@transID", TransId)
            MyCon.Open()
            Dim k As Long = cmd.ExecuteNonQuery()
            Return CInt(k)
        End Using
    End Function

    ''' <summary>
    ''' Removes every line of journal voucher TransNo at once, since JV lines share the number; the
    ''' type is fixed in the SQL, so vouchers of other types with the same number are kept. Returns
    ''' the count of lines removed.
    ''' </summary>
    Public Shared Function Delete_JV(ByVal TransNo As Integer) As Integer
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Delete from Vouchers Where transType='JV' and transNo=@transNo", MyCon)
            cmd.Parameters.AddWithValue("@transNo", TransNo)
            MyCon.Open()
            Dim k As Long = cmd.ExecuteNonQuery()
            Return CInt(k)
        End Using
    End Function

    ''' <summary>
    ''' Contra counterpart of Delete_JV, removing all lines that share the given number.
    ''' </summary>
    Public Shared Function Delete_Contra(ByVal TransNo As Integer) As Integer
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Delete from Vouchers Where transType='Contra' and transNo=@transNo", MyCon)
            cmd.Parameters.AddWithValue("@transNo", TransNo)
            MyCon.Open()
            Dim k As Long = cmd.ExecuteNonQuery()
            Return CInt(k)
        End Using
    End Function

    ''' <summary>
    ''' Reads all columns of one voucher into a properties object, or returns Nothing when the id is
    ''' absent. Debit and Credit hold sub-head numbers, the values the other queries here join to
    ''' SubHeads.SHNo.
    ''' </summary>
    Public Shared Function GetVoucherById(ByVal TransId As Integer) As VouchersClass_Properties
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select * from Vouchers Where transID=@transID", MyCon)
            cmd.Parameters.AddWithValue("@transID", TransId)
            MyCon.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader()
                ' HasRows guards the single Read, and only the first returned row is used.
                If dr.HasRows Then
                    dr.Read()
                    Dim r As New VouchersClass_Properties
                    r.TransID = CInt(dr("transID"))
                    r.TransNo = CInt(dr("TransNo"))
                    r.TransType = dr("TransType").ToString
                    r.tDate = CDate(dr("tDate"))
                    r.Debit = CInt(dr("debit"))
                    r.Credit = CInt(dr("Credit"))
                    r.Amount = CDbl(dr("amount"))
                    r.PaymentMode = dr("paymentMode").ToString
                    r.BankName = dr("bankName").ToString
                    r.ChqDDNo = dr("chqDDNo").ToString
                    r.ChqDDDate = CDate(dr("chqDDDate"))
                    r.Narration = dr("narration").ToString
                    Return r
                Else
                    Return Nothing
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns all lines of one journal voucher, or an empty list when the number is unused. Only
    ''' the journal columns are filled, matching what Insert_JV and Modify_JV write, and each line's
    ''' TransID is what Modify_JV needs to update or delete it.
    ''' </summary>
    Public Shared Function GetJVByNo(ByVal TransNo As Integer) As List(Of VouchersClass_Properties)
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select * from Vouchers where transType='JV' and transNo=@transNo", MyCon)
            cmd.Parameters.AddWithValue("@transNo", TransNo)
            MyCon.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader()
                Dim myList As New List(Of VouchersClass_Properties)
                Do While dr.Read
                    Dim v As New VouchersClass_Properties
                    v.TransID = CInt(dr("transID"))
                    v.TransNo = CInt(dr("transNo"))
                    v.TransType = dr("transType").ToString
                    v.tDate = CDate(dr("tDate"))
                    v.Debit = CInt(dr("debit"))
                    v.Credit = CInt(dr("credit"))
                    v.Amount = CDbl(dr("amount"))
                    v.Narration = dr("narration").ToString
                    myList.Add(v)
                Loop
                Return myList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Contra counterpart of GetJVByNo, with the same columns and the same empty-list result for an
    ''' unused number.
    ''' </summary>
    Public Shared Function GetContraByNo(ByVal TransNo As Integer) As List(Of VouchersClass_Properties)
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select * from Vouchers where transType='Contra' and transNo=@transNo", MyCon)
            cmd.Parameters.AddWithValue("@transNo", TransNo)
            MyCon.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader()
                Dim myList As New List(Of VouchersClass_Properties)
                Do While dr.Read
                    Dim v As New VouchersClass_Properties
                    v.TransID = CInt(dr("transID"))
                    v.TransNo = CInt(dr("transNo"))
                    v.TransType = dr("transType").ToString
                    v.tDate = CDate(dr("tDate"))
                    v.Debit = CInt(dr("debit"))
                    v.Credit = CInt(dr("credit"))
                    v.Amount = CDbl(dr("amount"))
                    v.Narration = dr("narration").ToString
                    myList.Add(v)
                Loop
                Return myList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Hands back a sub-head's name and head number through the ByRef parameters; an unknown SHNo
    ''' yields an empty name and HeadNo 0.
    ''' </summary>
    Public Shared Sub GetJVSubHead(ByVal SHNo As Integer, ByRef SubHeadName As String, ByRef HeadNo As Integer)
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select SHName, HNo from subheads where SHNo=@SHNo", MyCon)
            cmd.Parameters.AddWithValue("@SHNo", SHNo)
            MyCon.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader()
                If dr.HasRows Then
                    dr.Read()
                    SubHeadName = dr("SHName").ToString
                    HeadNo = CInt(dr("HNo"))
                Else
                    SubHeadName = ""
                    HeadNo = 0
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Lists vouchers of one type within a date range, newest first. For Payment the join uses the
    ''' debit account and for every other type the credit account, so the name shown is the debited
    ''' account of a payment and the credited account otherwise. That name is returned in
    ''' PaymentMode, and the inner join drops vouchers whose account has no SubHeads row.
    ''' </summary>
    Public Shared Function GetVouchersList(ByVal TransType As String, ByVal FromDate As Date, ByVal ToDate As Date) As List(Of VouchersClass_Properties)
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand
            If TransType = "Payment" Then
                cmd = New OleDbCommand("Select v.transID, v.tDate, v.transNo, S.SHName, v.amount from Vouchers v INNER JOIN SubHeads s ON v.debit=s.SHNo where v.transType=@transType and v.tDate between @FromDate and @ToDate order by v.tDate desc", MyCon)
            Else
                cmd = New OleDbCommand("Select v.transID, v.tDate, v.transNo, S.SHName, v.amount from Vouchers v INNER JOIN SubHeads s ON v.credit=s.SHNo where v.transType=@transType and v.tDate between @FromDate and @ToDate order by v.tDate desc", MyCon)
            End If
            cmd.Parameters.AddWithValue("@transType", TransType)
            ' Date drops the time part, so the inclusive BETWEEN compares against midnight at each
            ' end of the range.
            cmd.Parameters.AddWithValue("@FromDate", FromDate.Date)
            cmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
            MyCon.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader()
                Dim myList As New List(Of VouchersClass_Properties)
                Do While dr.Read()
                    Dim r As New VouchersClass_Properties
                    r.TransID = CInt(dr("transID"))
                    r.TransNo = CInt(dr("transNo"))
                    r.tDate = CDate(dr("tDate"))
                    r.Amount = CDbl(dr("amount"))
                    r.PaymentMode = dr("SHName").ToString
                    myList.Add(r)
                Loop
                Return myList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Produces one row per journal voucher in the range, with Amount as the sum of its lines; for
    ''' example, two lines of 500 under number 3 on one day give one row of 1000. Because tDate is
    ''' part of the grouping, lines of one number stored with different dates form separate rows.
    ''' The query sets no order.
    ''' </summary>
    Public Shared Function GetJVsList(ByVal FromDate As Date, ByVal ToDate As Date) As List(Of VouchersClass_Properties)
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand
            cmd = New OleDbCommand("Select tDate, transNo, sum(amount) as amount from Vouchers where transType='JV' and tDate between @FromDate and @ToDate group by tDate, transNo", MyCon)
            cmd.Parameters.AddWithValue("@FromDate", FromDate.Date)
            cmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
            MyCon.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader()
                Dim myList As New List(Of VouchersClass_Properties)
                Do While dr.Read()
                    Dim r As New VouchersClass_Properties
                    r.TransNo = CInt(dr("transNo"))
                    r.tDate = CDate(dr("tDate"))
                    r.Amount = CDbl(dr("amount"))
                    myList.Add(r)
                Loop
                Return myList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Contra counterpart of GetJVsList, with the same grouping by date and number and the same
    ''' summed amount.
    ''' </summary>
    Public Shared Function GetContraList(ByVal FromDate As Date, ByVal ToDate As Date) As List(Of VouchersClass_Properties)
        Using MyCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand
            cmd = New OleDbCommand("Select tDate, transNo, sum(amount) as amount from Vouchers where transType='Contra' and tDate between @FromDate and @ToDate group by tDate, transNo", MyCon)
            cmd.Parameters.AddWithValue("@FromDate", FromDate.Date)
            cmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
            MyCon.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader()
                Dim myList As New List(Of VouchersClass_Properties)
                Do While dr.Read()
                    Dim r As New VouchersClass_Properties
                    r.TransNo = CInt(dr("transNo"))
                    r.tDate = CDate(dr("tDate"))
                    r.Amount = CDbl(dr("amount"))
                    myList.Add(r)
                Loop
                Return myList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns the raw Vouchers rows of one type within a date range as a DataSet. Fill opens and
    ''' closes the connection itself because it is handed a closed one. Unlike the list methods, the
    ''' dates are passed with their time parts.
    ''' </summary>
    Public Shared Function GetVouchers(ByVal TransType As String, ByVal FromDate As Date, ByVal ToDate As Date) As DataSet
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter("Select * from Vouchers where transType=@transType and tDate between @FromDate and @ToDate", ConnectionClass.GetConnection())
        da.SelectCommand.Parameters.AddWithValue("@transType", TransType)
        da.SelectCommand.Parameters.AddWithValue("@FromDate", FromDate)
        da.SelectCommand.Parameters.AddWithValue("@ToDate", ToDate)
        da.Fill(ds)
        Return ds
    End Function

    ''' <summary>
    ''' Builds a day book for one date in which each voucher row appears twice: once under its debit
    ''' account in the Debit column and once under its credit account in the Credit column. All
    ''' debit-side rows come first, then all credit-side rows, each block in transId order. The two
    ''' queries differ only in the column joined to SubHeads.
    ''' </summary>
    Public Shared Function DayBook(ByVal tDate As Date) As DataTable
        Dim dtFinal As New DataTable
        Dim dtDebit As New DataTable
        Dim dtCredit As New DataTable
        Dim da As OleDbDataAdapter

        da = New OleDbDataAdapter("Select a.SHName, v.narration, v.transNo, v.transType, v.amount from Vouchers v INNER JOIN SubHeads a ON v.debit=a.SHNo where v.tDate = @tDate order by v.transId", ConnectionClass.GetConnection())
        da.SelectCommand.Parameters.AddWithValue("@tDate", tDate.Date)
        da.Fill(dtDebit)

        da = New OleDbDataAdapter("Select a.SHName, v.narration, v.transNo, v.transType, v.amount from Vouchers v INNER JOIN SubHeads a ON v.credit=a.SHNo where v.tDate = @tDate order by v.transId", ConnectionClass.GetConnection())
        da.SelectCommand.Parameters.AddWithValue("@tDate", tDate.Date)
        da.Fill(dtCredit)

        ' The result has its own column set so that account name, debit and credit sit side by
        ' side; a debit row leaves Credit as DBNull and a credit row leaves Debit as DBNull.
        dtFinal.Columns.Add("AccountName", GetType(String))
        dtFinal.Columns.Add("Narration", GetType(String))
        dtFinal.Columns.Add("transNo", GetType(Integer))
        dtFinal.Columns.Add("transType", GetType(String))
        dtFinal.Columns.Add("Debit", GetType(Double))
        dtFinal.Columns.Add("Credit", GetType(Double))

        Dim dr1 As DataRow
        For Each dr As DataRow In dtDebit.Rows
            dr1 = dtFinal.NewRow
            dr1("AccountName") = dr("SHName")
            dr1("Narration") = dr("narration")
            dr1("transNo") = dr("transNo")
            dr1("transType") = dr("transType")
            dr1("Debit") = dr("amount")
            dtFinal.Rows.Add(dr1)
        Next
        For Each dr As DataRow In dtCredit.Rows
            dr1 = dtFinal.NewRow
            dr1("AccountName") = dr("SHName")
            dr1("Narration") = dr("narration")
            dr1("transNo") = dr("transNo")
            dr1("transType") = dr("transType")
            dr1("Credit") = dr("amount")
            dtFinal.Rows.Add(dr1)
        Next

        Return dtFinal
    End Function
End Class
