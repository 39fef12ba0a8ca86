''' <summary>
''' Holds one item line of a scale batch: pricing, tare, life, label, nutrition and ingredient text,
''' plus status fields for its transmission. Every property getter returns its private field, and
''' every setter overwrites it with no check, conversion or fallback between related fields. Codes
''' and life values are strings, prices, tares and font sizes are Nullable Decimals, and dates are
''' Nullable Dates, so any of them can be absent. The tracking members DtoGUID, IsInserted,
''' HasChanges and IsDeleted change only when outside code assigns them. The Serializable attribute
''' lets formatters copy the whole state, flags included.
''' </summary>
<Serializable()> _
Public Class dtoScaleBatchDetail

    ''' <summary>
    ''' Batch and batch-detail ids are Nullable. A detail built before its batch has an id can leave
    ''' Scale_Batch_ID as Nothing and set it later.
    ''' </summary>
    Private m_Scale_Batch_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Scale_Batch_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' The setter replaces the whole text. To add a line, a caller must read the current value,
    ''' append to it and assign the result.
    ''' </summary>
    Private m_Log_TX As String
    Private m_Ref_Batch_Status_CD As String
    ''' <summary>
    ''' PLU and UPC codes are strings, which keeps leading zeros: "00123" stays five characters,
    ''' where a numeric type would store 123.
    ''' </summary>
    Private m_PLU_TX As String
    Private m_Unit_Of_Measure_TX As String
    ''' <summary>
    ''' Free text. The class does not restrict it to a set of actions, so any string is carried
    ''' through.
    ''' </summary>
    Private m_Item_Action_TX As String
    ''' <summary>
    ''' Price_NR and Regular_Price_NR are independent and nothing compares them, so Price_NR can be
    ''' above, equal to or below the regular price.
    ''' </summary>
    Private m_Price_NR As System.Nullable(Of Decimal)
    Private m_Department_Number_TX As String
    ''' <summary>
    ''' Two separate tare values. The class does not choose between wrapped and unwrapped, leaving
    ''' that to whoever reads the object.
    ''' </summary>
    Private m_Wrapped_Tare_NR As System.Nullable(Of Decimal)
    Private m_Unwrapped_Tare_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Shelf and product life are text, so a value such as "7" must be parsed before any date
    ''' arithmetic, and non-numeric text is accepted.
    ''' </summary>
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Label_Format_TX As String
    Private m_UPC_TX As String
    Private m_Serving_Size_TX As String
    Private m_Servings_Per_Container_TX As String
    ''' <summary>
    ''' Held as text next to the full Ingredients_TX. Nothing keeps the id and the text in step.
    ''' </summary>
    Private m_Ingredient_ID_TX As String
    Private m_Ingredients_TX As String
    ''' <summary>
    ''' Stored independently of m_Label_Format_TX. Neither format falls back to the other when one
    ''' is unset.
    ''' </summary>
    Private m_Label_Format2_TX As String
    Private m_Item_Name_TX As String
    ''' <summary>
    ''' Separate from m_Unit_Of_Measure_TX. No conversion between the two units happens here.
    ''' </summary>
    Private m_Scale_Unit_Of_Measure_TX As String
    Private m_Regular_Price_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Plain text. Price_NR is stored the same way whatever this holds.
    ''' </summary>
    Private m_Price_Type_TX As String
    Private m_Item_Size_TX As String
    Private m_Product_Group_TX As String
    ''' <summary>
    ''' The Force flags are strings like the other YN fields and are not tied to the values they
    ''' name. Setting Force_Tare_YN leaves both tare numbers unchanged.
    ''' </summary>
    Private m_Force_Tare_YN As String
    Private m_Nutrifact_ID_TX As String
    ''' <summary>
    ''' Font sizes are Nullable Decimals, so fractional sizes such as 9.5 are kept and an unset size
    ''' reads as Nothing.
    ''' </summary>
    Private m_Desc_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_Ingredient_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_Force_Shelf_Life_YN As String
    Private m_Force_Product_Life_YN As String
    ''' <summary>
    ''' The store-level name and ingredients sit beside Item_Name_TX and Ingredients_TX with no
    ''' fallback. A reader that wants one when the other is Nothing must make that choice itself.
    ''' </summary>
    Private m_Store_Item_Name_TX As String
    Private m_Store_Ingredients_TX As String
    ''' <summary>
    ''' Set only by callers and not linked to m_Ref_Batch_Status_CD, so the two can disagree.
    ''' </summary>
    Private m_Successfully_Transmitted_YN As String
    Private m_OriginalMod_DT As System.Nullable(Of Date)


    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Callers that key objects by this value must assign a fresh one per instance, since nothing
    ''' here does.
    ''' </summary>
    Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Stays as last set. None of the data setters below flips it, so edits go unrecorded unless
    ''' the caller sets it.
    ''' </summary>
    Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property



    ''' <summary>
    ''' Leaves every transmission and status field as Nothing, so a fresh detail has no recorded
    ''' outcome until outside code sets one.
    ''' </summary>
    Public Sub New()

    End Sub


    Public Property Scale_Batch_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Scale_Batch_Dtl_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Scale_Batch_Dtl_ID = Value
        End Set
    End Property

    Public Property Scale_Batch_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Scale_Batch_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Scale_Batch_ID = Value
        End Set
    End Property

    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Item_ID = Value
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

    Public Property Log_TX() As String
        Get
            Return Me.m_Log_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Log_TX = Value
        End Set
    End Property

    Public Property Ref_Batch_Status_CD() As String
        Get
            Return Me.m_Ref_Batch_Status_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Batch_Status_CD = Value
        End Set
    End Property

    Public Property PLU_TX() As String
        Get
            Return Me.m_PLU_TX
        End Get
        Set(ByVal Value As String)
            Me.m_PLU_TX = Value
        End Set
    End Property

    Public Property Unit_Of_Measure_TX() As String
        Get
            Return Me.m_Unit_Of_Measure_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Unit_Of_Measure_TX = Value
        End Set
    End Property

    Public Property Item_Action_TX() As String
        Get
            Return Me.m_Item_Action_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Item_Action_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' A negative or zero price is stored as given, with no check.
    ''' </summary>
    Public Property Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Price_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Price_NR = Value
        End Set
    End Property

    Public Property Department_Number_TX() As String
        Get
            Return Me.m_Department_Number_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Department_Number_TX = Value
        End Set
    End Property

    Public Property Wrapped_Tare_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Wrapped_Tare_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Wrapped_Tare_NR = Value
        End Set
    End Property

    Public Property Unwrapped_Tare_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Unwrapped_Tare_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Unwrapped_Tare_NR = Value
        End Set
    End Property

    Public Property Shelf_Life_TX() As String
        Get
            Return Me.m_Shelf_Life_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Shelf_Life_TX = Value
        End Set
    End Property

    Public Property Product_Life_TX() As String
        Get
            Return Me.m_Product_Life_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Product_Life_TX = Value
        End Set
    End Property

    Public Property Label_Format_TX() As String
        Get
            Return Me.m_Label_Format_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Label_Format_TX = Value
        End Set
    End Property

    Public Property UPC_TX() As String
        Get
            Return Me.m_UPC_TX
        End Get
        Set(ByVal Value As String)
            Me.m_UPC_TX = Value
        End Set
    End Property

    Public Property Serving_Size_TX() As String
        Get
            Return Me.m_Serving_Size_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Serving_Size_TX = Value
        End Set
    End Property

    Public Property Servings_Per_Container_TX() As String
        Get
            Return Me.m_Servings_Per_Container_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Servings_Per_Container_TX = Value
        End Set
    End Property

    Public Property Ingredient_ID_TX() As String
        Get
            Return Me.m_Ingredient_ID_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Ingredient_ID_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' No length limit or line wrapping is applied, so long text is stored whole.
    ''' </summary>
    Public Property Ingredients_TX() As String
        Get
            Return Me.m_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Ingredients_TX = Value
        End Set
    End Property

    Public Property Label_Format2_TX() As String
        Get
            Return Me.m_Label_Format2_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Label_Format2_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' No trimming or length limit is applied, so spaces and long names are kept exactly as
    ''' assigned.
    ''' </summary>
    Public Property Item_Name_TX() As String
        Get
            Return Me.m_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Item_Name_TX = Value
        End Set
    End Property

    Public Property Scale_Unit_Of_Measure_TX() As String
        Get
            Return Me.m_Scale_Unit_Of_Measure_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Scale_Unit_Of_Measure_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Reading .Value while unset throws InvalidOperationException. Test HasValue, or use
    ''' GetValueOrDefault, which returns 0.
    ''' </summary>
    Public Property Regular_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Regular_Price_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Regular_Price_NR = Value
        End Set
    End Property

    Public Property Price_Type_TX() As String
        Get
            Return Me.m_Price_Type_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Price_Type_TX = Value
        End Set
    End Property

    Public Property Item_Size_TX() As String
        Get
            Return Me.m_Item_Size_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Item_Size_TX = Value
        End Set
    End Property

    Public Property Product_Group_TX() As String
        Get
            Return Me.m_Product_Group_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Product_Group_TX = Value
        End Set
    End Property

    Public Property Force_Tare_YN() As String
        Get
            Return Me.m_Force_Tare_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Force_Tare_YN = Value
        End Set
    End Property

    Public Property Nutrifact_ID_TX() As String
        Get
            Return Me.m_Nutrifact_ID_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Nutrifact_ID_TX = Value
        End Set
    End Property

    Public Property Desc_Font_Size_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Desc_Font_Size_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Desc_Font_Size_NR = Value
        End Set
    End Property

    Public Property Ingredient_Font_Size_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ingredient_Font_Size_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Ingredient_Font_Size_NR = Value
        End Set
    End Property

    Public Property Force_Shelf_Life_YN() As String
        Get
            Return Me.m_Force_Shelf_Life_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Force_Shelf_Life_YN = Value
        End Set
    End Property

    Public Property Force_Product_Life_YN() As String
        Get
            Return Me.m_Force_Product_Life_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Force_Product_Life_YN = Value
        End Set
    End Property

    Public Property Store_Item_Name_TX() As String
        Get
            Return Me.m_Store_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Store_Item_Name_TX = Value
        End Set
    End Property

    Public Property Store_Ingredients_TX() As String
        Get
            Return Me.m_Store_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Store_Ingredients_TX = Value
        End Set
    End Property

    Public Property Successfully_Transmitted_YN() As String
        Get
            Return Me.m_Successfully_Transmitted_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Successfully_Transmitted_YN = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of Mod_DT, so writing either leaves the other as it was.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_OriginalMod_DT = Value
        End Set
    End Property


End Class
