' Builds, stores and reports monthly salary records in an OleDb database. Insert reads the active
' employees for a month and works out each one's loss-of-pay amount from half-day attendance
' records and their accumulated increments. It then passes one Employee_SalaryClass_Properties
' object per employee to Insert_SalaryByEmployee, which updates or inserts the Employee_Salary row
' on the connection Insert has already opened. Delete removes a month's rows for one employee
' type, and GetSalaryByMonth reads them back with per-employee earnings, deductions and net pay
' plus a totals row. OleDb binds parameters by position, so each method adds them in placeholder
' order.
Imports System.Data.OleDb

Public Class Employee_SalaryClass
    ''' <summary>
    ''' Computes and upserts one salary row per qualifying employee for PaidMonth and PaidYear,
    ''' stamping each row with PaidDate. EmpType "A" selects every active employee, and any other
    ''' value restricts the run to that Employees.Type. The returned count comes from the last
    ''' employee processed, so it is 0 when no employee qualifies and is otherwise the last insert's
    ''' or update's count, not a total.
    ''' </summary>
    Public Shared Function Insert(ByVal PaidDate As Date, ByVal PaidMonth As Integer, ByVal PaidYear As Integer, ByVal EmpType As String) As Integer
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim noOfLOP As Double
            myCon.Open()
            Dim MyTable As New DataTable
            Dim d As Date
            ' d is the first day of the paid month, and LastDate is that month's last day. Adding
            ' one month and stepping back a day covers every month length: for February in a leap
            ' year, 1 March minus one day gives 29 February. The date is built from the year and
            ' month numbers.
            d = New Date(PaidYear, PaidMonth, 1)
            Dim LastDate As Date
            LastDate = d.AddMonths(1)
            LastDate = LastDate.AddDays(-1)
            Dim adp As OleDbDataAdapter
            ' DOJ < first of the month leaves out anyone who joined on the 1st. For a March run,
            ' DOJ of 28 February is included and DOJ of 1 March is not.
            If EmpType = "A" Then
                adp = New OleDbDataAdapter("Select EmpId, SurName & ' ' & FirstName as EmpName, PayPerMonth, Basic, Hra, TA, SplPay, Allowence, ProfTax, IncomeTax, ESI, LIC, ProvFund, OtherDeduction from Employees Where DOJ < @FromDate and Status='A'", myCon)
                adp.SelectCommand.Parameters.AddWithValue("@FromDate", d)
                adp.Fill(MyTable)
            Else
                adp = New OleDbDataAdapter("Select EmpId, SurName & ' ' & FirstName as EmpName, PayPerMonth, Basic, Hra, TA, SplPay, Allowence, ProfTax, IncomeTax, ESI, LIC, ProvFund, OtherDeduction from Employees Where DOJ < @FromDate and Status='A' and Type=@Type", myCon)
                adp.SelectCommand.Parameters.AddWithValue("@FromDate", d)
                ' If(EmpType, String.Empty) stops a Nothing EmpType from being passed as a null
                ' parameter. Nothing compares unequal to "A" in VB, so it reaches this branch and
                ' matches Type = ''.
                adp.SelectCommand.Parameters.AddWithValue("@Type", If(EmpType, String.Empty))
                adp.Fill(MyTable)
            End If
            Dim perdaysalary As Double
            Dim K As Double
            Dim RecordAffected As Integer
            ' The per-employee queries run on the same connection while looping over the
            ' already-filled DataTable, so no data reader stays open across them.
            For Each row As DataRow In MyTable.Rows()
                K = row("PayPerMonth")
                ' Pay per day always divides by 30, whatever the real month length. A PayPerMonth
                ' of 30000 gives 1000 per day in February and in 31-day months alike.
                perdaysalary = K / 30

                Dim AM_LOP, PM_LOP As Double
                Dim cmd As OleDbCommand
                ' Counts the month's morning half-days marked absent (AM='N') with leave type LOP.
                ' count(*) yields a row even with no matches, so the Nothing check only covers an
                ' empty result.
                cmd = New OleDbCommand("Select count(*) from Employee_Attendance Where EmpId=@EmpId and tDate between @FromDate and @ToDate and AM_LeaveType='LOP' and AM='N'", myCon)
                cmd.Parameters.AddWithValue("@EmpId", row("EmpId"))
                cmd.Parameters.AddWithValue("@FromDate", d)
                cmd.Parameters.AddWithValue("@ToDate", LastDate)
                Dim val As Object = cmd.ExecuteScalar
                If val Is Nothing Then
                    AM_LOP = 0
                Else
                    AM_LOP = Convert.ToDouble(val)
                End If
                ' Same count for afternoon half-days, using the PM columns and the same date
                ' range.
                cmd = New OleDbCommand("Select count(*) from Employee_Attendance Where EmpId=@EmpId and tDate between @FromDate and @ToDate and PM_LeaveType='LOP' and PM='N'", myCon)
                cmd.Parameters.AddWithValue("@EmpId", row("EmpId"))
                cmd.Parameters.AddWithValue("@FromDate", d)
                cmd.Parameters.AddWithValue("@ToDate", LastDate)
                Dim val1 As Object = cmd.ExecuteScalar
                If val1 Is Nothing Then
                    PM_LOP = 0
                Else
                    PM_LOP = Convert.ToDouble(val1)
                End If
                ' Each half-day counts as half a day. For example, 3 AM and 2 PM LOP records give
                ' (3 + 2) / 2 = 2.5 days, and at 1000 per day the LOP stored below is 2500.
                noOfLOP = (AM_LOP + PM_LOP) / 2
                K = K - (perdaysalary * noOfLOP)

                ' Sums only increments dated strictly before the month's first day. With no
                ' matching rows, Sum returns DBNull, which the IsDBNull check turns into 0.
                cmd = New OleDbCommand("Select sum(IncAmount) from Salary_Increment Where EmpId=@EmpId and IncDate < @FromDate", myCon)
                cmd.Parameters.AddWithValue("@EmpId", row("EmpId"))
                cmd.Parameters.AddWithValue("@FromDate", d)
                Dim val2 As Object
                val2 = cmd.ExecuteScalar
                Dim IncrementAmount As Double
                If IsDBNull(val2) Then
                    IncrementAmount = 0
                Else
                    IncrementAmount = Convert.ToDouble(val2)
                End If

                Dim Entity As New Employee_SalaryClass_Properties
                Entity.EmpId = row("EmpId")
                Entity.tDate = PaidDate
                Entity.tMonth = PaidMonth
                Entity.tYear = PaidYear

                ' Pay components are copied as stored on the employee. The row indexer finds
                ' columns by name without regard to case, so "HRA" matches the selected Hra. A
                ' DBNull in any of these columns makes the conversion to Double throw and ends the
                ' loop partway, and employees already processed stay written because no
                ' transaction is used.
                Entity.Basic = row("Basic")
                Entity.HRA = row("HRA")
                Entity.TA = row("TA")
                Entity.SplPay = row("SplPay")
                Entity.Allowence = row("Allowence")
                Entity.ProfTax = row("ProfTax")
                Entity.IncomeTax = row("IncomeTax")
                Entity.ESI = row("ESI")
                Entity.LIC = row("LIC")
                Entity.ProvidentFund = row("ProvFund")
                Entity.OtherDeduction = row("OtherDeduction")
                ' LOP is stored as an amount of money, not as days, and is not subtracted from
                ' Basic or any other component here. GetSalaryByMonth deducts it when it computes
                ' Net_Salary.
                Entity.LOP = perdaysalary * noOfLOP
                Entity.IncrementAmount = IncrementAmount
                ' Uses the connection opened above, so this call has to stay inside the Using
                ' block.
                RecordAffected = Insert_SalaryByEmployee(Entity, myCon)
            Next
            Return RecordAffected
        End Using
    End Function

    ''' <summary>
    ''' Upserts one Employee_Salary row keyed by EmpId, tMonth and tYear: an existing row is
    ''' updated, otherwise a new one is inserted. myCon must already be open, because ExecuteScalar
    ''' and ExecuteNonQuery do not open it. Returns the rows affected by the write. The existence
    ''' check and the write are separate commands with no transaction between them.
    ''' </summary>
    Public Shared Function Insert_SalaryByEmployee(ByVal InsertRecord As Employee_SalaryClass_Properties, ByVal myCon As OleDbConnection) As Integer
        Dim myCmd As New OleDbCommand("Select EmpId from Employee_Salary Where EmpId=@EmpId and tMonth=@tMonth and tYear=@tYear", myCon)
        myCmd.Parameters.AddWithValue("@EmpId", InsertRecord.EmpId)
        myCmd.Parameters.AddWithValue("@tMonth", InsertRecord.tMonth)
        myCmd.Parameters.AddWithValue("@tYear", InsertRecord.tYear)
        Dim val As Object = myCmd.ExecuteScalar
        ' ExecuteScalar returns Nothing when no row matches the key, and that is the case that
        ' inserts.
        If val Is Nothing Then
            myCmd = New OleDbCommand("Insert into Employee_Salary(EmpId, tDate, tMonth, tYear, Basic, HRA, TA, SplPay, Allowence, ProfTax, IncomeTax, ESI, LIC, ProvidentFund, OtherDeduction, LOP, IncrementAmount) Values(@EmpId, @tDate, @tMonth, @tYear, @Basic, @HRA, @TA, @SplPay, @Allowence, @ProfTax, @IncomeTax, @ESI, @LIC, @ProvidentFund, @OtherDeduction, @LOP, @IncrementAmount)", myCon)
            myCmd.Parameters.AddWithValue("@EmpId", InsertRecord.EmpId)
            myCmd.Parameters.AddWithValue("@tDate", InsertRecord.tDate)
            myCmd.Parameters.AddWithValue("@tMonth", InsertRecord.tMonth)
            myCmd.Parameters.AddWithValue("@tYear", InsertRecord.tYear)
            myCmd.Parameters.AddWithValue("@Basic", InsertRecord.Basic)
            myCmd.Parameters.AddWithValue("@HRA", InsertRecord.HRA)
            myCmd.Parameters.AddWithValue("@TA", InsertRecord.TA)
            myCmd.Parameters.AddWithValue("@SplPay", InsertRecord.SplPay)
            myCmd.Parameters.AddWithValue("@Allowence", InsertRecord.Allowence)
            myCmd.Parameters.AddWithValue("@ProfTax", InsertRecord.ProfTax)
            myCmd.Parameters.AddWithValue("@IncomeTax", InsertRecord.IncomeTax)
            myCmd.Parameters.AddWithValue("@ESI", InsertRecord.ESI)
            myCmd.Parameters.AddWithValue("@LIC", InsertRecord.LIC)
            myCmd.Parameters.AddWithValue("@ProvidentFund", InsertRecord.ProvidentFund)
            myCmd.Parameters.AddWithValue("@OtherDeduction", InsertRecord.OtherDeduction)
            myCmd.Parameters.AddWithValue("@LOP", InsertRecord.LOP)
            myCmd.Parameters.AddWithValue("@IncrementAmount", InsertRecord.IncrementAmount)
            Return myCmd.ExecuteNonQuery()
        Else
            ' The key parameters come last because OleDb ignores parameter names and binds values
            ' by position. They must follow the SET list's placeholder order and then the WHERE
            ' clause's, and reordering them would write values into the wrong columns.
            myCmd = New OleDbCommand("Update Employee_Salary set tDate=@tDate, Basic=@Basic, HRA=@HRA, TA=@TA, SplPay=@SplPay, Allowence=@Allowence, ProfTax=@ProfTax, IncomeTax=@IncomeTax, ESI=@ESI, LIC=@LIC, ProvidentFund=@ProvidentFund, OtherDeduction=@OtherDeduction, LOP=@LOP, IncrementAmount=@IncrementAmount Where EmpId=@EmpId and tMonth=@tMonth and tYear=@tYear", myCon)
            myCmd.Parameters.AddWithValue("@tDate", InsertRecord.tDate)
            myCmd.Parameters.AddWithValue("@Basic", InsertRecord.Basic)
            myCmd.Parameters.AddWithValue("@HRA", InsertRecord.HRA)
            myCmd.Parameters.AddWithValue("@TA", InsertRecord.TA)
            myCmd.Parameters.AddWithValue("@SplPay", InsertRecord.SplPay)
            myCmd.Parameters.AddWithValue("@Allowence", InsertRecord.Allowence)
            myCmd.Parameters.AddWithValue("@ProfTax", InsertRecord.ProfTax)
            myCmd.Parameters.AddWithValue("@IncomeTax", InsertRecord.IncomeTax)
            myCmd.Parameters.AddWithValue("@ESI", InsertRecord.ESI)
            myCmd.Parameters.AddWithValue("@LIC", InsertRecord.LIC)
            myCmd.Parameters.AddWithValue("@ProvidentFund", InsertRecord.ProvidentFund)
            myCmd.Parameters.AddWithValue("@OtherDeduction", InsertRecord.OtherDeduction)
            myCmd.Parameters.AddWithValue("@LOP", InsertRecord.LOP)
            myCmd.Parameters.AddWithValue("@IncrementAmount", InsertRecord.IncrementAmount)
            myCmd.Parameters.AddWithValue("@EmpId", InsertRecord.EmpId)
            myCmd.Parameters.AddWithValue("@tMonth", InsertRecord.tMonth)
            myCmd.Parameters.AddWithValue("@tYear", InsertRecord.tYear)
            Return myCmd.ExecuteNonQuery()
        End If
    End Function

    ''' <summary>
    ''' Deletes the month's salary rows for employees whose Type equals EmpType and returns the
    ''' number of rows removed. There is no all-types branch here, so "A" is compared with Type like
    ''' any other value.
    ''' </summary>
    Public Shared Function Delete(ByVal PaidMonth As Integer, ByVal PaidYear As Integer, ByVal EmpType As String) As Integer
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            myCon.Open()
            Dim myCmd As New OleDbCommand("Delete from Employee_Salary Where tMonth=@tMonth and tYear=@tYear and EmpId in (Select EmpId from Employees Where Type=@Type)", myCon)
            myCmd.Parameters.AddWithValue("@tMonth", PaidMonth)
            myCmd.Parameters.AddWithValue("@tYear", PaidYear)
            myCmd.Parameters.AddWithValue("@Type", EmpType)
            Return myCmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Fill opens the connection itself when it is closed and closes it again afterwards, so this
    ''' method needs no explicit Open.
    ''' </summary>
    Public Shared Function GetSalaryByMonth(ByVal PaidMonth As Integer, ByVal PaidYear As Integer, ByVal EmpType As String) As DataTable
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim myAdp As OleDbDataAdapter
            Dim MyTable As New DataTable
            If EmpType = "A" Then
                ' Net_Salary is built from the Earnings and Deductions aliases in the same select
                ' list. For example, Earnings 20000 and IncrementAmount 1000, less Deductions 3000
                ' and LOP 2500, give a Net_Salary of 15500.
                myAdp = New OleDbDataAdapter("Select s.EmpId, e.SurName & ' ' & e.FirstName as EmpName, e.Designation, e.Qualification, e.DOJ, (s.Basic+s.HRA+s.TA+s.SplPay+s.Allowence) as Earnings, (s.ProfTax+s.IncomeTax+s.ESI+s.LIC+s.ProvidentFund+s.OtherDeduction) as Deductions, s.LOP, s.IncrementAmount, (Earnings+IncrementAmount)-(Deductions+LOP) as Net_Salary from Employee_Salary s INNER JOIN Employees e ON s.EmpId = e.EmpId Where s.tMonth=@tMonth and s.tYear=@tYear", myCon)
                myAdp.SelectCommand.Parameters.AddWithValue("@tMonth", PaidMonth)
                myAdp.SelectCommand.Parameters.AddWithValue("@tYear", PaidYear)
            Else
                myAdp = New OleDbDataAdapter("Select s.EmpId, e.SurName & ' ' & e.FirstName as EmpName, e.Designation, e.Qualification, e.DOJ, (s.Basic+s.HRA+s.TA+s.SplPay+s.Allowence) as Earnings, (s.ProfTax+s.IncomeTax+s.ESI+s.LIC+s.ProvidentFund+s.OtherDeduction) as Deductions, s.LOP, s.IncrementAmount, (Earnings+IncrementAmount)-(Deductions+LOP) as Net_Salary from Employee_Salary s INNER JOIN Employees e ON s.EmpId = e.EmpId Where s.tMonth=@tMonth and s.tYear=@tYear and e.EmpId in (Select EmpId from Employees Where Type=@Type)", myCon)
                myAdp.SelectCommand.Parameters.AddWithValue("@tMonth", PaidMonth)
                myAdp.SelectCommand.Parameters.AddWithValue("@tYear", PaidYear)
                myAdp.SelectCommand.Parameters.AddWithValue("@Type", If(EmpType, String.Empty))
            End If
            myAdp.Fill(MyTable)
            ' The totals row is added only when salary rows exist. Compute with an empty filter
            ' sums every row present, so it has to run before the new row is added. EmpId,
            ' Designation and the other unset columns stay DBNull in that row, and callers looping
            ' over the table meet it as the last row.
            If MyTable.Rows.Count > 0 Then
                Dim row As DataRow
                row = MyTable.NewRow()
                row("EmpName") = "Totals"
                row("Earnings") = MyTable.Compute("Sum(Earnings)", "")
                row("Deductions") = MyTable.Compute("Sum(Deductions)", "")
                row("LOP") = MyTable.Compute("Sum(LOP)", "")
                row("IncrementAmount") = MyTable.Compute("Sum(IncrementAmount)", "")
                row("Net_Salary") = MyTable.Compute("Sum(Net_Salary)", "")
                MyTable.Rows.Add(row)
            End If
            Return MyTable
        End Using
    End Function
