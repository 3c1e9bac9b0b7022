' Records student fee receipts and builds the fee reports of the program on an OleDb database.
' Insert writes one receipt in a single transaction: it saves the paid instalment rows and voucher
' rows, marks transport and extra-fee rows Completed, and writes a fee_trans_main row. That row's
' comma-ended id lists (particularIds, accountIds, transportIds, extraIds) tie the receipt
' together, and Delete reads them back to undo it. The query methods find what a student still
' owes by excluding instalment ids already in fee_transaction for that student. The report methods
' rebuild per-receipt amounts from fee_trans_main, fee_transaction, Vouchers, Concessions and
' those id lists, then add totals rows in memory.
Imports System.Data.OleDb
''' <summary>
''' Every member is Shared and the class keeps no fields, so all state lives in the database, the
''' arguments and the shared module-level connection objects some methods use.
''' </summary>
Public Class Fee_TransactionClass

    ''' <summary>
    ''' Returns True when any fee_trans_main row exists for the student on the given date. Every
    ''' exception, including a failed Open, is swallowed and reported as False, so a caller cannot
    ''' tell "no receipt" from "query failed".
    ''' </summary>
    Public Shared Function FindRecord(ByVal AdminNo As Integer, ByVal tDate As Date) As Boolean
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Dim MyCmd As OleDbCommand
        Dim myRdr As Object
        Try
            MyConn.Open()
            ' The date is put into the SQL text through its default string form and parsed by
            ' DateValue on the database side, so both must agree on date format. Only admin_no
            ' goes through a parameter.
            MyCmd = New OleDbCommand("Select * from fee_trans_main Where admin_no=@admin_no and tDate=DateValue(""" & tDate & """)", MyConn)
            MyCmd.Parameters.AddWithValue("@admin_no", AdminNo)

            ' ExecuteScalar yields the first column of the first row, or Nothing when no row
            ' matches. Any match therefore gives True, even if that first column holds a null.
            myRdr = MyCmd.ExecuteScalar()
            If Not myRdr Is Nothing Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            ' The Finally runs after the Returns inside Try as well, so the connection is disposed
            ' on every path.
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Saves one receipt atomically and returns the row count of the fee_trans_main insert,
    ''' normally 1. ConcessionRecord must not be Nothing because its fields are read on every path,
    ''' and the four lists must be non-Nothing, though they may be empty. On an exception the
    ''' message is shown and the function ends without a Return, so it yields 0, and Commit is never
    ''' reached.
    ''' </summary>
    Public Shared Function Insert(ByVal FeeRecords As List(Of Fee_TransactionClass_Properties), ByVal FeeAccountRecords As List(Of VouchersClass_Properties), ByVal TransportRecords As List(Of Transport_FeeClass_Properties), ByVal ExtraRecords As List(Of Extra_FeeClass_Properties), ByVal FeeTransMain As fee_trans_main_Properties, ByVal FeeDueRecord As VouchersClass_Properties, ByVal ConcessionRecord As Concessions_Properties) As Integer
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Dim MyCmd As OleDbCommand
        Dim MyTrans As OleDbTransaction
        Try
            Dim sql As String = ""
            Dim RecordCount As Integer = 0
            ' The id lists are rebuilt on the caller's object, so anything they held on entry is
            ' overwritten, and the caller sees the final lists after the call.
            FeeTransMain.particularIds = ""
            FeeTransMain.accountIds = ""
            MyConn.Open()
            ' Every command below is enlisted in this transaction. OleDb rejects a command on a
            ' connection with a pending local transaction unless it carries that transaction,
            ' which is also why the voucher and concession helpers receive MyTrans.
            MyTrans = MyConn.BeginTransaction
            For Each r As Fee_TransactionClass_Properties In FeeRecords
                ' OleDb binds parameters by position, not by name, so the ten AddWithValue calls
                ' must stay in the same order as the placeholders in this statement.
                MyCmd = New OleDbCommand("Insert into fee_transaction(admin_No, grp, classfor, feeId, medium, academicyear, instno, amt, tDate, ParticularId) values(@admin_No, @grp, @classfor, @feeId, @medium, @academicyear, @instno, @amt, @tDate, @ParticularId)", MyConn, MyTrans)
                With r
                    MyCmd.Parameters.AddWithValue("@admin_No", .admin_No)
                    MyCmd.Parameters.AddWithValue("@grp", .grp)
                    MyCmd.Parameters.AddWithValue("@classfor", .classfor)
                    MyCmd.Parameters.AddWithValue("@feeId", .feeId)
                    MyCmd.Parameters.AddWithValue("@medium", .medium)
                    MyCmd.Parameters.AddWithValue("@academicyear", .academicyear)
                    MyCmd.Parameters.AddWithValue("@instno", .instno)
                    MyCmd.Parameters.AddWithValue("@amt", .amt)
                    MyCmd.Parameters.AddWithValue("@tDate", .tDate)
                    MyCmd.Parameters.AddWithValue("@ParticularId", .ParticularId)
                    RecordCount = MyCmd.ExecuteNonQuery()
                    If RecordCount > 0 Then
                        ' Each saved instalment id is appended with a trailing comma; ids 12 and
                        ' 15 give "12,15,". Delete and the report methods depend on that trailing
                        ' comma when they strip the last character.
                        FeeTransMain.particularIds &= r.ParticularId & ","
                        ' academicyear ends up as that of the last inserted fee row. With no fee
                        ' rows it keeps whatever value the caller set.
                        FeeTransMain.academicyear = r.academicyear
                    End If
                End With
            Next
            For Each r As VouchersClass_Properties In FeeAccountRecords
                ' The helper's return value is recorded in accountIds, not used as a count. Delete
                ' later matches these values against Vouchers.transNo with transType 'Receipt'.
                RecordCount = VouchersClass.Insert_OpenedConnection(r, MyConn, MyTrans)
                FeeTransMain.accountIds &= RecordCount & ","
            Next
            ' The optional fee-due voucher goes through the same helper and into the same
            ' accountIds list, so Delete removes it with the others.
            If Not FeeDueRecord Is Nothing Then
                RecordCount = VouchersClass.Insert_OpenedConnection(FeeDueRecord, MyConn, MyTrans)
                FeeTransMain.accountIds &= RecordCount & ","
            End If
            ' transportIds is reset here rather than at the top, but it is still cleared before
            ' any id is appended.
            FeeTransMain.transportIds = ""
            For Each r As Transport_FeeClass_Properties In TransportRecords
                ' Setting a transport month to Completed takes it out of the Running-only dues
                ' reports and into the Completed sums of the paid reports. Delete sets it back to
                ' Running.
                MyCmd = New OleDbCommand("update transport_fee set status='Completed' where Id=@Id", MyConn, MyTrans)
                MyCmd.Parameters.AddWithValue("@Id", r.ID)
                RecordCount = MyCmd.ExecuteNonQuery()
                ' Only ids whose update touched a row are recorded. An unknown id is dropped
                ' silently and does not fail the receipt.
                If RecordCount > 0 Then
                    FeeTransMain.transportIds &= r.ID & ","
                End If
            Next
            FeeTransMain.extraIds = ""
            For Each r As Extra_FeeClass_Properties In ExtraRecords
                ' Extra fees follow the transport pattern: the status becomes Completed and only
                ' ids that matched a row are kept in extraIds.
                MyCmd = New OleDbCommand("update extra_fee set status='Completed' where Id=@Id", MyConn, MyTrans)
                MyCmd.Parameters.AddWithValue("@Id", r.ID)
                RecordCount = MyCmd.ExecuteNonQuery()
                If RecordCount > 0 Then
                    FeeTransMain.extraIds &= r.ID & ","
                End If
            Next
            ' The main row is written last so it can carry the id lists built above. Parameters
            ' bind by position, so the "@admin_No" spelling, which differs in case from the
            ' placeholder, still lands in the admin_no column.
            MyCmd = New OleDbCommand("Insert into fee_trans_main(admin_no, tDate, particularIds, accountIds, fine, payMode, chqDDNo, chqDDDate, transportIds, academicyear, receiptNo, extraIds) values(@admin_no, @tDate, @particularIds, @accountIds, @fine, @payMode, @chqDDNo, @chqDDDate, @transportIds, @academicyear, @receiptNo, @extraIds)", MyConn, MyTrans)
            MyCmd.Parameters.AddWithValue("@admin_No", FeeTransMain.admin_no)
            MyCmd.Parameters.AddWithValue("@tDate", FeeTransMain.tDate)
            MyCmd.Parameters.AddWithValue("@particularIds", FeeTransMain.particularIds)
            MyCmd.Parameters.AddWithValue("@accountIds", FeeTransMain.accountIds)
            MyCmd.Parameters.AddWithValue("@fine", FeeTransMain.fine)
            MyCmd.Parameters.AddWithValue("@payMode", FeeTransMain.payMode)
            MyCmd.Parameters.AddWithValue("@chqDDNo", FeeTransMain.chqDDNo)
            MyCmd.Parameters.AddWithValue("@chqDDDate", FeeTransMain.chqDDDate)
            MyCmd.Parameters.AddWithValue("@transportIds", FeeTransMain.transportIds)
            MyCmd.Parameters.AddWithValue("@academicyear", FeeTransMain.academicyear)
            MyCmd.Parameters.AddWithValue("@receiptNo", FeeTransMain.receiptNo)
            MyCmd.Parameters.AddWithValue("@extraIds", FeeTransMain.extraIds)
            ' RecordCount now holds this insert's count, which is the value the function returns.
            RecordCount = MyCmd.ExecuteNonQuery()

            ' A RecordType of "Save" inserts a concession tied to the receipt, and any other value
            ' modifies an existing one. A concessionAmount of zero skips both, so no concession
            ' row is written or changed.
            If ConcessionRecord.RecordType = "Save" Then
                If ConcessionRecord.concessionAmount <> 0D Then ConcessionsClass.Insert_WithReceipt(ConcessionRecord, MyConn, MyTrans)
            Else
                If ConcessionRecord.concessionAmount <> 0D Then ConcessionsClass.Modify_Receipt(ConcessionRecord, MyConn, MyTrans)
            End If

            ' Commit is reached only when every step above succeeded. If any step throws, nothing
            ' from this call is committed.
            MyTrans.Commit()
            Return RecordCount
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Removes a receipt and undoes what it settled, all in one transaction. It deletes the
    ''' receipt's fee particulars for that student and its vouchers, and sets its transport months
    ''' and extra fees back to Running. Returns 1 on success and -1 after showing the error. An Id with no
    ''' fee_trans_main row leaves ts as Nothing and also ends in the -1 path.
    ''' </summary>
    Public Shared Function Delete(ByVal Id As Integer) As Integer
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Dim MyCmd As OleDbCommand
        Dim Mytrans As OleDbTransaction
        Dim tIds, aIds, transIds As String
        Dim ts As fee_trans_main_Properties
        Try
            MyConn.Open()
            Mytrans = MyConn.BeginTransaction()
            ' The lookup must run inside the transaction too, because the connection already has
            ' one pending and OleDb requires the command to carry it.
            MyCmd = New OleDbCommand("SELECT ID, particularIds, accountIds, transportIds, admin_no, extraIds from fee_trans_main where id=@id", MyConn, Mytrans)
            MyCmd.Parameters.AddWithValue("@id", Id)
            Using myRdr As OleDbDataReader = MyCmd.ExecuteReader()
                If myRdr.HasRows Then
                    myRdr.Read()
                    ts = New fee_trans_main_Properties
                    ts.ID = Convert.ToInt32(myRdr("ID"))
                    ts.particularIds = myRdr("particularIds").ToString()
                    ts.accountIds = myRdr("accountIds").ToString()
                    ts.transportIds = myRdr("transportIds").ToString()
                    ts.extraIds = myRdr("extraIds").ToString()
                    ts.admin_no = myRdr("admin_no").ToString()
                End If
            End Using
            ' Each stored list is split on commas and rejoined without empty entries, so "12,15,"
            ' becomes "12,15", ready for an IN clause. An empty or comma-only list yields "" and
            ' its statement below is skipped.
            tIds = ""
            Dim sa = ts.particularIds.Split(","c)
            For Each s In sa
                If s <> String.Empty Then tIds &= "" & s & ","
            Next
            ' Removing the final comma is needed because the loop appends one after every id;
            ' "3,5," would not parse inside IN ( ).
            If tIds.Length > 0 Then tIds = tIds.Substring(0, tIds.Length - 1)
            aIds = ""
            Dim sb = ts.accountIds.Split(","c)
            For Each s In sb
                If s <> String.Empty Then aIds &= "" & s & ","
            Next
            If aIds.Length > 0 Then aIds = aIds.Substring(0, aIds.Length - 1)
            transIds = ""
            Dim sc = ts.transportIds.Split(","c)
            For Each s In sc
                If s <> String.Empty Then transIds &= "" & s & ","
            Next
            If transIds.Length > 0 Then transIds = transIds.Substring(0, transIds.Length - 1)


            If tIds <> "" Then
                ' The student filter matters because ParticularId values come from the class fee
                ' schedule and are shared by every student of the class. Without it, other
                ' students' payments of the same instalments would be deleted too. The ids and
                ' admin_no are concatenated into the SQL text, not bound.
                MyCmd = New OleDbCommand("Delete from fee_transaction where admin_no=" & ts.admin_no & " and ParticularId in (" & tIds & ")", MyConn, Mytrans)
                MyCmd.ExecuteNonQuery()
            End If
            If aIds <> String.Empty Then
                ' Only Receipt-type vouchers with the recorded transaction numbers are removed;
                ' other vouchers that happen to share a number but have another type stay.
                MyCmd = New OleDbCommand("Delete from Vouchers where transNo in (" & aIds & ") and transType='Receipt'", MyConn, Mytrans)
                MyCmd.ExecuteNonQuery()
            End If
            If transIds <> String.Empty Then
                ' Putting transport months back to Running makes them appear as owed again in the
                ' dues reports.
                MyCmd = New OleDbCommand("Update transport_fee set status='Running' where ID in (" & transIds & ")", MyConn, Mytrans)
                MyCmd.ExecuteNonQuery()
            End If
            ' Extra fees are reset one id at a time through a parameter. CInt throws on a
            ' non-numeric entry, which lands in the Catch and returns -1 with nothing committed.
            For Each s In ts.extraIds.Split(","c)
                If s <> String.Empty Then
                    MyCmd = New OleDbCommand("Update extra_fee set status='Running' where ID=@ID", MyConn, Mytrans)
                    MyCmd.Parameters.AddWithValue("@ID", CInt(s))
                    MyCmd.ExecuteNonQuery()
                End If
            Next
            ' The main row is deleted last, after its id lists have been used to undo everything
            ' it settled.
            MyCmd = New OleDbCommand("Delete from fee_trans_main where id=" & Id & "", MyConn, Mytrans)
            MyCmd.ExecuteNonQuery()

            Mytrans.Commit()
            Return 1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return -1
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the class instalments the student has not paid that fall due before DueDate, ordered
    ''' by due date and then fee order. It also fills Accounts, through the ByRef parameter, with
    ''' the FeeMasterAccounts rows of those fee ids. NewAdmission selects New Admission or Old
    ''' Admission fees, a residential student adds Hostel fees, and 'All' fees always count.
    ''' </summary>
    Public Shared Function GetFeeDuesByStudent(ByVal StuId As Integer, ByVal Group As String, ByVal ClassFor As String, ByVal Medium As String, ByVal AcademicYear As String, ByVal DueDate As Date, ByVal NewAdmission As Boolean, ByRef Accounts As DataTable) As List(Of FeeParticularsClass_Properties)
        Dim MyAdapter1 As OleDbDataAdapter
        Dim MyCmd As OleDbCommand
        Dim isResidential As Boolean = False
        ' The category lookup runs on ModDatabase's shared command, connection and reader and
        ' never opens the connection, so ModDatabase.myCon must already be open. The reader is
        ' closed before the method's own connection is used.
        ModDatabase.myCmd = New OleDbCommand("select category from adm_currentstudent where admin_no=" & StuId & "", ModDatabase.myCon)
        ModDatabase.myReader = ModDatabase.myCmd.ExecuteReader
        ' If several rows come back, the last one decides. A null or any other category leaves
        ' isResidential False, so such a student is treated as a day scholar.
        While ModDatabase.myReader.Read()
            If Not IsDBNull(ModDatabase.myReader(0)) Then
                If ModDatabase.myReader(0) = "DayScholar" Then
                    isResidential = False
                ElseIf ModDatabase.myReader(0) = "Residential" Then
                    isResidential = True
                End If
            End If
        End While
        ModDatabase.myReader.Close()
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Try
            ' The four branches differ only in the feefor list. An instalment counts as unpaid
            ' when its ID is absent from this student's fee_transaction.ParticularId values. Only
            ' due dates strictly before DueDate qualify, so an instalment due exactly on DueDate
            ' is left out.
            If NewAdmission = True And isResidential = False Then
                MyCmd = New OleDbCommand("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & ") and m.feefor in ('New Admission','All') order by f.duedt, m.orderNo", MyConn)
            ElseIf NewAdmission = True And isResidential = True Then
                MyCmd = New OleDbCommand("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & ") and m.feefor in ('New Admission','All','Hostel') order by f.duedt, m.orderNo", MyConn)
            ElseIf NewAdmission = False And isResidential = False Then
                MyCmd = New OleDbCommand("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & ") and m.feefor in ('Old Admission','All') order by f.duedt, m.orderNo", MyConn)
            ElseIf NewAdmission = False And isResidential = True Then
                MyCmd = New OleDbCommand("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & ") and m.feefor in ('Old Admission','All','Hostel') order by f.duedt, m.orderNo", MyConn)
            End If
            ' These three values bind by position to @classfor, @medium and @academicyear, which
            ' appear in that order in every branch.
            MyCmd.Parameters.AddWithValue("@classfor", ClassFor)
            MyCmd.Parameters.AddWithValue("@medium", Medium)
            MyCmd.Parameters.AddWithValue("@academicyear", AcademicYear)
            ' The connection is opened only after the command is built. Finally disposes it even
            ' when a query throws, and with no Catch the exception still reaches the caller.
            MyConn.Open()
            Dim feeParts As New List(Of FeeParticularsClass_Properties)
            Using myRdr As OleDbDataReader = MyCmd.ExecuteReader()
                Dim feePart As FeeParticularsClass_Properties
                While myRdr.Read()
                    feePart = New FeeParticularsClass_Properties
                    feePart.ID = Convert.ToInt32(myRdr("ID"))
                    feePart.feeId = Convert.ToInt32(myRdr("feeId"))
                    feePart.instno = Convert.ToInt32(myRdr("instno"))
                    feePart.amt = Convert.ToDouble(myRdr("amt"))
                    feePart.duedt = Convert.ToDateTime(myRdr("duedt"))
                    feePart.FeeName = myRdr("feename").ToString()
                    feeParts.Add(feePart)
                End While
            End Using

            ' Accounts repeats the same fee selection as a subquery over Adm_classfeemaster. It
            ' therefore covers the fee ids that still have at least one unpaid instalment before
            ' DueDate under the same feefor rule.
            If NewAdmission = True And isResidential = False Then
                MyAdapter1 = New OleDbDataAdapter("SELECT * from FeeMasterAccounts where classfor=@classfor1 and medium=@medium1 and academicyear=@academicyear1 and feeid in (SELECT feeId from Adm_classfeemaster where classfor=@classfor and medium=@medium and academicyear=@academicyear and duedt < datevalue(""" & DueDate & """) and feeId in (Select Id from adm_feemaster where feefor in ('New Admission','All')) and ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & "))", MyConn)
            ElseIf NewAdmission = True And isResidential = True Then
                MyAdapter1 = New OleDbDataAdapter("SELECT * from FeeMasterAccounts where classfor=@classfor1 and medium=@medium1 and academicyear=@academicyear1 and feeid in (SELECT feeId from Adm_classfeemaster where classfor=@classfor and medium=@medium and academicyear=@academicyear and duedt < datevalue(""" & DueDate & """) and feeId in (Select Id from adm_feemaster where feefor in ('New Admission','All','Hostel')) and ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & "))", MyConn)
            ElseIf NewAdmission = False And isResidential = False Then
                MyAdapter1 = New OleDbDataAdapter("SELECT * from FeeMasterAccounts where classfor=@classfor1 and medium=@medium1 and academicyear=@academicyear1 and feeid in (SELECT feeId from Adm_classfeemaster where classfor=@classfor and medium=@medium and academicyear=@academicyear and duedt < datevalue(""" & DueDate & """) and feeId in (Select Id from adm_feemaster where feefor in ('Old Admission','All')) and ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & "))", MyConn)
            ElseIf NewAdmission = False And isResidential = True Then
                MyAdapter1 = New OleDbDataAdapter("SELECT * from FeeMasterAccounts where classfor=@classfor1 and medium=@medium1 and academicyear=@academicyear1 and feeid in (SELECT feeId from Adm_classfeemaster where classfor=@classfor and medium=@medium and academicyear=@academicyear and duedt < datevalue(""" & DueDate & """) and feeId in (Select Id from adm_feemaster where feefor in ('Old Admission','All','Hostel')) and ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & "))", MyConn)
            End If

            ' Six values for six placeholders in text order: the three outer ...1 names first,
            ' then the three in the subquery. The same value is passed twice because each
            ' positional placeholder takes its own parameter.
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@classfor1", ClassFor)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@medium1", Medium)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@academicyear1", AcademicYear)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@classfor", ClassFor)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@medium", Medium)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)

            ' Accounts is always replaced by a new table, so any table the caller passed in is
            ' discarded.
            Accounts = New DataTable
            MyAdapter1.Fill(Accounts)
            Return feeParts
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Concession counterpart of GetFeeDuesByStudent. Instalments come from the student's own rows
    ''' in Adm_ClassFee_Concession, filtered by adminNo and grp, instead of the class schedule. No
    ''' residential check is made, so Hostel-only fees are never selected. Accounts receives this
    ''' student's FeeMasterAccounts_Concession rows.
    ''' </summary>
    Public Shared Function GetFeeDuesByStudentConcession(ByVal StuId As Integer, ByVal Group As String, ByVal ClassFor As String, ByVal Medium As String, ByVal AcademicYear As String, ByVal DueDate As Date, ByVal NewAdmission As Boolean, ByRef Accounts As DataTable) As List(Of FeeParticularsConcessionClass_Properties)
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Dim MyAdapter1 As OleDbDataAdapter
        Dim MyCmd As OleDbCommand
        Try
            If NewAdmission = True Then
                ' Uses the same unpaid test as the regular version: IDs already in fee_transaction
                ' for this student are excluded, and only due dates before DueDate qualify.
                MyCmd = New OleDbCommand("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_ClassFee_Concession f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.grp=@grp and f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & ") and m.feefor in ('New Admission','All') and f.adminNo=" & StuId & " order by f.duedt, m.orderNo", MyConn)
            Else
                MyCmd = New OleDbCommand("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_ClassFee_Concession f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.grp=@grp and f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & ") and m.feefor in ('Old Admission','All') and f.adminNo=" & StuId & " order by f.duedt, m.orderNo", MyConn)
            End If
            ' Positional binding: grp, classfor, medium and academicyear, matching the order of
            ' the placeholders in either branch.
            MyCmd.Parameters.AddWithValue("@grp", Group)
            MyCmd.Parameters.AddWithValue("@classfor", ClassFor)
            MyCmd.Parameters.AddWithValue("@medium", Medium)
            MyCmd.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyConn.Open()
            Dim feeParts As New List(Of FeeParticularsConcessionClass_Properties)
            Using myRdr As OleDbDataReader = MyCmd.ExecuteReader()
                Dim feePart As FeeParticularsConcessionClass_Properties
                While myRdr.Read()
                    feePart = New FeeParticularsConcessionClass_Properties
                    feePart.ID = Convert.ToInt32(myRdr("ID"))
                    feePart.feeId = Convert.ToInt32(myRdr("feeId"))
                    feePart.instno = Convert.ToInt32(myRdr("instno"))
                    feePart.amt = Convert.ToDouble(myRdr("amt"))
                    feePart.duedt = Convert.ToDateTime(myRdr("duedt"))
                    feePart.FeeName = myRdr("feename").ToString()
                    feeParts.Add(feePart)
                End While
            End Using
            If NewAdmission = True Then
                ' The fee-id subquery reads Adm_classfeemaster with a grp filter, while the outer
                ' rows are limited to this student through adminNo.
                MyAdapter1 = New OleDbDataAdapter("SELECT * from FeeMasterAccounts_Concession where grp=@grp1 and classfor=@classfor1 and medium=@medium1 and academicyear=@academicyear1 and feeid in (SELECT feeId from Adm_classfeemaster where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and duedt < datevalue(""" & DueDate & """) and feeId in (Select Id from adm_feemaster where feefor in ('New Admission','All')) and ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & ")) and adminNo=" & StuId & "", MyConn)
            Else
                MyAdapter1 = New OleDbDataAdapter("SELECT * from FeeMasterAccounts_Concession where grp=@grp1 and classfor=@classfor1 and medium=@medium1 and academicyear=@academicyear1 and feeid in (SELECT feeId from Adm_classfeemaster where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and duedt < datevalue(""" & DueDate & """) and feeId in (Select Id from adm_feemaster where feefor in ('Old Admission','All')) and ID not in (Select ParticularId from fee_transaction Where admin_No=" & StuId & ")) and adminNo=" & StuId & "", MyConn)
            End If

            ' Eight values in placeholder order: the four outer names first, then the four in the
            ' subquery.
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@grp1", Group)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@classfor1", ClassFor)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@medium1", Medium)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@academicyear1", AcademicYear)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@grp", Group)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@classfor", ClassFor)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@medium", Medium)
            MyAdapter1.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)

            Accounts = New DataTable
            MyAdapter1.Fill(Accounts)
            Return feeParts
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds one student's payment history as a DataSet with the tables FeeTransactions,
    ''' FeeParticulars, FeeDueVouchers, ExtraFee, TransportFee and Concessions. FeeTransactions
    ''' holds one row per receipt plus a totals row. Receipt amounts are first worked out in SQL,
    ''' then adjusted in memory for the voucher of the same date and for the Completed transport and
    ''' extra fees each receipt settled.
    ''' </summary>
    Public Shared Function GetPaidListByStudent(ByVal adminNo As Integer, ByVal AcademicYear As String) As DataSet
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Dim MyAdapter As OleDbDataAdapter
        Try
            Dim ds As New DataSet
            ' Amount is the fine plus the fee_transaction amounts joined on student and date,
            ' minus the concession recorded for that receipt number and year. For example, a fine
            ' of 10, instalments of 500 and 300 and a concession of 50 give 760. This query has no
            ' academic-year filter, so receipts of every year are listed.
            MyAdapter = New OleDbDataAdapter("SELECT f.ReceiptNo, f.Id, f.tDate, (Select IIF(ISNull(sum(concessionAmount)), 0, sum(concessionAmount)) from Concessions Where admin_No=f.admin_no and receiptNo=f.ReceiptNo and academicyear=f.academicyear) as Concession, (f.fine + IIF(ISNull(sum(fp.amt)), 0, sum(fp.amt)) - Concession) as Amount, f.fine, 'Details' as Details, f.extraIds, f.transportIds from (fee_trans_main f LEFT JOIN fee_transaction fp ON f.admin_no=fp.admin_no and f.tDate=fp.tDate) where f.admin_no=" & adminNo & " group by f.Id, f.tDate, f.fine, f.receiptNo, f.admin_no, f.academicyear, f.extraIds, f.transportIds", MyConn)
            MyAdapter.Fill(ds, "FeeTransactions")

            ' Paid particulars take their month from the schedule row the payment points to and
            ' keep the payment date so they can be grouped under receipts.
            MyAdapter = New OleDbDataAdapter("SELECT Format(c.duedt,'MMMM') as MonthName, m.feename as Particulars, f.amt as Fee, c.duedt, f.tDate from ((fee_transaction f INNER JOIN adm_feemaster m ON f.feeId=m.Id) INNER JOIN Adm_classfeemaster c ON f.ParticularId=c.Id) where f.admin_no=" & adminNo & " and f.academicyear=@academicyear", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ds, "FeeParticulars")
            ' If no regular-schedule particulars join, the same query is tried against
            ' Adm_ClassFee_Concession, where concession students' instalment ids point. Fill
            ' appends to the existing empty table.
            If ds.Tables.Item("FeeParticulars").Rows.Count = 0 Then
                MyAdapter = New OleDbDataAdapter("SELECT Format(c.duedt,'MMMM') as MonthName, m.feename as Particulars, f.amt as Fee, c.duedt, f.tDate from ((fee_transaction f INNER JOIN adm_feemaster m ON f.feeId=m.Id) INNER JOIN Adm_ClassFee_Concession c ON f.ParticularId=c.Id) where f.admin_no=" & adminNo & " and f.academicyear=@academicyear", MyConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
                MyAdapter.Fill(ds, "FeeParticulars")
            End If
            ' Vouchers are linked to the student only by a narration text equal to the admission
            ' number.
            MyAdapter = New OleDbDataAdapter("SELECT tDate, amount, debit, credit from Vouchers where narration='" & adminNo & "'", MyConn)
            MyAdapter.Fill(ds, "FeeDueVouchers")
            ' ExtraFee and TransportFee are loaded for the whole academic year so the per-receipt
            ' sums below can be done in memory with Compute and Select.
            MyAdapter = New OleDbDataAdapter("SELECT ID, Format(dueDate,'MMMM') as MonthName, Particulars, status, amount from extra_fee where adminNo=" & adminNo & " and academicYear=@academicyear", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ds, "ExtraFee")
            MyAdapter = New OleDbDataAdapter("SELECT ID, tMonth as MonthName, 'Transport' as Particulars, status, amount from transport_fee where adminNo=" & adminNo & " and academicYear=@academicyear", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ds, "TransportFee")

            ' These columns are helpers for the in-memory pass. Transport and Extra are dropped
            ' before returning, while Due stays.
            ds.Tables("FeeTransactions").Columns.Add("Transport", GetType(Double))
            ds.Tables("FeeTransactions").Columns.Add("Extra", GetType(Double))
            ds.Tables("FeeTransactions").Columns.Add("Due", GetType(Double))

            Dim rws As DataRow()
            Dim trans As Object
            Dim ext As Object
            Dim transr As DataRow
            Dim extr As DataRow
            Dim tRec As DataRow

            For Each Fr As DataRow In ds.Tables.Item("FeeTransactions").Rows
                ' Only the first voucher on the receipt's date with debit or credit equal to 36 is
                ' used. When that voucher's credit is 26, its amount is taken off Amount and also
                ' shown as Due; otherwise it is added. For example, Amount 760 with such a
                ' credit-26 voucher of 100 becomes 660, and Due shows 100.
                rws = ds.Tables.Item("FeeDueVouchers").Select("tDate='" & Fr("tDate") & "' and (debit=36 or credit=36)")
                If rws.Length > 0 Then
                    If rws(0).Item("credit") = 26 Then
                        If IsDBNull(Fr("Amount")) Then
                            Fr("Amount") = Val(rws(0)("amount"))
                        Else
                            Fr("Amount") = Convert.ToDouble(Fr("Amount")) - Val(rws(0)("amount"))
                        End If
                        Fr("Due") = rws(0)("amount")
                    Else
                        If IsDBNull(Fr("Amount")) Then
                            Fr("Amount") = Val(rws(0)("amount"))
                        Else
                            Fr("Amount") = Convert.ToDouble(Fr("Amount")) + Val(rws(0)("amount"))
                        End If
                    End If
                End If
                ' A null or empty transportIds means the receipt settled no transport months, and
                ' the block is skipped.
                If Not IsDBNull(Fr("transportIds")) Then
                    If Not Fr("transportIds").ToString() = "" Then
                        ' transportIds is stored with a trailing comma, such as "4,7,", so
                        ' Substring drops the last character to give "4,7" for the IN filter. Only
                        ' Completed rows count. Their sum goes to Transport and is added to
                        ' Amount; 660 plus 200 gives 860.
                        trans = ds.Tables.Item("TransportFee").Compute("Sum(amount)", "ID in (" & Fr("transportIds").ToString().Substring(0, Fr("transportIds").ToString().Length - 1) & ") and status='Completed'")
                        Fr("Transport") = trans
                        If IsDBNull(Fr("Amount")) Then
                            Fr("Amount") = Convert.ToDouble(trans)
                        Else
                            Fr("Amount") = Convert.ToDouble(Fr("Amount")) + Convert.ToDouble(trans)
                        End If
                        ' Each settled transport month is also listed as a FeeParticulars line
                        ' with the receipt's date, so the details view shows it next to the
                        ' instalments.
                        rws = ds.Tables.Item("TransportFee").Select("ID in (" & Fr("transportIds").ToString().Substring(0, Fr("transportIds").ToString().Length - 1) & ") and status='Completed'")
                        For Each r As DataRow In rws
                            transr = ds.Tables.Item("FeeParticulars").NewRow()
                            transr("MonthName") = r("MonthName")
                            transr("Particulars") = r("Particulars")
                            transr("Fee") = r("Amount")
                            transr("tDate") = Fr("tDate")
                            ds.Tables.Item("FeeParticulars").Rows.Add(transr)
                        Next
                    End If
                End If
                If Not IsDBNull(Fr("extraIds")) Then
                    If Not Fr("extraIds").ToString() = "" Then
                        ' Extra fees follow the same steps as transport: the trailing comma is
                        ' dropped, the Completed ones are summed into Extra and Amount, and each
                        ' is listed as a particular line.
                        ext = ds.Tables.Item("ExtraFee").Compute("Sum(amount)", "ID in (" & Fr("extraIds").ToString().Substring(0, Fr("extraIds").ToString().Length - 1) & ") and status='Completed'")
                        Fr("Extra") = ext
                        If IsDBNull(Fr("Amount")) Then
                            Fr("Amount") = Convert.ToDouble(ext)
                        Else
                            Fr("Amount") = Convert.ToDouble(Fr("Amount")) + Convert.ToDouble(ext)
                        End If
                        rws = ds.Tables.Item("ExtraFee").Select("ID in (" & Fr("extraIds").ToString().Substring(0, Fr("extraIds").ToString().Length - 1) & ") and status='Completed'")
                        For Each r As DataRow In rws
                            extr = ds.Tables.Item("FeeParticulars").NewRow()
                            extr("MonthName") = r("MonthName")
                            extr("Particulars") = r("Particulars")
                            extr("Fee") = r("Amount")
                            extr("tDate") = Fr("tDate")
                            ds.Tables.Item("FeeParticulars").Rows.Add(extr)
                        Next
                    End If
                End If

            Next

            ' The totals row puts "Totals:" in ReceiptNo and sums only column index 3, which in
            ' this query is Concession, counting nulls as 0. Concessions of 50, null and 25 give
            ' 75. The row is added after the loop, so it never adds to itself.
            tRec = ds.Tables.Item("FeeTransactions").NewRow
            tRec(0) = "Totals:"
            For Each r As DataRow In ds.Tables.Item("FeeTransactions").Rows
                If IsDBNull(tRec(3)) Then
                    If Not IsDBNull(r(3)) Then
                        tRec(3) = r(3)
                    Else
                        tRec(3) = 0
                    End If
                Else
                    If Not IsDBNull(r(3)) Then
                        tRec(3) += r(3)
                    Else
                        tRec(3) += 0
                    End If
                End If
            Next
            ds.Tables.Item("FeeTransactions").Rows.Add(tRec)

            ' The concessions table comes from ConcessionsClass and is renamed to the name the
            ' caller reads.
            Dim CDt As DataTable = ConcessionsClass.GetConcessionsByAdminNo(adminNo, AcademicYear)
            ds.Tables.Add(CDt)
            ds.Tables(ds.Tables.Count - 1).TableName = "Concessions"

            ' The helper columns go only after every read of them is done, leaving just the
            ' display columns.
            ds.Tables("FeeTransactions").Columns.Remove("extraIds")
            ds.Tables("FeeTransactions").Columns.Remove("transportIds")
            ds.Tables("FeeTransactions").Columns.Remove("Transport")
            ds.Tables("FeeTransactions").Columns.Remove("Extra")
            Return ds
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds a fee statement for one student as a DataSet. It holds FeeDues (unpaid instalments),
    ''' Fees (every charge up to the year's end date, including transport and extra fees),
    ''' FeeTransactions with per-receipt amounts, FeeParticulars, the raw voucher, extra and
    ''' transport tables, Concessions and a Summary. Every query uses the shared myCon connection,
    ''' which the method never opens or closes, so that connection must be open on entry.
    ''' </summary>
    Public Shared Function GetStudentFees(ByVal adminNo As Integer, ByVal AcademicYear As String, ByVal ClassFor As String, ByVal Medium As String) As DataSet
        Dim ds As New DataSet
        Dim MyAdapter As OleDbDataAdapter
        Dim Residential As Boolean = False

        Dim isCurrentStudent As Boolean = False
        ' A student counts as current only when its academicyear equals Mod_Main.acadamicyear and
        ' Admission_For equals its class yea; Residential follows the category. With several rows
        ' the last row sets both flags, and with none both stay False.
        myCmd = New OleDbCommand("select category, s.academicyear, s.Admission_For, s.yea from Adm_CurrentStudent s INNER JOIN Adm_StudentClasses a ON s.admin_no1=a.admin_no1 where admin_no=" & adminNo & "", myCon)
        myReader = myCmd.ExecuteReader
        While myReader.Read()

            ' The comparisons run through late binding on the reader's values, so a null
            ' academicyear or category would throw rather than count as a mismatch.
            If myReader("academicyear") = Mod_Main.acadamicyear Then
                If myReader("Admission_For") = myReader("yea") Then
                    isCurrentStudent = True
                Else
                    isCurrentStudent = False
                End If
            Else
                isCurrentStudent = False
            End If

            If myReader("category") = "Residential" Then
                Residential = True
            Else
                Residential = False
            End If
        End While
        myReader.Close()
        myCmd = New OleDbCommand("Select EDDATE from ACADEMIC Where ACADEMIC=@academic", myCon)
        myCmd.Parameters.AddWithValue("@academic", AcademicYear)
        ' The cut-off is the EDDATE of the academic year. If no ACADEMIC row matches,
        ' ExecuteScalar returns Nothing and Convert.ToDateTime turns it into Date.MinValue. Then
        ' no instalment falls before the cut-off, and FeeDues and Fees start empty.
        Dim DueDate As Date = Convert.ToDateTime(myCmd.ExecuteScalar)
        ' FeeDues excludes instalments already in fee_transaction for this student. The choice of
        ' feefor list by the current-student and residential flags mirrors GetFeeDuesByStudent.
        If isCurrentStudent = True And Residential = False Then
            MyAdapter = New OleDbDataAdapter("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No=" & adminNo & ") and m.feefor in ('New Admission','All') order by f.duedt, m.orderNo", myCon)
        ElseIf isCurrentStudent = True And Residential = True Then
            MyAdapter = New OleDbDataAdapter("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No=" & adminNo & ") and m.feefor in ('New Admission','All','Hostel') order by f.duedt, m.orderNo", myCon)
        ElseIf isCurrentStudent = False And Residential = False Then
            MyAdapter = New OleDbDataAdapter("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No=" & adminNo & ") and m.feefor in ('Old Admission','All') order by f.duedt, m.orderNo", myCon)
        ElseIf isCurrentStudent = False And Residential = True Then
            MyAdapter = New OleDbDataAdapter("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No=" & adminNo & ") and m.feefor in ('Old Admission','All','Hostel') order by f.duedt, m.orderNo", myCon)
        End If
        ' The three values bind by position, and all four branches share the same placeholder
        ' order.
        MyAdapter.SelectCommand.Parameters.AddWithValue("@classfor", ClassFor)
        MyAdapter.SelectCommand.Parameters.AddWithValue("@medium", Medium)
        MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
        MyAdapter.Fill(ds, "FeeDues")

        ' Fees uses the same four selections without the paid-instalment exclusion, so it lists
        ' everything charged before the cut-off whether it is paid or not.
        If isCurrentStudent = True And Residential = False Then
            MyAdapter = New OleDbDataAdapter("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and m.feefor in ('New Admission','All') order by f.duedt, m.orderNo", myCon)
        ElseIf isCurrentStudent = True And Residential = True Then
            MyAdapter = New OleDbDataAdapter("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and m.feefor in ('New Admission','All','Hostel') order by f.duedt, m.orderNo", myCon)
        ElseIf isCurrentStudent = False And Residential = False Then
            MyAdapter = New OleDbDataAdapter("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and m.feefor in ('Old Admission','All') order by f.duedt, m.orderNo", myCon)
        ElseIf isCurrentStudent = False And Residential = True Then
            MyAdapter = New OleDbDataAdapter("SELECT f.ID, f.feeId, f.instno, f.amt, f.duedt, m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.medium=@medium and f.academicyear=@academicyear and f.duedt < datevalue(""" & DueDate & """) and m.feefor in ('Old Admission','All','Hostel') order by f.duedt, m.orderNo", myCon)
        End If
        MyAdapter.SelectCommand.Parameters.AddWithValue("@classfor", ClassFor)
        MyAdapter.SelectCommand.Parameters.AddWithValue("@medium", Medium)
        MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
        MyAdapter.Fill(ds, "Fees")

        Dim dtFees As New DataTable
        ' Every transport month not in status 'Stop' is charged at its pickup point's amount. It
        ' is added to Fees as "Transport - " plus the month, with duedt left empty.
        MyAdapter = New OleDbDataAdapter("Select tMonth, p.amount as Fees from (transport_fee t INNER JOIN pointMaster p ON t.point=p.ID) Where t.adminNo=" & adminNo & " and t.academicYear=@academicyear and Status<>'Stop'", myCon)
        MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
        MyAdapter.Fill(dtFees)
        Dim tRec As DataRow
        For Each r As DataRow In dtFees.Rows
            tRec = ds.Tables.Item("Fees").NewRow
            tRec("feename") = "Transport - " & r("tMonth")
            tRec("amt") = r("Fees")
            ds.Tables.Item("Fees").Rows.Add(tRec)
        Next
        Dim dtExtra As New DataTable
        ' Extra fees not in status 'Stop' are added to Fees with their own particulars, due date
        ' and amount. A null dueDate would make Convert.ToDateTime throw.
        MyAdapter = New OleDbDataAdapter("Select t.dueDate, t.particulars, t.amount as Fees from (extra_fee t) Where t.adminNo=" & adminNo & " and t.academicYear=@academicyear and Status<>'Stop'", myCon)
        MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
        MyAdapter.Fill(dtExtra)
        Dim tEx As DataRow
        For Each r As DataRow In dtExtra.Rows
            tEx = ds.Tables.Item("Fees").NewRow
            tEx("feename") = r("particulars")
            tEx("duedt") = Convert.ToDateTime(r("dueDate"))
            tEx("amt") = r("Fees")
            ds.Tables.Item("Fees").Rows.Add(tEx)
        Next

        ' Unlike GetPaidListByStudent, this Amount leaves out the fine: it is the instalment sum
        ' joined on student and date, minus the receipt's concession.
        MyAdapter = New OleDbDataAdapter("SELECT f.ReceiptNo, f.Id, f.tDate, (Select IIF(ISNull(sum(concessionAmount)), 0, sum(concessionAmount)) from Concessions Where admin_No=f.admin_no and receiptNo=f.ReceiptNo and academicyear=f.academicyear) as Concession, (IIF(ISNull(sum(fp.amt)), 0, sum(fp.amt)) - Concession) as Amount, f.fine, 'Details' as Details, f.extraIds, f.transportIds from (fee_trans_main f LEFT JOIN fee_transaction fp ON f.admin_no=fp.admin_no and f.tDate=fp.tDate) where f.admin_no=" & adminNo & " group by f.Id, f.tDate, f.fine, f.receiptNo, f.admin_no, f.academicyear, f.extraIds, f.transportIds", myCon)
        MyAdapter.Fill(ds, "FeeTransactions")

        MyAdapter = New OleDbDataAdapter("SELECT Format(c.duedt,'MMMM') as MonthName, m.feename as Particulars, f.amt as Fee, c.duedt, f.tDate from ((fee_transaction f INNER JOIN adm_feemaster m ON f.feeId=m.Id) INNER JOIN Adm_classfeemaster c ON f.ParticularId=c.Id) where f.admin_no=" & adminNo & " and f.academicyear=@academicyear", myCon)
        MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
        MyAdapter.Fill(ds, "FeeParticulars")
        ' Falls back to the concession schedule when no regular particulars join, as in
        ' GetPaidListByStudent.
        If ds.Tables.Item("FeeParticulars").Rows.Count = 0 Then
            MyAdapter = New OleDbDataAdapter("SELECT Format(c.duedt,'MMMM') as MonthName, m.feename as Particulars, f.amt as Fee, c.duedt, f.tDate from ((fee_transaction f INNER JOIN adm_feemaster m ON f.feeId=m.Id) INNER JOIN Adm_ClassFee_Concession c ON f.ParticularId=c.Id) where f.admin_no=" & adminNo & " and f.academicyear=@academicyear", myCon)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ds, "FeeParticulars")
        End If

        ' The vouchers are again matched to the student only by narration.
        MyAdapter = New OleDbDataAdapter("SELECT tDate, amount, debit, credit from Vouchers where narration='" & adminNo & "'", myCon)
        MyAdapter.Fill(ds, "FeeDueVouchers")

        MyAdapter = New OleDbDataAdapter("SELECT ID, Format(dueDate,'MMMM') as MonthName, Particulars, status, amount from extra_fee where adminNo=" & adminNo & " and academicYear=@academicyear", myCon)
        MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
        MyAdapter.Fill(ds, "ExtraFee")
        MyAdapter = New OleDbDataAdapter("SELECT ID, tMonth as MonthName, 'Transport' as Particulars, status, amount from transport_fee where adminNo=" & adminNo & " and academicYear=@academicyear", myCon)
        MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
        MyAdapter.Fill(ds, "TransportFee")


        ds.Tables.Item("FeeTransactions").Columns.Add("Transport", GetType(Double))
        ds.Tables.Item("FeeTransactions").Columns.Add("Extra", GetType(Double))
        ds.Tables.Item("FeeTransactions").Columns.Add("Due", GetType(Double))
        ' Excess is added only in this report. It receives the voucher amount when that amount is
        ' added to the receipt rather than subtracted.
        ds.Tables.Item("FeeTransactions").Columns.Add("Excess", GetType(Double))

        Dim rws As DataRow()
        Dim trans As Object
        Dim ext As Object
        Dim transr As DataRow
        Dim extr As DataRow

        For Each Fr As DataRow In ds.Tables.Item("FeeTransactions").Rows
            ' Same voucher rule as GetPaidListByStudent: the first voucher of the receipt's date
            ' with debit or credit 36 is used. A credit of 26 subtracts and fills Due; any other
            ' value adds and fills Excess.
            rws = ds.Tables.Item("FeeDueVouchers").Select("tDate='" & Fr("tDate") & "' and (debit=36 or credit=36)")
            If rws.Length > 0 Then
                If rws(0).Item("credit") = 26 Then
                    If IsDBNull(Fr("Amount")) Then
                        Fr("Amount") = Val(rws(0)("amount"))
                    Else
                        Fr("Amount") = Convert.ToDouble(Fr("Amount")) - Val(rws(0)("amount"))
                    End If
                    Fr("Due") = rws(0)("amount")
                Else
                    If IsDBNull(Fr("Amount")) Then
                        Fr("Amount") = Val(rws(0)("amount"))
                    Else
                        Fr("Amount") = Convert.ToDouble(Fr("Amount")) + Val(rws(0)("amount"))
                    End If
                    Fr("Excess") = rws(0)("amount")
                End If
            End If

            If Not IsDBNull(Fr("transportIds")) Then
                If Not Fr("transportIds").ToString() = "" Then
                    ' Transport and extra amounts are summed over Completed ids after the trailing
                    ' comma is dropped, added to Amount, and listed as particular lines, as in
                    ' GetPaidListByStudent.
                    trans = ds.Tables.Item("TransportFee").Compute("Sum(amount)", "ID in (" & Fr("transportIds").ToString().Substring(0, Fr("transportIds").ToString().Length - 1) & ") and status='Completed'")
                    Fr("Transport") = trans
                    If IsDBNull(Fr("Amount")) Then
                        Fr("Amount") = Convert.ToDouble(trans)
                    Else
                        Fr("Amount") = Convert.ToDouble(Fr("Amount")) + Convert.ToDouble(trans)
                    End If
                    rws = ds.Tables.Item("TransportFee").Select("ID in (" & Fr("transportIds").ToString().Substring(0, Fr("transportIds").ToString().Length - 1) & ") and status='Completed'")
                    For Each r As DataRow In rws
                        transr = ds.Tables.Item("FeeParticulars").NewRow()
                        transr("MonthName") = r("MonthName")
                        transr("Particulars") = r("Particulars")
                        transr("Fee") = r("Amount")
                        transr("tDate") = Fr("tDate")
                        ds.Tables.Item("FeeParticulars").Rows.Add(transr)
                    Next
                End If
            End If
            If Not IsDBNull(Fr("extraIds")) Then
                If Not Fr("extraIds").ToString() = "" Then
                    ext = ds.Tables.Item("ExtraFee").Compute("Sum(amount)", "ID in (" & Fr("extraIds").ToString().Substring(0, Fr("extraIds").ToString().Length - 1) & ") and status='Completed'")
                    Fr("Extra") = ext
                    If IsDBNull(Fr("Amount")) Then
                        Fr("Amount") = Convert.ToDouble(ext)
                    Else
                        Fr("Amount") = Convert.ToDouble(Fr("Amount")) + Convert.ToDouble(ext)
                    End If
                    rws = ds.Tables.Item("ExtraFee").Select("ID in (" & Fr("extraIds").ToString().Substring(0, Fr("extraIds").ToString().Length - 1) & ") and status='Completed'")
                    For Each r As DataRow In rws
                        extr = ds.Tables.Item("FeeParticulars").NewRow()
                        extr("MonthName") = r("MonthName")
                        extr("Particulars") = r("Particulars")
                        extr("Fee") = r("Amount")
                        extr("tDate") = Fr("tDate")
                        ds.Tables.Item("FeeParticulars").Rows.Add(extr)
                    Next
                End If
            End If

        Next

        ' Concessions are fetched and renamed before the summary, because the Concession line
        ' below sums this table.
        Dim CDt As DataTable = ConcessionsClass.GetConcessionsByAdminNo(adminNo, AcademicYear)
        ds.Tables.Add(CDt)
        ds.Tables(ds.Tables.Count - 1).TableName = "Concessions"

        ds.Tables.Add("Summary")
        ds.Tables.Item("Summary").Columns.Add("Particulars", GetType(String))
        ds.Tables.Item("Summary").Columns.Add("Amount", GetType(Double))
        ds.Tables.Item("Summary").Columns.Add("Details", GetType(String))

        ' Compute over an empty table, or a column with only nulls, returns DBNull. So each
        ' summary line is added only when its source has values, and otherwise the matching figure
        ' stays 0.
        Dim FeeCol As Object = ds.Tables.Item("Fees").Compute("Sum(amt)", "")
        Dim FeeTransCol As Object = ds.Tables.Item("FeeTransactions").Compute("Sum(Amount)", "")
        Dim ConCol As Object = ds.Tables.Item("Concessions").Compute("Sum(concessionAmount)", "")
        Dim Fee, FeeTrans, Con As Double
        Fee = 0
        FeeTrans = 0
        Con = 0
        Dim tr As DataRow
        If Not IsDBNull(FeeCol) Then
            tr = ds.Tables.Item("Summary").NewRow
            tr("Particulars") = "Total Fees"
            tr("Amount") = Convert.ToDouble(FeeCol)
            tr("Details") = "Details"
            ds.Tables.Item("Summary").Rows.Add(tr)
            Fee = Convert.ToDouble(FeeCol)
        End If
        If Not IsDBNull(FeeTransCol) Then
            tr = ds.Tables.Item("Summary").NewRow
            tr("Particulars") = "Paid Fees"
            tr("Amount") = Convert.ToDouble(FeeTransCol)
            tr("Details") = "Details"
            ds.Tables.Item("Summary").Rows.Add(tr)
            FeeTrans = Convert.ToDouble(FeeTransCol)
        End If
        If Not IsDBNull(ConCol) Then
            tr = ds.Tables.Item("Summary").NewRow
            tr("Particulars") = "Concession"
            tr("Amount") = Convert.ToDouble(ConCol)
            tr("Details") = "Details"
            ds.Tables.Item("Summary").Rows.Add(tr)
            Con = Convert.ToDouble(ConCol)
        End If

        ' Balance Fees is always added and is Fee minus FeeTrans minus Con; 12000 charged, 9000
        ' paid and 500 concession give 2500. No totals row is added to FeeTransactions in this
        ' method, so Paid Fees sums only the receipt rows.
        tr = ds.Tables.Item("Summary").NewRow
        tr("Particulars") = "Balance Fees"
        tr("Amount") = Fee - FeeTrans - Con
        ds.Tables.Item("Summary").Rows.Add(tr)


        Return ds
    End Function

    ''' <summary>
    ''' Returns one row per receipt dated CurrentDate in the academic year. Each fee master has its
    ''' own column (named by printName) holding what that receipt paid for that fee, followed by
    ''' Transport, ExtraFee, Fine, Concession, Due, Amount and a totals row. PB is reset, sized to
    ''' the receipt count and stepped once per receipt.
    ''' </summary>
    Public Shared Function GetDailyPaidListByDate(ByVal CurrentDate As Date, ByVal AcademicYear As String, ByVal PB As ProgressBar) As DataTable
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Dim MyCommand As OleDbCommand
        Dim MyAdapter As OleDbDataAdapter
        Dim c() As DataRow
        Try
            Dim ds As New DataSet
            MyConn.Open()
            PB.Value = 0
            ' Amount includes the fine here: the fine plus instalments joined on student and date,
            ' minus the receipt's concession. AdminNo shows admin_no1 for display, while admin_No
            ' is kept for matching and removed at the end.
            MyAdapter = New OleDbDataAdapter("SELECT f.ReceiptNo, s.admin_no1 as AdminNo, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, f.tDate as ReceiptDate, a.yea as Class, (Select IIF(ISNull(sum(concessionAmount)), 0, sum(concessionAmount)) from Concessions Where admin_No=f.admin_no and receiptNo=f.ReceiptNo and academicyear=f.academicyear) as Concession, f.Fine + IIF(ISNull(sum(fp.amt)), 0, sum(fp.amt)) - Concession as Amount, f.admin_No, f.Fine, f.transportIds, f.extraIds from (((fee_trans_main f LEFT JOIN fee_transaction fp ON f.admin_no=fp.admin_no and f.tDate=fp.tDate) INNER JOIN Adm_CurrentStudent s ON s.admin_no=f.admin_no) LEFT JOIN Adm_StudentClasses a ON s.admin_no1=a.admin_no1) where f.academicyear=@academicyear and f.tDate=DateValue(""" & CurrentDate & """) group by f.Id, f.tDate, f.fine, f.receiptNo, f.admin_No, s.first_name, s.middle_name, s.last_name, s.admin_no1, f.transportIds, f.academicyear, a.yea, f.extraIds", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ds, "FeeTransactions")
            PB.Maximum = ds.Tables.Item("FeeTransactions").Rows.Count
            PB.Minimum = 0
            ' Particulars from both schedules are loaded into separate tables because each
            ' fee_transaction row points into either the regular or the concession schedule. Both
            ' are summed per fee below.
            MyAdapter = New OleDbDataAdapter("SELECT m.feename as Particulars, f.amt as Fee, f.admin_No from ((fee_transaction f INNER JOIN adm_feemaster m ON f.feeId=m.Id) INNER JOIN Adm_classfeemaster c ON f.ParticularId=c.Id) where f.tDate=DateValue(""" & CurrentDate & """) and f.academicyear=@academicyear", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ds, "FeeParticulars")
            MyAdapter = New OleDbDataAdapter("SELECT m.feename as Particulars, f.amt as Fee, f.admin_No from ((fee_transaction f INNER JOIN adm_feemaster m ON f.feeId=m.Id) INNER JOIN Adm_ClassFee_Concession c ON f.ParticularId=c.Id) where f.tDate=DateValue(""" & CurrentDate & """) and f.academicyear=@academicyear", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ds, "FeeParticularsConcession")
            MyAdapter = New OleDbDataAdapter("SELECT printName, feename from adm_feemaster Order By orderNo", MyConn)
            MyAdapter.Fill(ds, "FeeMaster")
            ' All of the day's vouchers are loaded once and matched to receipts in memory by a
            ' narration equal to the student's admin_No.
            MyAdapter = New OleDbDataAdapter("SELECT amount, debit, credit, narration from Vouchers where tDate=DateValue(""" & CurrentDate & """)", MyConn)
            MyAdapter.Fill(ds, "FeeDueVouchers")
            For Each r As DataRow In ds.Tables.Item("FeeMaster").Rows
                ' One Double column is added per fee master, so printName values must be distinct
                ' and must differ from the existing column names, or Columns.Add throws.
                ds.Tables.Item("FeeTransactions").Columns.Add(r.Item("printName"), GetType(Double))
            Next
            ds.Tables.Item("FeeTransactions").Columns.Add("Transport", GetType(Double))
            ds.Tables.Item("FeeTransactions").Columns.Add("ExtraFee", GetType(Double))
            ds.Tables.Item("FeeTransactions").Columns.Add("Due", GetType(Double))
            ' The three SetOrdinal moves leave the tail as Transport, ExtraFee, Fine, Concession,
            ' Due, Amount, with Amount last. After the helper columns are removed, the layout is
            ' ReceiptNo, AdminNo, StudentName, ReceiptDate, Class, the fee columns, then that
            ' tail.
            ds.Tables.Item("FeeTransactions").Columns("Fine").SetOrdinal(ds.Tables.Item("FeeTransactions").Columns.Count - 2)
            ds.Tables.Item("FeeTransactions").Columns("Concession").SetOrdinal(ds.Tables.Item("FeeTransactions").Columns.Count - 2)
            ds.Tables.Item("FeeTransactions").Columns("Amount").SetOrdinal(ds.Tables.Item("FeeTransactions").Columns.Count - 1)
            For Each Fr As DataRow In ds.Tables.Item("FeeTransactions").Rows
                ' Only the first voucher of the day with the student's narration and a debit or
                ' credit of 36 is used. A credit of 26 subtracts its amount and a debit of 26 adds
                ' it; both record the amount in Due. A voucher matching neither changes nothing.
                c = ds.Tables.Item("FeeDueVouchers").Select("narration='" & Fr("admin_No") & "' and (debit=36 or credit=36)")

                If c.Length > 0 Then
                    If c(0).Item("credit") = 26 Then
                        If IsDBNull(Fr("Amount")) Then
                            Fr("Amount") -= Convert.ToDouble((c(0).Item("amount")))
                        ElseIf Not IsDBNull(Fr("Amount")) Then
                            Fr("Amount") = Convert.ToDouble(Fr("Amount")) - Convert.ToDouble((c(0).Item("amount")))
                        End If
                        Fr("Due") = Convert.ToDouble(c(0).Item("amount"))
                    ElseIf c(0).Item("debit") = 26 Then
                        If IsDBNull(Fr("Amount")) Then
                            Fr("Amount") = Convert.ToDouble((c(0).Item("amount")))
                        ElseIf Not IsDBNull(Fr("Amount")) Then
                            Fr("Amount") = Convert.ToDouble(Fr("Amount")) + Convert.ToDouble((c(0).Item("amount")))
                        End If
                        Fr("Due") = Convert.ToDouble(c(0).Item("amount"))
                    End If
                End If
                Dim tot As Object
                Dim totC As Object
                For Each r As DataRow In ds.Tables.Item("FeeMaster").Rows
                    ' For each fee master, the paid amount is the sum of this student's
                    ' particulars whose fee name matches. It is taken from the regular and the
                    ' concession tables and added together. When neither matches, the cell stays
                    ' null.
                    tot = ds.Tables.Item("FeeParticulars").Compute("Sum(Fee)", "admin_No=" & Fr("admin_No") & " and Particulars='" & r("feename") & "'")
                    If Not IsDBNull(tot) Then
                        If IsDBNull(Fr.Item(r("printName"))) Then
                            Fr.Item(r("printName")) = tot
                        Else
                            Fr.Item(r("printName")) = Fr.Item(r("printName")) + tot
                        End If
                    End If
                    totC = ds.Tables.Item("FeeParticularsConcession").Compute("Sum(Fee)", "admin_No=" & Fr("admin_No") & " and Particulars='" & r("feename") & "'")
                    If Not IsDBNull(totC) Then
                        If IsDBNull(Fr.Item(r("printName"))) Then
                            Fr.Item(r("printName")) = totC
                        Else
                            Fr.Item(r("printName")) = Fr.Item(r("printName")) + totC
                        End If
                    End If
                Next

                If Not IsDBNull(Fr("transportIds")) Then
                    ' The id list is split and rejoined without empty entries, so the IN clause
                    ' never sees a trailing comma. This sum comes from the database for every
                    ' listed id, whatever its status, unlike the Completed-only sums in the
                    ' per-student reports.
                    Dim tls() As String = Fr("transportIds").ToString().Split(CChar(","))
                    Dim ts As String = ""
                    For Each idPart As String In tls
                        If Not idPart = String.Empty Then ts &= "" & idPart & ","
                    Next
                    If ts.Length > 0 Then
                        ts = ts.Substring(0, ts.Length - 1)
                        MyCommand = New OleDbCommand("Select sum(amount) from transport_fee where ID in (" & ts & ")", MyConn)
                        Dim ob As Object = MyCommand.ExecuteScalar()
                        ' A null sum or no result leaves Transport and Amount untouched.
                        If IsDBNull(ob) Then
                        Else
                            If ob Is Nothing Then
                            Else
                                Fr("Transport") = Convert.ToDouble(ob)
                                If IsDBNull(Fr("Amount")) Then
                                    Fr("Amount") = Convert.ToDouble(ob)
                                Else
                                    Fr("Amount") = Convert.ToDouble(Fr("Amount")) + Convert.ToDouble(ob)
                                End If

                            End If
                        End If
                    End If
                End If
                ' Extra fees follow the same steps and fill the ExtraFee column.
                If Not IsDBNull(Fr("extraIds")) Then
                    Dim tls() As String = Fr("extraIds").ToString().Split(CChar(","))
                    Dim ts As String = ""
                    For Each idPart As String In tls
                        If Not idPart = String.Empty Then ts &= "" & idPart & ","
                    Next
                    If ts.Length > 0 Then
                        ts = ts.Substring(0, ts.Length - 1)
                        MyCommand = New OleDbCommand("Select sum(amount) from extra_fee where ID in (" & ts & ")", MyConn)
                        Dim ob As Object = MyCommand.ExecuteScalar()
                        If IsDBNull(ob) Then
                        Else
                            If ob Is Nothing Then
                            Else
                                Fr("ExtraFee") = Convert.ToDouble(ob)
                                If IsDBNull(Fr("Amount")) Then
                                    Fr("Amount") = Convert.ToDouble(ob)
                                Else
                                    Fr("Amount") = Convert.ToDouble(Fr("Amount")) + Convert.ToDouble(ob)
                                End If
                            End If
                        End If
                    End If
                End If
                ' DoEvents processes pending window messages so the bar repaints during the loop,
                ' which also lets other UI events run while the loop is partway through.
                PB.Value += 1
                System.Windows.Forms.Application.DoEvents()

            Next
            Dim tRec As DataRow
            ' The totals row puts "Totals:" in StudentName and sums every column from index 5 on,
            ' counting nulls as 0. Indexes 5 to 7 still hold admin_No, transportIds and extraIds
            ' at this point. They are removed right after, so the returned totals cover the fee
            ' columns and the tail from Transport to Amount.
            tRec = ds.Tables.Item("FeeTransactions").NewRow
            tRec(2) = "Totals:"
            Dim t As Integer
            For Each r As DataRow In ds.Tables.Item("FeeTransactions").Rows
                For t = 5 To ds.Tables.Item("FeeTransactions").Columns.Count - 1
                    If IsDBNull(tRec(t)) Then
                        If Not IsDBNull(r(t)) Then
                            tRec(t) = r(t)
                        Else
                            tRec(t) = 0
                        End If
                    Else
                        If Not IsDBNull(r(t)) Then
                            tRec(t) += r(t)
                        Else
                            tRec(t) += 0
                        End If
                    End If
                Next
            Next
            ds.Tables.Item("FeeTransactions").Rows.Add(tRec)
            ' The matching helper columns are dropped only after the totals, since every loop
            ' above reads them.
            ds.Tables("FeeTransactions").Columns.Remove("admin_No")
            ds.Tables("FeeTransactions").Columns.Remove("transportIds")
            ds.Tables("FeeTransactions").Columns.Remove("extraIds")

            Return ds.Tables("FeeTransactions")
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Summarises receipts between FromDate and ToDate by day. Each receipt row is first filled as
    ''' in GetDailyPaidListByDate, with matches also requiring the same date. The rows are then
    ''' rolled up into a DailyFees table, one row per distinct date in ascending order plus a totals
    ''' row. Only DailyFees is returned, with readable column names.
    ''' </summary>
    Public Shared Function GetDailyPaidListBetweenDates(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AcademicYear As String, ByVal PB As ProgressBar) As DataTable
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Dim MyCommand As OleDbCommand
        Dim c() As DataRow
        Dim MyAdapter As OleDbDataAdapter
        Try
            Dim ds As New DataSet
            ' h collects each distinct receipt date once. As a SortedList it returns the dates in
            ' ascending order for the daily rows.
            Dim h As New SortedList
            MyConn.Open()
            PB.Value = 0
            ' This is the single-day receipt query with a date range instead of one date, and the
            ' date column keeps the name tDate for the per-day filters.
            MyAdapter = New OleDbDataAdapter("SELECT f.ReceiptNo, s.admin_no1 as AdminNo, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, f.tDate, a.yea as Class, (Select IIF(ISNull(sum(concessionAmount)), 0, sum(concessionAmount)) from Concessions Where admin_No=f.admin_no and receiptNo=f.ReceiptNo and academicyear=f.academicyear) as Concession, f.Fine + IIF(ISNull(sum(fp.amt)), 0, sum(fp.amt)) - Concession as Amount, f.admin_No, f.Fine, f.transportIds, f.extraIds from (((fee_trans_main f LEFT JOIN fee_transaction fp ON f.admin_no=fp.admin_no and f.tDate=fp.tDate) INNER JOIN Adm_CurrentStudent s ON s.admin_no=f.admin_no) LEFT JOIN Adm_StudentClasses a ON s.admin_no1=a.admin_no1) where f.academicyear=@academicyear and f.tDate between DateValue(""" & FromDate & """) and DateValue(""" & ToDate & """) group by f.Id, f.tDate, f.fine, f.receiptNo, f.admin_No, s.first_name, s.middle_name, s.last_name, s.admin_no1, f.transportIds, f.academicyear, a.yea, f.extraIds", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ds, "FeeTransactions")
            PB.Minimum = 0
            PB.Maximum = ds.Tables.Item("FeeTransactions").Rows.Count

            MyAdapter = New OleDbDataAdapter("SELECT m.feename as Particulars, f.amt as Fee, f.admin_No, f.tDate from ((fee_transaction f INNER JOIN adm_feemaster m ON f.feeId=m.Id) INNER JOIN Adm_classfeemaster c ON f.ParticularId=c.Id) where f.tDate between DateValue(""" & FromDate & """) and DateValue(""" & ToDate & """) and f.academicyear=@academicyear", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ds, "FeeParticulars")
            MyAdapter = New OleDbDataAdapter("SELECT m.feename as Particulars, f.amt as Fee, f.admin_No, f.tDate from ((fee_transaction f INNER JOIN adm_feemaster m ON f.feeId=m.Id) INNER JOIN Adm_ClassFee_Concession c ON f.ParticularId=c.Id) where f.tDate between DateValue(""" & FromDate & """) and DateValue(""" & ToDate & """) and f.academicyear=@academicyear", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ds, "FeeParticularsConcession")
            MyAdapter = New OleDbDataAdapter("SELECT printName, feename from adm_feemaster Order By orderNo", MyConn)
            MyAdapter.Fill(ds, "FeeMaster")

            ' Vouchers of the whole range are loaded with their date so each one can be matched to
            ' a receipt of the same day.
            MyAdapter = New OleDbDataAdapter("SELECT amount, debit, credit, narration, tDate from Vouchers where tDate between DateValue(""" & FromDate & """) and DateValue(""" & ToDate & """)", MyConn)
            MyAdapter.Fill(ds, "FeeDueVouchers")

            For Each r As DataRow In ds.Tables.Item("FeeMaster").Rows
                ' Spaces become underscores so printName can be used bare as a column name inside
                ' Compute expressions such as "sum(Tuition_Fee)". They are turned back into spaces
                ' when DailyFees is returned, which also turns any underscore already in a name
                ' into a space.
                r.Item("printName") = r.Item("printName").ToString().Replace(" ", "_")
            Next
            ' AcceptChanges commits the renamed printName values so the table's rows hold them as
            ' their current, unmodified state.
            ds.Tables.Item("FeeMaster").AcceptChanges()


            For Each r As DataRow In ds.Tables.Item("FeeMaster").Rows
                ds.Tables.Item("FeeTransactions").Columns.Add(r.Item("printName"), GetType(Double))
            Next
            ds.Tables.Item("FeeTransactions").Columns.Add("Transport", GetType(Double))
            ds.Tables.Item("FeeTransactions").Columns.Add("ExtraFee", GetType(Double))
            ds.Tables.Item("FeeTransactions").Columns.Add("Due", GetType(Double))
            ds.Tables.Item("FeeTransactions").Columns("Fine").SetOrdinal(ds.Tables.Item("FeeTransactions").Columns.Count - 2)
            ds.Tables.Item("FeeTransactions").Columns("Concession").SetOrdinal(ds.Tables.Item("FeeTransactions").Columns.Count - 2)
            ds.Tables.Item("FeeTransactions").Columns("Amount").SetOrdinal(ds.Tables.Item("FeeTransactions").Columns.Count - 1)
            For Each Fr As DataRow In ds.Tables.Item("FeeTransactions").Rows
                If Not h.Contains(Fr("tDate")) Then h.Add(Fr.Item("tDate"), Fr.Item("tDate"))
                ' Here a voucher must match both the student's narration and the receipt date,
                ' since the range can span several days. The credit-26 and debit-26 rules are the
                ' same as in the single-day report.
                c = ds.Tables.Item("FeeDueVouchers").Select("narration='" & Fr.Item("admin_No") & "' and tDate='" & Fr.Item("tDate") & "' and (debit=36 or credit=36)")
                If c.Length > 0 Then
                    If c(0).Item("credit") = 26 Then
                        If IsDBNull(Fr.Item("Amount")) Then
                            Fr("Amount") -= Convert.ToDouble((c(0).Item("amount")))
                        ElseIf Not IsDBNull(Fr.Item("Amount")) Then
                            Fr("Amount") = Convert.ToDouble(Fr.Item("Amount")) - Convert.ToDouble(c(0).Item("amount"))
                        End If
                        Fr.Item("Due") = Convert.ToDouble(c(0).Item("amount"))
                    ElseIf c(0).Item("debit") = 26 Then
                        If IsDBNull(Fr.Item("Amount")) Then
                            Fr("Amount") = Convert.ToDouble((c(0).Item("amount")))
                        ElseIf Not IsDBNull(Fr.Item("Amount")) Then
                            Fr("Amount") = Convert.ToDouble(Fr.Item("Amount")) + Convert.ToDouble(c(0).Item("amount"))
                        End If
                        Fr.Item("Due") = Convert.ToDouble(c(0).Item("amount"))
                    End If
                End If
                Dim tot As Object
                Dim totC As Object
                For Each r As DataRow In ds.Tables.Item("FeeMaster").Rows
                    ' Particular sums are limited to the receipt's date as well as the student,
                    ' because the tables cover the whole range.
                    tot = ds.Tables.Item("FeeParticulars").Compute("Sum(Fee)", "admin_No=" & Fr("admin_No") & " and tDate='" & Fr("tDate") & "' and Particulars='" & r("feename") & "'")
                    If Not IsDBNull(tot) Then
                        If IsDBNull(Fr.Item(r("printName"))) Then
                            Fr.Item(r("printName")) = tot
                        Else
                            Fr.Item(r("printName")) = Fr.Item(r("printName")) + tot
                        End If
                    End If
                    totC = ds.Tables.Item("FeeParticularsConcession").Compute("Sum(Fee)", "admin_No=" & Fr("admin_No") & " and tDate='" & Fr("tDate") & "' and Particulars='" & r("feename") & "'")
                    If Not IsDBNull(totC) Then
                        If IsDBNull(Fr.Item(r("printName"))) Then
                            Fr.Item(r("printName")) = totC
                        Else
                            Fr.Item(r("printName")) = Fr.Item(r("printName")) + totC
                        End If
                    End If
                Next
                ' Transport and extra sums come straight from the database for the listed ids,
                ' regardless of status, as in the single-day report.
                If Not IsDBNull(Fr.Item("transportIds")) Then
                    Dim tls() As String = Fr.Item("transportIds").ToString().Split(CChar(","))
                    Dim ts As String = ""
                    For Each t In tls
                        If Not t = String.Empty Then ts &= "" & t & ","
                    Next
                    If ts.Length > 0 Then
                        ts = ts.Substring(0, ts.Length - 1)
                        MyCommand = New OleDbCommand("Select sum(amount) from transport_fee where ID in (" & ts & ")", MyConn)
                        Dim ob As Object = MyCommand.ExecuteScalar()
                        If IsDBNull(ob) Then
                        Else
                            If ob Is Nothing Then
                            Else
                                Fr.Item("Transport") = Convert.ToDouble(ob)
                                If IsDBNull(Fr.Item("Amount")) Then
                                    Fr.Item("Amount") = Convert.ToDouble(ob)
                                Else
                                    Fr.Item("Amount") = Convert.ToDouble(Fr.Item("Amount")) + Convert.ToDouble(ob)
                                End If
                            End If
                        End If
                    End If
                End If
                If Not IsDBNull(Fr.Item("extraIds")) Then
                    Dim tls() As String = Fr.Item("extraIds").ToString().Split(CChar(","))
                    Dim ts As String = ""
                    For Each t In tls
                        If Not t = String.Empty Then ts &= "" & t & ","
                    Next
                    If ts.Length > 0 Then
                        ts = ts.Substring(0, ts.Length - 1)
                        MyCommand = New OleDbCommand("Select sum(amount) from extra_fee where ID in (" & ts & ")", MyConn)
                        Dim ob As Object = MyCommand.ExecuteScalar()
                        If IsDBNull(ob) Then
                        Else
                            If ob Is Nothing Then
                            Else
                                Fr.Item("ExtraFee") = Convert.ToDouble(ob)
                                If IsDBNull(Fr.Item("Amount")) Then
                                    Fr.Item("Amount") = Convert.ToDouble(ob)
                                Else
                                    Fr.Item("Amount") = Convert.ToDouble(Fr.Item("Amount")) + Convert.ToDouble(ob)
                                End If
                            End If
                        End If
                    End If
                End If
                PB.Value += 1
                System.Windows.Forms.Application.DoEvents()
            Next

            ' DailyFees has a text tDate column, one Double column per fee, then Transport,
            ' ExtraFee, Fine, Concession, Due and Amount.
            ds.Tables.Add("DailyFees")
            ds.Tables("DailyFees").Columns.Add("tDate", GetType(String))
            For Each r As DataRow In ds.Tables.Item("FeeMaster").Rows
                ds.Tables.Item("DailyFees").Columns.Add(r.Item("printName"), GetType(Double))
            Next

            ds.Tables.Item("DailyFees").Columns.Add("Transport", GetType(Double))
            ds.Tables.Item("DailyFees").Columns.Add("ExtraFee", GetType(Double))
            ds.Tables.Item("DailyFees").Columns.Add("Fine", GetType(Double))
            ds.Tables.Item("DailyFees").Columns.Add("Concession", GetType(Double))
            ds.Tables.Item("DailyFees").Columns.Add("Due", GetType(Double))
            ds.Tables.Item("DailyFees").Columns.Add("Amount", GetType(Double))


            Dim tRec As DataRow
            ' The totals row starts every numeric cell at 0 so the += below never adds to a null.
            tRec = ds.Tables.Item("DailyFees").NewRow

            For Each r As DataColumn In ds.Tables.Item("DailyFees").Columns
                If Not r.ColumnName = "tDate" Then
                    tRec.Item(r.ColumnName) = 0
                Else
                    tRec.Item("tDate") = "Totals:"
                End If
            Next
            ' For each date, every column is summed from FeeTransactions with the date compared as
            ' text. A day with no values in a column gets a null cell and adds nothing to the
            ' totals. For example, receipts of 800 and 450 on one day give that day an Amount of
            ' 1250.
            For Each dict As DictionaryEntry In h
                Dim dr As DataRow = ds.Tables.Item("DailyFees").NewRow
                dr.Item("tDate") = Convert.ToDateTime(dict.Value).ToString("dd-MMM-yyyy")
                Dim sum As Object
                For Each r As DataRow In ds.Tables.Item("FeeMaster").Rows
                    ' The column name appears bare in both the aggregate and the filter, which is
                    ' why its spaces were replaced earlier.
                    sum = ds.Tables.Item("FeeTransactions").Compute("sum(" & r("printName") & ")", r("printName") & " is not null and tDate='" & dict.Value & "'")
                    dr.Item(r.Item("printName")) = sum
                    If Not IsDBNull(sum) Then
                        tRec.Item(r.Item("printName")) += Convert.ToDouble(sum)
                    End If
                Next
                sum = ds.Tables.Item("FeeTransactions").Compute("sum(Transport)", "Transport is not null and tDate='" & dict.Value & "'")
                dr.Item("Transport") = sum
                If Not IsDBNull(sum) Then tRec.Item("Transport") += Convert.ToDouble(sum)
                sum = ds.Tables.Item("FeeTransactions").Compute("sum(ExtraFee)", "ExtraFee is not null and tDate='" & dict.Value & "'")
                dr.Item("ExtraFee") = sum
                If Not IsDBNull(sum) Then tRec.Item("ExtraFee") += Convert.ToDouble(sum)
                sum = ds.Tables.Item("FeeTransactions").Compute("sum(Fine)", "Fine is not null and tDate='" & dict.Value & "'")
                dr.Item("Fine") = sum
                If Not IsDBNull(sum) Then tRec.Item("Fine") += Convert.ToDouble(sum)
                sum = ds.Tables.Item("FeeTransactions").Compute("sum(Concession)", "Concession is not null and tDate='" & dict.Value & "'")
                dr.Item("Concession") = sum
                If Not IsDBNull(sum) Then tRec.Item("Concession") += Convert.ToDouble(sum)
                sum = ds.Tables.Item("FeeTransactions").Compute("sum(Due)", "Due is not null and tDate='" & dict.Value & "'")
                dr.Item("Due") = sum
                If Not IsDBNull(sum) Then tRec.Item("Due") += Convert.ToDouble(sum)

                sum = ds.Tables.Item("FeeTransactions").Compute("sum(Amount)", "Amount is not null and tDate='" & dict.Value & "'")
                dr.Item("Amount") = sum
                If Not IsDBNull(sum) Then tRec.Item("Amount") += Convert.ToDouble(sum)

                ds.Tables.Item("DailyFees").Rows.Add(dr)

            Next
            ' The totals row is added last so it follows all the date rows.
            ds.Tables.Item("DailyFees").Rows.Add(tRec)
            For Each r As DataColumn In ds.Tables("DailyFees").Columns
                ' Underscores are turned back into spaces for display. Due is then shown as "Old
                ' Due" and tDate as "Date".
                r.ColumnName = r.ColumnName.Replace("_", " ")
            Next
            ds.Tables("DailyFees").AcceptChanges()
            ds.Tables("DailyFees").Columns("Due").ColumnName = "Old Due"
            ds.Tables("DailyFees").Columns("tDate").ColumnName = "Date"

            Return ds.Tables("DailyFees")
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds the next receipt number from the configured format. The tokens Month, Day and Year
    ''' become today's MM, dd and yy, and spaces are removed. The token ReceiptNo is then replaced
    ''' by one more than the largest number already used in the academic year, or by feereceiptype
    ''' when the year has no receipts.
    ''' </summary>
    Public Shared Function GetMaxReceiptNo(ByVal AcademicYear As String) As String
        Dim Receipt As ReceiptNoClass_Properties = ReceiptNoClass.GetReceipt
        Dim receiptFormat As String = Receipt.receiptFormat
        ' The date tokens are replaced before the position of the number is measured, so the
        ' offset below reflects the expanded format, such as two digits for Month.
        If receiptFormat.Contains("Month") Then receiptFormat = receiptFormat.Replace("Month", Date.Now.ToString("MM"))
        If receiptFormat.Contains("Day") Then receiptFormat = receiptFormat.Replace("Day", Date.Now.ToString("dd"))
        If receiptFormat.Contains("Year") Then receiptFormat = receiptFormat.Replace("Year", Date.Now.ToString("yy"))
        receiptFormat = receiptFormat.Replace(" ", "")
        ' The numeric part is located by the first capital R, which the format expects to begin
        ' the ReceiptNo token. Adding 1 turns the 0-based IndexOf into the 1-based start that Mid
        ' needs. In "A/ReceiptNo", R is at index 2, so Mid starts at 3, and a stored "A/41" yields
        ' 41.
        Dim index As Integer = receiptFormat.IndexOf("R")
        index += 1
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Try
            ' Val reads the leading digits of each stored suffix and max takes the highest, giving
            ' null when the year has no receipts. Continuing the example, a maximum of 41 gives
            ' "A/42". Stored receipts are read at the position the current format gives, so they
            ' must share its prefix length.
            MyCommand = New OleDbCommand("Select max(val(mid(receiptNo," & index & "))) from fee_trans_main Where academicyear=@academicyear", MyConn)
            MyCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyConn.Open()
            Dim R As Object = MyCommand.ExecuteScalar
            If IsDBNull(R) Then
                receiptFormat = receiptFormat.Replace("ReceiptNo", Receipt.feereceiptype)
            Else
                ' The incremented Integer is converted to text implicitly by Replace.
                receiptFormat = receiptFormat.Replace("ReceiptNo", Convert.ToInt32(R) + 1)
            End If
            Return receiptFormat
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Produces a class-by-fee table of expected, received and pending amounts for fees due between
    ''' FromDate and ToDate, with one transport line per class and a totals row. Expected class fees
    ''' are the regular schedule times the count of active students without concession rows, plus
    ''' the concession schedule totals when the class has active concession students. Received
    ''' amounts are fee_transaction sums by class and fee within the date range.
    ''' </summary>
    Public Shared Function GetPendingFeeByClasses(ByVal Classes() As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal AcademicYear As String) As DataTable
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Dim c As Object
        Dim ts, fs As Double
        Dim dr() As DataRow
        Dim sql As String
        Dim sq As String
        Dim MyAdapter As OleDbDataAdapter
        Dim FeeMasterCollection As List(Of FeeMasterClass_Properties)
        Dim MonthsbyAcademic() As String
        Dim tr As DataRow
        Dim SQL1 As String
        Try
            Dim ClassFees As New DataTable
            Dim ReceivedFees As New DataTable
            Dim tFees As New DataTable
            Dim rFees As New DataTable
            Dim TransRecFees As New DataTable
            MyConn.Open()
            ' Scheduled amounts are grouped per class and fee, so for each pair Fees is the
            ' per-student total of every instalment due in the range.
            sql = "SELECT classfor, feeId, sum(amt) as Fees from Adm_classfeemaster where duedt between DateValue(""" & FromDate & """) and DateValue(""" & ToDate & """) and academicyear=@academicyear group by classfor, feeId"
            MyAdapter = New OleDbDataAdapter(sql, MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ClassFees)
            ' The concession schedule is grouped the same way, but its rows are per student, so
            ' Fees there is already summed over those students.
            SQL1 = "SELECT classfor, feeId, sum(amt) as Fees from Adm_ClassFee_Concession where duedt between DateValue(""" & FromDate & """) and DateValue(""" & ToDate & """) and academicyear=@academicyear group by classfor, feeId"
            MyAdapter = New OleDbDataAdapter(SQL1, MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(rFees)
            ' Received amounts are grouped by the class and fee stored on each payment row and
            ' filtered by payment date, not due date.
            sq = "SELECT classfor, feeId, sum(amt) as Fees from fee_transaction where tDate between DateValue(""" & FromDate & """) and DateValue(""" & ToDate & """) and academicyear=@academicyear group by classfor, feeId"
            MyAdapter = New OleDbDataAdapter(sq, MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(ReceivedFees)

            MonthsbyAcademic = Transport_SettingsClass.GetMonthsByAcademicYears(AcademicYear)
            Dim Mon As String = ""
            Dim sta As Boolean = False
            ' Months are taken from the academic year's transport month list, starting at
            ' FromDate's month name and stopping after ToDate's, compared in upper case. With a
            ' list running JUNE to MAY, From in August and To in October give
            ' 'AUGUST','SEPTEMBER','OCTOBER'. If ToDate's month comes before FromDate's in the
            ' list, nothing is collected.
            For Each mon1 As String In MonthsbyAcademic
                If FromDate.ToString("MMMM").ToUpper() = mon1 Then sta = True
                If sta = True Then
                    Mon &= "'" & mon1 & "',"
                End If
                If ToDate.ToString("MMMM").ToUpper() = mon1 Then Exit For
            Next
            ' With nothing collected, Mon becomes '' so the IN lists below are still valid and
            ' match no transport month.
            If Mon.Length > 0 Then Mon = Mon.Substring(0, Mon.Length - 1) Else Mon = "''"
            ' Expected transport is the pickup-point amount of every transport month in range,
            ' grouped by the student's class. Received uses the same query limited to status
            ' Completed.
            sql = "Select s.yea, Sum(p.amount) as Fees from ((transport_fee t INNER JOIN pointMaster p ON t.point=p.ID) INNER JOIN Adm_CurrentStudent S ON t.adminNo=s.admin_no) Where t.academicYear=@academicyear and t.tMonth in (" & Mon & ") group by s.yea"
            MyAdapter = New OleDbDataAdapter(sql, MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(TransRecFees)
            sql = "Select s.yea, Sum(p.amount) as Fees from ((transport_fee t INNER JOIN pointMaster p ON t.point=p.ID) INNER JOIN Adm_CurrentStudent S ON t.adminNo=s.admin_no) Where t.academicYear=@academicyear and t.Status='Completed' and t.tMonth in (" & Mon & ") group by s.yea"
            MyAdapter = New OleDbDataAdapter(sql, MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(tFees)

            Dim clsname As String
            Dim dt As DataTable
            dt = New DataTable()
            dt.Columns.Add("Class", GetType(String))
            dt.Columns.Add("FeeType", GetType(String))
            dt.Columns.Add("ToBeReceivedFees", GetType(Double))
            dt.Columns.Add("ReceivedFees", GetType(Double))
            dt.Columns.Add("PendingFees", GetType(Double))
            FeeMasterCollection = FeeMasterClass.GetFeeList()
            fs = 0.0
            ts = 0.0

            clsname = ""
            ' The class name is written only on the first row added for a class. clsname is
            ' cleared after that, so the later fee rows and the transport row of that class show
            ' an empty Class.
            For Each Cls As String In Classes
                clsname = Cls
                For Each fee As FeeMasterClass_Properties In FeeMasterCollection
                    Dim tr1 As DataRow
                    tr1 = dt.NewRow()
                    tr1("Class") = clsname
                    tr1("FeeType") = fee.FeeName

                    ' Expected is the per-student schedule total times the number of active
                    ' students in the class who have no concession rows. 1500 per student and 40
                    ' such students give 60000. A zero count leaves the cell null.
                    dr = ClassFees.Select("feeId=" & fee.Id & " and classfor='" & Cls & "'")
                    If dr.Length > 0 Then
                        MyCommand = New OleDbCommand("Select count(*) from Adm_StudentClasses a INNER JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1 where a.academicyear=@academicyear and a.yea=@yea and s.Status='A' and s.admin_no not in (select adminNo from Adm_ClassFee_Concession group by adminNo)", MyConn)
                        MyCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
                        MyCommand.Parameters.AddWithValue("@yea", Cls)
                        c = MyCommand.ExecuteScalar
                        If Not c Is Nothing Then
                            If Not Convert.ToInt32(c) = 0 Then
                                tr1.Item("ToBeReceivedFees") = dr(0).Item("Fees") * Convert.ToInt32(c)
                            End If
                        End If
                    End If

                    dr = rFees.Select("feeId=" & fee.Id & " and classfor='" & Cls & "'")
                    If dr.Length > 0 Then
                        ' Students with concession rows are charged their own instalments, already
                        ' summed over them, when any such student is active. That figure is added to
                        ' the regular one.
                        MyCommand = New OleDbCommand("Select count(*) from Adm_CurrentStudent where yea=@yea and Status='A' and admin_no in (select adminNo from Adm_ClassFee_Concession group by adminNo)", MyConn)
                        MyCommand.Parameters.AddWithValue("@yea", Cls)
                        c = MyCommand.ExecuteScalar
                        If Not c Is Nothing Then
                            If Not Convert.ToInt32(c) = 0 Then
                                If Not IsDBNull(tr1.Item("ToBeReceivedFees")) Then
                                    ' Val reads the cell back as a number before adding; 60000
                                    ' plus a concession total of 2800 gives 62800.
                                    tr1.Item("ToBeReceivedFees") = Val(tr1.Item("ToBeReceivedFees")) + dr(0).Item("Fees")
                                Else
                                    tr1.Item("ToBeReceivedFees") = dr(0).Item("Fees")
                                End If
                            End If
                        End If
                    End If
                    ' Received is taken as recorded for this class and fee, whether or not any
                    ' expected amount was found.
                    dr = ReceivedFees.Select("feeId=" & fee.Id & " and classfor='" & Cls & "'")
                    If dr.Length > 0 Then
                        tr1.Item("ReceivedFees") = dr(0).Item("Fees")
                    End If

                    ' A fee row is kept only when it has an expected or a received amount. A
                    ' missing received value is written as 0, and Pending is expected minus
                    ' received: 62800 minus 50000 gives 12800.
                    If Not (IsDBNull(tr1.Item("ToBeReceivedFees")) And IsDBNull(tr1.Item("ReceivedFees"))) Then
                        fs = 0
                        ts = 0
                        If Not IsDBNull(tr1.Item("ToBeReceivedFees")) Then fs = Convert.ToDouble(tr1.Item("ToBeReceivedFees"))
                        If Not IsDBNull(tr1.Item("ReceivedFees")) Then
                            ts = Convert.ToDouble(tr1.Item("ReceivedFees"))
                        Else
                            tr1.Item("ReceivedFees") = 0
                        End If
                        tr1.Item("PendingFees") = fs - ts
                        dt.Rows.Add(tr1)
                        clsname = ""
                    End If
                Next
                ' The transport row follows the same rule, but a missing received value stays null
                ' in the cell while counting as 0 for Pending.
                Dim tr2 As DataRow
                tr2 = dt.NewRow()
                tr2.Item("Class") = clsname
                tr2.Item("FeeType") = "TRANSPORT FEES"
                dr = TransRecFees.Select("yea='" & Cls & "'")
                If dr.Length > 0 Then
                    tr2.Item("ToBeReceivedFees") = dr(0).Item("Fees")
                End If
                dr = tFees.Select("yea='" & Cls & "'")
                If dr.Length > 0 Then
                    tr2.Item("ReceivedFees") = dr(0).Item("Fees")
                End If
                If Not (IsDBNull(tr2.Item("ToBeReceivedFees")) And IsDBNull(tr2.Item("ReceivedFees"))) Then
                    fs = 0.0
                    ts = 0.0
                    If Not IsDBNull(tr2.Item("ToBeReceivedFees")) Then fs = Convert.ToDouble(tr2.Item("ToBeReceivedFees"))
                    If Not IsDBNull(tr2.Item("ReceivedFees")) Then ts = Convert.ToDouble(tr2.Item("ReceivedFees"))
                    tr2.Item("PendingFees") = fs - ts
                    dt.Rows.Add(tr2)
                End If

            Next
            ' Totals cover columns 2 to 4 (ToBeReceivedFees, ReceivedFees, PendingFees), counting
            ' nulls as 0, and "Totals:" goes in FeeType.
            tr = dt.NewRow
            tr(1) = "Totals:"
            For Each r As DataRow In dt.Rows
                For t1 As Integer = 2 To 4
                    If IsDBNull(tr(t1)) Then
                        If Not IsDBNull(r(t1)) Then
                            tr(t1) = r(t1)
                        Else
                            tr(t1) = 0
                        End If
                    Else
                        If Not IsDBNull(r(t1)) Then
                            tr(t1) += r(t1)
                        Else
                            tr(t1) += 0
                        End If
                    End If
                Next
            Next
            dt.Rows.Add(tr)
            Return dt
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Lists each active student's outstanding fees in the date range for one class section. It
    ''' covers unpaid instalments per fee column, Running transport months in range, Running extra
    ''' fees, and the balance of vouchers with debit or credit 36, all summed into Total Fee.
    ''' Students whose total is null or zero are left out, a totals row is added, and PB steps once
    ''' per student.
    ''' </summary>
    Public Shared Function GetStudentDuesByClass(ByVal ClassName As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal AcademicYear As String, ByVal PB As ProgressBar) As DataTable
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Dim MyAdapter As OleDbDataAdapter
        Dim FeeMasterCollection As List(Of FeeMasterClass_Properties)
        Dim Trans_MonthsCollection() As String
        Dim trt1 As DataTable
        Try
            Dim trt As New DataTable
            FeeMasterCollection = FeeMasterClass.GetFeeList()
            Dim dtExtra As New DataTable
            Dim dt As DataTable
            Dim tre As DataRow
            PB.Value = 0

            'Format dt table for fees
            dt = New DataTable()
            dt.Columns.Add("AdminNo", GetType(String))
            dt.Columns.Add("RollNo", GetType(String))
            dt.Columns.Add("StudentName", GetType(String))
            ' Fee columns come in FeeMasterClass.GetFeeList order, between StudentName and the
            ' four tail columns. The totals row below depends on them starting at index 3.
            For Each f As FeeMasterClass_Properties In FeeMasterCollection
                dt.Columns.Add(f.printName, GetType(Double))
            Next
            dt.Columns.Add("TransportFees", GetType(Double))
            dt.Columns.Add("ExtraFees", GetType(Double))
            dt.Columns.Add("OldDue", GetType(Double))
            dt.Columns.Add("TotalFees", GetType(Double))

            'Taking Class and Section
            Dim Cls As String
            Dim Sctn As String
            ' ClassName must hold class and section joined by a hyphen and is split at the first
            ' one: "VI-A" gives class "VI" and section "A". Without a hyphen, IndexOf returns -1
            ' and Substring throws.
            Cls = ClassName.Substring(0, ClassName.IndexOf("-"))
            Sctn = ClassName.Substring(ClassName.IndexOf("-") + 1)
            ClassName = Cls

            'Getting Students By Class
            trt1 = New DataTable

            MyAdapter = New OleDbDataAdapter("Select s.admin_no, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, s.admin_no1, s.academicyear, s.Admission_For, a.yea, s.category, a.rollNo from Adm_CurrentStudent s INNER JOIN Adm_StudentClasses a ON s.admin_no1=a.admin_no1 Where a.yea=@yea and a.sec=@sec and a.academicyear=@academicyear and s.status='A'", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@yea", Cls)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@sec", Sctn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(trt1)
            PB.Minimum = 0
            ' The bar's range is the number of students fetched, and it steps once per student
            ' whether or not that student's row is kept.
            PB.Maximum = trt1.Rows.Count()

            'Making Transport months string
            Trans_MonthsCollection = Transport_SettingsClass.GetMonthsByAcademicYears(AcademicYear)
            Dim Mon As String = ""
            Dim sta As Boolean = False
            For Each mon1 As String In Trans_MonthsCollection
                If FromDate.ToString("MMMM").ToUpper() = mon1 Then sta = True
                If sta = True Then
                    Mon &= "'" & mon1 & "',"
                End If
                If ToDate.ToString("MMMM").ToUpper() = mon1 Then Exit For
            Next
            ' If no month is collected, the filter falls back to the single month 'June'.
            If Mon.Length > 0 Then Mon = Mon.Substring(0, Mon.Length - 1) Else Mon = "'June'"

            ' Only transport months still Running count as owed, because Insert sets paid months
            ' to Completed.
            MyAdapter = New OleDbDataAdapter("Select t.adminNo, t.tMonth, Sum(p.amount) as Fees from (transport_fee t INNER JOIN pointMaster p ON t.point=p.ID) Where t.academicYear=@academicyear and t.tMonth in (" & Mon & ") and t.status='Running' group by t.adminNo, t.tMonth", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(trt)

            ' Running extra fees are summed for the whole academic year with no date range,
            ' grouped by student and due date.
            MyAdapter = New OleDbDataAdapter("Select t.adminNo, t.dueDate, Sum(t.amount) as Fees from (extra_fee t) Where t.academicYear=@academicyear and t.status='Running' group by t.adminNo, t.dueDate", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(dtExtra)

            Dim sql As String
            Dim dr1 As DataTable
            Dim oldd As Object
            Dim newAd As Boolean = False
            Dim IsRe As Boolean = False
            For Each r As DataRow In trt1.Rows
                ' newAd is True only for a student admitted in the current academic year
                ' (Mod_Main.acadamicyear) into this same class, and IsRe follows the Residential
                ' category. Both are set again for every student.
                If r("academicyear") = Mod_Main.acadamicyear Then
                    If r("Admission_For") = r("yea") Then
                        newAd = True

                    Else
                        newAd = False
                    End If
                Else
                    newAd = False
                End If
                If r("category") = "Residential" Then
                    IsRe = True
                Else
                    IsRe = False
                End If

                dr1 = New DataTable
                ' Gets the class's unpaid instalments in the date range, latest first. No feefor
                ' filter is applied in the SQL; New Admission and Hostel fees are screened in the
                ' loop below.
                sql = "SELECT f.feeId, f.amt, Format(f.duedt,'MMMM'), m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.academicyear=@academicyear and f.duedt between DateValue(""" & FromDate & """) and DateValue(""" & ToDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No = " & r("admin_no") & ") order by f.duedt desc"
                MyAdapter = New OleDbDataAdapter(sql, MyConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@classfor", ClassName)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
                MyAdapter.Fill(dr1)
                Dim dr11 As New DataTable
                ' Every voucher whose narration equals the student's admin_no is read, with no
                ' date filter.
                MyAdapter = New OleDbDataAdapter("SELECT amount, debit, credit, narration from Vouchers where narration='" & r("admin_no") & "'", MyConn)
                MyAdapter.Fill(dr11)
                tre = dt.NewRow
                tre("AdminNo") = r("admin_no1")
                tre("RollNo") = r("rollNo")
                tre("StudentName") = r("StudentName")
                ' A debit-36 voucher adds to TotalFees and sets OldDue to its amount, replacing
                ' any earlier value. A credit-36 voucher subtracts from TotalFees, and from OldDue
                ' once OldDue is set. A debit of 500 then a credit of 200 leave both at 300. In
                ' the reverse order TotalFees is still 300, but OldDue is 500.
                For Each v1 As DataRow In dr11.Rows
                    If v1("debit") = 36 Then
                        If IsDBNull(tre("TotalFees")) Then
                            tre("TotalFees") = Convert.ToDouble(v1("amount"))
                        Else
                            tre("TotalFees") = Convert.ToDouble(tre("TotalFees")) + Convert.ToDouble(v1("amount"))
                        End If
                        tre("OldDue") = Convert.ToDouble(v1("amount"))
                    ElseIf v1("credit") = 36 Then
                        If IsDBNull(tre("TotalFees")) Then
                            tre("TotalFees") = -Convert.ToDouble(v1("amount"))
                        Else
                            tre("TotalFees") = Convert.ToDouble(tre("TotalFees")) - Convert.ToDouble(v1("amount"))
                        End If
                        If Not IsDBNull(tre("OldDue")) Then tre("OldDue") -= Convert.ToDouble(v1("amount"))
                    End If
                Next
                ' For each fee column, the eligibility check runs only while the cell is still
                ' empty: New Admission fees need newAd, Hostel fees need IsRe, and others always
                ' apply. An ineligible instalment has its amt set to 0 in dr1, so the total adds
                ' nothing and the cell stays empty. Once the cell holds a value, later instalments
                ' of that fee are added without the check; two tuition instalments of 800 give
                ' 1600.
                For Each fee As FeeMasterClass_Properties In FeeMasterCollection
                    For Each rf As DataRow In dr1.Rows
                        If Convert.ToInt32(rf("feeId")) = fee.Id Then
                            If IsDBNull(tre.Item(fee.printName)) Then
                                If fee.FeeFor = "New Admission" Then
                                    If newAd = True Then
                                        tre(fee.printName) = rf("amt")
                                    Else
                                        rf("amt") = 0
                                    End If

                                ElseIf fee.FeeFor = "Hostel" Then
                                    If IsRe = True Then
                                        tre(fee.printName) = rf("amt")
                                    Else
                                        rf("amt") = 0
                                    End If
                                Else
                                    tre(fee.printName) = rf("amt")
                                End If
                            Else
                                tre.Item(fee.printName) = Convert.ToDouble(tre.Item(fee.printName)) + rf("amt")
                            End If
                            If IsDBNull(tre("TotalFees")) Then
                                tre("TotalFees") = rf("amt")
                            Else
                                tre("TotalFees") = Convert.ToDouble(tre("TotalFees")) + rf("amt")
                            End If
                        End If
                    Next
                Next

                ' The student's transport total over the selected months goes to both
                ' TransportFees and TotalFees. Compute gives DBNull when the student has no
                ' Running month.
                oldd = trt.Compute("sum(Fees)", "adminNo=" & r("admin_no") & "")
                If Not IsDBNull(oldd) Then
                    tre("TransportFees") = oldd
                    If IsDBNull(tre("TotalFees")) Then
                        tre("TotalFees") = oldd
                    Else
                        tre("TotalFees") = Convert.ToDouble(tre("TotalFees")) + oldd
                    End If
                End If

                ' Extra fees are added the same way from the year-wide Running totals.
                Dim oe As Object = dtExtra.Compute("sum(Fees)", "adminNo=" & r("admin_no") & "")
                If Not IsDBNull(oe) Then
                    tre("ExtraFees") = oe
                    If IsDBNull(tre("TotalFees")) Then
                        tre("TotalFees") = oe
                    Else
                        tre("TotalFees") = Convert.ToDouble(tre("TotalFees")) + oe
                    End If
                End If
                ' Only students with a non-zero total are added, so a student whose charges and
                ' credits net to zero is omitted.
                If IsDBNull(tre("TotalFees")) Then
                ElseIf tre("TotalFees") = 0 Then
                Else
                    dt.Rows.Add(tre)
                End If
                PB.Value += 1
                System.Windows.Forms.Application.DoEvents()
            Next

            Dim trr As DataRow
            ' Totals start at column 3, the first fee column, and run through TotalFees. "Totals:"
            ' goes in StudentName, and nulls count as 0.
            trr = dt.NewRow
            trr(2) = "Totals:"
            For Each r As DataRow In dt.Rows
                For tt As Integer = 3 To dt.Columns.Count - 1
                    If IsDBNull(trr(tt)) Then
                        If Not IsDBNull(r(tt)) Then
                            trr(tt) = r(tt)
                        Else
                            trr(tt) = 0
                        End If
                    Else
                        If Not IsDBNull(r(tt)) Then
                            trr(tt) += r(tt)
                        Else
                            trr(tt) += 0
                        End If
                    End If
                Next
            Next
            dt.Rows.Add(trr)

            ' Display names are set last because every step above refers to the original column
            ' names.
            dt.Columns("TransportFees").ColumnName = "Transport Fee"
            dt.Columns("ExtraFees").ColumnName = "Extra Fee"
            dt.Columns("OldDue").ColumnName = "Old Due"
            dt.Columns("TotalFees").ColumnName = "Total Fee"
            Return dt
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds the same per-student dues rows as GetStudentDuesByClass for several classes and
    ''' sections at once. It adds class, section, email and mobile for the slips, and has no totals
    ''' row or progress bar. Due holds the voucher balance and is cleared to null when it reaches 0.
    ''' </summary>
    Public Shared Function GetStudentDuesforIntimationSlips(ByVal ClassNames() As String, ByVal Sections() As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal AcademicYear As String) As DataTable
        Dim MyConn As OleDbConnection = ConnectionClass.GetConnection()
        Dim MyAdapter As OleDbDataAdapter
        Dim dt1 As DataTable
        Dim FeeMasterCollection As List(Of FeeMasterClass_Properties)
        Dim Trans_MonthsCollection() As String
        Try

            Dim trt As New DataTable
            FeeMasterCollection = FeeMasterClass.GetFeeList()
            Dim dtExtra As New DataTable
            Dim dt As DataTable
            Dim tre As DataRow

            Dim cls As String = ""
            Dim sec As String = ""
            ' One placeholder is generated per class and per section so the values can be bound
            ' inside the IN lists; two classes give "@cls0,@cls1".
            For i As Integer = 0 To ClassNames.Length - 1
                cls &= "@cls" & i & ","
            Next
            For i As Integer = 0 To Sections.Length - 1
                sec &= "@sec" & i & ","
            Next
            If cls.Length > 0 Then cls = cls.Substring(0, cls.Length - 1)
            If sec.Length > 0 Then sec = sec.Substring(0, sec.Length - 1)
            Dim bNewAdmission As Boolean = False
            Dim bIsRes As Boolean = False
            dt = New DataTable()
            dt.Columns.Add("AdminNo", GetType(String))
            dt.Columns.Add("StudentName", GetType(String))
            dt.Columns.Add("ClassName", GetType(String))
            dt.Columns.Add("SectionName", GetType(String))
            For Each f As FeeMasterClass_Properties In FeeMasterCollection
                dt.Columns.Add(f.printName, GetType(Double))
            Next
            dt.Columns.Add("TransportFees", GetType(Double))
            dt.Columns.Add("ExtraFees", GetType(Double))
            dt.Columns.Add("Due", GetType(Double))
            dt.Columns.Add("TotalFees", GetType(Double))
            dt.Columns.Add("Email", GetType(String))
            dt.Columns.Add("Mobile", GetType(String))

            dt1 = New DataTable
            MyAdapter = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, a.yea, a.sec, s.category, s.academicyear, s.Admission_For, s.Email, s.Mobile from Adm_CurrentStudent s INNER JOIN Adm_StudentClasses a ON s.admin_no1=a.admin_no1 Where a.yea in (" & cls & ") and a.sec in (" & sec & ") and a.academicyear=@academicyear and s.status='A'", MyConn)
            ' Values are added in the order the placeholders appear (classes, sections, then
            ' academicyear) because OleDb binds by position. The two IN lists form a cross
            ' product, so every listed section is taken in every listed class.
            For i As Integer = 0 To ClassNames.Length - 1
                MyAdapter.SelectCommand.Parameters.AddWithValue("@cls" & i, ClassNames(i))
            Next
            For i As Integer = 0 To Sections.Length - 1
                MyAdapter.SelectCommand.Parameters.AddWithValue("@sec" & i, Sections(i))
            Next
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(dt1)

            Trans_MonthsCollection = Transport_SettingsClass.GetMonthsByAcademicYears(AcademicYear)
            Dim Mon As String = ""
            Dim sta As Boolean = False
            For Each mon1 As String In Trans_MonthsCollection
                If FromDate.ToString("MMMM").ToUpper() = mon1 Then sta = True
                If sta = True Then
                    Mon &= "'" & mon1 & "',"
                End If
                If ToDate.ToString("MMMM").ToUpper() = mon1 Then Exit For
            Next
            ' Unlike GetStudentDuesByClass, an empty month selection becomes '' here, so no
            ' transport row matches.
            If Mon.Length > 0 Then Mon = Mon.Substring(0, Mon.Length - 1) Else Mon = "''"

            MyAdapter = New OleDbDataAdapter("Select t.adminNo, t.tMonth, Sum(p.amount) as Fees from (transport_fee t INNER JOIN pointMaster p ON t.point=p.ID) Where t.academicYear=@academicyear and t.tMonth in (" & Mon & ") and t.status='Running' group by t.adminNo, t.tMonth", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(trt)

            ' As in the class report, Running extra fees are summed for the whole year and not
            ' limited to the date range.
            MyAdapter = New OleDbDataAdapter("Select t.adminNo, t.dueDate, Sum(t.amount) as Fees from (extra_fee t) Where t.academicYear=@academicyear and t.status='Running' group by t.adminNo, t.dueDate", MyConn)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            MyAdapter.Fill(dtExtra)

            Dim sql As String
            Dim dr1 As DataTable
            Dim oldd As Object
            For Each r As DataRow In dt1.Rows
                ' Eligibility flags are worked out per student as in GetStudentDuesByClass.
                If r("academicyear") = Mod_Main.acadamicyear Then
                    If r("Admission_For") = r("yea") Then
                        bNewAdmission = True
                    Else
                        bNewAdmission = False
                    End If
                Else
                    bNewAdmission = False
                End If
                If r("category") = "Residential" Then
                    bIsRes = True
                Else
                    bIsRes = False
                End If

                dr1 = New DataTable
                ' Each student's instalments come from that student's own class yea, since the
                ' rows may span several classes.
                sql = "SELECT f.feeId, f.amt, Format(f.duedt,'MMMM'), m.feename from (Adm_classfeemaster f INNER JOIN adm_feemaster m ON f.feeId=m.Id) where f.classfor=@classfor and f.academicyear=@academicyear and f.duedt between DateValue(""" & FromDate & """) and DateValue(""" & ToDate & """) and f.ID not in (Select ParticularId from fee_transaction Where admin_No = " & r("admin_no") & ") order by f.duedt desc"
                MyAdapter = New OleDbDataAdapter(sql, MyConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@classfor", r("yea"))
                MyAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
                MyAdapter.Fill(dr1)
                Dim dr11 As New DataTable
                MyAdapter = New OleDbDataAdapter("SELECT amount, debit, credit, narration from Vouchers where narration='" & r("admin_no") & "'", MyConn)
                MyAdapter.Fill(dr11)
                tre = dt.NewRow
                tre("AdminNo") = r("admin_no1")
                tre("StudentName") = r("StudentName")
                tre("ClassName") = r("yea")
                tre("SectionName") = r("sec")
                tre("Email") = r("Email")
                tre("Mobile") = r("Mobile")
                ' Voucher handling matches the class report, except that Due is set back to null
                ' when credits bring it to exactly 0, so the slip shows no old due. A debit of 300
                ' then a credit of 300 leave TotalFees at 0 and Due null.
                For Each v1 As DataRow In dr11.Rows
                    If v1("debit") = 36 Then
                        If IsDBNull(tre("TotalFees")) Then
                            tre("TotalFees") = Convert.ToDouble(v1("amount"))
                        Else
                            tre("TotalFees") = Convert.ToDouble(tre("TotalFees")) + Convert.ToDouble(v1("amount"))
                        End If
                        tre("Due") = Convert.ToDouble(v1("amount"))
                    ElseIf v1("credit") = 36 Then
                        If IsDBNull(tre("TotalFees")) Then
                            tre("TotalFees") = -Convert.ToDouble(v1("amount"))
                        Else
                            tre("TotalFees") = Convert.ToDouble(tre("TotalFees")) - Convert.ToDouble(v1("amount"))
                        End If
                        If Not IsDBNull(tre("Due")) Then
                            tre("Due") -= Convert.ToDouble(v1("amount"))
                            If tre("Due") = 0 Then tre("Due") = DBNull.Value
                        End If
                    End If
                Next
                ' Fee columns are filled with the same eligibility rules as GetStudentDuesByClass,
                ' including zeroing an ineligible instalment's amt.
                For Each fee As FeeMasterClass_Properties In FeeMasterCollection
                    For Each rf As DataRow In dr1.Rows
                        If Convert.ToInt32(rf("feeId")) = fee.Id Then
                            If IsDBNull(tre.Item(fee.printName)) Then
                                If fee.FeeFor = "New Admission" Then
                                    If bNewAdmission = True Then
                                        tre(fee.printName) = rf("amt")
                                    Else
                                        rf("amt") = 0
                                    End If
                                ElseIf fee.FeeFor = "Hostel" Then
                                    If bIsRes = True Then
                                        tre(fee.printName) = rf("amt")
                                    Else
                                        rf("amt") = 0
                                    End If
                                Else
                                    tre(fee.printName) = rf("amt")
                                End If
                            Else
                                tre.Item(fee.printName) = Convert.ToDouble(tre.Item(fee.printName)) + rf("amt")
                            End If
                            If IsDBNull(tre("TotalFees")) Then
                                tre("TotalFees") = rf("amt")
                            Else
                                tre("TotalFees") = Convert.ToDouble(tre("TotalFees")) + rf("amt")
                            End If
                        End If
                    Next
                Next

                ' Transport and extra totals are added to their columns and to TotalFees as in the
                ' class report.
                oldd = trt.Compute("sum(Fees)", "adminNo=" & r("admin_no") & "")
                If Not IsDBNull(oldd) Then
                    tre("TransportFees") = oldd
                    If IsDBNull(tre("TotalFees")) Then
                        tre("TotalFees") = oldd
                    Else
                        tre("TotalFees") = Convert.ToDouble(tre("TotalFees")) + oldd
                    End If
                End If

                Dim oe As Object = dtExtra.Compute("sum(Fees)", "adminNo=" & r("admin_no") & "")
                If Not IsDBNull(oe) Then
                    tre("ExtraFees") = oe
                    If IsDBNull(tre("TotalFees")) Then
                        tre("TotalFees") = oe
                    Else
                        tre("TotalFees") = Convert.ToDouble(tre("TotalFees")) + oe
                    End If
                End If
                ' Students with a null or zero total get no slip row.
                If IsDBNull(tre("TotalFees")) Then
                ElseIf tre("TotalFees") = 0 Then
                Else
                    dt.Rows.Add(tre)
                End If

            Next
            Return dt
        Finally
            If Not MyConn Is Nothing Then MyConn.Dispose()
        End Try
    End Function

End Class
