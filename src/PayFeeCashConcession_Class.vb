' Stores and reads per-student fee concessions in two OleDb tables: installment rows in
' Adm_ClassFee_Concession and per-account amounts in FeeMasterAccounts_Concession, both keyed by
' grp, classfor, medium, academicyear, feeId and adminNo. FeeParticularsConcessionClass holds only
' shared methods. Each method gets its own connection from ConnectionClass.GetConnection, so no
' state is kept between calls. Insert and DeleteByFeeType change both tables inside one
' transaction, while ModifyInstallment and DeleteByInstallment act on one installment row by its
' ID. The two property classes carry a row's key and values into and out of these methods, and the
' readers filter by Mod_Main.acadamicyear or by a passed condition record.
Imports System.Data.OleDb


Public Class FeeParticularsConcessionClass
    ''' <summary>
    ''' Saves a whole concession for one student and fee. The key of the first fee record decides
    ''' which stored installments are trimmed, then each installment and each account row is
    ''' inserted or updated by key, all in one transaction. FeeRecords must hold at least one item,
    ''' because FeeRecords(0) is read unconditionally. Returns the rows-affected count of the last
    ''' insert or update run, usually 1, not a total.
    ''' </summary>
    Public Shared Function Insert(ByVal FeeRecords As List(Of FeeParticularsConcessionClass_Properties), ByVal FeeAccountRecords As List(Of FeeParticularsConcessionAccountsClass_Properties)) As Integer
        Using conn As OleDbConnection = ConnectionClass.GetConnection
            Dim cmd As OleDbCommand
            Dim Result As Object
            Dim tr As OleDbTransaction
            Dim Updated As Integer = 0
            Dim SelectedIDs As String
            conn.Open()
            ' Every command below is given tr, which commands on a connection with an open
            ' transaction require. The Commit at the end makes all deletes, inserts and updates
            ' visible together, and an exception from any step leaves the method before Commit is
            ' reached.
            tr = conn.BeginTransaction

            ' MAX over no matching rows yields NULL, which arrives as DBNull and makes the
            ' trimming step below do nothing.
            cmd = New OleDbCommand("Select max(instno) from Adm_ClassFee_Concession Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and adminNo=@adminNo", conn, tr)
            cmd.Parameters.AddWithValue("@grp", FeeRecords(0).grp)
            cmd.Parameters.AddWithValue("@classfor", FeeRecords(0).classfor)
            cmd.Parameters.AddWithValue("@medium", FeeRecords(0).medium)
            cmd.Parameters.AddWithValue("@academicyear", FeeRecords(0).academicyear)
            cmd.Parameters.AddWithValue("@feeId", FeeRecords(0).feeId)
            cmd.Parameters.AddWithValue("@adminNo", FeeRecords(0).adminNo)
            Result = cmd.ExecuteScalar()
            ' SelectedIDs is built as comma-terminated text, for example "4,5," when the stored
            ' maximum is 5 and three records are passed.
            SelectedIDs = ""
            ' Installment numbers are taken to run 1..n. With a highest stored instno of 5 and 3 new
            ' records, instno 4 and 5 are deleted and 1 to 3 are rewritten below. When the new list
            ' is as long as the highest stored instno or longer, nothing is deleted.
            If Not IsDBNull(Result) AndAlso Convert.ToInt32(Result) <> 0 Then
                If Convert.ToInt32(Result) > FeeRecords.Count Then
                    For FirstID As Integer = FeeRecords.Count + 1 To Convert.ToInt32(Result)
                        SelectedIDs = SelectedIDs & FirstID & ","
                    Next
                End If
                If SelectedIDs.Length > 0 Then
                    For Each Item As String In SelectedIDs.Split(","c)
                        ' Splitting "4,5," yields "4", "5" and a trailing empty item, and this
                        ' check drops that empty item.
                        If Item.Trim <> String.Empty Then
                            cmd = New OleDbCommand("delete from Adm_ClassFee_Concession Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and instno=@instno and adminNo=@adminNo", conn, tr)
                            cmd.Parameters.AddWithValue("@grp", FeeRecords(0).grp)
                            cmd.Parameters.AddWithValue("@classfor", FeeRecords(0).classfor)
                            cmd.Parameters.AddWithValue("@medium", FeeRecords(0).medium)
                            cmd.Parameters.AddWithValue("@academicyear", FeeRecords(0).academicyear)
                            cmd.Parameters.AddWithValue("@feeId", FeeRecords(0).feeId)
                            ' The instno value is passed here as the String taken from the split
                            ' text, while the other statements pass an Integer.
                            cmd.Parameters.AddWithValue("@instno", Item)
                            cmd.Parameters.AddWithValue("@adminNo", FeeRecords(0).adminNo)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            End If

            ' Each installment is looked up with the full key including instno. Records sharing an
            ' instno therefore hit the same row, and a later duplicate in the list overwrites the
            ' due date and amount of the earlier one.
            For Each FeeRecord As FeeParticularsConcessionClass_Properties In FeeRecords
                cmd = New OleDbCommand("Select id from Adm_ClassFee_Concession Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and instno=@instno and adminNo=@adminNo", conn, tr)
                cmd.Parameters.AddWithValue("@grp", FeeRecord.grp)
                cmd.Parameters.AddWithValue("@classfor", FeeRecord.classfor)
                cmd.Parameters.AddWithValue("@medium", FeeRecord.medium)
                cmd.Parameters.AddWithValue("@academicyear", FeeRecord.academicyear)
                cmd.Parameters.AddWithValue("@feeId", FeeRecord.feeId)
                cmd.Parameters.AddWithValue("@instno", FeeRecord.instno)
                cmd.Parameters.AddWithValue("@adminNo", FeeRecord.adminNo)
                Result = cmd.ExecuteScalar
                ' ExecuteScalar returns Nothing only when the select finds no row, and that is the
                ' case treated as a new installment.
                If Result Is Nothing Then
                    cmd = New OleDbCommand("Insert into Adm_ClassFee_Concession(grp, classfor, feeId, medium, instno, duedt, amt, academicyear, adminNo) values(@grp, @classfor, @feeId, @medium, @instno, @duedt, @amt, @academicyear, @adminNo)", conn, tr)
                    cmd.Parameters.AddWithValue("@grp", FeeRecord.grp)
                    cmd.Parameters.AddWithValue("@classfor", FeeRecord.classfor)
                    cmd.Parameters.AddWithValue("@feeId", FeeRecord.feeId)
                    cmd.Parameters.AddWithValue("@medium", FeeRecord.medium)
                    cmd.Parameters.AddWithValue("@instno", FeeRecord.instno)
                    cmd.Parameters.AddWithValue("@duedt", FeeRecord.duedt)
                    cmd.Parameters.AddWithValue("@amt", FeeRecord.amt)
                    cmd.Parameters.AddWithValue("@academicyear", FeeRecord.academicyear)
                    cmd.Parameters.AddWithValue("@adminNo", FeeRecord.adminNo)
                    Updated = cmd.ExecuteNonQuery()
                Else
                    ' Only duedt and amt change on an existing row. Their parameters are added
                    ' first because the SET clause comes before the WHERE placeholders.
                    cmd = New OleDbCommand("Update Adm_ClassFee_Concession set duedt=@duedt, amt=@amt Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and instno=@instno and adminNo=@adminNo", conn, tr)
                    cmd.Parameters.AddWithValue("@duedt", FeeRecord.duedt)
                    cmd.Parameters.AddWithValue("@amt", FeeRecord.amt)
                    cmd.Parameters.AddWithValue("@grp", FeeRecord.grp)
                    cmd.Parameters.AddWithValue("@classfor", FeeRecord.classfor)
                    cmd.Parameters.AddWithValue("@medium", FeeRecord.medium)
                    cmd.Parameters.AddWithValue("@academicyear", FeeRecord.academicyear)
                    cmd.Parameters.AddWithValue("@feeId", FeeRecord.feeId)
                    cmd.Parameters.AddWithValue("@instno", FeeRecord.instno)
                    cmd.Parameters.AddWithValue("@adminNo", FeeRecord.adminNo)
                    Updated = cmd.ExecuteNonQuery
                End If
            Next

            ' Account amounts use the same insert-or-update pattern, keyed by accountId instead of
            ' instno. No account row is deleted here, so a stored account missing from the list
            ' keeps its earlier fee.
            For Each AccountRecord As FeeParticularsConcessionAccountsClass_Properties In FeeAccountRecords
                cmd = New OleDbCommand("Select id from FeeMasterAccounts_Concession Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and accountId=@accountId and adminNo=@adminNo", conn, tr)
                cmd.Parameters.AddWithValue("@grp", AccountRecord.grp)
                cmd.Parameters.AddWithValue("@classfor", AccountRecord.classfor)
                cmd.Parameters.AddWithValue("@medium", AccountRecord.medium)
                cmd.Parameters.AddWithValue("@academicyear", AccountRecord.academicyear)
                cmd.Parameters.AddWithValue("@feeId", AccountRecord.feeid)
                cmd.Parameters.AddWithValue("@accountId", AccountRecord.accountId)
                cmd.Parameters.AddWithValue("@adminNo", AccountRecord.adminNo)
                Result = cmd.ExecuteScalar
                If Result Is Nothing Then
                    cmd = New OleDbCommand("Insert into FeeMasterAccounts_Concession(grp, classfor, feeId, medium, academicyear, accountId, fee, adminNo) values(@grp, @classfor, @feeId, @medium, @academicyear, @accountId, @fee, @adminNo)", conn, tr)
                    cmd.Parameters.AddWithValue("@grp", AccountRecord.grp)
                    cmd.Parameters.AddWithValue("@classfor", AccountRecord.classfor)
                    cmd.Parameters.AddWithValue("@feeId", AccountRecord.feeid)
                    cmd.Parameters.AddWithValue("@medium", AccountRecord.medium)
                    cmd.Parameters.AddWithValue("@academicyear", AccountRecord.academicyear)
                    cmd.Parameters.AddWithValue("@accountId", AccountRecord.accountId)
                    cmd.Parameters.AddWithValue("@fee", AccountRecord.fee)
                    cmd.Parameters.AddWithValue("@adminNo", AccountRecord.adminNo)
                    Updated = cmd.ExecuteNonQuery()
                Else
                    ' Only fee changes on an existing account row, and its parameter is added
                    ' first to match its place in the statement.
                    cmd = New OleDbCommand("Update FeeMasterAccounts_Concession set fee=@fee Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and accountId=@accountId and adminNo=@adminNo", conn, tr)
                    cmd.Parameters.AddWithValue("@fee", AccountRecord.fee)
                    cmd.Parameters.AddWithValue("@grp", AccountRecord.grp)
                    cmd.Parameters.AddWithValue("@classfor", AccountRecord.classfor)
                    cmd.Parameters.AddWithValue("@medium", AccountRecord.medium)
                    cmd.Parameters.AddWithValue("@academicyear", AccountRecord.academicyear)
                    cmd.Parameters.AddWithValue("@feeId", AccountRecord.feeid)
                    cmd.Parameters.AddWithValue("@accountId", AccountRecord.accountId)
                    cmd.Parameters.AddWithValue("@adminNo", AccountRecord.adminNo)
                    Updated = cmd.ExecuteNonQuery
                End If
            Next
            tr.Commit()
            Return Updated
        End Using
    End Function

    ''' <summary>
    ''' Changes only the due date of one installment row, found by ID, outside any transaction.
    ''' Returns the rows affected, 0 when no row has that ID, and leaves instno and amt as stored.
    ''' </summary>
    Public Shared Function ModifyInstallment(ByVal ModifyRecord As FeeParticularsConcessionClass_Properties) As Integer
        Using conn As OleDbConnection = ConnectionClass.GetConnection
            Dim cmd As OleDbCommand
            cmd = New OleDbCommand("Update Adm_ClassFee_Concession set duedt=@duedt Where Id=@Id", conn)
            cmd.Parameters.AddWithValue("@duedt", ModifyRecord.duedt)
            cmd.Parameters.AddWithValue("@Id", ModifyRecord.ID)
            conn.Open()
            Dim Result As Integer
            Result = cmd.ExecuteNonQuery
            Return Result
        End Using
    End Function

    ''' <summary>
    ''' Removes every installment row and account row of one student's fee under the six-column key,
    ''' with both deletes in one transaction. On any error the message is shown in a message box and
    ''' -1 is returned instead of throwing, so callers must test for -1.
    ''' </summary>
    Public Shared Function DeleteByFeeType(ByVal DeleteRecord As FeeParticularsConcessionClass_Properties) As Integer
        Using conn As OleDbConnection = ConnectionClass.GetConnection
            Dim cmd As OleDbCommand
            Dim Result As Integer = 0
            Dim tr As OleDbTransaction
            Try
                conn.Open()
                tr = conn.BeginTransaction

                cmd = New OleDbCommand("Delete from Adm_ClassFee_Concession Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and adminNo=@adminNo", conn, tr)
                cmd.Parameters.AddWithValue("@grp", DeleteRecord.grp)
                cmd.Parameters.AddWithValue("@classfor", DeleteRecord.classfor)
                cmd.Parameters.AddWithValue("@medium", DeleteRecord.medium)
                cmd.Parameters.AddWithValue("@academicyear", DeleteRecord.academicyear)
                cmd.Parameters.AddWithValue("@feeId", DeleteRecord.feeId)
                cmd.Parameters.AddWithValue("@adminNo", DeleteRecord.adminNo)
                Result = cmd.ExecuteNonQuery

                cmd = New OleDbCommand("Delete from FeeMasterAccounts_Concession Where grp=@grp and classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and adminNo=@adminNo", conn, tr)
                cmd.Parameters.AddWithValue("@grp", DeleteRecord.grp)
                cmd.Parameters.AddWithValue("@classfor", DeleteRecord.classfor)
                cmd.Parameters.AddWithValue("@medium", DeleteRecord.medium)
                cmd.Parameters.AddWithValue("@academicyear", DeleteRecord.academicyear)
                cmd.Parameters.AddWithValue("@feeId", DeleteRecord.feeId)
                cmd.Parameters.AddWithValue("@adminNo", DeleteRecord.adminNo)
                ' Result is overwritten by this second delete, so the value returned counts the
                ' account rows removed, not the installment rows.
                Result = cmd.ExecuteNonQuery
                tr.Commit()
                Return Convert.ToInt32(Result)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Deletes one installment row by ID with no transaction. Returns 1 when the row is found, 0
    ''' when it is not, and -1 after showing the error. The other installments keep their instno
    ''' values, so the numbering can be left with a gap.
    ''' </summary>
    Public Shared Function DeleteByInstallment(ByVal DeleteRecord As FeeParticularsConcessionClass_Properties) As Integer
        Using conn As OleDbConnection = ConnectionClass.GetConnection
            Dim cmd As OleDbCommand
            Dim Result As Integer = 0
            Try
                conn.Open()
                cmd = New OleDbCommand("Delete from Adm_ClassFee_Concession Where Id=@Id", conn)
                cmd.Parameters.AddWithValue("@Id", DeleteRecord.ID)
                Result = cmd.ExecuteNonQuery
                Return Convert.ToInt32(Result)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Loads one student's installments for a fee and, through the ByRef AccountRecords, the
    ''' matching account rows. The filter uses classfor, medium, academicyear, feeId and adminNo but
    ''' not grp, so rows saved under different grp values come back together. Only ID, instno, duedt
    ''' and amt are set on each returned item, and the other properties keep their default values.
    ''' No ORDER BY is given, so callers needing installment order must sort by instno.
    ''' </summary>
    Public Shared Function GetInstallmentsByFeeType(Condition As FeeParticularsConcessionClass_Properties, ByRef AccountRecords As DataTable) As List(Of FeeParticularsConcessionClass_Properties)
        Using conn As OleDbConnection = ConnectionClass.GetConnection
            Dim adp As OleDbDataAdapter
            Dim cmd As OleDbCommand
            Dim FeeRecords As List(Of FeeParticularsConcessionClass_Properties)
            FeeRecords = New List(Of FeeParticularsConcessionClass_Properties)
            cmd = New OleDbCommand("Select ID, instno, duedt, amt from Adm_ClassFee_Concession Where classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and adminNo=@adminNo", conn)
            cmd.Parameters.AddWithValue("@classfor", Condition.classfor)
            cmd.Parameters.AddWithValue("@medium", Condition.medium)
            cmd.Parameters.AddWithValue("@academicyear", Condition.academicyear)
            cmd.Parameters.AddWithValue("@feeId", Condition.feeId)
            cmd.Parameters.AddWithValue("@adminNo", Condition.adminNo)
            conn.Open()
            ' The reader is disposed before the adapter reuses the same open connection. Fill on
            ' an already open connection leaves it open, and the outer Using block closes it.
            Using RdrFee As OleDbDataReader = cmd.ExecuteReader
                Dim Fee As FeeParticularsConcessionClass_Properties
                While RdrFee.Read()
                    Fee = New FeeParticularsConcessionClass_Properties
                    ' A NULL in any of these four columns makes its Convert call throw.
                    Fee.ID = Convert.ToInt32(RdrFee.Item("Id"))
                    Fee.instno = Convert.ToInt32(RdrFee.Item("instno"))
                    Fee.duedt = Convert.ToDateTime(RdrFee.Item("duedt"))
                    Fee.amt = Convert.ToDouble(RdrFee.Item("amt"))
                    FeeRecords.Add(Fee)
                End While
            End Using

            ' A new table replaces whatever table the caller passed in AccountRecords.
            AccountRecords = New DataTable
            adp = New OleDbDataAdapter("Select ID, accountId, fee from FeeMasterAccounts_Concession Where classfor=@classfor and medium=@medium and academicyear=@academicyear and feeId=@feeId and adminNo=@adminNo", conn)
            adp.SelectCommand.Parameters.AddWithValue("@classfor", Condition.classfor)
            adp.SelectCommand.Parameters.AddWithValue("@medium", Condition.medium)
            adp.SelectCommand.Parameters.AddWithValue("@academicyear", Condition.academicyear)
            adp.SelectCommand.Parameters.AddWithValue("@feeId", Condition.feeId)
            adp.SelectCommand.Parameters.AddWithValue("@adminNo", Condition.adminNo)
            adp.Fill(AccountRecords)
            Return FeeRecords
        End Using
    End Function

    ''' <summary>
    ''' Lists each student who has concession installments in the current academic year, with the
    ''' summed installment amount per class. The inner join leaves out adminNo values absent from
    ''' Adm_CurrentStudent, and grouping by classfor gives one row per student and class. The &amp;
    ''' operator joins the name parts with single spaces, so an empty middle name yields a double
    ''' space in StudentName.
    ''' </summary>
    Public Shared Function GetConcessionStudents() As DataTable
        Using conn As OleDbConnection = ConnectionClass.GetConnection
            Dim Dt As New DataTable
            Dim Adp As OleDbDataAdapter
            Adp = New OleDbDataAdapter("Select c.adminNo, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, c.classfor as Class, sum(c.amt) as Amount from Adm_ClassFee_Concession c INNER JOIN Adm_CurrentStudent s ON c.adminNo=s.admin_No Where c.academicyear=@academicyear group by c.adminNo, s.first_name, s.middle_name, s.last_name, c.classfor, s.admin_no1", conn)
            Adp.SelectCommand.Parameters.AddWithValue("@academicyear", Mod_Main.acadamicyear)
            Adp.Fill(Dt)
            Return Dt
        End Using
    End Function

    ''' <summary>
    ''' Returns all columns of every installment row a student has for a class and medium in the
    ''' current academic year, across all fee types and grp values. The adapter is given an unopened
    ''' connection, so Fill opens it for the query and closes it afterwards.
    ''' </summary>
    Public Shared Function GetFeeParticularsByClass(ByVal Medium As String, ByVal ClassName As String, ByVal AdminNo As Integer) As DataTable
        Dim Dt As New DataTable
        Dim Adp As OleDbDataAdapter
        Adp = New OleDbDataAdapter("Select * from Adm_ClassFee_Concession Where adminNo=@adminNo and classfor=@classfor and academicyear=@academicyear and medium=@medium", ConnectionClass.GetConnection)
        Adp.SelectCommand.Parameters.AddWithValue("@adminNo", AdminNo)
        Adp.SelectCommand.Parameters.AddWithValue("@classfor", ClassName)
        Adp.SelectCommand.Parameters.AddWithValue("@academicyear", Mod_Main.acadamicyear)
        Adp.SelectCommand.Parameters.AddWithValue("@medium", Medium)
        Adp.Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' Same filter as GetFeeParticularsByClass, applied to the account table, so it returns the
    ''' student's account amounts for every fee type in that class, medium and year.
    ''' </summary>
    Public Shared Function GetFeeAccountsByClass(ByVal Medium As String, ByVal ClassName As String, ByVal AdminNo As Integer) As DataTable
        Dim Dt As New DataTable
        Dim Adp As OleDbDataAdapter
        Adp = New OleDbDataAdapter("Select * from FeeMasterAccounts_Concession Where adminNo=@adminNo and classfor=@classfor and academicyear=@academicyear and medium=@medium", ConnectionClass.GetConnection)
        Adp.SelectCommand.Parameters.AddWithValue("@adminNo", AdminNo)
        Adp.SelectCommand.Parameters.AddWithValue("@classfor", ClassName)
        Adp.SelectCommand.Parameters.AddWithValue("@academicyear", Mod_Main.acadamicyear)
        Adp.SelectCommand.Parameters.AddWithValue("@medium", Medium)
        Adp.Fill(Dt)
        Return Dt
    End Function