End Class

''' <summary>
''' Holds one Employee_Salary row. Insert fills it and Insert_SalaryByEmployee writes it, and
''' neither of those methods sets or writes ID.
''' </summary>
Public Class Employee_SalaryClass_Properties
    Private _ID As Integer
    Private _EmpId As String
    Private _tDate As Date
    Private _tMonth As Integer
    Private _tYear As Integer
    Private _Basic As Double
    Private _HRA As Double
    Private _TA As Double
    Private _SplPay As Double
    Private _Allowence As Double
    Private _ProfTax As Double
    Private _IncomeTax As Double
    Private _ESI As Double
    Private _LIC As Double
    Private _ProvidentFund As Double
    Private _OtherDeduction As Double
    ''' <summary>
    ''' Loss-of-pay money amount, equal to per-day pay times LOP days, not a day count.
    ''' </summary>
    Private _LOP As Double
    Private _IncrementAmount As Double
    Property IncrementAmount() As Double
        Get
            Return _IncrementAmount
        End Get
        Set(value As Double)
            _IncrementAmount = value
        End Set
    End Property

    Property LOP() As Double
        Get
            Return _LOP
        End Get
        Set(value As Double)
            _LOP = value
        End Set
    End Property

    Property OtherDeduction() As Double
        Get
            Return _OtherDeduction
        End Get
        Set(value As Double)
            _OtherDeduction = value
        End Set
    End Property

    Property ProvidentFund() As Double
        Get
            Return _ProvidentFund
        End Get
        Set(value As Double)
            _ProvidentFund = value
        End Set
    End Property

    Property LIC() As Double
        Get
            Return _LIC
        End Get
        Set(value As Double)
            _LIC = value
        End Set
    End Property

    Property ESI() As Double
        Get
            Return _ESI
        End Get
        Set(value As Double)
            _ESI = value
        End Set
    End Property

    Property IncomeTax() As Double
        Get
            Return _IncomeTax
        End Get
        Set(value As Double)
            _IncomeTax = value
        End Set
    End Property

    Property ProfTax() As Double
        Get
            Return _ProfTax
        End Get
        Set(value As Double)
            _ProfTax = value
        End Set
    End Property

    Property Allowence() As Double
        Get
            Return _Allowence
        End Get
        Set(value As Double)
            _Allowence = value
        End Set
    End Property

    Property SplPay() As Double
        Get
            Return _SplPay
        End Get
        Set(value As Double)
            _SplPay = value
        End Set
    End Property

    Property TA() As Double
        Get
            Return _TA
        End Get
        Set(value As Double)
            _TA = value
        End Set
    End Property

    Property HRA() As Double
        Get
            Return _HRA
        End Get
        Set(value As Double)
            _HRA = value
        End Set
    End Property

    Property Basic() As Double
        Get
            Return _Basic
        End Get
        Set(value As Double)
            _Basic = value
        End Set
    End Property

    Property tYear() As Integer
        Get
            Return _tYear
        End Get
        Set(value As Integer)
            _tYear = value
        End Set
    End Property

    Property tMonth() As Integer
        Get
            Return _tMonth
        End Get
        Set(value As Integer)
            _tMonth = value
        End Set
    End Property

    Property tDate() As Date
        Get
            Return _tDate
        End Get
        Set(value As Date)
            _tDate = value
        End Set
    End Property

    Property EmpId() As String
        Get
            Return _EmpId
        End Get
        Set(value As String)
            _EmpId = value
        End Set
    End Property

    Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property
End Class
