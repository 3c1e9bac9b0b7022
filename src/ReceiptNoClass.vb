' Reads and writes the receipt settings kept in the feereceiptype table, which both methods treat
' as a single row.
Imports System.Data.OleDb
Public Class ReceiptNoClass_Properties

    Private _feereceiptype As Integer
    Public Property feereceiptype() As Integer
        Get
            Return _feereceiptype
        End Get
        Set(ByVal value As Integer)
            _feereceiptype = value
        End Set
    End Property

    Private _receiptFormat As String
    Public Property receiptFormat() As String
        Get
            Return _receiptFormat
        End Get
        Set(ByVal value As String)
            _receiptFormat = value
        End Set
    End Property

End Class


Public Class ReceiptNoClass

    ''' <summary>
    ''' The UPDATE has no WHERE clause, so every row gets the same values. Returns the number of
    ''' rows changed, 0 on an empty table.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As ReceiptNoClass_Properties) As Integer
        Using conn As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Update feereceiptype set feereceiptype=@feereceiptype, receiptFormat=@receiptFormat", conn)
            ' Parameters bind by position, so their order must follow the SET list.
            cmd.Parameters.AddWithValue("@feereceiptype", ModifyRecord.feereceiptype)
            cmd.Parameters.AddWithValue("@receiptFormat", ModifyRecord.receiptFormat)
            conn.Open()
            Dim Affected As Long = cmd.ExecuteNonQuery
            Return Convert.ToInt32(Affected)
        End Using
    End Function

    ''' <summary>
    ''' Reads only the first row; returns Nothing when the table is empty.
    ''' </summary>
    Public Shared Function GetReceipt() As ReceiptNoClass_Properties
        Using Conn As OleDbConnection = ConnectionClass.GetConnection()
            Dim cmd As New OleDbCommand("Select * from feereceiptype", Conn)
            Conn.Open()
            Using Reader As OleDbDataReader = cmd.ExecuteReader
                If Reader.HasRows Then
                    Reader.Read()
                    Dim Rec As New ReceiptNoClass_Properties
                    Rec.feereceiptype = Convert.ToInt32(Reader.Item("feereceiptype"))
                    Rec.receiptFormat = Reader.Item("receiptFormat").ToString
                    Return Rec
                Else
                    Return Nothing
                End If
            End Using
        End Using
    End Function

End Class
