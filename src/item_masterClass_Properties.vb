''' <summary>
''' Holds one item_master row as plain properties, each backed by a private field, with no
''' validation and no defaults beyond the type's zero or Nothing. item_masterClass fills every
''' property from a reader and writes all of them except itemCode back in Insert; Modify also uses
''' itemCode to find the row. GroupId holds the Item_Groups id of the item's group. sale_Price,
''' opBal and the two factors are Double, while itemCode, GroupId and the two units are Integer.
''' </summary>
Public Class item_masterClass_Properties
private _itemCode As Integer
Public Property itemCode() As Integer
    Get
        Return _itemCode
    End Get
    Set(ByVal value As Integer)
        _itemCode = value
    End Set
End Property
private _itemName As String
Public Property itemName() As String
    Get
        Return _itemName
    End Get
    Set(ByVal value As String)
        _itemName = value
    End Set
End Property
private _sale_Price As Double
Public Property sale_Price() As Double
    Get
        Return _sale_Price
    End Get
    Set(ByVal value As Double)
        _sale_Price = value
    End Set
End Property
private _opBal As Double
Public Property opBal() As Double
    Get
        Return _opBal
    End Get
    Set(ByVal value As Double)
        _opBal = value
    End Set
End Property
private _GroupId As Integer
Public Property GroupId() As Integer
    Get
        Return _GroupId
    End Get
    Set(ByVal value As Integer)
        _GroupId = value
    End Set
End Property
private _purchaseUnit As Integer
Public Property purchaseUnit() As Integer
  Get
    Return _purchaseUnit
  End Get
  Set(ByVal value As Integer)
    _purchaseUnit = value
  End Set
End Property
private _saleUnit As Integer
Public Property saleUnit() As Integer
  Get
    Return _saleUnit
  End Get
  Set(ByVal value As Integer)
    _saleUnit = value
  End Set
End Property
private _purchaseFactor As Double
Public Property purchaseFactor() As Double
  Get
    Return _purchaseFactor
  End Get
  Set(ByVal value As Double)
    _purchaseFactor = value
  End Set
End Property
private _saleFactor As Double
Public Property saleFactor() As Double
  Get
    Return _saleFactor
  End Get
  Set(ByVal value As Double)
    _saleFactor = value
  End Set
End Property
End Class
