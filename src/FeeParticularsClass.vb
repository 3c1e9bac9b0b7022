' Shared data-access routines for fee instalments stored in Adm_classfeemaster and their
' per-account amounts stored in FeeMasterAccounts, each call opening its own OLE DB connection
' from ConnectionClass. Insert saves a whole fee plan in one transaction: it first removes stored
' instalments numbered past the new count, then upserts each instalment and each account row by
' looking up its key first. The delete routines first look in fee_transaction for recorded
' payments and delete nothing when any are found. GetInstallmentsByFeeType reads a plan back, and
' GetSchoolFeeParticulars pivots summed instalment amounts into one row per class and one column
' per fee.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports SMS_ClassLibrary
Public Class FeeParticularsClass

    Public Shared Function CheckIdExistsInFeeTrans(ByVal Ids As String) As Boolean
        Using myCon As OleDbConnection = ConnectionClass.GetConnection
            myCon.Open()
            Dim cmd As New OleDbCommand()
            cmd.Connection = myCon
            Dim idParams As New List(Of String)
            For Each idPart As String In Ids.Split(","c)
                Dim idValue As Integer
                If Integer.TryParse(idPart.Trim, idValue) Then
                    ' OLE DB binds parameters by position, not by name, so building the
                    ' placeholder list and adding the values in the same loop keeps them in the
                    ' same order.
                    Dim paramName As String = "@id" & idParams.Count
                    cmd.Parameters.AddWithValue(paramName, idValue)
                    idParams.Add(paramName)
                End If
            Next
            cmd.CommandText = "Select count(*) from fee_transaction Where ParticularId in (" & String.Join(",", idParams) & ")"
            Dim obj As Object = cmd.ExecuteScalar
            ' count(*) without grouping returns exactly one row, so obj holds a number here.
            If Convert.ToInt32(obj) = 0 Then Return False
            Return True
        End Using
    End Function

    ''' <summary>
    ''' Single-id variant: a numeric Id is bound as an Integer, and any other text is bound as the
    ''' raw string for the database to compare.
    ''' </summary>
    Public Shared Function CheckId1ExistsInFeeTrans(ByVal Id As String) As Boolean
        Using myCon As OleDbConnection = ConnectionClass.GetConnection
            myCon.Open()
            Dim cmd As New OleDbCommand("Select count(*) from fee_transaction Where ParticularId = @Id", myCon)
            Dim idValue As Integer
            If Integer.TryParse(Id, idValue) Then
                cmd.Parameters.AddWithValue("@Id", idValue)
            Else
                cmd.Parameters.AddWithValue("@Id", Id)
            End If
            Dim obj As Object = cmd.ExecuteScalar
            If Convert.ToInt32(obj) = 0 Then Return False
            Return True
        End Using
    End Function

    ''' <summary>
    ''' Saves the instalment plan and the account rows of one fee in a single transaction. The
    ''' group, class, medium, year and feeId of FeeRecords(0) are used as the key for the trimming
    ''' step, so every record passed should share them, and an empty FeeRecords list throws when
    ''' Item(0) is read. The return value is the affected-row count of the last insert or update
    ''' that ran, not a total. If an exception escapes, Commit is never reached and disposing the
    ''' connection discards the uncommitted changes.
    ''' </summary>
    Public Shared Function Insert(ByVal FeeRecords As List(Of FeeParticularsClass_Properties), ByVal FeeAccountRecords As List(Of FeeParticularsAccountsClass_Properties)) As Integer
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim InsCount As Integer = 0
            myCon.Open()
            Dim myTrans As OleDbTransaction = myCon.BeginTransaction
            ' max(instno) is the highest instalment number currently stored for this fee key. It
            ' is DBNull when the fee has no instalments, and the check below handles that the same
            ' way as zero.
            Dim Cmd As New OleDbCommand("Select max(instno) from Adm_classfeemaster Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId", myCon, myTrans)
            Cmd.Parameters.AddWithValue("@grp", FeeRecords.Item(0).grp)
            Cmd.Parameters.AddWithValue("@classfor", FeeRecords.Item(0).classfor)
            Cmd.Parameters.AddWithValue("@medium", FeeRecords.Item(0).medium)
            Cmd.Parameters.AddWithValue("@academicyear", FeeRecords.Item(0).academicyear)
            Cmd.Parameters.AddWithValue("@feeId", FeeRecords.Item(0).feeId)
            Dim obj As Object = Cmd.ExecuteScalar()
            Dim sTemp As String = ""
            ' Stored instalments numbered beyond the new count are removed. Example: a highest stored
            ' instno of 5 and 3 passed makes sTemp "4,5,", so instalments 4 and 5 are deleted.
            If Not IsDBNull(obj) AndAlso Convert.ToInt32(obj) <> 0 Then
                ' Only a plan that shrinks deletes anything. When the stored maximum is at or
                ' below the new count, sTemp stays empty.
                If Convert.ToInt32(obj) > FeeRecords.Count = True Then
                    For i As Integer = FeeRecords.Count + 1 To Convert.ToInt32(obj)
                        sTemp &= i & ","
                    Next
                End If
                ' Because of the trailing comma, Split leaves an empty last element, and the Trim
                ' check skips it.
                If sTemp.Length > 0 Then
                    Dim sItems As String() = sTemp.Split(","c)
                    For Each s As String In sItems
                        If s.Trim <> String.Empty Then
                            Cmd = New OleDbCommand("delete from Adm_classfeemaster Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and instno=@instno", myCon, myTrans)
                            Cmd.Parameters.AddWithValue("@grp", FeeRecords.Item(0).grp)
                            Cmd.Parameters.AddWithValue("@classfor", FeeRecords.Item(0).classfor)
                            Cmd.Parameters.AddWithValue("@medium", FeeRecords.Item(0).medium)
                            Cmd.Parameters.AddWithValue("@academicyear", FeeRecords.Item(0).academicyear)
                            Cmd.Parameters.AddWithValue("@feeId", FeeRecords.Item(0).feeId)
                            Cmd.Parameters.AddWithValue("@instno", s)
                            Cmd.ExecuteNonQuery()
                        End If
                    Next

                End If
            End If


            ' Each instalment is upserted: a lookup on the full key, including instno, decides
            ' between insert and update. Numbers 1 through FeeRecords.Count survive the trimming
            ' above, so an existing instalment is updated in place and keeps its id.
            For Each FeeRecord As FeeParticularsClass_Properties In FeeRecords
                Cmd = New OleDbCommand("Select id from Adm_classfeemaster Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and instno=@instno", myCon, myTrans)
                Cmd.Parameters.AddWithValue("@grp", FeeRecord.grp)
                Cmd.Parameters.AddWithValue("@classfor", FeeRecord.classfor)
                Cmd.Parameters.AddWithValue("@medium", FeeRecord.medium)
                Cmd.Parameters.AddWithValue("@academicyear", FeeRecord.academicyear)
                Cmd.Parameters.AddWithValue("@feeId", FeeRecord.feeId)
                Cmd.Parameters.AddWithValue("@instno", FeeRecord.instno)
                obj = Cmd.ExecuteScalar()


                ' ExecuteScalar returns Nothing when the query yields no row, which marks this
                ' instalment as new.
                If obj Is Nothing Then
                    Cmd = New OleDbCommand("Insert into Adm_classfeemaster(grp, classfor, feeId, medium, instno, duedt, amt, academicyear) values(@grp, @classfor, @feeId, @medium, @instno, @duedt, @amt, @academicyear)", myCon, myTrans)
                    Cmd.Parameters.AddWithValue("@grp", FeeRecord.grp)
                    Cmd.Parameters.AddWithValue("@classfor", FeeRecord.classfor)
                    Cmd.Parameters.AddWithValue("@feeId", FeeRecord.feeId)
                    Cmd.Parameters.AddWithValue("@medium", FeeRecord.medium)
                    Cmd.Parameters.AddWithValue("@instno", FeeRecord.instno)
                    Cmd.Parameters.AddWithValue("@duedt", FeeRecord.duedt)
                    Cmd.Parameters.AddWithValue("@amt", FeeRecord.amt)
                    Cmd.Parameters.AddWithValue("@academicyear", FeeRecord.academicyear)
                    ' InsCount is overwritten, not added to, so after the loops it holds only the
                    ' count from the last statement.
                    InsCount = Cmd.ExecuteNonQuery
                Else
                    ' duedt and amt are added before the key parameters because they come first in
                    ' the SQL, and positional OLE DB binding depends on that order.
                    Cmd = New OleDbCommand("Update Adm_classfeemaster set duedt=@duedt, amt=@amt Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and instno=@instno", myCon, myTrans)
                    Cmd.Parameters.AddWithValue("@duedt", FeeRecord.duedt)
                    Cmd.Parameters.AddWithValue("@amt", FeeRecord.amt)
                    Cmd.Parameters.AddWithValue("@grp", FeeRecord.grp)
                    Cmd.Parameters.AddWithValue("@classfor", FeeRecord.classfor)
                    Cmd.Parameters.AddWithValue("@medium", FeeRecord.medium)
                    Cmd.Parameters.AddWithValue("@academicyear", FeeRecord.academicyear)
                    Cmd.Parameters.AddWithValue("@feeId", FeeRecord.feeId)
                    Cmd.Parameters.AddWithValue("@instno", FeeRecord.instno)
                    InsCount = Cmd.ExecuteNonQuery
                End If
            Next

            ' Account rows use the same lookup, then insert or update, keyed on accountId instead
            ' of instno. Stored account rows for this fee that are not in FeeAccountRecords are
            ' left untouched.
            For Each FeeAccountRecord As FeeParticularsAccountsClass_Properties In FeeAccountRecords
                Cmd = New OleDbCommand("Select id from FeeMasterAccounts Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and accountId=@accountId", myCon, myTrans)
                Cmd.Parameters.AddWithValue("@grp", FeeAccountRecord.grp)
                Cmd.Parameters.AddWithValue("@classfor", FeeAccountRecord.classfor)
                Cmd.Parameters.AddWithValue("@medium", FeeAccountRecord.medium)
                Cmd.Parameters.AddWithValue("@academicyear", FeeAccountRecord.academicyear)
                Cmd.Parameters.AddWithValue("@feeId", FeeAccountRecord.feeid)
                Cmd.Parameters.AddWithValue("@accountId", FeeAccountRecord.accountId)
                obj = Cmd.ExecuteScalar()

                If obj Is Nothing Then
                    Cmd = New OleDbCommand("Insert into FeeMasterAccounts(grp, classfor, feeId, medium, academicyear, accountId, fee) values(@grp, @classfor, @feeId, @medium, @academicyear, @accountId, @fee)", myCon, myTrans)
                    Cmd.Parameters.AddWithValue("@grp", FeeAccountRecord.grp)
                    Cmd.Parameters.AddWithValue("@classfor", FeeAccountRecord.classfor)
                    Cmd.Parameters.AddWithValue("@feeId", FeeAccountRecord.feeid)
                    Cmd.Parameters.AddWithValue("@medium", FeeAccountRecord.medium)
                    Cmd.Parameters.AddWithValue("@academicyear", FeeAccountRecord.academicyear)
                    Cmd.Parameters.AddWithValue("@accountId", FeeAccountRecord.accountId)
                    Cmd.Parameters.AddWithValue("@fee", FeeAccountRecord.fee)
                    InsCount = Cmd.ExecuteNonQuery
                Else
                    ' fee is added first to match its position in the SET clause, ahead of the
                    ' WHERE parameters.
                    Cmd = New OleDbCommand("Update FeeMasterAccounts set fee=@fee Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and accountId=@accountId", myCon, myTrans)
                    Cmd.Parameters.AddWithValue("@fee", FeeAccountRecord.fee)
                    Cmd.Parameters.AddWithValue("@grp", FeeAccountRecord.grp)
                    Cmd.Parameters.AddWithValue("@classfor", FeeAccountRecord.classfor)
                    Cmd.Parameters.AddWithValue("@medium", FeeAccountRecord.medium)
                    Cmd.Parameters.AddWithValue("@academicyear", FeeAccountRecord.academicyear)
                    Cmd.Parameters.AddWithValue("@feeId", FeeAccountRecord.feeid)
                    Cmd.Parameters.AddWithValue("@accountId", FeeAccountRecord.accountId)
                    InsCount = Cmd.ExecuteNonQuery
                End If

            Next


            ' Commit runs only after every delete, insert and update above has succeeded.
            myTrans.Commit()
            Return InsCount



        End Using
    End Function

    ''' <summary>
    ''' Changes only the due date of one instalment, found by its ID, with no transaction and no
    ''' payment check. Returns the affected-row count, which is 0 when no row has that ID.
    ''' </summary>
    Public Shared Function ModifyInstallment(ByVal ModifyRecord As FeeParticularsClass_Properties) As Integer
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim Cmd As New OleDbCommand("Update Adm_classfeemaster set duedt=@duedt Where Id=@Id", myCon)
            Cmd.Parameters.AddWithValue("@duedt", ModifyRecord.duedt)
            Cmd.Parameters.AddWithValue("@Id", ModifyRecord.ID)
            myCon.Open()
            Return Cmd.ExecuteNonQuery
        End Using
    End Function

    ''' <summary>
    ''' Removes all instalments and account rows of one fee key, but only when fee_transaction has
    ''' no row with the same key. Returns 1 once both deletes commit, even if they matched no rows.
    ''' Returns 0 when transactions exist. Returns -1 after showing any exception message to the
    ''' user.
    ''' </summary>
    Public Shared Function DeleteByFeeType(ByVal DeleteRecord As FeeParticularsClass_Properties) As Integer
        Using myCon As OleDbConnection = ConnectionClass.GetConnection
            Dim returnValue As Integer = 0
            Try
                myCon.Open()
                Dim cmd As New OleDbCommand("Select id from fee_transaction where grp=@grp and classfor=@classfor and feeId=@feeId and medium=@medium and academicyear=@academicyear", myCon)
                cmd.Parameters.AddWithValue("@grp", DeleteRecord.grp)
                cmd.Parameters.AddWithValue("@classfor", DeleteRecord.classfor)
                cmd.Parameters.AddWithValue("@feeId", DeleteRecord.feeId)
                cmd.Parameters.AddWithValue("@medium", DeleteRecord.medium)
                cmd.Parameters.AddWithValue("@academicyear", DeleteRecord.academicyear)
                Dim obj As Object = cmd.ExecuteScalar
                ' The lookup selects id, so ExecuteScalar returns Nothing only when no transaction
                ' row matches, and any match skips both deletes.
                If obj Is Nothing Then
                    ' Both deletes share one transaction, so a fee's instalments and its account
                    ' rows are removed together.
                    Dim myTrans As OleDbTransaction = myCon.BeginTransaction()
                    cmd = New OleDbCommand("Delete from Adm_classfeemaster Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId", myCon, myTrans)
                    cmd.Parameters.AddWithValue("@grp", DeleteRecord.grp)
                    cmd.Parameters.AddWithValue("@classfor", DeleteRecord.classfor)
                    cmd.Parameters.AddWithValue("@medium", DeleteRecord.medium)
                    cmd.Parameters.AddWithValue("@academicyear", DeleteRecord.academicyear)
                    cmd.Parameters.AddWithValue("@feeId", DeleteRecord.feeId)
                    returnValue = cmd.ExecuteNonQuery
                    cmd = New OleDbCommand("Delete from FeeMasterAccounts Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId", myCon, myTrans)
                    cmd.Parameters.AddWithValue("@grp", DeleteRecord.grp)
                    cmd.Parameters.AddWithValue("@classfor", DeleteRecord.classfor)
                    cmd.Parameters.AddWithValue("@medium", DeleteRecord.medium)
                    cmd.Parameters.AddWithValue("@academicyear", DeleteRecord.academicyear)
                    cmd.Parameters.AddWithValue("@feeId", DeleteRecord.feeId)
                    returnValue = cmd.ExecuteNonQuery
                    myTrans.Commit()
                    ' The counts from the two deletes are discarded and replaced with a fixed 1.
                    returnValue = 1
                End If
                Return returnValue

            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Deletes one instalment, identified by its key and instno, only when fee_transaction has no
    ''' row whose ParticularId equals the instalment's ID. The payment check uses ID while the
    ''' delete uses the key fields, so the caller must fill both from the same instalment. Returns
    ''' the number of rows deleted, 0 when payments exist, or -1 after displaying an exception.
    ''' </summary>
    Public Shared Function DeleteByInstallment(ByVal DeleteRecord As FeeParticularsClass_Properties) As Integer
        Using myCon As OleDbConnection = ConnectionClass.GetConnection
            Dim returnValue As Integer = 0
            Try
                myCon.Open()
                Dim cmd As New OleDbCommand("Select count(*) from fee_transaction Where ParticularId =" & DeleteRecord.ID & "", myCon)
                Dim obj As Object = cmd.ExecuteScalar
                If Convert.ToInt32(obj) = 0 Then
                    cmd = New OleDbCommand("Delete from Adm_classfeemaster Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and instno=@instno", myCon)
                    cmd.Parameters.AddWithValue("@grp", DeleteRecord.grp)
                    cmd.Parameters.AddWithValue("@classfor", DeleteRecord.classfor)
                    cmd.Parameters.AddWithValue("@medium", DeleteRecord.medium)
                    cmd.Parameters.AddWithValue("@academicyear", DeleteRecord.academicyear)
                    cmd.Parameters.AddWithValue("@feeId", DeleteRecord.feeId)

                    cmd.Parameters.AddWithValue("@instno", DeleteRecord.instno)

                    returnValue = cmd.ExecuteNonQuery
                    Return returnValue
                Else
                    Return 0
                End If


            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Reads every instalment of one fee key into property objects, in whatever order the database
    ''' returns them because the query has no ORDER BY. Through the ByRef parameter it also replaces
    ''' the caller's table with a new one holding ID, accountId and fee from FeeMasterAccounts for
    ''' the same key.
    ''' </summary>
    Public Shared Function GetInstallmentsByFeeType(ByVal Condition As FeeParticularsClass_Properties, ByRef AccountRecords As DataTable) As List(Of FeeParticularsClass_Properties)
        Using myCon As OleDbConnection = ConnectionClass.GetConnection
            Dim cDataAdapter As OleDbDataAdapter
            Dim InstallmentRecords As New List(Of FeeParticularsClass_Properties)
            Dim Cmd As New OleDbCommand("Select ID, instno, duedt, amt from Adm_classfeemaster Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId", myCon)
            Cmd.Parameters.AddWithValue("@grp", Condition.grp)
            Cmd.Parameters.AddWithValue("@classfor", Condition.classfor)
            Cmd.Parameters.AddWithValue("@medium", Condition.medium)
            Cmd.Parameters.AddWithValue("@academicyear", Condition.academicyear)
            Cmd.Parameters.AddWithValue("@feeId", Condition.feeId)
            myCon.Open()
            Using myReader As OleDbDataReader = Cmd.ExecuteReader()
                While myReader.Read()
                    Dim dr As New FeeParticularsClass_Properties
                    dr.ID = Convert.ToInt32(myReader.Item("Id"))
                    dr.instno = Convert.ToInt32(myReader.Item("instno"))
                    dr.duedt = Convert.ToDateTime(myReader.Item("duedt"))
                    dr.amt = Convert.ToDouble(myReader.Item("amt"))
                    InstallmentRecords.Add(dr)
                End While
            End Using

            AccountRecords = New DataTable
            cDataAdapter = New OleDbDataAdapter("Select ID, accountId, fee from FeeMasterAccounts Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId", myCon)
            cDataAdapter.SelectCommand.Parameters.AddWithValue("@grp", Condition.grp)
            cDataAdapter.SelectCommand.Parameters.AddWithValue("@classfor", Condition.classfor)
            cDataAdapter.SelectCommand.Parameters.AddWithValue("@medium", Condition.medium)
            cDataAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", Condition.academicyear)
            cDataAdapter.SelectCommand.Parameters.AddWithValue("@feeId", Condition.feeId)
            ' The connection is already open at this point, so Fill uses it and leaves it open for
            ' the Using block to close.
            cDataAdapter.Fill(AccountRecords)

            Return InstallmentRecords
        End Using
    End Function

    ''' <summary>
    ''' Returns every Adm_classfeemaster column for one class and medium, limited to the academic
    ''' year held in Mod_Main.acadamicyear. Any argument that is Nothing is bound as an empty string
    ''' instead.
    ''' </summary>
    Public Shared Function GetFeeParticularsByClass(ByVal Medium As String, ByVal ClassName As String) As DataTable
        Dim InstallmentRecords As New DataTable
        Dim dataAdapter As New OleDbDataAdapter("Select * from Adm_classfeemaster Where classfor=@classfor and academicyear=@academicyear and medium=@medium", ConnectionClass.GetConnection)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@classfor", If(ClassName, String.Empty))
        dataAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(Mod_Main.acadamicyear, String.Empty))
        dataAdapter.SelectCommand.Parameters.AddWithValue("@medium", If(Medium, String.Empty))
        dataAdapter.Fill(InstallmentRecords)
        Return InstallmentRecords
    End Function

    ''' <summary>
    ''' Applies the same filter as GetFeeParticularsByClass, but to FeeMasterAccounts.
    ''' </summary>
    Public Shared Function GetFeeAccountsByClass(ByVal Medium As String, ByVal ClassName As String) As DataTable
        Dim AccountRecords As New DataTable
        Dim dataAdapter As New OleDbDataAdapter("Select * from FeeMasterAccounts Where classfor=@classfor and academicyear=@academicyear and medium=@medium", ConnectionClass.GetConnection)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@classfor", If(ClassName, String.Empty))
        dataAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(Mod_Main.acadamicyear, String.Empty))
        dataAdapter.SelectCommand.Parameters.AddWithValue("@medium", If(Medium, String.Empty))
        dataAdapter.Fill(AccountRecords)
        Return AccountRecords
    End Function

    ''' <summary>
    ''' Builds a pivot table with a Cls column, one Double column per fee from
    ''' FeeMasterClass.GetFeeList, and a TotalFees column. Each fee column is named by the fee's
    ''' printName and keeps the fee Id in its Caption. Each class from ClsClass.GetClasses gets one
    ''' row holding, for the given year, the summed instalment amounts of each fee. Example:
    ''' instalments of 500 and 300 for fee 2 and 1000 for fee 5 give 800 and 1000 in those columns
    ''' and 1800 in TotalFees.
    ''' </summary>
    Public Shared Function GetSchoolFeeParticulars(ByVal AcademicYear As String) As DataTable
        Dim FeeParticulars As New DataTable
        Dim FeeTransactions As New DataTable
        Dim FeeList As List(Of FeeMasterClass_Properties) = FeeMasterClass.GetFeeList()

        Dim Classes As DataTable = ClsClass.GetClasses.Tables(0)
        FeeParticulars.Columns.Add("Cls", GetType(String))

        Dim col As DataColumn
        For Each fee As FeeMasterClass_Properties In FeeList
            ' Columns.Add throws on a duplicate column name, so two fees with the same printName
            ' stop the table from being built.
            col = FeeParticulars.Columns.Add(fee.printName, GetType(Double))
            col.Caption = CStr(fee.Id)
        Next
        FeeParticulars.Columns.Add("TotalFees", GetType(Double))

        ' The query sums the instalments per class and fee in one pass, and the loops below only
        ' look up those sums in memory.
        Dim dataAdapter As New OleDbDataAdapter("Select classfor, feeId, sum(amt) as Amount from Adm_classfeemaster Where academicyear=@academicyear group by classfor, feeId", ModDatabase.myCon)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
        dataAdapter.Fill(FeeTransactions)

        Dim row As DataRow
        For Each rEach As DataRow In Classes.Rows
            row = FeeParticulars.NewRow
            row.Item("Cls") = rEach.Item("Cls")
            Dim total As Double = 0
            Dim SelRows() As DataRow
            For Each fee As FeeMasterClass_Properties In FeeList
                ' Select filters the in-memory summary, and at most one row can match because the
                ' query groups by classfor and feeId.
                SelRows = FeeTransactions.Select(CStr("classfor='" & rEach.Item("Cls") & "' and feeId=" & fee.Id & ""))
                If SelRows.Length > 0 Then
                    row.Item(fee.printName) = SelRows(0).Item("Amount")
                    total += Convert.ToDouble(SelRows(0).Item("Amount"))
                End If
            Next
            ' TotalFees stays DBNull unless the summed amounts are positive, just as a fee column
            ' stays DBNull for a class with no rows for that fee.
            If total > 0 Then row.Item("TotalFees") = total
            FeeParticulars.Rows.Add(row)
        Next

        Return FeeParticulars
    End Function

End Class
