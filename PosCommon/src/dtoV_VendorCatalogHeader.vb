''' <summary>
''' Holds one vendor catalog header record as a serializable object: each column sits in a private
''' field behind a read/write property that stores and returns it unchanged. Besides the columns it
''' carries four bookkeeping members, a Guid and three Boolean flags, and no code here reads or
''' updates them by itself, so a caller that edits a column must set HasChanges itself. Decimal and
''' Date columns are Nullable, so a missing value stays Nothing rather than becoming 0 or a default
''' date. Because the class is marked Serializable, the formatter copies the private fields, so the
''' field list defines the serialized shape.
''' </summary>
<Serializable()> _
Public Class dtoV_VendorCatalogHeader

  ''' <summary>
  ''' Nullable, so a record that has not been saved can carry no key; Nothing and 0 stay distinct,
  ''' and reading .Value while HasValue is False throws InvalidOperationException.
  ''' </summary>
  Private m_Vendor_Catalog_Header_ID As System.Nullable(Of Decimal)
  Private m_Vendor_ID As System.Nullable(Of Decimal)
  Private m_Name_TX As String
  Private m_Creat_DT As System.Nullable(Of Date)
  Private m_Creat_BY As String
  Private m_Mod_DT As System.Nullable(Of Date)
  Private m_Mod_BY As String
  ''' <summary>
  ''' Any string is accepted, including Nothing, and the class does not check for a Y/N spelling, so
  ''' comparisons elsewhere see exactly what was set.
  ''' </summary>
  Private m_Activ_YN As String
  Private m_Import_Username_TX As String
  ''' <summary>
  ''' Held as an ordinary String like the other columns, so it is included whenever the object is
  ''' serialized along with the other fields.
  ''' </summary>
  Private m_Import_Password_TX As String
  Private m_Import_Code_TX As String
  Private m_Store_Catalog_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Filled only by whoever loads the object; no setter here derives it from Vendor_ID, so the two
  ''' can disagree if only one is changed.
  ''' </summary>
  Private m_Vendor_Name As String
  ''' <summary>
  ''' Each request ID and its matching LastUpdate date are separate fields, and setting one does not
  ''' touch the other, so a caller that wants them in step must set both.
  ''' </summary>
  Private m_Items_Last_Request_ID As System.Nullable(Of Decimal)
  Private m_Items_LastUpdate_DT As System.Nullable(Of Date)
  Private m_Category_Last_Request_ID As System.Nullable(Of Decimal)
  Private m_Category_LastUpdate_DT As System.Nullable(Of Date)
  Private m_Nutrifacts_Last_Request_ID As System.Nullable(Of Decimal)
  Private m_Nutrifacts_LastUpdate_DT As System.Nullable(Of Date)
  Private m_Parent_Store_Catalog_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Independent of m_Mod_DT: assigning Mod_DT leaves this value as it was, so the two can differ
  ''' once Mod_DT is reassigned.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of Date)
  ''' <summary>
  ''' Never assigned inside the class, so any identity it carries comes from the caller.
  ''' </summary>
  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  ''' <summary>
  ''' Setters on the column properties never change this flag, so editing Name_TX, for example,
  ''' leaves HasChanges False unless the caller sets it.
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

  ''' <summary>
  ''' Plain flag: setting it has no side effect on HasChanges or IsDeleted, so any combination of
  ''' the three can be stored, for example IsInserted and IsDeleted both True.
  ''' </summary>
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

  Public Property Vendor_Catalog_Header_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Vendor_Catalog_Header_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Vendor_Catalog_Header_ID = value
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

  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal value As String)
      m_Name_TX = value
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

  Public Property Import_Username_TX() As String
    Get
      Return m_Import_Username_TX
    End Get
    Set(ByVal value As String)
      m_Import_Username_TX = value
    End Set
  End Property

  Public Property Import_Password_TX() As String
    Get
      Return m_Import_Password_TX
    End Get
    Set(ByVal value As String)
      m_Import_Password_TX = value
    End Set
  End Property

  Public Property Import_Code_TX() As String
    Get
      Return m_Import_Code_TX
    End Get
    Set(ByVal value As String)
      m_Import_Code_TX = value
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

  'View Property
  Public Property Vendor_Name() As String
    Get
      Return m_Vendor_Name
    End Get
    Set(ByVal value As String)
      m_Vendor_Name = value
    End Set
  End Property

  Public Property Items_Last_Request_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Items_Last_Request_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Items_Last_Request_ID = value
    End Set
  End Property

  Public Property Items_LastUpdate_DT() As System.Nullable(Of Date)
    Get
      Return m_Items_LastUpdate_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_Items_LastUpdate_DT = value
    End Set
  End Property

  Public Property Category_Last_Request_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Category_Last_Request_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Category_Last_Request_ID = value
    End Set
  End Property

  Public Property Category_LastUpdate_DT() As System.Nullable(Of Date)
    Get
      Return m_Category_LastUpdate_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_Category_LastUpdate_DT = value
    End Set
  End Property

  Public Property Nutrifacts_Last_Request_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Nutrifacts_Last_Request_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Nutrifacts_Last_Request_ID = value
    End Set
  End Property

  Public Property Nutrifacts_LastUpdate_DT() As System.Nullable(Of Date)
    Get
      Return m_Nutrifacts_LastUpdate_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_Nutrifacts_LastUpdate_DT = value
    End Set
  End Property

  Public Property Parent_Store_Catalog_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Parent_Store_Catalog_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Parent_Store_Catalog_ID = value
    End Set
  End Property

  Public Property OriginalMod_DT() As System.Nullable(Of Date)
    Get
      Return m_OriginalMod_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_OriginalMod_DT = value
    End Set
  End Property

End Class
