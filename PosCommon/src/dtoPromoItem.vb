''' <summary>
''' Holds one item's part in a promotion as a flat, serializable record. It combines item
''' descriptors, the promotion window and type, vendor and manufacturer details, several price
''' figures, mix-match settings, unit, scale and audit fields. Every property passes straight
''' through to its private field: no setter validates, converts, or derives one value from another.
''' Fields that look related, such as the regular, promotional and mix-match prices, therefore stay
''' exactly as the caller filled them. The GUID and the inserted, changed and deleted flags are
''' state for the code that tracks and saves these records; the class never sets them itself.
''' </summary>
<Serializable()> _
Public Class dtoPromoItem
    ''' <summary>
    ''' Item_ID and Promo_ID are both nullable, so a record can exist with either key missing. Code
    ''' that groups or matches records on these keys has to handle Nothing explicitly.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Promo_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Color_ID As System.Nullable(Of Decimal)
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    ''' <summary>
    ''' Promo_Name_TX is its own copy of the name. Nothing ties it to Promo_ID, so changing one does
    ''' not update the other.
    ''' </summary>
    Private m_Promo_Name_TX As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Start_DT and End_DT are not checked. An end before the start, or a missing bound, is stored
    ''' as given.
    ''' </summary>
    Private m_Start_DT As System.Nullable(Of Date)
    Private m_End_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Promo_Type is free text; no list of accepted types is enforced here.
    ''' </summary>
    Private m_Promo_Type As String
    ''' <summary>
    ''' PrimaryItemNum is held as text, so leading zeros and non-digit characters survive unchanged.
    ''' Any numeric comparison is left to callers.
    ''' </summary>
    Private m_PrimaryItemNum As String
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' Vendor_YN, Mfg_YN and Rain_Check_YN are Strings rather than Booleans, and nothing restricts
    ''' them to particular letters.
    ''' </summary>
    Private m_Vendor_YN As String
    Private m_Mfg_YN As String
    Private m_Rain_Check_YN As String
    ''' <summary>
    ''' PromoPrice_ID is a nullable key kept beside the price values themselves; setting it does not
    ''' load or change PromoPrice.
    ''' </summary>
    Private m_PromoPrice_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Promo_Split_Price_NR is stored next to PromoPrice, and no arithmetic links the two.
    ''' </summary>
    Private m_Promo_Split_Price_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Promo_Tier_Type is free text and has no effect on any other field of this class.
    ''' </summary>
    Private m_Promo_Tier_Type As String
    ''' <summary>
    ''' RegPrice, PromoPrice and MixMatchPrice are independent nullable Decimals, and no member
    ''' compares or combines them. Decimal keeps a value such as 1.99 exact, with no binary
    ''' rounding, when it is stored and serialized.
    ''' </summary>
    Private m_RegPrice As System.Nullable(Of Decimal)
    Private m_PromoPrice As System.Nullable(Of Decimal)
    Private m_MixMatchPrice As System.Nullable(Of Decimal)
    ''' <summary>
    ''' This field is spelled MixMatchID here but Mix_Match_ID in dtoPrice. Code that copies values
    ''' between the two classes must map the names by hand.
    ''' </summary>
    Private m_MixMatchID As System.Nullable(Of Decimal)
    Private m_Ref_Mix_Match_CD As String
    ''' <summary>
    ''' Mix_Match_Qty is a Decimal, so fractional quantities such as 2.5 are accepted as readily as
    ''' whole ones.
    ''' </summary>
    Private m_Mix_Match_Qty As System.Nullable(Of Decimal)
    ''' <summary>
    ''' PromoActive_YN and Activ_YN are separate fields; setting one leaves the other as it was.
    ''' </summary>
    Private m_PromoActive_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Activ_YN As String
    ''' <summary>
    ''' Ref_Unit_CD is numeric, unlike the String code fields elsewhere in this class. Unit_Name_TX
    ''' is not looked up from it and must be filled separately.
    ''' </summary>
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Private m_Unit_Name_TX As String
    Private m_Combination_YN As String
    ''' <summary>
    ''' SetCombinaton_YN is kept under this spelling and is independent of Combination_YN. Neither
    ''' setter touches the other field.
    ''' </summary>
    Private m_SetCombinaton_YN As String
    Private m_Vendor_Part_No As String
    ''' <summary>
    ''' PLU_TX is text, so any formatting or padding the caller supplies is kept exactly.
    ''' </summary>
    Private m_PLU_TX As String
    ''' <summary>
    ''' Dept_Num_ID is a nullable Decimal, separate from any department name, which this class does
    ''' not carry.
    ''' </summary>
    Private m_Dept_Num_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' TransmitToScale_YN and SendSpecialPrices_YN are plain Strings. The class only stores them
    ''' and acts on neither.
    ''' </summary>
    Private m_TransmitToScale_YN As String
    Private m_SendSpecialPrices_YN As String
    ''' <summary>
    ''' OriginalMod_DT is independent of Mod_DT; nothing here sets one from the other.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' The GUID is assigned only by callers; a new instance holds the type's default value until
    ''' then.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property
    ''' <summary>
    ''' No data setter in this class raises this flag. Change tracking depends entirely on the
    ''' editing code setting it.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property
    ''' <summary>
    ''' IsDeleted is only a marker. Setting it removes nothing and leaves every other field readable
    ''' and serializable.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property
    Public Property Item_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Item_ID = Value
        End Set
    End Property
    Public Property Promo_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Promo_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Promo_ID = Value
        End Set
    End Property
    Public Property Name_TX As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Name_TX = Value
        End Set
    End Property
    Public Property Style_TX As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Style_TX = Value
        End Set
    End Property
    Public Property Size_TX As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Size_TX = Value
        End Set
    End Property
    Public Property Color_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Color_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Color_ID = Value
        End Set
    End Property
    Public Property Mfg_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Mfg_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Mfg_ID = Value
        End Set
    End Property
    Public Property Ref_Item_CD As String
        Get
            Return Me.m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Item_CD = Value
        End Set
    End Property
    Public Property Promo_Name_TX As String
        Get
            Return Me.m_Promo_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Promo_Name_TX = Value
        End Set
    End Property
    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Store_ID = Value
        End Set
    End Property
    Public Property Start_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Start_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Start_DT = Value
        End Set
    End Property
    Public Property End_DT As System.Nullable(Of Date)
        Get
            Return Me.m_End_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_End_DT = Value
        End Set
    End Property
    Public Property Promo_Type As String
        Get
            Return Me.m_Promo_Type
        End Get
        Set(ByVal Value As String)
            Me.m_Promo_Type = Value
        End Set
    End Property
    Public Property PrimaryItemNum As String
        Get
            Return Me.m_PrimaryItemNum
        End Get
        Set(ByVal Value As String)
            Me.m_PrimaryItemNum = Value
        End Set
    End Property
    Public Property Vendor_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Vendor_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Vendor_ID = Value
        End Set
    End Property
    Public Property Vendor_Name_TX As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Vendor_Name_TX = Value
        End Set
    End Property
    Public Property Vendor_YN As String
        Get
            Return Me.m_Vendor_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Vendor_YN = Value
        End Set
    End Property
    Public Property Mfg_YN As String
        Get
            Return Me.m_Mfg_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Mfg_YN = Value
        End Set
    End Property
    Public Property Rain_Check_YN As String
        Get
            Return Me.m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Rain_Check_YN = Value
        End Set
    End Property
    Public Property PromoPrice_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_PromoPrice_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_PromoPrice_ID = Value
        End Set
    End Property
    Public Property Promo_Split_Price_NR As System.Nullable(Of Decimal)
        Get
            Return Me.m_Promo_Split_Price_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Promo_Split_Price_NR = Value
        End Set
    End Property
    Public Property Promo_Tier_Type As String
        Get
            Return Me.m_Promo_Tier_Type
        End Get
        Set(ByVal Value As String)
            Me.m_Promo_Tier_Type = Value
        End Set
    End Property
    Public Property RegPrice As System.Nullable(Of Decimal)
        Get
            Return Me.m_RegPrice
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_RegPrice = Value
        End Set
    End Property
    Public Property PromoPrice As System.Nullable(Of Decimal)
        Get
            Return Me.m_PromoPrice
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_PromoPrice = Value
        End Set
    End Property
    Public Property MixMatchPrice As System.Nullable(Of Decimal)
        Get
            Return Me.m_MixMatchPrice
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_MixMatchPrice = Value
        End Set
    End Property
    Public Property MixMatchID As System.Nullable(Of Decimal)
        Get
            Return Me.m_MixMatchID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_MixMatchID = Value
        End Set
    End Property
    Public Property Ref_Mix_Match_CD As String
        Get
            Return Me.m_Ref_Mix_Match_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Mix_Match_CD = Value
        End Set
    End Property
    Public Property Mix_Match_Qty As System.Nullable(Of Decimal)
        Get
            Return Me.m_Mix_Match_Qty
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Mix_Match_Qty = Value
        End Set
    End Property
    Public Property PromoActive_YN As String
        Get
            Return Me.m_PromoActive_YN
        End Get
        Set(ByVal Value As String)
            Me.m_PromoActive_YN = Value
        End Set
    End Property
    Public Property Creat_BY As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Creat_BY = Value
        End Set
    End Property
    Public Property Creat_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Creat_DT = Value
        End Set
    End Property
    Public Property Mod_BY As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Mod_BY = Value
        End Set
    End Property
    Public Property Mod_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Mod_DT = Value
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property
    Public Property Ref_Unit_CD As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ref_Unit_CD
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Ref_Unit_CD = Value
        End Set
    End Property
    Public Property Unit_Name_TX As String
        Get
            Return Me.m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Unit_Name_TX = Value
        End Set
    End Property
    Public Property Combination_YN As String
        Get
            Return Me.m_Combination_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Combination_YN = Value
        End Set
    End Property
    Public Property SetCombinaton_YN As String
        Get
            Return Me.m_SetCombinaton_YN
        End Get
        Set(ByVal Value As String)
            Me.m_SetCombinaton_YN = Value
        End Set
    End Property
    Public Property Vendor_Part_No As String
        Get
            Return Me.m_Vendor_Part_No
        End Get
        Set(ByVal Value As String)
            Me.m_Vendor_Part_No = Value
        End Set
    End Property
    Public Property PLU_TX As String
        Get
            Return Me.m_PLU_TX
        End Get
        Set(ByVal Value As String)
            Me.m_PLU_TX = Value
        End Set
    End Property
    Public Property Dept_Num_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Dept_Num_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Dept_Num_ID = Value
        End Set
    End Property
    Public Property TransmitToScale_YN As String
        Get
            Return Me.m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            Me.m_TransmitToScale_YN = Value
        End Set
    End Property
    Public Property SendSpecialPrices_YN As String
        Get
            Return Me.m_SendSpecialPrices_YN
        End Get
        Set(ByVal Value As String)
            Me.m_SendSpecialPrices_YN = Value
        End Set
    End Property
    Public Property OriginalMod_DT As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_OriginalMod_DT = Value
        End Set
    End Property
End Class
