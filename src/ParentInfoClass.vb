Imports System.Data.OleDb
''' <summary>
''' Holds only shared functions and no instance state: each call takes its own connection from
''' ConnectionClass.GetConnection and releases it through Using. Callers name a student by the
''' admin_no1 text, and both functions map it to ParentInfo's numeric admin_no through
''' Adm_CurrentStudent, so a student absent from that table can neither be written nor read.
''' </summary>
Public Class ParentInfoClass
    ''' <summary>
    ''' Writes the parent row for the student whose admin_no1 is given. Returns rows affected, which
    ''' is 1 for a new row or the count of rows matched on update. Both statements reuse the one
    ''' connection opened below.
    ''' </summary>
    Public Shared Function Insert_Modify(ByVal InsertRecord As ParentInfoClass_Properties) As Integer
        ' Using closes the connection on every exit, including the early Return 0, the Return in
        ' either branch, and any exception thrown by a command.
        Using con As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand
            ' val tells whether a ParentInfo row already exists, and val1 holds the admin_no that
            ' row is keyed on; the branch further down reads both.
            Dim val, val1 As Object

            ' The existence check keys on the admin_no found through admin_no1, the same key the
            ' row written below uses.
            cmd = New OleDbCommand("Select admin_no from ParentInfo Where admin_no in (select admin_no from Adm_CurrentStudent Where admin_no1=@admin_no1)", con)
            cmd.Parameters.AddWithValue("@admin_no1", InsertRecord.admin_no1)
            ' The connection is opened once here and stays open for the existence check, the
            ' admin_no lookup and the final insert or update.
            con.Open()
            ' ExecuteScalar gives Nothing when the subquery matches no ParentInfo row, and that
            ' Nothing is what selects the insert branch.
            val = cmd.ExecuteScalar

            ' Maps the admission number shown to the user onto the numeric admin_no that
            ' ParentInfo stores.
            cmd = New OleDbCommand("Select admin_no from Adm_CurrentStudent Where admin_no1=@admin_no1", con)
            ' The parameter is added afresh because the previous one belongs to the earlier
            ' command, and an OleDbParameter can sit in only one collection.
            cmd.Parameters.AddWithValue("@admin_no1", InsertRecord.admin_no1)
            ' ExecuteScalar returns the first column of the first row, so if several current
            ' students shared one admin_no1, only one of their admin_no values would be used.
            val1 = cmd.ExecuteScalar
            ' An admin_no1 absent from Adm_CurrentStudent ends here with 0, before any insert or
            ' update has run.
            If val1 Is Nothing OrElse IsDBNull(val1) Then
                Return 0
            End If

            ' OLE DB binds parameters by position, not name, so each AddWithValue below must
            ' follow the order of the placeholders in the SQL text.
            If val Is Nothing Then
                ' The insert names 21 columns and 21 placeholders: admin_no, seven father fields,
                ' seven mother fields and six guardian fields.
                cmd = New OleDbCommand("Insert into ParentInfo(admin_no, fat_Name, fat_Qualification, fat_Occupation, fat_Phone, fat_Mobile, fat_Email, fat_AnnualIncome, mot_Name, mot_Qualification, mot_Occupation, mot_Phone, mot_Mobile, mot_Email, mot_AnnualIncome, gua_Name, gua_Relationship, gua_Qualification, gua_Occupation, gua_Phone, gua_Mobile) values(@admin_no, @fat_Name, @fat_Qualification, @fat_Occupation, @fat_Phone, @fat_Mobile, @fat_Email, @fat_AnnualIncome, @mot_Name, @mot_Qualification, @mot_Occupation, @mot_Phone, @mot_Mobile, @mot_Email, @mot_AnnualIncome, @gua_Name, @gua_Relationship, @gua_Qualification, @gua_Occupation, @gua_Phone, @gua_Mobile)", con)
                ' When no current student has that admin_no1, the function has already returned 0
                ' above, so val1 holds a real admin_no here.
                cmd.Parameters.AddWithValue("@admin_no", Convert.ToInt32(val1))
                cmd.Parameters.AddWithValue("@fat_Name", InsertRecord.fat_Name)
                cmd.Parameters.AddWithValue("@fat_Qualification", InsertRecord.fat_Qualification)
                cmd.Parameters.AddWithValue("@fat_Occupation", InsertRecord.fat_Occupation)
                cmd.Parameters.AddWithValue("@fat_Phone", InsertRecord.fat_Phone)
                cmd.Parameters.AddWithValue("@fat_Mobile", InsertRecord.fat_Mobile)
                cmd.Parameters.AddWithValue("@fat_Email", InsertRecord.fat_Email)
                cmd.Parameters.AddWithValue("@fat_AnnualIncome", InsertRecord.fat_AnnualIncome)
                cmd.Parameters.AddWithValue("@mot_Name", InsertRecord.mot_Name)
                cmd.Parameters.AddWithValue("@mot_Qualification", InsertRecord.mot_Qualification)
                cmd.Parameters.AddWithValue("@mot_Occupation", InsertRecord.mot_Occupation)
                cmd.Parameters.AddWithValue("@mot_Phone", InsertRecord.mot_Phone)
                cmd.Parameters.AddWithValue("@mot_Mobile", InsertRecord.mot_Mobile)
                cmd.Parameters.AddWithValue("@mot_Email", InsertRecord.mot_Email)
                cmd.Parameters.AddWithValue("@mot_AnnualIncome", InsertRecord.mot_AnnualIncome)
                ' The guardian block has no Email or AnnualIncome, so it ends at gua_Mobile,
                ' matching the column list.
                cmd.Parameters.AddWithValue("@gua_Name", InsertRecord.gua_Name)
                cmd.Parameters.AddWithValue("@gua_Relationship", InsertRecord.gua_Relationship)
                cmd.Parameters.AddWithValue("@gua_Qualification", InsertRecord.gua_Qualification)
                cmd.Parameters.AddWithValue("@gua_Occupation", InsertRecord.gua_Occupation)
                cmd.Parameters.AddWithValue("@gua_Phone", InsertRecord.gua_Phone)
                cmd.Parameters.AddWithValue("@gua_Mobile", InsertRecord.gua_Mobile)
                ' ExecuteNonQuery returns an Integer row count, so widening it to Long and
                ' converting back to Int32 cannot overflow.
                Dim k As Long = cmd.ExecuteNonQuery
                Return Convert.ToInt32(k)
            Else
                ' The WHERE placeholder comes last in this statement, so @admin_no is added after
                ' all the SET values.
                cmd = New OleDbCommand("Update ParentInfo set fat_Name=@fat_Name, fat_Qualification=@fat_Qualification, fat_Occupation=@fat_Occupation, fat_Phone=@fat_Phone, fat_Mobile=@fat_Mobile, fat_Email=@fat_Email, fat_AnnualIncome=@fat_AnnualIncome, mot_Name=@mot_Name, mot_Qualification=@mot_Qualification, mot_Occupation=@mot_Occupation, mot_Phone=@mot_Phone, mot_Mobile=@mot_Mobile, mot_Email=@mot_Email, mot_AnnualIncome=@mot_AnnualIncome, gua_Name=@gua_Name, gua_Relationship=@gua_Relationship, gua_Qualification=@gua_Qualification, gua_Occupation=@gua_Occupation, gua_Phone=@gua_Phone, gua_Mobile=@gua_Mobile where admin_no=@admin_no", con)
                ' These 20 SET values follow the same order as in the insert minus admin_no, so
                ' with @admin_no added last the statement binds 21 values in total.
                cmd.Parameters.AddWithValue("@fat_Name", InsertRecord.fat_Name)
                cmd.Parameters.AddWithValue("@fat_Qualification", InsertRecord.fat_Qualification)
                cmd.Parameters.AddWithValue("@fat_Occupation", InsertRecord.fat_Occupation)
                cmd.Parameters.AddWithValue("@fat_Phone", InsertRecord.fat_Phone)
                cmd.Parameters.AddWithValue("@fat_Mobile", InsertRecord.fat_Mobile)
                cmd.Parameters.AddWithValue("@fat_Email", InsertRecord.fat_Email)
                cmd.Parameters.AddWithValue("@fat_AnnualIncome", InsertRecord.fat_AnnualIncome)
                cmd.Parameters.AddWithValue("@mot_Name", InsertRecord.mot_Name)
                cmd.Parameters.AddWithValue("@mot_Qualification", InsertRecord.mot_Qualification)
                cmd.Parameters.AddWithValue("@mot_Occupation", InsertRecord.mot_Occupation)
                cmd.Parameters.AddWithValue("@mot_Phone", InsertRecord.mot_Phone)
                cmd.Parameters.AddWithValue("@mot_Mobile", InsertRecord.mot_Mobile)
                cmd.Parameters.AddWithValue("@mot_Email", InsertRecord.mot_Email)
                cmd.Parameters.AddWithValue("@mot_AnnualIncome", InsertRecord.mot_AnnualIncome)
                cmd.Parameters.AddWithValue("@gua_Name", InsertRecord.gua_Name)
                cmd.Parameters.AddWithValue("@gua_Relationship", InsertRecord.gua_Relationship)
                cmd.Parameters.AddWithValue("@gua_Qualification", InsertRecord.gua_Qualification)
                cmd.Parameters.AddWithValue("@gua_Occupation", InsertRecord.gua_Occupation)
                cmd.Parameters.AddWithValue("@gua_Phone", InsertRecord.gua_Phone)
                cmd.Parameters.AddWithValue("@gua_Mobile", InsertRecord.gua_Mobile)
                cmd.Parameters.AddWithValue("@admin_no", Convert.ToInt32(val1))
                ' If ParentInfo held more than one row with this admin_no, all of them would be
                ' overwritten and the returned count would exceed 1.
                Dim k As Long = cmd.ExecuteNonQuery
                Return Convert.ToInt32(k)
            End If
        End Using
    End Function
    ''' <summary>
    ''' Looks up parents by admin_no1 through Adm_CurrentStudent. Returns Nothing when there is no
    ''' match, and only the first row when there are several.
    ''' </summary>
    Public Shared Function GetParentByAdmNo(ByVal AdminNo As String) As ParentInfoClass_Properties
        Using con As OleDbConnection = ConnectionClass.GetConnection()
            ' Columns are read by name further down, so the order in which Select * returns them
            ' does not matter.
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from ParentInfo where admin_no in (select admin_no from Adm_CurrentStudent Where admin_no1=@admin_no1)", con)
            cmd.Parameters.AddWithValue("@admin_no1", AdminNo)
            con.Open()
            ' The nested Using blocks dispose the reader before the connection, and both are
            ' released on the early Return record as well.
            Using dr As OleDbDataReader = cmd.ExecuteReader
                If dr.HasRows Then
                    dr.Read()
                    Dim record As New ParentInfoClass_Properties()
                    record.admin_no = Convert.ToInt32(dr("admin_no"))
                    ' A null text column becomes "" through ToString.
                    record.fat_Name = dr("fat_Name").ToString
                    record.fat_Qualification = dr("fat_Qualification").ToString
                    record.fat_Occupation = dr("fat_Occupation").ToString
                    record.fat_Phone = dr("fat_Phone").ToString
                    record.fat_Mobile = dr("fat_Mobile").ToString
                    record.fat_Email = dr("fat_Email").ToString
                    record.fat_AnnualIncome = Convert.ToDouble(dr("fat_AnnualIncome"))
                    record.mot_Name = dr("mot_Name").ToString
                    record.mot_Qualification = dr("mot_Qualification").ToString
                    record.mot_Occupation = dr("mot_Occupation").ToString
                    record.mot_Phone = dr("mot_Phone").ToString
                    record.mot_Mobile = dr("mot_Mobile").ToString
                    record.mot_Email = dr("mot_Email").ToString
                    record.mot_AnnualIncome = Convert.ToDouble(dr("mot_AnnualIncome"))
                    record.gua_Name = dr("gua_Name").ToString
                    record.gua_Relationship = dr("gua_Relationship").ToString
                    record.gua_Qualification = dr("gua_Qualification").ToString
                    record.gua_Occupation = dr("gua_Occupation").ToString
                    record.gua_Phone = dr("gua_Phone").ToString
                    record.gua_Mobile = dr("gua_Mobile").ToString
                    Return record
                Else
                    ' Callers must test for Nothing before reading any field of the result.
                    Return Nothing
                End If
            End Using
        End Using
    End Function
End Class
