' Windows Forms handlers for a school setup form whose tabs maintain academic years, classes and
' sections, subject lists, the subjects taught to each medium and class, exam types, and exam
' names with their grade bands, plus a logo picture. Switching tabs reloads that tab's grids and
' combo boxes. Choosing a combo value then loads the dependent data into form-level tables such as
' mySubjects and myGrades. Buttons edit those tables and save them through SubjectListClass,
' ExamNamesClass or direct OleDb commands. Exam types and exam names track edit mode in the
' button's text and in the fields pk_et_id and ExamPKId.
Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Data
Imports System.Data.OleDb
Imports SMS_ClassLibrary
Imports System.Net.Mail

Partial Public Class frmschoolname
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wired to SelectionChangeCommitted, so it runs only when the user picks a class, not when
    ''' code changes the index. It loads the subjects already assigned to the chosen medium and
    ''' class into mySubjects. It drops those subjects from ClassSubjectsListView so they cannot be
    ''' added twice. It also fills the list of other classes the set can be copied to.
    ''' </summary>
    Private Sub cmbyear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbyear.SelectionChangeCommitted

        ' The grid is unbound first, so it stays empty when no class is selected and never shows
        ' the previous class's rows.
        SubjectsDataGridView.DataSource = Nothing

        If cmbyear.SelectedIndex >= 0 Then
            FillSubjects()

            mySubjects = SubjectListClass.GetSubjectsByClass(cmbmedium.Text, cmbyear.Text)

            ' With no saved subjects, an empty table with the same column names is built, so the
            ' grid can still bind and MoveCheckedButton_Click has a table to add rows to.
            If mySubjects.Rows.Count <= 0 Then
                mySubjects = New DataTable
                mySubjects.Columns.Add("ID", GetType(Int32))
                mySubjects.Columns.Add("GRP", GetType(String))
                mySubjects.Columns.Add("YR", GetType(String))
                mySubjects.Columns.Add("SUBJECT", GetType(String))
                mySubjects.Columns.Add("MEDIUM", GetType(String))
                mySubjects.Columns.Add("acyear", GetType(String))
                mySubjects.Columns.Add("MaxMarks", GetType(Int32))
                mySubjects.Columns.Add("orderNo", GetType(Int32))
                mySubjects.Columns.Add("IncInPer", GetType(String))
                mySubjects.Columns.Add("passMarks", GetType(Int32))
                mySubjects.Columns.Add("ShortName", GetType(String))
            Else
                For Each dr As DataRow In mySubjects.Rows
                    Dim li As ListViewItem = Nothing
                    ' The search starts at index 0, so it is run only when the list has items; the
                    ' False arguments make it an exact match on item text, ignoring sub-items.
                    If ClassSubjectsListView.Items.Count > 0 Then
                        li = ClassSubjectsListView.FindItemWithText(dr.Item("subject").ToString, False, 0, False)
                    End If
                    If Not li Is Nothing Then
                        li.Remove()
                    End If
                Next
            End If

            ' Column defaults fill any new row, including those added by MoveCheckedButton_Click,
            ' which never sets GRP; such rows therefore get "Gen".
            mySubjects.Columns("GRP").DefaultValue = "Gen"
            mySubjects.Columns("YR").DefaultValue = cmbyear.Text
            mySubjects.Columns("MEDIUM").DefaultValue = cmbmedium.Text
            mySubjects.Columns("acyear").DefaultValue = Mod_Main.acadamicyear

            ' With auto-generation off, only the designer's columns appear, bound by their
            ' DataPropertyName to the columns above.
            SubjectsDataGridView.AutoGenerateColumns = False
            SubjectsDataGridView.DataSource = mySubjects

            ' save as 
            Dim myTS As DataTable = SubjectListClass.GetFreeClasses(cmbmedium.Text)

            SaveAsClassesListView.Items.Clear()

            For Each myDR As DataRow In myTS.Rows
                ' The class being edited is left out so it is never offered as a copy target for
                ' itself.
                If myDR.Item("cls").ToString <> cmbyear.Text Then
                    SaveAsClassesListView.Items.Add(myDR.Item("cls").ToString)
                End If
            Next
        End If
    End Sub


