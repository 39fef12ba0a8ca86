''' <summary>
''' Holds the fields of one store catalog record: its ID and name, a parent catalog ID, audit
''' columns, the URL_TX, UserName_TX and Password_TX strings, and ten _Editable_YN strings. Each
''' property returns exactly what was last assigned, with no validation or conversion.
''' Parent_Store_Catalog_ID has the same nullable Decimal type as Store_Catalog_ID, so records can
''' refer to one another, but nothing here checks that a parent exists or that a chain of parents
''' ends.
''' </summary>
<Serializable()> Public Class dtoV_StoreCatalog

        ''' <summary>
        ''' DtoGUID is a non-nullable Guid that no code in this class sets; the caller supplies it.
        ''' </summary>
        Private m_DtoGUID As System.Guid
        ''' <summary>
        ''' The state flags are plain Booleans starting False; the class never changes them in
        ''' response to property writes.
        ''' </summary>
        Private m_IsInserted As Boolean
        Private m_HasChanges As Boolean
        Private m_IsDeleted As Boolean
        ''' <summary>
        ''' Store_Catalog_ID has the same name and type as the property on the store batch and batch
        ''' detail classes; each object keeps its own copy.
        ''' </summary>
        Private m_Store_Catalog_ID As System.Nullable(Of System.Decimal)
        Private m_Name_TX As System.String
        ''' <summary>
        ''' Nothing here means no parent. An object may even hold its own ID as parent, so code that
        ''' walks parent IDs has to stop on a repeat to avoid looping.
        ''' </summary>
        Private m_Parent_Store_Catalog_ID As System.Nullable(Of System.Decimal)
        Private m_Creat_DT As System.Nullable(Of System.DateTime)
        Private m_Creat_BY As System.String
        Private m_Mod_DT As System.Nullable(Of System.DateTime)
        Private m_Mod_BY As System.String
        Private m_Activ_YN As System.String
        ''' <summary>
        ''' URL_TX is a String, not a Uri, so no format check happens on set; relative, empty or
        ''' malformed text is stored as is and any parsing falls to the code that uses it.
        ''' </summary>
        Private m_URL_TX As System.String
        ''' <summary>
        ''' UserName_TX and Password_TX are Strings that the setters store unchanged. Because the
        ''' class is marked Serializable, runtime serialization includes these private fields along
        ''' with the rest.
        ''' </summary>
        Private m_UserName_TX As System.String
        Private m_Password_TX As System.String
        ''' <summary>
        ''' These ten _Editable_YN fields are declared in a different order than on
        ''' dtoV_StoreBatchHQDtl, so any mapping between the two classes must match by name, not by
        ''' position.
        ''' </summary>
        Private m_ItemName_Editable_YN As System.String
        Private m_Prices_Editable_YN As System.String
        Private m_Costs_Editable_YN As System.String
        Private m_TargetMargin_Editable_YN As System.String
        Private m_Ingredients_Editable_YN As System.String
        ''' <summary>
        ''' AllFields_Editable_YN has no link to the per-area flags; setting it does not alter them.
        ''' </summary>
        Private m_AllFields_Editable_YN As System.String
        Private m_ItemNumbers_Editable_YN As System.String
        Private m_ScaleOptions_Editable_YN As System.String
        Private m_Units_Editable_YN As System.String
        Private m_VendorPartNo_Editable_YN As System.String
        ''' <summary>
        ''' OriginalMod_DT is written only through its own setter, never as a side effect of setting
        ''' Mod_DT.
        ''' </summary>
        Private m_OriginalMod_DT As System.Nullable(Of System.DateTime)

