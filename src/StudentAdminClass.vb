Imports System.Data.OleDb


''' <summary>
''' Static data access for student records over OleDb. Adm_CurrentStudent holds one profile row per
''' student, with both a numeric admin_no and a string admission number admin_no1.
''' Adm_StudentClasses holds the year, class, section and roll number placements, joined to the
''' profile on admin_no1. ParentInfo is joined on admin_no. Most methods take a fresh connection
''' from ConnectionClass.GetConnection. Found_AdminNo and GetAdminRecordsCount use objects declared
''' outside this class.
''' </summary>
Public Class StudentAdminClass

    ''' <summary>
    ''' Adds a new student unless admin_no1 is already taken; a taken number shows a message box and
    ''' returns -1. Otherwise one transaction inserts the profile row and then the placement row.
    ''' The result is the row count of the second insert. Exceptions are not caught here, so they
    ''' reach the caller.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As StudentAdminClass_Properties) As Integer
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                Dim myCmd As OleDbCommand
                Dim myTrans As OleDbTransaction
                Dim RowsAffected As Long

                Dim AdYear1, AdYear2 As Integer
                Dim AcademicYear As String

                ' The lookup runs before the transaction is begun, so this command needs no
                ' transaction. ExecuteScalar returns Nothing only when no row matches, and only
                ' that case goes on to insert.
                myCmd = New OleDbCommand("Select admin_no from Adm_CurrentStudent Where admin_no1=@admin_no1", myConn)
                myCmd.Parameters.AddWithValue("@admin_no1", InsertRecord.admin_no1)
                myConn.Open()
                Dim TableExists As Object = myCmd.ExecuteScalar

                If TableExists Is Nothing Then
                    ' While this transaction is pending, OleDb refuses to run a command on the
                    ' connection unless the command carries the transaction. That is why both
                    ' inserts below are built with myTrans.
                    myTrans = myConn.BeginTransaction

                    ' OleDb binds parameters by position, not by name. The AddWithValue calls
                    ' below must therefore follow the column order of the VALUES list exactly.
                    ' Adding one out of order moves values into the wrong columns without any
                    ' error.
                    myCmd = New OleDbCommand("Insert into Adm_CurrentStudent(admin_no1, academicyear, admindate, Admission_For, first_name, middle_name, last_name, gender, dob, grp, yea, sec, medium, category, idmarks1, idmarks2, effect_date, caste, religion, nationality, optional_language, address, city, state, country, Phone, Mobile, Email, pre_school, status, Photo,joinedclass) values(@admin_no1, @academicyear, @admindate, @Admission_For, @first_name, @middle_name, @last_name, @gender, @dob, @grp, @yea, @sec, @medium, @category, @idmarks1, @idmarks2, @effect_date, @caste, @religion, @nationality, @optional_language, @address, @city, @state, @country, @Phone, @Mobile, @Email, @pre_school, @status, @Photo,@joinedclass)", myConn, myTrans)
                    myCmd.Parameters.AddWithValue("@admin_no1", InsertRecord.admin_no1)

                    'check whether student is a newly admitted or he is promoted to next year
                    If InsertRecord.Admission_For = InsertRecord.joinedclass Then
                        myCmd.Parameters.AddWithValue("@academicyear", InsertRecord.academicyear) ' if newly admitted then academic year is current academic year
                    Else 'if promoted
                        'Calculate Previous Academic Year
                        AdYear1 = InsertRecord.academicyear.Substring(0, 4)
                        ' Expects academicyear in the form "YYYY-YY". Characters 0 to 3 are the
                        ' start year and everything from index 5 is the end year, and both are
                        ' converted implicitly to Integer. For example, "2015-16" gives 2015 and
                        ' 16, then 2014 and 15 after the decrements, stored as "2014-15".
                        ' Non-numeric text here throws an InvalidCastException.
                        AdYear2 = InsertRecord.academicyear.Substring(5)
                        AdYear1 = AdYear1 - 1
                        AdYear2 = AdYear2 - 1
                        ' Integer conversion drops the leading zero, so it is put back. For
                        ' example, "2009-10" becomes 2008 and 9. Since "9" has length 1, the
                        ' result is "2008-09" rather than "2008-9".
                        If AdYear2.ToString.Length = 1 Then
                            AcademicYear = AdYear1 & "-0" & AdYear2
                        Else
                            AcademicYear = AdYear1 & "-" & AdYear2
                        End If
                        ' Only the Adm_CurrentStudent row gets this shifted year. The
                        ' Adm_StudentClasses insert further down still uses
                        ' InsertRecord.academicyear as given.
                        myCmd.Parameters.AddWithValue("@academicyear", AcademicYear)
                    End If

                    ' .Date drops the time of day, so only the calendar day is stored. dob and
                    ' effect_date below are handled the same way.
                    myCmd.Parameters.AddWithValue("@admindate", InsertRecord.admindate.Date)
                    myCmd.Parameters.AddWithValue("@Admission_For", InsertRecord.Admission_For)
                    myCmd.Parameters.AddWithValue("@first_name", InsertRecord.first_name)
                    myCmd.Parameters.AddWithValue("@middle_name", InsertRecord.middle_name)
                    myCmd.Parameters.AddWithValue("@last_name", InsertRecord.last_name)
                    myCmd.Parameters.AddWithValue("@gender", InsertRecord.gender)
                    myCmd.Parameters.AddWithValue("@dob", InsertRecord.dob.Date)
                    myCmd.Parameters.AddWithValue("@grp", InsertRecord.grp)
                    myCmd.Parameters.AddWithValue("@yea", InsertRecord.yea)
                    myCmd.Parameters.AddWithValue("@sec", InsertRecord.sec)
                    myCmd.Parameters.AddWithValue("@medium", InsertRecord.medium)
                    myCmd.Parameters.AddWithValue("@category", InsertRecord.category)
                    myCmd.Parameters.AddWithValue("@idmarks1", InsertRecord.idmarks1)
                    myCmd.Parameters.AddWithValue("@idmarks2", InsertRecord.idmarks2)
                    myCmd.Parameters.AddWithValue("@effect_date", InsertRecord.effect_date.Date)
                    myCmd.Parameters.AddWithValue("@caste", InsertRecord.caste)
                    myCmd.Parameters.AddWithValue("@religion", InsertRecord.religion)
                    myCmd.Parameters.AddWithValue("@nationality", InsertRecord.nationality)
                    myCmd.Parameters.AddWithValue("@optional_language", InsertRecord.optional_language)
                    myCmd.Parameters.AddWithValue("@address", InsertRecord.address)
                    myCmd.Parameters.AddWithValue("@city", InsertRecord.city)
                    myCmd.Parameters.AddWithValue("@state", InsertRecord.state)
                    myCmd.Parameters.AddWithValue("@country", InsertRecord.country)
                    myCmd.Parameters.AddWithValue("@Phone", InsertRecord.Phone)
                    myCmd.Parameters.AddWithValue("@Mobile", InsertRecord.Mobile)
                    myCmd.Parameters.AddWithValue("@Email", InsertRecord.Email)
                    myCmd.Parameters.AddWithValue("@pre_school", InsertRecord.pre_school)
                    myCmd.Parameters.AddWithValue("@status", InsertRecord.status)
                    ' Photo is passed as whatever object the properties hold. AddWithValue infers
                    ' the parameter type from that value.
                    myCmd.Parameters.AddWithValue("@Photo", InsertRecord.Photo)
                    myCmd.Parameters.AddWithValue("@joinedclass", InsertRecord.joinedclass)
                    ' This count is overwritten by the second insert, so it never reaches the
                    ' caller.
                    RowsAffected = myCmd.ExecuteNonQuery

                    ' The placement row records the year, group, class, section and roll number.
                    ' The reports and lists below join it to the profile through admin_no1, so
                    ' both rows must carry the same value.
                    myCmd = New OleDbCommand("Insert into Adm_StudentClasses(admin_no1, academicyear, grp, yea, sec, rollNo) values(@admin_no1, @academicyear, @grp, @yea, @sec, @rollNo)", myConn, myTrans)
                    myCmd.Parameters.AddWithValue("@admin_no1", InsertRecord.admin_no1)
                    myCmd.Parameters.AddWithValue("@academicyear", InsertRecord.academicyear)
                    myCmd.Parameters.AddWithValue("@grp", InsertRecord.grp)
                    myCmd.Parameters.AddWithValue("@yea", InsertRecord.yea)
                    myCmd.Parameters.AddWithValue("@sec", InsertRecord.sec)
                    myCmd.Parameters.AddWithValue("@rollNo", InsertRecord.rollNo)
                    RowsAffected = myCmd.ExecuteNonQuery

                    ' Commit is reached only after both inserts succeed. If either throws, the
                    ' connection closes with the transaction uncommitted, and neither row is kept.
                    myTrans.Commit()
                    Return Convert.ToInt32(RowsAffected)
                Else
                    ' The dialog is shown from this data method itself, so the caller gets both a
                    ' message and -1. Callers must test for -1, because a successful insert
                    ' returns 1.
                    MessageBox.Show("Admission No already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return -1
                End If
            Finally
                If Not (myConn Is Nothing) Then
                    myConn.Dispose()
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Rewrites every profile column of an existing student, found by admin_no1. A missing student
    ''' shows "Invalid Admission No" and returns -1. Adm_StudentClasses is not touched, so a changed
    ''' grp, yea or sec here does not move the student's placement rows. The result is the number of
    ''' profile rows updated.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As StudentAdminClass_Properties) As Integer
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                Dim myCmd As OleDbCommand
                Dim myTrans As OleDbTransaction
                Dim RowsAffected As Long

                Dim AdYear1, AdYear2 As Integer
                Dim AcademicYear As String

                myCmd = New OleDbCommand("Select admin_no from Adm_CurrentStudent Where admin_no1=@admin_no1", myConn)
                myCmd.Parameters.AddWithValue("@admin_no1", ModifyRecord.admin_no1)
                myConn.Open()
                ' The existence check runs outside the transaction, on the freshly opened
                ' connection.
                Dim TableExists As Object = myCmd.ExecuteScalar

                ' The expression parses as Not (TableExists Is Nothing), so the update runs only
                ' when the admission number already exists.
                If Not TableExists Is Nothing Then
                    myTrans = myConn.BeginTransaction

                    ' The WHERE placeholder is the last one in the statement. Under positional
                    ' OleDb binding, @admin_no1 must therefore be the last parameter added, after
                    ' all the SET values.
                    myCmd = New OleDbCommand("Update Adm_CurrentStudent set academicyear=@academicyear, admindate=@admindate, Admission_For=@Admission_For, first_name=@first_name, middle_name=@middle_name, last_name=@last_name, gender=@gender, dob=@dob, grp=@grp, yea=@yea, sec=@sec, medium=@medium, category=@category, idmarks1=@idmarks1, idmarks2=@idmarks2, effect_date=@effect_date, caste=@caste, religion=@religion, nationality=@nationality, optional_language=@optional_language, address=@address, city=@city, state=@state, country=@country, Phone=@Phone, Mobile=@Mobile, Email=@Email, pre_school=@pre_school, status=@status, Photo=@Photo,joinedclass=@joinedclass Where admin_no1=@admin_no1", myConn, myTrans)
                    'check whether student is a newly admitted or he is promoted to next year
                    If ModifyRecord.Admission_For = ModifyRecord.joinedclass Then
                        myCmd.Parameters.AddWithValue("@academicyear", ModifyRecord.academicyear) ' if newly admitted then academic year is current academic year
                    Else 'if promoted
                        'Calculate Previous Academic Year
                        AdYear1 = ModifyRecord.academicyear.Substring(0, 4)
                        ' The year shift is the same as in the insert path: when Admission_For
                        ' differs from joinedclass, "2015-16" is stored as "2014-15".
                        AdYear2 = ModifyRecord.academicyear.Substring(5)
                        AdYear1 = AdYear1 - 1
                        AdYear2 = AdYear2 - 1
                        If AdYear2.ToString.Length = 1 Then
                            AcademicYear = AdYear1 & "-0" & AdYear2
                        Else
                            AcademicYear = AdYear1 & "-" & AdYear2
                        End If
                        myCmd.Parameters.AddWithValue("@academicyear", AcademicYear)
                    End If
                    myCmd.Parameters.AddWithValue("@admindate", ModifyRecord.admindate.Date)
                    myCmd.Parameters.AddWithValue("@Admission_For", ModifyRecord.Admission_For)
                    myCmd.Parameters.AddWithValue("@first_name", ModifyRecord.first_name)
                    myCmd.Parameters.AddWithValue("@middle_name", ModifyRecord.middle_name)
                    myCmd.Parameters.AddWithValue("@last_name", ModifyRecord.last_name)
                    myCmd.Parameters.AddWithValue("@gender", ModifyRecord.gender)
                    myCmd.Parameters.AddWithValue("@dob", ModifyRecord.dob.Date)
                    myCmd.Parameters.AddWithValue("@grp", ModifyRecord.grp)
                    myCmd.Parameters.AddWithValue("@yea", ModifyRecord.yea)
                    myCmd.Parameters.AddWithValue("@sec", ModifyRecord.sec)
                    myCmd.Parameters.AddWithValue("@medium", ModifyRecord.medium)
                    myCmd.Parameters.AddWithValue("@category", ModifyRecord.category)
                    myCmd.Parameters.AddWithValue("@idmarks1", ModifyRecord.idmarks1)
                    myCmd.Parameters.AddWithValue("@idmarks2", ModifyRecord.idmarks2)
                    myCmd.Parameters.AddWithValue("@effect_date", ModifyRecord.effect_date.Date)
                    myCmd.Parameters.AddWithValue("@caste", ModifyRecord.caste)
                    myCmd.Parameters.AddWithValue("@religion", ModifyRecord.religion)
                    myCmd.Parameters.AddWithValue("@nationality", ModifyRecord.nationality)
                    myCmd.Parameters.AddWithValue("@optional_language", ModifyRecord.optional_language)
                    myCmd.Parameters.AddWithValue("@address", ModifyRecord.address)
                    myCmd.Parameters.AddWithValue("@city", ModifyRecord.city)
                    myCmd.Parameters.AddWithValue("@state", ModifyRecord.state)
                    myCmd.Parameters.AddWithValue("@country", ModifyRecord.country)
                    myCmd.Parameters.AddWithValue("@Phone", ModifyRecord.Phone)
                    myCmd.Parameters.AddWithValue("@Mobile", ModifyRecord.Mobile)
                    myCmd.Parameters.AddWithValue("@Email", ModifyRecord.Email)
                    myCmd.Parameters.AddWithValue("@pre_school", ModifyRecord.pre_school)
                    myCmd.Parameters.AddWithValue("@status", ModifyRecord.status)
                    myCmd.Parameters.AddWithValue("@Photo", ModifyRecord.Photo)
                    myCmd.Parameters.AddWithValue("@joinedclass", ModifyRecord.joinedclass)
                    ' This parameter is added last so that it binds to the WHERE clause rather
                    ' than to the first SET column.
                    myCmd.Parameters.AddWithValue("@admin_no1", ModifyRecord.admin_no1)
                    RowsAffected = myCmd.ExecuteNonQuery

                    ' The transaction wraps a single statement. Commit happens only if
                    ' ExecuteNonQuery did not throw.
                    myTrans.Commit()
                    Return Convert.ToInt32(RowsAffected)
                Else
                    MessageBox.Show("Invalid Admission No", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return -1
                End If
            Finally
                If Not (myConn Is Nothing) Then
                    myConn.Dispose()
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Removes one student from three tables in one transaction. Parent info and the profile are
    ''' deleted by the numeric AdminNo, and placements by the string adno1. The two identifiers are
    ''' not checked against each other, so the caller must pass the pair belonging to the same
    ''' student. The result is the number of profile rows deleted.
    ''' </summary>
    Public Shared Function Delete(ByVal AdminNo As Int32, ByVal adno1 As String) As Int32
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                myConn.Open()
                Dim myCmd As OleDbCommand
                Dim myTrans As OleDbTransaction
                Dim RowsAffected As Long

                ' The transaction starts right after Open, and each of the three commands is
                ' created with myTrans.
                myTrans = myConn.BeginTransaction
                ' Rows that refer to the student are removed first and the profile row last, all
                ' inside the same transaction.
                myCmd = New OleDbCommand("Delete from ParentInfo where admin_no=@admin_no", myConn, myTrans)
                myCmd.Parameters.AddWithValue("@admin_no", AdminNo)
                RowsAffected = myCmd.ExecuteNonQuery

                myCmd = New OleDbCommand("Delete from Adm_StudentClasses Where admin_no1=@admin_no1", myConn, myTrans)
                ' A Nothing adno1 is replaced by String.Empty before binding, so the parameter is
                ' never null.
                myCmd.Parameters.AddWithValue("@admin_no1", If(adno1, String.Empty))
                RowsAffected = myCmd.ExecuteNonQuery

                myCmd = New OleDbCommand("Delete from Adm_CurrentStudent Where admin_no=@admin_no", myConn, myTrans)
                myCmd.Parameters.AddWithValue("@admin_no", AdminNo)
                ' Only this last count is returned. The counts for parent and placement deletes
                ' are overwritten.
                RowsAffected = myCmd.ExecuteNonQuery

                myTrans.Commit()
                Return Convert.ToInt32(RowsAffected)
            Catch ex As Exception
                ' On any error the message is shown and control leaves the function without a
                ' Return, so VB returns the Integer default 0. Commit was not reached, so none of
                ' the deletes are kept once the connection closes.
                MsgBox(ex.Message)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Changes a student's admission number from OldAdminNo to NewAdminNo in both the placement and
    ''' profile tables. It returns -1 when NewAdminNo is already used, 1 when both updates matched
    ''' rows and were committed, and 0 when either matched nothing and the work was rolled back.
    ''' </summary>
    Public Shared Function Modify_AdminNo(ByVal AdminNo As Int32, ByVal OldAdminNo As String, ByVal NewAdminNo As String) As Int32
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                Dim RowsAffected2 As Integer
                Dim RowsAffected As Long

                Dim myCmd As OleDbCommand
                Dim myTrans As OleDbTransaction

                ' The check is made against the new number, so renaming to an admission number
                ' another profile already has is refused before any change.
                myCmd = New OleDbCommand("Select admin_no from Adm_CurrentStudent Where admin_no1=@admin_no1", myConn)
                myCmd.Parameters.AddWithValue("@admin_no1", NewAdminNo)
                myConn.Open()
                Dim TableExists As Object = myCmd.ExecuteScalar

                If TableExists Is Nothing Then
                    myTrans = myConn.BeginTransaction
                    ' Placement rows are found by the old string number, while the profile row is
                    ' found below by the numeric admin_no.
                    myCmd = New OleDbCommand("Update Adm_StudentClasses set admin_no1=@NewAdminNo Where admin_no1=@OldAdminNo", myConn, myTrans)
                    myCmd.Parameters.AddWithValue("@NewAdminNo", NewAdminNo)
                    myCmd.Parameters.AddWithValue("@OldAdminNo", OldAdminNo)
                    RowsAffected2 = myCmd.ExecuteNonQuery

                    myCmd = New OleDbCommand("Update Adm_CurrentStudent set admin_no1=@NewAdminNo Where admin_no=@admin_no", myConn, myTrans)
                    ' OleDb ignores the parameter name and binds by position. This first value
                    ' therefore fills @NewAdminNo, and the next one fills @admin_no.
                    myCmd.Parameters.AddWithValue("@admindate", NewAdminNo)
                    myCmd.Parameters.AddWithValue("@admin_no", AdminNo)
                    RowsAffected = myCmd.ExecuteNonQuery

                    ' Both counts are already computed, so the non-short-circuit And only compares
                    ' them. For example, a student with no Adm_StudentClasses rows gives
                    ' RowsAffected2 = 0, so the profile change is rolled back and 0 is returned.
                    If RowsAffected > 0 And RowsAffected2 > 0 Then
                        myTrans.Commit()
                        RowsAffected = 1
                    Else
                        myTrans.Rollback()
                        RowsAffected = 0
                    End If
                Else
                    ' No transaction was begun on this path, so nothing has been changed.
                    RowsAffected = -1
                End If
                Return Convert.ToInt32(RowsAffected)
            Finally
                If Not (myConn Is Nothing) Then
                    myConn.Dispose()
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns True when a profile with this admission number exists. It runs on myCon, a
    ''' connection held outside this method, not on a fresh one. ExecuteScalar needs that connection
    ''' to be already open when this is called.
    ''' </summary>
    Public Shared Function Found_AdminNo(ByVal AdminNo As String) As Boolean
        Dim myCmd As OleDbCommand

        myCmd = New OleDbCommand("Select admin_no from Adm_CurrentStudent Where admin_no1=@admin_no1", myCon)
        myCmd.Parameters.AddWithValue("@admin_no1", AdminNo)
        Dim obj As Object = myCmd.ExecuteScalar

        If obj Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Lists students placed in one class for one academic year, with the name and gender taken
    ''' from the profile. An empty or "All" SectionName returns the whole class; any other value
    ''' returns one section. The INNER JOIN leaves out placements whose admin_no1 has no profile
    ''' row.
    ''' </summary>
    Public Shared Function GetStudentsByAcademicYear(ByVal AcademicYear As String, ByVal ClassName As String, ByVal SectionName As String) As DataTable
        Dim Students As New DataTable
        Dim myAdapter As OleDbDataAdapter

        ' In VB, comparing Nothing to String.Empty with = gives True, so a Nothing section also
        ' takes the whole-class branch.
        If SectionName = String.Empty Or SectionName = "All" Then
            ' The name is joined with & and single spaces. An empty middle_name therefore leaves
            ' two spaces between the first and last names.
            myAdapter = New OleDbDataAdapter("select a.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, s.Gender, a.grp, a.yea, a.sec, a.rollNo from Adm_StudentClasses a INNER JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1 where a.academicyear=@academicyear and a.yea=@yea", ConnectionClass.GetConnection)
            myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
            myAdapter.SelectCommand.Parameters.AddWithValue("@yea", If(ClassName, String.Empty))
        Else
            myAdapter = New OleDbDataAdapter("select a.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, s.Gender, a.grp, a.yea, a.sec, a.rollNo from Adm_StudentClasses a INNER JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1 where a.academicyear=@academicyear and a.yea=@yea and a.sec=@sec", ConnectionClass.GetConnection)
            myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
            myAdapter.SelectCommand.Parameters.AddWithValue("@yea", If(ClassName, String.Empty))
            ' By the test above, SectionName here is neither Nothing nor empty.
            myAdapter.SelectCommand.Parameters.AddWithValue("@sec", SectionName)
        End If

        ' Fill opens the adapter's connection when it is closed and closes it again afterwards.
        myAdapter.Fill(Students)
        Return Students
    End Function

    ''' <summary>
    ''' Builds a strength report of students per class and section, split by caste category and
    ''' gender. The columns are SlNo, Class, Section, one &lt;category&gt;_Boys per category,
    ''' Total_Boys, one &lt;category&gt;_Girls per category, Total_Girls, and Total. Each section
    ''' with students gets a row. A class with two or more such rows gets a "&lt;class&gt; Total: "
    ''' row, and a "School Total: " row ends the table.
    ''' </summary>
    Public Shared Function GetStrengthByClasses(ByVal AcademicYear As String, ByVal ClassName As String) As DataTable
        Dim Students As New DataTable
        Dim ReportTable As DataTable
        Dim CasteCategories As DataTable
        Dim Boys, Girls As Int32
        Dim myAdapter As OleDbDataAdapter
        Dim BoysTotal, GirlsTotal As Int32
        Dim SlNo As Int32
        Dim Total As Int32
        Dim ClassesList As DataTable
        Dim SectionsList As DataTable

        Dim ClassRow As DataRow
        Dim SectionRow, CasteRow As DataRow
        Dim myRow As DataRow
        Dim HadRows As Boolean

        ' The categories drive both the columns and the counts. Each CasteCategoryName becomes
        ' part of a column name and appears bare inside the Sum(...) expressions of Compute below.
        ' Names therefore need to be usable there as plain column identifiers.
        CasteCategories = CasteCategoryClass.CategoryGroup
        ReportTable = New DataTable
        ClassesList = ClsClass.GetClasses.Tables(0)
        SectionsList = ClsClass.GetSections.Tables(0)
        Dim SelectedClasses() As DataRow
        Dim ClsIndex As Integer


        Boys = 0
        BoysTotal = 0
        GirlsTotal = 0
        HadRows = False
        SlNo = 1
        Total = 0

        ' The order in which columns are added here is the order the report columns appear in.
        ReportTable.Columns.Add("SlNo", GetType(Int32))
        ReportTable.Columns.Add("Class", GetType(String))
        ReportTable.Columns.Add("Section", GetType(String))
        For Each CasteRow In CasteCategories.Rows
            ReportTable.Columns.Add(CasteRow("CasteCategoryName").ToString & "_Boys", GetType(Int32))
        Next
        ReportTable.Columns.Add("Total_Boys", GetType(Int32))

        For Each CasteRow In CasteCategories.Rows
            ReportTable.Columns.Add(CasteRow("CasteCategoryName").ToString & "_Girls", GetType(Int32))
        Next
        ReportTable.Columns.Add("Total_Girls", GetType(Int32))
        ReportTable.Columns.Add("Total", GetType(Int32))
        ' TotalCalc is set to 1 only on section rows and left null on subtotal and grand-total
        ' rows. The school total sums only TotalCalc=1, so class subtotals are not counted twice.
        ' The column is removed before returning.
        ReportTable.Columns.Add("TotalCalc", GetType(Int32))

        ' ClassName is pasted straight into the IN list. It must already be a comma-separated list
        ' of quoted class values that both the database and DataTable.Select accept, such as
        ' 'I','II'. The category compared below is read from s.nationality under the alias Caste.
        myAdapter = New OleDbDataAdapter("select a.admin_no1, s.nationality as Caste, s.gender, a.grp, a.yea, a.sec from Adm_StudentClasses a INNER JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1 where a.academicyear=@academicyear and a.yea in (" & ClassName & ")", ConnectionClass.GetConnection)
        myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
        ' All students for the year and the chosen classes are loaded once. Every count below is
        ' then made in memory with Select, without further queries.
        myAdapter.Fill(Students)

        ' The same list filters the class master table on CLS. Each selected class is then paired
        ' with every row of the sections table.
        SelectedClasses = ClassesList.Select("CLS in (" & ClassName & ")")
        For ClsIndex = 0 To SelectedClasses.Length - 1
            ClassRow = SelectedClasses(ClsIndex)
            ' HadRows is reset per class, so only the first row added for a class shows its name.
            ' Later section rows of that class leave Class empty.
            HadRows = False
            ' Cls_Count counts the section rows actually added for this class. It decides whether
            ' a subtotal is written and how far back in SlNo that subtotal sums.
            Dim Cls_Count As Integer = 0
            For Each SectionRow In SectionsList.Rows
                BoysTotal = 0
                GirlsTotal = 0
                myRow = ReportTable.NewRow
                If Not HadRows Then
                    myRow("Class") = ClassRow("CLS")
                End If
                myRow("SlNo") = SlNo
                myRow("Section") = SectionRow("SEC")
                For Each CasteRow In CasteCategories.Rows
                    ' The filter matches gender exactly 'Male' or 'Female' and the category by
                    ' name. Students with any other gender or category text are not counted in any
                    ' cell.
                    Boys = Students.Select("Caste='" & CasteRow("CasteCategoryName").ToString & "' and gender='Male' and yea='" & ClassRow("CLS") & "' and sec='" & SectionRow("SEC") & "'").Length
                    myRow(CasteRow("CasteCategoryName").ToString & "_Boys") = Boys
                    Girls = Students.Select("Caste='" & CasteRow("CasteCategoryName").ToString & "' and gender='Female' and yea='" & ClassRow("CLS") & "' and sec='" & SectionRow("SEC") & "'").Length
                    myRow(CasteRow("CasteCategoryName").ToString & "_Girls") = Girls
                    BoysTotal += Boys
                    GirlsTotal += Girls
                Next
                myRow("Total_Boys") = BoysTotal
                myRow("Total_Girls") = GirlsTotal
                myRow("Total") = BoysTotal + GirlsTotal
                ' Only section rows get the flag, which marks them for the school total at the
                ' end.
                myRow("TotalCalc") = 1

                ' The empty Then branch skips a section with no counted students. Because SlNo is
                ' only advanced when a row is added, the next added row reuses the number.
                If BoysTotal = 0 And GirlsTotal = 0 Then
                Else
                    ReportTable.Rows.Add(myRow)
                    SlNo += 1
                    HadRows = True
                    Cls_Count += 1
                End If
            Next

            If ReportTable.Select("Class='" & ClassRow("CLS") & "'").Length > 0 And Cls_Count > 1 Then
                BoysTotal = 0
                GirlsTotal = 0
                myRow = ReportTable.NewRow
                myRow("SlNo") = SlNo
                ' The " Total: " suffix keeps this row from matching the plain class name in the
                ' Class='...' test on later classes.
                myRow("Class") = ClassRow("CLS") & " Total: "
                For Each CasteRow In CasteCategories.Rows
                    ' Compute returns an Object that is converted implicitly to Int32. Since the
                    ' subtotal row is not yet added, SlNo>=SlNo-Cls_Count covers exactly this
                    ' class's section rows.
                    Boys = ReportTable.Compute("Sum(" & CasteRow("CasteCategoryName").ToString & "_Boys)", "SlNo>=" & SlNo - Cls_Count)
                    myRow(CasteRow("CasteCategoryName").ToString & "_Boys") = Boys
                    Girls = ReportTable.Compute("Sum(" & CasteRow("CasteCategoryName").ToString & "_Girls)", "SlNo>=" & SlNo - Cls_Count)
                    myRow(CasteRow("CasteCategoryName").ToString & "_Girls") = Girls
                    BoysTotal += Boys
                    GirlsTotal += Girls
                Next
                myRow("Total_Boys") = BoysTotal
                myRow("Total_Girls") = GirlsTotal
                myRow("Total") = BoysTotal + GirlsTotal

                ' A subtotal that sums to zero is not added. This cannot happen once two non-empty
                ' section rows exist.
                If BoysTotal = 0 And GirlsTotal = 0 Then
                Else
                    ReportTable.Rows.Add(myRow)
                    SlNo += 1
                End If
            End If
        Next

        ' The school total is written only if at least one row exists, so an empty report stays
        ' empty rather than showing a zero total.
        If ReportTable.Rows.Count > 0 Then
            BoysTotal = 0
            GirlsTotal = 0
            myRow = ReportTable.NewRow
            myRow("SlNo") = SlNo
            myRow("Class") = "School Total: "
            For Each CasteRow In CasteCategories.Rows
                ' The TotalCalc=1 filter picks section rows only. Subtotal rows have TotalCalc
                ' null, so their counts are not added again.
                Boys = ReportTable.Compute("Sum(" & CasteRow("CasteCategoryName").ToString & "_Boys)", "TotalCalc=1")
                myRow(CasteRow("CasteCategoryName").ToString & "_Boys") = Boys
                Girls = ReportTable.Compute("Sum(" & CasteRow("CasteCategoryName").ToString & "_Girls)", "TotalCalc=1")
                myRow(CasteRow("CasteCategoryName").ToString & "_Girls") = Girls
                BoysTotal += Boys
                GirlsTotal += Girls
            Next
            myRow("Total_Boys") = BoysTotal
            myRow("Total_Girls") = GirlsTotal
            myRow("Total") = BoysTotal + GirlsTotal

            If BoysTotal = 0 And GirlsTotal = 0 Then
            Else
                ReportTable.Rows.Add(myRow)
                SlNo += 1
            End If
        End If
        ' The helper flag is dropped once all totals are computed, so callers receive only the
        ' report columns.
        ReportTable.Columns.Remove("TotalCalc")

        Return ReportTable
    End Function

    ''' <summary>
    ''' Builds the same layout as the caste report but with only Boys, Girls and Total per section.
    ''' Class subtotal rows and a school total row follow the same SlNo and TotalCalc rules.
    ''' </summary>
    Public Shared Function GetStrengthByGender(ByVal AcademicYear As String, ByVal ClassName As String) As DataTable
        Dim Students As New DataTable
        Dim ReportTable As New DataTable
        Dim myAdater As OleDbDataAdapter
        Dim Boys, Girls As Int32
        Dim SlNo As Int32
        Dim HadRows As Boolean
        Dim ClassesList As DataTable
        Dim SectionsList As DataTable

        Dim ClassRow As DataRow
        Dim SectionRow As DataRow
        Dim myRow As DataRow

        Dim SelectedClasses() As DataRow
        Dim ClsIndex As Integer

        ClassesList = ClsClass.GetClasses.Tables(0)
        SectionsList = ClsClass.GetSections.Tables(0)

        Boys = 0
        Girls = 0
        HadRows = False
        SlNo = 1

        ReportTable.Columns.Add("SlNo", GetType(Int32))
        ReportTable.Columns.Add("Class", GetType(String))
        ReportTable.Columns.Add("Section", GetType(String))
        ReportTable.Columns.Add("Boys", GetType(Int32))
        ReportTable.Columns.Add("Girls", GetType(Int32))
        ReportTable.Columns.Add("Total", GetType(Int32))
        ReportTable.Columns.Add("TotalCalc", GetType(Int32))

        ' The query is the same one the caste report uses. ClassName must again be a ready quoted
        ' list, and the fetched Caste column is not used here.
        myAdater = New OleDbDataAdapter("select a.admin_no1, s.nationality as Caste, s.gender, a.grp, a.yea, a.sec from Adm_StudentClasses a INNER JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1 where a.academicyear=@academicyear and a.yea in (" & ClassName & ")", ConnectionClass.GetConnection)
        myAdater.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
        myAdater.Fill(Students)

        ' Classes come from the master table filtered by the same list, and every section row is
        ' tried for each class.
        SelectedClasses = ClassesList.Select("CLS in (" & ClassName & ")")
        For ClsIndex = 0 To SelectedClasses.Length - 1
            ClassRow = SelectedClasses(ClsIndex)
            ' Resetting HadRows per class shows the class name only on its first added row.
            HadRows = False
            Dim Cls_Count As Integer = 0
            For Each SectionRow In SectionsList.Rows
                Boys = 0
                Girls = 0
                myRow = ReportTable.NewRow
                If Not HadRows Then
                    myRow("Class") = ClassRow("CLS")
                End If
                myRow("SlNo") = SlNo
                myRow("Section") = SectionRow("SEC")

                ' Counts students whose gender is exactly 'Male' in this class and section. Girls
                ' below counts exactly 'Female'.
                Boys = Students.Select("gender='Male' and yea='" & ClassRow("CLS") & "' and sec='" & SectionRow("SEC") & "'").Length
                myRow("Boys") = Boys
                Girls = Students.Select("gender='Female' and yea='" & ClassRow("CLS") & "' and sec='" & SectionRow("SEC") & "'").Length
                myRow("Girls") = Girls
                myRow("Total") = Boys + Girls
                myRow("TotalCalc") = 1
                ' A section with no boys and no girls is skipped, and its SlNo is reused by the
                ' next added row.
                If Boys = 0 And Girls = 0 Then
                Else
                    ReportTable.Rows.Add(myRow)
                    SlNo += 1
                    HadRows = True
                    Cls_Count += 1
                End If
            Next

            ' The subtotal rule is the same as in the caste report: two or more section rows,
            ' summed by SlNo>=SlNo-Cls_Count before the subtotal row is added.
            If ReportTable.Select("Class='" & ClassRow("CLS") & "'").Length > 0 And Cls_Count > 1 Then
                Boys = 0
                Girls = 0
                myRow = ReportTable.NewRow
                myRow("SlNo") = SlNo
                myRow("Class") = ClassRow("CLS") & " Total: "
                ' Only this class's section rows have SlNo at or above that bound, because every
                ' earlier row, including earlier subtotals, has a smaller SlNo.
                Boys = ReportTable.Compute("Sum(Boys)", "SlNo>=" & SlNo - Cls_Count)
                myRow("Boys") = Boys
                Girls = ReportTable.Compute("Sum(Girls)", "SlNo>=" & SlNo - Cls_Count)
                myRow("Girls") = Girls
                myRow("Total") = Boys + Girls

                If Boys = 0 And Girls = 0 Then
                Else
                    ReportTable.Rows.Add(myRow)
                    SlNo += 1
                End If
            End If
        Next

        If ReportTable.Rows.Count > 0 Then
            Boys = 0
            Girls = 0
            myRow = ReportTable.NewRow
            myRow("SlNo") = SlNo
            myRow("Class") = "School Total: "
            ' Subtotal rows have TotalCalc null, so this sum covers section rows only.
            Boys = ReportTable.Compute("Sum(Boys)", "TotalCalc=1")
            myRow("Boys") = Boys
            Girls = ReportTable.Compute("Sum(Girls)", "TotalCalc=1")
            myRow("Girls") = Girls
            myRow("Total") = Boys + Girls
            If Boys = 0 And Girls = 0 Then
            Else
                ReportTable.Rows.Add(myRow)
                SlNo += 1
            End If
        End If
        ' The helper column is removed after the last Compute that needs it.
        ReportTable.Columns.Remove("TotalCalc")
        Return ReportTable
    End Function

    ''' <summary>
    ''' Builds the caste-style strength report, but with columns per religion taken from the
    ''' "religion" column of ReligionClass.GetReligions. Students are counted by their s.religion
    ''' text.
    ''' </summary>
    Public Shared Function GetStrengthByReligion(ByVal AcademicYear As String, ByVal ClassName As String) As DataTable
        Dim Students As New DataTable
        Dim ReportTable As DataTable
        Dim Religions As DataTable
        Dim Boys, Girls As Int32
        Dim myAdapter As OleDbDataAdapter
        Dim BoysTotal, GirlsTotal As Int32
        Dim SlNo As Int32
        Dim Total As Int32
        Dim ClassesList As DataTable
        Dim SectionsList As DataTable

        Dim ClassRow As DataRow
        ' CasteRow is reused here to walk the religion rows.
        Dim SectionRow, CasteRow As DataRow
        Dim myRow As DataRow
        Dim HadRows As Boolean

        ' Every religion value becomes part of a column name and is used bare inside Compute
        ' expressions below, so values must be usable as plain column identifiers there.
        Religions = ReligionClass.GetReligions.Tables(0)
        ReportTable = New DataTable
        ClassesList = ClsClass.GetClasses.Tables(0)
        SectionsList = ClsClass.GetSections.Tables(0)
        Dim SelectedClasses() As DataRow
        Dim ClsIndex As Integer


        Boys = 0
        BoysTotal = 0
        GirlsTotal = 0
        HadRows = False
        SlNo = 1
        Total = 0

        ReportTable.Columns.Add("SlNo", GetType(Int32))
        ReportTable.Columns.Add("Class", GetType(String))
        ReportTable.Columns.Add("Section", GetType(String))
        ' Boys columns for all religions come first, then Total_Boys, then the Girls columns. This
        ' mirrors the caste report's layout.
        For Each CasteRow In Religions.Rows
            ReportTable.Columns.Add(CasteRow("religion").ToString & "_Boys", GetType(Int32))
        Next
        ReportTable.Columns.Add("Total_Boys", GetType(Int32))

        For Each CasteRow In Religions.Rows
            ReportTable.Columns.Add(CasteRow("religion").ToString & "_Girls", GetType(Int32))
        Next
        ReportTable.Columns.Add("Total_Girls", GetType(Int32))
        ReportTable.Columns.Add("Total", GetType(Int32))
        ReportTable.Columns.Add("TotalCalc", GetType(Int32))

        ' s.religion is added to the selected columns so the in-memory filters below can match on
        ' it. ClassName must again be a ready quoted list.
        myAdapter = New OleDbDataAdapter("select a.admin_no1, s.nationality as Caste, s.gender, a.grp, a.yea, a.sec, s.religion from Adm_StudentClasses a INNER JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1 where a.academicyear=@academicyear and a.yea in (" & ClassName & ")", ConnectionClass.GetConnection)
        myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
        myAdapter.Fill(Students)

        SelectedClasses = ClassesList.Select("CLS in (" & ClassName & ")")
        For ClsIndex = 0 To SelectedClasses.Length - 1
            ClassRow = SelectedClasses(ClsIndex)
            HadRows = False
            Dim Cls_Count As Integer = 0
            For Each SectionRow In SectionsList.Rows
                BoysTotal = 0
                GirlsTotal = 0
                myRow = ReportTable.NewRow
                If Not HadRows Then
                    myRow("Class") = ClassRow("CLS")
                End If
                myRow("SlNo") = SlNo
                myRow("Section") = SectionRow("SEC")
                For Each CasteRow In Religions.Rows
                    ' The match is on exact religion text plus exact 'Male' or 'Female'. A student
                    ' whose religion is not in the religion table is not counted.
                    Boys = Students.Select("religion='" & CasteRow("religion").ToString & "' and gender='Male' and yea='" & ClassRow("CLS") & "' and sec='" & SectionRow("SEC") & "'").Length
                    myRow(CasteRow("religion").ToString & "_Boys") = Boys
                    Girls = Students.Select("religion='" & CasteRow("religion").ToString & "' and gender='Female' and yea='" & ClassRow("CLS") & "' and sec='" & SectionRow("SEC") & "'").Length
                    myRow(CasteRow("religion").ToString & "_Girls") = Girls
                    BoysTotal += Boys
                    GirlsTotal += Girls
                Next
                myRow("Total_Boys") = BoysTotal
                myRow("Total_Girls") = GirlsTotal
                myRow("Total") = BoysTotal + GirlsTotal
                myRow("TotalCalc") = 1

                ' A section with no matching students is skipped, and SlNo is advanced only for
                ' rows actually added.
                If BoysTotal = 0 And GirlsTotal = 0 Then
                Else
                    ReportTable.Rows.Add(myRow)
                    SlNo += 1
                    HadRows = True
                    Cls_Count += 1
                End If
            Next

            ' A class subtotal appears only when the class produced two or more section rows.
            If ReportTable.Select("Class='" & ClassRow("CLS") & "'").Length > 0 And Cls_Count > 1 Then
                BoysTotal = 0
                GirlsTotal = 0
                myRow = ReportTable.NewRow
                myRow("SlNo") = SlNo
                myRow("Class") = ClassRow("CLS") & " Total: "
                For Each CasteRow In Religions.Rows
                    ' The SlNo>=SlNo-Cls_Count bound limits the sum to this class's section rows,
                    ' as traced in the caste report.
                    Boys = ReportTable.Compute("Sum(" & CasteRow("religion").ToString & "_Boys)", "SlNo>=" & SlNo - Cls_Count)
                    myRow(CasteRow("religion").ToString & "_Boys") = Boys
                    Girls = ReportTable.Compute("Sum(" & CasteRow("religion").ToString & "_Girls)", "SlNo>=" & SlNo - Cls_Count)
                    myRow(CasteRow("religion").ToString & "_Girls") = Girls
                    BoysTotal += Boys
                    GirlsTotal += Girls
                Next
                myRow("Total_Boys") = BoysTotal
                myRow("Total_Girls") = GirlsTotal
                myRow("Total") = BoysTotal + GirlsTotal

                If BoysTotal = 0 And GirlsTotal = 0 Then
                Else
                    ReportTable.Rows.Add(myRow)
                    SlNo += 1
                End If
            End If
        Next

        If ReportTable.Rows.Count > 0 Then
            BoysTotal = 0
            GirlsTotal = 0
            myRow = ReportTable.NewRow
            myRow("SlNo") = SlNo
            myRow("Class") = "School Total: "
            For Each CasteRow In Religions.Rows
                ' TotalCalc=1 restricts the school total to section rows, leaving out class
                ' subtotals.
                Boys = ReportTable.Compute("Sum(" & CasteRow("religion").ToString & "_Boys)", "TotalCalc=1")
                myRow(CasteRow("religion").ToString & "_Boys") = Boys
                Girls = ReportTable.Compute("Sum(" & CasteRow("religion").ToString & "_Girls)", "TotalCalc=1")
                myRow(CasteRow("religion").ToString & "_Girls") = Girls
                BoysTotal += Boys
                GirlsTotal += Girls
            Next
            myRow("Total_Boys") = BoysTotal
            myRow("Total_Girls") = GirlsTotal
            myRow("Total") = BoysTotal + GirlsTotal

            If BoysTotal = 0 And GirlsTotal = 0 Then
            Else
                ReportTable.Rows.Add(myRow)
                SlNo += 1
            End If
        End If
        ' The TotalCalc flag is removed before the table is returned.
        ReportTable.Columns.Remove("TotalCalc")

        Return ReportTable
    End Function

    ''' <summary>
    ''' Fills a table from whatever complete SQL text the caller passes, with no parameters added.
    ''' </summary>
    Public Shared Function GetStudentsByQuery(ByVal Query As String) As DataTable
        Dim Students As New DataTable
        Dim myAdapter As OleDbDataAdapter

        myAdapter = New OleDbDataAdapter(Query, ConnectionClass.GetConnection)
        myAdapter.Fill(Students)

        Return Students
    End Function

    ''' <summary>
    ''' Produces the admissions report from one fixed query across the profile, placement and parent
    ''' tables. Which columns survive, their headings and their order come from ReportColumns. Its
    ''' rows need ColumnName (the query alias), Selected (Boolean), ColumnHead (display heading) and
    ''' OrderNo.
    ''' </summary>
    Public Shared Function GetAdmissions(ByVal WhereCondition As String, ByVal ReportColumns As DataTable, ByVal OrderBy As String) As DataTable
        Dim Students As New DataTable
        Dim sqlQuery As String
        Dim myAdapter As OleDbDataAdapter

        Dim MayBeExcluded() As DataRow
        Dim strExcludeColumns As String
        Dim ExcludeColumns() As String
        Dim strExclude As String

        ' Only the exact text "Admin No" sorts by admission number. Any other value, including
        ' Nothing, sorts by first, middle and last name.
        If OrderBy = "Admin No" Then
            OrderBy = "s.admin_no1"
        Else
            OrderBy = "s.first_name, s.middle_name, s.last_name"
        End If
        ' The LEFT JOINs keep students without placement or parent rows, whose fields come back
        ' null. A student with several placement rows appears once per row. nationality is shown
        ' as CasteCategory and optional_language as HostlerId.
        sqlQuery = "Select s.admin_no1 as AdminNo, s.AcademicYear, s.AdminDate, s.Admission_For as PresentClass, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, s.Gender, s.DOB, s.Medium, s.Category, s.IdMarks1, s.IdMarks2, s.Caste, s.Religion, s.Nationality as CasteCategory, s.optional_language as HostlerId, s.Address, s.City, s.State, s.Country, s.Phone, s.Mobile, s.Email, s.joinedclass as AdmissionClass, p.fat_Name as FatherName, p.fat_Qualification as F_Qualification, p.fat_Occupation as F_Occupation, p.mot_Name as MotherName, p.mot_Qualification as M_Qualification, p.mot_Occupation as M_Occupation, p.gua_Name as G_Name, p.gua_Relationship as G_Relationship, p.gua_Qualification as G_Qualification, p.gua_Occupation as G_Occupation, a.yea as Cls, a.sec as Sec, a.rollNo as RollNo from ((Adm_CurrentStudent s LEFT JOIN Adm_StudentClasses a ON s.admin_no1 = a.admin_no1) LEFT JOIN ParentInfo p ON s.admin_no = p.admin_no)"
        ' WhereCondition is placed directly after the closing parenthesis of FROM and before Order
        ' By. It must be empty or begin with a space and Where, and it cannot carry its own Order
        ' By.
        sqlQuery = sqlQuery & WhereCondition & " Order By " & OrderBy
        myAdapter = New OleDbDataAdapter(sqlQuery, ConnectionClass.GetConnection)
        myAdapter.Fill(Students)

        'Here include the columns which are ticked as unwanted
        strExcludeColumns = ""
        Dim ColName As DataColumn
        For Each ColName In Students.Columns
            ' Columns are matched by their query alias. A column is kept only when a Selected row
            ' names it.
            MayBeExcluded = ReportColumns.Select("ColumnName='" & ColName.ColumnName & "' and Selected=True")
            If MayBeExcluded.Length > 0 Then
                ' Renaming inside the loop leaves the collection intact, but removing would change
                ' it while it is being enumerated. Columns to drop are therefore collected by name
                ' first and removed after the loop.
                ColName.ColumnName = MayBeExcluded(0)("ColumnHead")
            Else
                strExcludeColumns = strExcludeColumns & ColName.ColumnName & ","
            End If
        Next
        ' The trailing comma is trimmed, so "Gender,DOB," becomes "Gender,DOB".
        If strExcludeColumns.Length > 0 Then
            strExcludeColumns = strExcludeColumns.Substring(0, strExcludeColumns.Length - 1)
        End If

        ' With nothing to drop, Split returns a single empty element, which the length check
        ' skips.
        ExcludeColumns = strExcludeColumns.Split(",")
        For Each strExclude In ExcludeColumns
            If strExclude.Length > 0 Then
                Students.Columns.Remove(strExclude)
            End If
        Next

        'Now ordering the columns
        Dim ColOrder As Integer = 0

        Dim ReportRow As DataRow
        Dim TheseReportRows() As DataRow
        ' Selected rows are taken in OrderNo order, and each is given the next ordinal from 0. The
        ' lookup uses ColumnHead, the new name. A selected row whose ColumnName is not in the
        ' query gets Nothing from Columns(...), and SetOrdinal then throws.
        TheseReportRows = ReportColumns.Select("Selected=True", "OrderNo")
        For Each ReportRow In TheseReportRows
            Students.Columns(ReportRow("ColumnHead")).SetOrdinal(ColOrder)
            ColOrder += 1
        Next
        ' Marks every row unchanged, so the returned table has no pending changes.
        Students.AcceptChanges()

        Return Students
    End Function

    ''' <summary>
    ''' Runs the same joined query as the admissions report, with all aliases kept and no sort
    ''' added. WhereCondition follows the same rule: empty, or starting with a space and Where.
    ''' </summary>
    Public Shared Function GetProfiles(ByVal WhereCondition As String) As DataTable
        Dim Students As New DataTable
        Dim sqlQuery As String
        Dim myAdapter As OleDbDataAdapter

        sqlQuery = "Select s.admin_no1 as AdminNo, s.AcademicYear, s.AdminDate, s.Admission_For as PresentClass, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, s.Gender, s.DOB, s.Medium, s.Category, s.IdMarks1, s.IdMarks2, s.Caste, s.Religion, s.Nationality as CasteCategory, s.optional_language as HostlerId, s.Address, s.City, s.State, s.Country, s.Phone, s.Mobile, s.Email, s.joinedclass as AdmissionClass, p.fat_Name as FatherName, p.fat_Qualification as F_Qualification, p.fat_Occupation as F_Occupation, p.mot_Name as MotherName, p.mot_Qualification as M_Qualification, p.mot_Occupation as M_Occupation, p.gua_Name as G_Name, p.gua_Relationship as G_Relationship, p.gua_Qualification as G_Qualification, p.gua_Occupation as G_Occupation, a.yea as Cls, a.sec as Sec, a.rollNo as RollNo from ((Adm_CurrentStudent s LEFT JOIN Adm_StudentClasses a ON s.admin_no1 = a.admin_no1) LEFT JOIN ParentInfo p ON s.admin_no = p.admin_no)"

        sqlQuery = sqlQuery & WhereCondition
        myAdapter = New OleDbDataAdapter(sqlQuery, ConnectionClass.GetConnection)
        myAdapter.Fill(Students)

        Return Students
    End Function

    ''' <summary>
    ''' Lists placements for one class and year, starting from Adm_StudentClasses and LEFT JOINing
    ''' the profile. A placement without a profile row still appears, with null name and contact
    ''' fields. An empty or "All" SectionName returns the whole class; any other value returns one
    ''' section.
    ''' </summary>
    Public Shared Function GetStudentsByClassSection(ByVal AcademicYear As String, ByVal ClassName As String, ByVal SectionName As String) As DataTable
        Dim Students As New DataTable
        Dim myAdapter As OleDbDataAdapter

        If SectionName = String.Empty Or SectionName = "All" Then
            myAdapter = New OleDbDataAdapter("select a.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, a.grp, a.yea, a.sec, a.rollNo, s.admin_No, s.medium, s.academicyear, s.Admission_For, s.Email, s.Mobile from (Adm_StudentClasses a LEFT JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1) where a.academicyear=@academicyear and a.yea=@yea", ConnectionClass.GetConnection)
            myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
            myAdapter.SelectCommand.Parameters.AddWithValue("@yea", If(ClassName, String.Empty))
        Else
            myAdapter = New OleDbDataAdapter("select a.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, a.grp, a.yea, a.sec, a.rollNo, s.admin_No, s.medium, s.academicyear, s.Admission_For, s.Email, s.Mobile from (Adm_StudentClasses a LEFT JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1) where a.academicyear=@academicyear and a.yea=@yea and a.sec=@sec", ConnectionClass.GetConnection)
            myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
            myAdapter.SelectCommand.Parameters.AddWithValue("@yea", If(ClassName, String.Empty))
            myAdapter.SelectCommand.Parameters.AddWithValue("@sec", SectionName)
        End If

        myAdapter.Fill(Students)
        Return Students
    End Function

    ''' <summary>
    ''' Lists placements whose profile status is not 'A' for one class and year. Only an empty or
    ''' Nothing SectionName returns the whole class; "All" is treated as a real section value here.
    ''' </summary>
    Public Shared Function GetInactiveStudentsByClassSection(ByVal AcademicYear As String, ByVal ClassName As String, ByVal SectionName As String) As DataTable
        Dim Students As New DataTable
        Dim myAdapter As OleDbDataAdapter

        If SectionName = String.Empty Then
            ' The s.status<>'A' test also removes placements with no profile row and profiles with
            ' null status, because a comparison with null is not true in SQL.
            myAdapter = New OleDbDataAdapter("select a.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, a.grp, a.yea, a.sec, a.rollNo, s.admin_No, s.medium, s.academicyear, s.Admission_For, s.Email, s.Mobile from (Adm_StudentClasses a LEFT JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1) where a.academicyear=@academicyear and a.yea=@yea and s.status<>'A'", ConnectionClass.GetConnection)
            myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
            myAdapter.SelectCommand.Parameters.AddWithValue("@yea", If(ClassName, String.Empty))
        Else
            myAdapter = New OleDbDataAdapter("select a.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, a.grp, a.yea, a.sec, a.rollNo, s.admin_No, s.medium, s.academicyear, s.Admission_For, s.Email, s.Mobile from (Adm_StudentClasses a LEFT JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1) where a.academicyear=@academicyear and a.yea=@yea and a.sec=@sec and s.status<>'A'", ConnectionClass.GetConnection)
            myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
            myAdapter.SelectCommand.Parameters.AddWithValue("@yea", If(ClassName, String.Empty))
            myAdapter.SelectCommand.Parameters.AddWithValue("@sec", SectionName)
        End If

        myAdapter.Fill(Students)
        Return Students
    End Function

    ''' <summary>
    ''' Writes the section and roll number of each row back to Adm_StudentClasses for the given
    ''' year, matched on admin_no1. Rows need sec, rollNo and admin_no1 columns. Each update is a
    ''' separate statement with no transaction, so an error partway keeps the rows already written.
    ''' The result is the last row's update count, or -1 when the table is empty.
    ''' </summary>
    Public Shared Function SaveStudents(ByVal StudentsData As DataTable, ByVal AcademicYear As String) As Integer
        Dim myRecordsUpdated As Integer
        Dim myCommand As OleDbCommand

        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                myRecordsUpdated = -1
                myConn.Open()
                Dim myRow As DataRow
                ' Every row is visited regardless of its RowState, so unchanged rows are written
                ' again too.
                For Each myRow In StudentsData.Rows
                    myCommand = New OleDbCommand("Update Adm_StudentClasses set sec=@sec, rollNo=@rollNo Where admin_no1=@admin_no1 and academicyear=@academicyear", myConn)
                    myCommand.Parameters.AddWithValue("@sec", myRow("sec"))
                    myCommand.Parameters.AddWithValue("@rollNo", myRow("rollNo"))
                    myCommand.Parameters.AddWithValue("@admin_no1", myRow("admin_no1"))
                    ' The year comes from the argument, not from the rows, so all rows are updated
                    ' within that one year.
                    myCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
                    myRecordsUpdated = myCommand.ExecuteNonQuery
                Next
                Return myRecordsUpdated
            Finally
                If Not (myConn Is Nothing) Then
                    myConn.Dispose()
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Looks up a student by numeric admin_no and hands back the admission number and full name
    ''' through the ByRef arguments. When no row matches, both arguments keep whatever values the
    ''' caller passed in.
    ''' </summary>
    Public Shared Sub GetStudentNameByAdminNo(ByVal AdminNo As Int32, ByRef AdmNo As String, ByRef StudentName As String)
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                Dim myCmd As OleDbCommand
                myCmd = New OleDbCommand("Select admin_no1, first_name & ' ' & middle_name & ' ' & last_name as StudentName from Adm_CurrentStudent Where admin_no=@admin_no", myConn)
                myCmd.Parameters.AddWithValue("@admin_no", AdminNo)
                myConn.Open()
                Dim myReader As OleDbDataReader = myCmd.ExecuteReader
                Try
                    If myReader.HasRows Then
                        ' Only the first row is read.
                        myReader.Read()
                        AdmNo = myReader("admin_no1").ToString
                        StudentName = myReader("StudentName").ToString
                    End If
                Finally
                    If Not (myReader Is Nothing) Then
                        myReader.Dispose()
                    End If
                End Try
            Finally
                If Not (myConn Is Nothing) Then
                    myConn.Dispose()
                End If
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Converts an admission number to the numeric admin_no. Convert.ToInt32 of Nothing gives 0, so
    ''' an unknown admission number returns 0.
    ''' </summary>
    Public Shared Function GetAdminNoByAdmNo(ByVal AdmNo As String) As Integer
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Dim myCmd As OleDbCommand
            myCmd = New OleDbCommand("Select admin_no from Adm_CurrentStudent Where admin_no1=@admin_no1", myConn)
            myCmd.Parameters.AddWithValue("@admin_no1", AdmNo)
            myConn.Open()
            Dim objAdmNo As Object = myCmd.ExecuteScalar
            Return Convert.ToInt32(objAdmNo)
        End Using
    End Function

    ''' <summary>
    ''' Convert.ToString turns both Nothing and DBNull into an empty string. A missing student and a
    ''' blank email therefore both return "".
    ''' </summary>
    Public Shared Function GetEmailByAdmNo(ByVal AdmNo As String) As String
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Dim myCmd As OleDbCommand
            myCmd = New OleDbCommand("Select Email from Adm_CurrentStudent Where admin_no1=@admin_no1", myConn)
            myCmd.Parameters.AddWithValue("@admin_no1", AdmNo)
            myConn.Open()
            Dim objEmail As Object = myCmd.ExecuteScalar
            Return Convert.ToString(objEmail)
        End Using
    End Function

    ''' <summary>
    ''' Returns True when at least one concession row exists for this numeric id.
    ''' </summary>
    Public Shared Function GetStudentExistsInConcession(ByVal AdminNo As Int32) As Boolean
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                Dim myCmd As OleDbCommand
                myCmd = New OleDbCommand("Select adminNo from Adm_ClassFee_Concession Where adminNo=@adminNo", myConn)
                myCmd.Parameters.AddWithValue("@adminNo", AdminNo)
                myConn.Open()
                Dim obj As Object = myCmd.ExecuteScalar

                If obj Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            Finally
                If Not (myConn Is Nothing) Then
                    myConn.Dispose()
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Loads the full profile for an admission number, or Nothing if none matches.
    ''' Convert.ToDateTime throws on DBNull, so admindate, dob and effect_date must be filled for
    ''' this to succeed. rollNo is not set, because it lives in the placement table.
    ''' </summary>
    Public Shared Function GetStudentByAdmNo(ByVal AdminNo As String) As StudentAdminClass_Properties
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                Dim myCmd As OleDbCommand
                Dim myReader As OleDbDataReader
                myCmd = New OleDbCommand("Select * from Adm_CurrentStudent Where admin_no1=@admin_no1", myConn)
                myCmd.Parameters.AddWithValue("@admin_no1", AdminNo)
                myConn.Open()
                myReader = myCmd.ExecuteReader()
                Try
                    If myReader.HasRows Then
                        ' Only the first matching row is mapped.
                        myReader.Read()
                        Dim Student As New StudentAdminClass_Properties
                        Student.admin_no = Convert.ToInt32(myReader("admin_no"))
                        Student.admin_no1 = myReader("admin_no1").ToString
                        Student.academicyear = myReader("academicyear").ToString
                        Student.admindate = Convert.ToDateTime(myReader("admindate"))
                        Student.Admission_For = myReader("Admission_For").ToString
                        Student.first_name = myReader("first_name").ToString
                        Student.middle_name = myReader("middle_name").ToString
                        Student.last_name = myReader("last_name").ToString
                        Student.gender = myReader("gender").ToString
                        Student.dob = Convert.ToDateTime(myReader("dob"))
                        Student.grp = myReader("grp").ToString
                        Student.yea = myReader("yea").ToString
                        Student.sec = myReader("sec").ToString
                        Student.medium = myReader("medium").ToString
                        Student.category = myReader("category").ToString
                        Student.idmarks1 = myReader("idmarks1").ToString
                        Student.idmarks2 = myReader("idmarks2").ToString
                        Student.effect_date = Convert.ToDateTime(myReader("effect_date"))
                        Student.caste = myReader("caste").ToString
                        Student.religion = myReader("religion").ToString
                        Student.nationality = myReader("nationality").ToString
                        Student.optional_language = myReader("optional_language").ToString
                        Student.address = myReader("address").ToString
                        Student.city = myReader("city").ToString
                        Student.state = myReader("state").ToString
                        Student.country = myReader("country").ToString
                        Student.Phone = myReader("Phone").ToString
                        Student.Mobile = myReader("Mobile").ToString
                        Student.Email = myReader("Email").ToString
                        Student.pre_school = myReader("pre_school").ToString
                        Student.status = myReader("status").ToString
                        ' Photo is assigned as read, so a profile with no photo yields
                        ' DBNull.Value rather than Nothing.
                        Student.Photo = myReader("Photo")
                        Student.joinedclass = myReader("joinedclass").ToString
                        Return Student
                    Else
                        Return Nothing
                    End If
                Finally
                    If Not (myReader Is Nothing) Then
                        myReader.Dispose()
                    End If
                End Try
            Finally
                If Not (myConn Is Nothing) Then
                    myConn.Dispose()
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Loads a short record for an active student (status 'A') who has a placement in the year held
    ''' in acadamicyear. That year is a value from outside this method, not an argument. The full
    ''' name goes into first_name and the concession ID into rollNo. Nothing is returned when there
    ''' is no such active placement.
    ''' </summary>
    Public Shared Function GetStudentNormalByAdmNo(ByVal AdminNo As String) As StudentAdminClass_Properties
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                Dim myCmd As OleDbCommand
                Dim myReader As OleDbDataReader
                ' The INNER JOIN requires a placement row for that year. The LEFT JOIN keeps
                ' students without a concession, for whom c.ID is null. grp comes from the
                ' profile, while yea and sec come from the placement.
                myCmd = New OleDbCommand("select s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, s.grp, a.yea, a.sec, s.medium, s.admin_no, s.academicyear, s.Admission_For, c.ID, s.Email, s.Mobile from ((Adm_CurrentStudent s INNER JOIN Adm_StudentClasses a ON a.admin_no1=s.admin_no1) LEFT JOIN Adm_ClassFee_Concession c ON s.admin_no=c.adminNo) where a.academicyear=@academicyear and s.admin_no1=@admin_no1 and s.status='A'", myConn)
                myCmd.Parameters.AddWithValue("@academicyear", If(acadamicyear, String.Empty))
                myCmd.Parameters.AddWithValue("@admin_no1", If(AdminNo, String.Empty))
                myConn.Open()
                myReader = myCmd.ExecuteReader()
                Try
                    If myReader.HasRows Then
                        myReader.Read()
                        Dim Student As New StudentAdminClass_Properties
                        Student.admin_no = Convert.ToInt32(myReader("admin_no"))
                        ' academicyear here is read from the profile row. For promoted students
                        ' that can be the earlier year written at insert, not the placement year
                        ' used in the filter.
                        Student.academicyear = myReader("academicyear").ToString
                        Student.Admission_For = myReader("Admission_For").ToString
                        Student.first_name = myReader("StudentName").ToString
                        Student.grp = myReader("grp").ToString
                        Student.yea = myReader("yea").ToString
                        Student.sec = myReader("sec").ToString
                        Student.medium = myReader("medium").ToString
                        ' A null concession ID is stored as 0, which callers can test for "no
                        ' concession".
                        If Not IsDBNull(myReader("ID")) Then
                            Student.rollNo = CType(myReader("ID"), Integer)
                        Else
                            Student.rollNo = 0
                        End If
                        Student.Email = myReader("Email").ToString
                        Student.Mobile = myReader("Mobile").ToString

                        Return Student
                    Else
                        Return Nothing
                    End If
                Finally
                    If Not (myReader Is Nothing) Then
                        myReader.Dispose()
                    End If
                End Try
            Finally
                If Not (myConn Is Nothing) Then
                    myConn.Dispose()
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns one properties object per profile row, in the order the database yields them.
    ''' joinedclass and rollNo are left at their defaults. The DBNull rule on the three date columns
    ''' applies as in the single-student load.
    ''' </summary>
    Public Shared Function GetStudentsList() As List(Of StudentAdminClass_Properties)
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                Dim myCmd As OleDbCommand
                Dim myReader As OleDbDataReader
                myCmd = New OleDbCommand("Select * from Adm_CurrentStudent", myConn)
                myConn.Open()
                myReader = myCmd.ExecuteReader()
                Try
                    Dim Students As New List(Of StudentAdminClass_Properties)
                    ' Read returns False after the last row, so an empty table gives an empty list
                    ' rather than Nothing.
                    While myReader.Read
                        Dim Student As New StudentAdminClass_Properties
                        Student.admin_no = Convert.ToInt32(myReader("admin_no"))
                        Student.admin_no1 = myReader("admin_no1").ToString
                        Student.academicyear = myReader("academicyear").ToString
                        Student.admindate = Convert.ToDateTime(myReader("admindate"))
                        Student.Admission_For = myReader("Admission_For").ToString
                        Student.first_name = myReader("first_name").ToString
                        Student.middle_name = myReader("middle_name").ToString
                        Student.last_name = myReader("last_name").ToString
                        Student.gender = myReader("gender").ToString
                        Student.dob = Convert.ToDateTime(myReader("dob"))
                        Student.grp = myReader("grp").ToString
                        Student.yea = myReader("yea").ToString
                        Student.sec = myReader("sec").ToString
                        Student.medium = myReader("medium").ToString
                        Student.category = myReader("category").ToString
                        Student.idmarks1 = myReader("idmarks1").ToString
                        Student.idmarks2 = myReader("idmarks2").ToString
                        Student.effect_date = Convert.ToDateTime(myReader("effect_date"))
                        Student.caste = myReader("caste").ToString
                        Student.religion = myReader("religion").ToString
                        Student.nationality = myReader("nationality").ToString
                        Student.optional_language = myReader("optional_language").ToString
                        Student.address = myReader("address").ToString
                        Student.city = myReader("city").ToString
                        Student.state = myReader("state").ToString
                        Student.country = myReader("country").ToString
                        Student.Phone = myReader("Phone").ToString
                        Student.Mobile = myReader("Mobile").ToString
                        Student.Email = myReader("Email").ToString
                        Student.pre_school = myReader("pre_school").ToString
                        Student.status = myReader("status").ToString
                        Student.Photo = myReader("Photo")

                        Students.Add(Student)
                    End While
                    Return Students
                Finally
                    If Not (myReader Is Nothing) Then
                        myReader.Dispose()
                    End If
                End Try
            Finally
                If Not (myConn Is Nothing) Then
                    myConn.Dispose()
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns the number of profile rows. It uses MyCommand, declared outside this method, which
    ''' is replaced with a new command on each call.
    ''' </summary>
    Public Shared Function GetAdminRecordsCount() As Int32
        Using myConn As OleDbConnection = ConnectionClass.GetConnection
            Try
                MyCommand = New OleDbCommand("Select count(*) from Adm_CurrentStudent", myConn)
                myConn.Open()
                Dim obj As Object = MyCommand.ExecuteScalar
                ' count(*) yields a number even for an empty table, so an empty table returns 0
                ' through the conversion below.
                If IsDBNull(obj) Then
                    Return 0
                Else
                    Return Convert.ToInt32(obj)
                End If
            Finally
                If Not (myConn Is Nothing) Then
                    myConn.Dispose()
                End If
            End Try
        End Using
    End Function

End Class
