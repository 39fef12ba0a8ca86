''' <summary>
''' Holds one vendor part record for an item: its vendor part number, order quantities, several cost
''' fields, suggested price and margin, flags held as strings, audit fields, and display text such
''' as the vendor name. Every property stores or returns its private field unchanged, so no cost
''' total, margin or flag is derived or validated here. The Guid and three Boolean flags match those
''' of the other dto classes and are left for callers to maintain. Because the class is
''' Serializable, all private fields travel together when the object is serialized.
''' </summary>
<Serializable()> _
Public Class dtoV_VendorPartNo

  Private m_Part_ID As System.Nullable(Of Decimal)
  Private m_VendorPartNo As String
  Private m_Item_ID As System.Nullable(Of Decimal)
  Private m_Vendor_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Min_Qty_NR and Order_Qty_NR are independent: nothing keeps Order_Qty_NR at or above
  ''' Min_Qty_NR, so a row with a minimum of 10 and an order of 4 is stored as given.
  ''' </summary>
  Private m_Min_Qty_NR As System.Nullable(Of Decimal)
  Private m_Order_Qty_NR As System.Nullable(Of Decimal)
  Private m_Creat_DT As System.Nullable(Of Date)
  Private m_Creat_BY As String
  Private m_Mod_DT As System.Nullable(Of Date)
  Private m_Mod_BY As String
  Private m_Activ_YN As String
  ''' <summary>
  ''' Order_YN, Activ_YN and Default_Vendor_YN are plain strings with no check, so any text, or
  ''' Nothing, is kept.
  ''' </summary>
  Private m_Order_YN As String
  ''' <summary>
  ''' Descriptive text carried with the row; it is not looked up from Vendor_ID, so the two are only
  ''' as consistent as the loader made them.
  ''' </summary>
  Private m_Vendor_Name_TX As String
  Private m_Vendor_PO_Description_TX As String
  ''' <summary>
  ''' The cost fields on this object are stored separately and never combined: for example, Cost_NR
  ''' 5, Freight_Cost_NR 1 and Cost_Discount_NR 0.5 are kept as three values, and no net cost is
  ''' worked out here.
  ''' </summary>
  Private m_Cost_NR As System.Nullable(Of Decimal)
  Private m_Order_Item_ID As System.Nullable(Of Decimal)
  Private m_Extra_Cost_NR As System.Nullable(Of Decimal)
  Private m_Freight_Cost_NR As System.Nullable(Of Decimal)
  Private m_Cost_Discount_NR As System.Nullable(Of Decimal)
  Private m_Sugg_Price_NR As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Not computed from Sugg_Price_NR and Cost_NR; setting the price leaves the margin as it was, so
  ''' both must be set if they are to agree.
  ''' </summary>
  Private m_Sugg_Margin_NR As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Only a string, so nothing here stops several part rows for one item from each holding the same
  ''' value.
  ''' </summary>
  Private m_Default_Vendor_YN As String
  ''' <summary>
  ''' Kept apart from Cost_NR and Vendor_Unit_TX; the class does not relate case cost to unit cost.
  ''' </summary>
  Private m_Case_Cost_NR As System.Nullable(Of Decimal)
  Private m_Vendor_Unit_TX As String
  Private m_Store_Catalog_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Not assigned when Mod_DT changes, so after Mod_DT is set to a new date this field still holds
  ''' whatever was assigned before.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of Date)
  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  ''' <summary>
  ''' No property setter sets this flag, so editing Cost_NR alone leaves HasChanges as it was.
  ''' </summary>
  Private m_HasChanges As Boolean
  Private m_IsDeleted As Boolean

  ' Instance Properties
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property

  Public Property IsInserted() As Boolean
    Get
      Return m_IsInserted
    End Get
    Set(ByVal value As Boolean)
      m_IsInserted = value
    End Set
  End Property

  Public Property HasChanges() As Boolean
    Get
      Return m_HasChanges
    End Get
    Set(ByVal value As Boolean)
      m_HasChanges = value
    End Set
  End Property

  Public Property IsDeleted() As Boolean
    Get
      Return m_IsDeleted
    End Get
    Set(ByVal value As Boolean)
      m_IsDeleted = value
    End Set
  End Property

  ' Table Field Properties

  Public Property Part_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Part_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Part_ID = value
    End Set
  End Property

  Public Property VendorPartNo() As String
    Get
      Return m_VendorPartNo
    End Get
    Set(ByVal value As String)
      m_VendorPartNo = value
    End Set
  End Property

  Public Property Item_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Item_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Item_ID = value
    End Set
  End Property

  Public Property Vendor_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Vendor_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Vendor_ID = value
    End Set
  End Property

  Public Property Min_Qty_NR() As System.Nullable(Of Decimal)
    Get
      Return m_Min_Qty_NR
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Min_Qty_NR = value
    End Set
  End Property

  Public Property Order_Qty_NR() As System.Nullable(Of Decimal)
    Get
      Return m_Order_Qty_NR
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Order_Qty_NR = value
    End Set
  End Property

  Public Property Creat_DT() As System.Nullable(Of Date)
    Get
      Return m_Creat_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_Creat_DT = value
    End Set
  End Property

  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal value As String)
      m_Creat_BY = value
    End Set
  End Property

  Public Property Mod_DT() As System.Nullable(Of Date)
    Get
      Return m_Mod_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_Mod_DT = value
    End Set
  End Property

  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal value As String)
      m_Mod_BY = value
    End Set
  End Property

  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal value As String)
      m_Activ_YN = value
    End Set
  End Property

  Public Property Order_YN() As String
    Get
      Return m_Order_YN
    End Get
    Set(ByVal value As String)
      m_Order_YN = value
    End Set
  End Property

  Public Property Vendor_Name_TX() As String
    Get
      Return m_Vendor_Name_TX
    End Get
    Set(ByVal value As String)
      m_Vendor_Name_TX = value
    End Set
  End Property

  Public Property Vendor_PO_Description_TX() As String
    Get
      Return m_Vendor_PO_Description_TX
    End Get
    Set(ByVal value As String)
      m_Vendor_PO_Description_TX = value
    End Set
  End Property

  ''' <summary>
  ''' Nullable, so a part with no known cost keeps Nothing rather than 0; reading .Value in that
  ''' case throws InvalidOperationException.
  ''' </summary>
  Public Property Cost_NR() As System.Nullable(Of Decimal)
    Get
      Return m_Cost_NR
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Cost_NR = value
    End Set
  End Property

  Public Property Order_Item_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Order_Item_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Order_Item_ID = value
    End Set
  End Property

  Public Property Extra_Cost_NR() As System.Nullable(Of Decimal)
    Get
      Return m_Extra_Cost_NR
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Extra_Cost_NR = value
    End Set
  End Property

  Public Property Freight_Cost_NR() As System.Nullable(Of Decimal)
    Get
      Return m_Freight_Cost_NR
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Freight_Cost_NR = value
    End Set
  End Property

  Public Property Cost_Discount_NR() As System.Nullable(Of Decimal)
    Get
      Return m_Cost_Discount_NR
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Cost_Discount_NR = value
    End Set
  End Property

  Public Property Sugg_Price_NR() As System.Nullable(Of Decimal)
    Get
      Return m_Sugg_Price_NR
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Sugg_Price_NR = value
    End Set
  End Property

  Public Property Sugg_Margin_NR() As System.Nullable(Of Decimal)
    Get
      Return m_Sugg_Margin_NR
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Sugg_Margin_NR = value
    End Set
  End Property

  Public Property Default_Vendor_YN() As String
    Get
      Return m_Default_Vendor_YN
    End Get
    Set(ByVal value As String)
      m_Default_Vendor_YN = value
    End Set
  End Property

  Public Property Case_Cost_NR() As System.Nullable(Of Decimal)
    Get
      Return m_Case_Cost_NR
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Case_Cost_NR = value
    End Set
  End Property

  Public Property Vendor_Unit_TX() As String
    Get
      Return m_Vendor_Unit_TX
    End Get
    Set(ByVal value As String)
      m_Vendor_Unit_TX = value
    End Set
  End Property

  Public Property Store_Catalog_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Store_Catalog_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Store_Catalog_ID = value
    End Set
  End Property

  ''' <summary>
  ''' Returns the stored value only; reading it does not compare it with Mod_DT.
  ''' </summary>
  Public Property OriginalMod_DT() As System.Nullable(Of Date)
    Get
      Return m_OriginalMod_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_OriginalMod_DT = value
    End Set
  End Property

End Class
