' Lists every group in a grid and hands the chosen group's id back to the caller. The id goes into
' the public Pk_No, which the caller reads once ShowDialog returns.
Imports System.Data.SqlClient
Imports SMS_ClassLibrary

Public Class ItemGroupsSearchForm
    Private myGroups As DataSet
    Public Pk_No As Integer

    Private Sub ItemGroupsSearchForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        myGroups = Item_GroupsClass.GetGroups(False)
        GroupsDataGridView.AutoGenerateColumns = False

        GroupsDataGridView.DataSource = myGroups.Tables(0)
        For i As Integer = 0 To (myGroups.Tables(0).Rows.Count - 1)
            ' Fills column 1 with a running serial number from 1, because the bound table does not
            ' supply one.
            GroupsDataGridView.Rows(i).Cells(1).Value = i + 1
        Next
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles editToolStripMenuItem.Click
        ' Column 0 holds the group id, so rows without one are ignored.
        If GroupsDataGridView.CurrentRow IsNot Nothing AndAlso (Not (GroupsDataGridView.CurrentRow.Cells(0).Value) Is Nothing) Then

            Pk_No = Convert.ToInt32(GroupsDataGridView.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub
End Class
