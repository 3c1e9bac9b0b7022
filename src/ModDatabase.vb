' Holds the shared OLE DB connection, command and reader objects, and offers lookups against the
' voucher and account tables. The methods reuse the module-level myCmd or myCmd1 and myReader, so
' calls must not overlap, and each one closes myReader on its normal path. myCon must already be
' open, because ExecuteReader is called without opening it.
Imports System.Data.OleDb
Module ModDatabase
    ''' <summary>
    ''' Points to an Access (Jet) database file in the application's startup folder.
    ''' </summary>
    Public myCon As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Application.StartupPath & "\SMGS.mdb; Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
    Public myCmd As New OleDbCommand
    Public myCmdsql As New SqlClient.SqlCommand
    Public myReader As OleDbDataReader
    Public myTrans As OleDbTransaction
    Public myReadersql As SqlClient.SqlDataReader
    ''' <summary>
    ''' Returns MAX(Voch_No) + 1 for the transaction type, or 1 when no row matches and MAX yields
    ''' NULL. For example, a maximum of 57 returns "58". Jet binds parameters by position, so the
    ''' AddWithValue calls must follow the order of the placeholders in the SQL.
    ''' </summary>
    Public Function Max_VocherNo(ByVal AccType As String) As String
        myCmd = New OleDbCommand("Select max(Voch_No) from Vocher_Trans where Trans_Type=@AccountType and Comp_No=@CompanyNo", myCon)
        myCmd.Parameters.AddWithValue("@AccountType", AccType)
        ' The school is the one company: every Vocher_Trans row has Comp_No 1.
        myCmd.Parameters.AddWithValue("@CompanyNo", 1)
        myReader = myCmd.ExecuteReader
        myReader.Read()
        If IsDBNull(myReader(0)) = False Then
            Max_VocherNo = myReader(0) + 1
        Else
            Max_VocherNo = 1
        End If
        myReader.Close()
    End Function
    ''' <summary>
    ''' Copies columns 0 and 3 of each row into the two text boxes. With several rows the last row
    ''' wins, and with no rows the boxes keep their old text.
    ''' </summary>
    Public Sub Get_AccNo_GroupNo(ByVal AccName As String, ByVal intAccNo As TextBox, ByVal intGroupNo As TextBox)

        myReader = myCmd1.ExecuteReader
        Do While myReader.Read()
            intAccNo.Text = myReader(0)
            intGroupNo.Text = myReader(3)
        Loop
        myReader.Close()


    End Sub
    ''' <summary>
    ''' Looks up main_acc_mast by mat, sending a Nothing name as an empty string; the filling
    ''' follows the same last-row-wins rule as above.
    ''' </summary>
    Public Sub Get_MainAccNo_GroupNo(ByVal AccName As String, ByVal intAccNo As TextBox, ByVal intGroupNo As TextBox)
        myCmd1 = New OleDbCommand("select * from main_acc_mast where mat=@AccName", myCon)
        myCmd1.Parameters.AddWithValue("@AccName", If(AccName, ""))
        myReader = myCmd1.ExecuteReader
        Do While myReader.Read()
            intAccNo.Text = myReader(0)
            intGroupNo.Text = myReader(3)
        Loop
        myReader.Close()


    End Sub
    ''' <summary>
    ''' Returns column 1 of the first row whose mac equals AccNo, or "" if there is none. The reader
    ''' is closed on both paths before returning.
    ''' </summary>
    Public Function Get_MainAccNo_GroupName(ByVal AccNo As Integer) As String
        myCmd1 = New OleDbCommand("select * from main_acc_mast where mac=" & AccNo & "", myCon)
        myReader = myCmd1.ExecuteReader
        Do While myReader.Read()
            Dim strName As String = myReader(1)
            myReader.Close()
            Return strName
        Loop
        myReader.Close()
        Return ""
    End Function
    ''' <summary>
    ''' Runs the caller's query and returns the first non-null value in column 0, or 0 when there
    ''' are no rows or every value is null. An error is shown and then rethrown, and Finally closes
    ''' the reader either way.
    ''' </summary>
    Public Function funMax_Account_No(ByVal strQuery As String) As Integer
        Dim a As Integer
        myCmd = New OleDbCommand(strQuery, myCon)
        myReader = myCmd.ExecuteReader
        Try


            While myReader.Read
                If IsDBNull(myReader(0)) = False Then
                    a = myReader(0)
                    Exit While
                End If
            End While
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Throw
        Finally
            myReader.Close()
        End Try

        Return a
    End Function
    ''' <summary>
    ''' Returns 1 if acc_mast has a row for num with a non-null first column, otherwise 0. The first
    ''' line closes the shared reader left by an earlier call, so myReader must not be Nothing when
    ''' this runs.
    ''' </summary>
    Public Function checker(ByVal num As Integer) As Integer
        myReader.Close()

        myCmd = New OleDbCommand("select * from acc_mast where acc_no=" & num & "", myCon)
        myReader = myCmd.ExecuteReader
        Do While myReader.Read()
            If IsDBNull(myReader(0)) = False Then
                myReader.Close()
                Return 1

            End If
        Loop
        myReader.Close()
        Return 0
    End Function

End Module
