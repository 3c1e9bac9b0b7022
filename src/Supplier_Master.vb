' Maintains supplier records, their item links and the accounting sub-head that belongs to each
' supplier. Insert and Modify first write the sub-head through SubHeadsClass, then write
' supplier_master and supplier_item inside one OleDb transaction on a connection from
' ConnectionClass.GetConnection. Delete removes all three in one transaction once no purchase or
' voucher refers to them. GetSupplierById reads a supplier back with its items and the sub-head
' whose SHName equals the supplier's ledger text. Supplier_MasterClass_Properties extends
' SubHeads_Properties so one object carries both supplier and sub-head fields, and
' Supplier_ItemClass_Properties tells Modify per item what to do.
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.Common
Imports System.Data.OleDb
Public Class Supplier_MasterClass

    ''' <summary>
    ''' Returns the rows affected by the last insert, or -1 when a supplier with the same name and
    ''' mobile exists or the sub-head insert reported no rows. Exceptions from the transaction are
    ''' rethrown after the cleanup in the Catch.
    ''' </summary>
    Shared Function Insert(ByVal InsertRecord As Supplier_MasterClass_Properties, ByVal myList As List(Of Supplier_ItemClass_Properties)) As Integer


        Dim con As OleDbConnection = ConnectionClass.GetConnection
        Try
            Dim cmd As OleDbCommand = New OleDbCommand("Select supplier_id from supplier_master Where supplier_name=@supplier_name and mobile=@mobile", con)
            cmd.Parameters.AddWithValue("@supplier_name", InsertRecord.Supplier_Name)
            cmd.Parameters.AddWithValue("@mobile", InsertRecord.Mobile)
            con.Open()
            Dim result As Object = cmd.ExecuteScalar
            ' The sub-head is written by SubHeadsClass.Insert before the transaction below begins,
            ' so a later failure removes it again in the Catch below.
            con.Close()
            If result Is Nothing Then
                ' The sub-head values come from InsertRecord itself, because its class inherits
                ' the sub-head fields.
                Dim shdp As SubHeads_Properties = New SubHeads_Properties
                shdp.SHName = InsertRecord.SHName
                shdp.OPBal = InsertRecord.OPBal
                shdp.OPBalType = InsertRecord.OPBalType
                shdp.hId = InsertRecord.hId


                Dim no_of_records_affected As Integer = SubHeadsClass.Insert(shdp)
                If no_of_records_affected > 0 Then
                    Dim supp_id As Integer
                    ' The connection was closed after the duplicate check and is opened again only
                    ' for the transaction.
                    con.Open()
                    Dim tran As OleDbTransaction
                    tran = con.BeginTransaction
                    Try

                        ' The new id is the highest id plus one, read inside the transaction: an
                        ' empty table gives DBNull and id 1, while a highest id of 41 gives 42.
                        cmd = New OleDbCommand("Select max(supplier_id) from supplier_master", con, tran)
                        Dim resultmax As Object = cmd.ExecuteScalar
                        If IsDBNull(resultmax) Then
                            supp_id = 1
                        Else
                            supp_id = Convert.ToInt32(resultmax) + 1
                        End If


                        cmd = New OleDbCommand("Insert into supplier_master(supplier_id, supplier_name, supplier_Ledger, debitor, address, phone, mobile, email) values(@supplier_id, @supplier_name, @supplier_Ledger, @debitor, @address, @phone, @mobile, @email)", con, tran)
                        cmd.Parameters.AddWithValue("@supplier_id", supp_id)
                        cmd.Parameters.AddWithValue("@supplier_name", InsertRecord.Supplier_Name)
                        cmd.Parameters.AddWithValue("@supplier_Ledger", InsertRecord.Supplier_Ledger)
                        cmd.Parameters.AddWithValue("@debitor", InsertRecord.Debitor)
                        cmd.Parameters.AddWithValue("@address", InsertRecord.Address)
                        cmd.Parameters.AddWithValue("@phone", InsertRecord.Phone)
                        cmd.Parameters.AddWithValue("@mobile", InsertRecord.Mobile)
                        cmd.Parameters.AddWithValue("@email", InsertRecord.Email)
                        no_of_records_affected = cmd.ExecuteNonQuery

                        ' Every item is linked under the computed supp_id, whatever Supplier_Id
                        ' the item holds. With an empty list the result is the supplier insert's
                        ' count; otherwise it is the count from the last item insert.
                        For Each i As Supplier_ItemClass_Properties In myList
                            cmd = New OleDbCommand("Insert into supplier_item(supplier_id, item_code) values(@supplier_id, @item_code)", con, tran)
                            cmd.Parameters.AddWithValue("@supplier_id", supp_id)
                            cmd.Parameters.AddWithValue("@item_code", i.Item_Code)
                            no_of_records_affected = cmd.ExecuteNonQuery
                        Next
                        ' If any insert throws, Commit is skipped, the transaction is rolled back
                        ' and the newest sub-head with this name is deleted.
                        tran.Commit()
                    Catch
                        ' After Rollback the transaction is finished, so the cleanup commands run
                        ' on the connection without it. The sub-head is found by name and highest
                        ' SHNo because SubHeadsClass.Insert hands back only a row count.
                        tran.Rollback()
                        cmd = New OleDbCommand("Select max(SHNo) from subheads Where SHName=@SHName", con)
                        cmd.Parameters.AddWithValue("@SHName", shdp.SHName)
                        Dim shno As Object = cmd.ExecuteScalar
                        ' No sub-head with that name yields Nothing or DBNull, and then nothing is
                        ' deleted.
                        If shno IsNot Nothing AndAlso Not IsDBNull(shno) Then
                            cmd = New OleDbCommand("Delete from subheads Where SHNo=@SubHeadId", con)
                            cmd.Parameters.AddWithValue("@SubHeadId", shno)
                            cmd.ExecuteNonQuery()
                        End If
                        ' Throw without an argument rethrows the original exception with its stack
                        ' trace, and Finally still disposes the connection.
                        Throw
                    End Try
                    Return no_of_records_affected
                Else
                    Return -1
                End If
            Else
                MessageBox.Show("Supplier already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        Finally
            If Not (con Is Nothing) Then con.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Gives the id the next Insert would use: max plus one, or 1 on an empty table. It is read
    ''' outside any transaction, so an insert made in between leads Insert to choose a different id.
    ''' </summary>
    Shared Function Max_SupplierId() As Integer
        Dim con As OleDbConnection = ConnectionClass.GetConnection
        Try

            Dim cmd As OleDbCommand = New OleDbCommand("Select max(supplier_id) from supplier_master", con)
            con.Open()
            Dim result As Object = cmd.ExecuteScalar
            If IsDBNull(result) Then
                Return 1
            Else
                Return Convert.ToInt32(result) + 1
            End If

        Finally
            If Not (con Is Nothing) Then con.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Checks that the supplier exists, updates its sub-head through SubHeadsClass.Modify, then
    ''' updates supplier_master and applies the item changes in one transaction. Returns the count
    ''' from the last command run, or -1 for an unknown supplier or a sub-head update that changed
    ''' no rows.
    ''' </summary>
    Shared Function Modify(ByVal ModifyRecord As Supplier_MasterClass_Properties, ByVal myList As List(Of Supplier_ItemClass_Properties)) As Integer
        Dim con As OleDbConnection = ConnectionClass.GetConnection

        Try
            Dim cmd As OleDbCommand = New OleDbCommand("Select supplier_id from supplier_master Where supplier_id=@supplier_id", con)
            cmd.Parameters.AddWithValue("@supplier_id", ModifyRecord.Supplier_Id)
            con.Open()
            Dim result As Object = cmd.ExecuteScalar
            ' Closed before SubHeadsClass.Modify runs and reopened for the transaction.
            con.Close()
            If Not (result Is Nothing) Then

                Dim shdp As SubHeads_Properties = New SubHeads_Properties
                ' Unlike Insert, SHNo is copied too, so the caller must have it loaded, for
                ' example through GetSupplierById.
                shdp.SHNo = ModifyRecord.SHNo
                shdp.SHName = ModifyRecord.SHName
                shdp.OPBal = ModifyRecord.OPBal
                shdp.OPBalType = ModifyRecord.OPBalType
                shdp.hId = ModifyRecord.hId


                Dim no_of_records_affected As Integer = SubHeadsClass.Modify(shdp)
                If no_of_records_affected > 0 Then

                    con.Open()
                    Dim tran As OleDbTransaction
                    tran = con.BeginTransaction

                    ' There is no Catch here: if a command throws, Commit is not reached and the
                    ' exception leaves the method, while the sub-head change made above stays in
                    ' place.
                    cmd = New OleDbCommand("Update supplier_master set supplier_name=@supplier_name, supplier_Ledger=@supplier_Ledger, debitor=@debitor, address=@address, phone=@phone, mobile=@mobile, email=@email Where supplier_id=@supplier_id", con, tran)
                    cmd.Parameters.AddWithValue("@supplier_name", ModifyRecord.Supplier_Name)
                    cmd.Parameters.AddWithValue("@supplier_Ledger", ModifyRecord.Supplier_Ledger)
                    cmd.Parameters.AddWithValue("@debitor", ModifyRecord.Debitor)
                    cmd.Parameters.AddWithValue("@address", ModifyRecord.Address)
                    cmd.Parameters.AddWithValue("@phone", ModifyRecord.Phone)
                    cmd.Parameters.AddWithValue("@mobile", ModifyRecord.Mobile)
                    cmd.Parameters.AddWithValue("@email", ModifyRecord.Email)
                    cmd.Parameters.AddWithValue("@supplier_id", ModifyRecord.Supplier_Id)
                    no_of_records_affected = cmd.ExecuteNonQuery


                    ' Each item's RecordType picks the command. Add inserts with the item's own
                    ' Supplier_Id, so callers must set it, while Modify and Delete address the
                    ' supplier_item row by ID.
                    For Each i As Supplier_ItemClass_Properties In myList
                        If (i.RecordType = RecordType.Add) Then
                            cmd = New OleDbCommand("Insert into supplier_item(supplier_id, item_code) values(@supplier_id, @item_code)", con, tran)
                            cmd.Parameters.AddWithValue("@supplier_id", i.Supplier_Id)
                            cmd.Parameters.AddWithValue("@item_code", i.Item_Code)
                        ElseIf (i.RecordType = RecordType.Modify) Then
                            cmd = New OleDbCommand("Update supplier_item set supplier_id=@supplier_id, item_code=@item_code where ID=@ID", con, tran)
                            cmd.Parameters.AddWithValue("@supplier_id", i.Supplier_Id)
                            cmd.Parameters.AddWithValue("@item_code", i.Item_Code)
                            cmd.Parameters.AddWithValue("@ID", i.ID)
                        ElseIf (i.RecordType = RecordType.Delete) Then
                            cmd = New OleDbCommand("Delete from supplier_item where ID=@ID", con, tran)
                            cmd.Parameters.AddWithValue("@ID", i.ID)
                        End If
                        no_of_records_affected = cmd.ExecuteNonQuery
                    Next
                    ' With an empty list the returned count is the one from the supplier_master
                    ' update.
                    tran.Commit()
                    Return no_of_records_affected

                Else
                    Return -1
                End If
            Else
                MessageBox.Show("Invalid Supplier", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        Finally
            If Not (con Is Nothing) Then con.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes a supplier only when no purchase_master row uses its id and no voucher credits or
    ''' debits its sub-head SHNo. A purchase shows a message, the voucher case returns -1 without
    ''' one, and on success the result is the row count from the sub-head delete.
    ''' </summary>
    Shared Function Delete(ByVal Supplier_Id As Integer, ByVal SHNo As Integer) As Integer
        Dim con As OleDbConnection = ConnectionClass.GetConnection
        Dim no_of_records_affected As Long
        Try

            Dim cmd As OleDbCommand = New OleDbCommand("Select purchase_id from purchase_master Where supplier_id=@supplier_id", con)
            cmd.Parameters.AddWithValue("@supplier_id", Supplier_Id)
            con.Open()
            Dim result As Object = cmd.ExecuteScalar
            If result Is Nothing Then
                cmd = New OleDbCommand("Select transID from Vouchers where credit=@SubHeadId or debit=@SubHeadId", con)
                cmd.Parameters.AddWithValue("@SubHeadId", SHNo)
                Dim result1 As Object = cmd.ExecuteScalar
                If result1 Is Nothing Then
                    ' The three deletes share one transaction, so if one throws before Commit,
                    ' none of them is committed.
                    Dim tran As OleDbTransaction
                    tran = con.BeginTransaction

                    cmd = New OleDbCommand("Delete from supplier_master Where supplier_id=@supplier_id", con, tran)
                    cmd.Parameters.AddWithValue("@supplier_id", Supplier_Id)
                    no_of_records_affected = cmd.ExecuteNonQuery
                    cmd = New OleDbCommand("Delete from supplier_item Where supplier_id=@supplier_id", con, tran)
                    cmd.Parameters.AddWithValue("@supplier_id", Supplier_Id)
                    no_of_records_affected = cmd.ExecuteNonQuery
                    cmd = New OleDbCommand("Delete from subheads Where SHNo=@SubHeadId", con, tran)
                    cmd.Parameters.AddWithValue("@SubHeadId", SHNo)
                    no_of_records_affected = cmd.ExecuteNonQuery
                    tran.Commit()
                    Return no_of_records_affected
                Else
                    Return -1
                End If

            Else
                MessageBox.Show("Transaction data exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Reached only after the purchase message, since the other paths return earlier.
            Return -1
        Finally
            If Not (con Is Nothing) Then con.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Loads one supplier and replaces Items with its linked items, or returns Nothing when the id
    ''' has no row and leaves Items as it was. Supplier_Id is not set on the returned object, so
    ''' callers keep the id they passed in.
    ''' </summary>
    Shared Function GetSupplierById(ByVal Supplier_Id As Integer, ByRef Items As List(Of Supplier_ItemClass_Properties)) As Supplier_MasterClass_Properties
        Dim con As OleDbConnection = ConnectionClass.GetConnection
        Try

            Dim cmd As OleDbCommand = New OleDbCommand("Select * from supplier_master Where supplier_id=@supplier_id", con)
            cmd.Parameters.AddWithValue("@supplier_id", Supplier_Id)
            con.Open()
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            Using dr
                ' HasRows followed by a single Read takes only the first matching row.
                If dr.HasRows Then
                    dr.Read()
                    Dim pdp As Supplier_MasterClass_Properties = New Supplier_MasterClass_Properties
                    pdp.Supplier_Name = dr("Supplier_Name").ToString
                    pdp.Supplier_Ledger = dr("Supplier_Ledger").ToString
                    ' Convert.ToInt32 throws on a DBNull Debitor, while the string fields turn
                    ' DBNull into an empty string through ToString.
                    pdp.Debitor = Convert.ToInt32(dr("Debitor"))
                    pdp.Address = dr("Address").ToString
                    pdp.Phone = dr("Phone").ToString
                    pdp.Mobile = dr("Mobile").ToString
                    pdp.Email = dr("Email").ToString

                    ' The inner join leaves out supplier_item rows whose item_code has no matching
                    ' itemCode in item_master, so such links are not returned in Items.
                    cmd = New OleDbCommand("Select s.ID, s.item_code, i.itemName from supplier_item s INNER JOIN item_master i ON s.item_code=i.itemCode Where s.supplier_id=@supplier_id", con)
                    cmd.Parameters.AddWithValue("@supplier_id", Supplier_Id)
                    Using dr1 As OleDbDataReader = cmd.ExecuteReader
                        Items = New List(Of Supplier_ItemClass_Properties)
                        While dr1.Read
                            Dim idp As Supplier_ItemClass_Properties = New Supplier_ItemClass_Properties
                            idp.ID = Convert.ToInt32(dr1("ID"))
                            idp.Item_Code = Convert.ToInt32(dr1("item_code"))
                            idp.itemName = dr1("itemName").ToString
                            Items.Add(idp)
                        End While
                    End Using

                    ' The sub-head is matched by name against the supplier's ledger text, not by a
                    ' stored number; when nothing matches, the sub-head fields keep their default
                    ' values.
                    cmd = New OleDbCommand("Select * from subheads Where SHName=@SHName", con)
                    cmd.Parameters.AddWithValue("@SHName", pdp.Supplier_Ledger)
                    Dim dr2 As OleDbDataReader = cmd.ExecuteReader
                    Using dr2
                        If dr2.HasRows Then
                            dr2.Read()
                            pdp.SHNo = Convert.ToInt32(dr2("SHNo"))
                            pdp.SHName = dr2("SHName").ToString
                            pdp.hId = Convert.ToInt32(dr2("HNo"))
                            pdp.OPBal = Convert.ToDouble(dr2("OPBal"))
                            pdp.OPBalType = dr2("OPBalType").ToString
                        End If
                    End Using

                    Return pdp
                Else
                    Return Nothing
                End If
            End Using
        Finally
            If Not (con Is Nothing) Then con.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns all supplier_master rows in a DataSet table named Table; the adapter opens and
    ''' closes the connection itself.
    ''' </summary>
    Shared Function GetSuppliers() As DataSet
        Dim Suppliers As New DataSet
        Dim daSuppliers As New OleDb.OleDbDataAdapter("Select * from supplier_master", ConnectionClass.GetConnection)
        daSuppliers.Fill(Suppliers)
        Return Suppliers
    End Function
End Class

''' <summary>
''' Adds supplier fields to the inherited sub-head fields (SHNo, SHName, OPBal, OPBalType, hId) that
''' Insert and Modify copy into a SubHeads_Properties.
''' </summary>
Public Class Supplier_MasterClass_Properties
    Inherits SubHeads_Properties
    Private _supplier_id As Integer
    Private _supplier_name As String
    Private _supplier_Ledger As String
    Private _debitor As Integer
    Private _address As String
    Private _phone As String
    Private _mobile As String
    Private _email As String

    Public Property Supplier_Id() As Integer
        Get
            Return _supplier_id
        End Get
        Set(ByVal Value As Integer)
            _supplier_id = Value
        End Set
    End Property

    Public Property Supplier_Name() As String
        Get
            Return _supplier_name
        End Get
        Set(ByVal Value As String)
            _supplier_name = Value
        End Set
    End Property

    Public Property Supplier_Ledger() As String
        Get
            Return _supplier_Ledger
        End Get
        Set(ByVal Value As String)
            _supplier_Ledger = Value
        End Set
    End Property


    Public Property Debitor() As Integer
        Get
            Return _debitor
        End Get
        Set(ByVal Value As Integer)
            _debitor = Value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return _address
        End Get
        Set(ByVal Value As String)
            _address = Value
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return _phone
        End Get
        Set(ByVal Value As String)
            _phone = Value
        End Set
    End Property

    Public Property Mobile() As String
        Get
            Return _mobile
        End Get
        Set(ByVal Value As String)
            _mobile = Value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return _email
        End Get
        Set(ByVal Value As String)
            _email = Value
        End Set
    End Property
End Class

''' <summary>
''' One supplier-to-item link: ID is the supplier_item key used by Modify's update and delete, and
''' itemName, filled by GetSupplierById, comes from the inherited item_masterClass_Properties.
''' </summary>
Public Class Supplier_ItemClass_Properties
    Inherits item_masterClass_Properties


    Private _ID As Integer
    Private _supplier_id As Integer
    Private _item_code As Integer
    ''' <summary>
    ''' Decides in Modify whether this link is inserted, updated or deleted.
    ''' </summary>
    Private _RecordType As RecordType
    Public Property RecordType() As RecordType
        Get
            Return _RecordType
        End Get
        Set(ByVal Value As RecordType)
            _RecordType = Value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal Value As Integer)
            _ID = Value
        End Set
    End Property


    Public Property Supplier_Id() As Integer
        Get
            Return _supplier_id
        End Get
        Set(ByVal Value As Integer)
            _supplier_id = Value
        End Set
    End Property

    Public Property Item_Code() As Integer
        Get
            Return _item_code
        End Get
        Set(ByVal Value As Integer)
            _item_code = Value
        End Set
    End Property
End Class
