''' <summary>
''' Holds the fields of one voucher transaction as plain auto-properties with no validation or
''' logic, so values are stored and read back exactly as set.
''' </summary>
Public Class VouchersClass_Properties
    Public Property JVRecordType As RecordType
    Public Property TransID As Integer
    Public Property TransNo As Integer
    Public Property TransType As String
    Public Property tDate As Date
    Public Property AdminId As Integer
    Public Property ProspectusId As Integer
    Public Property PayCode As Integer
    Public Property BillNo As Integer
    ''' <summary>
    ''' Debit and Credit are Integers, unlike Amount, which is a Double.
    ''' </summary>
    Public Property Debit As Integer
    Public Property Credit As Integer
    Public Property Amount As Double
    Public Property PaymentMode As String
    Public Property BankName As String
    Public Property ChqDDNo As String
    Public Property ChqDDDate As Date
    Public Property Narration As String
End Class
