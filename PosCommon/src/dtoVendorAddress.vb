''' <summary>
''' Holds one address row as a serializable bag of properties: street, city, state, zip and country
''' text, owner keys, an address type, a default marker and audit stamps. It also carries the
''' DtoGUID, IsInserted, HasChanges and IsDeleted bookkeeping members. Every property is a direct
''' get and set over its private field, so values go in and come out unchanged. The object does not
''' mark itself as changed, inserted or deleted; code that loads or saves it sets those flags.
''' Because the class is Serializable, its private fields are what a formatter writes and restores.
''' </summary>
<Serializable()> _
Public Class dtoVendorAddress

#Region " Property Declarations "
  ''' <summary>
  ''' Nullable(Of Decimal) lets a new, unsaved address carry no Address_ID; a caller can test
  ''' HasValue to tell that case from any stored key.
  ''' </summary>
  Private m_Address_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Cust_ID, User_ID and Vendor_ID are separate nullable fields; no member here requires exactly
  ''' one of them to be set, so any mix, including none, can be held.
  ''' </summary>
  Private m_Cust_ID As System.Nullable(Of Decimal)
  Private m_User_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Address parts are split into separate strings and never joined here; code that prints or
  ''' compares a full address has to put them together itself.
  ''' </summary>
  Private m_Address_TX As String
  Private m_City_TX As String
  Private m_State_TX As String
  Private m_Zip_TX As String
  Private m_Country_TX As String
  Private m_Creat_DT As System.Nullable(Of Date)
  Private m_Creat_BY As String
  Private m_Mod_DT As System.Nullable(Of Date)
  Private m_Mod_BY As String
  Private m_Activ_YN As String
  Private m_Ref_Address_CD As String
  Private m_Vendor_ID As System.Nullable(Of Decimal)
  Private m_Address_Type_TX As String
  ''' <summary>
  ''' A plain string. No member here compares instances, so nothing in this class stops two
  ''' addresses for the same Vendor_ID from holding the same Default_YN value.
  ''' </summary>
  Private m_Default_YN As String
  ''' <summary>
  ''' Stored independently of m_Mod_DT; setting Mod_DT leaves this value unchanged.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of Date)
  ''' <summary>
  ''' Bookkeeping members with no link to the address data; the Booleans start False and stay so
  ''' until assigned.
  ''' </summary>
  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  Private m_HasChanges As Boolean
  Private m_IsDeleted As Boolean
#End Region

