''' <summary>
''' One item line of a store issue bill (table store_details). itemName comes from
''' item_masterClass_Properties and is filled only when lines are loaded.
''' </summary>
Public Class StoreDetailsClass_Properties
    Inherits item_masterClass_Properties

    ''' <summary>
    ''' Tells StoreUsageClass.Modify whether this line is inserted, updated by trans_id, or deleted.
    ''' </summary>
    Public Property RecordType As RecordType
    Public Property trans_id As Integer
    Public Property store_usage_id As Integer
    Public Property item_code As Integer
    Public Property qty As Double
    Public Property rate As Double
End Class
