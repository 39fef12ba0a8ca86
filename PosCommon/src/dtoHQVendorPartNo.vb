''' <summary>
''' BaseDTO
''' </summary>
''' <remarks>
''' Used for object transfer between applications
''' </remarks>
<Serializable> _
Public Class dtoHQVendorPartNo


#Region "Class Members"
  ''' <summary>
  ''' Starts as Nothing, so HasValue is False on a new instance. Calling .Value before assignment
  ''' throws InvalidOperationException.
  ''' </summary>
  Private m_Part_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' A String, so part numbers keep leading zeros and punctuation exactly as supplied. The setter
  ''' checks neither format nor uniqueness.
  ''' </summary>
  Private m_VendorPartNo As String = Nothing
  ''' <summary>
  ''' The item and vendor links are nullable Decimals. Either can be Nothing, and no check confirms
  ''' that they refer to existing records.
  ''' </summary>
  Private m_Item_ID As System.Nullable(Of Decimal) = Nothing
  Private m_Vendor_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' The quantity fields are Decimals, so fractional values such as 2.5 are representable. Nothing
  ''' here requires Order_Qty_NR to be at least Min_Qty_NR, or either to be positive.
  ''' </summary>
  Private m_Min_Qty_NR As System.Nullable(Of Decimal) = Nothing
  Private m_Order_Qty_NR As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' The creation and modification stamps are stored only. They remain Nothing unless the caller
  ''' assigns them.
  ''' </summary>
  Private m_Creat_DT As System.Nullable(Of System.DateTime) = Nothing
  Private m_Creat_BY As String = Nothing
  Private m_Mod_DT As System.Nullable(Of System.DateTime) = Nothing
  Private m_Mod_BY As String = Nothing
  ''' <summary>
  ''' Like the other _YN fields in this class, it accepts any string, including Nothing. Values are
  ''' not restricted to Y or N.
  ''' </summary>
  Private m_Activ_YN As String = Nothing
  ''' <summary>
  ''' A free string with no link to Order_Qty_NR. A quantity can be set while this flag is Nothing,
  ''' and the reverse is also allowed.
  ''' </summary>
  Private m_Order_YN As String = Nothing
  ''' <summary>
  ''' A text copy held on this object, independent of Vendor_ID. Changing Vendor_ID does not refresh
  ''' it.
  ''' </summary>
  Private m_Vendor_Name_TX As String = Nothing
  Private m_Vendor_PO_Description_TX As String = Nothing
  ''' <summary>
  ''' Each cost field is stored on its own. No total is computed here, so base, extra, freight,
  ''' discount and case cost can be set in any combination, and any may be Nothing.
  ''' </summary>
  Private m_Cost_NR As System.Nullable(Of Decimal) = Nothing
  Private m_Order_Item_ID As System.Nullable(Of Decimal) = Nothing
  Private m_Extra_Cost_NR As System.Nullable(Of Decimal) = Nothing
  Private m_Freight_Cost_NR As System.Nullable(Of Decimal) = Nothing
  Private m_Cost_Discount_NR As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Price and margin are both stored as given. Neither is derived from the other or from the
  ''' costs, so they may be inconsistent unless the caller keeps them in step.
  ''' </summary>
  Private m_Sugg_Price_NR As System.Nullable(Of Decimal) = Nothing
  Private m_Sugg_Margin_NR As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Any string is accepted. Nothing across instances prevents several part records for the same
  ''' item from each carrying this flag.
  ''' </summary>
  Private m_Default_Vendor_YN As String = Nothing
  ''' <summary>
  ''' Held separately from m_Cost_NR. No per-unit versus per-case conversion happens in this class.
  ''' </summary>
  Private m_Case_Cost_NR As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Free text describing the vendor's unit. It is not tied to any numeric field here.
  ''' </summary>
  Private m_Vendor_Unit_TX As String = Nothing
  ''' <summary>
  ''' Nullable, so the absence of a link is Nothing rather than zero.
  ''' </summary>
  Private m_Store_Catalog_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Kept apart from m_Mod_DT. Assigning Mod_DT leaves this value unchanged, so the two timestamps
  ''' can differ.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of System.DateTime) = Nothing
#End Region


#Region "Public Properties"
    ''' <summary>
    ''' Every property in this class returns and stores its field directly, with no validation.
    ''' Setting any of them leaves HasChanges False.
    ''' </summary>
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
    Public Property Creat_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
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
    Public Property Mod_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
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
    ''' Assigning Nothing clears the cost, and HasValue then reads False. Code summing the cost
    ''' fields must test each one first, because reading .Value on Nothing throws.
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
    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
#End Region
#Region "Class Data Transfer Object Information"
  ''' <summary>
  ''' No initialiser, so it equals Guid.Empty until a caller sets it. Fresh instances share that
  ''' value.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  ''' <summary>
  ''' The flags start False and change only through their setters. As private fields of a
  ''' Serializable class, runtime serialization copies them together with the part data.
  ''' </summary>
  Private m_IsInserted As Boolean = False
  ''' <summary>
  ''' Not raised automatically when a cost, quantity or other data property changes. Callers set it
  ''' themselves.
  ''' </summary>
  Private m_HasChanges As Boolean = False
  ''' <summary>
  ''' Independent of the other two flags. The class accepts any combination of the three.
  ''' </summary>
  Private m_IsDeleted As Boolean = False
  ''' <summary>
  ''' Class property for Data Transfer Object reference.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property DtoGUID() As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As System.Guid)
      m_DtoGUID = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object has been inserted into the database.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property IsInserted() As Boolean
    Get
      Return m_IsInserted
    End Get
    Set(ByVal Value As Boolean)
      m_IsInserted = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object has changed.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property HasChanges() As Boolean
    Get
      Return m_HasChanges
    End Get
    Set(ByVal Value As Boolean)
      m_HasChanges = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object is marked for deletion in the database.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property IsDeleted() As Boolean
    Get
      Return m_IsDeleted
    End Get
    Set(ByVal Value As Boolean)
      m_IsDeleted = Value
    End Set
  End Property
#End Region
End Class
