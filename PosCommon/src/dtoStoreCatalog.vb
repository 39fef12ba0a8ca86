''' <summary>
''' Describes one store catalog entry as a serializable object. It holds a name, an optional parent
''' ID, a URL with user name and password fields, and ten one-character flags that say which item
''' fields may be edited. Every property reads or writes its private field directly, so no flag
''' affects another. No parent lookup or hierarchy check happens here. Callers maintain DtoGUID, the
''' state flags, and the Mod_DT and OriginalMod_DT pair.
''' </summary>
<Serializable()>
Public Class dtoStoreCatalog
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Both catalog IDs are number(15,0) held as Nullable Decimal.
    ''' </summary>
    Private m_Store_Catalog_ID As Nullable(Of Decimal) 'number(15,0)
	Private m_Name_TX As String 'VARCHAR2(40)
	''' <summary>
	''' May be Nothing or any value. The class does not check that it matches another instance's
	''' Store_Catalog_ID or that it differs from this instance's own ID.
	''' </summary>
	Private m_Parent_Store_Catalog_ID As Nullable(Of Decimal) 'number(15,0)
	Private m_Creat_DT As Nullable(Of DateTime) 'DATE
	Private m_Creat_BY As String 'VARCHAR2(10)
	Private m_Mod_DT As Nullable(Of DateTime) 'DATE
	Private m_Mod_BY As String 'VARCHAR2(10)
	Private m_Activ_YN As String 'VARCHAR2(1)
    ''' <summary>
    ''' The URL, user name and password are each VARCHAR2(255) text, held verbatim, and the getters
    ''' return exactly what was set.
    ''' </summary>
    Private m_URL_TX As String 'VARCHAR2(255)
    Private m_UserName_TX As String 'VARCHAR2(255)
    ''' <summary>
    ''' Stored and returned as given, with no transformation applied in this class.
    ''' </summary>
    Private m_Password_TX As String 'VARCHAR2(255)
    ''' <summary>
    ''' The ten editability flags below each map to a one-character column. They are separate
    ''' strings, so any combination of values can be stored.
    ''' </summary>
    Private m_ItemName_Editable_YN As String 'VARCHAR2(1)
    Private m_Prices_Editable_YN As String 'VARCHAR2(1)
    Private m_Costs_Editable_YN As String 'VARCHAR2(1)
    Private m_TargetMargin_Editable_YN As String 'VARCHAR2(1)
    Private m_Ingredients_Editable_YN As String 'VARCHAR2(1)
    ''' <summary>
    ''' Setting this flag does not change the other nine editability flags; any link between them is
    ''' applied by the code that reads them.
    ''' </summary>
    Private m_AllFields_Editable_YN As String 'VARCHAR2(1)
    Private m_ItemNumbers_Editable_YN As String 'VARCHAR2(1)
    Private m_ScaleOptions_Editable_YN As String 'VARCHAR2(1)
    Private m_Units_Editable_YN As String 'VARCHAR2(1)
    Private m_VendorPartNo_Editable_YN As String 'VARCHAR2(1)
    ''' <summary>
    ''' Stored independently of Mod_DT; assigning either one leaves the other unchanged.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' None of the setters below raise this flag.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' Each property below is a direct pass-through with no null check, trimming or length limit.
    ''' </summary>
    Property Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_Catalog_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_Catalog_ID = value
        End Set
    End Property
    Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Returns whatever parent ID was assigned, including Nothing, and never resolves it to another
    ''' catalog.
    ''' </summary>
    Property Parent_Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            Return m_Parent_Store_Catalog_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Parent_Store_Catalog_ID = value
        End Set
    End Property
    Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property
    Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property
    Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property
    Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property
    Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property
    ''' <summary>
    ''' These setters omit ByVal, which is Visual Basic's default, so they behave exactly like the
    ''' ByVal setters above.
    ''' </summary>
    Property URL_TX() As String
        Get
            Return m_URL_TX
        End Get
        Set(value As String)
            m_URL_TX = value
        End Set
    End Property
    Property UserName_TX() As String
        Get
            Return m_UserName_TX
        End Get
        Set(value As String)
            m_UserName_TX = value
        End Set
    End Property
    Property Password_TX() As String
        Get
            Return m_Password_TX
        End Get
        Set(value As String)
            m_Password_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Any string is accepted here, not only the one-character values the column allows.
    ''' </summary>
    Property ItemName_Editable_YN() As String
        Get
            Return m_ItemName_Editable_YN
        End Get
        Set(value As String)
            m_ItemName_Editable_YN = value
        End Set
    End Property
    Property Prices_Editable_YN() As String
        Get
            Return m_Prices_Editable_YN
        End Get
        Set(value As String)
            m_Prices_Editable_YN = value
        End Set
    End Property
    Property Costs_Editable_YN() As String
        Get
            Return m_Costs_Editable_YN
        End Get
        Set(value As String)
            m_Costs_Editable_YN = value
        End Set
    End Property
    Property TargetMargin_Editable_YN() As String
        Get
            Return m_TargetMargin_Editable_YN
        End Get
        Set(value As String)
            m_TargetMargin_Editable_YN = value
        End Set
    End Property
    Property Ingredients_Editable_YN() As String
        Get
            Return m_Ingredients_Editable_YN
        End Get
        Set(value As String)
            m_Ingredients_Editable_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Reading this flag tells nothing about the other nine, because each is stored on its own.
    ''' </summary>
    Property AllFields_Editable_YN() As String
        Get
            Return m_AllFields_Editable_YN
        End Get
        Set(value As String)
            m_AllFields_Editable_YN = value
        End Set
    End Property
    Property ItemNumbers_Editable_YN() As String
        Get
            Return m_ItemNumbers_Editable_YN
        End Get
        Set(value As String)
            m_ItemNumbers_Editable_YN = value
        End Set
    End Property
    Property ScaleOptions_Editable_YN() As String
        Get
            Return m_ScaleOptions_Editable_YN
        End Get
        Set(value As String)
            m_ScaleOptions_Editable_YN = value
        End Set
    End Property
    Property Units_Editable_YN() As String
        Get
            Return m_Units_Editable_YN
        End Get
        Set(value As String)
            m_Units_Editable_YN = value
        End Set
    End Property
    Property VendorPartNo_Editable_YN() As String
        Get
            Return m_VendorPartNo_Editable_YN
        End Get
        Set(value As String)
            m_VendorPartNo_Editable_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Keeps its value when Mod_DT changes, so the two can drift apart after edits.
    ''' </summary>
    Public Property OriginalMod_DT As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value

        End Set
    End Property
End Class
