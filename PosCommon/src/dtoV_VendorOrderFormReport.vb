''' <summary>
''' Serializable, so renaming a private field changes what binary serialization writes and expects
''' back.
''' </summary>
<Serializable()> _
Public Class dtoV_VendorOrderFormReport

  ''' <summary>
  ''' Dept_ID, Category_ID, Item_ID, Part_ID and Vendor_ID are Nullable Decimal, so a missing id is
  ''' Nothing rather than 0. Reading .Value on one that is Nothing throws InvalidOperationException,
  ''' so check HasValue first.
  ''' </summary>
  Private m_Dept_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Department_Name is held beside Dept_ID with no link between them, so setting one leaves the
  ''' other as it was.
  ''' </summary>
  Private m_Department_Name As String
  Private m_Category_ID As System.Nullable(Of Decimal)
  Private m_Item_ID As System.Nullable(Of Decimal)
  Private m_Part_ID As System.Nullable(Of Decimal)
  Private m_Vendor_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' VendorPartNo is plain text with no length or format check, so it is stored exactly as given,
  ''' including Nothing.
  ''' </summary>
  Private m_VendorPartNo As String
  ''' <summary>
  ''' Vendor_Name_TX is not looked up from Vendor_ID, so a caller that changes the id must set the
  ''' name as well.
  ''' </summary>
  Private m_Vendor_Name_TX As String
  Private m_Category_Name As String
  Private m_Mfg As String
  Private m_Size_TX As String
  ''' <summary>
  ''' A numeric code stored apart from Unit_Name_TX. Nothing ties the two, so they can disagree.
  ''' </summary>
  Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
  ''' <summary>
  ''' QuantitySold and Inven_Qty are Nullable Decimal, so fractional quantities fit and Nothing
  ''' stays distinct from zero.
  ''' </summary>
  Private m_QuantitySold As System.Nullable(Of Decimal)
  Private m_Unit_Name_TX As String
  Private m_Item_Name_TX As String
  Private m_Style_TX As String
  ''' <summary>
  ''' A String keeps leading zeros that a numeric type would drop.
  ''' </summary>
  Private m_Upc_TX As String
  ''' <summary>
  ''' Nullable arithmetic in Visual Basic yields Nothing when either side is Nothing, so an
  ''' Inven_Qty of 5 minus a QuantitySold of Nothing gives Nothing, not 5.
  ''' </summary>
  Private m_Inven_Qty As System.Nullable(Of Decimal)
  ''' <summary>
  ''' These change flags are carried on a report row, but no setter here changes them.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' IsInserted, HasChanges and IsDeleted start False on a new instance and are independent, so
  ''' nothing stops IsInserted and IsDeleted being True together.
  ''' </summary>
  Private m_IsInserted As Boolean
  Private m_HasChanges As Boolean
  Private m_IsDeleted As Boolean

  ' Instance Properties
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      ' DtoGUID is only ever assigned here and nothing in this class generates one, so a new
      ' instance keeps the type's default until a caller sets it.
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

  Public Property Dept_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Dept_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' The setter stores the value with no check, so Nothing, zero and negative ids are all kept,
      ' and Department_Name is not refreshed.
      m_Dept_ID = value
    End Set
  End Property

  Public Property Department_Name() As String
    Get
      Return m_Department_Name
    End Get
    Set(ByVal value As String)
      m_Department_Name = value
    End Set
  End Property

  Public Property Category_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Category_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Category_ID = value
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

  Public Property Part_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Part_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Part_ID = value
    End Set
  End Property

  Public Property Vendor_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Vendor_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' Changing Vendor_ID does not touch Vendor_Name_TX or VendorPartNo, so a row can name one
      ' vendor while holding another's id.
      m_Vendor_ID = value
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

  Public Property Vendor_Name_TX() As String
    Get
      Return m_Vendor_Name_TX
    End Get
    Set(ByVal value As String)
      m_Vendor_Name_TX = value
    End Set
  End Property

  Public Property Category_Name() As String
    Get
      Return m_Category_Name
    End Get
    Set(ByVal value As String)
      m_Category_Name = value
    End Set
  End Property

  Public Property Mfg() As String
    Get
      Return m_Mfg
    End Get
    Set(ByVal value As String)
      m_Mfg = value
    End Set
  End Property

  Public Property Size_TX() As String
    Get
      Return m_Size_TX
    End Get
    Set(ByVal value As String)
      m_Size_TX = value
    End Set
  End Property

  Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
    Get
      Return m_Ref_Unit_CD
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Ref_Unit_CD = value
    End Set
  End Property

  Public Property QuantitySold() As System.Nullable(Of Decimal)
    Get
      Return m_QuantitySold
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' There is no range check, so a value such as -2 is stored as given.
      m_QuantitySold = value
    End Set
  End Property

  Public Property Unit_Name_TX() As String
    Get
      Return m_Unit_Name_TX
    End Get
    Set(ByVal value As String)
      m_Unit_Name_TX = value
    End Set
  End Property

  Public Property Item_Name_TX() As String
    Get
      Return m_Item_Name_TX
    End Get
    Set(ByVal value As String)
      m_Item_Name_TX = value
    End Set
  End Property

  Public Property Style_TX() As String
    Get
      Return m_Style_TX
    End Get
    Set(ByVal value As String)
      m_Style_TX = value
    End Set
  End Property

  Public Property Upc_TX() As String
    Get
      Return m_Upc_TX
    End Get
    Set(ByVal value As String)
      ' The setter keeps the text untouched, so " 0123" and "0123" are stored as different values.
      m_Upc_TX = value
    End Set
  End Property

  Public Property Inven_Qty() As System.Nullable(Of Decimal)
    Get
      Return m_Inven_Qty
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' Inven_Qty is independent of QuantitySold, and setting either never adjusts the other.
      m_Inven_Qty = value
    End Set
  End Property

End Class
