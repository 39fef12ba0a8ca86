''' <summary>
''' The Serializable attribute makes a field-based formatter write every private field by name,
''' including the m_ fields below and the hidden backing fields of the auto-implemented properties.
''' Renaming, removing or retyping any of them changes which stored copies can be read back. Every
''' field type must itself be serializable; String, Decimal?, Date?, Guid and Boolean all are.
''' </summary>
<Serializable()>
Public Class dtoV_ItemLocator
    ''' <summary>
    ''' Each m_ field in this class is read and written only by its own property's getter and
    ''' setter. No property reads another field or derives one value from another, so the object
    ''' holds no cached or computed state. The declarations have no initializers, so a field holds
    ''' Nothing (or False for the Booleans) until something assigns it.
    ''' </summary>
    Private m_Item_ID As Decimal?
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Dept_ID As Decimal?
    Private m_Category_ID As Decimal?
    Private m_Sub_Category_ID As Decimal?
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Ref_Unit_CD As Decimal?
    Private m_Color_ID As Decimal?
    Private m_Mfg_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' Tax_YN has no tie to the six Tax1_ID to Tax6_ID slots. A record can carry a Tax_YN value
    ''' while every slot is Nothing, or the reverse. Code deciding whether tax applies has to choose
    ''' which of these it trusts.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Parent_Item_ID As Decimal?
    Private m_Rain_Check_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Activ_YN As String
    Private m_UPC_TX As String
    Private m_Color As String
    Private m_ItemType As String
    Private m_Dept As String
    Private m_Category As String
    Private m_Sub_Category As String
    ''' <summary>
    ''' Decimal keeps the scale it was given, so 2.5 and 2.50 compare equal with = but format
    ''' differently with ToString. The setter stores the value unrounded, whatever its number of
    ''' decimal places.
    ''' </summary>
    Private m_Reg_Price_NR As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_Last_Price_Change_DT As Date?
    Private m_UPC As String
    ''' <summary>
    ''' m_AutoSku is stored only through its setter. No code here fills it from Item_ID, UPC or any
    ''' other field.
    ''' </summary>
    Private m_AutoSku As String
    Private m_Vendor_ID As Decimal?
    Private m_Vendor_Part_No As String
    ''' <summary>
    ''' m_Min_Qty_Nr is an explicit m_ field, while Order_Min_Nr further down is an auto-implemented
    ''' property with its own hidden backing field. They are unrelated storage, so a value set on
    ''' one is not visible through the other.
    ''' </summary>
    Private m_Min_Qty_Nr As Decimal?
    Private m_Invoice_Qty As Decimal?
    Private m_PrimaryCaseOrder_Qty As Decimal?
    Private m_Custom As String
    Private m_Unit_Name_TX As String
    Private m_Mfg_Type_Name_TX As String
    Private m_Mfg_Type_CD As Decimal?
    Private m_Deposit_Item_ID As Decimal?
    Private m_Tax1_ID As Decimal?
    Private m_Tax2_ID As Decimal?
    Private m_Tax3_ID As Decimal?
    Private m_Tax4_ID As Decimal?
    Private m_Tax5_ID As Decimal?
    Private m_Tax6_ID As Decimal?
    Private m_Ref_Custom_ID As Decimal?
    Private m_Inventory_Qty_NR As Decimal?
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_PLU_TX As String
    Private m_Scale_Desc_TX As String
    Private m_Override_Desc_YN As String
    Private m_Wrapped_Tare_Wght_NR As Decimal?
    Private m_Unwrapped_Tare_Wght_NR As Decimal?
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As Decimal?
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Web_Item_YN As String
    Private m_Web_Deactivate_YN As String
    Private m_Ref_Web_Category_ID As Decimal?
    Private m_Web_Category_Num_TX As String
    Private m_WebCatName As String
    Private m_Web_Link_ID As Decimal?
    ''' <summary>
    ''' m_Cost_NR and the auto-implemented Catalog_Cost_NR are stored in different ways. Renaming
    ''' m_Cost_NR changes a serialized field name directly, while Catalog_Cost_NR's stored name
    ''' follows the property name.
    ''' </summary>
    Private m_Cost_NR As Decimal?
    Private m_LastCount_DT As Date?
    Private m_Store_Ingredients_TX As String
    Private m_Last_Sale_DT As Date?
    Private m_Web_Inventory_Item_ID As String
    Private m_Website_Title_TX As String
    Private m_Website_Handle_TX As String
    Private m_Shipping_Weight_NR As Decimal?
    Private m_Ref_Web_Template_ID As Decimal?
    Private m_Ship_Length_NR As Decimal?
    Private m_Ship_Width_NR As Decimal?
    Private m_Ship_Height_NR As Decimal?
    Private m_SEO_Title_TX As String
    Private m_SEO_Desc_TX As String
    Private m_Web_Desc_TX As String
    ''' <summary>
    ''' Web_Variant_Item_ID and Parent_Item_ID are plain values with no link to Item_ID. Nothing
    ''' stops them from equalling it.
    ''' </summary>
    Private m_Web_Variant_Item_ID As Decimal?
    Private m_Label_Format_TX As String
    Private m_Label_Format2_TX As String
    Private m_Product_Group_TX As String
    ''' <summary>
    ''' Case_Qty_NR and PrimaryCaseOrder_Qty are separate fields, and setting one never updates the
    ''' other.
    ''' </summary>
    Private m_Case_Qty_NR As Decimal?
    Private m_Serialize_YN As String
    ''' <summary>
    ''' OriginalMod_DT is a separate field from m_Mod_DT, so the two values are serialized and kept
    ''' independently.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    ''' <summary>
    ''' Nothing in this class generates this value. It stays unassigned until a caller sets it, and
    ''' it is serialized with the other fields.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' These three Booleans are serialized along with the data fields, so a stored copy keeps its
    ''' inserted, changed and deleted markers when it is read back.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

	''' <summary>
	''' VB stores an auto-implemented property in a hidden field named with a leading underscore,
	''' for example _Order_Min_Nr. That name is what gets serialized, so renaming one of these six,
	''' or expanding it onto an m_ field, changes the stored field name.
	''' </summary>
	Public Property Order_Min_Nr() As Decimal?
	''' <summary>
	''' No check ties this to Order_Min_Nr, so a maximum below the minimum is stored as given.
	''' </summary>
	Public Property Order_Max_Nr() As Decimal?
	''' <summary>
	''' Catalog_Cost_NR has compiler-generated accessors with no logic, so any value, including a
	''' negative one or Nothing, is stored as given.
	''' </summary>
	Public Property Catalog_Cost_NR() As Decimal?
	''' <summary>
	''' Warehouse_ID holds a single nullable ID, so one record describes at most one warehouse at a
	''' time.
	''' </summary>
	Public Property Warehouse_ID() As Decimal?
	''' <summary>
	''' If either MinMax bound is Nothing, a test such as d &gt;= MinMax_Start_Date evaluates to
	''' Nothing, and an If treats that as False. With the start Nothing and d set to any date, such
	''' a range check fails rather than counting as open-ended.
	''' </summary>
	Public Property MinMax_Start_Date() As Date?
	''' <summary>
	''' MinMax_End_Date is not compared with MinMax_Start_Date, so an end before the start is
	''' accepted.
	''' </summary>
	Public Property MinMax_End_Date() As Date?

    ''' <summary>
    ''' Guid is a value type, so the getter hands back a copy and changing that copy cannot alter
    ''' the stored value. Two records given the same Guid compare equal with =, and nothing here
    ''' prevents duplicates.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are independent. Setting one never clears another, so a
    ''' record can carry any combination and the code reading it decides which takes precedence.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            ' Setting IsInserted does not assign Item_ID. A record marked inserted can still
            ' report Item_ID as Nothing until a caller sets it.
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No other setter in this class touches HasChanges. Assigning Name_TX, Reg_Price_NR or any
    ''' other property leaves it as it was, so code that edits a record must raise it itself.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Setting IsDeleted to True clears no other field. Every value stays readable and is still
    ''' serialized, so a deleted record keeps its full contents.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property


    ''' <summary>
    ''' Decimal? lets a record exist before it has an ID. Nothing and 0 are distinct values here and
    ''' must not be treated as the same.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            ' In VB, comparing two Decimal? values with = gives Nothing when either side is
            ' Nothing, and an If treats that as False. Two unsaved records whose Item_ID is
            ' Nothing therefore never match by ID. For example, Nothing = Nothing yields Nothing,
            ' and the If branch is skipped.
            Return m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' The setter keeps the string exactly as passed, with no trimming, case change or
            ' length limit. An empty string and Nothing stay distinct, and text longer than any
            ' storage column is accepted here.
            m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Desc_TX, Scale_Desc_TX, Web_Desc_TX and SEO_Desc_TX are four separate strings. Setting one
    ''' never fills or overwrites the others.
    ''' </summary>
    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal value As String)
            m_Desc_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Dept_ID and the Dept name are separate fields, and changing the ID never refreshes the name.
    ''' The same holds for Category_ID and Category, Sub_Category_ID and Sub_Category, and Color_ID
    ''' and Color. Each pair can disagree unless both halves are set.
    ''' </summary>
    Public Property Dept_ID() As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID() As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID() As Decimal?
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            m_Size_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Ref_Unit_CD and Unit_Name_TX are stored separately, so changing the code leaves the unit
    ''' name as it was. Both must be set together to stay consistent.
    ''' </summary>
    Public Property Ref_Unit_CD() As Decimal?
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal value As Decimal?)
            m_Ref_Unit_CD = value
        End Set
    End Property

    Public Property Color_ID() As Decimal?
        Get
            Return m_Color_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Color_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Mfg_ID, Mfg_Type_CD and Mfg_Type_Name_TX are three unrelated slots. Changing Mfg_Type_CD
    ''' does not refresh Mfg_Type_Name_TX, and neither depends on Mfg_ID.
    ''' </summary>
    Public Property Mfg_ID() As Decimal?
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Mfg_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Vendor_Name_TX is not looked up from Vendor_ID, and Vendor_Part_No is not checked against
    ''' either. All three can disagree unless the caller sets them together.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal value As String)
            m_Image_Url_TX = value
        End Set
    End Property

    ''' <summary>
    ''' The _YN properties are plain strings. Any text or Nothing is kept as is, so readers must
    ''' cope with values other than a single flag character.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            m_Tax_YN = value
        End Set
    End Property

    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal value As String)
            m_Fract_YN = value
        End Set
    End Property

    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal value As String)
            m_Prompt_For_Price_YN = value
        End Set
    End Property

    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            m_POS_Discountable_YN = value
        End Set
    End Property

    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal value As String)
            m_Variable_Weight_YN = value
        End Set
    End Property

    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            m_Food_Stamps_YN = value
        End Set
    End Property

    Public Property Parent_Item_ID() As Decimal?
        Get
            Return m_Parent_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Parent_Item_ID = value
        End Set
    End Property

    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal value As String)
            m_Rain_Check_YN = value
        End Set
    End Property

    ''' <summary>
    ''' None of the audit setters stamp a user or a time. Creat_BY, Creat_DT, Mod_BY and Mod_DT hold
    ''' only what callers assign, so a record edited through these properties keeps its old audit
    ''' values until a caller replaces them.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Date? keeps "not set" (Nothing) distinct from any real date, including Date.MinValue.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Date equality compares ticks and ignores Kind. A local value and a UTC value with the same
    ''' ticks compare equal even though they name different moments, and the setter stores the value
    ''' without converting it.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Activ_YN and Discontinued_YN are independent strings. A record can hold values in both that
    ''' look contradictory, and no setter reconciles them.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            m_UPC_TX = value
        End Set
    End Property

    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal value As String)
            m_Color = value
        End Set
    End Property

    Public Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(ByVal value As String)
            m_ItemType = value
        End Set
    End Property

    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            m_Dept = value
        End Set
    End Property

    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            m_Category = value
        End Set
    End Property

    Public Property Sub_Category() As String
        Get
            Return m_Sub_Category
        End Get
        Set(ByVal value As String)
            m_Sub_Category = value
        End Set
    End Property

    ''' <summary>
    ''' Reg_Price_NR, Amnt_NR, Cost_NR and Catalog_Cost_NR are stored separately. No property here
    ''' computes one from another.
    ''' </summary>
    Public Property Reg_Price_NR() As Decimal?
        Get
            Return m_Reg_Price_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Reg_Price_NR = value
        End Set
    End Property

    Public Property Amnt_NR() As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Last_Price_Change_DT is not updated when Reg_Price_NR or Amnt_NR is assigned. It changes
    ''' only when a caller sets it directly.
    ''' </summary>
    Public Property Last_Price_Change_DT() As Date?
        Get
            Return m_Last_Price_Change_DT
        End Get
        Set(ByVal value As Date?)
            m_Last_Price_Change_DT = value
        End Set
    End Property

    ''' <summary>
    ''' UPC and UPC_TX are two independent strings. Setting one leaves the other unchanged.
    ''' </summary>
    Public Property UPC() As String
        Get
            Return m_UPC
        End Get
        Set(ByVal value As String)
            m_UPC = value
        End Set
    End Property

    Public Property AutoSku() As String
        Get
            Return m_AutoSku
        End Get
        Set(ByVal value As String)
            m_AutoSku = value
        End Set
    End Property

    Public Property Vendor_ID() As Decimal?
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Vendor_ID = value
        End Set
    End Property

    Public Property Vendor_Part_No() As String
        Get
            Return m_Vendor_Part_No
        End Get
        Set(ByVal value As String)
            m_Vendor_Part_No = value
        End Set
    End Property

    Public Property Min_Qty_Nr() As Decimal?
        Get
            Return m_Min_Qty_Nr
        End Get
        Set(ByVal value As Decimal?)
            m_Min_Qty_Nr = value
        End Set
    End Property

    ''' <summary>
    ''' Dividing by a case quantity follows VB's rules for nullable values. With Invoice_Qty 24 and
    ''' Case_Qty_NR 12 the result is 2. With Case_Qty_NR 0 the Decimal division throws
    ''' DivideByZeroException. With Case_Qty_NR Nothing the result is Nothing, and no exception is
    ''' thrown.
    ''' </summary>
    Public Property Invoice_Qty() As Decimal?
        Get
            Return m_Invoice_Qty
        End Get
        Set(ByVal value As Decimal?)
            m_Invoice_Qty = value
        End Set
    End Property

    Public Property PrimaryCaseOrder_Qty() As Decimal?
        Get
            Return m_PrimaryCaseOrder_Qty
        End Get
        Set(ByVal value As Decimal?)
            m_PrimaryCaseOrder_Qty = value
        End Set
    End Property

    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(ByVal value As String)
            m_Custom = value
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            m_Unit_Name_TX = value
        End Set
    End Property

    Public Property Mfg_Type_Name_TX() As String
        Get
            Return m_Mfg_Type_Name_TX
        End Get
        Set(ByVal value As String)
            m_Mfg_Type_Name_TX = value
        End Set
    End Property

    Public Property Mfg_Type_CD() As Decimal?
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(ByVal value As Decimal?)
            m_Mfg_Type_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Deposit_Item_ID is a plain value, not an object reference. Nothing checks that it names an
    ''' existing item or that it differs from Item_ID.
    ''' </summary>
    Public Property Deposit_Item_ID() As Decimal?
        Get
            Return m_Deposit_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Deposit_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Tax1_ID through Tax6_ID are independent nullable slots. Nothing in one implies nothing about
    ''' the others, and no setter compares them, so the same ID can appear in more than one slot.
    ''' </summary>
    Public Property Tax1_ID() As Decimal?
        Get
            Return m_Tax1_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax1_ID = value
        End Set
    End Property

    Public Property Tax2_ID() As Decimal?
        Get
            Return m_Tax2_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax2_ID = value
        End Set
    End Property

    Public Property Tax3_ID() As Decimal?
        Get
            Return m_Tax3_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax3_ID = value
        End Set
    End Property

    Public Property Tax4_ID() As Decimal?
        Get
            Return m_Tax4_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax4_ID = value
        End Set
    End Property

    Public Property Tax5_ID() As Decimal?
        Get
            Return m_Tax5_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax5_ID = value
        End Set
    End Property

    Public Property Tax6_ID() As Decimal?
        Get
            Return m_Tax6_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax6_ID = value
        End Set
    End Property

    Public Property Ref_Custom_ID() As Decimal?
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Ref_Custom_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal? puts no range on this, so negative and fractional quantities are stored as given.
    ''' </summary>
    Public Property Inventory_Qty_NR() As Decimal?
        Get
            Return m_Inventory_Qty_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Inventory_Qty_NR = value
        End Set
    End Property

    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal value As String)
            m_Discontinued_YN = value
        End Set
    End Property

    ''' <summary>
    ''' TransmitToScale_YN is not checked against PLU_TX, Scale_Desc_TX or the tare weights. A
    ''' record can be flagged for the scale while those fields are Nothing.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal value As String)
            m_TransmitToScale_YN = value
        End Set
    End Property

    ''' <summary>
    ''' CalculateQtyFromPrice_YN, Variable_Weight_YN and Fract_YN are stored independently. No
    ''' setter checks how they combine.
    ''' </summary>
    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal value As String)
            m_CalculateQtyFromPrice_YN = value
        End Set
    End Property

    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal value As String)
            m_SendSpecialPrices_YN = value
        End Set
    End Property

    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal value As String)
            m_PLU_TX = value
        End Set
    End Property

    Public Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(ByVal value As String)
            m_Scale_Desc_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Storing Override_Desc_YN does not change what Scale_Desc_TX or Desc_TX return. Each getter
    ''' returns its own stored text, and choosing between them happens outside this class.
    ''' </summary>
    Public Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(ByVal value As String)
            m_Override_Desc_YN = value
        End Set
    End Property

    ''' <summary>
    ''' The tare weights accept any Decimal?, including negatives. No check makes the wrapped weight
    ''' differ from or exceed the unwrapped weight.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR() As Decimal?
        Get
            Return m_Wrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Wrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Unwrapped_Tare_Wght_NR() As Decimal?
        Get
            Return m_Unwrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Unwrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal value As String)
            m_Ingredients_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Ingredients_ID, Ingredients_TX and Store_Ingredients_TX are separate values. Setting the ID
    ''' does not load or clear either text.
    ''' </summary>
    Public Property Ingredients_ID() As Decimal?
        Get
            Return m_Ingredients_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Ingredients_ID = value
        End Set
    End Property

    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal value As String)
            m_Shelf_Life_TX = value
        End Set
    End Property

    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal value As String)
            m_Product_Life_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Web_Item_YN and Web_Deactivate_YN are independent. A record can carry a value in both at
    ''' once, and the code reading them decides which wins.
    ''' </summary>
    Public Property Web_Item_YN() As String
        Get
            Return m_Web_Item_YN
        End Get
        Set(ByVal value As String)
            m_Web_Item_YN = value
        End Set
    End Property

    Public Property Web_Deactivate_YN() As String
        Get
            Return m_Web_Deactivate_YN
        End Get
        Set(ByVal value As String)
            m_Web_Deactivate_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Ref_Web_Category_ID, Web_Category_Num_TX and WebCatName are three separate slots for the web
    ''' category. Changing the ID refreshes neither the number text nor the name.
    ''' </summary>
    Public Property Ref_Web_Category_ID() As Decimal?
        Get
            Return m_Ref_Web_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Ref_Web_Category_ID = value
        End Set
    End Property

    Public Property Web_Category_Num_TX() As String
        Get
            Return m_Web_Category_Num_TX
        End Get
        Set(ByVal value As String)
            m_Web_Category_Num_TX = value
        End Set
    End Property

    Public Property WebCatName() As String
        Get
            Return m_WebCatName
        End Get
        Set(ByVal value As String)
            m_WebCatName = value
        End Set
    End Property

    Public Property Web_Link_ID() As Decimal?
        Get
            Return m_Web_Link_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Web_Link_ID = value
        End Set
    End Property

    Public Property Cost_NR() As Decimal?
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Cost_NR = value
        End Set
    End Property

    ''' <summary>
    ''' LastCount_DT is not moved when Inventory_Qty_NR changes, so the count date and the quantity
    ''' can come from different moments.
    ''' </summary>
    Public Property LastCount_DT() As Date?
        Get
            Return m_LastCount_DT
        End Get
        Set(ByVal value As Date?)
            m_LastCount_DT = value
        End Set
    End Property

    Public Property Store_Ingredients_TX() As String
        Get
            Return m_Store_Ingredients_TX
        End Get
        Set(ByVal value As String)
            m_Store_Ingredients_TX = value
        End Set
    End Property

    Public Property Last_Sale_DT() As Date?
        Get
            Return m_Last_Sale_DT
        End Get
        Set(ByVal value As Date?)
            m_Last_Sale_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Web_Inventory_Item_ID is a String, unlike the Decimal? IDs around it, so comparisons are
    ''' textual. For example, "0012" and "12" are different values here, while 12D and 12.0D compare
    ''' equal as Decimal.
    ''' </summary>
    Public Property Web_Inventory_Item_ID() As String
        Get
            Return m_Web_Inventory_Item_ID
        End Get
        Set(ByVal value As String)
            m_Web_Inventory_Item_ID = value
        End Set
    End Property

    Public Property Website_Title_TX() As String
        Get
            Return m_Website_Title_TX
        End Get
        Set(ByVal value As String)
            m_Website_Title_TX = value
        End Set
    End Property

    Public Property Website_Handle_TX() As String
        Get
            Return m_Website_Handle_TX
        End Get
        Set(ByVal value As String)
            m_Website_Handle_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Shipping weight and the three dimensions are independent nullable values. In VB arithmetic
    ''' on nullable values, any operand that is Nothing makes the result Nothing. Length 10, width 5
    ''' and height Nothing multiply to Nothing, not 50 or 0.
    ''' </summary>
    Public Property Shipping_Weight_NR() As Decimal?
        Get
            Return m_Shipping_Weight_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Shipping_Weight_NR = value
        End Set
    End Property

    Public Property Ref_Web_Template_ID() As Decimal?
        Get
            Return m_Ref_Web_Template_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Ref_Web_Template_ID = value
        End Set
    End Property

    Public Property Ship_Length_NR() As Decimal?
        Get
            Return m_Ship_Length_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Ship_Length_NR = value
        End Set
    End Property

    Public Property Ship_Width_NR() As Decimal?
        Get
            Return m_Ship_Width_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Ship_Width_NR = value
        End Set
    End Property

    Public Property Ship_Height_NR() As Decimal?
        Get
            Return m_Ship_Height_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Ship_Height_NR = value
        End Set
    End Property

    Public Property SEO_Title_TX() As String
        Get
            Return m_SEO_Title_TX
        End Get
        Set(ByVal value As String)
            m_SEO_Title_TX = value
        End Set
    End Property

    Public Property SEO_Desc_TX() As String
        Get
            Return m_SEO_Desc_TX
        End Get
        Set(ByVal value As String)
            m_SEO_Desc_TX = value
        End Set
    End Property

    Public Property Web_Desc_TX() As String
        Get
            Return m_Web_Desc_TX
        End Get
        Set(ByVal value As String)
            m_Web_Desc_TX = value
        End Set
    End Property

    Public Property Web_Variant_Item_ID() As Decimal?
        Get
            Return m_Web_Variant_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Web_Variant_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Label_Format_TX and Label_Format2_TX are separate strings. Neither getter falls back to the
    ''' other when its own value is Nothing.
    ''' </summary>
    Public Property Label_Format_TX() As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(ByVal value As String)
            m_Label_Format_TX = value
        End Set
    End Property

    Public Property Label_Format2_TX() As String
        Get
            Return m_Label_Format2_TX
        End Get
        Set(ByVal value As String)
            m_Label_Format2_TX = value
        End Set
    End Property

    Public Property Product_Group_TX() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(ByVal value As String)
            m_Product_Group_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Zero and Nothing are both accepted for the case quantities, so any division by them must
    ''' check first.
    ''' </summary>
    Public Property Case_Qty_NR() As Decimal?
        Get
            Return m_Case_Qty_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Case_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Serialize_YN is an ordinary string that no member of this class reads. With a field-based
    ''' formatter, the Serializable attribute decides what is written, and this value is written
    ''' like any other field.
    ''' </summary>
    Public Property Serialize_YN() As String
        Get
            Return m_Serialize_YN
        End Get
        Set(ByVal value As String)
            m_Serialize_YN = value
        End Set
    End Property


    ''' <summary>
    ''' This is kept apart from Mod_DT. Assigning Mod_DT never copies into this field, so it keeps
    ''' whatever value it was given until a caller replaces it.
    ''' </summary>
    Public Property OriginalMod_DT() As Date?
        Get
            ' Comparing Mod_DT = OriginalMod_DT gives Nothing when either side is Nothing, so an
            ' If on that result takes the False branch. Nullable.Equals treats two Nothing values
            ' as equal instead, which gives a different outcome for a record where both are unset.
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
