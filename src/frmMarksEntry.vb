' This form enters marks for one exam of one class, section, medium and subject. Load fills the
' selection lists, and the SHOW button loads that exam's students from MarksClass into the grid.
' Save writes the same table back through MarksClass. When a caller sets PK_Id and the public
' selection fields before the form opens, Load applies them and runs SHOW at once. Edits to the
' marks column are limited to the maximum marks by restoring the value held in Marks_Previous, and
' the ranking menu passes the current selection on to frmMarksView.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb

Public Class frmMarksEntry
    ''' <summary>
    ''' Butshow_Click fills this table and binds it to the grid, so edits made in the grid are in
    ''' the table that Button2_Click saves.
    ''' </summary>
    Dim StudentsData As DataTable

    ''' <summary>
    ''' A caller sets these fields before the form is shown. A PK_Id above zero makes Load preselect
    ''' the values and show the students at once; PK_Id is also passed as the exam id to
    ''' GetExamStudentsById and frmMarksView.
    ''' </summary>
    Public PK_Id As Integer
    Public ClassName As String
    Public Section As String
    Public ExamName As String
    Public Medium As String
    Public SubjectName As String

    ''' <summary>
    ''' Holds the cell value from the start of an edit. For example, with a previous value of 40 and
    ''' max marks of 50, typing 65 puts 40 back in the cell.
    ''' </summary>
    Public Marks_Previous As Double
    Private Sub frmMarksEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Items_Add_Query("select SEC from SEC", cmbsec, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", CMBCLASS, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select exam_list from exam_list", cmbexam, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select MEDIUM from MEDIUM", cmbmedium, 0, ControlNameAddEnum.ComboBox, 1)
        cmbacyr.Items.Add(acadamicyear)
        cmbacyr.Text = acadamicyear
        If PK_Id > 0 Then
            CMBCLASS.Text = ClassName
            cmbsec.Text = Section
            cmbexam.Text = ExamName
            cmbmedium.Text = Medium
            ' The subject list depends on class and medium, so those are set first and the list is
            ' filled before the subject text is assigned.
            cmbsubject_Click(Nothing, Nothing)
            cmbsubject.Text = SubjectName
            Butshow_Click(Nothing, Nothing)
        Else
            ' Opened from the menu: the selections the designer keeps disabled are the user's to make.
            For Each c As Control In New Control() {CMBCLASS, cmbsec, cmbsubject, dtdoe, cmbexam, cmbmedium}
                c.Enabled = True
            Next
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Sub cmbsubject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbsubject.Click
        ' Apostrophes are doubled so that a class or medium containing one stays inside its quoted
        ' literal. The list is rebuilt on each click to match the current class and medium.
        Items_Add_Query("select SUBJECT from SUBJECT WHERE YR='" & CMBCLASS.Text.Replace("'", "''") & "' AND medium='" & cmbmedium.Text.Replace("'", "''") & "'", cmbsubject, 0, ControlNameAddEnum.ComboBox, 1)
    End Sub

    Private Sub Butshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butshow.Click
        If cmbacyr.Text = "" Or CMBCLASS.Text = "" Or cmbexam.Text = "" Or cmbsec.Text = "" Or cmbsubject.Text = "" Or txtmaxmarks.Text = "" Or cmbmedium.Text = "" Then
            MessageLabel.Text = "All Fileds should be filled"
            Exit Sub
        End If
        If Not IsNumeric(txtmaxmarks.Text) Then
            MessageLabel.Text = "Max marks should be a number"
            Exit Sub
        End If


        Dim PR As New MarksClass_Properties
        PR.acyear = cmbacyr.Text
        PR.cls = CMBCLASS.Text
        PR.sec = cmbsec.Text
        PR.subject = cmbsubject.Text
        PR.medium = cmbmedium.Text
        PR.examdt = dtdoe.Value.Date
        PR.examtype = cmbexam.Text
        PR.maxmarks = txtmaxmarks.Text

        StudentsData = MarksClass.GetExamStudentsById(PR, PK_Id)
        StudentsDataGridView.AutoGenerateColumns = False
        StudentsDataGridView.DataSource = StudentsData

        ' With no stored exam, Delete is hidden; otherwise it keeps its designer visibility.
        If PK_Id > 0 Then
        Else
            DeleteButton.Visible = False
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If cmbacyr.Text = "" Or CMBCLASS.Text = "" Or cmbexam.Text = "" Or cmbsec.Text = "" Or cmbsubject.Text = "" Or txtmaxmarks.Text = "" Or cmbmedium.Text = "" Then
            MessageLabel.Text = "All Fileds should be filled"
            Exit Sub
        End If
        If Not IsNumeric(txtmaxmarks.Text) Then
            MessageLabel.Text = "Max marks should be a number"
            Exit Sub
        End If

        ' Saving needs SHOW to have loaded at least one student row first.
        If StudentsData Is Nothing OrElse StudentsData.Rows.Count = 0 Then
            MessageLabel.Text = "Invalid Students"
            Exit Sub
        End If

        Dim PR As New MarksClass_Properties
        PR.acyear = cmbacyr.Text
        PR.cls = CMBCLASS.Text
        PR.sec = cmbsec.Text
        PR.subject = cmbsubject.Text
        PR.medium = cmbmedium.Text
        PR.examdt = dtdoe.Value.Date
        PR.examtype = cmbexam.Text
        PR.maxmarks = txtmaxmarks.Text


        ' A result above zero counts as saved, and any other result shows "Invalid".
        If MarksClass.InsertExam(PR, StudentsData) > 0 Then
            MessageLabel.Text = "Data Saved"
        Else
            MessageLabel.Text = "Invalid"
        End If

    End Sub

    Private Sub DeleteButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteButton.Click

    End Sub

    Private Sub cmbsubject_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbsubject.SelectedIndexChanged

    End Sub

    Private Sub StudentsDataGridView_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles StudentsDataGridView.CellBeginEdit
        ' Only the fourth column (index 3) is tracked. A DBNull cell is remembered as 0, so a
        ' rejected entry in an empty cell becomes 0.
        If e.ColumnIndex = 3 Then
            If IsDBNull(StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value) = False Then
                Marks_Previous = Convert.ToDouble(StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value)
            Else
                Marks_Previous = 0
            End If

        End If
    End Sub

    Private Sub StudentsDataGridView_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles StudentsDataGridView.CellEndEdit
        If e.ColumnIndex = 3 Then
            If IsDBNull(StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value) = False Then
                ' A value equal to the maximum is kept; only a larger one is reverted.
                If Convert.ToDouble(StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value) > Convert.ToDouble(txtmaxmarks.Text) Then
                    StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value = Marks_Previous
                End If
            End If
        End If
    End Sub

    Private Sub cmbexam_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbexam.SelectionChangeCommitted
        Using cn As OleDbConnection = ConnectionClass.GetConnection
            Dim I As Object
            Dim c1 As New OleDbCommand("Select maxmarks from exam_max_marks Where subject=@subject and examtype=@examtype and medium=@medium", cn)
            c1.Parameters.AddWithValue("@subject", cmbsubject.Text)
            ' During SelectionChangeCommitted the combo's Text can still hold the old choice, so
            ' the selected item is read instead. OleDb binds parameters by position, so they are
            ' added in placeholder order.
            c1.Parameters.AddWithValue("@examtype", cmbexam.GetItemText(cmbexam.SelectedItem))
            c1.Parameters.AddWithValue("@medium", cmbmedium.Text)

            cn.Open()
            I = c1.ExecuteScalar
            ' No matching row returns Nothing and a null column returns DBNull. Both leave the
            ' maximum blank for the user to type.
            If I Is Nothing OrElse IsDBNull(I) Then
                txtmaxmarks.Text = ""
            Else
                txtmaxmarks.Text = CStr(I)
            End If

        End Using
    End Sub

    ''' <summary>
    ''' The shown exam's marks ranked in frmMarksView: class-wise ("cw") or section-wise ("sw").
    ''' PK_Id holds the exam's id once SHOW has found its stored marks.
    ''' </summary>
    Private Sub RankingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassWiseRankingToolStripMenuItem.Click, SectionWiseRankingToolStripMenuItem.Click
        ' The shared ranktype is set before the dialog opens: the class-wise item gives "cw" and
        ' the other handled item gives "sw".
        ranktype = If(sender Is ClassWiseRankingToolStripMenuItem, "cw", "sw")
        Dim frm As New frmMarksView
        frm.examid = PK_Id
        frm.ClassName = CMBCLASS.Text
        frm.Section = cmbsec.Text
        frm.ExamName = cmbexam.Text
        frm.Medium = cmbmedium.Text
        frm.SubjectName = cmbsubject.Text
        frm.dtdoe.Value = dtdoe.Value
        frm.txtmaxmarks.Text = txtmaxmarks.Text
        frm.ShowDialog()
    End Sub
End Class