#Region " Property Definitions "
  Public Property DtoGUID() As Guid
     Get
        Return Me.m_DtoGUID
     End Get
     Set(ByVal Value As Guid)
        Me.m_DtoGUID = Value
     End Set
  End Property

  Public Property IsInserted() As Boolean
     Get
        Return Me.m_IsInserted
     End Get
     Set(ByVal Value As Boolean)
        Me.m_IsInserted = Value
     End Set
  End Property

  ''' <summary>
  ''' Must be set by the caller: changing City_TX or any other property does not touch this flag.
  ''' </summary>
  Public Property HasChanges() As Boolean
     Get
        Return Me.m_HasChanges
     End Get
     Set(ByVal Value As Boolean)
        Me.m_HasChanges = Value
     End Set
  End Property

  Public Property IsDeleted() As Boolean
     Get
        Return Me.m_IsDeleted
     End Get
     Set(ByVal Value As Boolean)
        Me.m_IsDeleted = Value
     End Set
  End Property

  Public Property Address_ID() As System.Nullable(Of Decimal)
     Get
        Return Me.m_Address_ID
     End Get
     Set(ByVal Value As System.Nullable(Of Decimal))
        Me.m_Address_ID = Value
     End Set
  End Property

  Public Property Cust_ID() As System.Nullable(Of Decimal)
     Get
        Return Me.m_Cust_ID
     End Get
     Set(ByVal Value As System.Nullable(Of Decimal))
        Me.m_Cust_ID = Value
     End Set
  End Property

  Public Property User_ID() As System.Nullable(Of Decimal)
     Get
        Return Me.m_User_ID
     End Get
     Set(ByVal Value As System.Nullable(Of Decimal))
        Me.m_User_ID = Value
     End Set
  End Property

  Public Property Address_TX() As String
     Get
        Return Me.m_Address_TX
     End Get
     Set(ByVal Value As String)
        Me.m_Address_TX = Value
     End Set
  End Property

  Public Property City_TX() As String
     Get
        Return Me.m_City_TX
     End Get
     Set(ByVal Value As String)
        Me.m_City_TX = Value
     End Set
  End Property

  Public Property State_TX() As String
     Get
        Return Me.m_State_TX
     End Get
     Set(ByVal Value As String)
        Me.m_State_TX = Value
     End Set
  End Property

  Public Property Zip_TX() As String
     Get
        Return Me.m_Zip_TX
     End Get
     Set(ByVal Value As String)
        Me.m_Zip_TX = Value
     End Set
  End Property

  Public Property Country_TX() As String
     Get
        Return Me.m_Country_TX
     End Get
     Set(ByVal Value As String)
        Me.m_Country_TX = Value
     End Set
  End Property

  Public Property Creat_DT() As System.Nullable(Of Date)
     Get
        Return Me.m_Creat_DT
     End Get
     Set(ByVal Value As System.Nullable(Of Date))
        Me.m_Creat_DT = Value
     End Set
  End Property

  Public Property Creat_BY() As String
     Get
        Return Me.m_Creat_BY
     End Get
     Set(ByVal Value As String)
        Me.m_Creat_BY = Value
     End Set
  End Property

  Public Property Mod_DT() As System.Nullable(Of Date)
     Get
        Return Me.m_Mod_DT
     End Get
     Set(ByVal Value As System.Nullable(Of Date))
        Me.m_Mod_DT = Value
     End Set
  End Property

  Public Property Mod_BY() As String
     Get
        Return Me.m_Mod_BY
     End Get
     Set(ByVal Value As String)
        Me.m_Mod_BY = Value
     End Set
  End Property

  Public Property Activ_YN() As String
     Get
        Return Me.m_Activ_YN
     End Get
     Set(ByVal Value As String)
        Me.m_Activ_YN = Value
     End Set
  End Property

  Public Property Ref_Address_CD() As String
     Get
        Return Me.m_Ref_Address_CD
     End Get
     Set(ByVal Value As String)
        Me.m_Ref_Address_CD = Value
     End Set
  End Property

  ''' <summary>
  ''' Because the value is nullable, = against another Vendor_ID gives Nothing when either side is
  ''' unset, and an If treats that as False, so an unset vendor never matches.
  ''' </summary>
  Public Property Vendor_ID() As System.Nullable(Of Decimal)
     Get
        Return Me.m_Vendor_ID
     End Get
     Set(ByVal Value As System.Nullable(Of Decimal))
        Me.m_Vendor_ID = Value
     End Set
  End Property

  Public Property Address_Type_TX() As String
     Get
        Return Me.m_Address_Type_TX
     End Get
     Set(ByVal Value As String)
        Me.m_Address_Type_TX = Value
     End Set
  End Property

  Public Property Default_YN() As String
     Get
        Return Me.m_Default_YN
     End Get
     Set(ByVal Value As String)
        Me.m_Default_YN = Value
     End Set
  End Property

  ''' <summary>
  ''' Has no link to Mod_DT in this class. Both start as Nothing, and each keeps whatever was last
  ''' assigned to it.
  ''' </summary>
  Public Property OriginalMod_DT() As System.Nullable(Of Date)
     Get
        Return Me.m_OriginalMod_DT
     End Get
     Set(ByVal Value As System.Nullable(Of Date))
        Me.m_OriginalMod_DT = Value
     End Set
  End Property
#End Region
End Class
