' Keeps route names in the routeMaster table unique and blocks deleting routes that are still in
' use. Each write method first runs a lookup query on the same open connection. Only if that check
' passes does it issue the insert, update or delete; otherwise it shows a message box and returns
' -1. Reads return either a list of property objects or a DataSet filled by an adapter.
Imports System.Data.OleDb
Public Class RouteMasterClass
    ''' <summary>
    ''' Returns the ExecuteNonQuery row count, normally 1, when no row already has this routeName,
    ''' or -1 after showing a message when the name is taken.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As RouteMasterClass_Properties) As Integer
        Using Con As OleDbConnection = ConnectionClass.GetConnection()
            Dim Cmd As New OleDbCommand("Select ID from routeMaster Where routeName=@routeName", Con)
            Cmd.Parameters.AddWithValue("@routeName", InsertRecord.routeName)
            Con.Open()
            Dim obj As Object = Cmd.ExecuteScalar()
            ' ExecuteScalar gives Nothing only when the lookup returns no row, so Nothing here
            ' means the name is free.
            If obj Is Nothing Then
                Cmd = New OleDbCommand("Insert into routeMaster(routeName) values(@routeName)", Con)
                Cmd.Parameters.AddWithValue("@routeName", InsertRecord.routeName)
                Dim RowsAffected As Long = Cmd.ExecuteNonQuery()
                Return Convert.ToInt32(RowsAffected)
            Else
                MessageBox.Show("Route Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Checks three things in order: that the ID exists, then that no other row already uses the
    ''' new name, then it updates. Returns the rows affected, or -1 for a missing ID or a duplicate
    ''' name.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As RouteMasterClass_Properties) As Integer
        Using Con As OleDbConnection = ConnectionClass.GetConnection()
            Dim Cmd As New OleDbCommand("Select ID from routeMaster Where Id=@Id", Con)
            Cmd.Parameters.AddWithValue("@Id", ModifyRecord.ID)
            Con.Open()
            Dim obj As Object = Cmd.ExecuteScalar()
            If obj IsNot Nothing Then
                ' ID<>@ID leaves out the record being edited, so saving record 3 with its own
                ' unchanged name is not reported as a duplicate.
                Cmd = New OleDbCommand("Select ID from routeMaster Where routeName=@routeName And ID<>@ID", Con)
                Cmd.Parameters.AddWithValue("@routeName", ModifyRecord.routeName)
                Cmd.Parameters.AddWithValue("@ID", ModifyRecord.ID)
                If Cmd.ExecuteScalar() IsNot Nothing Then
                    MessageBox.Show("Route Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return -1
                End If
                ' OleDb binds parameters by position, so @routeName must be added before @ID to
                ' match the order of the placeholders in the SQL.
                Cmd = New OleDbCommand("Update routeMaster set routeName=@routeName Where ID=@ID", Con)
                Cmd.Parameters.AddWithValue("@routeName", ModifyRecord.routeName)
                Cmd.Parameters.AddWithValue("@ID", ModifyRecord.ID)
                Dim RowsAffected As Long = Cmd.ExecuteNonQuery()
                Return Convert.ToInt32(RowsAffected)
            Else
                MessageBox.Show("Invalid Route Name", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Refuses to delete a route that any pointMaster row still references. Returns the rows
    ''' deleted, 0 when the ID does not exist, or -1 when points exist.
    ''' </summary>
    Public Shared Function Delete(ByVal RouteId As Integer) As Integer
        Using Con As OleDbConnection = ConnectionClass.GetConnection()
            Dim Cmd As New OleDbCommand("Select Id from pointMaster Where routeId=@routeId", Con)
            Cmd.Parameters.AddWithValue("@routeId", RouteId)
            Con.Open()
            Dim obj As Object = Cmd.ExecuteScalar()
            If obj Is Nothing Then
                Cmd = New OleDbCommand("Delete from routeMaster Where Id=@Id", Con)
                Cmd.Parameters.AddWithValue("@Id", RouteId)
                Dim RowsAffected As Long = Cmd.ExecuteNonQuery()
                Return Convert.ToInt32(RowsAffected)
            Else
                MessageBox.Show("Point(s) exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Reads every routeMaster row into new property objects; leaving through Return disposes the
    ''' reader first and then the connection.
    ''' </summary>
    Public Shared Function GetRouteList() As List(Of RouteMasterClass_Properties)
        Using Con As OleDbConnection = ConnectionClass.GetConnection()
            Dim Cmd As New OleDbCommand("Select * from routeMaster", Con)
            Dim Reader As OleDbDataReader
            Dim Routes As List(Of RouteMasterClass_Properties)
            Con.Open()
            Reader = Cmd.ExecuteReader
            Using Reader
                Routes = New List(Of RouteMasterClass_Properties)
                Dim Route As RouteMasterClass_Properties
                While Reader.Read
                    Route = New RouteMasterClass_Properties
                    Route.ID = Convert.ToInt32(Reader("ID"))
                    Route.routeName = Reader("routeName").ToString
                    Routes.Add(Route)
                End While
                Return Routes
            End Using
        End Using
    End Function

    Public Shared Function GetRoutes() As DataSet
        Dim Routes As New DataSet
        ' Fill opens the closed connection itself and closes it again afterwards; the rows go into
        ' a table named Table inside the DataSet.
        Dim Adp As New OleDbDataAdapter("Select * from routeMaster", ConnectionClass.GetConnection())
        Adp.Fill(Routes)
        Return Routes
    End Function
End Class
