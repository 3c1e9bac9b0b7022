' Reads and writes the Concessions table, where a null receiptNo marks a concession still pending
' and a set one marks it as tied to a receipt. Insert adds a pending row at most once per
' admin_No, Modify edits a row by id, and Delete removes only pending rows. Insert_WithReceipt and
' Modify_Receipt work on the caller's connection and transaction, so receipt stamping commits or
' rolls back with the caller's other writes. The query methods open their own connections.
Imports System.Data.OleDb
Public Class ConcessionsClass
    Public Shared Function Insert(ByVal InsertRecord As Concessions_Properties) As Integer

        ' myCon must already be open here, since ExecuteScalar does not open it. The check ignores
        ' academicyear, so a pending row from any year blocks a new one.
        Dim myCmd As New OleDb.OleDbCommand("Select Id from Concessions Where admin_No=" & InsertRecord.admin_No & " and receiptNo is null", myCon)
        Dim ObjCheck As Object = myCmd.ExecuteScalar
        ' ExecuteScalar gives Nothing only when no row matches; otherwise nothing is written and
        ' -1 is returned.
        If ObjCheck Is Nothing Then

            ' receiptNo and recDate are left out so the row stays pending. OleDb binds parameters
            ' by position, so the AddWithValue order must match the values list.
            myCmd = New OleDbCommand("Insert into Concessions(admin_No, tDate, concessionAmount, remarks, academicyear) values(@admin_No, @tDate, @concessionAmount, @remarks, @academicyear)", myCon)
            myCmd.Parameters.AddWithValue("@admin_No", InsertRecord.admin_No)
            myCmd.Parameters.AddWithValue("@tDate", InsertRecord.tDate)
            myCmd.Parameters.AddWithValue("@concessionAmount", InsertRecord.concessionAmount)
            myCmd.Parameters.AddWithValue("@remarks", InsertRecord.remarks)
            myCmd.Parameters.AddWithValue("@academicyear", InsertRecord.academicyear)
            Dim lngResult As Long = myCmd.ExecuteNonQuery
            Return Convert.ToInt32(lngResult)
        Else
            Return -1

        End If
    End Function

    ''' <summary>
    ''' The caller owns the open connection and the transaction and decides on commit or rollback;
    ''' the result is the affected row count.
    ''' </summary>
    Public Shared Function Insert_WithReceipt(ByVal InsertRecord As Concessions_Properties, ByVal myCon As OleDbConnection, ByVal myTransaction As OleDbTransaction) As Integer


        Dim myCmd As New OleDbCommand("Insert into Concessions(admin_No, tDate, concessionAmount, receiptNo, recDate, remarks, academicyear) values(@admin_No, @tDate, @concessionAmount, @receiptNo, @recDate, @remarks, @academicyear)", myCon, myTransaction)
        myCmd.Parameters.AddWithValue("@admin_No", InsertRecord.admin_No)
        myCmd.Parameters.AddWithValue("@tDate", InsertRecord.tDate)
        myCmd.Parameters.AddWithValue("@concessionAmount", InsertRecord.concessionAmount)
        myCmd.Parameters.AddWithValue("@receiptNo", InsertRecord.receiptNo)
        myCmd.Parameters.AddWithValue("@recDate", InsertRecord.recDate)
        myCmd.Parameters.AddWithValue("@remarks", InsertRecord.remarks)
        myCmd.Parameters.AddWithValue("@academicyear", InsertRecord.academicyear)
        Dim lngResult As Long = myCmd.ExecuteNonQuery
        Return Convert.ToInt32(lngResult)

    End Function

    Public Shared Function Modify_Receipt(ByVal InsertRecord As Concessions_Properties, ByVal myCon As OleDbConnection, ByVal myTransaction As OleDbTransaction) As Integer

        ' Stamps every pending row of the student dated on or before tDate with one receipt.
        ' Example: pending rows on day 1 and day 10 with tDate on day 5 stamp only the day 1 row
        ' and return 1.
        Dim myCmd As New OleDbCommand("Update Concessions set receiptNo=@receiptNo, recDate=@recDate Where admin_No=@admin_No and tDate<=@tDate and receiptNo is null", myCon, myTransaction)
        myCmd.Parameters.AddWithValue("@receiptNo", InsertRecord.receiptNo)
        myCmd.Parameters.AddWithValue("@recDate", InsertRecord.recDate)
        myCmd.Parameters.AddWithValue("@admin_No", InsertRecord.admin_No)
        myCmd.Parameters.AddWithValue("@tDate", InsertRecord.tDate)

        Dim lngResult As Long = myCmd.ExecuteNonQuery
        Return Convert.ToInt32(lngResult)

    End Function

    Public Shared Function Modify(ByVal InsertRecord As Concessions_Properties) As Integer


        ' Matches by id whether the row is pending or receipted, and returns 0 if no row has that
        ' id; myCon must be open.
        Dim myCmd As New OleDbCommand("Update Concessions set tDate=@tDate, concessionAmount=@concessionAmount, remarks=@remarks Where id=@id", myCon)
        myCmd.Parameters.AddWithValue("@tDate", InsertRecord.tDate)
        myCmd.Parameters.AddWithValue("@concessionAmount", InsertRecord.concessionAmount)
        myCmd.Parameters.AddWithValue("@remarks", InsertRecord.remarks)

        myCmd.Parameters.AddWithValue("@id", InsertRecord.id)
        Dim lngResult As Long = myCmd.ExecuteNonQuery
        Return Convert.ToInt32(lngResult)


    End Function

    Public Shared Function Delete(ByVal Id As Integer) As Integer

        Using myCon As OleDbConnection = ConnectionClass.GetConnection
            Dim myCmd As New OleDbCommand("Select receiptNo from Concessions Where id=@id", myCon)
            myCmd.Parameters.AddWithValue("@id", Id)
            myCon.Open()
            Dim ObjReceiptNo As Object = myCmd.ExecuteScalar
            ' DBNull means the row exists without a receipt. A missing id gives Nothing instead,
            ' so it also shows the message and returns -1; the Using block closes the connection
            ' on either path.
            If IsDBNull(ObjReceiptNo) Then
                myCmd = New OleDbCommand("Delete from Concessions Where id=@id", myCon)

                myCmd.Parameters.AddWithValue("@id", Id)

                Dim lngResult As Long = myCmd.ExecuteNonQuery
                Return Convert.ToInt32(lngResult)
            Else
                MessageBox.Show("Fees already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1

            End If


        End Using

    End Function

    Public Shared Function GetConcessionAmount(ByVal AdminNo As Integer, ByVal tDate As Date, ByVal AcademicYear As String, ByRef Remarks As String) As Double
        Dim myAdapter As OleDbDataAdapter

        Dim mydt As New DataTable
        ' admin_No is concatenated, while academicyear and tDate are bound in the order of their
        ' placeholders; Fill opens and closes the connection itself.
        myAdapter = New OleDbDataAdapter("Select concessionAmount, remarks from Concessions Where admin_No=" & AdminNo & " and academicyear=@academicyear and tDate <= @tDate and receiptNo is null", ConnectionClass.GetConnection)
        myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
        myAdapter.SelectCommand.Parameters.AddWithValue("@tDate", tDate.Date)
        myAdapter.Fill(mydt)
        If mydt.Rows.Count = 0 Then
            Remarks = String.Empty
            Return 0

        Else
            ' Only the first row is read and the query has no ORDER BY, so with several pending
            ' rows the one used depends on the provider. A null amount counts as zero.
            If IsDBNull(mydt.Rows(0).Item(0)) Then
                Remarks = String.Empty
                Return 0

            Else
                Remarks = mydt.Rows(0).Item(1)
                Return Convert.ToDouble(mydt.Rows(0).Item(0))

            End If

        End If


    End Function

    Public Shared Function GetConcessionsById(ByVal Id As Integer) As DataTable
        Dim myAdapter As OleDbDataAdapter

        Dim mydt As New DataTable
        myAdapter = New OleDbDataAdapter("Select * from Concessions Where id=" & Id & "", ConnectionClass.GetConnection)
        myAdapter.Fill(mydt)
        Return mydt


    End Function

    Public Shared Function GetConcessionsByAdminNo(ByVal AdminNo As Integer, ByVal AcademicYear As String) As DataTable
        Dim myAdapter As OleDbDataAdapter

        Dim mydt As New DataTable
        ' Only receipted rows, the opposite of what GetConcessionAmount reads.
        myAdapter = New OleDbDataAdapter("Select * from Concessions Where admin_No=" & AdminNo & " and academicyear=@academicyear and receiptNo is not null", ConnectionClass.GetConnection)
        myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
        myAdapter.Fill(mydt)
        Return mydt


    End Function

    Public Shared Function GetConcessionsAllByAdminNo(ByVal AdminNo As Integer, ByVal AcademicYear As String) As DataTable
        Dim myAdapter As OleDbDataAdapter

        Dim mydt As New DataTable
        ' Every row of the student for the year, pending or receipted.
        myAdapter = New OleDbDataAdapter("Select * from Concessions Where admin_No=" & AdminNo & " and academicyear=@academicyear", ConnectionClass.GetConnection)
        myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", If(AcademicYear, String.Empty))
        myAdapter.Fill(mydt)
        Return mydt


    End Function

End Class