#Region "Academic Year"


    ''' <summary>
    ''' Adds an academic year with start and end dates taken from the two date pickers.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        If txtacdyr.Text = "" Then
            MessageLabel.Text = "Plese Fill Academic Year"
            Exit Sub
        End If

        Try
            ' The INSERT has no column list and OleDb binds "?" parameters by position, so the
            ' three values must be added in the table's column order.
            myCmd = New OleDb.OleDbCommand("insert into ACADEMIC values(?,?,?)", myCon)
            myCmd.Parameters.AddWithValue("@ACADEMIC", txtacdyr.Text)
            ' CStr turns the date into text in the current culture's format, so the stored text
            ' follows the machine's regional settings.
            myCmd.Parameters.AddWithValue("@STDATE", CStr(DateTimePicker1.Value.Date))
            myCmd.Parameters.AddWithValue("@EDDATE", CStr(DateTimePicker2.Value.Date))
            Dim result = myCmd.ExecuteNonQuery
            ' Only a single inserted row clears the box and refreshes ListView6; any database
            ' error goes to the message box instead.
            If result = 1 Then

                txtacdyr.Text = ""
                Items_Add_Query("select ACADEMIC, STDATE, EDDATE from ACADEMIC", ListView6, 0, Mod_Main.ControlNameAddEnum.ListView, 2)
                txtacdyr.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the academic year selected in ListView6. With nothing selected, SelectedItems(0)
    ''' throws, and the Catch shows that message.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try

            myCmd = New OleDb.OleDbCommand("delete from ACADEMIC where ACADEMIC=?", myCon)
            myCmd.Parameters.AddWithValue("@ACADEMIC", ListView6.SelectedItems(0).Text)
            Dim result = myCmd.ExecuteNonQuery
            If result = 1 Then
                Items_Add_Query("select ACADEMIC, STDATE, EDDATE from ACADEMIC", ListView6, 0, Mod_Main.ControlNameAddEnum.ListView, 2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region " Classes "
    ''' <summary>
    ''' Each tab's data is loaded when the tab is shown. Tabs with no branch here load nothing.
    ''' DeleteToolStripMenuItem2_Click calls this with Nothing to reload the subject-list tab after
    ''' a delete.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Each tab's lists are reloaded every time it is shown, so edits made elsewhere appear.
        If TabControl1.SelectedIndex = 0 Then
            Exit Sub
        ElseIf TabControl1.SelectedIndex = 1 Then
            myCls = ClsClass.GetClasses

            ClassDataGridView.AutoGenerateColumns = False
            ClassDataGridView.DataSource = myCls.Tables(0)

            mySec = ClsClass.GetSections

            SectionDataGridView.AutoGenerateColumns = False
            SectionDataGridView.DataSource = mySec.Tables(0)
        ElseIf TabControl1.SelectedIndex = 2 Then
            mySubjectLists = SubjectListClass.GetSubjectLists
            SubjectListDataGridView.AutoGenerateColumns = False
            SubjectListDataGridView.DataSource = mySubjectLists.Tables(0)
            FillSubjectsListView()
        ElseIf TabControl1.SelectedIndex = 5 Then
            Items_Add_Query("select MEDIUM from MEDIUM", cmbmedium, 0, Mod_Main.ControlNameAddEnum.ComboBox, 1)
            Items_Add_Query("select cls from cls", cmbyear, 0, Mod_Main.ControlNameAddEnum.ComboBox, 1)
        ElseIf TabControl1.SelectedIndex = 6 Then
            Items_Add_Query("select MEDIUM from MEDIUM", MediumComboBox, 0, Mod_Main.ControlNameAddEnum.ComboBox, 1)
            Items_Add_Query("select cls from cls", ClassComboBox, 0, Mod_Main.ControlNameAddEnum.ComboBox, 1)
            ' Opening the exam names tab also resets the exam editor to new-exam mode with blank
            ' grades.
            ClearExamNamesButton_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub FillClassSubjects()

    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the marks-to-grade table edited in MarksGradeDataGridView.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Both calls push any half-finished cell edit into myMarkGrades; without them, HasChanges
        ' would miss the last edited cell.
        MarksGradeDataGridView.EndEdit()
        MarksGradeDataGridView.BindingContext(MarksGradeDataGridView.DataSource).EndCurrentEdit()
        If Not myMarkGrades.HasChanges Then
            MessageLabel.Text = "Invalid Changes"
            Exit Sub
        End If

        myAdapter = New System.Data.OleDb.OleDbDataAdapter("Select * from marksgrade", myCon)

        ' The command builder attaches itself to the adapter and generates the INSERT, UPDATE and
        ' DELETE commands from the SELECT, so it must exist before Update. Updates and deletes
        ' need marksgrade to expose a primary key.
        Dim cmd As New OleDbCommandBuilder(myAdapter)
        myAdapter.Update(myMarkGrades.Tables(0))

        MessageLabel.Text = "Grades Data Saved Successfully"

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Close()
    End Sub


#End Region

    Private Sub SaveMMButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Reloads every exam type, as id and name, into ExamTypesListView whatever year is picked. The
    ''' other exam-type handlers call it as their refresh.
    ''' </summary>
    Private Sub YearETComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles YearETComboBox.SelectionChangeCommitted
        Items_Add_Query("select id, exam_list from exam_list", ExamTypesListView, 0, Mod_Main.ControlNameAddEnum.ListView, 1)
    End Sub

    ''' <summary>
    ''' The button's text is the mode: "Save" adds a new exam type, and anything else renames the
    ''' type whose id is in pk_et_id.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        If ExamTypeTextBox.Text = String.Empty Then
            MessageBox.Show("Exam Type required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            Using con As OleDb.OleDbConnection = ConnectionClass.GetConnection

                If Button12.Text = "Save" Then
                    Dim com As OleDb.OleDbCommand
                    com = New OleDb.OleDbCommand("Select exam_list from exam_list where exam_list=@exam_list", con)
                    com.Parameters.AddWithValue("@exam_list", ExamTypeTextBox.Text)
                    con.Open()
                    Dim x As Object
                    ' ExecuteScalar returns Nothing when no row matches, so Nothing means the name
                    ' is not yet used.
                    x = com.ExecuteScalar
                    If x Is Nothing Then
                        com = New OleDb.OleDbCommand("Insert into exam_list(exam_list) values(@exam_list)", con)
                        com.Parameters.AddWithValue("@exam_list", ExamTypeTextBox.Text)
                        Dim y As Long
                        y = com.ExecuteNonQuery
                        If y > 0 Then
                            con.Close()
                            con.Open()
                            YearETComboBox_SelectionChangeCommitted(Nothing, Nothing)
                        End If
                    Else
                        MessageBox.Show("Exam Type already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Else
                    ' Modify mode: the id must still exist before anything is changed.
                    Dim com As OleDb.OleDbCommand
                    com = New OleDb.OleDbCommand("Select exam_list from exam_list Where id=@id", con)
                    com.Parameters.AddWithValue("@id", pk_et_id)
                    con.Open()
                    Dim x As Object
                    x = com.ExecuteScalar
                    If x Is Nothing Then
                        MessageBox.Show("Invalid Exam Type", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        ' The name change in exam_list and the matching examtype rename in
                        ' exam_master commit together, so exams never refer to a type name that no
                        ' longer exists.
                        Dim trans As OleDb.OleDbTransaction
                        trans = con.BeginTransaction
                        ' OleDb binds parameters by position, not by name, so values are added in
                        ' the order their placeholders appear in the SQL.
                        com = New OleDb.OleDbCommand("Update exam_list set exam_list=@exam_list where id=@pk_et_id", con, trans)
                        com.Parameters.AddWithValue("@exam_list", ExamTypeTextBox.Text)
                        com.Parameters.AddWithValue("@pk_et_id", pk_et_id)
                        Dim y As Long
                        y = com.ExecuteNonQuery

                        com = New OleDb.OleDbCommand("Update exam_master set examtype=@examtype where examtype=@examtype1", con, trans)
                        com.Parameters.AddWithValue("@examtype", ExamTypeTextBox.Text)
                        ' The old name is read from the still-selected list row's second column,
                        ' so the selection must not change between choosing the row and pressing
                        ' the button.
                        com.Parameters.AddWithValue("@examtype1", ExamTypesListView.SelectedItems(0).SubItems(1).Text)
                        com.ExecuteNonQuery()
                        trans.Commit()
                        If y > 0 Then
                            con.Close()
                            con.Open()
                            ' Only a successful rename returns the button to "Save"; otherwise the
                            ' form stays in modify mode.
                            Button12.Text = "Save"
                            YearETComboBox_SelectionChangeCommitted(Nothing, Nothing)

                        End If
                    End If
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Selecting an exam type copies its id into pk_et_id and its name into the text box, switching
    ''' Button12 to modify mode. A deselect event has no selected items and leaves the state
    ''' unchanged.
    ''' </summary>
    Private Sub ExamTypesListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExamTypesListView.SelectedIndexChanged
        If ExamTypesListView.SelectedItems.Count > 0 Then
            pk_et_id = ExamTypesListView.SelectedItems(0).Text
            ExamTypeTextBox.Text = ExamTypesListView.SelectedItems(0).SubItems(1).Text
            Button12.Text = "Modify"
        End If
    End Sub

    ''' <summary>
    ''' Returns the exam-type editor to add mode and reloads the list.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ExamTypeTextBox.Text = ""
        Button12.Text = "Save"
        ExamTypeTextBox.Focus()

        Items_Add_Query("select id, exam_list from exam_list", ExamTypesListView, 0, Mod_Main.ControlNameAddEnum.ListView, 1)

    End Sub

    ''' <summary>
    ''' Deletes the selected exam type only if no exam_master row uses it for the academic year
    ''' shown in YearETComboBox.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        If ExamTypesListView.SelectedItems.Count <= 0 Then Exit Sub

        If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> MsgBoxResult.Yes Then Exit Sub

        Try
            Using con As OleDb.OleDbConnection = ConnectionClass.GetConnection
                Dim com As OleDb.OleDbCommand
                com = New OleDb.OleDbCommand("Select id from exam_master Where acyear=@acyear and examtype=@examtype", con)
                com.Parameters.AddWithValue("@acyear", YearETComboBox.Text)
                com.Parameters.AddWithValue("@examtype", ExamTypesListView.SelectedItems(0).SubItems(1).Text)
                con.Open()
                Dim x As Object
                x = com.ExecuteScalar
                ' Nothing from ExecuteScalar means no exam uses this type for that year, so the
                ' delete may proceed.
                If x Is Nothing Then
                    com = New OleDb.OleDbCommand("Delete from exam_list where id=@pk_et_id", con, myTrans)
                    com.Parameters.AddWithValue("@pk_et_id", ExamTypesListView.SelectedItems(0).Text)
                    Dim y As Long
                    y = com.ExecuteNonQuery
                    If y > 0 Then
                        con.Close()
                        con.Open()
                        YearETComboBox_SelectionChangeCommitted(Nothing, Nothing)

                    End If
                Else
                    MessageBox.Show("Exam Master data exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub

                End If

            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub MediumMMComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub cmbexam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim DT As DataTable
        DT = SubjectListClass.GetGroupSubjects(cmbmedium.Text)
    End Sub

    Private Sub cmbsubject_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        cmbexam_SelectionChangeCommitted(Nothing, Nothing)
    End Sub

    Private Sub ButClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MessageLabel.Text = ""
    End Sub

    ''' <summary>
    ''' The new bitmap is set before the old one is disposed, so the picture box never holds a
    ''' disposed image. The file stays open while the bitmap is in use.
    ''' </summary>
    Private Sub BrowseLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles BrowseLinkLabel.LinkClicked
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim oldImage As Image = LogoPictureBox.Image
        LogoPictureBox.Image = New Bitmap(OpenFileDialog1.FileName)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub DeleteLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DeleteLinkLabel.LinkClicked
        Dim oldImage As Image = LogoPictureBox.Image
        LogoPictureBox.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Commits pending grid edits into mySubjectLists before saving; SaveSubjectLists must report
    ''' more than zero rows for the success message to show.
    ''' </summary>
    Private Sub SaveSubjectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSubjectButton.Click
        SubjectListDataGridView.EndEdit()
        SubjectListDataGridView.BindingContext(SubjectListDataGridView.DataSource).EndCurrentEdit()

        If SubjectListClass.SaveSubjectLists(mySubjectLists) > 0 Then
            MessageLabel.Text = "Data Saved"
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds SubjectsListView with one item per SubjectName row.
    ''' </summary>
    Private Sub FillSubjectsListView()
        Dim DT As DataTable = SubjectListClass.GetSubjects
        SubjectsListView.Items.Clear()
        For Each dr As DataRow In DT.Rows
            Dim li As ListViewItem = SubjectsListView.Items.Add(dr.Item("SubjectName"))
        Next
    End Sub

    Private Sub DeleteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem2.Click
        If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo) = MsgBoxResult.Yes Then
            ' Deletes the subject list whose key is in the current row's first cell, then reloads
            ' the tab so the grid and list match the database.
            If SubjectListClass.Delete(SubjectListDataGridView.CurrentRow.Cells(0).Value) > 0 Then
                TabControl1_SelectedIndexChanged(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem3.Click


    End Sub

    Private Sub MaxCheckAllLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    ''' <summary>
    ''' The link's own text holds the toggle state: "Check All" checks every class subject and flips
    ''' the text, and any other text unchecks them.
    ''' </summary>
    Private Sub ClassSubjectCheckAllLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ClassSubjectCheckAllLinkLabel.LinkClicked
        If ClassSubjectCheckAllLinkLabel.Text = "Check All" Then
            ClassSubjectCheckAllLinkLabel.Text = "Uncheck All"
            For Each lItem As ListViewItem In ClassSubjectsListView.Items
                lItem.Checked = True
            Next
        Else
            ClassSubjectCheckAllLinkLabel.Text = "Check All"
            For Each lItem As ListViewItem In ClassSubjectsListView.Items
                lItem.Checked = False
            Next
        End If

    End Sub


    ''' <summary>
    ''' Closes and reopens the shared connection, then reloads the exam types.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        myCon.Close()
        myCon.Open()
        YearETComboBox_SelectionChangeCommitted(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Checks medium, class, exam name and max marks in that order, stopping at the first that is
    ''' missing or not numeric.
    ''' </summary>
    Private Sub SaveExamNamesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveExamNamesButton.Click
        If MediumComboBox.SelectedIndex < 0 Then
            System.Windows.Forms.MessageBox.Show("Medium should be selected")
            Exit Sub
        End If

        If ClassComboBox.SelectedIndex < 0 Then
            System.Windows.Forms.MessageBox.Show("Class should be selected")
            Exit Sub
        End If

        If ExamNameTextBox.Text = String.Empty Then
            System.Windows.Forms.MessageBox.Show("Exam Name is required")
            Exit Sub
        End If

        If MaxMarksTextBox.Text = String.Empty Then
            System.Windows.Forms.MessageBox.Show("Max.Marks is required")
            Exit Sub
        End If

        Dim myD As New ExamNamesClass_Properties
        myD.cls = ClassComboBox.Text
        myD.acyear = Mod_Main.acadamicyear
        myD.examName = ExamNameTextBox.Text
        myD.medium = MediumComboBox.Text
        Dim maxMarksValue As Double
        ' TryParse uses the current culture, so "50" and "50.5" parse, and text such as "fifty"
        ' stops the save.
        If Not Double.TryParse(MaxMarksTextBox.Text, maxMarksValue) Then
            System.Windows.Forms.MessageBox.Show("Max.Marks should be a number")
            Exit Sub
        End If
        myD.maxmarks = maxMarksValue


        ' The "&" marks the button's access key and is part of Text, so it must be included in the
        ' comparison.
        If SaveExamNamesButton.Text = "&Save" Then
            Dim gg As Integer

            ' Inserts the exam for the selected class with the grade bands in myGrades; gg is the
            ' result reported by Insert.
            gg = ExamNamesClass.Insert(myD, myGrades)
            Dim dt As DataTable

            Dim dr, dr11 As DataRow
            ' A copy of the bands is taken first and used as the source for the copies to other
            ' classes and for refilling myGrades below.
            dt = myGrades.Copy

            ' Each class checked under "copy to" gets the same exam name and max marks with its
            ' own fresh grade table holding the same PerFrom, PerTo and gra values. myD.cls is
            ' overwritten for each class.
            For Each li As ListViewItem In SaveAsClasses2ListView.CheckedItems
                Dim dt1 As DataTable = ExamNamesClass.ExamGrades_Blank
                myD.cls = li.Text


                For Each dr1 As DataRow In dt.Rows
                    dr = dt1.NewRow
                    dr.Item("PerFrom") = dr1.Item("PerFrom")
                    dr.Item("PerTo") = dr1.Item("PerTo")
                    dr.Item("gra") = dr1.Item("gra")
                    dt1.Rows.Add(dr)
                Next
                ExamNamesClass.Insert(myD, dt1)
            Next

            If gg > 0 Then
                ' The bands are put back into myGrades as new rows, so they stay on screen as the
                ' starting bands for the next exam name.
                myGrades.Rows.Clear()
                For Each dr11 In dt.Rows
                    dr = myGrades.NewRow
                    dr.Item("PerFrom") = dr11.Item("PerFrom")
                    dr.Item("PerTo") = dr11.Item("PerTo")
                    dr.Item("gra") = dr11.Item("gra")
                    myGrades.Rows.Add(dr)
                Next

                ExamPKId = 0
                ExamNameTextBox.Text = ""
                MaxMarksTextBox.Clear()
                GradesDataGridView.AutoGenerateColumns = False
                GradesDataGridView.DataSource = myGrades
                ExamNameTextBox.Focus()
                SaveExamNamesButton.Text = "&Save"
                ExamsDeleteButton.Visible = False
                CopyToLabel.Visible = True
                SaveAsClasses2ListView.Visible = True

                Dim dt_exams As DataTable
                dt_exams = ExamNamesClass.ExamNamesByClass(ClassComboBox.Text, MediumComboBox.Text)

                ExamsDataGridView.DataSource = dt_exams
            End If
        Else
            ' Modify mode updates the exam loaded from the grid, keyed by ExamPKId, along with its
            ' edited grades.
            myD.id = ExamPKId
            If ExamNamesClass.Modify(myD, myGrades) > 0 Then
                ClearExamNamesButton_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the exams of the chosen class and medium, and the classes offered as copy targets.
    ''' ClearExamNamesButton_Click calls it with Nothing, and it exits when no class is selected.
    ''' </summary>
    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        If ClassComboBox.SelectedIndex < 0 Then Exit Sub


        Dim dt As DataTable

        dt = ExamNamesClass.ExamNamesByClass(ClassComboBox.Text, MediumComboBox.Text)

        ExamsDataGridView.DataSource = dt

        'save as

        Dim DT_F As DataTable
        ' Unlike the subject copy list, the current class is not filtered out here.
        DT_F = SubjectListClass.GetFreeExamClasses(MediumComboBox.Text)

        SaveAsClasses2ListView.Items.Clear()


        Dim DR_F As DataRow
        For Each DR_F In DT_F.Rows


            SaveAsClasses2ListView.Items.Add(DR_F.Item("cls").ToString)
        Next

    End Sub
    ''' <summary>
    ''' Deletes the exam loaded for editing; the button is only visible in modify mode, when
    ''' ExamPKId holds that exam's id.
    ''' </summary>
    Private Sub ExamsDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExamsDeleteButton.Click
        If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = MsgBoxResult.Yes Then
            If ExamNamesClass.Delete(ExamPKId) > 0 Then
                ClearExamNamesButton_Click(Nothing, Nothing)
            End If
        End If
    End Sub


    Private Sub ExamsDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ExamsDataGridView.CellContentClick
        ' Only clicks in the fourth column (index 3) load an exam. The first three cells are read
        ' as id, exam name and max marks.
        If e.ColumnIndex <> 3 Then Exit Sub
        ExamPKId = Convert.ToInt32(ExamsDataGridView.CurrentRow.Cells(0).Value)
        ExamNameTextBox.Text = ExamsDataGridView.CurrentRow.Cells(1).Value
        MaxMarksTextBox.Text = ExamsDataGridView.CurrentRow.Cells(2).Value

        myGrades = ExamNamesClass.ExamGrades(ExamPKId)
        GradesDataGridView.DataSource = myGrades

        SaveExamNamesButton.Text = "&Modify"
        ExamsDeleteButton.Visible = True
        ' Copying to other classes is offered only when creating an exam, so the copy list is
        ' hidden while one is being modified.
        CopyToLabel.Visible = False
        SaveAsClasses2ListView.Visible = False
    End Sub

    ''' <summary>
    ''' Puts the exam editor back in new-exam mode with an empty grade table. It also reloads the
    ''' exam grid and copy list through the class combo handler.
    ''' </summary>
    Private Sub ClearExamNamesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearExamNamesButton.Click
        ExamPKId = 0
        ExamNameTextBox.Text = ""
        myGrades = ExamNamesClass.ExamGrades_Blank
        GradesDataGridView.AutoGenerateColumns = False
        GradesDataGridView.DataSource = myGrades
        ClassComboBox_SelectionChangeCommitted(Nothing, Nothing)
        ExamNameTextBox.Focus()
        SaveExamNamesButton.Text = "&Save"
        ExamsDeleteButton.Visible = False
        CopyToLabel.Visible = True
        SaveAsClasses2ListView.Visible = True
    End Sub


    ''' <summary>
    ''' Turns each checked subject into a new row of mySubjects for the current medium, class and
    ''' academic year. It needs mySubjects to have been built by choosing a class first.
    ''' </summary>
    Private Sub MoveCheckedButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveCheckedButton.Click
        If ClassSubjectsListView.CheckedItems.Count <= 0 Then Exit Sub

        Dim i As Integer = 1
        ' The checked items are copied into an array first because removing an item changes
        ' CheckedItems during the loop.
        For Each li As ListViewItem In ClassSubjectsListView.CheckedItems.Cast(Of ListViewItem).ToArray()
            li.Remove()
            Dim dr As DataRow
            dr = mySubjects.NewRow
            dr.Item("YR") = cmbyear.Text
            dr.Item("MEDIUM") = cmbmedium.Text
            dr.Item("acyear") = Mod_Main.acadamicyear
            dr.Item("SUBJECT") = li.Text
            dr.Item("ShortName") = li.SubItems(1).Text
            ' orderNo counts from 1 on every click in the order the items appear; for example,
            ' moving two subjects gives them 1 and 2 whatever numbers existing rows use.
            dr.Item("orderNo") = i
            ' Pass marks default to 35 and IncInPer to "Y"; ID and MaxMarks are left empty for the
            ' grid or the save code to fill.
            dr.Item("passMarks") = 35
            dr.Item("IncInPer") = "Y"
            mySubjects.Rows.Add(dr)
            i += 1
        Next

    End Sub
End Class
