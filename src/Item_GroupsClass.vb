' Reads and writes the Item_Groups table through OleDb, and each method gets its own connection
' from ConnectionClass.GetConnection. Insert, Modify and Delete share one pattern: a scalar lookup
' decides whether the change may go ahead. If it may, a parameterized command runs on the same
' open connection and the affected-row count is returned; if not, a message box is shown and -1 is
' returned. The lookups require a new group name to be unused, the GroupID to exist on update, and
' no item_master rows in the group on delete. The read methods turn rows into
' Item_GroupsClass_Properties objects, or return a DataSet for binding.
Imports System.Data.OleDb
Public Class Item_GroupsClass
    Public Shared Function Insert(ByVal InsertRecord As Item_GroupsClass_Properties) As Integer
        Using Con As OleDbConnection = ConnectionClass.GetConnection
            ' ExecuteScalar returns Nothing when no row matches, and that is the only case that
            ' lets the insert go ahead.
            Dim cmd As OleDbCommand = New OleDbCommand("Select GroupID from Item_Groups Where GroupName=@GroupName", Con)
            cmd.Parameters.AddWithValue("@GroupName", InsertRecord.GroupName)
            Dim Obj As Object
            Con.Open()
            Obj = cmd.ExecuteScalar
            If Obj Is Nothing Then
                ' OleDb binds parameters by position rather than by name, so each command gets its
                ' own parameter list in the order its SQL uses them.
                cmd = New OleDbCommand("Insert into Item_Groups(GroupName) values(@GroupName)", Con)
                cmd.Parameters.AddWithValue("@GroupName", InsertRecord.GroupName)
                Dim Ret As Long
                Ret = cmd.ExecuteNonQuery
                ' ExecuteNonQuery gives the number of rows inserted, so a successful call returns
                ' 1, which callers can tell apart from the -1 of the duplicate branch.
                Return Convert.ToInt32(Ret)
            Else
                MessageBox.Show("Group Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return -1
            End If
        End Using
    End Function

    Public Shared Function Modify(ByVal ModifyRecord As Item_GroupsClass_Properties) As Integer
        Using Con As OleDbConnection = ConnectionClass.GetConnection
            ' Only the existence of the GroupID is checked, and the new name is not compared with
            ' other groups here.
            Dim cmd As OleDbCommand = New OleDbCommand("Select GroupID from Item_Groups Where GroupID=@GroupID", Con)
            cmd.Parameters.AddWithValue("@GroupID", ModifyRecord.GroupID)
            Dim Obj As Object
            Con.Open()
            Obj = cmd.ExecuteScalar
            If Not Obj Is Nothing Then
                cmd = New OleDbCommand("Update Item_Groups set GroupName=@GroupName Where GroupID=@GroupID", Con)
                ' The parameter names are not used for matching, so these two calls must stay in
                ' the same order as @GroupName and @GroupID in the UPDATE text.
                cmd.Parameters.AddWithValue("@GroupName ", ModifyRecord.GroupName)
                cmd.Parameters.AddWithValue("@GroupID", ModifyRecord.GroupID)
                Dim Ret As Long
                Ret = cmd.ExecuteNonQuery
                Return Convert.ToInt32(Ret)
            Else
                MessageBox.Show("Invalid Group", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return -1
            End If
        End Using
    End Function

    Public Shared Function Delete(ByVal GroupId As Integer) As Integer
        Using Con As OleDbConnection = ConnectionClass.GetConnection
            ' The delete is refused while any item_master row still refers to this group, so a
            ' group that has items cannot be removed through this method.
            Dim cmd As OleDbCommand = New OleDbCommand("Select groupId from item_master Where groupId=@groupId", Con)
            cmd.Parameters.AddWithValue("@groupId", GroupId)
            Dim Obj As Object
            Con.Open()
            Obj = cmd.ExecuteScalar
            If Obj Is Nothing Then
                cmd = New OleDbCommand("Delete from Item_Groups Where GroupID=@GroupID", Con)
                cmd.Parameters.AddWithValue("@GroupID", GroupId)
                Dim Ret As Long
                Ret = cmd.ExecuteNonQuery
                ' Returns 0 when the GroupID does not exist, because the check above only looks at
                ' items, not at the group itself.
                Return Convert.ToInt32(Ret)
            Else
                MessageBox.Show("Items exists", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return -1
            End If
        End Using
    End Function

#Region " Getting Item_Groups "

    Public Shared Function GetGroupById(ByVal GroupId As Integer) As Item_GroupsClass_Properties
        Using Con As OleDbConnection = ConnectionClass.GetConnection
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from Item_Groups Where GroupID=@GroupID", Con)
            cmd.Parameters.AddWithValue("@GroupID", GroupId)
            Con.Open()
            Using Reader As OleDbDataReader = cmd.ExecuteReader
                ' HasRows guards the single Read, and the method returns Nothing when no group has
                ' this id, so callers must test for Nothing before using the result.
                If Reader.HasRows Then
                    Reader.Read()
                    Dim Group As New Item_GroupsClass_Properties
                    ' Columns are read by name, so the column order of Select * does not matter
                    ' here, unlike in GetGroups.
                    Group.GroupID = Convert.ToInt32(Reader("GroupID"))
                    Group.GroupName = Reader("GroupName").ToString()

                    Return Group
                Else
                    Return Nothing
                End If

            End Using
        End Using
    End Function

    ''' <summary>
    ''' Builds one object per row in reader order, and returns an empty list rather than Nothing
    ''' when the table has no rows.
    ''' </summary>
    Public Shared Function GetGroupsList() As List(Of Item_GroupsClass_Properties)
        Using Con As OleDbConnection = ConnectionClass.GetConnection
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from Item_Groups", Con)
            Con.Open()
            Using Reader As OleDbDataReader = cmd.ExecuteReader
                Dim GroupList As New List(Of Item_GroupsClass_Properties)
                While Reader.Read
                    Dim Group As New Item_GroupsClass_Properties
                    Group.GroupID = Convert.ToInt32(Reader("GroupID"))
                    Group.GroupName = Reader("GroupName").ToString()
                    GroupList.Add(Group)
                End While
                Return GroupList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Fill opens the connection itself when it is closed and closes it again afterwards, so no
    ''' explicit Open is needed.
    ''' </summary>
    Public Shared Function GetGroups(Optional ByVal All As Boolean = False) As DataSet
        Dim Ds As New DataSet
        Dim Adp As New OleDbDataAdapter("Select * from Item_Groups", ConnectionClass.GetConnection())
        Adp.Fill(Ds)
        ' The extra row is filled by column position, so it relies on GroupID and GroupName being
        ' the first two columns returned by Select *. Rows.Add appends it after the real groups,
        ' and its id of -1 is the value item_masterClass.GetItems treats as no group filter.
        If All = True Then
            Dim Dr As DataRow = Ds.Tables(0).NewRow
            Dr(0) = -1
            Dr(1) = "All"
            Ds.Tables(0).Rows.Add(Dr)
        End If
        Return Ds
    End Function

#End Region

End Class
