''' <summary>
''' Holds student and study records and the data-access routines for the Study and subheads tables
''' of an OleDb database. The *_Properties classes are plain property bags: callers fill one and
''' pass it to a Shared method of StudyInfoClass or SubHeadsClass, which binds its values as command
''' parameters, or those methods read rows back into new instances. Every method in the two data
''' classes gets its own connection from GetConnection, so no connection is shared between calls.
''' The sub-head Insert, Modify and Delete first run a lookup query on the same open connection and
''' then either write or show a message box and return -1. The Study insert also runs a lookup, but
''' it writes in both cases and only varies its return value.
''' </summary>
Public Class StudentAdminClass_Properties

    ''' <summary>
    ''' Each property below is a plain get/set over the private field declared right after it, with
    ''' no validation or conversion; any value, including Nothing for the String ones, is stored
    ''' exactly as given.
    ''' </summary>
    Public Property joinedclass() As String
        Get
            Return _joinedclass
        End Get
        Set(ByVal value As String)
            _joinedclass = value
        End Set
    End Property
    Private _joinedclass As String
    ''' <summary>
    ''' Integer properties such as rollNo read 0 until they are set, so a stored 0 cannot be told
    ''' apart from a value that was never assigned.
    ''' </summary>
    Public Property rollNo() As Integer
        Get
            Return _rollNo
        End Get
        Set(ByVal value As Integer)
            _rollNo = value
        End Set
    End Property
    Private _rollNo As Integer
    ''' <summary>
    ''' admin_no holds an Integer while admin_no1 further down holds a String; they are separate
    ''' fields, and setting one does not change the other.
    ''' </summary>
    Public Property admin_no() As Integer
        Get
            Return _admin_no
        End Get
        Set(ByVal value As Integer)
            _admin_no = value
        End Set
    End Property
    Private _admin_no As Integer
    Public Property prospectus_no() As String
        Get
            Return _prospectus_no
        End Get
        Set(ByVal value As String)
            _prospectus_no = value
        End Set
    End Property
    Private _prospectus_no As String
    Public Property reg_no() As String
        Get
            Return _reg_no
        End Get
        Set(ByVal value As String)
            _reg_no = value
        End Set
    End Property
    Private _reg_no As String
    ''' <summary>
    ''' Date is a value type, so reg_dt, admindate, dob and effect_date read back as
    ''' DateTime.MinValue rather than Nothing when they were never set.
    ''' </summary>
    Public Property reg_dt() As Date
        Get
            Return _reg_dt
        End Get
        Set(ByVal value As Date)
            _reg_dt = value
        End Set
    End Property
    Private _reg_dt As Date
    Public Property reg_status() As String
        Get
            Return _reg_status
        End Get
        Set(ByVal value As String)
            _reg_status = value
        End Set
    End Property
    Private _reg_status As String
    Public Property admin_no1() As String
        Get
            Return _admin_no1
        End Get
        Set(ByVal value As String)
            _admin_no1 = value
        End Set
    End Property
    Private _admin_no1 As String
    Public Property academicyear() As String
        Get
            Return _academicyear
        End Get
        Set(ByVal value As String)
            _academicyear = value
        End Set
    End Property
    Private _academicyear As String
    Public Property admindate() As Date
        Get
            Return _admindate
        End Get
        Set(ByVal value As Date)
            _admindate = value
        End Set
    End Property
    Private _admindate As Date
    Public Property Admission_For() As String
        Get
            Return _Admission_For
        End Get
        Set(ByVal value As String)
            _Admission_For = value
        End Set
    End Property
    Private _Admission_For As String
    Public Property first_name() As String
        Get
            Return _first_name
        End Get
        Set(ByVal value As String)
            _first_name = value
        End Set
    End Property
    Private _first_name As String
    Public Property middle_name() As String
        Get
            Return _middle_name
        End Get
        Set(ByVal value As String)
            _middle_name = value
        End Set
    End Property
    Private _middle_name As String
    Public Property last_name() As String
        Get
            Return _last_name
        End Get
        Set(ByVal value As String)
            _last_name = value
        End Set
    End Property
    Private _last_name As String
    Public Property gender() As String
        Get
            Return _gender
        End Get
        Set(ByVal value As String)
            _gender = value
        End Set
    End Property
    Private _gender As String
    Public Property dob() As Date
        Get
            Return _dob
        End Get
        Set(ByVal value As Date)
            _dob = value
        End Set
    End Property
    Private _dob As Date
    Public Property grp() As String
        Get
            Return _grp
        End Get
        Set(ByVal value As String)
            _grp = value
        End Set
    End Property
    Private _grp As String
    Public Property yea() As String
        Get
            Return _yea
        End Get
        Set(ByVal value As String)
            _yea = value
        End Set
    End Property
    Private _yea As String
    Public Property sec() As String
        Get
            Return _sec
        End Get
        Set(ByVal value As String)
            _sec = value
        End Set
    End Property
    Private _sec As String
    Public Property medium() As String
        Get
            Return _medium
        End Get
        Set(ByVal value As String)
            _medium = value
        End Set
    End Property
    Private _medium As String
    Public Property category() As String
        Get
            Return _category
        End Get
        Set(ByVal value As String)
            _category = value
        End Set
    End Property
    Private _category As String
    Public Property transport() As String
        Get
            Return _transport
        End Get
        Set(ByVal value As String)
            _transport = value
        End Set
    End Property
    Private _transport As String
    Public Property idmarks1() As String
        Get
            Return _idmarks1
        End Get
        Set(ByVal value As String)
            _idmarks1 = value
        End Set
    End Property
    Private _idmarks1 As String
    Public Property idmarks2() As String
        Get
            Return _idmarks2
        End Get
        Set(ByVal value As String)
            _idmarks2 = value
        End Set
    End Property
    Private _idmarks2 As String
    ''' <summary>
    ''' route and bustop are Integers, so an unassigned route or stop reads as 0.
    ''' </summary>
    Public Property route() As Integer
        Get
            Return _route
        End Get
        Set(ByVal value As Integer)
            _route = value
        End Set
    End Property
    Private _route As Integer
    Public Property bustop() As Integer
        Get
            Return _bustop
        End Get
        Set(ByVal value As Integer)
            _bustop = value
        End Set
    End Property
    Private _bustop As Integer
    Public Property effect_date() As Date
        Get
            Return _effect_date
        End Get
        Set(ByVal value As Date)
            _effect_date = value
        End Set
    End Property
    Private _effect_date As Date
    Public Property caste() As String
        Get
            Return _caste
        End Get
        Set(ByVal value As String)
            _caste = value
        End Set
    End Property
    Private _caste As String
    Public Property religion() As String
        Get
            Return _religion
        End Get
        Set(ByVal value As String)
            _religion = value
        End Set
    End Property
    Private _religion As String
    Public Property nationality() As String
        Get
            Return _nationality
        End Get
        Set(ByVal value As String)
            _nationality = value
        End Set
    End Property
    Private _nationality As String
    Public Property optional_language() As String
        Get
            Return _optional_language
        End Get
        Set(ByVal value As String)
            _optional_language = value
        End Set
    End Property
    Private _optional_language As String
    Public Property address() As String
        Get
            Return _address
        End Get
        Set(ByVal value As String)
            _address = value
        End Set
    End Property
    Private _address As String
    Public Property city() As String
        Get
            Return _city
        End Get
        Set(ByVal value As String)
            _city = value
        End Set
    End Property
    Private _city As String
    Public Property state() As String
        Get
            Return _state
        End Get
        Set(ByVal value As String)
            _state = value
        End Set
    End Property
    Private _state As String
    Public Property country() As String
        Get
            Return _country
        End Get
        Set(ByVal value As String)
            _country = value
        End Set
    End Property
    Private _country As String
    Public Property Phone() As String
        Get
            Return _Phone
        End Get
        Set(ByVal value As String)
            _Phone = value
        End Set
    End Property
    Private _Phone As String
    Public Property Mobile() As String
        Get
            Return _Mobile
        End Get
        Set(ByVal value As String)
            _Mobile = value
        End Set
    End Property
    Private _Mobile As String
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property
    Private _Email As String
    Public Property pre_school() As String
        Get
            Return _pre_school
        End Get
        Set(ByVal value As String)
            _pre_school = value
        End Set
    End Property
    Private _pre_school As String
    Public Property status() As String
        Get
            Return _status
        End Get
        Set(ByVal value As String)
            _status = value
        End Set
    End Property
    Private _status As String
    ''' <summary>
    ''' The getter returns the same array reference the setter received, so changing the bytes of
    ''' that array elsewhere changes what this object holds.
    ''' </summary>
    Public Property Photo() As Byte()
        Get
            Return _Photo
        End Get
        Set(ByVal value As Byte())
            _Photo = value
        End Set
    End Property
    Private _Photo As Byte()