#Region "Public Properties"

    Public Property DtoGUID As Guid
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
            Set(value As Boolean)
                m_IsInserted = value
            End Set
        End Property

        Public Property HasChanges As Boolean
            Get
                Return m_HasChanges
            End Get
            Set(value As Boolean)
                m_HasChanges = value
            End Set
        End Property

        Public Property IsDeleted As Boolean
            Get
                Return m_IsDeleted
            End Get
            Set(value As Boolean)
                m_IsDeleted = value
            End Set
        End Property

        Public Property Store_Catalog_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Store_Catalog_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Store_Catalog_ID = Value
            End Set
        End Property


        Public Property Name_TX As System.String
            Get
                Return m_Name_TX
            End Get
            Set(ByVal Value As System.String)
                m_Name_TX = Value
            End Set
        End Property


        ''' <summary>
        ''' The setter accepts any value, including one equal to Store_Catalog_ID; no relationship
        ''' between the two is checked.
        ''' </summary>
        Public Property Parent_Store_Catalog_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Parent_Store_Catalog_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Parent_Store_Catalog_ID = Value
            End Set
        End Property

        Public Property Creat_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_Creat_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_Creat_DT = Value
            End Set
        End Property

        Public Property Creat_BY As System.String
            Get
                Return m_Creat_BY
            End Get
            Set(ByVal Value As System.String)
                m_Creat_BY = Value
            End Set
        End Property

        Public Property Mod_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_Mod_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_Mod_DT = Value
            End Set
        End Property

        Public Property Mod_BY As System.String
            Get
                Return m_Mod_BY
            End Get
            Set(ByVal Value As System.String)
                m_Mod_BY = Value
            End Set
        End Property

        Public Property Activ_YN As System.String
            Get
                Return m_Activ_YN
            End Get
            Set(ByVal Value As System.String)
                m_Activ_YN = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the stored text unchanged, with no trimming or escaping.
        ''' </summary>
        Public Property URL_TX As System.String
            Get
                Return m_URL_TX
            End Get
            Set(ByVal Value As System.String)
                m_URL_TX = Value
            End Set
        End Property

        Public Property UserName_TX As System.String
            Get
                Return m_UserName_TX
            End Get
            Set(ByVal Value As System.String)
                m_UserName_TX = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter hands back the same string reference that was assigned; no transformation
        ''' happens on read or write.
        ''' </summary>
        Public Property Password_TX As System.String
            Get
                Return m_Password_TX
            End Get
            Set(ByVal Value As System.String)
                m_Password_TX = Value
            End Set
        End Property

        Public Property ItemName_Editable_YN As System.String
            Get
                Return m_ItemName_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_ItemName_Editable_YN = Value
            End Set
        End Property

        Public Property Prices_Editable_YN As System.String
            Get
                Return m_Prices_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_Prices_Editable_YN = Value
            End Set
        End Property

        Public Property Costs_Editable_YN As System.String
            Get
                Return m_Costs_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_Costs_Editable_YN = Value
            End Set
        End Property

        Public Property TargetMargin_Editable_YN As System.String
            Get
                Return m_TargetMargin_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_TargetMargin_Editable_YN = Value
            End Set
        End Property

        Public Property Ingredients_Editable_YN As System.String
            Get
                Return m_Ingredients_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_Ingredients_Editable_YN = Value
            End Set
        End Property

        ''' <summary>
        ''' Reading this property returns only its own field; it does not combine or override the
        ''' other _Editable_YN values.
        ''' </summary>
        Public Property AllFields_Editable_YN As System.String
            Get
                Return m_AllFields_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_AllFields_Editable_YN = Value
            End Set
        End Property

        Public Property ItemNumbers_Editable_YN As System.String
            Get
                Return m_ItemNumbers_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_ItemNumbers_Editable_YN = Value
            End Set
        End Property

        Public Property ScaleOptions_Editable_YN As System.String
            Get
                Return m_ScaleOptions_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_ScaleOptions_Editable_YN = Value
            End Set
        End Property

        Public Property Units_Editable_YN As System.String
            Get
                Return m_Units_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_Units_Editable_YN = Value
            End Set
        End Property

        Public Property VendorPartNo_Editable_YN As System.String
            Get
                Return m_VendorPartNo_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_VendorPartNo_Editable_YN = Value
            End Set
        End Property

        ''' <summary>
        ''' Two unset values compared with = give Nothing in VB, which If treats as False;
        ''' Nullable.Equals treats them as equal.
        ''' </summary>
        Public Property OriginalMod_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_OriginalMod_DT
            End Get
            Set(value As System.Nullable(Of System.DateTime))
                m_OriginalMod_DT = value
            End Set
        End Property

#End Region

    End Class
