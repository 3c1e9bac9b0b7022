' Stores, loads and deletes employee records in an OLE DB database, and builds report tables from
' them. Insert and Modify first look up the EmpId, then write the Employees row and push the
' caller's experience and salary-increment DataTables through command-builder adapters, all in one
' transaction. The caller gets those tables from GetDummyExperiences/GetDummyIncrements (empty,
' for a new employee) or from GetEmployeeByEmpId (filled, for an existing one). Delete removes the
' child rows before the employee row. GetEmployeesProfile and GetEmployeesSalary rename, drop and
' reorder report columns according to a caller-supplied ReportColumns table.
Imports System.Data.OleDb
Public Class EmployeeClass

  ''' <summary>
  ''' Returns 1 when the employee row is written and -1 when the EmpId is already taken; in that
  ''' case a message box is shown and nothing is written. Experiences and SalaryIncrements are saved
  ''' according to each row's RowState, so new rows must be added to the tables rather than loaded
  ''' with AcceptChanges.
  ''' </summary>
  Public Shared Function Insert(ByVal InsertRecord As EmployeeClass_Properties, ByVal Experiences As DataTable, ByVal SalaryIncrements As DataTable) As Integer
    Using con As OleDbConnection = ConnectionClass.GetConnection()
      Dim cmd As OleDbCommand
      ' This lookup runs before any transaction is opened, so it needs no transaction on the
      ' command.
      cmd = New OleDbCommand("Select EmpId from Employees Where EmpId=@EmpId", con)
      cmd.Parameters.AddWithValue("@EmpId", InsertRecord.EmpId)
      con.Open()
      Dim obj As Object
      obj = cmd.ExecuteScalar
      ' ExecuteScalar gives Nothing when no row matches, which is the only case that proceeds to
      ' the insert.
      If obj Is Nothing Then
        ' From here on, every command on con must carry trans. If an exception escapes before
        ' Commit, none of the three writes is committed.
        Dim trans As OleDbTransaction = con.BeginTransaction
        ' OLE DB matches parameters by position, not by name. The AddWithValue calls below must
        ' therefore follow the exact order of the placeholders in this VALUES list, and an added
        ' column needs its parameter at the matching position.
        cmd = New OleDbCommand("Insert into Employees(EmpId, SurName, FirstName, Gender, DOJ, DOB, Age, MaritalStatus, Qualification, FatherName, ReferredBy, Designation, BondPeriod, TrainingPeriod, Remarks, Pre_DrNo, Pre_Street, Pre_City, Pre_State, Pre_PinCode, Pre_Email, Pre_PhoneNo, Pre_MobileNo, Per_DrNo, Per_Street, Per_City, Per_State, Photo, AppointmentSalary, PayPerMonth, AccountNo, Type, Basic, Hra, TA, SplPay, Allowence, ProfTax, IncomeTax, ESI, LIC, ProvFund, OtherDeduction, CL, SL, EL, Status) values(@EmpId, @SurName, @FirstName, @Gender, @DOJ, @DOB, @Age, @MaritalStatus, @Qualification, @FatherName, @ReferredBy, @Designation, @BondPeriod, @TrainingPeriod, @Remarks, @Pre_DrNo, @Pre_Street, @Pre_City, @Pre_State, @Pre_PinCode, @Pre_Email, @Pre_PhoneNo, @Pre_MobileNo, @Per_DrNo, @Per_Street, @Per_City, @Per_State, @Photo, @AppointmentSalary, @PayPerMonth, @AccountNo, @Type, @Basic, @Hra, @TA, @SplPay, @Allowence, @ProfTax, @IncomeTax, @ESI, @LIC, @ProvFund, @OtherDeduction, @CL, @SL, @EL, @Status)", con, trans)
        cmd.Parameters.AddWithValue("@EmpId", InsertRecord.EmpId)
        cmd.Parameters.AddWithValue("@SurName", InsertRecord.SurName)
        cmd.Parameters.AddWithValue("@FirstName", InsertRecord.FirstName)
        cmd.Parameters.AddWithValue("@Gender", InsertRecord.Gender)
        cmd.Parameters.AddWithValue("@DOJ", InsertRecord.DOJ)
        cmd.Parameters.AddWithValue("@DOB", InsertRecord.DOB)
        cmd.Parameters.AddWithValue("@Age", InsertRecord.Age)
        cmd.Parameters.AddWithValue("@MaritalStatus", InsertRecord.MaritalStatus)
        cmd.Parameters.AddWithValue("@Qualification", InsertRecord.Qualification)
        cmd.Parameters.AddWithValue("@FatherName", InsertRecord.FatherName)
        cmd.Parameters.AddWithValue("@ReferredBy", InsertRecord.ReferredBy)
        cmd.Parameters.AddWithValue("@Designation", InsertRecord.Designation)
        cmd.Parameters.AddWithValue("@BondPeriod", InsertRecord.BondPeriod)
        cmd.Parameters.AddWithValue("@TrainingPeriod", InsertRecord.TrainingPeriod)
        cmd.Parameters.AddWithValue("@Remarks", InsertRecord.Remarks)
        cmd.Parameters.AddWithValue("@Pre_DrNo", InsertRecord.Pre_DrNo)
        cmd.Parameters.AddWithValue("@Pre_Street", InsertRecord.Pre_Street)
        cmd.Parameters.AddWithValue("@Pre_City", InsertRecord.Pre_City)
        cmd.Parameters.AddWithValue("@Pre_State", InsertRecord.Pre_State)
        cmd.Parameters.AddWithValue("@Pre_PinCode", InsertRecord.Pre_PinCode)
        cmd.Parameters.AddWithValue("@Pre_Email", InsertRecord.Pre_Email)
        cmd.Parameters.AddWithValue("@Pre_PhoneNo", InsertRecord.Pre_PhoneNo)
        cmd.Parameters.AddWithValue("@Pre_MobileNo", InsertRecord.Pre_MobileNo)
        cmd.Parameters.AddWithValue("@Per_DrNo", InsertRecord.Per_DrNo)
        cmd.Parameters.AddWithValue("@Per_Street", InsertRecord.Per_Street)
        cmd.Parameters.AddWithValue("@Per_City", InsertRecord.Per_City)
        cmd.Parameters.AddWithValue("@Per_State", InsertRecord.Per_State)
        cmd.Parameters.AddWithValue("@Photo", InsertRecord.Photo)
        cmd.Parameters.AddWithValue("@AppointmentSalary", InsertRecord.AppointmentSalary)
        cmd.Parameters.AddWithValue("@PayPerMonth", InsertRecord.PayPerMonth)
        cmd.Parameters.AddWithValue("@AccountNo", InsertRecord.AccountNo)
        cmd.Parameters.AddWithValue("@Type", InsertRecord.Type)
        cmd.Parameters.AddWithValue("@Basic", InsertRecord.Basic)
        cmd.Parameters.AddWithValue("@Hra", InsertRecord.Hra)
        cmd.Parameters.AddWithValue("@TA", InsertRecord.TA)
        cmd.Parameters.AddWithValue("@SplPay", InsertRecord.SplPay)
        cmd.Parameters.AddWithValue("@Allowence", InsertRecord.Allowence)
        cmd.Parameters.AddWithValue("@ProfTax", InsertRecord.ProfTax)
        cmd.Parameters.AddWithValue("@IncomeTax", InsertRecord.IncomeTax)
        cmd.Parameters.AddWithValue("@ESI", InsertRecord.ESI)
        cmd.Parameters.AddWithValue("@LIC", InsertRecord.LIC)
        cmd.Parameters.AddWithValue("@ProvFund", InsertRecord.ProvFund)
        cmd.Parameters.AddWithValue("@OtherDeduction", InsertRecord.OtherDeduction)
        cmd.Parameters.AddWithValue("@CL", InsertRecord.CL)
        cmd.Parameters.AddWithValue("@SL", InsertRecord.SL)
        cmd.Parameters.AddWithValue("@EL", InsertRecord.EL)
        cmd.Parameters.AddWithValue("@Status", InsertRecord.Status)
        Dim ret As Long
        ' For a single-row insert, ret is the affected-row count, 1.
        ret = cmd.ExecuteNonQuery
        ' The adapter is created only when the table has rows. An empty template from
        ' GetDummyExperiences skips the child write entirely.
        If Experiences.Rows.Count > 0 Then
          Dim a_dr As OleDbDataAdapter
          a_dr = New OleDbDataAdapter("Select * from Employees_Experience", con)
          Dim builder As OleDbCommandBuilder
          builder = New OleDbCommandBuilder(a_dr)
          ' The builder derives its insert, update and delete commands from the schema of this
          ' SELECT. The SELECT runs on con while trans is pending, so it has to be enlisted in
          ' trans.
          a_dr.SelectCommand.Transaction = trans
          a_dr.Update(Experiences)
        End If
        If SalaryIncrements.Rows.Count > 0 Then
          Dim a_dr As OleDbDataAdapter
          a_dr = New OleDbDataAdapter("Select * from Salary_Increment", con)
          Dim builder As OleDbCommandBuilder
          builder = New OleDbCommandBuilder(a_dr)
          a_dr.SelectCommand.Transaction = trans
          a_dr.Update(SalaryIncrements)
        End If
        ' Commit is reached only after the employee insert and both child updates have succeeded.
        trans.Commit()
        Return Convert.ToInt32(ret)
      Else
        ' The return value -1 lets callers tell a duplicate id apart from a normal count.
        MessageBox.Show("Employee Id already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return -1
      End If
    End Using
  End Function

  ''' <summary>
  ''' Returns the number of Employees rows updated, or -1 after a message box when no row has this
  ''' EmpId. Status is not in the SET list, so a stored Status is left as it was.
  ''' </summary>
  Public Shared Function Modify(ByVal ModifyRecord As EmployeeClass_Properties, ByVal Experiences As DataTable, ByVal SalaryIncrements As DataTable) As Integer
    Using con As OleDbConnection = ConnectionClass.GetConnection()
      Dim cmd As OleDbCommand
      cmd = New OleDbCommand("Select EmpId from Employees Where EmpId=@EmpId", con)
      cmd.Parameters.AddWithValue("@EmpId", ModifyRecord.EmpId)
      con.Open()
      Dim obj As Object
      obj = cmd.ExecuteScalar
      If obj IsNot Nothing Then
        Dim trans As OleDbTransaction = con.BeginTransaction
        ' The WHERE placeholder comes last in the statement, so @EmpId must be the last parameter
        ' added. With positional OLE DB parameters, moving it would shift every value by one
        ' column.
        cmd = New OleDbCommand("Update Employees set SurName=@SurName, FirstName=@FirstName, Gender=@Gender, DOJ=@DOJ, DOB=@DOB, Age=@Age, MaritalStatus=@MaritalStatus, Qualification=@Qualification, FatherName=@FatherName, ReferredBy=@ReferredBy, Designation=@Designation, BondPeriod=@BondPeriod, TrainingPeriod=@TrainingPeriod, Remarks=@Remarks, Pre_DrNo=@Pre_DrNo, Pre_Street=@Pre_Street, Pre_City=@Pre_City, Pre_State=@Pre_State, Pre_PinCode=@Pre_PinCode, Pre_Email=@Pre_Email, Pre_PhoneNo=@Pre_PhoneNo, Pre_MobileNo=@Pre_MobileNo, Per_DrNo=@Per_DrNo, Per_Street=@Per_Street, Per_City=@Per_City, Per_State=@Per_State, Photo=@Photo, AppointmentSalary=@AppointmentSalary, PayPerMonth=@PayPerMonth, AccountNo=@AccountNo, Type=@Type, Basic=@Basic, Hra=@Hra, TA=@TA, SplPay=@SplPay, Allowence=@Allowence, ProfTax=@ProfTax, IncomeTax=@IncomeTax, ESI=@ESI, LIC=@LIC, ProvFund=@ProvFund, OtherDeduction=@OtherDeduction, CL=@CL, SL=@SL, EL=@EL Where EmpId=@EmpId", con, trans)
        cmd.Parameters.AddWithValue("@SurName", ModifyRecord.SurName)
        cmd.Parameters.AddWithValue("@FirstName", ModifyRecord.FirstName)
        cmd.Parameters.AddWithValue("@Gender", ModifyRecord.Gender)
        cmd.Parameters.AddWithValue("@DOJ", ModifyRecord.DOJ)
        cmd.Parameters.AddWithValue("@DOB", ModifyRecord.DOB)
        cmd.Parameters.AddWithValue("@Age", ModifyRecord.Age)
        cmd.Parameters.AddWithValue("@MaritalStatus", ModifyRecord.MaritalStatus)
        cmd.Parameters.AddWithValue("@Qualification", ModifyRecord.Qualification)
        cmd.Parameters.AddWithValue("@FatherName", ModifyRecord.FatherName)
        cmd.Parameters.AddWithValue("@ReferredBy", ModifyRecord.ReferredBy)
        cmd.Parameters.AddWithValue("@Designation", ModifyRecord.Designation)
        cmd.Parameters.AddWithValue("@BondPeriod", ModifyRecord.BondPeriod)
        cmd.Parameters.AddWithValue("@TrainingPeriod", ModifyRecord.TrainingPeriod)
        cmd.Parameters.AddWithValue("@Remarks", ModifyRecord.Remarks)
        cmd.Parameters.AddWithValue("@Pre_DrNo", ModifyRecord.Pre_DrNo)
        cmd.Parameters.AddWithValue("@Pre_Street", ModifyRecord.Pre_Street)
        cmd.Parameters.AddWithValue("@Pre_City", ModifyRecord.Pre_City)
        cmd.Parameters.AddWithValue("@Pre_State", ModifyRecord.Pre_State)
        cmd.Parameters.AddWithValue("@Pre_PinCode", ModifyRecord.Pre_PinCode)
        cmd.Parameters.AddWithValue("@Pre_Email", ModifyRecord.Pre_Email)
        cmd.Parameters.AddWithValue("@Pre_PhoneNo", ModifyRecord.Pre_PhoneNo)
        cmd.Parameters.AddWithValue("@Pre_MobileNo", ModifyRecord.Pre_MobileNo)
        cmd.Parameters.AddWithValue("@Per_DrNo", ModifyRecord.Per_DrNo)
        cmd.Parameters.AddWithValue("@Per_Street", ModifyRecord.Per_Street)
        cmd.Parameters.AddWithValue("@Per_City", ModifyRecord.Per_City)
        cmd.Parameters.AddWithValue("@Per_State", ModifyRecord.Per_State)
        cmd.Parameters.AddWithValue("@Photo", ModifyRecord.Photo)
        cmd.Parameters.AddWithValue("@AppointmentSalary", ModifyRecord.AppointmentSalary)
        cmd.Parameters.AddWithValue("@PayPerMonth", ModifyRecord.PayPerMonth)
        cmd.Parameters.AddWithValue("@AccountNo", ModifyRecord.AccountNo)
        cmd.Parameters.AddWithValue("@Type", ModifyRecord.Type)
        cmd.Parameters.AddWithValue("@Basic", ModifyRecord.Basic)
        cmd.Parameters.AddWithValue("@Hra", ModifyRecord.Hra)
        cmd.Parameters.AddWithValue("@TA", ModifyRecord.TA)
        cmd.Parameters.AddWithValue("@SplPay", ModifyRecord.SplPay)
        cmd.Parameters.AddWithValue("@Allowence", ModifyRecord.Allowence)
        cmd.Parameters.AddWithValue("@ProfTax", ModifyRecord.ProfTax)
        cmd.Parameters.AddWithValue("@IncomeTax", ModifyRecord.IncomeTax)
        cmd.Parameters.AddWithValue("@ESI", ModifyRecord.ESI)
        cmd.Parameters.AddWithValue("@LIC", ModifyRecord.LIC)
        cmd.Parameters.AddWithValue("@ProvFund", ModifyRecord.ProvFund)
        cmd.Parameters.AddWithValue("@OtherDeduction", ModifyRecord.OtherDeduction)
        cmd.Parameters.AddWithValue("@CL", ModifyRecord.CL)
        cmd.Parameters.AddWithValue("@SL", ModifyRecord.SL)
        cmd.Parameters.AddWithValue("@EL", ModifyRecord.EL)
        cmd.Parameters.AddWithValue("@EmpId", ModifyRecord.EmpId)
        Dim ret As Long
        ret = cmd.ExecuteNonQuery
        ' Unlike Insert, both child tables are pushed unconditionally. A table with no changed
        ' rows makes Update issue no commands.
        Dim a_dr As OleDbDataAdapter
        a_dr = New OleDbDataAdapter("Select * from Employees_Experience", con)
        Dim builder As OleDbCommandBuilder
        builder = New OleDbCommandBuilder(a_dr)
        a_dr.SelectCommand.Transaction = trans
        a_dr.Update(Experiences)
        ' Reusing a_dr and builder for the second table works because each gets a new adapter and
        ' builder bound to that table's SELECT.
        a_dr = New OleDbDataAdapter("Select * from Salary_Increment", con)
        builder = New OleDbCommandBuilder(a_dr)
        a_dr.SelectCommand.Transaction = trans
        a_dr.Update(SalaryIncrements)
        ' The employee update and the child changes are committed together, so a failure in either
        ' child table leaves the Employees row unchanged too.
        trans.Commit()
        Return Convert.ToInt32(ret)
      Else
        ' This branch is reached when the lookup returned Nothing, meaning no Employees row has
        ' this EmpId.
        MessageBox.Show("Employee Id already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return -1
      End If
    End Using
  End Function

  ''' <summary>
  ''' Returns the number of Employees rows deleted: 1 for an existing id, 0 for an unknown one. The
  ''' counts from the two child-table deletes are overwritten.
  ''' </summary>
  Public Shared Function Delete(ByVal EmpId As String) As Integer
    Using con As OleDbConnection = ConnectionClass.GetConnection()
      ' Any failure is caught below with nothing committed, and is then passed on to the caller.
      Try
        con.Open()
        Dim trans As OleDbTransaction
        trans = con.BeginTransaction()
        Dim ret As Long
        Dim cmd As OleDbCommand
        ' Salary increments and experiences are deleted before the parent row. If the database
        ' enforces a relation on EmpId, the Employees delete then finds no dependent rows.
        cmd = New OleDbCommand("Delete from Salary_Increment Where EmpId=@EmpId", con, trans)
        cmd.Parameters.AddWithValue("@EmpId", EmpId)
        ret = cmd.ExecuteNonQuery
        cmd = New OleDbCommand("Delete from Employees_Experience Where EmpId=@EmpId", con, trans)
        cmd.Parameters.AddWithValue("@EmpId", EmpId)
        ret = cmd.ExecuteNonQuery
        cmd = New OleDbCommand("Delete from Employees Where EmpId=@EmpId", con, trans)
        cmd.Parameters.AddWithValue("@EmpId", EmpId)
        ret = cmd.ExecuteNonQuery
        trans.Commit()
        ' ret holds only the count from the last statement, the Employees delete.
        Return Convert.ToInt32(ret)
      Catch ex As Exception
        Throw
      End Try
    End Using
  End Function

  ''' <summary>
  ''' Returns Nothing when no Employees row has EmpId. Otherwise it returns the mapped record, and
  ''' replaces Experiences and Salary_Increments with new tables holding that employee's child rows.
  ''' Status is not read into the record.
  ''' </summary>
  Public Shared Function GetEmployeeByEmpId(ByVal EmpId As String, ByRef Experiences As DataTable, ByRef Salary_Increments As DataTable) As EmployeeClass_Properties
    Using con As OleDbConnection = ConnectionClass.GetConnection()
      Dim cmd As OleDbCommand
      cmd = New OleDbCommand("Select * from Employees Where EmpId=@EmpId", con)
      cmd.Parameters.AddWithValue("@EmpId", EmpId)
      con.Open()
      Using dr As OleDbDataReader = cmd.ExecuteReader
        ' EmpId is matched exactly, so at most the first matching row is read here.
        If dr.HasRows Then
          dr.Read()
          Dim EmpRow As EmployeeClass_Properties
          EmpRow = New EmployeeClass_Properties
          ' ToString turns a DBNull text column into an empty string, so the text fields never
          ' fail on missing data.
          EmpRow.EmpId = dr.Item("EmpId").ToString
          EmpRow.SurName = dr.Item("SurName").ToString
          EmpRow.FirstName = dr.Item("FirstName").ToString
          EmpRow.Gender = dr.Item("Gender").ToString
          EmpRow.DOJ = Convert.ToDateTime(dr.Item("DOJ"))
          EmpRow.DOB = Convert.ToDateTime(dr.Item("DOB"))
          EmpRow.Age = Convert.ToDouble(dr.Item("Age"))
          EmpRow.MaritalStatus = dr.Item("MaritalStatus").ToString
          EmpRow.Qualification = dr.Item("Qualification").ToString
          EmpRow.FatherName = dr.Item("FatherName").ToString
          EmpRow.ReferredBy = dr.Item("ReferredBy").ToString
          EmpRow.Designation = dr.Item("Designation").ToString
          EmpRow.BondPeriod = dr.Item("BondPeriod").ToString
          EmpRow.TrainingPeriod = dr.Item("TrainingPeriod").ToString
          EmpRow.Remarks = dr.Item("Remarks").ToString
          EmpRow.Pre_DrNo = dr.Item("Pre_DrNo").ToString
          EmpRow.Pre_Street = dr.Item("Pre_Street").ToString
          EmpRow.Pre_City = dr.Item("Pre_City").ToString
          EmpRow.Pre_State = dr.Item("Pre_State").ToString
          EmpRow.Pre_PinCode = dr.Item("Pre_PinCode").ToString
          EmpRow.Pre_Email = dr.Item("Pre_Email").ToString
          EmpRow.Pre_PhoneNo = dr.Item("Pre_PhoneNo").ToString
          EmpRow.Pre_MobileNo = dr.Item("Pre_MobileNo").ToString
          EmpRow.Per_DrNo = dr.Item("Per_DrNo").ToString
          EmpRow.Per_Street = dr.Item("Per_Street").ToString
          EmpRow.Per_City = dr.Item("Per_City").ToString
          EmpRow.Per_State = dr.Item("Per_State").ToString
          ' A null Photo leaves the property at its default instead of assigning DBNull.
          If IsDBNull(dr.Item("Photo")) = False Then
            EmpRow.Photo = dr.Item("Photo")
          End If
          EmpRow.AppointmentSalary = Convert.ToDouble(dr.Item("AppointmentSalary"))
          EmpRow.PayPerMonth = Convert.ToDouble(dr.Item("PayPerMonth"))
          EmpRow.AccountNo = dr.Item("AccountNo").ToString
          EmpRow.Type = dr.Item("Type").ToString
          EmpRow.Basic = Convert.ToDouble(dr.Item("Basic"))
          EmpRow.Hra = Convert.ToDouble(dr.Item("Hra"))
          EmpRow.TA = Convert.ToDouble(dr.Item("TA"))
          EmpRow.SplPay = Convert.ToDouble(dr.Item("SplPay"))
          EmpRow.Allowence = Convert.ToDouble(dr.Item("Allowence"))
          EmpRow.ProfTax = Convert.ToDouble(dr.Item("ProfTax"))
          EmpRow.IncomeTax = Convert.ToDouble(dr.Item("IncomeTax"))
          EmpRow.ESI = Convert.ToDouble(dr.Item("ESI"))
          EmpRow.LIC = Convert.ToDouble(dr.Item("LIC"))
          EmpRow.ProvFund = Convert.ToDouble(dr.Item("ProvFund"))
          EmpRow.OtherDeduction = Convert.ToDouble(dr.Item("OtherDeduction"))
          EmpRow.CL = Convert.ToInt32(dr.Item("CL"))
          EmpRow.SL = Convert.ToInt32(dr.Item("SL"))
          EmpRow.EL = Convert.ToInt32(dr.Item("EL"))

          ' New tables are assigned through the ByRef parameters, so whatever the caller passed in
          ' is replaced, not filled.
          Experiences = New DataTable
          Dim a_dr As OleDbDataAdapter
          ' The reader still holds con, so the adapters fill through connections of their own.
          a_dr = New OleDbDataAdapter("Select * from Employees_Experience Where EmpId=@EmpId", ConnectionClass.GetConnection())
          a_dr.SelectCommand.Parameters.AddWithValue("@EmpId", EmpId)
          ' Fill opens the closed connection it was given and closes it again after reading.
          a_dr.Fill(Experiences)

          Salary_Increments = New DataTable
          a_dr = New OleDbDataAdapter("Select * from Salary_Increment Where EmpId=@EmpId", ConnectionClass.GetConnection())
          a_dr.SelectCommand.Parameters.AddWithValue("@EmpId", EmpId)
          a_dr.Fill(Salary_Increments)

          Return EmpRow
        Else
          ' On this path the ByRef tables are not touched, so the caller keeps whatever it passed.
          Return Nothing
        End If
      End Using
    End Using
  End Function

  ''' <summary>
  ''' Returns every column of each Employees row whose Type equals EmpType, whatever its Status.
  ''' </summary>
  Public Shared Function GetEmployeesByType(ByVal EmpType As String) As DataTable
    Using con As OleDbConnection = ConnectionClass.GetConnection()
      Dim adp As OleDbDataAdapter
      adp = New OleDbDataAdapter("Select * from Employees Where Type=@Type", con)
      adp.SelectCommand.Parameters.AddWithValue("@Type", EmpType)
      Dim dt As DataTable
      dt = New DataTable
      adp.Fill(dt)
      Return dt
    End Using
  End Function

  ''' <summary>
  ''' Returns EmpId, a combined EmpName and Designation, for filling pick lists.
  ''' </summary>
  Public Shared Function GetPickEmployeesByType(ByVal EmpType As String) As DataTable
    Using con As OleDbConnection = ConnectionClass.GetConnection()
      Dim adp As OleDbDataAdapter
      ' "A" selects all employees. Here "A" is matched against EmpType, while the report methods
      ' use "All" for the same purpose. EmpName joins surname and first name with the & operator,
      ' so "X" and "Y" give "X Y".
      If EmpType = "A" Then
        adp = New OleDbDataAdapter("Select EmpId, SurName & ' ' & FirstName as EmpName, Designation from Employees", con)
      Else
        adp = New OleDbDataAdapter("Select EmpId, SurName & ' ' & FirstName as EmpName, Designation from Employees Where Type=@Type", con)
        adp.SelectCommand.Parameters.AddWithValue("@Type", EmpType)
      End If
      Dim dt As DataTable
      dt = New DataTable
      adp.Fill(dt)
      Return dt
    End Using
  End Function

  ''' <summary>
  ''' Fills a DataTable with the Employees_Experience columns by filtering on Id -1. The result is
  ''' empty as long as no row stores -1 as its Id, which gives Insert and Modify a table of the
  ''' right shape to add rows to.
  ''' </summary>
  Public Shared Function GetDummyExperiences() As DataTable
    Using con As OleDbConnection = ConnectionClass.GetConnection()
      Dim adp As OleDbDataAdapter
      adp = New OleDbDataAdapter("Select * from Employees_Experience Where Id=@Id", con)
      adp.SelectCommand.Parameters.AddWithValue("@Id", -1)
      Dim dt As DataTable
      dt = New DataTable
      adp.Fill(dt)
      Return dt
    End Using
  End Function

  ''' <summary>
  ''' Same pattern as GetDummyExperiences, producing an empty table with the Salary_Increment
  ''' columns.
  ''' </summary>
  Public Shared Function GetDummyIncrements() As DataTable
    Using con As OleDbConnection = ConnectionClass.GetConnection()
      Dim adp As OleDbDataAdapter
      adp = New OleDbDataAdapter("Select * from Salary_Increment Where Id=@Id", con)
      adp.SelectCommand.Parameters.AddWithValue("@Id", -1)
      Dim dt As DataTable
      dt = New DataTable
      adp.Fill(dt)
      Return dt
    End Using
  End Function

  ''' <summary>
  ''' Returns active (Status 'A') employees with address parts joined into Present_Address and
  ''' Permanent_Address. ReportColumns needs the columns ColumnName, Selected, ColumnHead and
  ''' OrderNo. Every query column whose ColumnName row is Selected is renamed to its ColumnHead;
  ''' every other column is dropped. The kept columns are then placed in OrderNo order.
  ''' </summary>
  Public Shared Function GetEmployeesProfile(ByVal EmpType As String, ByVal ReportColumns As DataTable) As DataTable
    Dim dt As DataTable = New DataTable
    Dim i As Integer
    Dim sql As String = ""
    ' "All" skips the Type filter. Any other value is compared with the Type column through @Type.
    If EmpType = "All" Then
      sql = "Select EmpId, SurName & ' ' & FirstName as EmpName, Gender, DOJ, DOB, Age, MaritalStatus, Qualification, FatherName, ReferredBy, Designation, BondPeriod, TrainingPeriod, Remarks, (Pre_DrNo & ', ' & Pre_Street & ', ' & Pre_City & ', ' & Pre_State & ', ' & Pre_PinCode & ', ' & Pre_Email & ', ' & Pre_PhoneNo & ', ' & Pre_MobileNo) as Present_Address, (Per_DrNo & ', ' & Per_Street & ', ' & Per_City & ', ' & Per_State) as Permanent_Address, AppointmentSalary, PayPerMonth, AccountNo, Type as EmpType from Employees Where Status='A'"
    Else
      sql = "Select EmpId, SurName & ' ' & FirstName as EmpName, Gender, DOJ, DOB, Age, MaritalStatus, Qualification, FatherName, ReferredBy, Designation, BondPeriod, TrainingPeriod, Remarks, (Pre_DrNo & ', ' & Pre_Street & ', ' & Pre_City & ', ' & Pre_State & ', ' & Pre_PinCode & ', ' & Pre_Email & ', ' & Pre_PhoneNo & ', ' & Pre_MobileNo) as Present_Address, (Per_DrNo & ', ' & Per_Street & ', ' & Per_City & ', ' & Per_State) as Permanent_Address, AppointmentSalary, PayPerMonth, AccountNo, Type as EmpType from Employees Where Status='A' and Type=@Type"
    End If
    Dim adp As OleDbDataAdapter
    adp = New OleDbDataAdapter(sql, ConnectionClass.GetConnection())
    If EmpType <> "All" Then
      adp.SelectCommand.Parameters.AddWithValue("@Type", EmpType)
    End If
    adp.Fill(dt)
    Dim cols As String = ""
    Dim rows() As DataRow
    ' Unselected columns are only collected here, because removing them while enumerating
    ' dt.Columns would change the collection being looped over. Renaming a column to a ColumnHead
    ' that matches another existing column name throws DuplicateNameException.
    For Each col As DataColumn In dt.Columns
      rows = ReportColumns.Select("ColumnName='" & col.ColumnName & "' and Selected=True")
      If rows.Length > 0 Then
        col.ColumnName = rows(0)("ColumnHead")
      Else
        cols += col.ColumnName & ","
      End If
    Next
    ' This drops the trailing comma. For example "Gender,Age," becomes "Gender,Age". With no
    ' unselected columns, cols stays "" and the split yields one empty entry, which the check
    ' below skips.
    If cols.Length > 0 Then
      cols = cols.Substring(0, cols.Length - 1)
    End If
    Dim colArr() As String
    Dim iCol As String
    colArr = cols.Split(",")
    For Each iCol In colArr
      If iCol <> "" Then
        dt.Columns.Remove(iCol)
      End If
    Next
    i = 0
    ' Example: if EmpName is renamed "Name" with OrderNo 1 and EmpId is renamed "Code" with
    ' OrderNo 2, Name moves to position 0 and Code to 1. Every selected ColumnHead must exist in
    ' dt after the rename. A selected row whose ColumnName is not in the query makes dt.Columns
    ' return Nothing and SetOrdinal fail.
    For Each row As DataRow In ReportColumns.Select("Selected=True", "OrderNo")
      dt.Columns(row("ColumnHead")).SetOrdinal(i)
      i += 1
    Next
    ' All rows are marked Unchanged, so the report table carries no pending edits.
    dt.AcceptChanges()
    Return dt
  End Function


  ''' <summary>
  ''' Same selection, renaming and ordering rules as GetEmployeesProfile, applied to the pay columns
  ''' of active employees. Two computed totals are added: Earnings and Deductions.
  ''' </summary>
  Public Shared Function GetEmployeesSalary(ByVal EmpType As String, ByVal ReportColumns As DataTable) As DataTable
    Dim dt As DataTable = New DataTable
    Dim i As Integer
    Dim sql As String = ""
    If EmpType = "All" Then
      ' Earnings adds the five pay parts, so Basic 10000, Hra 2000, TA 500, SplPay 300 and
      ' Allowence 200 give 13000. Deductions likewise sums the six deduction fields. In SQL, a
      ' Null in any part makes that total Null.
      sql = "Select EmpId, SurName & ' ' & FirstName as EmpName, Gender, DOJ, Qualification, AppointmentSalary, PayPerMonth, AccountNo, Type as EmpType, Basic, Hra, TA, SplPay, Allowence, (Basic + Hra + TA + SplPay + Allowence) as Earnings, ProfTax, IncomeTax, ESI, LIC, ProvFund, OtherDeduction, (ProfTax + IncomeTax + ESI + LIC + ProvFund + OtherDeduction) as Deductions from Employees Where Status='A'"
    Else
      sql = "Select EmpId, SurName & ' ' & FirstName as EmpName, Gender, DOJ, Qualification, AppointmentSalary, PayPerMonth, AccountNo, Type as EmpType, Basic, Hra, TA, SplPay, Allowence, (Basic + Hra + TA + SplPay + Allowence) as Earnings, ProfTax, IncomeTax, ESI, LIC, ProvFund, OtherDeduction, (ProfTax + IncomeTax + ESI + LIC + ProvFund + OtherDeduction) as Deductions from Employees Where Status='A' and Type=@Type"
    End If
    Dim adp As OleDbDataAdapter
    adp = New OleDbDataAdapter(sql, ConnectionClass.GetConnection())
    If EmpType <> "All" Then
      adp.SelectCommand.Parameters.AddWithValue("@Type", EmpType)
    End If
    adp.Fill(dt)
    Dim cols As String = ""
    Dim rows() As DataRow
    For Each col As DataColumn In dt.Columns
      rows = ReportColumns.Select("ColumnName='" & col.ColumnName & "' and Selected=True")
      If rows.Length > 0 Then
        col.ColumnName = rows(0)("ColumnHead")
      Else
        cols += col.ColumnName & ","
      End If
    Next
    If cols.Length > 0 Then
      cols = cols.Substring(0, cols.Length - 1)
    End If
    Dim colArr() As String
    Dim iCol As String
    colArr = cols.Split(",")
    For Each iCol In colArr
      If iCol <> "" Then
        dt.Columns.Remove(iCol)
      End If
    Next
    i = 0
    For Each row As DataRow In ReportColumns.Select("Selected=True", "OrderNo")
      dt.Columns(row("ColumnHead")).SetOrdinal(i)
      i += 1
    Next
    dt.AcceptChanges()
    Return dt
  End Function
End Class
