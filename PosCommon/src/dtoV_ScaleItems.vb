''' <summary>
''' Carries one item's values as a flat set of private fields behind get/set properties. Identifiers
''' and foreign keys are Nullable(Of Decimal), descriptive and code values are strings, audit stamps
''' are nullable DateTime, and many Y/N flags are text. No member computes, validates or converts
''' anything, and no setter affects another field or the tracking flags, so callers decide what
''' every value means and can assign them in any order. DtoGUID, IsInserted, HasChanges and
''' IsDeleted come before the data properties and hold identity and edit state that callers must set
''' themselves. The Serializable attribute lets serialization copy every field whole, including
''' those behind the auto-implemented flags.
''' </summary>
<Serializable()> _
Public Class dtoV_ScaleItems

    ''' <summary>
    ''' Item_ID and the other numeric key fields use Nullable(Of Decimal), so a missing key is
    ''' Nothing rather than 0. GetValueOrDefault() returns 0 for Nothing, and that result cannot be
    ''' told apart from a real key of 0.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Size_TX As String
    ''' <summary>
    ''' Ref_Unit_CD is numeric even though Ref_Item_CD, with the same suffix, is text, so a _CD
    ''' suffix says nothing about the type.
    ''' </summary>
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' The flags from Tax_YN through Rain_Check_YN are unrestricted strings. A test such as Tax_YN
    ''' = "Y" is False both for "N" and for Nothing, so that test cannot tell an explicit N from an
    ''' unset flag.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Mod_DT is independent of OriginalMod_DT and HasChanges; setting it updates neither.
    ''' </summary>
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Activ_YN As String
    ''' <summary>
    ''' UPC_TX and UPC are two unlinked string fields, and setting one leaves the other as it was,
    ''' so code reading an item's code has to know which one was filled.
    ''' </summary>
    Private m_UPC_TX As String
    Private m_UPC As String
    ''' <summary>
    ''' The Color text and the Color_ID key are likewise unlinked; neither is looked up from the
    ''' other.
    ''' </summary>
    Private m_Color As String
    Private m_ItemType As String
    ''' <summary>
    ''' Override_Desc_YN and Scale_Desc_TX sit beside Name_TX and Desc_TX, and no member chooses
    ''' which text to use. That choice belongs to whoever reads the object.
    ''' </summary>
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' Tare weights are nullable Decimal, so Nothing stays distinct from 0, and
    ''' Wrapped_Tare_Wght_NR - Unwrapped_Tare_Wght_NR gives Nothing instead of throwing when either
    ''' is unset. The batch detail class in this document names these Wrapped_Tare_NR and
    ''' Unwrapped_Tare_NR, so a copy between the two classes must pair them explicitly.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Ingredients_TX holds text while Ingredients_ID holds a numeric key; neither setter fills the
    ''' other.
    ''' </summary>
    Private m_Ingredients_TX As String
    ''' <summary>
    ''' Dept_Num_ID is numeric, while the batch detail class keeps the department as text in
    ''' Department_Number_TX, so copying between them needs an explicit conversion. The text 007
    ''' becomes 7 as a Decimal, and the zeros are lost on the way back.
    ''' </summary>
    Private m_Dept_Num_ID As Nullable(Of Decimal)
    Private m_Ingredients_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Shelf and product life are kept as text, the same type as in the batch detail class, so they
    ''' copy across without conversion.
    ''' </summary>
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Invatron_Code_TX As String
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    ''' <summary>
    ''' Custom is text and Ref_Custom_ID is a numeric key; the class keeps them apart and does not
    ''' derive one from the other.
    ''' </summary>
    Private m_Custom As String
    Private m_Unit_Name_TX As String
    Private m_Deposit_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Tax1_ID, Tax2_ID and Tax3_ID are independent nullable keys, and Tax_YN is not derived from
    ''' them. Tax_YN can be "N" while Tax1_ID has a value, and the class allows it.
    ''' </summary>
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)
    Private m_Tax3_ID As Nullable(Of Decimal)
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Reg_Price_NR and Amnt_NR are separate nullable amounts. Decimal stores a price such as 1.99
    ''' exactly, which binary floating point cannot.
    ''' </summary>
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' As a Decimal, Inventory_Qty_NR can hold a fractional quantity such as 2.5 without rounding.
    ''' </summary>
    Private m_Inventory_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' PLU_TX is text, so 00042 and 42 are different values here, and string comparison will not
    ''' treat them as equal.
    ''' </summary>
    Private m_PLU_TX As String
    Private m_Amnt_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' DupPluCount_NR is stored as given. Nothing in this class counts or compares PLU_TX values,
    ''' so the number is only as current as the last assignment.
    ''' </summary>
    Private m_DupPluCount_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Label_Format_TX and Label_Format2_TX are declared apart, but like every field here they are
    ''' independent, and setting one never affects the other.
    ''' </summary>
    Private m_Label_Format_TX As String
    Private m_Force_Tare_YN As String
    Private m_Product_Group_TX As String
    Private m_Label_Format2_TX As String
    ''' <summary>
    ''' These names differ from the batch detail class's Serving_Size_TX and
    ''' Servings_Per_Container_TX, so a copy that matches properties by name will not pair them.
    ''' </summary>
    Private m_Serving_Size_Name_TX As String
    Private m_Serving_Size_Per_Container_TX As String
    ''' <summary>
    ''' The force flags are plain strings like the other _YN fields, and none of them changes the
    ''' shelf life, product life or tare values they sit beside.
    ''' </summary>
    Private m_Force_Product_Life_YN As String
    Private m_Force_Shelf_Life_YN As String
    ''' <summary>
    ''' OriginalMod_DT is held separately from Mod_DT, and no member copies between them.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Per-instance identifier that the class never generates. It keeps the Guid type's default
    ''' until a caller assigns a value, for example from Guid.NewGuid().
    ''' </summary>
    Private m_DtoGUID As Guid

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Auto-implemented and False on a new instance; nothing in this class sets it.
    ''' </summary>
    Public Property IsInserted As Boolean

    ''' <summary>
    ''' No data setter below raises this flag, so assigning Name_TX or any other property leaves
    ''' HasChanges False unless the caller sets it.
    ''' </summary>
    Public Property HasChanges As Boolean

    ''' <summary>
    ''' IsDeleted is independent of Activ_YN and Discontinued_YN. Setting either string does not
    ''' change it, and setting it does not change them.
    ''' </summary>
    Public Property IsDeleted As Boolean


    ''' <summary>
    ''' Each property from here on is a pass-through to its field. The getter returns the stored
    ''' value unchanged and the setter stores whatever arrives, including Nothing, with no
    ''' validation.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property
    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(value As String)
            m_Desc_TX = value
        End Set
    End Property
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            m_Style_TX = value
        End Set
    End Property
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            m_Size_TX = value
        End Set
    End Property
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ref_Unit_CD = value
        End Set
    End Property
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Color_ID = value
        End Set
    End Property
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            m_Ref_Item_CD = value
        End Set
    End Property
    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(value As String)
            m_Image_Url_TX = value
        End Set
    End Property
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(value As String)
            m_Tax_YN = value
        End Set
    End Property
    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(value As String)
            m_Fract_YN = value
        End Set
    End Property
    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(value As String)
            m_Prompt_For_Price_YN = value
        End Set
    End Property
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(value As String)
            m_POS_Discountable_YN = value
        End Set
    End Property
    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(value As String)
            m_Variable_Weight_YN = value
        End Set
    End Property
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(value As String)
            m_Food_Stamps_YN = value
        End Set
    End Property
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(value As String)
            m_Rain_Check_YN = value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            m_UPC_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Distinct from UPC_TX, and assigning this property does not update the other.
    ''' </summary>
    Public Property UPC() As String
        Get
            Return m_UPC
        End Get
        Set(value As String)
            m_UPC = value
        End Set
    End Property
    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(value As String)
            m_Color = value
        End Set
    End Property
    Public Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(value As String)
            m_ItemType = value
        End Set
    End Property
    Public Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(value As String)
            m_Override_Desc_YN = value
        End Set
    End Property
    Public Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(value As String)
            m_Scale_Desc_TX = value
        End Set
    End Property
    Public Property Wrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Wrapped_Tare_Wght_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Wrapped_Tare_Wght_NR = value
        End Set
    End Property
    Public Property Unwrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Unwrapped_Tare_Wght_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Unwrapped_Tare_Wght_NR = value
        End Set
    End Property
    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(value As String)
            m_Ingredients_TX = value
        End Set
    End Property
    Public Property Dept_Num_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_Num_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Dept_Num_ID = value
        End Set
    End Property
    Public Property Ingredients_ID() As Nullable(Of Decimal)
        Get
            Return m_Ingredients_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ingredients_ID = value
        End Set
    End Property
    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(value As String)
            m_Shelf_Life_TX = value
        End Set
    End Property
    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(value As String)
            m_Product_Life_TX = value
        End Set
    End Property
    Public Property Invatron_Code_TX() As String
        Get
            Return m_Invatron_Code_TX
        End Get
        Set(value As String)
            m_Invatron_Code_TX = value
        End Set
    End Property
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(value As String)
            m_Discontinued_YN = value
        End Set
    End Property
    ''' <summary>
    ''' TransmitToScale_YN shares its name and string type with the batch detail class's property,
    ''' so a value copies across unchanged, including Nothing.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(value As String)
            m_TransmitToScale_YN = value
        End Set
    End Property
    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(value As String)
            m_CalculateQtyFromPrice_YN = value
        End Set
    End Property
    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(value As String)
            m_SendSpecialPrices_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Stored unmodified; the class does not parse it or check it against Ref_Custom_ID.
    ''' </summary>
    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(value As String)
            m_Custom = value
        End Set
    End Property
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            m_Unit_Name_TX = value
        End Set
    End Property
    Public Property Deposit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Deposit_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Deposit_Item_ID = value
        End Set
    End Property
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax1_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Tax1_ID = value
        End Set
    End Property
    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax2_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Tax2_ID = value
        End Set
    End Property
    Public Property Tax3_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax3_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Tax3_ID = value
        End Set
    End Property
    Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ref_Custom_ID = value
        End Set
    End Property
    Public Property Reg_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Price_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Reg_Price_NR = value
        End Set
    End Property
    Public Property Inventory_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Inventory_Qty_NR = value
        End Set
    End Property
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(value As String)
            m_PLU_TX = value
        End Set
    End Property
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property
    ''' <summary>
    ''' As a nullable Decimal, an unset count is Nothing. Code that adds to it without
    ''' GetValueOrDefault keeps getting Nothing, because VB arithmetic with a Nothing operand
    ''' returns Nothing.
    ''' </summary>
    Public Property DupPluCount_NR() As Nullable(Of Decimal)
        Get
            Return m_DupPluCount_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_DupPluCount_NR = value
        End Set
    End Property
    Public Property Label_Format_TX() As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(value As String)
            m_Label_Format_TX = value
        End Set
    End Property
    Public Property Force_Tare_YN() As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(value As String)
            m_Force_Tare_YN = value
        End Set
    End Property
    Public Property Product_Group_TX() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(value As String)
            m_Product_Group_TX = value
        End Set
    End Property
    Public Property Label_Format2_TX() As String
        Get
            Return m_Label_Format2_TX
        End Get
        Set(value As String)
            m_Label_Format2_TX = value
        End Set
    End Property
    Public Property Serving_Size_Name_TX() As String
        Get
            Return m_Serving_Size_Name_TX
        End Get
        Set(value As String)
            m_Serving_Size_Name_TX = value
        End Set
    End Property
    Public Property Serving_Size_Per_Container_TX() As String
        Get
            Return m_Serving_Size_Per_Container_TX
        End Get
        Set(value As String)
            m_Serving_Size_Per_Container_TX = value
        End Set
    End Property
    Public Property Force_Product_Life_YN() As String
        Get
            Return m_Force_Product_Life_YN
        End Get
        Set(value As String)
            m_Force_Product_Life_YN = value
        End Set
    End Property
    Public Property Force_Shelf_Life_YN() As String
        Get
            Return m_Force_Shelf_Life_YN
        End Get
        Set(value As String)
            m_Force_Shelf_Life_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Like every setter here, this one records the value only, and it neither reads nor changes
    ''' Mod_DT or HasChanges.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
