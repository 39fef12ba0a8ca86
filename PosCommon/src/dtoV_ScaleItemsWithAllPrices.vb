''' <summary>
''' Carries one row of scale-item data together with its price columns as a plain serializable set
''' of values, with no behaviour beyond storing and returning what callers assign. Each public
''' property reads and writes exactly one private field, so nothing is computed, validated or kept
''' in step between properties. Numeric and date columns use nullable types so an absent value stays
''' Nothing instead of turning into zero or the default Date, while the many _YN and _TX columns are
''' plain strings whose contents are not checked here. The four status members (DtoGUID, IsInserted,
''' HasChanges, IsDeleted) and OriginalMod_DT sit beside the data and are likewise only set and read
''' by outside code.
''' </summary>
<Serializable()>
Public Class dtoV_ScaleItemsWithAllPrices


#Region " Property Definitions "

    ''' <summary>
    ''' Nullable, so a row without an item id holds Nothing; reading .Value while HasValue is False
    ''' throws InvalidOperationException, so callers should test HasValue first, or use
    ''' GetValueOrDefault knowing it turns Nothing into 0.
    ''' </summary>
    Private m_Item_ID As Decimal?
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Category_ID As Decimal?
    Private m_Sub_Category_ID As Decimal?
    Private m_Style_TX As String
    Private m_Size_TX As String
    ''' <summary>
    ''' Although named like a code, this one is held as a nullable Decimal, unlike Ref_Item_CD and
    ''' Ref_Price_CD, which are strings; code comparing or copying these codes has to convert
    ''' between the two types itself.
    ''' </summary>
    Private m_Ref_Unit_CD As Decimal?
    Private m_Color_ID As Decimal?
    Private m_Mfg_ID As Decimal?
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' The _YN flags are kept as raw strings: nothing here restricts them to particular values,
    ''' trims them or treats Nothing differently from an empty string, so any rule for reading them
    ''' lives with the caller.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_Creat_BY As String
    ''' <summary>
    ''' Date? keeps a missing timestamp as Nothing instead of the default Date value, so "never set"
    ''' can be told apart from a real date.
    ''' </summary>
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    ''' <summary>
    ''' Mod_DT and m_OriginalMod_DT are separate fields; assigning Mod_DT never touches the original
    ''' copy, so the two can differ after an edit.
    ''' </summary>
    Private m_Mod_DT As Date?
    Private m_Activ_YN As String
    ''' <summary>
    ''' UPC_TX and UPC are two independent strings; setting one leaves the other as it was, so code
    ''' that changes a UPC must set whichever one its reader uses.
    ''' </summary>
    Private m_UPC_TX As String
    Private m_UPC As String
    ''' <summary>
    ''' Color is a string held apart from Color_ID; the class never looks one up from the other, so
    ''' they can disagree if only one is assigned.
    ''' </summary>
    Private m_Color As String
    Private m_ItemType As String
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' Both tare weights are nullable decimals, so Nothing stays distinct from 0; for example
    ''' Wrapped_Tare_Wght_NR = 0.05D with Unwrapped_Tare_Wght_NR = Nothing is stored exactly as
    ''' given, with no rounding or unit change.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Decimal?
    Private m_Unwrapped_Tare_Wght_NR As Decimal?
    Private m_Ingredients_TX As String
    Private m_Dept_Num_ID As Decimal?
    Private m_Ingredients_ID As Decimal?
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Invatron_Code_TX As String
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    ''' <summary>
    ''' Custom is a free string and Ref_Custom_ID further down is a separate nullable decimal;
    ''' neither is derived from the other.
    ''' </summary>
    Private m_Custom As String
    Private m_Unit_Name_TX As String
    Private m_Deposit_Item_ID As Decimal?
    Private m_Tax1_ID As Decimal?
    Private m_Tax2_ID As Decimal?
    Private m_Tax3_ID As Decimal?
    Private m_Ref_Custom_ID As Decimal?
    ''' <summary>
    ''' Reg_Price_NR and the price columns from Price_ID to Ref_Price_CD are stored side by side; no
    ''' member picks between them, so a row with Reg_Price_NR 3.99 and Amnt_NR 2.99 keeps both and
    ''' the caller decides which applies.
    ''' </summary>
    Private m_Reg_Price_NR As Decimal?
    Private m_Inventory_Qty_NR As Decimal?
    Private m_PLU_TX As String
    ''' <summary>
    ''' Only stored, never computed: the class counts nothing itself, so this holds whatever value
    ''' the filling code assigned, or Nothing.
    ''' </summary>
    Private m_DupPluCount_NR As Decimal?
    Private m_Price_ID As Decimal?
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' Start_Time_DT and End_Time_DT are not checked against each other; an end earlier than the
    ''' start, or either one left as Nothing, is stored as given.
    ''' </summary>
    Private m_Start_Time_DT As Date?
    Private m_End_Time_DT As Date?
    Private m_Amnt_NR As Decimal?
    Private m_Ref_Price_CD As String
    Private m_Label_Format_TX As String
    Private m_Force_Tare_YN As String
    Private m_Product_Group_TX As String
    Private m_Serving_Size_Name_TX As String
    Private m_Serving_Size_Per_Container_TX As String
    Private m_Label_Format2_TX As String
    Private m_Force_Product_Life_YN As String
    Private m_Force_Shelf_Life_YN As String

    ''' <summary>
    ''' Only the OriginalMod_DT property touches this field; nothing in the class copies Mod_DT into
    ''' it, so it holds whatever the filling code last assigned.
    ''' </summary>
    Private m_OriginalMod_DT As Date?

#End Region

#Region " Support for Databinding and Dto Status "

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Returns the GUID of this Dto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Guid.Empty represents no Guid set.
    ''' All Dtos returned from Server have Guids.</remarks>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The three status flags start False and change only through their setters; assigning a data
    ''' property does not set HasChanges, so code that edits a value must set HasChanges itself if
    ''' it relies on it.
    ''' </summary>
    Private m_IsInserted As Boolean = False
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean = False
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Setting IsDeleted leaves every data field in place, and the flag is independent of
    ''' IsInserted, so both can be True on the same instance.
    ''' </summary>
    Private m_IsDeleted As Boolean = False
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property


#End Region

#Region " Property Get/Set Methods "

    ''' <summary>
    ''' Every property in this region is a direct pass-through to its m_ field, with no validation,
    ''' no change notification and no effect on the status flags.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Item_ID = Value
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

    Public Property Desc_TX() As String
        Get
            Return Me.m_Desc_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Desc_TX = Value
        End Set
    End Property

    Public Property Category_ID() As Decimal?
        Get
            Return Me.m_Category_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Category_ID = Value
        End Set
    End Property

    Public Property Sub_Category_ID() As Decimal?
        Get
            Return Me.m_Sub_Category_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Sub_Category_ID = Value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Style_TX = Value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Size_TX = Value
        End Set
    End Property

    Public Property Ref_Unit_CD() As Decimal?
        Get
            Return Me.m_Ref_Unit_CD
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Ref_Unit_CD = Value
        End Set
    End Property

    Public Property Color_ID() As Decimal?
        Get
            Return Me.m_Color_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Color_ID = Value
        End Set
    End Property

    Public Property Mfg_ID() As Decimal?
        Get
            Return Me.m_Mfg_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Mfg_ID = Value
        End Set
    End Property

    Public Property Ref_Item_CD() As String
        Get
            Return Me.m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Item_CD = Value
        End Set
    End Property

    Public Property Image_Url_TX() As String
        Get
            Return Me.m_Image_Url_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Image_Url_TX = Value
        End Set
    End Property

    Public Property Tax_YN() As String
        Get
            Return Me.m_Tax_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Tax_YN = Value
        End Set
    End Property

    Public Property Fract_YN() As String
        Get
            Return Me.m_Fract_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Fract_YN = Value
        End Set
    End Property

    Public Property Prompt_For_Price_YN() As String
        Get
            Return Me.m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Prompt_For_Price_YN = Value
        End Set
    End Property

    Public Property POS_Discountable_YN() As String
        Get
            Return Me.m_POS_Discountable_YN
        End Get
        Set(ByVal Value As String)
            Me.m_POS_Discountable_YN = Value
        End Set
    End Property

    Public Property Variable_Weight_YN() As String
        Get
            Return Me.m_Variable_Weight_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Variable_Weight_YN = Value
        End Set
    End Property

    Public Property Food_Stamps_YN() As String
        Get
            Return Me.m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Food_Stamps_YN = Value
        End Set
    End Property

    Public Property Rain_Check_YN() As String
        Get
            Return Me.m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Rain_Check_YN = Value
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

    Public Property Creat_DT() As Date?
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Creat_DT = Value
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

    Public Property Mod_DT() As Date?
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Mod_DT = Value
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

    Public Property UPC_TX() As String
        Get
            Return Me.m_UPC_TX
        End Get
        Set(ByVal Value As String)
            Me.m_UPC_TX = Value
        End Set
    End Property

    Public Property UPC() As String
        Get
            Return Me.m_UPC
        End Get
        Set(ByVal Value As String)
            Me.m_UPC = Value
        End Set
    End Property

    Public Property Color() As String
        Get
            Return Me.m_Color
        End Get
        Set(ByVal Value As String)
            Me.m_Color = Value
        End Set
    End Property

    Public Property ItemType() As String
        Get
            Return Me.m_ItemType
        End Get
        Set(ByVal Value As String)
            Me.m_ItemType = Value
        End Set
    End Property

    Public Property Override_Desc_YN() As String
        Get
            Return Me.m_Override_Desc_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Override_Desc_YN = Value
        End Set
    End Property

    Public Property Scale_Desc_TX() As String
        Get
            Return Me.m_Scale_Desc_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Scale_Desc_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Setter accepts any decimal, including negatives, and does not compare it with
    ''' Unwrapped_Tare_Wght_NR.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR() As Decimal?
        Get
            Return Me.m_Wrapped_Tare_Wght_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Wrapped_Tare_Wght_NR = Value
        End Set
    End Property

    Public Property Unwrapped_Tare_Wght_NR() As Decimal?
        Get
            Return Me.m_Unwrapped_Tare_Wght_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Unwrapped_Tare_Wght_NR = Value
        End Set
    End Property

    Public Property Ingredients_TX() As String
        Get
            Return Me.m_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Ingredients_TX = Value
        End Set
    End Property

    Public Property Dept_Num_ID() As Decimal?
        Get
            Return Me.m_Dept_Num_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Dept_Num_ID = Value
        End Set
    End Property

    Public Property Ingredients_ID() As Decimal?
        Get
            Return Me.m_Ingredients_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Ingredients_ID = Value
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

    ''' <summary>
    ''' Shelf_Life_TX and Product_Life_TX are text, not numbers, so a caller needing a day count
    ''' must parse them and handle Nothing or non-numeric text itself.
    ''' </summary>
    Public Property Product_Life_TX() As String
        Get
            Return Me.m_Product_Life_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Product_Life_TX = Value
        End Set
    End Property

    Public Property Invatron_Code_TX() As String
        Get
            Return Me.m_Invatron_Code_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Invatron_Code_TX = Value
        End Set
    End Property

    Public Property Discontinued_YN() As String
        Get
            Return Me.m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Discontinued_YN = Value
        End Set
    End Property

    Public Property TransmitToScale_YN() As String
        Get
            Return Me.m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            Me.m_TransmitToScale_YN = Value
        End Set
    End Property

    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return Me.m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal Value As String)
            Me.m_CalculateQtyFromPrice_YN = Value
        End Set
    End Property

    Public Property SendSpecialPrices_YN() As String
        Get
            Return Me.m_SendSpecialPrices_YN
        End Get
        Set(ByVal Value As String)
            Me.m_SendSpecialPrices_YN = Value
        End Set
    End Property

    Public Property Custom() As String
        Get
            Return Me.m_Custom
        End Get
        Set(ByVal Value As String)
            Me.m_Custom = Value
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return Me.m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Unit_Name_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds only the id of a deposit item; the class neither loads that item nor checks that the
    ''' id refers to one.
    ''' </summary>
    Public Property Deposit_Item_ID() As Decimal?
        Get
            Return Me.m_Deposit_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Deposit_Item_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Three tax ids sit alongside Tax_YN; no member combines them or checks Tax_YN against them,
    ''' so a row can carry any Tax_YN string with any mix of set and Nothing ids.
    ''' </summary>
    Public Property Tax1_ID() As Decimal?
        Get
            Return Me.m_Tax1_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Tax1_ID = Value
        End Set
    End Property

    Public Property Tax2_ID() As Decimal?
        Get
            Return Me.m_Tax2_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Tax2_ID = Value
        End Set
    End Property

    Public Property Tax3_ID() As Decimal?
        Get
            Return Me.m_Tax3_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Tax3_ID = Value
        End Set
    End Property

    Public Property Ref_Custom_ID() As Decimal?
        Get
            Return Me.m_Ref_Custom_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Ref_Custom_ID = Value
        End Set
    End Property

    Public Property Reg_Price_NR() As Decimal?
        Get
            Return Me.m_Reg_Price_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Reg_Price_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' As a nullable decimal, fractional quantities such as 1.25 are kept exactly, and Nothing
    ''' marks that no quantity was supplied rather than a stock of zero.
    ''' </summary>
    Public Property Inventory_Qty_NR() As Decimal?
        Get
            Return Me.m_Inventory_Qty_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Inventory_Qty_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string, so leading zeros survive: "0042" stays "0042" rather than becoming 42.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            Return Me.m_PLU_TX
        End Get
        Set(ByVal Value As String)
            Me.m_PLU_TX = Value
        End Set
    End Property

    Public Property DupPluCount_NR() As Decimal?
        Get
            Return Me.m_DupPluCount_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_DupPluCount_NR = Value
        End Set
    End Property

    Public Property Price_ID() As Decimal?
        Get
            Return Me.m_Price_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Price_ID = Value
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Store_ID = Value
        End Set
    End Property

    Public Property Start_Time_DT() As Date?
        Get
            Return Me.m_Start_Time_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Start_Time_DT = Value
        End Set
    End Property

    Public Property End_Time_DT() As Date?
        Get
            Return Me.m_End_Time_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_End_Time_DT = Value
        End Set
    End Property

    Public Property Amnt_NR() As Decimal?
        Get
            Return Me.m_Amnt_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Amnt_NR = Value
        End Set
    End Property

    Public Property Ref_Price_CD() As String
        Get
            Return Me.m_Ref_Price_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Price_CD = Value
        End Set
    End Property

    ''' <summary>
    ''' Label_Format_TX and Label_Format2_TX are two independent strings; neither falls back to the
    ''' other when empty.
    ''' </summary>
    Public Property Label_Format_TX() As String
        Get
            Return Me.m_Label_Format_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Label_Format_TX = Value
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

    Public Property Product_Group_TX() As String
        Get
            Return Me.m_Product_Group_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Product_Group_TX = Value
        End Set
    End Property

    Public Property Serving_Size_Name_TX() As String
        Get
            Return Me.m_Serving_Size_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Serving_Size_Name_TX = Value
        End Set
    End Property

    Public Property Serving_Size_Per_Container_TX() As String
        Get
            Return Me.m_Serving_Size_Per_Container_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Serving_Size_Per_Container_TX = Value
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
    ''' Force_Product_Life_YN and Force_Shelf_Life_YN are stored apart from the life text they
    ''' relate to by name; the class does not act on either flag.
    ''' </summary>
    Public Property Force_Product_Life_YN() As String
        Get
            Return Me.m_Force_Product_Life_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Force_Product_Life_YN = Value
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

#Region " Original Values for Concurrency "
    ''' <summary>
    ''' Getter and setter only store and return, so any comparison of this value with Mod_DT happens
    ''' outside this class.
    ''' </summary>
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Date?)
            m_OriginalMod_DT = Value
        End Set
    End Property
#End Region

#End Region

End Class
