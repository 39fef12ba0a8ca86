''' <summary>
''' Serializable, so the detail-line array is serialized along with the header whenever the record
''' is copied.
''' </summary>
<Serializable()>
Public Class dtoPurchaseOrder
  ''' <summary>
  ''' Nothing until assigned. The setter keeps the caller's array reference rather than a copy, so
  ''' later element changes show through.
  ''' </summary>
  Private m_PurchaseOrderDtls() As dtoPurchaseOrderDtl
  ''' <summary>
  ''' The getter returns the stored array itself. To add a line, a caller must build a larger array
  ''' and assign it here, because ReDim Preserve on a caller's variable creates a new array this
  ''' property does not hold. An array that was never assigned reads back as Nothing, not as an
  ''' empty array.
  ''' </summary>
  Public Property PurchaseOrderDtls() As dtoPurchaseOrderDtl()
    Get
      Return m_PurchaseOrderDtls
    End Get
    Set(value() As dtoPurchaseOrderDtl)
      m_PurchaseOrderDtls = value
    End Set
  End Property

  ''' <summary>
  ''' PO_ID stays Nothing until it is assigned, since no constructor sets it. Callers should test
  ''' HasValue before reading Value.
  ''' </summary>
  Private m_PO_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' PO_No_TX is free text that is not checked for format and not derived from PO_ID. The two can
  ''' be set to values that do not correspond.
  ''' </summary>
  Private m_PO_No_TX As String
  ''' <summary>
  ''' Vendor_ID and Vendor_Name_TX are stored separately. Changing the ID leaves the name unchanged
  ''' until it is set again.
  ''' </summary>
  Private m_Vendor_ID As Nullable(Of Decimal)
  Private m_Vendor_Name_TX As String
  ''' <summary>
  ''' Each address ID sits beside a text copy of that address (the Vendor_Address_*,
  ''' Ship_To_Address_* and Pay_To_Address_* fields). The copies are not refreshed when an ID
  ''' changes, so ID and text can disagree.
  ''' </summary>
  Private m_Vendor_Address_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Ref_PO_Sts_CD and Status are separate fields with separate setters. Neither is derived from
  ''' the other, so both must be set if both are read.
  ''' </summary>
  Private m_Ref_PO_Sts_CD As String
  ''' <summary>
  ''' PO_DT, Ship_DT and Cancel_DT are not checked for order, and any of them may be Nothing.
  ''' </summary>
  Private m_PO_DT As Nullable(Of Date)
  ''' <summary>
  ''' Ship_DT and Cancel_DT are stored exactly as given, with no check against each other or against
  ''' PO_DT.
  ''' </summary>
  Private m_Ship_DT As Nullable(Of Date)
  Private m_Cancel_DT As Nullable(Of Date)
  ''' <summary>
  ''' Ship_To_Warehouse_ID and Ship_To_Name_TX have separate setters, so a new warehouse ID does not
  ''' refresh the name.
  ''' </summary>
  Private m_Ship_To_Warehouse_ID As Nullable(Of Decimal)
  Private m_Ship_To_Name_TX As String
  Private m_Ship_To_Address_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Ref_Terms_ID and Terms_Name_TX are held separately. Changing the ID leaves the name as it was.
  ''' </summary>
  Private m_Ref_Terms_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Pay_To_Vendor_ID may differ from Vendor_ID. Nothing here requires them to match or fills one
  ''' from the other.
  ''' </summary>
  Private m_Pay_To_Vendor_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Pay_To_Name_TX is kept apart from Pay_To_Vendor_ID and Vendor_Name_TX. None of these fills the
  ''' others.
  ''' </summary>
  Private m_Pay_To_Name_TX As String
  Private m_Pay_To_Address_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' The Creat_ and Mod_ audit fields are never stamped inside this class. They hold only what a
  ''' caller or loader assigns, and Creat_DT may even be later than Mod_DT.
  ''' </summary>
  Private m_Creat_DT As Nullable(Of Date)
  Private m_Creat_BY As String
  Private m_Mod_DT As Nullable(Of Date)
  Private m_Mod_BY As String
  ''' <summary>
  ''' Activ_YN is a plain String, so any text or Nothing is stored without conversion to a Boolean.
  ''' </summary>
  Private m_Activ_YN As String
  Private m_Vendor_Address_TX As String
  Private m_Vendor_Address_City_TX As String
  Private m_Vendor_Address_State_TX As String
  Private m_Vendor_Address_Zip_TX As String
  Private m_Vendor_Address_Country_TX As String
  Private m_Ship_To_Address_TX As String
  Private m_Ship_To_Address_City_TX As String
  Private m_Ship_To_Address_State_TX As String
  Private m_Ship_To_Address_Zip_TX As String
  ''' <summary>
  ''' Ship_To_Address_Country and Pay_To_Address_Country have no _TX suffix, unlike the other
  ''' address parts. Code that maps columns or properties by name must use these exact names.
  ''' </summary>
  Private m_Ship_To_Address_Country As String
  Private m_Ship_To_Phone_TX As String
  Private m_Pay_To_Address_TX As String
  Private m_Pay_To_Address_City_TX As String
  Private m_Pay_To_Address_State_TX As String
  Private m_Pay_To_Address_Zip_TX As String
  Private m_Pay_To_Address_Country As String
  ''' <summary>
  ''' TotalCost_NR is stored, not summed from PurchaseOrderDtls. After lines are added, removed or
  ''' changed, the caller must set it again or it goes stale.
  ''' </summary>
  Private m_TotalCost_NR As Nullable(Of Decimal)
  ''' <summary>
  ''' Ship_Type_CD and ShipVia are two unrelated Strings. Neither is derived from the other, so a
  ''' reader must choose which one to use.
  ''' </summary>
  Private m_Ship_Type_CD As String
  ''' <summary>
  ''' Notes_TX is stored exactly as given, with no length limit or trimming applied in this class.
  ''' </summary>
  Private m_Notes_TX As String
  ''' <summary>
  ''' Own_BY is a nullable Decimal, while Creat_BY and Mod_BY are strings. A value cannot move
  ''' between them without conversion.
  ''' </summary>
  Private m_Own_BY As Nullable(Of Decimal)
  Private m_Status As String
  Private m_Vendor_Order_No_TX As String
  Private m_Vendor_Account_TX As String
  ''' <summary>
  ''' The invoice fields and the manufacturing-order fields are independent. Either source may be
  ''' set, both, or neither, since nothing here excludes a combination.
  ''' </summary>
  Private m_Created_From_Invoice_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' invoiceno_tx is set independently of Created_From_Invoice_ID. VB matches names without regard
  ''' to case, but reflection lookups are case-sensitive by default and must use this lowercase
  ''' spelling.
  ''' </summary>
  Private m_invoiceno_tx As String
  Private m_Created_From_Mfg_Order_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Mfg_Order_Name_TX is not refreshed when Created_From_Mfg_Order_ID changes. Both must be set
  ''' together for them to agree.
  ''' </summary>
  Private m_Mfg_Order_Name_TX As String
  Private m_ShipVia As String
  Private m_Terms_Name_TX As String
  ''' <summary>
  ''' OriginalMod_DT sits beside Mod_DT with no setter linking them. It holds the earlier value only
  ''' if the loader fills it.
  ''' </summary>
  Private m_OriginalMod_DT As Nullable(Of Date)

  ''' <summary>
  ''' The sync fields change only on assignment. Nothing keeps the three flags consistent, and no
  ''' property setter raises HasChanges.
  ''' </summary>
  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  Private m_HasChanges As Boolean
  Private m_IsDeleted As Boolean

  ''' <summary>
  ''' No Guid is generated here. A caller must assign one, for example with Guid.NewGuid, before
  ''' relying on DtoGUID to tell records apart.
  ''' </summary>
  Public Property DtoGUID() As Guid
    Get
      Return (m_DtoGUID)
    End Get
    Set(ByVal Value As Guid)
      m_DtoGUID = Value
    End Set
  End Property

  Public Property IsInserted() As Boolean
    Get
      Return (m_IsInserted)
    End Get
    Set(ByVal Value As Boolean)
      m_IsInserted = Value
    End Set
  End Property

  Public Property HasChanges() As Boolean
    Get
      Return (m_HasChanges)
    End Get
    Set(ByVal Value As Boolean)
      m_HasChanges = Value
    End Set
  End Property

  ''' <summary>
  ''' Setting IsDeleted leaves PurchaseOrderDtls untouched, so the detail array stays attached to a
  ''' header marked deleted.
  ''' </summary>
  Public Property IsDeleted() As Boolean
    Get
      Return (m_IsDeleted)
    End Get
    Set(ByVal Value As Boolean)
      m_IsDeleted = Value
    End Set
  End Property


  Public Property PO_ID() As Nullable(Of Decimal)
    Get
      Return (m_PO_ID)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      ' Assigning Nothing clears the ID. Nullable.Value is read-only, so the ID can only be
      ' changed through this setter.
      m_PO_ID = Value
    End Set
  End Property

  Public Property PO_No_TX() As String
    Get
      Return (m_PO_No_TX)
    End Get

    Set(ByVal Value As String)
      m_PO_No_TX = Value
    End Set
  End Property
  Public Property Vendor_ID() As Nullable(Of Decimal)
    Get
      Return (m_Vendor_ID)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_Vendor_ID = Value
    End Set
  End Property

  Public Property Vendor_Name_TX() As String
    Get
      Return (m_Vendor_Name_TX)
    End Get

    Set(ByVal Value As String)
      m_Vendor_Name_TX = Value
    End Set
  End Property

  ''' <summary>
  ''' Example: changing Vendor_Address_ID from one address to another leaves Vendor_Address_City_TX
  ''' and the other vendor address text as they were until each is set again.
  ''' </summary>
  Public Property Vendor_Address_ID() As Nullable(Of Decimal)
    Get
      Return (m_Vendor_Address_ID)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_Vendor_Address_ID = Value
    End Set
  End Property
  Public Property Ref_PO_Sts_CD() As String
    Get
      Return (m_Ref_PO_Sts_CD)
    End Get

    Set(ByVal Value As String)
      m_Ref_PO_Sts_CD = Value
    End Set
  End Property
  ''' <summary>
  ''' Example: a PO_DT later than Cancel_DT is stored without complaint. Any check on date order
  ''' belongs to the caller.
  ''' </summary>
  Public Property PO_DT() As Nullable(Of Date)
    Get
      Return (m_PO_DT)
    End Get

    Set(ByVal Value As Nullable(Of Date))
      m_PO_DT = Value
    End Set
  End Property

  Public Property Ship_DT() As Nullable(Of Date)
    Get
      Return (m_Ship_DT)
    End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Ship_DT = Value
    End Set
  End Property

  Public Property Cancel_DT() As Nullable(Of Date)
    Get
      Return (m_Cancel_DT)
    End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Cancel_DT = Value
    End Set
  End Property
  Public Property Ship_To_Warehouse_ID() As Nullable(Of Decimal)
    Get
      Return (m_Ship_To_Warehouse_ID)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_Ship_To_Warehouse_ID = Value
    End Set
  End Property

  Public Property Ship_To_Name_TX() As String
    Get
      Return (m_Ship_To_Name_TX)
    End Get

    Set(ByVal Value As String)
      m_Ship_To_Name_TX = Value
    End Set
  End Property
  Public Property Ship_To_Address_ID() As Nullable(Of Decimal)
    Get
      Return (m_Ship_To_Address_ID)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_Ship_To_Address_ID = Value
    End Set
  End Property
  Public Property Ref_Terms_ID() As Nullable(Of Decimal)
    Get
      Return (m_Ref_Terms_ID)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_Ref_Terms_ID = Value
    End Set
  End Property
  ''' <summary>
  ''' Example: Vendor_ID and Pay_To_Vendor_ID can hold different IDs, and Pay_To_Vendor_ID can be
  ''' Nothing while Vendor_ID has a value. Both are returned exactly as set.
  ''' </summary>
  Public Property Pay_To_Vendor_ID() As Nullable(Of Decimal)
    Get
      Return (m_Pay_To_Vendor_ID)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_Pay_To_Vendor_ID = Value
    End Set
  End Property
  Public Property Pay_To_Name_TX() As String
    Get
      Return (m_Pay_To_Name_TX)
    End Get

    Set(ByVal Value As String)
      m_Pay_To_Name_TX = Value
    End Set
  End Property
  Public Property Pay_To_Address_ID() As Nullable(Of Decimal)
    Get
      Return (m_Pay_To_Address_ID)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_Pay_To_Address_ID = Value
    End Set
  End Property

  Public Property Creat_DT() As Nullable(Of Date)
    Get
      Return (m_Creat_DT)
    End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Creat_DT = Value
    End Set
  End Property

  Public Property Creat_BY() As String
    Get
      Return (m_Creat_BY)
    End Get

    Set(ByVal Value As String)
      m_Creat_BY = Value
    End Set
  End Property
  Public Property Mod_DT() As Nullable(Of Date)
    Get
      Return (m_Mod_DT)
    End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Mod_DT = Value
    End Set
  End Property

  Public Property Mod_BY() As String
    Get
      Return (m_Mod_BY)
    End Get

    Set(ByVal Value As String)
      m_Mod_BY = Value
    End Set
  End Property
  Public Property Activ_YN() As String
    Get
      Return (m_Activ_YN)
    End Get

    Set(ByVal Value As String)
      m_Activ_YN = Value
    End Set
  End Property

  Public Property Vendor_Address_TX() As String
    Get
      Return (m_Vendor_Address_TX)
    End Get

    Set(ByVal Value As String)
      m_Vendor_Address_TX = Value
    End Set
  End Property
  Public Property Vendor_Address_City_TX() As String
    Get
      Return (m_Vendor_Address_City_TX)
    End Get

    Set(ByVal Value As String)
      m_Vendor_Address_City_TX = Value
    End Set
  End Property
  Public Property Vendor_Address_State_TX() As String
    Get
      Return (m_Vendor_Address_State_TX)
    End Get

    Set(ByVal Value As String)
      m_Vendor_Address_State_TX = Value
    End Set
  End Property
  Public Property Vendor_Address_Zip_TX() As String
    Get
      Return (m_Vendor_Address_Zip_TX)
    End Get

    Set(ByVal Value As String)
      m_Vendor_Address_Zip_TX = Value
    End Set
  End Property
  Public Property Vendor_Address_Country_TX() As String
    Get
      Return (m_Vendor_Address_Country_TX)
    End Get

    Set(ByVal Value As String)
      m_Vendor_Address_Country_TX = Value
    End Set
  End Property
  Public Property Ship_To_Address_TX() As String
    Get
      Return (m_Ship_To_Address_TX)
    End Get

    Set(ByVal Value As String)
      m_Ship_To_Address_TX = Value
    End Set
  End Property

  Public Property Ship_To_Address_City_TX() As String
    Get
      Return (m_Ship_To_Address_City_TX)
    End Get

    Set(ByVal Value As String)
      m_Ship_To_Address_City_TX = Value
    End Set
  End Property
  Public Property Ship_To_Address_State_TX() As String
    Get
      Return (m_Ship_To_Address_State_TX)
    End Get

    Set(ByVal Value As String)
      m_Ship_To_Address_State_TX = Value
    End Set
  End Property
  Public Property Ship_To_Address_Zip_TX() As String
    Get
      Return (m_Ship_To_Address_Zip_TX)
    End Get

    Set(ByVal Value As String)
      m_Ship_To_Address_Zip_TX = Value
    End Set
  End Property
  Public Property Ship_To_Address_Country() As String
    Get
      Return (m_Ship_To_Address_Country)
    End Get

    Set(ByVal Value As String)
      m_Ship_To_Address_Country = Value
    End Set
  End Property
  Public Property Ship_To_Phone_TX() As String
    Get
      Return (m_Ship_To_Phone_TX)
    End Get

    Set(ByVal Value As String)
      m_Ship_To_Phone_TX = Value
    End Set
  End Property
  Public Property Pay_To_Address_TX() As String
    Get
      Return (m_Pay_To_Address_TX)
    End Get

    Set(ByVal Value As String)
      m_Pay_To_Address_TX = Value
    End Set
  End Property
  Public Property Pay_To_Address_City_TX() As String
    Get
      Return (m_Pay_To_Address_City_TX)
    End Get

    Set(ByVal Value As String)
      m_Pay_To_Address_City_TX = Value
    End Set
  End Property
  Public Property Pay_To_Address_State_TX() As String
    Get
      Return (m_Pay_To_Address_State_TX)
    End Get

    Set(ByVal Value As String)
      m_Pay_To_Address_State_TX = Value
    End Set
  End Property
  Public Property Pay_To_Address_Zip_TX() As String
    Get
      Return (m_Pay_To_Address_Zip_TX)
    End Get

    Set(ByVal Value As String)
      m_Pay_To_Address_Zip_TX = Value
    End Set
  End Property
  Public Property Pay_To_Address_Country() As String
    Get
      Return (m_Pay_To_Address_Country)
    End Get

    Set(ByVal Value As String)
      m_Pay_To_Address_Country = Value
    End Set
  End Property

  ''' <summary>
  ''' Example: with two lines costing 10 and 5, a caller sets TotalCost_NR to 15. If a third line
  ''' costing 3 is then added, this property still returns 15 until it is assigned 18.
  ''' </summary>
  Public Property TotalCost_NR() As Nullable(Of Decimal)
    Get
      Return (m_TotalCost_NR)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_TotalCost_NR = Value
    End Set
  End Property

  Public Property Ship_Type_CD() As String
    Get
      Return (m_Ship_Type_CD)
    End Get

    Set(ByVal Value As String)
      m_Ship_Type_CD = Value
    End Set
  End Property

  Public Property Notes_TX() As String
    Get
      Return (m_Notes_TX)
    End Get

    Set(ByVal Value As String)
      m_Notes_TX = Value
    End Set
  End Property

  ''' <summary>
  ''' Own_BY is returned exactly as assigned. Nothing means no value was set, and no lookup or check
  ''' on the value happens here.
  ''' </summary>
  Public Property Own_BY() As Nullable(Of Decimal)
    Get
      Return (m_Own_BY)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_Own_BY = Value
    End Set
  End Property

  Public Property Status() As String
    Get
      Return (m_Status)
    End Get

    Set(ByVal Value As String)
      m_Status = Value
    End Set
  End Property

  ''' <summary>
  ''' Vendor_Order_No_TX is separate from PO_No_TX. The two numbers are never compared or copied
  ''' into each other.
  ''' </summary>
  Public Property Vendor_Order_No_TX() As String
    Get
      Return (m_Vendor_Order_No_TX)
    End Get

    Set(ByVal Value As String)
      m_Vendor_Order_No_TX = Value
    End Set
  End Property

  Public Property Vendor_Account_TX() As String
    Get
      Return (m_Vendor_Account_TX)
    End Get

    Set(ByVal Value As String)
      m_Vendor_Account_TX = Value
    End Set
  End Property

  ''' <summary>
  ''' Created_From_Invoice_ID may be set while Created_From_Mfg_Order_ID is also set. Readers must
  ''' not assume only one source is present.
  ''' </summary>
  Public Property Created_From_Invoice_ID() As Nullable(Of Decimal)
    Get
      Return (m_Created_From_Invoice_ID)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_Created_From_Invoice_ID = Value
    End Set
  End Property

  Public Property invoiceno_tx() As String
    Get
      Return (m_invoiceno_tx)
    End Get

    Set(ByVal Value As String)
      m_invoiceno_tx = Value
    End Set
  End Property

  Public Property Created_From_Mfg_Order_ID() As Nullable(Of Decimal)
    Get
      Return (m_Created_From_Mfg_Order_ID)
    End Get

    Set(ByVal Value As Nullable(Of Decimal))
      m_Created_From_Mfg_Order_ID = Value
    End Set
  End Property

  Public Property Mfg_Order_Name_TX() As String
    Get
      Return (m_Mfg_Order_Name_TX)
    End Get

    Set(ByVal Value As String)
      m_Mfg_Order_Name_TX = Value
    End Set
  End Property

  ''' <summary>
  ''' ShipVia holds any text and does not affect Ship_Type_CD or Ship_DT.
  ''' </summary>
  Public Property ShipVia() As String
    Get
      Return (m_ShipVia)
    End Get

    Set(ByVal Value As String)
      m_ShipVia = Value
    End Set
  End Property

  Public Property Terms_Name_TX() As String
    Get
      Return (m_Terms_Name_TX)
    End Get

    Set(ByVal Value As String)
      m_Terms_Name_TX = Value
    End Set
  End Property
  ''' <summary>
  ''' The getter returns exactly the last value assigned. Comparing it with Mod_DT is only
  ''' meaningful once both have been filled from the same load.
  ''' </summary>
  Public Property OriginalMod_DT() As Nullable(Of Date)
    Get
      Return (m_OriginalMod_DT)
    End Get

    Set(ByVal Value As Nullable(Of Date))
      m_OriginalMod_DT = Value
    End Set
  End Property

End Class
