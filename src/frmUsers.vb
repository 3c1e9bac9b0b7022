Option Explicit On
Imports System.Data.OleDb
Imports System.IO

Public Class frmUsers
    ''' <summary>
    ''' Holds the login table as filled from the database, plus the ReceiptNo and PrintType columns
    ''' added on load. Those two columns are not in the database table and are saved to LInfo.xml
    ''' instead.
    ''' </summary>
    Dim myLogins As DataSet
    Dim myAdapter As OleDbDataAdapter

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        If myLogins.HasChanges Then
            ' The adapter is rebuilt with the same select, so the command builder can generate the
            ' update commands that Update needs.
            myAdapter = New OleDbDataAdapter("Select * from login", myCon)
            Dim cb As New OleDbCommandBuilder(myAdapter)
            myAdapter.Update(myLogins.Tables(0))
            ' Rewrites LInfo.xml from scratch with every current row. This keeps each user's
            ' ReceiptNo and PrintType settings outside the database.
            Dim ds As New DataSet
            ds.Tables.Add("LInfo")
            ds.Tables("LInfo").Columns.Add("UserId", GetType(String))
            ds.Tables("LInfo").Columns.Add("ReceiptNo", GetType(String))
            ds.Tables("LInfo").Columns.Add("PrintType", GetType(String))
            For Each dr As DataRow In myLogins.Tables(0).Rows
                Dim row As DataRow = ds.Tables(0).NewRow()
                row("UserId") = dr("userid")
                row("ReceiptNo") = dr("ReceiptNo")
                row("PrintType") = dr("PrintType")
                ds.Tables(0).Rows.Add(row)
            Next
            ds.WriteXml(Application.StartupPath() & "\LInfo.xml")
            MessageLabel.Text = "Data Saved"
        Else
            MessageLabel.Text = "Invalid Changes"

        End If
    End Sub

    Private Sub ButExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExit.Click
        Me.Close()
    End Sub

    Private Sub frmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        myLogins = New DataSet
        Dim ds As New DataSet
        ' When LInfo.xml is absent, an empty table with the same columns is built. Every lookup
        ' below then finds nothing and the defaults apply.
        If File.Exists(Application.StartupPath + "\LInfo.xml") Then
            ds.ReadXml(Application.StartupPath + "\LInfo.xml")
        Else
            ds.Tables.Add("LInfo")
            ds.Tables("LInfo").Columns.Add("UserId", GetType(String))
            ds.Tables("LInfo").Columns.Add("ReceiptNo", GetType(String))
            ds.Tables("LInfo").Columns.Add("PrintType", GetType(String))
        End If
        myAdapter = New OleDbDataAdapter("Select * from login", myCon)
        myAdapter.Fill(myLogins)
        ' These columns are added after Fill, so they exist only in memory and in the XML file.
        myLogins.Tables(0).Columns.Add("ReceiptNo", GetType(String))
        myLogins.Tables(0).Columns.Add("PrintType", GetType(String))
        For Each dr As DataRow In myLogins.Tables(0).Rows
            ' Doubling single quotes keeps the filter valid for ids containing apostrophes. For
            ' example, O'Neil becomes UserId='O''Neil'. Only the first match is used.
            Dim drr As DataRow() = ds.Tables(0).Select("UserId='" & Replace(dr("userid").ToString(), "'", "''") & "'")
            If drr.Length > 0 Then
                dr("ReceiptNo") = drr(0)("ReceiptNo")
                dr("PrintType") = drr(0)("PrintType")
            Else
                ' Users with no saved entry get defaults taken from the modCommon flags.
                If modCommon.ReceiptNoEnable = True Then
                    dr("ReceiptNo") = "Enable"
                Else
                    dr("ReceiptNo") = "Disable"
                End If
                If modCommon.LaserPrint = True Then
                    dr("PrintType") = "Window"
                Else
                    dr("PrintType") = "Dos"
                End If
            End If
        Next


        ' The grid shows only its designer-defined columns bound to this table.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = myLogins.Tables(0)

        Dim RowHdr As New DataGridViewCellStyle()
        RowHdr.BackColor = Color.IndianRed
        RowHdr.ForeColor = Color.White
        Dim Counter As Short = 0
        ' Styles and locks cells of the first row only, skipping column 1 and the last two
        ' columns. With five columns, cells 0 and 2 are locked.
        For Counter = 0 To DataGridView1.ColumnCount - 3
            If Counter <> 1 Then
                DataGridView1.Rows(0).Cells(Counter).Style = RowHdr
                DataGridView1.Rows(0).Cells(Counter).ReadOnly = True
            End If
        Next Counter
    End Sub

    Private Sub DataGridView1_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles DataGridView1.UserDeletingRow
        ' Deleting any row whose first cell is "admin", in any letter case, is cancelled.
        If UCase(e.Row.Cells(0).Value) = UCase("admin") Then
            e.Cancel = True
            MessageLabel.Text = "Invalid delete"
        End If
    End Sub
End Class
