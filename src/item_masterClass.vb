' Reads and writes the item_master table through OleDb, using the same check-then-act pattern as
' the group class. Insert refuses a name already present, Modify requires the itemCode to exist,
' and Delete refuses an item that still appears in supplier_item. Each refusal shows a message box
' and returns -1; otherwise the affected-row count is returned. Rows are mapped to and from
' item_masterClass_Properties field by field, with the link to the item's group stored in groupId.
' GetItems returns a DataSet filtered by group, and it reads -1 (the id of the group class's "All"
' row) as no filter.
Imports System.Data.OleDb
Public Class item_masterClass
    Public Shared Function Insert(ByVal InsertRecord As item_masterClass_Properties) As Integer
        Using Con As OleDbConnection = ConnectionClass.GetConnection
            ' The duplicate test looks only at itemName, so any other field may repeat.
            Dim cmd As OleDbCommand = New OleDbCommand("Select itemCode from item_master Where itemName=@itemName", Con)
            cmd.Parameters.AddWithValue("@itemName", InsertRecord.itemName)
            Dim Obj As Object
            Con.Open()
            Obj = cmd.ExecuteScalar
            If Obj Is Nothing Then
                ' itemCode is not written here, so its value comes from the table; Modify, Delete
                ' and GetItemById then identify the row by it.
                cmd = New OleDbCommand("Insert into item_master(itemName, sale_Price, opBal, groupId, purchaseUnit, saleUnit, purchaseFactor, saleFactor) values(@itemName, @sale_Price, @opBal, @groupId, @purchaseUnit, @saleUnit, @purchaseFactor, @saleFactor)", Con)
                ' These eight AddWithValue calls must follow the column order of the VALUES list,
                ' because OleDb binds them by position.
                cmd.Parameters.AddWithValue("@itemName", InsertRecord.itemName)
                cmd.Parameters.AddWithValue("@sale_Price", InsertRecord.sale_Price)
                cmd.Parameters.AddWithValue("@opBal", InsertRecord.opBal)
                ' GroupId is stored as given, and nothing here checks that the group exists in
                ' Item_Groups.
                cmd.Parameters.AddWithValue("@groupId", InsertRecord.GroupId)
                cmd.Parameters.AddWithValue("@purchaseUnit", InsertRecord.purchaseUnit)
                cmd.Parameters.AddWithValue("@saleUnit", InsertRecord.saleUnit)
                cmd.Parameters.AddWithValue("@purchaseFactor", InsertRecord.purchaseFactor)
                cmd.Parameters.AddWithValue("@saleFactor", InsertRecord.saleFactor)

                Dim Ret As Long
                Ret = cmd.ExecuteNonQuery
                Return Convert.ToInt32(Ret)
            Else
                MessageBox.Show("Item Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return -1
            End If
        End Using
    End Function

    Public Shared Function Modify(ByVal ModifyRecord As item_masterClass_Properties) As Integer
        Using Con As OleDbConnection = ConnectionClass.GetConnection
            Dim cmd As OleDbCommand = New OleDbCommand("Select itemCode from item_master Where itemCode=@itemCode", Con)
            cmd.Parameters.AddWithValue("@itemCode", ModifyRecord.itemCode)
            Dim Obj As Object
            Con.Open()
            Obj = cmd.ExecuteScalar
            ' Only the existence of the itemCode is checked; the new itemName is not compared with
            ' other items, so the uniqueness test from Insert does not apply here.
            If Not Obj Is Nothing Then
                cmd = New OleDbCommand("Update item_master set itemName=@itemName, sale_Price=@sale_Price, opBal=@opBal, groupId=@groupId, purchaseUnit=@purchaseUnit, saleUnit=@saleUnit, purchaseFactor=@purchaseFactor, saleFactor=@saleFactor Where itemCode=@itemCode", Con)
                cmd.Parameters.AddWithValue("@itemName", ModifyRecord.itemName)
                cmd.Parameters.AddWithValue("@sale_Price", ModifyRecord.sale_Price)
                cmd.Parameters.AddWithValue("@opBal", ModifyRecord.opBal)
                cmd.Parameters.AddWithValue("@groupId", ModifyRecord.GroupId)
                cmd.Parameters.AddWithValue("@purchaseUnit", ModifyRecord.purchaseUnit)
                cmd.Parameters.AddWithValue("@saleUnit", ModifyRecord.saleUnit)
                cmd.Parameters.AddWithValue("@purchaseFactor", ModifyRecord.purchaseFactor)
                cmd.Parameters.AddWithValue("@saleFactor", ModifyRecord.saleFactor)
                ' itemCode is added last because its placeholder comes last, in the WHERE clause
                ' after the eight SET values.
                cmd.Parameters.AddWithValue("@itemCode", ModifyRecord.itemCode)

                Dim Ret As Long
                Ret = cmd.ExecuteNonQuery
                Return Convert.ToInt32(Ret)
            Else
                MessageBox.Show("Invalid Item", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return -1
            End If
        End Using
    End Function

    Public Shared Function Delete(ByVal itemCode As Integer) As Integer
        Using Con As OleDbConnection = ConnectionClass.GetConnection
            ' Any supplier_item row with this item_code stops the delete, whatever its other
            ' columns hold.
            Dim cmd As OleDbCommand = New OleDbCommand("Select item_code from supplier_item Where item_code=@item_code", Con)
            cmd.Parameters.AddWithValue("@item_code", itemCode)
            Dim Obj As Object
            Con.Open()
            Obj = cmd.ExecuteScalar
            If Obj Is Nothing Then
                cmd = New OleDbCommand("Delete from item_master Where itemCode=@itemCode", Con)
                cmd.Parameters.AddWithValue("@itemCode", itemCode)
                Dim Ret As Long
                Ret = cmd.ExecuteNonQuery
                ' Returns 0 when no item has this code, because the check above does not look at
                ' item_master.
                Return Convert.ToInt32(Ret)
            Else
                MessageBox.Show("Transaction data exists", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return -1
            End If
        End Using
    End Function

#Region " Getting item_master "

    Public Shared Function GetItemById(ByVal itemCode As Integer) As item_masterClass_Properties
        Using Con As OleDbConnection = ConnectionClass.GetConnection
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from item_master Where itemCode=@itemCode", Con)
            cmd.Parameters.AddWithValue("@itemCode", itemCode)
            Con.Open()
            Using Reader As OleDbDataReader = cmd.ExecuteReader
                ' Returns Nothing when the code is not found; otherwise only the first row is
                ' read.
                If Reader.HasRows Then
                    Reader.Read()
                    Dim item_master As New item_masterClass_Properties
                    item_master.itemCode = Convert.ToInt32(Reader("itemCode"))
                    item_master.itemName = Reader("itemName").ToString()
                    ' Each Convert call throws on a null column, so a row with an empty numeric
                    ' field cannot be loaded through this method or through GetItemsList.
                    item_master.sale_Price = Convert.ToDouble(Reader("sale_Price"))
                    item_master.opBal = Convert.ToDouble(Reader("opBal"))
                    item_master.GroupId = Convert.ToInt32(Reader("groupId"))
                    item_master.purchaseUnit = Convert.ToInt32(Reader("purchaseUnit"))
                    item_master.saleUnit = Convert.ToInt32(Reader("saleUnit"))
                    item_master.purchaseFactor = Convert.ToDouble(Reader("purchaseFactor"))
                    item_master.saleFactor = Convert.ToDouble(Reader("saleFactor"))

                    Return item_master
                Else
                    Return Nothing
                End If

            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns every item in reader order, or an empty list when the table has no rows. The field
    ''' mapping repeats the one in GetItemById, so the two must change together.
    ''' </summary>
    Public Shared Function GetItemsList() As List(Of item_masterClass_Properties)
        Using Con As OleDbConnection = ConnectionClass.GetConnection
            Dim cmd As OleDbCommand = New OleDbCommand("Select * from item_master", Con)
            Con.Open()
            Using Reader As OleDbDataReader = cmd.ExecuteReader
                Dim item_masterList As New List(Of item_masterClass_Properties)
                While Reader.Read
                    Dim item_master As New item_masterClass_Properties
                    item_master.itemCode = Convert.ToInt32(Reader("itemCode"))
                    item_master.itemName = Reader("itemName").ToString()
                    item_master.sale_Price = Convert.ToDouble(Reader("sale_Price"))
                    item_master.opBal = Convert.ToDouble(Reader("opBal"))
                    item_master.GroupId = Convert.ToInt32(Reader("groupId"))
                    item_master.purchaseUnit = Convert.ToInt32(Reader("purchaseUnit"))
                    item_master.saleUnit = Convert.ToInt32(Reader("saleUnit"))
                    item_master.purchaseFactor = Convert.ToDouble(Reader("purchaseFactor"))
                    item_master.saleFactor = Convert.ToDouble(Reader("saleFactor"))

                    item_masterList.Add(item_master)
                End While
                Return item_masterList
            End Using
        End Using
    End Function

    Public Shared Function GetItems(Optional ByVal GroupId As Integer = 0) As DataSet
        Dim str As String
        ' Only -1 means all items, while the default of 0 filters to groupId 0, so GetItems() is
        ' not the same as GetItems(-1). For example, GetItems(3) runs the filtered query with 3
        ' bound to @groupId.
        If GroupId = -1 Then
            str = "Select * from item_master"
        Else
            str = "Select * from item_master where groupId=@groupId"
        End If
        Dim Ds As New DataSet
        Dim Adp As New OleDbDataAdapter(str, ConnectionClass.GetConnection())
        ' The parameter is added only for the filtered query, because the unfiltered SQL has no
        ' placeholder to bind it to.
        If GroupId <> -1 Then
            Adp.SelectCommand.Parameters.AddWithValue("@groupId", GroupId)
        End If
        ' Fill opens and closes the connection itself, and the rows land in the DataSet's first
        ' table.
        Adp.Fill(Ds)

        Return Ds
    End Function

#End Region

End Class
