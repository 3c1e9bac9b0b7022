' Reads and writes rows of the heads table through OleDb, mapping each row's HId, HName and OHNo
' columns to heads_Properties objects. Every method gets its own connection from
' ConnectionClass.GetConnection, so no state is shared between calls. Insert, Modify and Delete
' first run a guard query on the same open connection and write only when it passes. Otherwise
' they show an information box and return -1, so callers can tell a refusal from a write that
' affected 0 rows. The list methods differ only in their WHERE clause on fixed HId values.
#Region " Imports "

Imports System.Data.OleDb

#End Region

Public Class HeadsClass

#Region " Methods "

    ''' <summary>
    ''' Rejects a name already present in heads. The lookup runs first, and only a Nothing result
    ''' from ExecuteScalar (no matching row) lets the insert go ahead. Returns the rows inserted,
    ''' normally 1, or -1 for a duplicate name.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As heads_Properties) As Integer
        Using Connection As OleDbConnection = ConnectionClass.GetConnection

            Dim Command As OleDbCommand
            Command = New OleDbCommand("Select HId from heads Where HName=@HeadName", Connection)
            Command.Parameters.AddWithValue("@HeadName", InsertRecord.hName)
            Connection.Open()
            Dim ExecuteScalar As Object = Command.ExecuteScalar()

            If ExecuteScalar Is Nothing Then
                ' OleDb binds parameters by position, not by name, so they are added in the same
                ' order as the placeholders in the VALUES list.
                Command = New OleDbCommand("Insert into heads(hName, OHNo) values(@HeadName, @OverHead)", Connection)
                Command.Parameters.AddWithValue("@HeadName", InsertRecord.hName)
                Command.Parameters.AddWithValue("@OverHead", InsertRecord.OHNo)
                Dim RecordsAffected As Long = Command.ExecuteNonQuery()

                Return RecordsAffected


            Else
                MessageBox.Show("Head Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If

        End Using
    End Function

    ''' <summary>
    ''' Updates the name and OHNo of the row whose HId matches ModifyRecord.hId; the id itself is
    ''' not changed. An id with no row gives a message box and -1; otherwise the count of updated
    ''' rows is returned.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As heads_Properties) As Integer
        Using Connection As OleDbConnection = ConnectionClass.GetConnection
            Dim Command As OleDbCommand
            'Creating Command for checking Head Id in DATABASE
            Command = New OleDbCommand("Select HId from Heads Where HId=@HeadId", Connection)
            Command.Parameters.AddWithValue("@HeadId", ModifyRecord.hId)
            'Executing Query
            Connection.Open()
            Dim ExecuteScalar As Object = Command.ExecuteScalar()

            'Checking if Records exists
            If (Not ExecuteScalar Is Nothing) Then
                'If Record exists / founds then
                'Creating Update Query
                Command = New OleDbCommand("Update heads set HName=@HeadName, OHNo=@OverHead Where HId=@HeadId", Connection)

                ' Order must follow the SQL text (HName, OHNo, then HId in the WHERE clause)
                ' because OleDb matches parameters positionally. Adding HeadId first would bind
                ' the id to HName.
                Command.Parameters.AddWithValue("@HeadName", ModifyRecord.hName)
                Command.Parameters.AddWithValue("@OverHead", ModifyRecord.OHNo)
                Command.Parameters.AddWithValue("@HeadId", ModifyRecord.hId)
                'Executing Query
                Dim RecordsAffected As Long = Command.ExecuteNonQuery()

                Return RecordsAffected

            Else
                'If no Record exists / found
                MessageBox.Show("Invalid Head Name", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Deletion is blocked while any subheads row refers to this head through HNo. ExecuteScalar
    ''' returns the first SHNo found, so even one child row (for example a subhead with HNo 5 when
    ''' HId is 5) makes the method show a message and return -1 without deleting.
    ''' </summary>
    Public Shared Function Delete(ByVal HId As Int32) As Integer
        Using Connection As OleDbConnection = ConnectionClass.GetConnection
            Dim Command As OleDbCommand

            Command = New OleDbCommand("Select SHNo from subheads where HNo=@HeadId", Connection)
            Command.Parameters.AddWithValue("@HeadId", HId)
            'Executing Query
            Connection.Open()
            Dim ExecuteScalar As Object = Command.ExecuteScalar()

            If ExecuteScalar Is Nothing Then

                'Creating Delete Query
                Command = New OleDbCommand("Delete from heads Where Hid=@HeadId", Connection)
                Command.Parameters.AddWithValue("@HeadId", HId)
                'Executing Query
                Dim RecordsAffected As Long = Command.ExecuteNonQuery()

                ' Rows removed, which is 0 when no head has this id, since the subhead check does
                ' not test whether the head exists.
                Return RecordsAffected


            Else
                'Sub heads exist for this head
                MessageBox.Show("Sub Heads exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If

        End Using
    End Function

    ''' <summary>
    ''' Returns the head with this id, or Nothing when no row matches, so callers must check for
    ''' Nothing before use.
    ''' </summary>
    Public Shared Function GetHeadById(ByVal HId As Int32) As heads_Properties
        Dim Head As heads_Properties

        Using Connection As OleDbConnection = ConnectionClass.GetConnection

            Dim Command As OleDbCommand
            Command = New OleDbCommand("Select * from heads Where Hid=@HNo", Connection)
            Command.Parameters.AddWithValue("@HNo", HId)
            Connection.Open()
            Using DataReader As OleDbDataReader = Command.ExecuteReader
                If DataReader.HasRows Then
                    ' Only the first row is mapped; any further rows are ignored.
                    DataReader.Read()
                    Head = New heads_Properties()
                    ' Convert.ToInt32 throws on a DBNull column, so a row with an empty HId or
                    ' OHNo raises an exception here. A null HName becomes an empty string through
                    ' ToString.
                    Head.hId = Convert.ToInt32(DataReader.Item("HId"))
                    Head.hName = DataReader.Item("HName").ToString()
                    Head.OHNo = Convert.ToInt32(DataReader.Item("OHNo"))

                    Return Head
                Else
                    Return Nothing
                End If
            End Using

        End Using


    End Function

    ''' <summary>
    ''' Returns every head row, or an empty list when the table is empty, never Nothing. With no
    ''' ORDER BY, the row order is whatever the provider returns.
    ''' </summary>
    Public Shared Function GetHeadsList() As List(Of heads_Properties)
        '1 Create Connection
        Using Connection As OleDbConnection = ConnectionClass.GetConnection
            '2 Create Command
            Dim Command As OleDbCommand
            Command = New OleDbCommand("Select * from heads", Connection)
            '3 Open Connection
            Connection.Open()
            '4 Execute Command


            Using DataReader As OleDbDataReader = Command.ExecuteReader

                Dim HeadsList As List(Of heads_Properties) = New List(Of heads_Properties)
                While (DataReader.Read())
                    Dim Heads As heads_Properties = New heads_Properties
                    Heads.hId = Convert.ToInt32(DataReader.Item("HId"))
                    Heads.hName = DataReader.Item("HName").ToString
                    Heads.OHNo = Convert.ToInt32(DataReader.Item("OHNo"))
                    HeadsList.Add(Heads)
                End While


                Return HeadsList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Same mapping as GetHeadsList, but limited to rows with HId 31, so the list is empty if that
    ''' row is absent.
    ''' </summary>
    Public Shared Function GetHeadsList_supplier() As List(Of heads_Properties)
        '1 Create Connection
        Using Connection As OleDbConnection = ConnectionClass.GetConnection
            '2 Create Command
            Dim Command As OleDbCommand
            Command = New OleDbCommand("Select * from heads where HId=31", Connection)
            '3 Open Connection
            Connection.Open()
            '4 Execute Command


            Using DataReader As OleDbDataReader = Command.ExecuteReader

                Dim HeadsList As List(Of heads_Properties) = New List(Of heads_Properties)
                While (DataReader.Read())
                    Dim Heads As heads_Properties = New heads_Properties
                    Heads.hId = Convert.ToInt32(DataReader.Item("HId"))
                    Heads.hName = DataReader.Item("HName").ToString
                    Heads.OHNo = Convert.ToInt32(DataReader.Item("OHNo"))
                    HeadsList.Add(Heads)
                End While


                Return HeadsList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Runs the same unfiltered query and mapping as GetHeadsList, so both return the same rows.
    ''' </summary>
    Public Shared Function GetHeadsAllList() As List(Of heads_Properties)
        '1 Create Connection
        Using Connection As OleDbConnection = ConnectionClass.GetConnection
            '2 Create Command
            Dim Command As OleDbCommand
            Command = New OleDbCommand("Select * from heads", Connection)
            '3 Open Connection
            Connection.Open()
            '4 Execute Command


            Using DataReader As OleDbDataReader = Command.ExecuteReader

                Dim HeadsList As List(Of heads_Properties) = New List(Of heads_Properties)
                While (DataReader.Read())
                    Dim Heads As heads_Properties = New heads_Properties
                    Heads.hId = Convert.ToInt32(DataReader.Item("HId"))
                    Heads.hName = DataReader.Item("HName").ToString
                    Heads.OHNo = Convert.ToInt32(DataReader.Item("OHNo"))
                    HeadsList.Add(Heads)
                End While


                Return HeadsList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns all heads except HId 10 and 12, the two ids that GetHeadsBankCashList returns, so
    ''' together the two methods cover the whole table.
    ''' </summary>
    Public Shared Function GetHeadsAllList_payment() As List(Of heads_Properties)
        '1 Create Connection
        Using Connection As OleDbConnection = ConnectionClass.GetConnection
            '2 Create Command
            Dim Command As OleDbCommand
            Command = New OleDbCommand("Select * from heads where HId<>10 and HId<>12", Connection)
            '3 Open Connection
            Connection.Open()
            '4 Execute Command


            Using DataReader As OleDbDataReader = Command.ExecuteReader

                Dim HeadsList As List(Of heads_Properties) = New List(Of heads_Properties)
                While (DataReader.Read())
                    Dim Heads As heads_Properties = New heads_Properties
                    Heads.hId = Convert.ToInt32(DataReader.Item("HId"))
                    Heads.hName = DataReader.Item("HName").ToString
                    Heads.OHNo = Convert.ToInt32(DataReader.Item("OHNo"))
                    HeadsList.Add(Heads)
                End While


                Return HeadsList
            End Using
        End Using
    End Function

    Public Shared Function GetHeadsBankCashList() As List(Of heads_Properties)
        '1 Create Connection
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            '2 Create Command
            Dim Command As OleDbCommand
            ' The list order follows the reader, not the order of the values written inside IN.
            Command = New OleDbCommand("Select * from heads Where HId in (12, 10)", Connection)
            '3 Open Connection
            Connection.Open()
            '4 Execute Command
            Using DataReader As OleDbDataReader = Command.ExecuteReader
                Dim HeadsList As List(Of heads_Properties) = New List(Of heads_Properties)
                While (DataReader.Read())
                    Dim Heads As heads_Properties = New heads_Properties
                    Heads.hId = Convert.ToInt32(DataReader.Item("HId"))
                    Heads.hName = DataReader.Item("HName").ToString
                    Heads.OHNo = Convert.ToInt32(DataReader.Item("OHNo"))
                    HeadsList.Add(Heads)
                End While
                Return HeadsList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Loads the whole heads table into a new DataSet as one DataTable. Fill opens the connection
    ''' itself when it is closed and closes it afterwards, so no Open call is needed.
    ''' </summary>
    Public Shared Function GetHeads() As DataSet
        Dim Heads As DataSet = New DataSet()
        Dim adapter As OleDbDataAdapter = New OleDbDataAdapter("Select * from heads", ConnectionClass.GetConnection())
        adapter.Fill(Heads)
        Return Heads
    End Function

#End Region

End Class
