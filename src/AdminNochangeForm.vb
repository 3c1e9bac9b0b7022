' Loads the active students matching a chosen class, section, medium and academic year into a
' grid, lets the user type a new admin number per row, and saves those numbers. The load handler
' fills the form-level DataSet and adds an empty NewAdminNo column. Editing a cell checks the new
' value for duplicates. The save handler walks the same DataSet, calls Modify_AdminNo for each
' filled row, and reloads after any success, so a load must come first.
Imports System.Data.OleDb
Public Class AdminNoChangeForm

    ''' <summary>
    ''' Stays Nothing until the first load, which the save handler checks before reading it.
    ''' </summary>
    Dim myStudents As DataSet
  
    ''' <summary>
    ''' Picks one of three queries depending on whether class and section are "All". Parameters are
    ''' added in the order of the ? placeholders, because OLE DB binds them by position, not by
    ''' name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim myAdapter As OleDbDataAdapter
        Dim sqry As String = ""
        Dim sv() As String

        ' Index 0 sorts by admin_no1 and any other index sorts by first_name. The column name is
        ' appended to the SQL text rather than passed as a parameter.
        If SortComboBox.SelectedIndex = 0 Then
            sqry = "a.admin_no1"
        Else
            sqry = "a.first_name"
        End If

        myStudents = New DataSet

        myCon.Close()
        myCon.Open()
        If cmbclass.Text = "" Or cmbsec.Text = "" Or cmbmedium.Text = "" Then
            MessageBox.Show("Please Select All Fields")
            Return
        ElseIf cmbclass.Text <> "All" And cmbsec.Text = "All" Then
            sv = New String() {"select a.admin_no, a.admin_no1, a.first_name & ' ' & a.middle_name & ' ' & a.last_name as StudentName from Adm_CurrentStudent a INNER JOIN Adm_StudentClasses s ON a.admin_no1=s.admin_no1 Where s.yea=?", " and s.academicyear=?", " and a.medium=?", " and a.status='A' order by " & sqry}
            myAdapter = New OleDbDataAdapter(String.Concat(sv), myCon)
            myAdapter.SelectCommand.Parameters.AddWithValue("?", cmbclass.Text)
            myAdapter.SelectCommand.Parameters.AddWithValue("?", AcademicYearComboBox.Text)
            myAdapter.SelectCommand.Parameters.AddWithValue("?", cmbmedium.Text)
        ElseIf cmbclass.Text = "All" And cmbsec.Text = "All" Then
            sv = New String() {"select a.admin_no, a.admin_no1, a.first_name & ' ' & a.middle_name & ' ' & a.last_name as StudentName from Adm_CurrentStudent a INNER JOIN Adm_StudentClasses s ON a.admin_no1=s.admin_no1 where s.academicyear=?", " and a.medium=?", " and a.status='A' order by " & sqry}
            myAdapter = New OleDbDataAdapter(String.Concat(sv), myCon)
            myAdapter.SelectCommand.Parameters.AddWithValue("?", AcademicYearComboBox.Text)
            myAdapter.SelectCommand.Parameters.AddWithValue("?", cmbmedium.Text)
        ElseIf cmbclass.Text <> "All" And cmbsec.Text <> "All" Then
            sv = New String() {"select a.admin_no, a.admin_no1, a.first_name & ' ' & a.middle_name & ' ' & a.last_name as StudentName from Adm_CurrentStudent a INNER JOIN Adm_StudentClasses s ON a.admin_no1=s.admin_no1 Where s.yea=?", " and s.sec=?", " and s.academicyear=?", " and a.status='A' and a.medium=?", " order by " & sqry}
            myAdapter = New OleDbDataAdapter(String.Concat(sv), myCon)
            myAdapter.SelectCommand.Parameters.AddWithValue("?", cmbclass.Text)
            myAdapter.SelectCommand.Parameters.AddWithValue("?", cmbsec.Text)
            myAdapter.SelectCommand.Parameters.AddWithValue("?", AcademicYearComboBox.Text)
            myAdapter.SelectCommand.Parameters.AddWithValue("?", cmbmedium.Text)
        Else
            Return
        End If

        myAdapter.Fill(myStudents, "Students")

        ' The added column is DBNull in every row, so only cells the user fills are picked up on
        ' save.
        myStudents.Tables("Students").Columns.Add("NewAdminNo", GetType(System.String))

        StudentsDataGridView.DataSource = myStudents.Tables("Students")

        FillReadOnlyColumnColor(StudentsDataGridView)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
       
        If P_AdmnEntry <> "Yes" Then
            MessageBox.Show("You can not save trail version.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' HasChanges becomes true only after an edit, so a freshly loaded grid saves nothing.
        If myStudents IsNot Nothing AndAlso myStudents.HasChanges Then
            Dim c As Boolean = False
            For Each R As DataRow In myStudents.Tables("Students").Rows
                ' Rows left blank, or reset to DBNull by the duplicate check, are skipped.
                If IsDBNull(R("NewAdminNo")) = False Then
                    Dim status As Integer = StudentAdminClass.Modify_AdminNo(Convert.ToInt32(R("admin_no")), CType(R("admin_no1"), String), CType(R("NewAdminNo"), String))
                    ' c only records whether at least one update returned a positive status. A
                    ' failed row shows no message of its own.
                    If status > 0 Then
                        c = True
                    End If
                End If
            Next


            If c Then
                MessageBox.Show("Data Saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloading rebuilds the DataSet, which clears every typed number.
                Button1_Click(Nothing, Nothing)
            End If

        End If
    End Sub

    Private Sub AdminNoChangeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select SEC from SEC", cmbsec, 0, ControlNameAddEnum.ComboBox, 1)

        Items_Add_Query("select cls from cls", cmbclass, 0, ControlNameAddEnum.ComboBox, 1)

        Items_Add_Query("select MEDIUM from MEDIUM", cmbmedium, 0, ControlNameAddEnum.ComboBox, 1)

        ' Adds the trailing "All" entries that the load handler tests for.
        cmbclass.Items.Add("All")
        cmbsec.Items.Add("All")

        ' Preselects the second medium when there is more than one. Otherwise medium stays empty
        ' and blocks loading until the user chooses one.
        If cmbmedium.Items.Count > 1 Then
            cmbmedium.SelectedIndex = 1
        End If

        AcademicYearComboBox.Items.Add(acadamicyear)
        AcademicYearComboBox.Text = acadamicyear

        SortComboBox.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' Checks the current row's NewAdminNo after any cell edit. A number that Found_AdminNo reports
    ''' as existing is reset to DBNull so it is never saved.
    ''' </summary>
    Private Sub StudentsDataGridView_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StudentsDataGridView.CellEndEdit
        If Not IsDBNull(StudentsDataGridView.CurrentRow.Cells("NewAdminNo").Value) Then
            If StudentAdminClass.Found_AdminNo(StudentsDataGridView.CurrentRow.Cells("NewAdminNo").Value.ToString) Then
                MessageBox.Show("New Admin No already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                StudentsDataGridView.CurrentRow.Cells("NewAdminNo").Value = DBNull.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving, so unsaved numbers are lost.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
