''' <summary>
''' Holds one vendor catalog header as a serializable bag of properties: the vendor and store
''' catalog keys, a name, import sign-in text, and three pairs of last-update date and last-request
''' key. The pairs cover items, categories and nutrition facts. It also has the DtoGUID, IsInserted,
''' HasChanges and IsDeleted bookkeeping members found on the other dto classes. Every property is a
''' plain get and set over one private field, so writing one pair of sync fields never changes
''' another pair. Callers set the bookkeeping flags themselves, because no setter touches them. The
''' Serializable mark means all private fields, the import text included, are written when an
''' instance is serialized.
''' </summary>
<Serializable()> _
Public Class dtoVendorCatalogHeader

#Region " Property Declarations "
    ''' <summary>
    ''' Nullable(Of Decimal) keys start as Nothing, so HasValue tells an unsaved header from a
    ''' stored one.
    ''' </summary>
    Private m_Vendor_Catalog_Header_ID As System.Nullable(Of Decimal)
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' The three import strings are stored exactly as assigned, with no trimming, encoding or
    ''' check; whatever is set is what a getter returns and what serialization writes.
    ''' </summary>
    Private m_Import_Username_TX As String
    Private m_Import_Password_TX As String
    Private m_Import_Code_TX As String
    ''' <summary>
    ''' Stored separately from m_Vendor_Catalog_Header_ID and m_Vendor_ID; nothing here keeps the
    ''' three keys consistent with each other.
    ''' </summary>
    Private m_Store_Catalog_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Each feed has its own date and request key: Items, Category and Nutrifacts. Updating
    ''' Items_LastUpdate_DT, for example, leaves Category_LastUpdate_DT and Nutrifacts_LastUpdate_DT
    ''' as they were.
    ''' </summary>
    Private m_Items_LastUpdate_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Decimal keeps whole request numbers exact up to 28 digits, so a key read back here equals
    ''' the one assigned, with no rounding.
    ''' </summary>
    Private m_Items_Last_Request_ID As System.Nullable(Of Decimal)
    Private m_Category_LastUpdate_DT As System.Nullable(Of Date)
    Private m_Category_Last_Request_ID As System.Nullable(Of Decimal)
    Private m_Nutrifacts_LastUpdate_DT As System.Nullable(Of Date)
    Private m_Nutrifacts_Last_Request_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Kept apart from m_Mod_DT; no member copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Bookkeeping members that describe the object, not the catalog; the Booleans start False.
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
    ''' Not raised by any setter. Assigning Items_Last_Request_ID, for example, leaves HasChanges
    ''' False unless the caller sets it as well.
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

    Public Property Vendor_Catalog_Header_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Vendor_Catalog_Header_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Vendor_Catalog_Header_ID = Value
        End Set
    End Property

    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Vendor_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Vendor_ID = Value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Name_TX = Value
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

    Public Property Import_Username_TX() As String
        Get
            Return Me.m_Import_Username_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Import_Username_TX = Value
        End Set
    End Property

    Public Property Import_Password_TX() As String
        Get
            Return Me.m_Import_Password_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Import_Password_TX = Value
        End Set
    End Property

    Public Property Import_Code_TX() As String
        Get
            Return Me.m_Import_Code_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Import_Code_TX = Value
        End Set
    End Property

    Public Property Store_Catalog_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Store_Catalog_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Store_Catalog_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing. A comparison such as Items_LastUpdate_DT &lt; someDate then gives
    ''' Nothing, and an If treats that as False, so a header that has never been updated fails a
    ''' date test instead of passing it.
    ''' </summary>
    Public Property Items_LastUpdate_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Items_LastUpdate_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Items_LastUpdate_DT = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable, so Items_Last_Request_ID + 1 on a new instance gives Nothing rather than 1; seed a
    ''' value before adding to it.
    ''' </summary>
    Public Property Items_Last_Request_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Items_Last_Request_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Items_Last_Request_ID = Value
        End Set
    End Property

    Public Property Category_LastUpdate_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Category_LastUpdate_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Category_LastUpdate_DT = Value
        End Set
    End Property

    Public Property Category_Last_Request_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Category_Last_Request_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Category_Last_Request_ID = Value
        End Set
    End Property

    Public Property Nutrifacts_LastUpdate_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Nutrifacts_LastUpdate_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Nutrifacts_LastUpdate_DT = Value
        End Set
    End Property

    Public Property Nutrifacts_Last_Request_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Nutrifacts_Last_Request_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Nutrifacts_Last_Request_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Both this and Mod_DT are plain fields; each holds whatever was last assigned to it.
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
