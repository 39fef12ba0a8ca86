''' <summary>
''' Holds one item's catalogue, pricing, cost, tax, scale, stock-level and warehouse values in a
''' serializable record, along with a Guid and three Boolean flags whose values come only from
''' callers. Each property is a plain pass-through to its private field: no setter validates,
''' converts or cross-checks, and none touches another field. Identifiers and amounts are Decimal?
''' and dates are DateTime?, so an unassigned one stays Nothing rather than zero, and text fields
''' stay Nothing until assigned. Binary serialization writes the private fields under their declared
''' names, so renaming or retyping a field changes the serialized form.
''' </summary>
<Serializable()> Public Class dtoV_WarehouseChange
	''' <summary>
	''' Decimal? holds the key with no range or fraction check, and HasValue separates an unset key
	''' from a key of 0.
	''' </summary>
	Private m_Item_ID As Decimal?
	Private m_Name_TX As String
	Private m_Desc_TX As String
	Private m_Style_TX As String
	Private m_Size_TX As String
	Private m_Color_ID As Decimal?
	Private m_Mfg_ID As Decimal?
	Private m_Ref_Item_CD As String
	Private m_Image_Url_TX As String
	''' <summary>
	''' This and the other _YN members are plain Strings, so any text, an empty string or Nothing is
	''' accepted. Whatever convention their values follow is not enforced here.
	''' </summary>
	Private m_Tax_YN As String
	Private m_Fract_YN As String
	Private m_Prompt_For_Price_YN As String
	Private m_POS_Discountable_YN As String
	Private m_Variable_Weight_YN As String
	Private m_Food_Stamps_YN As String
	Private m_Rain_Check_YN As String
	''' <summary>
	''' Creat_BY/Creat_DT and Mod_BY/Mod_DT are filled only by assignment; no setter stamps the
	''' current user or time.
	''' </summary>
	Private m_Creat_BY As String
	Private m_Creat_DT As DateTime?
	Private m_Mod_BY As String
	Private m_Mod_DT As DateTime?
	Private m_Activ_YN As String
	''' <summary>
	''' As a String it keeps leading zeros and any non-digit characters exactly as assigned, and no
	''' length or check-digit test is made.
	''' </summary>
	Private m_UPC_TX As String
	''' <summary>
	''' Held beside m_Color_ID with no link between them, so changing one leaves the other as it
	''' was.
	''' </summary>
	Private m_Color As String
	Private m_ItemType As String
	''' <summary>
	''' Start_Time_DT and Cost_Start_Time_DT are independent, and setting NewPrice or NewCost
	''' neither requires nor changes either date.
	''' </summary>
	Private m_Start_Time_DT As DateTime?
	''' <summary>
	''' NewPrice and PriceStore are stored side by side with no relation checked. For example,
	''' NewPrice 2.49 with PriceStore 2.99 are both kept exactly, and either may be Nothing.
	''' </summary>
	Private m_NewPrice As Decimal?
	Private m_PriceStore As Decimal?
	Private m_Custom As String
	Private m_Ref_Custom_ID As Decimal?
	''' <summary>
	''' Declared Decimal? even though Ref_Item_CD is a String, so code reading it gets a number, not
	''' text.
	''' </summary>
	Private m_Ref_Unit_CD As Decimal?
	Private m_Unit_Name_TX As String
	Private m_Deposit_Item_ID As Decimal?
	''' <summary>
	''' These are three separate slots. Nothing orders them or stops the same value from appearing
	''' in more than one.
	''' </summary>
	Private m_Tax1_ID As Decimal?
	Private m_Tax2_ID As Decimal?
	Private m_Tax3_ID As Decimal?
	Private m_VendorPartNo As String
	Private m_Cost_Start_Time_DT As DateTime?
	Private m_NewCost As Decimal?
	Private m_Category_ID As Decimal?
	Private m_Sub_Category_ID As Decimal?
	Private m_Dept_ID As Decimal?
	Private m_Discontinued_YN As String
	Private m_TransmitToScale_YN As String
	Private m_CalculateQtyFromPrice_YN As String
	Private m_SendSpecialPrices_YN As String
	''' <summary>
	''' Text like UPC_TX. The two are unrelated in this class and may both be set.
	''' </summary>
	Private m_PLU_TX As String
	''' <summary>
	''' Override_Desc_YN and Scale_Desc_TX are independent fields, and the class does not choose
	''' between Scale_Desc_TX and Desc_TX based on the flag.
	''' </summary>
	Private m_Override_Desc_YN As String
	Private m_Scale_Desc_TX As String
	''' <summary>
	''' The wrapped and unwrapped tare weights are two separate Decimal? values with no unit, sign
	''' or ordering check, so any pair, including negatives, is stored unchanged.
	''' </summary>
	Private m_Wrapped_Tare_Wght_NR As Decimal?
	Private m_Unwrapped_Tare_Wght_NR As Decimal?
	Private m_Ingredients_TX As String
	''' <summary>
	''' m_Ingredients_TX and m_Ingredients_ID are separate; setting the ID does not fill the text,
	''' and setting the text does not fill the ID.
	''' </summary>
	Private m_Ingredients_ID As Decimal?
	Private m_Shelf_Life_TX As String
	''' <summary>
	''' Separate from m_Dept_ID. The two may hold different values, and nothing keeps them in step.
	''' </summary>
	Private m_Dept_Num_ID As Decimal?
	Private m_Product_Life_TX As String
	''' <summary>
	''' Stored as given. No margin is computed from NewPrice and NewCost, so this value can disagree
	''' with them.
	''' </summary>
	Private m_Target_Margin_NR As Decimal?
	''' <summary>
	''' Min and max quantities are stored as given: Min 10 with Max 4 is accepted, and Nothing in
	''' either field means no value rather than zero.
	''' </summary>
	Private m_Min_Qty_NR As Decimal?
	Private m_Max_Qty_NR As Decimal?
	Private m_Warehouse_ID As Decimal?
	Private m_Min_Max_ID As Decimal?
	''' <summary>
	''' Inventory, Case_Qty_NR and Amnt_NR are independent, and no total or per-case figure is
	''' derived from them here.
	''' </summary>
	Private m_Inventory As Decimal?
	Private m_Case_Qty_NR As Decimal?
	Private m_Amnt_NR As Decimal?
	''' <summary>
	''' Kept apart from m_Mod_DT. No member copies one into the other, so callers decide when each
	''' changes.
	''' </summary>
	Private m_OriginalMod_DT As DateTime?
	''' <summary>
	''' Not generated here; it keeps whatever Guid was last assigned.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' These three flags default to False and change only through their own setters. Assigning a
	''' data property never flips them.
	''' </summary>
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property

	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal value As Boolean)
			m_HasChanges = value
		End Set
	End Property

	''' <summary>
	''' IsDeleted and IsInserted can both be True at once, because the class does not treat them as
	''' exclusive.
	''' </summary>
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			m_IsDeleted = value
		End Set
	End Property

	Public Property Item_ID() As Decimal?
		Get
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
			' Value here is the setter's value parameter. VB identifiers ignore case, so it is the
			' same parameter named value in the other setters.
			m_Name_TX = Value
		End Set
	End Property

	Public Property Desc_TX() As String
		Get
			Return m_Desc_TX
		End Get
		Set(ByVal value As String)
			m_Desc_TX = Value
		End Set
	End Property

	Public Property Style_TX() As String
		Get
			Return m_Style_TX
		End Get
		Set(ByVal value As String)
			m_Style_TX = Value
		End Set
	End Property

	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set(ByVal value As String)
			m_Size_TX = Value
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

	Public Property Mfg_ID() As Decimal?
		Get
			Return m_Mfg_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Mfg_ID = value
		End Set
	End Property

	Public Property Ref_Item_CD() As String
		Get
			Return m_Ref_Item_CD
		End Get
		Set(ByVal value As String)
			m_Ref_Item_CD = Value
		End Set
	End Property

	Public Property Image_Url_TX() As String
		Get
			Return m_Image_Url_TX
		End Get
		Set(ByVal value As String)
			m_Image_Url_TX = Value
		End Set
	End Property

	Public Property Tax_YN() As String
		Get
			Return m_Tax_YN
		End Get
		Set(ByVal value As String)
			m_Tax_YN = Value
		End Set
	End Property

	Public Property Fract_YN() As String
		Get
			Return m_Fract_YN
		End Get
		Set(ByVal value As String)
			m_Fract_YN = Value
		End Set
	End Property

	Public Property Prompt_For_Price_YN() As String
		Get
			Return m_Prompt_For_Price_YN
		End Get
		Set(ByVal value As String)
			m_Prompt_For_Price_YN = Value
		End Set
	End Property

	Public Property POS_Discountable_YN() As String
		Get
			Return m_POS_Discountable_YN
		End Get
		Set(ByVal value As String)
			m_POS_Discountable_YN = Value
		End Set
	End Property

	Public Property Variable_Weight_YN() As String
		Get
			Return m_Variable_Weight_YN
		End Get
		Set(ByVal value As String)
			m_Variable_Weight_YN = Value
		End Set
	End Property

	Public Property Food_Stamps_YN() As String
		Get
			Return m_Food_Stamps_YN
		End Get
		Set(ByVal value As String)
			m_Food_Stamps_YN = Value
		End Set
	End Property

	Public Property Rain_Check_YN() As String
		Get
			Return m_Rain_Check_YN
		End Get
		Set(ByVal value As String)
			m_Rain_Check_YN = Value
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			m_Creat_BY = Value
		End Set
	End Property

	''' <summary>
	''' DateTime? keeps whatever Kind and time of day the caller supplied, with no conversion to
	''' local or UTC time.
	''' </summary>
	Public Property Creat_DT() As DateTime?
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Creat_DT = value
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = Value
		End Set
	End Property

	Public Property Mod_DT() As DateTime?
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Mod_DT = value
		End Set
	End Property

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = Value
		End Set
	End Property

	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set(ByVal value As String)
			m_UPC_TX = Value
		End Set
	End Property

	Public Property Color() As String
		Get
			Return m_Color
		End Get
		Set(ByVal value As String)
			m_Color = Value
		End Set
	End Property

	Public Property ItemType() As String
		Get
			Return m_ItemType
		End Get
		Set(ByVal value As String)
			m_ItemType = Value
		End Set
	End Property

	Public Property Start_Time_DT() As DateTime?
		Get
			Return m_Start_Time_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Start_Time_DT = value
		End Set
	End Property

	''' <summary>
	''' Returns the stored Decimal? unchanged, so callers should check HasValue before reading
	''' .Value, which throws InvalidOperationException when the value is Nothing.
	''' </summary>
	Public Property NewPrice() As Decimal?
		Get
			Return m_NewPrice
		End Get
		Set(ByVal value As Decimal?)
			m_NewPrice = value
		End Set
	End Property

	Public Property PriceStore() As Decimal?
		Get
			Return m_PriceStore
		End Get
		Set(ByVal value As Decimal?)
			m_PriceStore = value
		End Set
	End Property

	Public Property Custom() As String
		Get
			Return m_Custom
		End Get
		Set(ByVal value As String)
			m_Custom = Value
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

	Public Property Ref_Unit_CD() As Decimal?
		Get
			Return m_Ref_Unit_CD
		End Get
		Set(ByVal value As Decimal?)
			m_Ref_Unit_CD = value
		End Set
	End Property

	Public Property Unit_Name_TX() As String
		Get
			Return m_Unit_Name_TX
		End Get
		Set(ByVal value As String)
			m_Unit_Name_TX = Value
		End Set
	End Property

	Public Property Deposit_Item_ID() As Decimal?
		Get
			Return m_Deposit_Item_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Deposit_Item_ID = value
		End Set
	End Property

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

	Public Property VendorPartNo() As String
		Get
			Return m_VendorPartNo
		End Get
		Set(ByVal value As String)
			m_VendorPartNo = Value
		End Set
	End Property

	Public Property Cost_Start_Time_DT() As DateTime?
		Get
			Return m_Cost_Start_Time_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Cost_Start_Time_DT = value
		End Set
	End Property

	Public Property NewCost() As Decimal?
		Get
			Return m_NewCost
		End Get
		Set(ByVal value As Decimal?)
			m_NewCost = value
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

	Public Property Dept_ID() As Decimal?
		Get
			Return m_Dept_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Dept_ID = value
		End Set
	End Property

	Public Property Discontinued_YN() As String
		Get
			Return m_Discontinued_YN
		End Get
		Set(ByVal value As String)
			m_Discontinued_YN = Value
		End Set
	End Property

	Public Property TransmitToScale_YN() As String
		Get
			Return m_TransmitToScale_YN
		End Get
		Set(ByVal value As String)
			m_TransmitToScale_YN = Value
		End Set
	End Property

	Public Property CalculateQtyFromPrice_YN() As String
		Get
			Return m_CalculateQtyFromPrice_YN
		End Get
		Set(ByVal value As String)
			m_CalculateQtyFromPrice_YN = Value
		End Set
	End Property

	Public Property SendSpecialPrices_YN() As String
		Get
			Return m_SendSpecialPrices_YN
		End Get
		Set(ByVal value As String)
			m_SendSpecialPrices_YN = Value
		End Set
	End Property

	Public Property PLU_TX() As String
		Get
			Return m_PLU_TX
		End Get
		Set(ByVal value As String)
			m_PLU_TX = Value
		End Set
	End Property

	Public Property Override_Desc_YN() As String
		Get
			Return m_Override_Desc_YN
		End Get
		Set(ByVal value As String)
			m_Override_Desc_YN = Value
		End Set
	End Property

	Public Property Scale_Desc_TX() As String
		Get
			Return m_Scale_Desc_TX
		End Get
		Set(ByVal value As String)
			m_Scale_Desc_TX = Value
		End Set
	End Property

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
			m_Ingredients_TX = Value
		End Set
	End Property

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
			m_Shelf_Life_TX = Value
		End Set
	End Property

	Public Property Dept_Num_ID() As Decimal?
		Get
			Return m_Dept_Num_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Dept_Num_ID = value
		End Set
	End Property

	Public Property Product_Life_TX() As String
		Get
			Return m_Product_Life_TX
		End Get
		Set(ByVal value As String)
			m_Product_Life_TX = Value
		End Set
	End Property

	Public Property Target_Margin_NR() As Decimal?
		Get
			Return m_Target_Margin_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Target_Margin_NR = value
		End Set
	End Property

	Public Property Min_Qty_NR() As Decimal?
		Get
			Return m_Min_Qty_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Min_Qty_NR = value
		End Set
	End Property

	Public Property Max_Qty_NR() As Decimal?
		Get
			Return m_Max_Qty_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Max_Qty_NR = value
		End Set
	End Property

	''' <summary>
	''' The only warehouse key in this record. Min_Max_ID and the quantity fields are not tied to it
	''' by any check.
	''' </summary>
	Public Property Warehouse_ID() As Decimal?
		Get
			Return m_Warehouse_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Warehouse_ID = value
		End Set
	End Property

	Public Property Min_Max_ID() As Decimal?
		Get
			Return m_Min_Max_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Min_Max_ID = value
		End Set
	End Property

	Public Property Inventory() As Decimal?
		Get
			Return m_Inventory
		End Get
		Set(ByVal value As Decimal?)
			m_Inventory = value
		End Set
	End Property

	Public Property Case_Qty_NR() As Decimal?
		Get
			Return m_Case_Qty_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Case_Qty_NR = value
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
	''' Reading this never falls back to Mod_DT; if it was never assigned, it returns Nothing.
	''' </summary>
	Public Property OriginalMod_DT() As DateTime?
		Get
			Return m_OriginalMod_DT
		End Get
		Set(ByVal value As DateTime?)
			m_OriginalMod_DT = value
		End Set
	End Property

End Class
