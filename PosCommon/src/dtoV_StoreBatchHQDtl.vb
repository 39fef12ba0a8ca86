''' <summary>
''' Holds the fields of one item line in a store batch: IDs for the line, its batch, the item and a
''' parent item, item descriptors such as name, department, PLU and UPC, a status code and log text,
''' transmission and editability strings, a target margin and an amount. Every property reads and
''' writes its private field directly, so the object computes nothing and checks nothing.
''' Store_Batch_HQ_ID and Ref_HQ_Store_Batch_Type_CD share names and types with dtoV_StoreBatchHQ,
''' and the ten _Editable_YN names also appear on dtoV_StoreCatalog, but no code here copies values
''' between these classes.
''' </summary>
<Serializable()> Public Class dtoV_StoreBatchHQDtl

        ''' <summary>
        ''' DtoGUID is a non-nullable Guid that nothing here assigns; callers set it to distinguish
        ''' instances.
        ''' </summary>
        Private m_DtoGUID As System.Guid
        ''' <summary>
        ''' The three state flags start False and are set independently; no setter keeps them
        ''' consistent with one another or with the data fields.
        ''' </summary>
        Private m_IsInserted As Boolean
        Private m_HasChanges As Boolean
        Private m_IsDeleted As Boolean
        ''' <summary>
        ''' Store_Batch_HQ_Dtl_ID and Store_Batch_HQ_ID are separate nullable Decimals, and either
        ''' may be Nothing. Setting one never fills in the other.
        ''' </summary>
        Private m_Store_Batch_HQ_Dtl_ID As System.Nullable(Of System.Decimal)
        Private m_Store_Batch_HQ_ID As System.Nullable(Of System.Decimal)
        ''' <summary>
        ''' Item_ID and Parent_Item_ID are independent; nothing checks that they differ or that the
        ''' parent ID refers to anything.
        ''' </summary>
        Private m_Item_ID As System.Nullable(Of System.Decimal)
        Private m_Name_TX As System.String
        Private m_Dept_Name As System.String
        Private m_Store_Catalog_ID As System.Nullable(Of System.Decimal)
        ''' <summary>
        ''' PLU_TX, Modified_UPC_TX and UPC_TX are three unrelated strings. Assigning UPC_TX does
        ''' not update Modified_UPC_TX, so code that needs them to agree must set both itself.
        ''' </summary>
        Private m_PLU_TX As System.String
        Private m_Modified_UPC_TX As System.String
        Private m_UPC_TX As System.String
        ''' <summary>
        ''' Batch_Dtl_Status_CD is held per line and is not linked to the Ref_Batch_Status_CD of any
        ''' dtoV_StoreBatchHQ object.
        ''' </summary>
        Private m_Batch_Dtl_Status_CD As System.String
        Private m_Log_TX As System.String
        Private m_Creat_DT As System.Nullable(Of System.DateTime)
        Private m_Creat_BY As System.String
        Private m_Mod_DT As System.Nullable(Of System.DateTime)
        Private m_Mod_BY As System.String
        Private m_Activ_YN As System.String
        ''' <summary>
        ''' Successfully_Transmitted_YN is a String, not a Boolean, so tests compare text. With VB's
        ''' = operator, a Nothing string equals "", so If x = "" is True for both an unset and an
        ''' empty value.
        ''' </summary>
        Private m_Successfully_Transmitted_YN As System.String
        ''' <summary>
        ''' AllFields_Editable_YN is stored next to the nine per-area _Editable_YN strings with no
        ''' link between them. Setting it changes none of the others, so any rule that combines them
        ''' lives in calling code.
        ''' </summary>
        Private m_AllFields_Editable_YN As System.String
        Private m_Costs_Editable_YN As System.String
        Private m_Ingredients_Editable_YN As System.String
        Private m_ItemName_Editable_YN As System.String
        Private m_Prices_Editable_YN As System.String
        Private m_TargetMargin_Editable_YN As System.String
        Private m_ItemNumbers_Editable_YN As System.String
        Private m_ScaleOptions_Editable_YN As System.String
        Private m_Units_Editable_YN As System.String
        Private m_VendorPartNo_Editable_YN As System.String
        ''' <summary>
        ''' Target_Margin_NR accepts any Decimal or Nothing; there is no range check, so negative or
        ''' very large margins are stored as given.
        ''' </summary>
        Private m_Target_Margin_NR As System.Nullable(Of System.Decimal)
        Private m_Ref_HQ_Store_Batch_Type_CD As System.String
        ''' <summary>
        ''' Amnt_NR is nullable, so Nothing is distinct from 0D; code that totals amounts must
        ''' decide how to treat Nothing.
        ''' </summary>
        Private m_Amnt_NR As System.Nullable(Of System.Decimal)
        Private m_Parent_Item_ID As System.Nullable(Of System.Decimal)
        ''' <summary>
        ''' OriginalMod_DT has its own field and setter; changing Mod_DT leaves it as it was.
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

        Public Property Store_Batch_HQ_Dtl_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Store_Batch_HQ_Dtl_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Store_Batch_HQ_Dtl_ID = Value
            End Set
        End Property


        Public Property Store_Batch_HQ_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Store_Batch_HQ_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Store_Batch_HQ_ID = Value
            End Set
        End Property


        Public Property Item_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Item_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Item_ID = Value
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


        Public Property Dept_Name As System.String
            Get
                Return m_Dept_Name
            End Get
            Set(ByVal Value As System.String)
                m_Dept_Name = Value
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


        Public Property PLU_TX As System.String
            Get
                Return m_PLU_TX
            End Get
            Set(ByVal Value As System.String)
                m_PLU_TX = Value
            End Set
        End Property


        Public Property Modified_UPC_TX As System.String
            Get
                Return m_Modified_UPC_TX
            End Get
            Set(ByVal Value As System.String)
                m_Modified_UPC_TX = Value
            End Set
        End Property


        Public Property UPC_TX As System.String
            Get
                Return m_UPC_TX
            End Get
            Set(ByVal Value As System.String)
                m_UPC_TX = Value
            End Set
        End Property


        ''' <summary>
        ''' The getter returns whatever was last assigned, including Nothing if the status was never
        ''' set.
        ''' </summary>
        Public Property Batch_Dtl_Status_CD As System.String
            Get
                Return m_Batch_Dtl_Status_CD
            End Get
            Set(ByVal Value As System.String)
                m_Batch_Dtl_Status_CD = Value
            End Set
        End Property


        Public Property Log_TX As System.String
            Get
                Return m_Log_TX
            End Get
            Set(ByVal Value As System.String)
                m_Log_TX = Value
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
        ''' Because the value is text, two objects can hold differently cased strings for the same
        ''' meaning; comparisons here are left to callers.
        ''' </summary>
        Public Property Successfully_Transmitted_YN As System.String
            Get
                Return m_Successfully_Transmitted_YN
            End Get
            Set(ByVal Value As System.String)
                m_Successfully_Transmitted_YN = Value
            End Set
        End Property

        ''' <summary>
        ''' Reading this property does not consult the per-area flags that follow; each getter
        ''' returns only its own field.
        ''' </summary>
        Public Property AllFields_Editable_YN As System.String
            Get
                Return m_AllFields_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_AllFields_Editable_YN = Value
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

        Public Property Ingredients_Editable_YN As System.String
            Get
                Return m_Ingredients_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_Ingredients_Editable_YN = Value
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

        Public Property TargetMargin_Editable_YN As System.String
            Get
                Return m_TargetMargin_Editable_YN
            End Get
            Set(ByVal Value As System.String)
                m_TargetMargin_Editable_YN = Value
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
        ''' VB arithmetic on nullables is lifted: if Amnt_NR is 10D and Target_Margin_NR is Nothing,
        ''' Amnt_NR * Target_Margin_NR yields Nothing rather than 0, and that Nothing flows into any
        ''' later sum.
        ''' </summary>
        Public Property Target_Margin_NR As System.Nullable(Of System.Decimal)
            Get
                Return m_Target_Margin_NR
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Target_Margin_NR = Value
            End Set
        End Property


        Public Property Ref_HQ_Store_Batch_Type_CD As System.String
            Get
                Return m_Ref_HQ_Store_Batch_Type_CD
            End Get
            Set(ByVal Value As System.String)
                m_Ref_HQ_Store_Batch_Type_CD = Value
            End Set
        End Property


        ''' <summary>
        ''' The setter takes the value as given; no rounding or scale is applied to the Decimal.
        ''' </summary>
        Public Property Amnt_NR As System.Nullable(Of System.Decimal)
            Get
                Return m_Amnt_NR
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Amnt_NR = Value
            End Set
        End Property


        Public Property Parent_Item_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Parent_Item_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Parent_Item_ID = Value
            End Set
        End Property

        ''' <summary>
        ''' Comparing this with Mod_DT through = yields Nothing, treated as False by If, when either
        ''' side is Nothing, so an unset pair is not reported as equal.
        ''' </summary>
        Public Property OriginalMod_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_OriginalMod_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_OriginalMod_DT = Value
            End Set
        End Property

#End Region

    End Class