End Class

''' <summary>
''' Carries one installment row: the six key values plus instno, duedt and amt, and the row ID used
''' by ModifyInstallment and DeleteByInstallment. Insert reads the key from the first item of its
''' list only, so items passed together are expected to share grp, classfor, medium, academicyear,
''' feeId and adminNo.
''' </summary>
Public Class FeeParticularsConcessionClass_Properties
    Inherits FeeMasterClass_Properties

    ''' <summary>
    ''' Row ID, filled by GetInstallmentsByFeeType; Insert does not read it and matches rows by key
    ''' instead.
    ''' </summary>
    Private _ID As Integer
    Private _grp As String
    Private _classfor As String
    Private _feeId As Integer
    Private _medium As String
    ''' <summary>
    ''' Installment number. Insert treats a fee's installments as numbered 1 to n and deletes stored
    ''' numbers above the count it is given.
    ''' </summary>
    Private _instno As Integer
    Private _duedt As Date
    Private _amt As Double
    ''' <summary>
    ''' Compared as text with Mod_Main.acadamicyear by the readers that take no condition record.
    ''' </summary>
    Private _academicyear As String

    Private _adminNo As Integer
    Public Property adminNo() As Integer
        Get
            Return _adminNo
        End Get
        Set(value As Integer)
            _adminNo = value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property

    Public Property grp() As String
        Get
            Return _grp
        End Get
        Set(ByVal value As String)
            _grp = value
        End Set
    End Property

    Public Property classfor() As String
        Get
            Return _classfor
        End Get
        Set(ByVal value As String)
            _classfor = value
        End Set
    End Property

    Public Property feeId() As Integer
        Get
            Return _feeId
        End Get
        Set(ByVal value As Integer)
            _feeId = value
        End Set
    End Property

    Public Property medium() As String
        Get
            Return _medium
        End Get
        Set(ByVal value As String)
            _medium = value
        End Set
    End Property

    Public Property instno() As Integer
        Get
            Return _instno
        End Get
        Set(ByVal value As Integer)
            _instno = value
        End Set
    End Property

    Public Property duedt() As Date
        Get
            Return _duedt
        End Get
        Set(ByVal value As Date)
            _duedt = value
        End Set
    End Property

    Public Property amt() As Double
        Get
            Return _amt
        End Get
        Set(ByVal value As Double)
            _amt = value
        End Set
    End Property

    Public Property academicyear() As String
        Get
            Return _academicyear
        End Get
        Set(ByVal value As String)
            _academicyear = value
        End Set
    End Property

End Class

''' <summary>
''' Carries one row of FeeMasterAccounts_Concession: the six key values, accountId and the fee
''' amount. Insert matches rows by key plus accountId, and no method here reads ID.
''' </summary>
Public Class FeeParticularsConcessionAccountsClass_Properties

    Private _ID As Integer
    Private _grp As String
    Private _classfor As String
    Private _feeid As Integer
    Private _medium As String
    ''' <summary>
    ''' Part of the lookup key in Insert, standing where instno stands for installment rows.
    ''' </summary>
    Private _accountId As Integer
    ''' <summary>
    ''' The only column Insert changes on an existing account row.
    ''' </summary>
    Private _fee As Double
    Private _academicyear As String

    Private _adminNo As Integer
    Public Property adminNo() As Integer
        Get
            Return _adminNo
        End Get
        Set(value As Integer)
            _adminNo = value
        End Set
    End Property

    Public Property academicyear() As String
        Get
            Return _academicyear
        End Get
        Set(ByVal value As String)
            _academicyear = value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property

    Public Property grp() As String
        Get
            Return _grp
        End Get
        Set(ByVal value As String)
            _grp = value
        End Set
    End Property

    Public Property classfor() As String
        Get
            Return _classfor
        End Get
        Set(ByVal value As String)
            _classfor = value
        End Set
    End Property

    ''' <summary>
    ''' Spelled feeid on this class, but Insert binds it to the feeId column and parameter.
    ''' </summary>
    Public Property feeid() As Integer
        Get
            Return _feeid
        End Get
        Set(ByVal value As Integer)
            _feeid = value
        End Set
    End Property

    Public Property medium() As String
        Get
            Return _medium
        End Get
        Set(ByVal value As String)
            _medium = value
        End Set
    End Property

    Public Property accountId() As Integer
        Get
            Return _accountId
        End Get
        Set(ByVal value As Integer)
            _accountId = value
        End Set
    End Property

    Public Property fee() As Double
        Get
            Return _fee
        End Get
        Set(ByVal value As Double)
            _fee = value
        End Set
    End Property

End Class
