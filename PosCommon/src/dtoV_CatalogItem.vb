''' <summary>
''' Holds the text details of a catalog item for transfer between layers: name and ingredients,
''' overwrite flags, serving-size text, the store catalog and parent item it belongs to, and audit
''' fields for creation and modification. Each property is a direct pass-through to its own field,
''' with no validation and no side effects, so the common flags (DtoGUID, IsInserted, HasChanges,
''' IsDeleted) hold only what callers put in them. Mod_DT and OriginalMod_DT are separate fields
''' that nothing in the class copies between. Being Serializable, the whole object, private fields
''' included, can be copied by runtime serialization.
''' </summary>
<Serializable()>
Public Class dtoV_CatalogItem


    ''' <summary>
    ''' Nullable, so an item that has not been given an ID yet can still be carried with Item_ID
    ''' left as Nothing.
    ''' </summary>
    Private m_Item_ID As Decimal?
    Private m_Name_TX As String
    Private m_Ingredients_TX As String
    ''' <summary>
    ''' Flag kept as a string; the setter accepts any text, so callers comparing it must decide how
    ''' to treat Nothing or unexpected values.
    ''' </summary>
    Private m_No_Name_Overwrite_YN As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As DateTime?
    Private m_No_Ingredients_Overwrite_YN As String
    Private m_Store_Catalog_ID As Decimal?
    ''' <summary>
    ''' Nullable; Nothing means no parent item is set, and no check ties this value to an existing
    ''' Item_ID.
    ''' </summary>
    Private m_Parent_Item_ID As Decimal?
    Private m_Serving_Size_Name_TX As String
    Private m_Serving_Size_Per_Container_TX As String
    ''' <summary>
    ''' Kept apart from Mod_DT and never updated by this class when Mod_DT changes; a caller that
    ''' needs both must set each one.
    ''' </summary>
    Private m_OriginalMod_DT As DateTime?

#Region "DTO Common Properties"
	Private m_DtoGUID As Guid
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	''' <summary>
	''' A plain stored value; creating or filling the object does not set it.
	''' </summary>
	Private m_IsInserted As Boolean
	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property

	Private m_HasChanges As Boolean
	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal value As Boolean)
			m_HasChanges = value
		End Set
	End Property

	''' <summary>
	''' Setting this does not clear or alter any data property; the values stay readable after the
	''' flag is raised.
	''' </summary>
	Private m_IsDeleted As Boolean
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			m_IsDeleted = value
		End Set
	End Property
#End Region

    Public Property Item_ID As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(value As Decimal?)
            m_Item_ID = value
        End Set
    End Property
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property
    Public Property Ingredients_TX As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(value As String)
            m_Ingredients_TX = value
        End Set
    End Property
    Public Property No_Name_Overwrite_YN As String
        Get
            Return m_No_Name_Overwrite_YN
        End Get
        Set(value As String)
            m_No_Name_Overwrite_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Assigned only by callers; the class does not stamp a time when a property changes.
    ''' </summary>
    Public Property Mod_DT As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(value As DateTime?)
            m_Mod_DT = value
        End Set
    End Property
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property
    Public Property Creat_DT As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(value As DateTime?)
            m_Creat_DT = value
        End Set
    End Property
    Public Property No_Ingredients_Overwrite_YN As String
        Get
            Return m_No_Ingredients_Overwrite_YN
        End Get
        Set(value As String)
            m_No_Ingredients_Overwrite_YN = value
        End Set
    End Property
    Public Property Store_Catalog_ID As Decimal?
        Get
            Return m_Store_Catalog_ID
        End Get
        Set(value As Decimal?)
            m_Store_Catalog_ID = value
        End Set
    End Property
    Public Property Parent_Item_ID As Decimal?
        Get
            Return m_Parent_Item_ID
        End Get
        Set(value As Decimal?)
            m_Parent_Item_ID = value
        End Set
    End Property
    Public Property Serving_Size_Name_TX As String
        Get
            Return m_Serving_Size_Name_TX
        End Get
        Set(value As String)
            m_Serving_Size_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Held as text, not a number, so a value such as a range or a word is stored exactly as given.
    ''' </summary>
    Public Property Serving_Size_Per_Container_TX As String
        Get
            Return m_Serving_Size_Per_Container_TX
        End Get
        Set(value As String)
            m_Serving_Size_Per_Container_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Setter stores the value as given; nothing compares it with Mod_DT.
    ''' </summary>
    Public Property OriginalMod_DT As DateTime?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As DateTime?)
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
