' Data access for fee master records in the adm_feemaster table over OleDb, plus plain property
' holders for fee transaction rows. Each shared method gets its own connection from
' ConnectionClass.GetConnection and runs parameterized commands against it. Insert and Modify
' first run a lookup, then either write and return the affected row count or show a message box
' and return -1. Delete removes a fee and its sub-head together in one transaction, but only when
' no voucher or class fee row refers to them. GetFeeList pairs each fee with the sub-head of the
' same name to fill its SHNo.
Imports System.Data.OleDb

''' <summary>
''' Holds one fee transaction row: admin_No, fee, installment number, amount and date for an
''' academic year.
''' </summary>
Public Class Fee_TransactionClass_Properties
    Public Property ParticularId As Integer
    Public Property ID As Integer
    Public Property admin_No As Integer
    Public Property grp As String
    Public Property classfor As String
    Public Property feeId As Integer
    Public Property medium As String
    Public Property academicyear As String
    Public Property instno As Integer
    Public Property amt As Double
    Public Property tDate As Date
End Class

''' <summary>
''' Holds receipt-level values such as receipt number, payment mode, cheque or DD details and fine;
''' the several *Ids members are kept as single strings.
''' </summary>
Public Class fee_trans_main_Properties
    Public Property receiptNo As String
    Public Property academicyear As String
    Public Property extraIds As String
    Public Property transportIds As String
    Public Property payMode As String
    Public Property chqDDNo As String
    Public Property chqDDDate As Date
    Public Property fine As Double
    Public Property ID As Integer
    Public Property admin_no As Integer
    Public Property tDate As Date
    Public Property particularIds As String
    Public Property accountIds As String
End Class

