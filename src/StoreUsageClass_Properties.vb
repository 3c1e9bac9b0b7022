''' <summary>
''' Header fields of one store issue bill (table store_usage). tDate, Debit, Credit and Amount come
''' from VouchersClass_Properties and are written to the bill's two JV voucher rows.
''' </summary>
Public Class StoreUsageClass_Properties
    Inherits VouchersClass_Properties

    Public Property trans_id As Integer
    Public Property adm_no As String
    Public Property bill_amt As Double
    Public Property discount As Double
    Public Property tax As Double
    Public Property remarks As String
    ''' <summary>
    ''' The transNo shared by the bill's debit and credit JV rows in Vouchers.
    ''' </summary>
    Public Property acc_transNo As Integer
End Class