End Class

''' <summary>
''' Shared helpers for the Study table; the class keeps no instance state, so its methods are called
''' without creating an object.
''' </summary>
Public Class StudyInfoClass
    ''' <summary>
    ''' Returns 1 when no Study row had this AdminNo before the insert, 2 when one already existed,
    ''' and 0 if the insert affected no rows. Example: inserting for an AdminNo that already has a
    ''' row still adds another row and returns 2.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As Study_Properties) As Integer
        ' The Using block closes and disposes the connection on every exit path, including the
        ' Return that sits inside it.
        Using Con As OleDb.OleDbConnection = GetConnection()
            Dim Cmd As OleDb.OleDbCommand

            ' The lookup must run before the insert on this connection; in the reverse order it
            ' would always find the new row and every call would return 2.
            Cmd = New OleDb.OleDbCommand("Select id from Study Where AdminNo=@AdminNo", Con)
            Cmd.Parameters.AddWithValue("@AdminNo", InsertRecord.AdminNo)
            Con.Open()
            ' ExecuteScalar returns Nothing when the query yields no row, and only that case
            ' counts as the AdminNo not being present yet.
            Dim StudyId As Object = Cmd.ExecuteScalar()
            Dim i As Integer
            If StudyId Is Nothing = True Then
                i = 1
            Else
                i = 2
            End If
            ' OleDb binds parameters by position, not by name, so the AddWithValue calls below
            ' must stay in the same order as the placeholders in the VALUES list.
            Cmd = New OleDb.OleDbCommand("Insert into Study(tDate, AdminNo, StudentName, DOB, FatherName, JoinClass, PresentClass, JoinAYear, PresentAYear, IssueDate) values(@tDate, @AdminNo, @StudentName, @DOB, @FatherName, @JoinClass, @PresentClass, @JoinAYear, @PresentAYear, @IssueDate)", Con)
            Cmd.Parameters.AddWithValue("@tDate", InsertRecord.tDate)
            Cmd.Parameters.AddWithValue("@AdminNo", InsertRecord.AdminNo)
            Cmd.Parameters.AddWithValue("@StudentName", InsertRecord.StudentName)
            Cmd.Parameters.AddWithValue("@DOB", InsertRecord.DOB)
            Cmd.Parameters.AddWithValue("@FatherName", InsertRecord.FatherName)
            Cmd.Parameters.AddWithValue("@JoinClass", InsertRecord.JoinClass)
            Cmd.Parameters.AddWithValue("@PresentClass", InsertRecord.PresentClass)
            Cmd.Parameters.AddWithValue("@JoinAYear", InsertRecord.JoinAYear)
            Cmd.Parameters.AddWithValue("@PresentAYear", InsertRecord.PresentAYear)
            Cmd.Parameters.AddWithValue("@IssueDate", InsertRecord.IssueDate)

            Dim RowsAffected As Long = Cmd.ExecuteNonQuery()

            ' A zero row count overrides the 1 or 2 worked out from the lookup, so callers can
            ' treat 0 as failure whatever the lookup found.
            If RowsAffected = 0 Then
                i = 0
            End If
            Return i
        End Using
    End Function
    ''' <summary>
    ''' Returns every Study row whose PresentAYear equals the argument, ordered by tDate descending;
    ''' a year with no rows gives a table with no rows rather than Nothing.
    ''' </summary>
    Public Shared Function StudyByAcademicYear(ByVal AcademicYear As String) As DataTable
        Dim DT As New DataTable
        Dim DA As New OleDb.OleDbDataAdapter("Select * from Study Where PresentAYear=@PresentAYear order by tDate desc", GetConnection())
        DA.SelectCommand.Parameters.AddWithValue("@PresentAYear", AcademicYear)
        ' Fill opens the adapter's connection itself when it is closed and closes it again
        ' afterwards, so no explicit Open is needed here.
        DA.Fill(DT)
        Return DT
    End Function
