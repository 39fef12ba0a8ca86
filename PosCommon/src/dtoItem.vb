''' <summary>
''' Holds one item record as a serializable bag of values. Each private m_ field backs one public
''' property whose getter returns the field and whose setter stores the given value unchanged, with
''' no validation, defaulting or side effects. Keys, amounts and sizes are Decimal?, timestamps are
''' Date?, and text and _YN flags are String, so Nothing stands for an unset value throughout. Four
''' members outside the record data, DtoGUID, IsInserted, HasChanges and IsDeleted, carry
''' per-instance tracking state that the class never updates on its own. Callers set and read those
''' flags explicitly, and the class requires no order of calls.
''' </summary>
<System.Serializable()> _
Public Class dtoItem
	''' <summary>
	''' Nullable key: Nothing means no value at all, which differs from 0. The constructor never
	''' assigns it, so a new instance has no Item_ID until a caller sets one.
	''' </summary>
	Private m_Item_ID As Decimal?
	''' <summary>
	''' String fields start as Nothing rather than holding any text, so code reading Name_TX,
	''' Desc_TX and the other _TX members must allow for Nothing.
	''' </summary>
	Private m_Name_TX As String
	Private m_Desc_TX As String
	Private m_Category_ID As Decimal?
	Private m_Sub_Category_ID As Decimal?
	Private m_Style_TX As String
	Private m_Size_TX As String
	''' <summary>
	''' Ref_Unit_CD is Decimal?, while Ref_Item_CD below is String. The two _CD members cannot be
	''' assigned to each other without a conversion.
	''' </summary>
	Private m_Ref_Unit_CD As Decimal?
	Private m_Color_ID As Decimal?
	Private m_Mfg_ID As Decimal?
	Private m_Ref_Item_CD As String
	Private m_Ref_Custom_ID As Decimal?
	Private m_Image_Url_TX As String
	''' <summary>
	''' Every _YN member in this class is a String. The class accepts any text, including Nothing,
	''' and neither checks nor normalises case or spacing, so each caller decides how to compare the
	''' values.
	''' </summary>
	Private m_Tax_YN As String
	Private m_Fract_YN As String
	Private m_Prompt_For_Price_YN As String
	Private m_POS_Discountable_YN As String
	Private m_Variable_Weight_YN As String
	Private m_Food_Stamps_YN As String
	Private m_Rain_Check_YN As String
	''' <summary>
	''' Creat_DT, Creat_BY, Mod_DT and Mod_BY are plain stored values. Nothing in this class stamps
	''' them when another property changes, so they stay as assigned.
	''' </summary>
	Private m_Creat_DT As Date?
	Private m_Creat_BY As String
	Private m_Mod_DT As Date?
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Deposit_Item_ID As Decimal?
	''' <summary>
	''' Tax1_ID to Tax3_ID, together with Tax4_ID to Tax6_ID further down, are six independent
	''' nullable slots rather than a collection. The class does not order them, remove duplicates or
	''' require the lower slots to be filled first.
	''' </summary>
	Private m_Tax1_ID As Decimal?
	Private m_Tax2_ID As Decimal?
	Private m_Tax3_ID As Decimal?
	Private m_Discontinued_YN As String
	Private m_TransmitToScale_YN As String
	Private m_CalculateQtyFromPrice_YN As String
	Private m_SendSpecialPrices_YN As String
	''' <summary>
	''' PLU_TX holds text, so its characters are kept exactly as given; for example "0042" stays
	''' "0042", whereas a numeric type would store 42.
	''' </summary>
	Private m_PLU_TX As String
	Private m_Override_Desc_YN As String
	Private m_Scale_Desc_TX As String
	''' <summary>
	''' The wrapped and unwrapped tare weights are separate Decimal? values. The class relates
	''' neither to the other and applies no range or sign check.
	''' </summary>
	Private m_Wrapped_Tare_Wght_NR As Decimal?
	Private m_Unwrapped_Tare_Wght_NR As Decimal?
	''' <summary>
	''' Ingredients_TX and Ingredients_ID are stored side by side, and nothing here keeps one
	''' consistent with the other or with Store_Ingredients_TX.
	''' </summary>
	Private m_Ingredients_TX As String
	Private m_Ingredients_ID As Decimal?
	Private m_Shelf_Life_TX As String
	Private m_Product_Life_TX As String
	Private m_Dept_Num_ID As Decimal?
	Private m_Target_Margin_NR As Decimal?
	Private m_Store_Ingredients_TX As String
	Private m_Store_Name_TX As String
	Private m_No_Name_Overwrite_YN As String
	Private m_No_Ingredients_Overwrite_YN As String
	Private m_Label_Format_TX As String
	Private m_Update_Base_Case_Costs_YN As String
	Private m_Auto_Update_Cost_YN As String
	Private m_Force_Tare_YN As String
	Private m_Web_Item_YN As String
	Private m_Ref_Web_Category_ID As Decimal?
	Private m_Prompt_For_Description_YN As String
	Private m_Serving_Size_Per_Container_TX As String
	Private m_Serving_Size_Name_TX As String
	Private m_Label_Format2_TX As String
	''' <summary>
	''' Web_Link_ID is Decimal? here but String in dtoItemImage, so moving a value between the two
	''' classes needs a conversion.
	''' </summary>
	Private m_Web_Link_ID As Decimal?
	Private m_Serialize_YN As String
	Private m_Master_Mfg_Template_ID As Decimal?
	Private m_Tax4_ID As Decimal?
	Private m_Tax5_ID As Decimal?
	Private m_Tax6_ID As Decimal?
	''' <summary>
	''' StoreLiveCloud_Item_ID is a separate nullable value from Item_ID. Setting one never changes
	''' the other.
	''' </summary>
	Private m_StoreLiveCloud_Item_ID As Decimal?
	Private m_StoreLiveCloud_LastLocalUpdate_DT As Date?
	Private m_Web_Inventory_Item_ID As String
	Private m_Website_Title_TX As String
	Private m_Website_Handle_TX As String
	Private m_Shipping_Weight_NR As Decimal?
	Private m_Ref_Web_Template_ID As Decimal?
	''' <summary>
	''' Length, width and height are three unrelated Decimal? fields. Nothing here derives a volume
	''' from them or checks that they are positive.
	''' </summary>
	Private m_Ship_Length_NR As Decimal?
	Private m_Ship_Width_NR As Decimal?
	Private m_Ship_Height_NR As Decimal?
	Private m_SEO_Title_TX As String
	Private m_SEO_Desc_TX As String
	Private m_Web_Desc_TX As String
	Private m_Depreciation_Item_YN As String
	Private m_Desc_Font_Size_NR As Decimal?
	Private m_Ingredient_Font_Size_NR As Decimal?
	Private m_Web_Variant_Item_ID As Decimal?
	Private m_Force_Shelf_Life_YN As String
	Private m_Force_Product_Life_YN As String
	Private m_Tax_Category_Code_ID As Decimal?
	Private m_DeleteFromScale_YN As String
	Private m_Nutrition_Facts_ID As Decimal?
	Private m_Dont_Send_Nutrifacts_YN As String
	Private m_Store_Catalog_ID As Decimal?
	Private m_Parent_Item_ID As Decimal?
	Private m_Show_Description_On_Invoice_YN As String
	Private m_Web_Deactivate_YN As String
	''' <summary>
	''' EBMS_GUID is a String, unlike the Guid-typed DtoGUID, so no GUID format is enforced on what
	''' is stored.
	''' </summary>
	Private m_EBMS_GUID As String
	''' <summary>
	''' OriginalMod_DT is stored independently of Mod_DT, and assigning either one leaves the other
	''' as it was.
	''' </summary>
	Private m_OriginalMod_DT As Date?

	''' <summary>
	''' Because the class is Serializable, these tracking fields are private instance fields like
	''' the record data. They therefore travel with the record through .NET runtime serialization,
	''' so the flags and the Guid survive a round trip.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' All three Booleans start False. No data property setter touches them, so they change only
	''' through their own properties.
	''' </summary>
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	''' <summary>
	''' Assigns nothing, so every field keeps its type default: Nothing for String, Decimal? and
	''' Date?, False for the Booleans, and the default Guid until DtoGUID is set.
	''' </summary>
	Public Sub New()
	End Sub


	''' <summary>
	''' Guid is a value type, so the getter hands back a copy. Changing that copy does not change
	''' the stored DtoGUID; reassign the property instead.
	''' </summary>
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	''' <summary>
	''' The three tracking flags are independent. The class does not stop IsInserted, HasChanges and
	''' IsDeleted from all being True at once.
	''' </summary>
	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(value As Boolean)
			m_IsInserted = value
		End Set
	End Property

	''' <summary>
	''' Assigning Name_TX or any other data property does not raise this flag. Code that relies on
	''' HasChanges must set it itself after editing values.
	''' </summary>
	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(value As Boolean)
			m_HasChanges = value
		End Set
	End Property

	''' <summary>
	''' Setting IsDeleted only stores the flag. The record's other values stay intact and readable.
	''' </summary>
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(value As Boolean)
			m_IsDeleted = value
		End Set
	End Property

	''' <summary>
	''' The getter returns the nullable as stored. If it is Nothing, reading Item_ID.Value throws
	''' InvalidOperationException, so check HasValue or use GetValueOrDefault first.
	''' </summary>
	Public Property Item_ID() As Decimal?
		Get
			Return m_Item_ID
		End Get
		Set(value As Decimal?)
			m_Item_ID = value
		End Set
	End Property

	''' <summary>
	''' The setter stores the string reference it receives. .NET strings are immutable, so later
	''' changes elsewhere cannot alter the stored name.
	''' </summary>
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

	Public Property Category_ID() As Decimal?
		Get
			Return m_Category_ID
		End Get
		Set(value As Decimal?)
			m_Category_ID = value
		End Set
	End Property

	Public Property Sub_Category_ID() As Decimal?
		Get
			Return m_Sub_Category_ID
		End Get
		Set(value As Decimal?)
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

	Public Property Ref_Unit_CD() As Decimal?
		Get
			Return m_Ref_Unit_CD
		End Get
		Set(value As Decimal?)
			m_Ref_Unit_CD = value
		End Set
	End Property

	Public Property Color_ID() As Decimal?
		Get
			Return m_Color_ID
		End Get
		Set(value As Decimal?)
			m_Color_ID = value
		End Set
	End Property

	Public Property Mfg_ID() As Decimal?
		Get
			Return m_Mfg_ID
		End Get
		Set(value As Decimal?)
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

	Public Property Ref_Custom_ID() As Decimal?
		Get
			Return m_Ref_Custom_ID
		End Get
		Set(value As Decimal?)
			m_Ref_Custom_ID = value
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

	''' <summary>
	''' Returns whatever text was last assigned, including Nothing. No default flag value is
	''' supplied.
	''' </summary>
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

	''' <summary>
	''' A Date? that is Nothing has HasValue False. Calling Creat_DT.Value on an unset instance
	''' throws, just as with the Decimal? members.
	''' </summary>
	Public Property Creat_DT() As Date?
		Get
			Return m_Creat_DT
		End Get
		Set(value As Date?)
			m_Creat_DT = value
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

	''' <summary>
	''' Mod_DT is not refreshed automatically when another property is set; it changes only when
	''' this setter is called.
	''' </summary>
	Public Property Mod_DT() As Date?
		Get
			Return m_Mod_DT
		End Get
		Set(value As Date?)
			m_Mod_DT = value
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

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(value As String)
			m_Activ_YN = value
		End Set
	End Property

	Public Property Deposit_Item_ID() As Decimal?
		Get
			Return m_Deposit_Item_ID
		End Get
		Set(value As Decimal?)
			m_Deposit_Item_ID = value
		End Set
	End Property

	Public Property Tax1_ID() As Decimal?
		Get
			Return m_Tax1_ID
		End Get
		Set(value As Decimal?)
			m_Tax1_ID = value
		End Set
	End Property

	Public Property Tax2_ID() As Decimal?
		Get
			Return m_Tax2_ID
		End Get
		Set(value As Decimal?)
			m_Tax2_ID = value
		End Set
	End Property

	Public Property Tax3_ID() As Decimal?
		Get
			Return m_Tax3_ID
		End Get
		Set(value As Decimal?)
			m_Tax3_ID = value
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
	''' Leading zeros and any other characters in the assigned PLU text are returned unchanged by
	''' this getter.
	''' </summary>
	Public Property PLU_TX() As String
		Get
			Return m_PLU_TX
		End Get
		Set(value As String)
			m_PLU_TX = value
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

	''' <summary>
	''' Decimal keeps fractional digits exactly, so a tare of 0.05 stored here reads back as 0.05
	''' without binary rounding.
	''' </summary>
	Public Property Wrapped_Tare_Wght_NR() As Decimal?
		Get
			Return m_Wrapped_Tare_Wght_NR
		End Get
		Set(value As Decimal?)
			m_Wrapped_Tare_Wght_NR = value
		End Set
	End Property

	Public Property Unwrapped_Tare_Wght_NR() As Decimal?
		Get
			Return m_Unwrapped_Tare_Wght_NR
		End Get
		Set(value As Decimal?)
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

	Public Property Ingredients_ID() As Decimal?
		Get
			Return m_Ingredients_ID
		End Get
		Set(value As Decimal?)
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

	Public Property Dept_Num_ID() As Decimal?
		Get
			Return m_Dept_Num_ID
		End Get
		Set(value As Decimal?)
			m_Dept_Num_ID = value
		End Set
	End Property

	''' <summary>
	''' Stored as given. The class neither computes a margin nor limits it to any range.
	''' </summary>
	Public Property Target_Margin_NR() As Decimal?
		Get
			Return m_Target_Margin_NR
		End Get
		Set(value As Decimal?)
			m_Target_Margin_NR = value
		End Set
	End Property

	Public Property Store_Ingredients_TX() As String
		Get
			Return m_Store_Ingredients_TX
		End Get
		Set(value As String)
			m_Store_Ingredients_TX = value
		End Set
	End Property

	Public Property Store_Name_TX() As String
		Get
			Return m_Store_Name_TX
		End Get
		Set(value As String)
			m_Store_Name_TX = value
		End Set
	End Property

	Public Property No_Name_Overwrite_YN() As String
		Get
			Return m_No_Name_Overwrite_YN
		End Get
		Set(value As String)
			m_No_Name_Overwrite_YN = value
		End Set
	End Property

	Public Property No_Ingredients_Overwrite_YN() As String
		Get
			Return m_No_Ingredients_Overwrite_YN
		End Get
		Set(value As String)
			m_No_Ingredients_Overwrite_YN = value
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

	Public Property Update_Base_Case_Costs_YN() As String
		Get
			Return m_Update_Base_Case_Costs_YN
		End Get
		Set(value As String)
			m_Update_Base_Case_Costs_YN = value
		End Set
	End Property

	Public Property Auto_Update_Cost_YN() As String
		Get
			Return m_Auto_Update_Cost_YN
		End Get
		Set(value As String)
			m_Auto_Update_Cost_YN = value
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

	Public Property Web_Item_YN() As String
		Get
			Return m_Web_Item_YN
		End Get
		Set(value As String)
			m_Web_Item_YN = value
		End Set
	End Property

	''' <summary>
	''' A nullable reference value with no lookup: the class does not check that it matches any
	''' existing category.
	''' </summary>
	Public Property Ref_Web_Category_ID() As Decimal?
		Get
			Return m_Ref_Web_Category_ID
		End Get
		Set(value As Decimal?)
			m_Ref_Web_Category_ID = value
		End Set
	End Property

	Public Property Prompt_For_Description_YN() As String
		Get
			Return m_Prompt_For_Description_YN
		End Get
		Set(value As String)
			m_Prompt_For_Description_YN = value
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

	Public Property Serving_Size_Name_TX() As String
		Get
			Return m_Serving_Size_Name_TX
		End Get
		Set(value As String)
			m_Serving_Size_Name_TX = value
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

	Public Property Web_Link_ID() As Decimal?
		Get
			Return m_Web_Link_ID
		End Get
		Set(value As Decimal?)
			m_Web_Link_ID = value
		End Set
	End Property

	Public Property Serialize_YN() As String
		Get
			Return m_Serialize_YN
		End Get
		Set(value As String)
			m_Serialize_YN = value
		End Set
	End Property

	Public Property Master_Mfg_Template_ID() As Decimal?
		Get
			Return m_Master_Mfg_Template_ID
		End Get
		Set(value As Decimal?)
			m_Master_Mfg_Template_ID = value
		End Set
	End Property

	''' <summary>
	''' Tax4_ID to Tax6_ID behave exactly like Tax1_ID to Tax3_ID: independent Decimal? values with
	''' no relation enforced between slots.
	''' </summary>
	Public Property Tax4_ID() As Decimal?
		Get
			Return m_Tax4_ID
		End Get
		Set(value As Decimal?)
			m_Tax4_ID = value
		End Set
	End Property

	Public Property Tax5_ID() As Decimal?
		Get
			Return m_Tax5_ID
		End Get
		Set(value As Decimal?)
			m_Tax5_ID = value
		End Set
	End Property

	Public Property Tax6_ID() As Decimal?
		Get
			Return m_Tax6_ID
		End Get
		Set(value As Decimal?)
			m_Tax6_ID = value
		End Set
	End Property

	Public Property StoreLiveCloud_Item_ID() As Decimal?
		Get
			Return m_StoreLiveCloud_Item_ID
		End Get
		Set(value As Decimal?)
			m_StoreLiveCloud_Item_ID = value
		End Set
	End Property

	''' <summary>
	''' Stored independently of Mod_DT and OriginalMod_DT. Setting any one of the three dates leaves
	''' the others untouched.
	''' </summary>
	Public Property StoreLiveCloud_LastLocalUpdate_DT() As Date?
		Get
			Return m_StoreLiveCloud_LastLocalUpdate_DT
		End Get
		Set(value As Date?)
			m_StoreLiveCloud_LastLocalUpdate_DT = value
		End Set
	End Property

	Public Property Web_Inventory_Item_ID() As String
		Get
			Return m_Web_Inventory_Item_ID
		End Get
		Set(value As String)
			m_Web_Inventory_Item_ID = value
		End Set
	End Property

	Public Property Website_Title_TX() As String
		Get
			Return m_Website_Title_TX
		End Get
		Set(value As String)
			m_Website_Title_TX = value
		End Set
	End Property

	Public Property Website_Handle_TX() As String
		Get
			Return m_Website_Handle_TX
		End Get
		Set(value As String)
			m_Website_Handle_TX = value
		End Set
	End Property

	''' <summary>
	''' Shipping weight and the three shipping dimensions are plain nullable values. None is derived
	''' from the tare weights.
	''' </summary>
	Public Property Shipping_Weight_NR() As Decimal?
		Get
			Return m_Shipping_Weight_NR
		End Get
		Set(value As Decimal?)
			m_Shipping_Weight_NR = value
		End Set
	End Property

	Public Property Ref_Web_Template_ID() As Decimal?
		Get
			Return m_Ref_Web_Template_ID
		End Get
		Set(value As Decimal?)
			m_Ref_Web_Template_ID = value
		End Set
	End Property

	Public Property Ship_Length_NR() As Decimal?
		Get
			Return m_Ship_Length_NR
		End Get
		Set(value As Decimal?)
			m_Ship_Length_NR = value
		End Set
	End Property

	Public Property Ship_Width_NR() As Decimal?
		Get
			Return m_Ship_Width_NR
		End Get
		Set(value As Decimal?)
			m_Ship_Width_NR = value
		End Set
	End Property

	Public Property Ship_Height_NR() As Decimal?
		Get
			Return m_Ship_Height_NR
		End Get
		Set(value As Decimal?)
			m_Ship_Height_NR = value
		End Set
	End Property

	Public Property SEO_Title_TX() As String
		Get
			Return m_SEO_Title_TX
		End Get
		Set(value As String)
			m_SEO_Title_TX = value
		End Set
	End Property

	Public Property SEO_Desc_TX() As String
		Get
			Return m_SEO_Desc_TX
		End Get
		Set(value As String)
			m_SEO_Desc_TX = value
		End Set
	End Property

	Public Property Web_Desc_TX() As String
		Get
			Return m_Web_Desc_TX
		End Get
		Set(value As String)
			m_Web_Desc_TX = value
		End Set
	End Property

	Public Property Depreciation_Item_YN() As String
		Get
			Return m_Depreciation_Item_YN
		End Get
		Set(value As String)
			m_Depreciation_Item_YN = value
		End Set
	End Property

	''' <summary>
	''' Both font sizes accept any Decimal or Nothing. No minimum or maximum is applied here.
	''' </summary>
	Public Property Desc_Font_Size_NR() As Decimal?
		Get
			Return m_Desc_Font_Size_NR
		End Get
		Set(value As Decimal?)
			m_Desc_Font_Size_NR = value
		End Set
	End Property

	Public Property Ingredient_Font_Size_NR() As Decimal?
		Get
			Return m_Ingredient_Font_Size_NR
		End Get
		Set(value As Decimal?)
			m_Ingredient_Font_Size_NR = value
		End Set
	End Property

	Public Property Web_Variant_Item_ID() As Decimal?
		Get
			Return m_Web_Variant_Item_ID
		End Get
		Set(value As Decimal?)
			m_Web_Variant_Item_ID = value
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

	Public Property Force_Product_Life_YN() As String
		Get
			Return m_Force_Product_Life_YN
		End Get
		Set(value As String)
			m_Force_Product_Life_YN = value
		End Set
	End Property

	Public Property Tax_Category_Code_ID() As Decimal?
		Get
			Return m_Tax_Category_Code_ID
		End Get
		Set(value As Decimal?)
			m_Tax_Category_Code_ID = value
		End Set
	End Property

	Public Property DeleteFromScale_YN() As String
		Get
			Return m_DeleteFromScale_YN
		End Get
		Set(value As String)
			m_DeleteFromScale_YN = value
		End Set
	End Property

	Public Property Nutrition_Facts_ID() As Decimal?
		Get
			Return m_Nutrition_Facts_ID
		End Get
		Set(value As Decimal?)
			m_Nutrition_Facts_ID = value
		End Set
	End Property

	Public Property Dont_Send_Nutrifacts_YN() As String
		Get
			Return m_Dont_Send_Nutrifacts_YN
		End Get
		Set(value As String)
			m_Dont_Send_Nutrifacts_YN = value
		End Set
	End Property

	Public Property Store_Catalog_ID() As Decimal?
		Get
			Return m_Store_Catalog_ID
		End Get
		Set(value As Decimal?)
			m_Store_Catalog_ID = value
		End Set
	End Property

	''' <summary>
	''' Parent_Item_ID is a plain nullable value. The class does not look up or verify the item it
	''' names.
	''' </summary>
	Public Property Parent_Item_ID() As Decimal?
		Get
			Return m_Parent_Item_ID
		End Get
		Set(value As Decimal?)
			m_Parent_Item_ID = value
		End Set
	End Property

	Public Property Show_Description_On_Invoice_YN() As String
		Get
			Return m_Show_Description_On_Invoice_YN
		End Get
		Set(value As String)
			m_Show_Description_On_Invoice_YN = value
		End Set
	End Property

	Public Property Web_Deactivate_YN() As String
		Get
			Return m_Web_Deactivate_YN
		End Get
		Set(value As String)
			m_Web_Deactivate_YN = value
		End Set
	End Property

	''' <summary>
	''' Returns the stored text unchanged. No parsing into a Guid takes place.
	''' </summary>
	Public Property EBMS_GUID() As String
		Get
			Return m_EBMS_GUID
		End Get
		Set(value As String)
			m_EBMS_GUID = value
		End Set
	End Property


	''' <summary>
	''' This getter and setter touch only m_OriginalMod_DT, never m_Mod_DT, so the two dates can
	''' differ freely.
	''' </summary>
	Public Property OriginalMod_DT() As Date?
		Get
			Return m_OriginalMod_DT
		End Get
		Set(value As Date?)
			m_OriginalMod_DT = value
		End Set
	End Property

End Class