Public Class FeeMasterClass

    ''' <summary>
    ''' Returns 1 when the row is inserted, or -1 after showing a message when a fee with the same
    ''' feename already exists. The duplicate lookup matches on feename alone.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As FeeMasterClass_Properties) As Integer
        Using cn As OleDbConnection = ConnectionClass.GetConnection()
            'Validate fee and fee for names before inserting 
            Dim cmd As OleDbCommand = New OleDbCommand("Select id from adm_feemaster Where feename=@feename", cn)
            cmd.Parameters.AddWithValue("@feename", InsertRecord.FeeName)
            cn.Open()
            Dim ob As Object = cmd.ExecuteScalar()
            ' ExecuteScalar yields Nothing when the lookup finds no row, so Nothing here means the
            ' name is free.
            If (ob Is Nothing) Then
                cmd = New OleDbCommand("Insert into adm_feemaster(feename, feefor, printName, orderNo) values(@feename, @feefor, @printName, @orderNo)", cn)
                cmd.Parameters.AddWithValue("@feename", InsertRecord.FeeName)
                cmd.Parameters.AddWithValue("@feefor", InsertRecord.FeeFor)
                cmd.Parameters.AddWithValue("@printName", InsertRecord.printName)
                cmd.Parameters.AddWithValue("@orderNo", InsertRecord.orderNo)
                Dim returnValue As Int64 = cmd.ExecuteNonQuery()
                Return Convert.ToInt32(returnValue)
            Else
                MessageBox.Show("Fee Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Returns the number of rows updated, or -1 after a message when no row has ModifyRecord.Id.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As FeeMasterClass_Properties) As Integer
        Using cn As OleDbConnection = ConnectionClass.GetConnection()
            'Validate fee and fee for names before inserting 
            Dim cmd As OleDbCommand = New OleDbCommand("Select id from adm_feemaster Where Id=@Id", cn)
            cmd.Parameters.AddWithValue("@Id", ModifyRecord.Id)
            cn.Open()
            Dim ob As Object = cmd.ExecuteScalar()
            If (Not ob Is Nothing) Then
                cmd = New OleDbCommand("Update adm_feemaster set feename=@feename, feefor=@feefor, printName=@printName, orderNo=@orderNo Where Id=@Id", cn)
                cmd.Parameters.AddWithValue("@feename", ModifyRecord.FeeName)
                cmd.Parameters.AddWithValue("@feefor", ModifyRecord.FeeFor)
                cmd.Parameters.AddWithValue("@printName", ModifyRecord.printName)
                cmd.Parameters.AddWithValue("@orderNo", ModifyRecord.orderNo)
                ' OleDb binds parameters by position, so @Id must be added last to match its place
                ' after the SET values.
                cmd.Parameters.AddWithValue("@Id", ModifyRecord.Id)
                Dim returnValue As Int64 = cmd.ExecuteNonQuery()
                Return Convert.ToInt32(returnValue)
            Else
                MessageBox.Show("Invalid Fee Name", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Deletes the fee row and the sub-head row SHNo together. Returns the fee rows deleted: 0 when
    ''' any voucher credits or debits the sub-head or any class fee row uses the fee, and -1 after
    ''' showing the error message when a command throws.
    ''' </summary>
    Public Shared Function Delete(ByVal FeeId As Integer, ByVal SHNo As Integer) As Integer
        Using cn As OleDbConnection = ConnectionClass.GetConnection()
            Try
                ' Stays 0 when the delete is skipped, so a blocked delete returns 0 rather than
                ' -1.
                Dim rValue As Integer
                cn.Open()
                Dim cmd As OleDbCommand = New OleDbCommand("Select transID from Vouchers where credit=@SubHeadId or debit=@SubHeadId", cn)
                cmd.Parameters.AddWithValue("@SubHeadId", SHNo)
                Dim ob1 As Object = cmd.ExecuteScalar()
                cmd = New OleDbCommand("Select * from Adm_classfeemaster where feeId=@feeId", cn)
                cmd.Parameters.AddWithValue("@feeId", FeeId)
                Dim ob2 As Object = cmd.ExecuteScalar()
                ' The fee is in use if either lookup found a row. Both checks must pass before
                ' anything is deleted.
                If (ob1 Is Nothing And ob2 Is Nothing) Then
                    ' The transaction keeps the two deletes together. If the second one throws,
                    ' Commit is never reached, and closing the connection discards the uncommitted
                    ' fee delete.
                    Dim tn As OleDbTransaction = cn.BeginTransaction()
                    cmd = New OleDbCommand("Delete from adm_feemaster Where id=@id", cn, tn)
                    cmd.Parameters.AddWithValue("@id", FeeId)
                    rValue = cmd.ExecuteNonQuery()
                    cmd = New OleDbCommand("Delete from subheads Where SHNo=@SubHeadId", cn, tn)
                    cmd.Parameters.AddWithValue("@SubHeadId", SHNo)
                    ' rValue keeps the fee row count; the sub-head row count is not used for
                    ' the result.
                    cmd.ExecuteNonQuery()
                    tn.Commit()
                End If
                Return Convert.ToInt32(rValue)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns Nothing when no row has this id. SHNo is left at its default because no sub-head
    ''' lookup is done here.
    ''' </summary>
    Public Shared Function GetFeeById(ByVal Id As Integer) As FeeMasterClass_Properties
        Using cn As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from adm_feemaster Where id=@Id", cn)
            cmd.Parameters.AddWithValue("@Id", Id)
            cn.Open()
            Using rdr As OleDbDataReader = cmd.ExecuteReader()
                If rdr.HasRows Then
                    rdr.Read()
                    Dim FeeModel As FeeMasterClass_Properties = New FeeMasterClass_Properties
                    FeeModel.Id = Convert.ToInt32(rdr("Id"))
                    FeeModel.FeeName = rdr("FeeName").ToString()
                    FeeModel.FeeFor = rdr("FeeFor").ToString()
                    FeeModel.printName = rdr("printName").ToString()
                    ' Convert.ToInt32 throws on a DBNull orderNo, while ToString turns a DBNull
                    ' text column into an empty string.
                    FeeModel.orderNo = Convert.ToInt32(rdr("orderNo"))
                    Return FeeModel
                End If
                Return Nothing
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns every fee ordered by orderNo, with SHNo filled from the sub-head table that is
    ''' loaded once before the fee query runs.
    ''' </summary>
    Public Shared Function GetFeeList() As List(Of FeeMasterClass_Properties)
        Dim dt As DataTable = SubHeadsClass.GetSubHeads(37).Tables(0)
        Using cn As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from adm_feemaster order by orderNo", cn)
            cn.Open()
            Using rdr As OleDbDataReader = cmd.ExecuteReader()
                Dim FeeList As List(Of FeeMasterClass_Properties) = New List(Of FeeMasterClass_Properties)
                While rdr.Read()
                    Dim FeeModel As FeeMasterClass_Properties = New FeeMasterClass_Properties
                    FeeModel.Id = Convert.ToInt32(rdr("Id"))
                    FeeModel.FeeName = rdr("FeeName").ToString()
                    FeeModel.FeeFor = rdr("FeeFor").ToString()
                    FeeModel.printName = rdr("printName").ToString()
                    FeeModel.orderNo = Convert.ToInt32(rdr("orderNo"))
                    ' Doubling single quotes escapes the name inside the DataTable.Select filter.
                    ' For example, Boy's Fee becomes SHName='Boy''s Fee'. When several sub-heads
                    ' share the name, the first match is used.
                    Dim drr As DataRow() = dt.Select("SHName='" & FeeModel.FeeName.Replace("'", "''") & "'")
                    If drr.Length > 0 Then
                        FeeModel.SHNo = CInt(drr(0)("SHNo"))
                    Else
                        ' SHNo 0 marks a fee with no sub-head of the same name. Delete then checks
                        ' vouchers against sub-head 0.
                        FeeModel.SHNo = 0
                    End If
                    FeeList.Add(FeeModel)
                End While
                Return FeeList
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns printName and feename pairs in orderNo order. DataAdapter.Fill opens and closes the
    ''' connection itself, since it is passed in closed.
    ''' </summary>
    Public Shared Function GetFeeHeads() As DataTable
        Dim dt As DataTable = New DataTable
        Dim da As OleDbDataAdapter = New OleDbDataAdapter("SELECT printName, feename from adm_feemaster Order By orderNo", ConnectionClass.GetConnection())
        da.Fill(dt)
        Return dt
    End Function

End Class

''' <summary>
''' Fee record with Id, FeeName, FeeFor, printName and orderNo. SHNo comes from SubHeads_Properties,
''' which is why GetFeeList can set it on this type.
''' </summary>
Public Class FeeMasterClass_Properties
    Inherits SubHeads_Properties

    Private _id As Integer
    Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property

    Private _feename As String
    Property FeeName() As String
        Get
            Return _feename
        End Get
        Set(ByVal value As String)
            _feename = value
        End Set
    End Property

    Private _feefor As String
    Property FeeFor() As String
        Get
            Return _feefor
        End Get
        Set(ByVal value As String)
            _feefor = value
        End Set
    End Property

    Private _printName As String
    Property printName() As String
        Get
            Return _printName
        End Get
        Set(ByVal value As String)
            _printName = value
        End Set
    End Property

    Private _orderNo As Integer
    Property orderNo() As Integer
        Get
            Return _orderNo
        End Get
        Set(ByVal value As Integer)
            _orderNo = value
        End Set
    End Property

End Class
