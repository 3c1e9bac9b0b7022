''' <summary>
''' Moves students of one medium, class, section and academic year in one of two ways: into a target
''' class, section and following year (Yearly Promotion), or into completed status (Course
''' Completed). It can also undo either move. The user picks the source fields and loads ListView1
''' with active students who have no class row in the target year. ListView2 shows who has already
''' been moved: either the students in the target class and year, or the completed students of the
''' source class. Save and delete build lists of StudentAdminClass_Properties from the checked rows,
''' pass them to PromotionClass, then requery both lists. Changing a source field empties both
''' lists, while changing a target field requeries only the right one.
''' </summary>
Public Class frmPromotion
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub frmPromotion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each lookup query is paired with the combo box it feeds. The source and target class,
        ' section and year combos share the same tables, and medium is loaded once because both
        ' sides use it.
        Items_Add_Query("select SEC from SEC", cmbsec, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select ACADEMIC from ACADEMIC", cmbacademicyr, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", CMBCLASS, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select MEDIUM from MEDIUM", cmbmedium, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select SEC from SEC", cmbsec2, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select ACADEMIC from ACADEMIC", cmbacademicyr2, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", cmbclass2, 0, ControlNameAddEnum.ComboBox, 1)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub cmbclass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CMBCLASS.Text = "" And cmbsec.Text = "" Then
            Exit Sub
        End If
        RIGHTLISTUPDATE()
    End Sub
    Private Sub cmbsec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CMBCLASS.Text = "" And cmbsec.Text = "" Then
            Exit Sub
        End If
        RIGHTLISTUPDATE()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Both modes need a transfer type. Course Completed needs nothing more, since its target
        ' fields are hidden and unused; any other type needs a full target selection in a year
        ' different from the source year.
        If cmbcc.Text = "" Then
            MessageLabel.Text = "Please Select Transfer Type"
            Exit Sub
        End If
        If cmbcc.Text = "Course Completed" Then
        Else

            If cmbclass2.Text = "" Or cmbsec2.Text = "" Or cmbacademicyr2.Text = "" Then
                MessageLabel.Text = "Please Select All Fields"
                Exit Sub
            End If
            If cmbacademicyr2.Text = cmbacademicyr.Text Then
                MessageLabel.Text = "Academic Year Should Not Be The Same"
                Exit Sub
            End If

        End If
        ' Each checked row of ListView1 becomes one record keyed by its first-column text, which
        ' LEFTLISTUPDATE fills with admin_no1.
        Dim lstcls As List(Of StudentAdminClass_Properties) = New List(Of StudentAdminClass_Properties)
        Dim StudColl As StudentAdminClass_Properties

        If cmbcc.Text = "Yearly Promotion" Then
            For rowct As Integer = 0 To ListView1.CheckedItems.Count - 1
                If ListView1.CheckedItems.Item(rowct).Checked = True Then

                    StudColl = New StudentAdminClass_Properties
                    StudColl.admin_no1 = ListView1.CheckedItems.Item(rowct).Text
                    ' The target class, section and year are copied into every record, so all
                    ' checked students go to the same target class.
                    StudColl.yea = cmbclass2.Text
                    StudColl.sec = cmbsec2.Text
                    StudColl.academicyear = cmbacademicyr2.Text
                    lstcls.Add(StudColl)
                End If
            Next
            If PromotionClass.InsertPromoteStudents(lstcls) > 0 Then
                MessageBox.Show("Promotion Students Data Saved")
            End If
        ElseIf cmbcc.Text = "Course Completed" Then
            For rowct As Integer = 0 To ListView1.CheckedItems.Count - 1
                If ListView1.CheckedItems.Item(rowct).Checked = True Then

                    StudColl = New StudentAdminClass_Properties
                    StudColl.admin_no1 = ListView1.CheckedItems.Item(rowct).Text
                    ' Completion sets status C, which matches the status='C' filter
                    ' RIGHTLISTUPDATE uses in this mode and drops the student from the left list's
                    ' status='A' filter.
                    StudColl.status = "C"
                    lstcls.Add(StudColl)
                End If
            Next
            If PromotionClass.InsertCompletedStudents(lstcls) > 0 Then
                MessageBox.Show("Completed Students Data Saved")
            End If
        End If
        ' Both sides are requeried after saving so saved students move from left to right; this
        ' also runs when nothing was checked or nothing was saved.
        LEFTLISTUPDATE()
        RIGHTLISTUPDATE()
    End Sub
    Private Sub LEFTLISTUPDATE()
        ' Lists active students of the source medium, class, section and year, leaving out anyone
        ' who already has a class row in the target year. For example, with source 2023-24 and
        ' target 2024-25, a student with a 2024-25 row in Adm_StudentClasses is skipped. Single
        ' quotes in each value are doubled so the value stays inside its SQL string literal. The
        ' target year is read even in Course Completed mode, where its combo is hidden but still
        ' holds the year derived from the source.
        Items_Add_Query("select s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, s.admin_no from Adm_CurrentStudent s INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1 where s.medium='" & cmbmedium.Text.Replace("'", "''") & "' and c.yea='" & CMBCLASS.Text.Replace("'", "''") & "' and c.sec='" & cmbsec.Text.Replace("'", "''") & "' and s.status='A' and c.academicyear='" & cmbacademicyr.Text.Replace("'", "''") & "' and c.admin_no1 not in (select admin_no1 from Adm_StudentClasses Where academicyear='" & cmbacademicyr2.Text.Replace("'", "''") & "')", ListView1, 0, ControlNameAddEnum.ListView, 1)
        lblcount1.Text = "Total : " & ListView1.Items.Count
    End Sub
    Private Sub RIGHTLISTUPDATE()
        If cmbcc.Text = "Yearly Promotion" Then
            ' In promotion mode the right list shows everyone in the target class, section and
            ' year of the chosen medium, whether or not they came from the source class.
            Items_Add_Query("select s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, s.admin_no from Adm_CurrentStudent s INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1 where s.medium='" & cmbmedium.Text.Replace("'", "''") & "' and c.yea='" & cmbclass2.Text.Replace("'", "''") & "' and c.sec='" & cmbsec2.Text.Replace("'", "''") & "' and s.status='A' and c.academicyear='" & cmbacademicyr2.Text.Replace("'", "''") & "'", ListView2, 0, ControlNameAddEnum.ListView, 1)
        ElseIf cmbcc.Text = "Course Completed" Then
            ' In completion mode the right list shows students of the source class, section and
            ' year whose status is C. For any other transfer type the list keeps its rows and only
            ' the total is recomputed.
            Items_Add_Query("select s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, s.admin_no from Adm_CurrentStudent s INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1 where s.medium='" & cmbmedium.Text.Replace("'", "''") & "' and c.yea='" & CMBCLASS.Text.Replace("'", "''") & "' and c.sec='" & cmbsec.Text.Replace("'", "''") & "' and s.status='C' and c.academicyear='" & cmbacademicyr.Text.Replace("'", "''") & "'", ListView2, 0, ControlNameAddEnum.ListView, 1)
        End If
        RightTotalsLabel.Text = "Total : " & ListView2.Items.Count
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Every source field must be set before loading; if one is blank, a message is shown and
        ' the list is left untouched.
        If cmbmedium.Text = "" Or CMBCLASS.Text = "" Or cmbsec.Text = "" Or cmbacademicyr.Text = "" Then
            MessageLabel.Text = "ALL FIELDS SHOULD BE FILLED"
            Exit Sub
        End If
        LEFTLISTUPDATE()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RIGHTLISTUPDATE()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.Close()
    End Sub

    Private Sub cmbcc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbcc.SelectedIndexChanged
        ' Switching type empties the target class and section but keeps the target year, since
        ' that is derived from the source year. Only the two known types change the form.
        If cmbcc.Text = "Yearly Promotion" Then
            clear()
            ShowTargetFields()
        ElseIf cmbcc.Text = "Course Completed" Then
            clear()
            HideTargetFields()
        End If
    End Sub
    Private Sub ShowTargetFields()
        Me.Label13.Visible = True
        Me.Label10.Visible = True
        Me.Label8.Visible = True
        Me.cmbacademicyr2.Visible = True
        Me.cmbsec2.Visible = True
        Me.cmbclass2.Visible = True
    End Sub
    Private Sub HideTargetFields()
        Me.Label13.Visible = False
        Me.Label10.Visible = False
        Me.Label8.Visible = False
        Me.cmbacademicyr2.Visible = False
        Me.cmbsec2.Visible = False
        Me.cmbclass2.Visible = False
    End Sub
    Private Sub clear()
        ' Only the shown text is cleared; the items remain so the user can pick again.
        cmbsec2.Text = ""
        cmbclass2.Text = ""
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Ticks or unticks every row of the left list and swaps the caption to the opposite
        ' action. With an empty list, only the caption changes.
        If CheckBox1.Checked = True Then
            CheckBox1.Text = "Uncheck All"
            For ct As Integer = 0 To ListView1.Items.Count - 1
                ListView1.Items(ct).Checked = True
            Next
        Else
            CheckBox1.Text = "Check All"
            For ct As Integer = 0 To ListView1.Items.Count - 1
                ListView1.Items(ct).Checked = False
            Next
        End If
    End Sub
    Private Sub cmbacademicyr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbacademicyr.SelectedIndexChanged
        ' Both lists are emptied before the blank check, so rows from the old source year never
        ' remain after it changes.
        ClearStudentLists()
        If cmbacademicyr.Text = String.Empty Then Exit Sub
        Dim str As String = cmbacademicyr.Text
        ' The year must be two integers joined by a hyphen. For example, 2023-24 splits into 2023
        ' and 24 and becomes 2024-25, and 2008-09 becomes 2009-10. Text without a hyphen, or with
        ' non-numeric parts, throws here.
        Dim yrArr() As String = str.Split("-"c)
        str = CStr(Convert.ToInt32(yrArr(0)) + 1) & "-" & SecondYear(CInt(yrArr(1)))
        ' Blanking the text first makes the new value count as a change even when it equals the
        ' old text, so the target combo's SelectedIndexChanged can fire and refresh the right
        ' list.
        cmbacademicyr2.Text = ""
        cmbacademicyr2.Text = str
    End Sub
    ''' <summary>
    ''' Adds one to the two-digit second year and pads a single digit with a leading zero: 8 gives
    ''' 09 and 24 gives 25. 99 gives 100, since no wrap back to two digits is done.
    ''' </summary>
    Private Function SecondYear(ByVal Year As Integer) As String
        Dim NewYear As Integer = Year + 1
        If NewYear.ToString.Length = 1 Then
            Return "0" & NewYear.ToString
        Else
            Return NewYear.ToString
        End If
    End Function
    Private Sub ClearStudentLists()
        ListView1.Items.Clear()
        ListView2.Items.Clear()
    End Sub
    Private Sub cmbgrp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClearStudentLists()
    End Sub

    Private Sub cmbsec_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsec.SelectedIndexChanged
        ' Each source field handler empties both lists, so the user must load again for the new
        ' selection.
        ClearStudentLists()
    End Sub

    Private Sub cmbmedium_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbmedium.SelectedIndexChanged
        ClearStudentLists()
    End Sub

    Private Sub CMBCLASS_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMBCLASS.SelectedIndexChanged
        ClearStudentLists()
    End Sub

    Private Sub cmbclass2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbclass2.SelectedIndexChanged
        ' A target change requeries only the right list. The left list is requeried only by
        ' loading, saving or deleting, even though its exclusion depends on the target year.
        RIGHTLISTUPDATE()
    End Sub

    Private Sub cmbsec2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsec2.SelectedIndexChanged
        RIGHTLISTUPDATE()
    End Sub

    Private Sub cmbacademicyr2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbacademicyr2.SelectedIndexChanged
        RIGHTLISTUPDATE()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox2.Text = "Uncheck All"
            For ct As Integer = 0 To ListView2.Items.Count - 1
                ListView2.Items(ct).Checked = True
            Next
        Else
            CheckBox2.Text = "Check All"
            For ct As Integer = 0 To ListView2.Items.Count - 1
                ListView2.Items(ct).Checked = False
            Next
        End If
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        ' Validation matches the save button, so both buttons act on the same target selection.
        If cmbcc.Text = "" Then
            MessageLabel.Text = "Please Select Transfer Type"
            Exit Sub
        End If
        If cmbcc.Text = "Course Completed" Then
        Else

            If cmbclass2.Text = "" Or cmbsec2.Text = "" Or cmbacademicyr2.Text = "" Then
                MessageLabel.Text = "Please Select All Fields"
                Exit Sub
            End If
            If cmbacademicyr2.Text = cmbacademicyr.Text Then
                MessageLabel.Text = "Academic Year Should Not Be The Same"
                Exit Sub
            End If

        End If
        Dim lstcls As List(Of StudentAdminClass_Properties) = New List(Of StudentAdminClass_Properties)
        Dim StudColl As StudentAdminClass_Properties

        If cmbcc.Text = "Yearly Promotion" Then
            ' Deletion works on the checked rows of the right list, which holds the students
            ' already moved.
            For rowct As Integer = 0 To ListView2.CheckedItems.Count - 1
                If ListView2.CheckedItems.Item(rowct).Checked = True Then

                    StudColl = New StudentAdminClass_Properties
                    StudColl.admin_no1 = ListView2.CheckedItems.Item(rowct).Text
                    StudColl.academicyear = cmbacademicyr2.Text
                    lstcls.Add(StudColl)
                End If
            Next
            ' The year passed to DeletePromoteStudents is the one after the target year; for
            ' example, target 2024-25 gives 2025-26. Each record still carries the target year
            ' itself.
            Dim DelAcdyear As String = ""
            If cmbacademicyr2.Text <> String.Empty Then
                DelAcdyear = cmbacademicyr2.Text
                Dim str As String = DelAcdyear
                Dim yrArr() As String = str.Split("-"c)
                DelAcdyear = CStr(Convert.ToInt32(yrArr(0)) + 1) & "-" & SecondYear(CInt(yrArr(1)))
            End If

            If PromotionClass.DeletePromoteStudents(lstcls, DelAcdyear) > 0 Then
                MessageBox.Show("Promotion Students Data Deleted")
            End If
        ElseIf cmbcc.Text = "Course Completed" Then
            For rowct As Integer = 0 To ListView2.CheckedItems.Count - 1
                If ListView2.CheckedItems.Item(rowct).Checked = True Then

                    StudColl = New StudentAdminClass_Properties
                    StudColl.admin_no1 = ListView2.CheckedItems.Item(rowct).Text
                    ' Undoing completion sets each record back to status A, the status the left
                    ' list queries for.
                    StudColl.status = "A"
                    lstcls.Add(StudColl)
                End If
            Next
            If PromotionClass.DeleteCompletedStudents(lstcls) > 0 Then
                MessageBox.Show("Completed Students Data Deleted")
            End If
        End If
        ' Both sides are requeried after the delete, so the lists reflect whatever PromotionClass
        ' changed for the current selections.
        LEFTLISTUPDATE()
        RIGHTLISTUPDATE()
    End Sub

    Private Sub ButRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRefresh.Click
        ' Cycles the shared myCon connection, then requeries both lists with the current
        ' selections.
        myCon.Close()
        myCon.Open()
        LEFTLISTUPDATE()
        RIGHTLISTUPDATE()
    End Sub
End Class
