''' <summary>
''' Pairs an item and its PLU with a vendor part and its part number within a store catalog, as a
''' serializable object whose private fields sit behind pass-through properties. It keeps the same
''' Guid and three Boolean flags as the sibling dto classes, and no property updates them when a
''' column changes.
''' </summary>
<Serializable()> _
Public Class dtoV_VendorPLUPartNo

  ''' <summary>
  ''' Item_ID and Part_ID are both Nullable and are not linked here, so a row can hold an item with
  ''' no part, or a part with no item.
  ''' </summary>
  Private m_Item_ID As System.Nullable(Of Decimal)
  Private m_PLU_TX As String
  Private m_Part_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Kept as a String, so leading zeros or letters in a part number are stored exactly as assigned.
  ''' </summary>
  Private m_VendorPartNo As String
  Private m_Vendor_ID As System.Nullable(Of Decimal)
  Private m_Store_Catalog_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' The text is not checked, so any value, including Nothing, is stored.
  ''' </summary>
  Private m_Activ_YN As String
  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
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

  Public Property Item_ID() As System.Nullable(Of Decimal)
    Get
      ' Returns the Nullable as stored, so callers should test HasValue before reading .Value.
      Return m_Item_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Item_ID = value
    End Set
  End Property

  Public Property PLU_TX() As String
    Get
      Return m_PLU_TX
    End Get
    Set(ByVal value As String)
      m_PLU_TX = value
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

  Public Property VendorPartNo() As String
    Get
      Return m_VendorPartNo
    End Get
    Set(ByVal value As String)
      m_VendorPartNo = value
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

  Public Property Store_Catalog_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Store_Catalog_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Store_Catalog_ID = value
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

End Class
