' Reads and writes rows of the pointMaster table, each a named point tied to a routeId with an
' amount, passed around as PointMasterClass_Properties objects. Every method except GetPoints
' opens its own connection from GetConnection inside a Using block, so nothing stays open between
' calls. The write methods first run a check query, then either change the table and return the
' rows affected or show a MessageBox and return -1. Delete is refused while any transport_fee row
' still refers to the point.
Imports System.Data.OleDb
Imports STUDENTMANAGEMENTSYSTEM.ConnectionClass

Public Class PointMasterClass_Properties
    Public Property ID As Integer
    Public Property pointName As String
    Public Property routeId As Integer
    Public Property amount As Double
End Class

Public Class PointMasterClass
    ''' <summary>
    ''' Uniqueness is per route: the same pointName is accepted again under a different routeId.
    ''' Returns the rows inserted (1 in the normal case) or -1 for a duplicate.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As PointMasterClass_Properties) As Integer
        Using con As OleDbConnection = GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select ID from pointMaster Where pointName=@pointName and routeId=@routeId", con)
            cmd.Parameters.AddWithValue("@pointName", InsertRecord.pointName)
            cmd.Parameters.AddWithValue("@routeId", InsertRecord.routeId)
            con.Open()
            ' ExecuteScalar gives Nothing when no row matches, and only that case leads to the
            ' insert.
            Dim x As Object = cmd.ExecuteScalar()
            If x Is Nothing Then
                ' OleDb binds parameters by position, so they are added in the same order as the
                ' placeholders in the statement.
                cmd = New OleDbCommand("Insert into pointMaster(pointName, routeId, amount) values(@pointName, @routeId, @amount)", con)
                cmd.Parameters.AddWithValue("@pointName", InsertRecord.pointName)
                cmd.Parameters.AddWithValue("@routeId", InsertRecord.routeId)
                cmd.Parameters.AddWithValue("@amount", InsertRecord.amount)
                Return Convert.ToInt32(cmd.ExecuteNonQuery())
            Else
                MessageBox.Show("Point Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Only checks that the ID exists; unlike Insert, it does not stop a rename that clashes with
    ''' another point on the same route.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As PointMasterClass_Properties) As Integer
        Using con As OleDbConnection = GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select ID from pointMaster Where Id=@Id", con)
            cmd.Parameters.AddWithValue("@Id", ModifyRecord.ID)
            con.Open()
            Dim x As Object = cmd.ExecuteScalar()
            If Not x Is Nothing Then
                ' The parameters are added in the order pointName, routeId, amount, ID to match
                ' the positional placeholders.
                cmd = New OleDbCommand("Update pointMaster set pointName=@pointName, routeId=@routeId, amount=@amount Where ID=@ID", con)
                cmd.Parameters.AddWithValue("@pointName", ModifyRecord.pointName)
                cmd.Parameters.AddWithValue("@routeId", ModifyRecord.routeId)
                cmd.Parameters.AddWithValue("@amount", ModifyRecord.amount)
                cmd.Parameters.AddWithValue("@ID", ModifyRecord.ID)
                Return Convert.ToInt32(cmd.ExecuteNonQuery())
            Else
                MessageBox.Show("Invalid Point Name", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Returns -1 and deletes nothing when even one transport_fee row has point equal to PointId.
    ''' </summary>
    Public Shared Function Delete(ByVal PointId As Integer) As Integer
        Using con As OleDbConnection = GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select Id from transport_fee Where point=@point", con)
            cmd.Parameters.AddWithValue("@point", PointId)
            con.Open()
            Dim x As Object = cmd.ExecuteScalar()
            If x Is Nothing Then
                cmd = New OleDbCommand("Delete from pointMaster Where Id=@Id", con)
                cmd.Parameters.AddWithValue("@Id", PointId)
                Return Convert.ToInt32(cmd.ExecuteNonQuery())
            Else
                MessageBox.Show("Transport Fees exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Returns Nothing when no row matches; otherwise only the first row read is mapped.
    ''' </summary>
    Public Shared Function GetPointById(ByVal PId As Integer) As PointMasterClass_Properties
        Using con As OleDbConnection = GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from pointMaster Where id=@Id", con)
            cmd.Parameters.AddWithValue("@Id", PId)
            con.Open()
            Using r As OleDbDataReader = cmd.ExecuteReader()
                If r.HasRows Then
                    r.Read()
                    Dim Collectfees As PointMasterClass_Properties = New PointMasterClass_Properties
                    Collectfees.ID = Convert.ToInt32(r("Id"))
                    Collectfees.pointName = r("pointName").ToString()
                    Collectfees.routeId = Convert.ToInt32(r("routeId"))
                    Collectfees.amount = Convert.ToDouble(r("amount"))
                    Return Collectfees
                Else
                    Return Nothing
                End If
            End Using
        End Using
    End Function

    Public Shared Function GetPointAmountById(ByVal PId As Integer) As Double
        Using con As OleDbConnection = GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select amount from pointMaster Where id=@Id", con)
            cmd.Parameters.AddWithValue("@Id", PId)
            con.Open()
            Dim x As Object = cmd.ExecuteScalar()
            If IsDBNull(x) Then
                Return 0.0
            Else
                Return Convert.ToDouble(x)
            End If
        End Using
    End Function


    ''' <summary>
    ''' Returns an empty list, not Nothing, when the route has no points.
    ''' </summary>
    Public Shared Function GetPointsList(ByVal routeId As Integer) As List(Of PointMasterClass_Properties)
        Using con As OleDbConnection = GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from pointMaster where routeId=@routeId", con)
            cmd.Parameters.AddWithValue("@routeId", routeId)
            con.Open()
            Using r As OleDbDataReader = cmd.ExecuteReader()
                Dim measurings As List(Of PointMasterClass_Properties) = New List(Of PointMasterClass_Properties)()
                While r.Read()
                    Dim PointsId As PointMasterClass_Properties = New PointMasterClass_Properties()
                    PointsId.ID = Convert.ToInt32(r("ID"))
                    PointsId.pointName = r("pointName").ToString()
                    PointsId.amount = Convert.ToDouble(r("amount"))
                    PointsId.routeId = Convert.ToInt32(r("routeId"))
                    measurings.Add(PointsId)
                End While
                Return measurings
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The connection is given to the adapter unopened; Fill opens and closes a closed connection
    ''' itself and loads the result into the first table of a new DataSet.
    ''' </summary>
    Public Shared Function GetPoints(ByVal routeId As Integer) As DataSet
        Dim ds As DataSet = New DataSet
        Dim da As OleDbDataAdapter = New OleDbDataAdapter("Select * from pointMaster where routeId=@routeId", GetConnection)
        da.SelectCommand.Parameters.AddWithValue("@routeId", routeId)
        da.Fill(ds)
        Return ds
    End Function
End Class
