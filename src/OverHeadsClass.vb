' Manages rows of the overheads table: creation, renaming and retyping, deletion, and reads as
' single objects, a list or a DataSet. Each write first runs a lookup query on the same open
' connection and only then changes data. It returns the rows affected, or -1 after showing a
' message box when the check fails. Deletion is checked against the Heads table for rows that
' still point at the overhead. The readers map OHNo, OHName and OHType into OverHeads_Properties.
Imports System.Data.OleDb
Public Class OverHeadsClass
    Public Shared Function Insert(ByVal InsertRecord As OverHeads_Properties) As Integer
        Using con As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand
            Dim val As Object
            ' Guards against duplicate names: an existing row with this OHName makes the insert
            ' refuse with -1, a value kept apart from 0 rows affected.
            cmd = New OleDbCommand("Select OHNo from OverHeads Where OHName=@OverHeadName", con)
            cmd.Parameters.AddWithValue("@OverHeadName", InsertRecord.OHName)
            con.Open()
            val = cmd.ExecuteScalar
            If val Is Nothing Then
                cmd = New OleDbCommand("Insert into overheads(OHName, OHType) values(@OverHeadName, @OverHeadType)", con)
                cmd.Parameters.AddWithValue("@OverHeadName", InsertRecord.OHName)
                cmd.Parameters.AddWithValue("@OverHeadType", InsertRecord.OHType)
                ' ExecuteNonQuery returns an Integer that is widened into a Long here, so
                ' converting it back cannot overflow.
                Dim intRowsAffected As Long = cmd.ExecuteNonQuery
                Return Convert.ToInt32(intRowsAffected)
            Else
                MessageBox.Show("Over Head Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    Public Shared Function Modify(ByVal ModifyRecord As OverHeads_Properties) As Integer
        Using con As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand
            Dim val As Object

            ' The lookup uses OHNo alone, and -1 means no row has that id.
            cmd = New OleDbCommand("Select OHNo from OverHeads Where OHNo=@OverHeadNo", con)
            cmd.Parameters.AddWithValue("@OverHeadNo", ModifyRecord.OHNo)
            con.Open()
            val = cmd.ExecuteScalar

            If Not (val Is Nothing) Then
                ' OleDb binds by position, so name, type and id are added in the same order as
                ' their placeholders.
                cmd = New OleDbCommand("Update OverHeads set OHName=@OverHeadName, OHType=@OverHeadType Where OHNo=@OHId", con)
                cmd.Parameters.AddWithValue("@OverHeadName", ModifyRecord.OHName)
                cmd.Parameters.AddWithValue("@OverHeadType", ModifyRecord.OHType)
                cmd.Parameters.AddWithValue("@OHId", ModifyRecord.OHNo)
                Dim intRowsAffected As Long = cmd.ExecuteNonQuery
                Return Convert.ToInt32(intRowsAffected)
            Else
                MessageBox.Show("Invalid Over Head Name", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    Public Shared Function Delete(ByVal OHId As Integer) As Integer
        Using con As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand
            Dim val As Object

            ' Any Heads row with this OHNo blocks the delete and returns -1. Only an overhead with
            ' no heads is removed.
            cmd = New OleDbCommand("Select HId from Heads Where OHNo=@OHNo", con)
            cmd.Parameters.AddWithValue("@OHNo", OHId)
            con.Open()
            val = cmd.ExecuteScalar

            If val Is Nothing Then
                cmd = New OleDbCommand("Delete from OverHeads Where OHNo=@OHId", con)
                cmd.Parameters.AddWithValue("@OHId", OHId)
                Dim intRowsAffected As Long = cmd.ExecuteNonQuery
                Return Convert.ToInt32(intRowsAffected)
            Else
                MessageBox.Show("Heads exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    Public Shared Function GetOverHeadById(ByVal OHId As Integer) As OverHeads_Properties
        Using con As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from overheads Where OHNo=@OHNo", con)
            cmd.Parameters.AddWithValue("@OHNo", OHId)
            con.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader
                ' Only the first matching row is read, and Nothing is returned when the id is
                ' unknown. Convert.ToInt32 throws if OHNo or OHType is null in the database.
                If (dr.HasRows) Then
                    dr.Read()
                    Dim record As OverHeads_Properties
                    record = New OverHeads_Properties()
                    record.OHNo = Convert.ToInt32(dr("OHNo"))
                    record.OHName = dr("OHName").ToString()
                    record.OHType = Convert.ToInt32(dr("OHType"))
                    Return record
                Else
                    Return Nothing
                End If
            End Using
        End Using
    End Function

    Public Shared Function GetOverHeadsList() As List(Of OverHeads_Properties)
        Using con As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from overheads", con)
            con.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader
                Dim list As List(Of OverHeads_Properties) = New List(Of OverHeads_Properties)()
                ' Makes one record per row in the order the reader returns them. An empty table
                ' gives an empty list, not Nothing.
                While (dr.Read())
                    Dim record As OverHeads_Properties
                    record = New OverHeads_Properties()
                    record.OHNo = Convert.ToInt32(dr("OHNo"))
                    record.OHName = dr("OHName").ToString()
                    record.OHType = Convert.ToInt32(dr("OHType"))
                    list.Add(record)
                End While
                Return list
            End Using
        End Using
    End Function

    Public Shared Function GetOverHeads() As DataSet
        Dim da As OleDbDataAdapter

        Dim ds As New DataSet
        ' Fill opens and closes the connection itself. The result is a DataSet holding one table
        ' with every overheads column.
        da = New OleDbDataAdapter("Select * from overheads", ConnectionClass.GetConnection())
        da.Fill(ds)
        Return ds

    End Function
End Class
