''' <summary>
''' Holds several dozen nullable numbers, nullable dates and strings for one item row as a
''' serializable bag of values with no behaviour. It also holds a CaseCostDtls array of further
''' instances of the same type, so one instance can head a tree of nested rows. Each property reads
''' or writes its private field directly; no setter validates, converts, derives one value from
''' another or marks the object changed. Runtime serialization copies every private field, including
''' the nested array and the DtoGUID, IsInserted, HasChanges and IsDeleted flags. Related fields
''' such as Cost and NewCost, or Color_ID and Color, are independent, so a caller that changes one
''' must keep the other in step.
''' </summary>
<Serializable()> _
Public Class dtoCaseCostTool
	''' <summary>
	''' This is a self-typed child array: each element may hold its own CaseCostDtls, so depth is
	''' limited only by what callers build. Code that walks it recursively has to handle Nothing at
	''' every level, because no element or array is created here.
	''' </summary>
	Private m_CaseCostDtls As dtoCaseCostTool()
	''' <summary>
	''' This stays Nothing until assigned. A VB = comparison against a Nothing value yields Nothing,
	''' which an If treats as False, so two rows that both lack this value never match that way.
	''' </summary>
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Desc_TX As String
	Private m_Style_TX As String
	Private m_Size_TX As String
	''' <summary>
	''' This numeric identifier sits beside the separate m_Color string, and the two are never
	''' synchronised here.
	''' </summary>
	Private m_Color_ID As Nullable(Of Decimal)
	Private m_Mfg_ID As Nullable(Of Decimal)
	Private m_Ref_Item_CD As String
	Private m_Image_Url_TX As String
	''' <summary>
	''' String flag fields such as this one accept any text, including Nothing; no setter restricts
	''' them to particular values.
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
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Activ_YN As String
	Private m_UPC_TX As String
	Private m_Color As String
	Private m_ItemType As String
	''' <summary>
	''' Start_Time_DT and Cost_Start_Time_DT are separate nullable dates, and neither setter
	''' compares or orders them.
	''' </summary>
	Private m_Start_Time_DT As Nullable(Of DateTime)
	''' <summary>
	''' m_NewPrice and m_PriceStore sit beside m_Reg_Price_NR and m_Sugg_Price_NR as four
	''' independent price values; none is derived from another.
	''' </summary>
	Private m_NewPrice As Nullable(Of Decimal)
	Private m_PriceStore As Nullable(Of Decimal)
	Private m_Custom As String
	Private m_Ref_Custom_ID As Nullable(Of Decimal)
	Private m_Ref_Unit_CD As Nullable(Of Decimal)
	Private m_Unit_Name_TX As String
	Private m_Deposit_Item_ID As Nullable(Of Decimal)
	''' <summary>
	''' These are three independent tax identifier slots. Any, all or none may be set, and nothing
	''' checks for repeats across them.
	''' </summary>
	Private m_Tax1_ID As Nullable(Of Decimal)
	Private m_Tax2_ID As Nullable(Of Decimal)
	Private m_Tax3_ID As Nullable(Of Decimal)
	Private m_VendorPartNo As String
	Private m_Vendor_ID As Nullable(Of Decimal)
	Private m_Min_Qty_NR As Nullable(Of Decimal)
	Private m_Order_Qty_NR As Nullable(Of Decimal)
	Private m_Cost_Start_Time_DT As Nullable(Of DateTime)
	''' <summary>
	''' m_Cost and m_NewCost are separate, so assigning NewCost leaves Cost unchanged. Lifted VB
	''' arithmetic on them gives Nothing when either is Nothing: for example, NewCost 5 minus a
	''' Nothing Cost is Nothing, not 5.
	''' </summary>
	Private m_Cost As Nullable(Of Decimal)
	Private m_NewCost As Nullable(Of Decimal)
	Private m_Part_ID As Nullable(Of Decimal)
	Private m_Order_YN As String
	Private m_Order_Item_ID As Nullable(Of Decimal)
	Private m_Category_ID As Nullable(Of Decimal)
	Private m_Sub_Category_ID As Nullable(Of Decimal)
	Private m_Dept_ID As Nullable(Of Decimal)
	Private m_Mfg_Type_CD As Nullable(Of Decimal)
	Private m_Discontinued_YN As String
	Private m_TransmitToScale_YN As String
	Private m_CalculateQtyFromPrice_YN As String
	Private m_SendSpecialPrices_YN As String
	Private m_PLU_TX As String
	Private m_Override_Desc_YN As String
	Private m_Scale_Desc_TX As String
	''' <summary>
	''' These are two independent tare values; neither setter checks the sign or any relation to the
	''' other.
	''' </summary>
	Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
	Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
	Private m_Ingredients_TX As String
	Private m_Ingredients_ID As Nullable(Of Decimal)
	Private m_Shelf_Life_TX As String
	Private m_Dept_Num_ID As Nullable(Of Decimal)
	Private m_Product_Life_TX As String
	''' <summary>
	''' The margin, extra and freight values are stored, not computed, so changing a cost field here
	''' does not refresh them.
	''' </summary>
	Private m_Target_Margin_NR As Nullable(Of Decimal)
	Private m_Extra_Cost_NR As Nullable(Of Decimal)
	Private m_Freight_Cost_NR As Nullable(Of Decimal)
	Private m_Reg_Price_NR As Nullable(Of Decimal)
	Private m_Amnt_NR As Nullable(Of Decimal)
	Private m_Average_Margin_Cost_NR As Nullable(Of Decimal)
	Private m_Catalog_Margin_Cost_NR As Nullable(Of Decimal)
	Private m_Inventory_Qty_NR As Nullable(Of Decimal)
	Private m_Cost_Discount_NR As Nullable(Of Decimal)
	Private m_Sugg_Price_NR As Nullable(Of Decimal)
	Private m_Sugg_Margin_NR As Nullable(Of Decimal)
	''' <summary>
	''' These flag strings are stored as given, and nothing in this class acts on them.
	''' </summary>
	Private m_Update_Base_Case_Costs_YN As String
	Private m_Auto_Update_Cost_YN As String
	''' <summary>
	''' The base item identifier and m_Base_Item_Name_TX are kept independently; assigning one
	''' leaves the other as it was.
	''' </summary>
	Private m_Base_Item_ID As Nullable(Of Decimal)
	Private m_Base_Item_Name_TX As String
	Private m_Case_Qty_NR As Nullable(Of Decimal)
	''' <summary>
	''' This is separate from m_Mod_DT, and the Mod_DT setter never touches it, so both timestamps
	''' can be carried at once.
	''' </summary>
	Private m_OriginalMod_DT As Nullable(Of DateTime)
	''' <summary>
	''' The value is not generated in this class; it holds whatever a caller assigns.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' These are plain state flags with no logic; only their own setters change them.
	''' </summary>
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	''' <summary>
	''' The getter returns the stored array itself, not a copy, so element edits through the result
	''' affect this instance.
	''' </summary>
	Public Property CaseCostDtls() As dtoCaseCostTool()
		Get
			Return m_CaseCostDtls
		End Get
		Set(ByVal value As dtoCaseCostTool())
			' The setter keeps the caller's array reference, and passing Nothing drops the
			' children entirely.
			m_CaseCostDtls = value
		End Set
	End Property
	''' <summary>
	''' The getter and setter only move the Guid in and out, so uniqueness across instances depends
	''' on callers.
	''' </summary>
	Public Property DtoGUID As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As System.Guid)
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
	''' <summary>
	''' No other setter in the class assigns m_HasChanges, so edits through Cost, Name_TX or any
	''' other property leave it as it was until a caller sets it.
	''' </summary>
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
	''' <summary>
	''' The value is nullable, and HasValue tells an assigned identifier from an absent one. Reading
	''' .Value while it is Nothing throws InvalidOperationException.
	''' </summary>
	Public Property Item_ID As Nullable(Of Decimal)
		Get
			Return m_Item_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Item_ID = value
		End Set
	End Property
	Public Property Name_TX As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal value As String)
			m_Name_TX = value
		End Set
	End Property
	Public Property Desc_TX As String
		Get
			Return m_Desc_TX
		End Get
		Set(ByVal value As String)
			m_Desc_TX = value
		End Set
	End Property
	Public Property Style_TX As String
		Get
			Return m_Style_TX
		End Get
		Set(ByVal value As String)
			m_Style_TX = value
		End Set
	End Property
	Public Property Size_TX As String
		Get
			Return m_Size_TX
		End Get
		Set(ByVal value As String)
			m_Size_TX = value
		End Set
	End Property
	''' <summary>
	''' This is independent of the Color string property; keep both in step by hand when either
	''' changes.
	''' </summary>
	Public Property Color_ID As Nullable(Of Decimal)
		Get
			Return m_Color_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Color_ID = value
		End Set
	End Property
	Public Property Mfg_ID As Nullable(Of Decimal)
		Get
			Return m_Mfg_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Mfg_ID = value
		End Set
	End Property
	Public Property Ref_Item_CD As String
		Get
			Return m_Ref_Item_CD
		End Get
		Set(ByVal value As String)
			m_Ref_Item_CD = value
		End Set
	End Property
	Public Property Image_Url_TX As String
		Get
			Return m_Image_Url_TX
		End Get
		Set(ByVal value As String)
			m_Image_Url_TX = value
		End Set
	End Property
	''' <summary>
	''' Tax_YN sits apart from Tax1_ID through Tax3_ID, and no setter keeps the flag and the
	''' identifiers consistent.
	''' </summary>
	Public Property Tax_YN As String
		Get
			Return m_Tax_YN
		End Get
		Set(ByVal value As String)
			m_Tax_YN = value
		End Set
	End Property
	Public Property Fract_YN As String
		Get
			Return m_Fract_YN
		End Get
		Set(ByVal value As String)
			m_Fract_YN = value
		End Set
	End Property
	Public Property Prompt_For_Price_YN As String
		Get
			Return m_Prompt_For_Price_YN
		End Get
		Set(ByVal value As String)
			m_Prompt_For_Price_YN = value
		End Set
	End Property
	Public Property POS_Discountable_YN As String
		Get
			Return m_POS_Discountable_YN
		End Get
		Set(ByVal value As String)
			m_POS_Discountable_YN = value
		End Set
	End Property
	Public Property Variable_Weight_YN As String
		Get
			Return m_Variable_Weight_YN
		End Get
		Set(ByVal value As String)
			m_Variable_Weight_YN = value
		End Set
	End Property
	Public Property Food_Stamps_YN As String
		Get
			Return m_Food_Stamps_YN
		End Get
		Set(ByVal value As String)
			m_Food_Stamps_YN = value
		End Set
	End Property
	Public Property Rain_Check_YN As String
		Get
			Return m_Rain_Check_YN
		End Get
		Set(ByVal value As String)
			m_Rain_Check_YN = value
		End Set
	End Property
	Public Property Creat_BY As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			m_Creat_BY = value
		End Set
	End Property
	Public Property Creat_DT As Nullable(Of DateTime)
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Creat_DT = value
		End Set
	End Property
	Public Property Mod_BY As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = value
		End Set
	End Property
	Public Property Mod_DT As Nullable(Of DateTime)
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Mod_DT = value
		End Set
	End Property
	Public Property Activ_YN As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = value
		End Set
	End Property
	Public Property UPC_TX As String
		Get
			Return m_UPC_TX
		End Get
		Set(ByVal value As String)
			m_UPC_TX = value
		End Set
	End Property
	''' <summary>
	''' This is companion text to Color_ID, with no link in code between them.
	''' </summary>
	Public Property Color As String
		Get
			Return m_Color
		End Get
		Set(ByVal value As String)
			m_Color = value
		End Set
	End Property
	Public Property ItemType As String
		Get
			Return m_ItemType
		End Get
		Set(ByVal value As String)
			m_ItemType = value
		End Set
	End Property
	Public Property Start_Time_DT As Nullable(Of DateTime)
		Get
			Return m_Start_Time_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Start_Time_DT = value
		End Set
	End Property
	''' <summary>
	''' No rounding or scale is applied on set; the Decimal is stored exactly as given, so 1.239
	''' stays 1.239.
	''' </summary>
	Public Property NewPrice As Nullable(Of Decimal)
		Get
			Return m_NewPrice
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_NewPrice = value
		End Set
	End Property
	Public Property PriceStore As Nullable(Of Decimal)
		Get
			Return m_PriceStore
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_PriceStore = value
		End Set
	End Property
	Public Property Custom As String
		Get
			Return m_Custom
		End Get
		Set(ByVal value As String)
			m_Custom = value
		End Set
	End Property
	Public Property Ref_Custom_ID As Nullable(Of Decimal)
		Get
			Return m_Ref_Custom_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Ref_Custom_ID = value
		End Set
	End Property
	''' <summary>
	''' This numeric code is kept apart from Unit_Name_TX, and neither setter looks the other up.
	''' </summary>
	Public Property Ref_Unit_CD As Nullable(Of Decimal)
		Get
			Return m_Ref_Unit_CD
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Ref_Unit_CD = value
		End Set
	End Property
	Public Property Unit_Name_TX As String
		Get
			Return m_Unit_Name_TX
		End Get
		Set(ByVal value As String)
			m_Unit_Name_TX = value
		End Set
	End Property
	Public Property Deposit_Item_ID As Nullable(Of Decimal)
		Get
			Return m_Deposit_Item_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Deposit_Item_ID = value
		End Set
	End Property
	Public Property Tax1_ID As Nullable(Of Decimal)
		Get
			Return m_Tax1_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Tax1_ID = value
		End Set
	End Property
	Public Property Tax2_ID As Nullable(Of Decimal)
		Get
			Return m_Tax2_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Tax2_ID = value
		End Set
	End Property
	Public Property Tax3_ID As Nullable(Of Decimal)
		Get
			Return m_Tax3_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Tax3_ID = value
		End Set
	End Property
	Public Property VendorPartNo As String
		Get
			Return m_VendorPartNo
		End Get
		Set(ByVal value As String)
			m_VendorPartNo = value
		End Set
	End Property
	Public Property Vendor_ID As Nullable(Of Decimal)
		Get
			Return m_Vendor_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Vendor_ID = value
		End Set
	End Property
	Public Property Min_Qty_NR As Nullable(Of Decimal)
		Get
			Return m_Min_Qty_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Min_Qty_NR = value
		End Set
	End Property
	Public Property Order_Qty_NR As Nullable(Of Decimal)
		Get
			Return m_Order_Qty_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Order_Qty_NR = value
		End Set
	End Property
	Public Property Cost_Start_Time_DT As Nullable(Of DateTime)
		Get
			Return m_Cost_Start_Time_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Cost_Start_Time_DT = value
		End Set
	End Property
	''' <summary>
	''' This is a stored value only; assigning NewCost, Extra_Cost_NR or Freight_Cost_NR never
	''' changes it.
	''' </summary>
	Public Property Cost As Nullable(Of Decimal)
		Get
			Return m_Cost
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Cost = value
		End Set
	End Property
	Public Property NewCost As Nullable(Of Decimal)
		Get
			Return m_NewCost
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_NewCost = value
		End Set
	End Property
	Public Property Part_ID As Nullable(Of Decimal)
		Get
			Return m_Part_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Part_ID = value
		End Set
	End Property
	Public Property Order_YN As String
		Get
			Return m_Order_YN
		End Get
		Set(ByVal value As String)
			m_Order_YN = value
		End Set
	End Property
	''' <summary>
	''' This is independent of Order_YN and Order_Qty_NR; setting one does not clear or fill the
	''' others.
	''' </summary>
	Public Property Order_Item_ID As Nullable(Of Decimal)
		Get
			Return m_Order_Item_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Order_Item_ID = value
		End Set
	End Property
	Public Property Category_ID As Nullable(Of Decimal)
		Get
			Return m_Category_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Category_ID = value
		End Set
	End Property
	Public Property Sub_Category_ID As Nullable(Of Decimal)
		Get
			Return m_Sub_Category_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Sub_Category_ID = value
		End Set
	End Property
	Public Property Dept_ID As Nullable(Of Decimal)
		Get
			Return m_Dept_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Dept_ID = value
		End Set
	End Property
	Public Property Mfg_Type_CD As Nullable(Of Decimal)
		Get
			Return m_Mfg_Type_CD
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Mfg_Type_CD = value
		End Set
	End Property
	Public Property Discontinued_YN As String
		Get
			Return m_Discontinued_YN
		End Get
		Set(ByVal value As String)
			m_Discontinued_YN = value
		End Set
	End Property
	Public Property TransmitToScale_YN As String
		Get
			Return m_TransmitToScale_YN
		End Get
		Set(ByVal value As String)
			m_TransmitToScale_YN = value
		End Set
	End Property
	Public Property CalculateQtyFromPrice_YN As String
		Get
			Return m_CalculateQtyFromPrice_YN
		End Get
		Set(ByVal value As String)
			m_CalculateQtyFromPrice_YN = value
		End Set
	End Property
	Public Property SendSpecialPrices_YN As String
		Get
			Return m_SendSpecialPrices_YN
		End Get
		Set(ByVal value As String)
			m_SendSpecialPrices_YN = value
		End Set
	End Property
	Public Property PLU_TX As String
		Get
			Return m_PLU_TX
		End Get
		Set(ByVal value As String)
			m_PLU_TX = value
		End Set
	End Property
	Public Property Override_Desc_YN As String
		Get
			Return m_Override_Desc_YN
		End Get
		Set(ByVal value As String)
			m_Override_Desc_YN = value
		End Set
	End Property
	Public Property Scale_Desc_TX As String
		Get
			Return m_Scale_Desc_TX
		End Get
		Set(ByVal value As String)
			m_Scale_Desc_TX = value
		End Set
	End Property
	''' <summary>
	''' The tare setters accept any Decimal, including negative values or Nothing.
	''' </summary>
	Public Property Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
		Get
			Return m_Wrapped_Tare_Wght_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Wrapped_Tare_Wght_NR = value
		End Set
	End Property
	Public Property Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
		Get
			Return m_Unwrapped_Tare_Wght_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Unwrapped_Tare_Wght_NR = value
		End Set
	End Property
	Public Property Ingredients_TX As String
		Get
			Return m_Ingredients_TX
		End Get
		Set(ByVal value As String)
			m_Ingredients_TX = value
		End Set
	End Property
	''' <summary>
	''' The identifier and Ingredients_TX are stored separately, so a caller that replaces the text
	''' keeps the old identifier unless it assigns this too.
	''' </summary>
	Public Property Ingredients_ID As Nullable(Of Decimal)
		Get
			Return m_Ingredients_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Ingredients_ID = value
		End Set
	End Property
	Public Property Shelf_Life_TX As String
		Get
			Return m_Shelf_Life_TX
		End Get
		Set(ByVal value As String)
			m_Shelf_Life_TX = value
		End Set
	End Property
	''' <summary>
	''' Dept_Num_ID and Dept_ID are two distinct fields; assigning either one leaves the other
	''' untouched.
	''' </summary>
	Public Property Dept_Num_ID As Nullable(Of Decimal)
		Get
			Return m_Dept_Num_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Dept_Num_ID = value
		End Set
	End Property
	Public Property Product_Life_TX As String
		Get
			Return m_Product_Life_TX
		End Get
		Set(ByVal value As String)
			m_Product_Life_TX = value
		End Set
	End Property
	Public Property Target_Margin_NR As Nullable(Of Decimal)
		Get
			Return m_Target_Margin_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Target_Margin_NR = value
		End Set
	End Property
	Public Property Extra_Cost_NR As Nullable(Of Decimal)
		Get
			Return m_Extra_Cost_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Extra_Cost_NR = value
		End Set
	End Property
	Public Property Freight_Cost_NR As Nullable(Of Decimal)
		Get
			Return m_Freight_Cost_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Freight_Cost_NR = value
		End Set
	End Property
	''' <summary>
	''' The regular and suggested prices are both stored as given; no setter compares them or
	''' chooses between them.
	''' </summary>
	Public Property Reg_Price_NR As Nullable(Of Decimal)
		Get
			Return m_Reg_Price_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Reg_Price_NR = value
		End Set
	End Property
	Public Property Amnt_NR As Nullable(Of Decimal)
		Get
			Return m_Amnt_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Amnt_NR = value
		End Set
	End Property
	Public Property Average_Margin_Cost_NR As Nullable(Of Decimal)
		Get
			Return m_Average_Margin_Cost_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Average_Margin_Cost_NR = value
		End Set
	End Property
	Public Property Catalog_Margin_Cost_NR As Nullable(Of Decimal)
		Get
			Return m_Catalog_Margin_Cost_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Catalog_Margin_Cost_NR = value
		End Set
	End Property
	Public Property Inventory_Qty_NR As Nullable(Of Decimal)
		Get
			Return m_Inventory_Qty_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Inventory_Qty_NR = value
		End Set
	End Property
	Public Property Cost_Discount_NR As Nullable(Of Decimal)
		Get
			Return m_Cost_Discount_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Cost_Discount_NR = value
		End Set
	End Property
	''' <summary>
	''' This is stored, not derived. If a caller computes it from cost and margin, it goes stale
	''' when Cost, NewCost or Sugg_Margin_NR later change, because no setter recomputes it.
	''' </summary>
	Public Property Sugg_Price_NR As Nullable(Of Decimal)
		Get
			Return m_Sugg_Price_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Sugg_Price_NR = value
		End Set
	End Property
	Public Property Sugg_Margin_NR As Nullable(Of Decimal)
		Get
			Return m_Sugg_Margin_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Sugg_Margin_NR = value
		End Set
	End Property
	''' <summary>
	''' These flag strings are stored verbatim; any behaviour they select lives outside this class.
	''' </summary>
	Public Property Update_Base_Case_Costs_YN As String
		Get
			Return m_Update_Base_Case_Costs_YN
		End Get
		Set(ByVal value As String)
			m_Update_Base_Case_Costs_YN = value
		End Set
	End Property
	Public Property Auto_Update_Cost_YN As String
		Get
			Return m_Auto_Update_Cost_YN
		End Get
		Set(ByVal value As String)
			m_Auto_Update_Cost_YN = value
		End Set
	End Property
	''' <summary>
	''' Nothing checks that this value differs from Item_ID or refers to an existing row.
	''' </summary>
	Public Property Base_Item_ID As Nullable(Of Decimal)
		Get
			Return m_Base_Item_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Base_Item_ID = value
		End Set
	End Property
	Public Property Base_Item_Name_TX As String
		Get
			Return m_Base_Item_Name_TX
		End Get
		Set(ByVal value As String)
			m_Base_Item_Name_TX = value
		End Set
	End Property
	''' <summary>
	''' A caller dividing by this value must handle two cases. Decimal division by 0 throws
	''' DivideByZeroException, while a Nothing quantity makes the lifted result Nothing: for
	''' example, Cost 24 divided by 12 gives 2, divided by 0 throws, and divided by Nothing gives
	''' Nothing.
	''' </summary>
	Public Property Case_Qty_NR As Nullable(Of Decimal)
		Get
			Return m_Case_Qty_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Case_Qty_NR = value
		End Set
	End Property
	''' <summary>
	''' This is carried through serialization with the rest; assigning Mod_DT afterwards leaves this
	''' value as it was.
	''' </summary>
	Public Property OriginalMod_DT As Nullable(Of DateTime)
		Get
			Return m_OriginalMod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_OriginalMod_DT = value
		End Set
	End Property
End Class