End Class
''' <summary>
''' Property bag passed to StudyInfoClass.Insert. Insert does not bind Id, so Id has no effect on
''' what is written and is not filled from the database.
''' </summary>
Public Class Study_Properties
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            _Id = value
        End Set
    End Property
    Private _Id As Integer
    ''' <summary>
    ''' tDate is the column StudyByAcademicYear sorts on, newest first.
    ''' </summary>
    Public Property tDate() As Date
        Get
            Return _tDate
        End Get
        Set(ByVal value As Date)
            _tDate = value
        End Set
    End Property
    Private _tDate As Date
    ''' <summary>
    ''' AdminNo is the value Insert looks up to choose between returning 1 and 2.
    ''' </summary>
    Public Property AdminNo() As String
        Get
            Return _AdminNo
        End Get
        Set(ByVal value As String)
            _AdminNo = value
        End Set
    End Property
    Private _AdminNo As String
    Public Property StudentName() As String
        Get
            Return _StudentName
        End Get
        Set(ByVal value As String)
            _StudentName = value
        End Set
    End Property
    Private _StudentName As String
    Public Property DOB() As Date
        Get
            Return _DOB
        End Get
        Set(ByVal value As Date)
            _DOB = value
        End Set
    End Property
    Private _DOB As Date
    Public Property FatherName() As String
        Get
            Return _FatherName
        End Get
        Set(ByVal value As String)
            _FatherName = value
        End Set
    End Property
    Private _FatherName As String
    Public Property JoinClass() As String
        Get
            Return _JoinClass
        End Get
        Set(ByVal value As String)
            _JoinClass = value
        End Set
    End Property
    Private _JoinClass As String
    Public Property PresentClass() As String
        Get
            Return _PresentClass
        End Get
        Set(ByVal value As String)
            _PresentClass = value
        End Set
    End Property
    Private _PresentClass As String
    Public Property JoinAYear() As String
        Get
            Return _JoinAYear
        End Get
        Set(ByVal value As String)
            _JoinAYear = value
        End Set
    End Property
    Private _JoinAYear As String
    ''' <summary>
    ''' PresentAYear is the column StudyByAcademicYear filters on.
    ''' </summary>
    Public Property PresentAYear() As String
        Get
            Return _PresentAYear
        End Get
        Set(ByVal value As String)
            _PresentAYear = value
        End Set
    End Property
    Private _PresentAYear As String
    Public Property IssueDate() As Date
        Get
            Return _IssueDate
        End Get
        Set(ByVal value As Date)
            _IssueDate = value
        End Set
    End Property
    Private _IssueDate As Date
End Class
''' <summary>
''' Shared routines for the subheads table. Each write first checks with a lookup query, reports a
''' failed check to the user through a MessageBox and returns -1; otherwise it returns the row count
''' from the database.
''' </summary>
Public Class SubHeadsClass
    ''' <summary>
    ''' Returns the affected row count, normally 1, or -1 after telling the user that the name is
    ''' taken. Example: if a sub-head named Rent already exists, inserting another Rent shows the
    ''' message and returns -1 without writing.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As SubHeads_Properties) As Integer
        Using Con As OleDb.OleDbConnection = GetConnection()
            Dim Cmd As OleDb.OleDbCommand
            Cmd = New OleDb.OleDbCommand("Select SHNo from SubHeads Where SHName=@SHName", Con)
            Cmd.Parameters.AddWithValue("@SHName", InsertRecord.SHName)
            Con.Open()
            Dim SubHeadId As Object = Cmd.ExecuteScalar()
            If SubHeadId Is Nothing = True Then
                ' hId comes from the base class heads_Properties and supplies the parent head
                ' number stored in HNo; the parameters are added in placeholder order because
                ' OleDb binds them by position.
                Cmd = New OleDb.OleDbCommand("Insert into subheads(ShName, HNo,OPBal, OPBalType) values(@SubHeadName, @Head,@OPBal, @OPBalType)", Con)
                Cmd.Parameters.AddWithValue("@SubHeadName", InsertRecord.SHName)
                Cmd.Parameters.AddWithValue("@Head", InsertRecord.hId)
                Cmd.Parameters.AddWithValue("@OPBal", InsertRecord.OPBal)
                Cmd.Parameters.AddWithValue("@OPBalType", InsertRecord.OPBalType)
                Dim RowsAffected As Long = Cmd.ExecuteNonQuery()
                Return Convert.ToInt32(RowsAffected)
            Else
                ' The duplicate case is already reported to the user here, so a caller that also
                ' shows its own message on -1 would show two.
                MessageBox.Show("Sub Head Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function
    ''' <summary>
    ''' Overwrites name, head, opening balance and balance type of the row with this SHNo; returns
    ''' the row count, or -1 when no row has that SHNo. No duplicate-name check is made here.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As SubHeads_Properties) As Integer
        Using Con As OleDb.OleDbConnection = GetConnection()
            Dim Cmd As OleDb.OleDbCommand
            Cmd = New OleDb.OleDbCommand("Select SHNo from subheads Where SHNo=@SubHeadId", Con)
            Cmd.Parameters.AddWithValue("@SubHeadId", ModifyRecord.SHNo)
            Con.Open()
            Dim HeadId As Object = Cmd.ExecuteScalar()
            If HeadId Is Nothing = False Then
                ' SHNo is added last because its placeholder is in the WHERE clause after the four
                ' SET placeholders, and OleDb matches parameters by position.
                Cmd = New OleDb.OleDbCommand("Update subheads set SHName=@SubHeadName, HNo=@Head,OPBal=@OPBal, OPBalType=@OPBalType Where SHNo=@SubHeadId", Con)
                Cmd.Parameters.AddWithValue("@SubHeadName", ModifyRecord.SHName)
                Cmd.Parameters.AddWithValue("@Head", ModifyRecord.hId)
                Cmd.Parameters.AddWithValue("@OPBal", ModifyRecord.OPBal)
                Cmd.Parameters.AddWithValue("@OPBalType", ModifyRecord.OPBalType)
                Cmd.Parameters.AddWithValue("@SubHeadId", ModifyRecord.SHNo)
                Dim RowsAffected As Long = Cmd.ExecuteNonQuery()
                Return Convert.ToInt32(RowsAffected)
            Else
                MessageBox.Show("Invalid Sub Head Name", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function
    ''' <summary>
    ''' Returns -1 when any voucher uses this sub-head as its credit or debit account, so sub-heads
    ''' with postings are kept; otherwise returns the number of deleted rows, which is 0 if SHNo did
    ''' not exist.
    ''' </summary>
    Public Shared Function Delete(ByVal SHNo As Integer) As Integer
        Using Con As OleDb.OleDbConnection = GetConnection()
            Dim Cmd As OleDb.OleDbCommand
            Cmd = New OleDb.OleDbCommand("Select transID from Vouchers where credit=@SubHeadId or debit=@SubHeadId", Con)
            Cmd.Parameters.AddWithValue("@SubHeadId", SHNo)
            Con.Open()
            ' A single matching voucher is enough: the code only tests whether the first transID
            ' returned is Nothing.
            Dim VoucherId As Object = Cmd.ExecuteScalar()
            If VoucherId Is Nothing = True Then
                Cmd = New OleDb.OleDbCommand("Delete from subheads Where SHNo=@SubHeadId", Con)
                Cmd.Parameters.AddWithValue("@SubHeadId", SHNo)

                Dim RowsAffected As Long = Cmd.ExecuteNonQuery()
                Return Convert.ToInt32(RowsAffected)
            Else
                MessageBox.Show("Vouchers exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function
    ''' <summary>
    ''' Returns a filled SubHeads_Properties, or Nothing when no row has this SHNo, so callers must
    ''' check for Nothing before using the result.
    ''' </summary>
    Public Shared Function GetSubHeadById(ByVal SHNo As Integer) As SubHeads_Properties
        Using Con As OleDb.OleDbConnection = GetConnection()
            Dim Cmd As OleDb.OleDbCommand
            Cmd = New OleDb.OleDbCommand("Select * from subheads Where SHNo=@SHNo", Con)
            Cmd.Parameters.AddWithValue("@SHNo", SHNo)
            Con.Open()
            Using DR As OleDb.OleDbDataReader = Cmd.ExecuteReader()
                If DR.HasRows = True Then
                    ' HasRows was true, so this Read lands on the first row, and only that row is
                    ' mapped.
                    DR.Read()
                    Dim SelecteSubHead As New SubHeads_Properties
                    SelecteSubHead.SHNo = Convert.ToInt32(DR.Item("SHNo"))
                    SelecteSubHead.SHName = DR.Item("SHName").ToString
                    ' Of the methods that read sub-heads, only this one also sets hId from the HNo
                    ' column.
                    SelecteSubHead.hId = Convert.ToInt32(DR.Item("HNo"))
                    SelecteSubHead.OPBal = Convert.ToDouble(DR.Item("OPBal"))
                    SelecteSubHead.OPBalType = DR.Item("OPBalType").ToString
                    Return SelecteSubHead
                Else
                    Return Nothing
                End If
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Finds the sub-head whose SHName equals the supplier's supplier_Ledger value in
    ''' supplier_master and returns its SHNo. Returns -1 when the supplier id is unknown or no
    ''' sub-head has that name; if several match, the first row returned wins.
    ''' </summary>
    Public Shared Function GetSubHeadIdBySupplier(ByVal SupplierId As Integer) As Integer
        Using Con As OleDb.OleDbConnection = GetConnection()
            Dim Cmd As New OleDb.OleDbCommand("Select SHNo from subheads Where SHName in (Select supplier_Ledger from supplier_master where supplier_id=@supplier_id)", Con)
            Cmd.Parameters.AddWithValue("@supplier_id", SupplierId)
            Con.Open()
            Dim Result As Object = Cmd.ExecuteScalar()
            If Result Is Nothing Then
                Return -1
            Else
                Return Convert.ToInt32(Result)
            End If
        End Using
    End Function
    ''' <summary>
    ''' Matches on both OHNo and HNo, so the subheads table must have an OHNo column for this query
    ''' to run; no match gives an empty list, not Nothing.
    ''' </summary>
    Public Shared Function GetSubHeadsList(ByVal OHNo As Integer, ByVal HNo As Integer) As List(Of SubHeads_Properties)
        Using Con As OleDb.OleDbConnection = GetConnection()
            Dim Cmd As OleDb.OleDbCommand
            Cmd = New OleDb.OleDbCommand("Select * from subheads where OHNo=@OHNo and HNo=@HNo", Con)
            Cmd.Parameters.AddWithValue("@OHNo", OHNo)
            Cmd.Parameters.AddWithValue("@HNo", HNo)
            Con.Open()
            Using DR As OleDb.OleDbDataReader = Cmd.ExecuteReader()
                Dim HeadsList As New List(Of SubHeads_Properties)
                ' The same four columns are copied here and in each list method below; HNo is not
                ' read, so hId stays 0 in these results.
                Do While DR.Read()
                    Dim InsertHead As New SubHeads_Properties
                    InsertHead.SHNo = Convert.ToInt32(DR.Item("SHNo"))
                    InsertHead.SHName = DR.Item("SHName").ToString
                    InsertHead.OPBal = Convert.ToDouble(DR.Item("OPBal"))
                    InsertHead.OPBalType = DR.Item("OPBalType").ToString
                    HeadsList.Add(InsertHead)
                Loop
                Return HeadsList
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Same mapping as GetSubHeadsList, filtered on HNo alone.
    ''' </summary>
    Public Shared Function GetSubHeadsListByHead(ByVal HNo As Integer) As List(Of SubHeads_Properties)
        Using Con As OleDb.OleDbConnection = GetConnection()
            Dim Cmd As OleDb.OleDbCommand
            Cmd = New OleDb.OleDbCommand("Select * from subheads where HNo=@HNo", Con)
            Cmd.Parameters.AddWithValue("@HNo", HNo)
            Con.Open()
            Using DR As OleDb.OleDbDataReader = Cmd.ExecuteReader()
                Dim HeadsList As New List(Of SubHeads_Properties)
                Do While DR.Read()
                    Dim InsertHead As New SubHeads_Properties
                    InsertHead.SHNo = Convert.ToInt32(DR.Item("SHNo"))
                    InsertHead.SHName = DR.Item("SHName").ToString
                    InsertHead.OPBal = Convert.ToDouble(DR.Item("OPBal"))
                    InsertHead.OPBalType = DR.Item("OPBalType").ToString
                    HeadsList.Add(InsertHead)
                Loop
                Return HeadsList
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Lists the sub-heads whose HNo equals the given value, mapped the same way as the other list
    ''' methods.
    ''' </summary>
    Public Shared Function GetSubHeadsListByOverHead(ByVal OHNo As Integer) As List(Of SubHeads_Properties)
        Using Con As OleDb.OleDbConnection = GetConnection()
            Dim Cmd As OleDb.OleDbCommand
            Cmd = New OleDb.OleDbCommand("Select * from subheads where HNo=@OHNo", Con)
            Cmd.Parameters.AddWithValue("@OHNo", OHNo)
            Con.Open()
            Using DR As OleDb.OleDbDataReader = Cmd.ExecuteReader()
                Dim HeadsList As New List(Of SubHeads_Properties)
                Do While DR.Read()
                    Dim InsertHead As New SubHeads_Properties
                    InsertHead.SHNo = Convert.ToInt32(DR.Item("SHNo"))
                    InsertHead.SHName = DR.Item("SHName").ToString
                    InsertHead.OPBal = Convert.ToDouble(DR.Item("OPBal"))
                    InsertHead.OPBalType = DR.Item("OPBalType").ToString
                    HeadsList.Add(InsertHead)
                Loop
                Return HeadsList
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Loads the whole subheads table into memory without a filter; with no ORDER BY, row order is
    ''' whatever the database returns.
    ''' </summary>
    Public Shared Function GetSubHeadsAll() As List(Of SubHeads_Properties)
        Using Con As OleDb.OleDbConnection = GetConnection()
            Dim Cmd As OleDb.OleDbCommand
            Cmd = New OleDb.OleDbCommand("Select * from subheads", Con)
            Con.Open()
            Using DR As OleDb.OleDbDataReader = Cmd.ExecuteReader()
                Dim HeadsList As New List(Of SubHeads_Properties)
                Do While DR.Read()
                    Dim InsertHead As New SubHeads_Properties
                    InsertHead.SHNo = Convert.ToInt32(DR.Item("SHNo"))
                    InsertHead.SHName = DR.Item("SHName").ToString
                    InsertHead.OPBal = Convert.ToDouble(DR.Item("OPBal"))
                    InsertHead.OPBalType = DR.Item("OPBalType").ToString
                    HeadsList.Add(InsertHead)
                Loop
                Return HeadsList
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Returns a DataSet with one table, named Table by Fill, holding the sub-heads with this HNo
    ''' as untyped rows. Fill opens and closes the connection itself.
    ''' </summary>
    Public Shared Function GetSubHeads(ByVal HNo As Integer) As DataSet
        Dim DataS As New DataSet
        Dim DA As New OleDb.OleDbDataAdapter("Select * from subheads where HNo=@HNo", GetConnection())
        DA.SelectCommand.Parameters.AddWithValue("@HNo", HNo)
        DA.Fill(DataS)
        Return DataS
    End Function
End Class
''' <summary>
''' Adds sub-head fields to heads_Properties, whose hId member holds the parent head number written
''' to and read from HNo.
''' </summary>
Public Class SubHeads_Properties
    Inherits heads_Properties
    Public Property SHNo() As Integer
        Get
            Return _SHNo
        End Get
        Set(ByVal value As Integer)
            _SHNo = value
        End Set
    End Property
    Private _SHNo As Integer
    Public Property SHName() As String
        Get
            Return _SHName
        End Get
        Set(ByVal value As String)
            _SHName = value
        End Set
    End Property
    Private _SHName As String
    Public Property OPBal() As Double
        Get
            Return _OPBal
        End Get
        Set(ByVal value As Double)
            _OPBal = value
        End Set
    End Property
    Private _OPBal As Double
    ''' <summary>
    ''' OPBalType is free text, stored and returned as given; nothing here limits its values.
    ''' </summary>
    Public Property OPBalType() As String
        Get
            Return _OPBalType
        End Get
        Set(ByVal value As String)
            _OPBalType = value
        End Set
    End Property
    Private _OPBalType As String
End Class
