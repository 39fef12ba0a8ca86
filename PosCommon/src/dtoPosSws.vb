' Holds one sellable item: SKU, name, a tax flag, six tax id slots, a deposit id, department,
' category and sub-category ids, store, two tare weights and Y/N behaviour flags such as price and
' description prompts, discountability, variable weight and fractional quantities. Each property
' is a plain field accessor, so the item carries these settings but none of the flags or weights
' is acted on in this class. Change tracking uses change_dt beside Originalchange_dt plus the
' usual DtoGUID and flag fields, all left to callers to keep current.
Option Explicit On
Option Strict On

<System.Serializable()>
Public Class dtoPosSws
    ''' <summary>
    ''' SKU_TX is text, so leading zeros are kept as assigned; no uniqueness or format is checked.
    ''' </summary>
    Private m_SKU_TX As String
    Private m_STUFF_WE_SELL_Id As Decimal?
    Private m_NAME_TX As String
    ''' <summary>
    ''' TAX_NY is a free string like the _yn fields, and the class enforces no particular values.
    ''' </summary>
    Private m_TAX_NY As String
    ''' <summary>
    ''' activ_yn and the following flags are lower case, unlike Activ_YN in the other classes; VB
    ''' code binds either spelling, but case-sensitive name matching, as in default reflection
    ''' lookups, does not.
    ''' </summary>
    Private m_activ_yn As String
    Private m_prompt_for_price_yn As String
    Private m_pos_discountable_yn As String
    Private m_variable_weight_yn As String
    Private m_food_stamps_yn As String
    ''' <summary>
    ''' change_dt and Originalchange_dt are independent; assigning one never updates the other.
    ''' </summary>
    Private m_change_dt As Date?
    Private m_Deposit_ID As Decimal?
    ''' <summary>
    ''' Tax_ID1 to Tax_ID6 are six fixed slots, so a seventh tax cannot be stored; the slots need
    ''' not be filled in order, and no check stops the same id appearing in two of them.
    ''' </summary>
    Private m_Tax_ID1 As Decimal?
    Private m_Tax_ID2 As Decimal?
    Private m_Tax_ID3 As Decimal?
    Private m_Tax_ID4 As Decimal?
    Private m_Tax_ID5 As Decimal?
    Private m_Tax_ID6 As Decimal?
    ''' <summary>
    ''' CalculateQtyFromPrice_YN and prompt_for_price_yn are separate flags, and the class does not
    ''' prevent both from holding the same value.
    ''' </summary>
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    ''' <summary>
    ''' The wrapped and unwrapped tare weights sit side by side with Force_Tare_YN as a separate
    ''' flag; nothing here chooses which weight applies. Decimal? keeps an unset weight (Nothing)
    ''' apart from a real zero tare of 0D.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Decimal?
    Private m_Unwrapped_Tare_Wght_NR As Decimal?
    Private m_Force_Tare_YN As String
    Private m_Prompt_For_Description_YN As String
    ''' <summary>
    ''' Fract_YN is stored like the other flags, as an unchecked string.
    ''' </summary>
    Private m_Fract_YN As String
    ''' <summary>
    ''' Custom_TX is free text with no structure imposed here.
    ''' </summary>
    Private m_Custom_TX As String
    ''' <summary>
    ''' Store_ID is Decimal? here, so it compares directly with dtoPosTax.Store_ID but needs
    ''' conversion against the String Store_ID of dtoPosSubMenuHeader.
    ''' </summary>
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' Dept_ID, Category_ID and Sub_Category_ID are independent nullable ids; the class does not
    ''' check that the sub-category belongs to the category, or the category to the department.
    ''' </summary>
    Private m_Dept_ID As Decimal?
    Private m_Category_ID As Decimal?
    Private m_Sub_Category_ID As Decimal?
    Private m_Ref_Item_CD As String
    Private m_Originalchange_dt As Date?

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' These flags are never set by any property here, so changing a tax slot or tare weight does
    ''' not mark the item changed.
    ''' </summary>
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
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
    Public Property SKU_TX As String
        Get
            Return m_SKU_TX
        End Get
        Set(value As String)
            m_SKU_TX = value
        End Set
    End Property
    Public Property STUFF_WE_SELL_Id As Decimal?
        Get
            Return m_STUFF_WE_SELL_Id
        End Get
        Set(value As Decimal?)
            m_STUFF_WE_SELL_Id = value
        End Set
    End Property
    Public Property NAME_TX As String
        Get
            Return m_NAME_TX
        End Get
        Set(value As String)
            m_NAME_TX = value
        End Set
    End Property
    Public Property TAX_NY As String
        Get
            Return m_TAX_NY
        End Get
        Set(value As String)
            m_TAX_NY = value
        End Set
    End Property
    Public Property activ_yn As String
        Get
            Return m_activ_yn
        End Get
        Set(value As String)
            m_activ_yn = value
        End Set
    End Property
    Public Property prompt_for_price_yn As String
        Get
            Return m_prompt_for_price_yn
        End Get
        Set(value As String)
            m_prompt_for_price_yn = value
        End Set
    End Property
    Public Property pos_discountable_yn As String
        Get
            Return m_pos_discountable_yn
        End Get
        Set(value As String)
            m_pos_discountable_yn = value
        End Set
    End Property
    Public Property variable_weight_yn As String
        Get
            Return m_variable_weight_yn
        End Get
        Set(value As String)
            m_variable_weight_yn = value
        End Set
    End Property
    Public Property food_stamps_yn As String
        Get
            Return m_food_stamps_yn
        End Get
        Set(value As String)
            m_food_stamps_yn = value
        End Set
    End Property
    Public Property change_dt As Date?
        Get
            Return m_change_dt
        End Get
        Set(value As Date?)
            m_change_dt = value
        End Set
    End Property

    Public Property Deposit_ID As Decimal?
        Get
            Return m_Deposit_ID
        End Get
        Set(value As Decimal?)
            m_Deposit_ID = value
        End Set
    End Property

    Public Property Tax_ID1 As Decimal?
        Get
            Return m_Tax_ID1
        End Get
        Set(value As Decimal?)
            m_Tax_ID1 = value
        End Set
    End Property

    Public Property Tax_ID2 As Decimal?
        Get
            Return m_Tax_ID2
        End Get
        Set(value As Decimal?)
            m_Tax_ID2 = value
        End Set
    End Property

    Public Property Tax_ID3 As Decimal?
        Get
            Return m_Tax_ID3
        End Get
        Set(value As Decimal?)
            m_Tax_ID3 = value
        End Set
    End Property

    Public Property Tax_ID4 As Decimal?
        Get
            Return m_Tax_ID4
        End Get
        Set(value As Decimal?)
            m_Tax_ID4 = value
        End Set
    End Property

    Public Property Tax_ID5 As Decimal?
        Get
            Return m_Tax_ID5
        End Get
        Set(value As Decimal?)
            m_Tax_ID5 = value
        End Set
    End Property

    Public Property Tax_ID6 As Decimal?
        Get
            Return m_Tax_ID6
        End Get
        Set(value As Decimal?)
            m_Tax_ID6 = value
        End Set
    End Property

    Public Property CalculateQtyFromPrice_YN As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(value As String)
            m_CalculateQtyFromPrice_YN = value
        End Set
    End Property

    Public Property SendSpecialPrices_YN As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(value As String)
            m_SendSpecialPrices_YN = value
        End Set
    End Property

    Public Property Wrapped_Tare_Wght_NR As Decimal?
        Get
            Return m_Wrapped_Tare_Wght_NR
        End Get
        Set(value As Decimal?)
            m_Wrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Unwrapped_Tare_Wght_NR As Decimal?
        Get
            Return m_Unwrapped_Tare_Wght_NR
        End Get
        Set(value As Decimal?)
            m_Unwrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Force_Tare_YN As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(value As String)
            m_Force_Tare_YN = value
        End Set
    End Property

    Public Property Prompt_For_Description_YN As String
        Get
            Return m_Prompt_For_Description_YN
        End Get
        Set(value As String)
            m_Prompt_For_Description_YN = value
        End Set
    End Property

    Public Property Fract_YN As String
        Get
            Return m_Fract_YN
        End Get
        Set(value As String)
            m_Fract_YN = value
        End Set
    End Property

    Public Property Custom_TX As String
        Get
            Return m_Custom_TX
        End Get
        Set(value As String)
            m_Custom_TX = value
        End Set
    End Property

    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    Public Property Dept_ID As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(value As Decimal?)
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID As Decimal?
        Get
            Return m_Sub_Category_ID
        End Get
        Set(value As Decimal?)
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    Public Property Originalchange_dt As Date?
        Get
            Return m_Originalchange_dt
        End Get
        Set(value As Date?)
            m_Originalchange_dt = value
        End Set
    End Property
End Class
