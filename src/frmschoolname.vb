Imports STUDENTMANAGEMENTSYSTEM.ModDatabase
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.OleDb

Partial Public Class frmschoolname
    Inherits System.Windows.Forms.Form

    Friend WithEvents IncInPer As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents nopweek As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents priority As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MaxMarksTextBox As NumericControl.NumericTextBox
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents examName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxMarks1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EditBut As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents SaveAsClasses2ListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CopyToLabel As System.Windows.Forms.Label
    Private WithEvents ClassDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents SectionDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents SubjectListDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShortName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' myCls and mySec are the DataSets that the class and section save buttons pass to
    ''' ClsClass.SaveClasses and SaveSections. myMarkGrades is filled on load and bound to the marks
    ''' grades grid.
    ''' </summary>
    Dim myCls, mySec, myMarkGrades, mySubjectLists As DataSet
    Dim myAdapter As OleDbDataAdapter
    Dim myGrades As DataTable
    Dim ExamPKId, pk_et_id As Integer

    ''' <summary>
    ''' Replaces the single school record. Every row in schoolname is deleted and one new row is
    ''' inserted from the text boxes. Both steps run in one transaction on myCon, so the delete is
    ''' undone unless the insert reports exactly one affected row. Any exception rolls the
    ''' transaction back and is rethrown to the caller.
    ''' </summary>
    Private Sub ButSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButSave.Click

        Dim intselect As Integer
        Dim tran As OleDbTransaction = myCon.BeginTransaction()
        Try
            myCmd = New OleDbCommand("delete from schoolname", myCon, tran)
            myCmd.ExecuteNonQuery()
            ' With no logo loaded, nothing is written to the stream, so ToArray gives a
            ' zero-length array and the logo column gets an empty byte array. The load handler
            ' treats a zero-length array as having no logo.
            Dim ms As New IO.MemoryStream()
            Dim x As New BinaryFormatter()
            If (LogoPictureBox.Image Is Nothing) Then
            Else
                x.Serialize(ms, LogoPictureBox.Image)
            End If

            Dim arrImag() As Byte = ms.ToArray
            ' OleDb binds parameters by position, not by name. The AddWithValue calls below must
            ' stay in the same order as the placeholders in the values list.
            myCmd = New OleDbCommand("insert into schoolname(schname,address1,address2,cityortown,phonenum,email,logo) values(@schname,@address1,@address2,@cityortown,@phonenum,@email,@logo)", myCon, tran)
            myCmd.Parameters.AddWithValue("@schname", txtSCHOOL.Text)
            myCmd.Parameters.AddWithValue("@address1", txtadd.Text)
            myCmd.Parameters.AddWithValue("@address2", txtadd1.Text)
            myCmd.Parameters.AddWithValue("@cityortown", txtplace.Text)
            myCmd.Parameters.AddWithValue("@phonenum", txtphone.Text)
            myCmd.Parameters.AddWithValue("@email", txtemail.Text)
            myCmd.Parameters.AddWithValue("@logo", arrImag)
            intselect = myCmd.ExecuteNonQuery()
            ' Commits only when the insert affected exactly one row. In any other case the earlier
            ' delete is rolled back as well, so the previous record stays in place.
            If intselect = 1 Then tran.Commit() Else tran.Rollback()
        Catch
            tran.Rollback()
            Throw
        End Try
        ' The success message and SchoolInfoClass.GetSchool run only after a committed save. A
        ' rollback without an exception shows nothing.
        If intselect = 1 Then
            MessageLabel.Text = "Data Saved Successfully"
            SchoolInfoClass.GetSchool()
        Else

        End If

    End Sub
    ''' <summary>
    ''' Runs only when FormClosing did not cancel. On first login the form hides itself and pumps
    ''' pending messages so it leaves the screen, then opens frmUsers modally.
    ''' </summary>
    Private Sub frmschoolname_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If m_FirstLogin = True Then
            Me.Hide()
            Application.DoEvents()
            Dim frm As New frmUsers
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' On first login, closing is blocked until both schoolname and marksgrade have at least one
    ''' row. The first missing table is reported, its tab is selected (0 for school details, 4 for
    ''' grades) and e.Cancel keeps the form open. When both have rows, the FirstLogin value in
    ''' Settings.xml under the startup folder is set to "N" and written back.
    ''' </summary>
    Private Sub frmschoolname_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_FirstLogin = True Then
            myCmd = New OleDbCommand("select * from schoolname", myCon)
            myReader = myCmd.ExecuteReader
            If myReader.HasRows = True Then
                ' Each reader is closed on every branch before the next command or message, since
                ' the shared connection carries one open reader at a time.
                myReader.Close()
                myCmd = New OleDbCommand("select * from marksgrade", myCon)
                myReader = myCmd.ExecuteReader
                If myReader.HasRows = True Then
                    myReader.Close()
                    Dim ds As New DataSet
                    ds.ReadXml(Application.StartupPath + "\Settings.xml")
                    ' Expects Settings.xml to contain a table named Data with at least one row;
                    ' row 0 holds the flag.
                    ds.Tables("Data").Rows(0)("FirstLogin") = "N"
                    ds.WriteXml(Application.StartupPath + "\Settings.xml")
                Else
                    myReader.Close()
                    MessageBox.Show("Marks Grades required.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TabControl1.SelectedIndex = 4
                    e.Cancel = True
                End If
            Else
                myReader.Close()
                MessageBox.Show("School Name and Address is required.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                TabControl1.SelectedIndex = 0
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the school text boxes from SchoolInfo and rebuilds the logo image. It then loads the
    ''' group, medium and academic-year lists and binds the marks grades grid. Finally it seeds the
    ''' year combo box with acadamicyear and runs that box's selection handler directly.
    ''' </summary>
    Private Sub frmschoolname_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtSCHOOL.Text = SchoolInfo.SchoolName
        txtadd.Text = SchoolInfo.Address1
        txtadd1.Text = SchoolInfo.Address2
        txtplace.Text = SchoolInfo.City
        txtphone.Text = SchoolInfo.PhoneNo
        txtemail.Text = SchoolInfo.EmailId
        ' The logo is decoded only when the bytes are non-null and non-empty. A zero-length array,
        ' as saved when no logo was loaded, leaves the picture box empty.
        If Not SchoolInfo.Logo Is Nothing Then

            Dim bytes() As Byte = SchoolInfo.Logo
            If Not bytes Is Nothing Then
                If bytes.Length > 0 Then
                    Dim image As System.Drawing.Image
                    Dim imgStream As New IO.MemoryStream(bytes, True)
                    Dim formatter As New BinaryFormatter
                    ' The Binder is set before Deserialize, so type resolution during
                    ' deserialization goes through ImageOnlyBinder; the result is assigned to the
                    ' picture box as an Image.
                    formatter.Binder = New ImageOnlyBinder()
                    image = formatter.Deserialize(imgStream)
                    LogoPictureBox.Image = image
                End If
            End If
        End If

        Items_Add_Query("select grp from grp", ListView1, 0, ControlNameAddEnum.ListView, 0)
        ' ListView1 is filled from grp and then hidden; the group delete menu item still reads its
        ' selection from this list.
        ListView1.Visible = False
        Items_Add_Query("select medium from medium", ListView7, 0, ControlNameAddEnum.ListView, 0)

        Items_Add_Query("select ACADEMIC, STDATE, EDDATE from ACADEMIC", ListView6, 0, ControlNameAddEnum.ListView, 2)
        ' The designer's list ends at 2020-21: the years after it up to the coming one follow.
        For y As Integer = 2021 To Today.Year + 1
            ' For y = 2023 the entry is "2023-24", since (2023 + 1) Mod 100 = 24. Format pads to
            ' two digits, so y = 2099 gives "2099-00".
            txtacdyr.Items.Add(y & "-" & Format((y + 1) Mod 100, "00"))
        Next
        myMarkGrades = New DataSet
        ' The adapter and DataSet are kept in fields. AutoGenerateColumns is off before binding,
        ' so only the designer-defined columns of the grid are shown.
        myAdapter = New OleDbDataAdapter("Select * from marksgrade", myCon)
        myAdapter.Fill(myMarkGrades)
        MarksGradeDataGridView.AutoGenerateColumns = False
        MarksGradeDataGridView.DataSource = myMarkGrades.Tables(0)

        YearETComboBox.Items.Add(acadamicyear)
        YearETComboBox.Text = acadamicyear
        ' Passing Nothing for sender and e runs the handler as if a selection had been committed,
        ' which loads the data for the default year.
        YearETComboBox_SelectionChangeCommitted(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Deletes the group selected in ListView1, matched by its text. With nothing selected,
    ''' SelectedItems(0) throws and the message goes to MessageLabel. The list is reloaded only when
    ''' exactly one row was removed.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim status = 0
        Try
            myCmd = New OleDbCommand("delete from grp where grp=@grp", myCon)
            myCmd.Parameters.AddWithValue("@grp", ListView1.SelectedItems(0).Text)
            status = myCmd.ExecuteNonQuery()
            If status = 1 Then
                Items_Add_Query("select grp from grp", ListView1, 0, ControlNameAddEnum.ListView, 0)
            End If
        Catch ex As Exception
            MessageLabel.Text = ex.Message
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' EndEdit on the grid and EndCurrentEdit on its binding manager push the cell being edited
        ' into the bound rows before SaveClasses reads myCls. Without them the last edit could be
        ' missed. "Data saved" appears only when SaveClasses returns a positive count.
        ClassDataGridView.EndEdit()
        ClassDataGridView.BindingContext(ClassDataGridView.DataSource).EndCurrentEdit()

        If ClsClass.SaveClasses(myCls) > 0 Then
            MessageLabel.Text = "Data saved"
        End If
    End Sub
    ''' <summary>
    ''' Deletes the class named in the first cell of the current row. Convert.ToString turns Nothing
    ''' or DBNull into an empty string. With no current row, CurrentRow is Nothing and the exception
    ''' text is shown in a message box. On a single-row delete, the tab handler is called directly
    ''' to reload.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim status = 0
        Try
            status = 0
            myCmd = New OleDbCommand("delete from cls where cls=@cls", myCon)
            myCmd.Parameters.AddWithValue("@cls", Convert.ToString(ClassDataGridView.CurrentRow.Cells(0).Value))
            status = myCmd.ExecuteNonQuery()
            If status = 1 Then
                TabControl1_SelectedIndexChanged(Nothing, Nothing)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Digtal School")
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Same commit-then-save order as the class save, here for sections held in mySec.
        SectionDataGridView.EndEdit()
        SectionDataGridView.BindingContext(SectionDataGridView.DataSource).EndCurrentEdit()
        If ClsClass.SaveSections(mySec) > 0 Then
            MessageLabel.Text = "Data saved"
        End If
    End Sub
    ''' <summary>
    ''' Deletes the section in the first cell of the current row and reloads through the tab handler
    ''' when exactly one row is affected.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        Dim status = 0
        Try
            status = 0
            myCmd = New OleDbCommand("delete from sec where sec=@sec", myCon)
            myCmd.Parameters.AddWithValue("@sec", Convert.ToString(SectionDataGridView.CurrentRow.Cells(0).Value))
            status = myCmd.ExecuteNonQuery()
            If status = 1 Then
                TabControl1_SelectedIndexChanged(Nothing, Nothing)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Digtal School")
        End Try
    End Sub
    ''' <summary>
    ''' Requires both medium and class to be chosen. It fills defaults into mySubjects and saves it.
    ''' Then, for each checked class in SaveAsClassesListView, it saves a copy of those rows with YR
    ''' replaced by that class's text.
    ''' </summary>
    Private Sub ButSubject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButSubject.Click
        If cmbmedium.SelectedIndex < 0 Then
            MessageBox.Show("Medium should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If cmbyear.SelectedIndex < 0 Then
            MessageBox.Show("Class should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' orderno counts only the rows that lacked an order number. Rows with orderNo 5, null,
        ' null end up as 5, 1, 2.
        Dim orderno As Integer = 1
        For Each r As DataRow In mySubjects.Rows
            ' Rows with a null SUBJECT are left untouched. In the others, only DBNull fields get
            ' defaults: IncInPer "Y", MaxMarks 100, passMarks 35.
            If Not IsDBNull(r.Item("SUBJECT")) Then

                If IsDBNull(r.Item("ShortName")) Then
                    ' ShortName takes the first three characters: "Mathematics" gives "Mat", while
                    ' "IT" is kept whole.
                    If r.Item("SUBJECT").ToString().Length >= 3 Then
                        r.Item("ShortName") = r.Item("SUBJECT").ToString().Substring(0, 3)
                    Else
                        r.Item("ShortName") = r.Item("SUBJECT").ToString()
                    End If
                End If
                If IsDBNull(r.Item("IncInPer")) Then
                    r.Item("IncInPer") = "Y"
                End If
                If IsDBNull(r.Item("MaxMarks")) Then
                    r.Item("MaxMarks") = 100
                End If
                If IsDBNull(r.Item("passMarks")) Then
                    r.Item("passMarks") = 35
                End If
                If IsDBNull(r.Item("orderNo")) Then
                    r.Item("orderNo") = orderno
                    orderno = orderno + 1
                End If
            End If
        Next
        ' The copy is taken before SaveSubjects runs, so the per-class tables are built from the
        ' defaulted values independent of what SaveSubjects does to mySubjects.
        Dim subjectsCopy As DataTable = mySubjects.Copy()

        If SubjectListClass.SaveSubjects(mySubjects) Then
            For Each item As ListViewItem In SaveAsClassesListView.CheckedItems

                ' A fresh table is built for each checked class with the same eleven columns. Each
                ' row keeps the source row's ID and other values; only YR changes.
                Dim dtSubjects As New DataTable()
                dtSubjects.Columns.Add("ID", GetType(Int32))
                dtSubjects.Columns.Add("GRP", GetType(String))
                dtSubjects.Columns.Add("YR", GetType(String))
                dtSubjects.Columns.Add("SUBJECT", GetType(String))
                dtSubjects.Columns.Add("MEDIUM", GetType(String))
                dtSubjects.Columns.Add("acyear", GetType(String))
                dtSubjects.Columns.Add("MaxMarks", GetType(Int32))
                dtSubjects.Columns.Add("orderNo", GetType(Int32))
                dtSubjects.Columns.Add("IncInPer", GetType(String))
                dtSubjects.Columns.Add("passMarks", GetType(Int32))
                dtSubjects.Columns.Add("ShortName", GetType(String))


                For Each r As DataRow In subjectsCopy.Rows
                    Dim nr As DataRow = dtSubjects.NewRow()
                    nr.Item("ID") = r.Item("ID")
                    nr.Item("GRP") = r.Item("GRP")
                    nr.Item("YR") = item.Text
                    nr.Item("SUBJECT") = r.Item("SUBJECT")
                    nr.Item("MEDIUM") = r.Item("MEDIUM")
                    nr.Item("acyear") = r.Item("acyear")
                    nr.Item("MaxMarks") = r.Item("MaxMarks")
                    nr.Item("orderNo") = r.Item("orderNo")
                    nr.Item("IncInPer") = r.Item("IncInPer")
                    nr.Item("passMarks") = r.Item("passMarks")
                    nr.Item("ShortName") = r.Item("ShortName")
                    dtSubjects.Rows.Add(nr)
                Next

                SubjectListClass.SaveSubjects(dtSubjects)

            Next
            ' The message is shown once, after all checked classes are processed.
            ' cmbyear_SelectedIndexChanged is then called directly to reload the list.
            MessageBox.Show("Data Saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

            cmbyear_SelectedIndexChanged(Nothing, Nothing)
        End If
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Requires both class and medium text; otherwise only MessageLabel is updated. A scalar
        ' result of 1 blocks the action with a message. Otherwise the same command is executed,
        ' and the class subject list is refreshed when one row is affected.
        If cmbyear.Text = "" Or cmbmedium.Text = "" Then
            MessageLabel.Text = "Please Select The Required Fileds"
        Else
            myReader.Close()
            Dim check = myCmd.ExecuteScalar
            If check = 1 Then
                MsgBox("Subject Found In Exams", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Digtal School")
            Else
                Try
                    Dim status = myCmd.ExecuteNonQuery()
                    If status = 1 Then
                        listcls()
                    End If
                Catch ex As Exception
                    MessageLabel.Text = ex.Message
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Delegates to FillClassSubjects; the medium and group handlers reload through here.
    ''' </summary>
    Private Sub listcls()
        FillClassSubjects()
    End Sub
    Private Sub cmbmedium_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbmedium.SelectedIndexChanged
        ' Reloads when either the medium or the class text is non-empty, since the test uses Or.
        If cmbmedium.Text <> "" Or cmbyear.Text <> "" Then
            listcls()
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Empty input only sets a message. The insert has no column list, so it relies on the column
    ''' order of MEDIUM. After one row is inserted, the box is cleared, the list reloaded and focus
    ''' returned for the next entry.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        If txtmedium.Text = "" Then
            MessageLabel.Text = "Plese Fill Medium"
        Else
            myCmd = New OleDbCommand("insert into MEDIUM values(@medium)", myCon)
            myCmd.Parameters.AddWithValue("@medium", txtmedium.Text)
            Dim x = myCmd.ExecuteNonQuery()
            If x = 1 Then
                txtmedium.Text = ""
                Items_Add_Query("select MEDIUM from MEDIUM", ListView7, 0, ControlNameAddEnum.ListView, 0)
                txtmedium.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the medium selected in ListView7 by its text and reloads the list on a single-row
    ''' delete. An empty selection throws inside the Try and is shown in a message box.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Try
            myCmd = New OleDbCommand("delete from medium where medium=@medium", myCon)
            myCmd.Parameters.AddWithValue("@medium", ListView7.SelectedItems(0).Text)
            Dim status = myCmd.ExecuteNonQuery()
            If status = 1 Then
                Items_Add_Query("select MEDIUM from MEDIUM", ListView7, 0, ControlNameAddEnum.ListView, 0)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Digtal School")
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached with AddHandler or called directly.
    ''' </summary>
    Private Sub Cmbgroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        listcls()
    End Sub

    ''' <summary>
    ''' Clears the list and adds one item per subject row, with SubjectName as the item text and
    ''' ShortName as a sub-item. ToString shows DBNull values as empty strings.
    ''' </summary>
    Private Sub FillSubjects()
        ClassSubjectsListView.Items.Clear()
        Dim subjects As DataTable = SubjectListClass.GetSubjects()
        For Each dr As DataRow In subjects.Rows
            Dim lvi As ListViewItem = ClassSubjectsListView.Items.Add(dr.Item("SubjectName").ToString())
            lvi.SubItems.Add(dr.Item("ShortName").ToString())
        Next
    End Sub
End Class
