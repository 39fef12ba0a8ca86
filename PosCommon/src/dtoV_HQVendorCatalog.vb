''' <summary>
''' Holds one row of vendor catalog data as a serializable set of properties, each a plain Get/Set
''' over its own private field with no validation, conversion or cross-field logic. Four bookkeeping
''' members (DtoGUID, IsInserted, HasChanges and IsDeleted) sit beside the row columns. Nothing
''' inside the class sets them, so whatever code fills or edits an instance has to keep them
''' current. Numeric, id and date columns are Nullable, so an absent value stays distinct from zero
''' or from a real date. Paired id and text columns, such as Dept_ID and Dept, are stored
''' independently and never looked up from each other.
''' </summary>
<Serializable()> _
Public Class dtoV_HQVendorCatalog
#Region " Public Properties "

	''' <summary>
	''' Identity of this instance, separate from Vendor_Catalog_ID. The class never generates a
	''' value, so it holds only what the creating code assigns, or the Guid structure's default when
	''' nothing is assigned.
	''' </summary>
	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As System.Guid)
			m_DtoGUID = value
		End Set
	End Property
	''' <summary>
	''' IsInserted, HasChanges and IsDeleted are independent Booleans that start False. Setting one
	''' never clears another, so an instance can carry both IsInserted and IsDeleted, and any
	''' consumer must decide which wins.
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
	''' No setter in this class raises HasChanges. Assigning Price_NR or Name_TX leaves it False, so
	''' code that edits a field must set it explicitly if later processing depends on it.
	''' </summary>
	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(value As Boolean)
			m_HasChanges = value
		End Set
	End Property
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(value As Boolean)
			m_IsDeleted = value
		End Set
	End Property
	''' <summary>
	''' Reading .Value on this or any other Nullable(Of Decimal) member while HasValue is False
	''' throws InvalidOperationException. Check HasValue or use GetValueOrDefault when the column
	''' may be unset.
	''' </summary>
	Public Property Vendor_Catalog_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Vendor_Catalog_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Vendor_Catalog_ID = value
		End Set
	End Property
	''' <summary>
	''' String columns start as Nothing rather than as text, so calling a string method on an
	''' unassigned one throws a NullReferenceException unless the caller checks first.
	''' </summary>
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(value As String)
			m_Name_TX = value
		End Set
	End Property
	''' <summary>
	''' Dept_ID is stored apart from the Dept text further down. Setting either one leaves the other
	''' untouched, so the two can disagree if a caller updates only one.
	''' </summary>
	Public Property Dept_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Dept_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Dept_ID = value
		End Set
	End Property
	''' <summary>
	''' Category_ID and the Category text, like Sub_Category_ID and Sub_Category, follow the same
	''' rule: id and name are kept separately and never synchronised by this class.
	''' </summary>
	Public Property Category_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Category_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Category_ID = value
		End Set
	End Property
	Public Property Vendor_Category_Name_TX() As String
		Get
			Return m_Vendor_Category_Name_TX
		End Get
		Set(value As String)
			m_Vendor_Category_Name_TX = value
		End Set
	End Property
	Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Sub_Category_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Sub_Category_ID = value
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
	''' <summary>
	''' Ref_Unit_CD is numeric while its display text is held in Unit_Name_TX. Neither setter reads
	''' or updates the other.
	''' </summary>
	Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
		Get
			Return m_Ref_Unit_CD
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Ref_Unit_CD = value
		End Set
	End Property
	Public Property Mfg_TX() As String
		Get
			Return m_Mfg_TX
		End Get
		Set(value As String)
			m_Mfg_TX = value
		End Set
	End Property
	''' <summary>
	''' The text is stored exactly as assigned. No format or reachability check is made here.
	''' </summary>
	Public Property Image_Url_TX() As String
		Get
			Return m_Image_Url_TX
		End Get
		Set(value As String)
			m_Image_Url_TX = value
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
	''' Creat_DT and the other DateTime columns keep the assigned value, including its Kind. The
	''' class does no time zone conversion.
	''' </summary>
	Public Property Creat_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Creat_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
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
	''' <summary>
	''' Mod_DT and OriginalMod_DT are separate fields. Assigning Mod_DT never copies into or
	''' compares against OriginalMod_DT, so any code that needs the earlier value must set
	''' OriginalMod_DT itself.
	''' </summary>
	Public Property Mod_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Mod_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_Mod_DT = value
		End Set
	End Property
	''' <summary>
	''' The _YN columns are plain strings. The setter accepts any text, including Nothing, so
	''' comparisons against expected values belong to the caller.
	''' </summary>
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(value As String)
			m_Activ_YN = value
		End Set
	End Property
	Public Property Dept() As String
		Get
			Return m_Dept
		End Get
		Set(value As String)
			m_Dept = value
		End Set
	End Property
	Public Property Category() As String
		Get
			Return m_Category
		End Get
		Set(value As String)
			m_Category = value
		End Set
	End Property
	Public Property Sub_Category() As String
		Get
			Return m_Sub_Category
		End Get
		Set(value As String)
			m_Sub_Category = value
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
	Public Property TransmitToScale_YN() As String
		Get
			Return m_TransmitToScale_YN
		End Get
		Set(value As String)
			m_TransmitToScale_YN = value
		End Set
	End Property
	''' <summary>
	''' PLU_TX, UPC_TX and CaseUPC are strings, so a code such as 00123 keeps its leading zeros,
	''' which a Decimal would drop. No length or check digit test is done here.
	''' </summary>
	Public Property PLU_TX() As String
		Get
			Return m_PLU_TX
		End Get
		Set(value As String)
			m_PLU_TX = value
		End Set
	End Property
	''' <summary>
	''' The tare weights are stored as given. Nothing converts units or rejects a negative value,
	''' and Wrapped and Unwrapped are not compared with each other.
	''' </summary>
	Public Property Wrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Wrapped_Tare_Wght_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Wrapped_Tare_Wght_NR = value
		End Set
	End Property
	Public Property Unwrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Unwrapped_Tare_Wght_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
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
	Public Property Ingredients_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Ingredients_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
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
	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set(value As String)
			m_UPC_TX = value
		End Set
	End Property
	Public Property Origin_TX() As String
		Get
			Return m_Origin_TX
		End Get
		Set(value As String)
			m_Origin_TX = value
		End Set
	End Property
	''' <summary>
	''' Min_Order_Qty_NR, Order_Qty_NR and Case_Qty_NR are independent. No setter compares them, so
	''' an Order_Qty_NR of 3 is accepted alongside a Min_Order_Qty_NR of 12.
	''' </summary>
	Public Property Min_Order_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Min_Order_Qty_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Min_Order_Qty_NR = value
		End Set
	End Property
	Public Property Order_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Order_Qty_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Order_Qty_NR = value
		End Set
	End Property
	Public Property Case_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Case_Qty_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Case_Qty_NR = value
		End Set
	End Property
	''' <summary>
	''' Price_NR, Cost_NR, SuggestedMarkup_NR, Unit_Price_NR and Unit_Cost_NR are each stored
	''' directly. None is computed from another or from Case_Qty_NR, so changing one leaves the rest
	''' as they were.
	''' </summary>
	Public Property Price_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Price_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Price_NR = value
		End Set
	End Property
	Public Property Cost_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Cost_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Cost_NR = value
		End Set
	End Property
	Public Property SuggestedMarkup_NR() As System.Nullable(Of Decimal)
		Get
			Return m_SuggestedMarkup_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_SuggestedMarkup_NR = value
		End Set
	End Property
	Public Property CaseUPC() As String
		Get
			Return m_CaseUPC
		End Get
		Set(value As String)
			m_CaseUPC = value
		End Set
	End Property
	Public Property Unit_Price_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Unit_Price_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Unit_Price_NR = value
		End Set
	End Property
	Public Property Unit_Cost_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Unit_Cost_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Unit_Cost_NR = value
		End Set
	End Property
	Public Property Vendor_Num_TX() As String
		Get
			Return m_Vendor_Num_TX
		End Get
		Set(value As String)
			m_Vendor_Num_TX = value
		End Set
	End Property
	Public Property Vendor_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Vendor_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Vendor_ID = value
		End Set
	End Property
	''' <summary>
	''' The Last_Puchase and Prev_Puchase members keep whatever values were assigned. Setting
	''' Last_Puchase_Price_NR does not move the old value into Prev_Puchase_Price_NR.
	''' </summary>
	Public Property Last_Puchase_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Last_Puchase_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_Last_Puchase_DT = value
		End Set
	End Property
	Public Property Last_Puchase_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Last_Puchase_Qty_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Last_Puchase_Qty_NR = value
		End Set
	End Property
	Public Property Last_Puchase_Price_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Last_Puchase_Price_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Last_Puchase_Price_NR = value
		End Set
	End Property
	Public Property Prev_Puchase_Price_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Prev_Puchase_Price_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Prev_Puchase_Price_NR = value
		End Set
	End Property
	Public Property Puchase_Price_Start_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Puchase_Price_Start_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_Puchase_Price_Start_DT = value
		End Set
	End Property
	Public Property Last_Freight_Cost_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Last_Freight_Cost_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Last_Freight_Cost_NR = value
		End Set
	End Property
	Public Property Last_Price_Origin_TX() As String
		Get
			Return m_Last_Price_Origin_TX
		End Get
		Set(value As String)
			m_Last_Price_Origin_TX = value
		End Set
	End Property
	Public Property Servings_Per_Container_TX() As String
		Get
			Return m_Servings_Per_Container_TX
		End Get
		Set(value As String)
			m_Servings_Per_Container_TX = value
		End Set
	End Property
	Public Property Serving_Size_Description_TX() As String
		Get
			Return m_Serving_Size_Description_TX
		End Get
		Set(value As String)
			m_Serving_Size_Description_TX = value
		End Set
	End Property
	''' <summary>
	''' Item_ID and Parent_Item_ID are unrelated fields here. The class does not check that they
	''' differ or that either exists.
	''' </summary>
	Public Property Item_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Item_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Item_ID = value
		End Set
	End Property
	Public Property Parent_Item_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Parent_Item_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Parent_Item_ID = value
		End Set
	End Property
	Public Property Vendor_Category_CD() As String
		Get
			Return m_Vendor_Category_CD
		End Get
		Set(value As String)
			m_Vendor_Category_CD = value
		End Set
	End Property
	Public Property Vendor_Catalog_Header_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Vendor_Catalog_Header_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Vendor_Catalog_Header_ID = value
		End Set
	End Property
	Public Property Store_Catalog_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Store_Catalog_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Store_Catalog_ID = value
		End Set
	End Property
	Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
		Get
			Return m_OriginalMod_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_OriginalMod_DT = value
		End Set
	End Property
#End Region
#Region " Private Fields "

	''' <summary>
	''' Backing fields for the row columns. Under the field-based serialization that the
	''' Serializable attribute enables, these private fields, not the properties, are what get
	''' written, so renaming or removing one changes the serialized form.
	''' </summary>
	Private m_Vendor_Catalog_ID As System.Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Dept_ID As System.Nullable(Of Decimal)
	Private m_Category_ID As System.Nullable(Of Decimal)
	Private m_Vendor_Category_Name_TX As String
	Private m_Sub_Category_ID As System.Nullable(Of Decimal)
	Private m_Size_TX As String
	Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
	Private m_Mfg_TX As String
	Private m_Image_Url_TX As String
	Private m_Creat_BY As String
	Private m_Creat_DT As System.Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Mod_DT As System.Nullable(Of DateTime)
	Private m_Activ_YN As String
	Private m_Dept As String
	Private m_Category As String
	Private m_Sub_Category As String
	Private m_Unit_Name_TX As String
	Private m_TransmitToScale_YN As String
	Private m_PLU_TX As String
	Private m_Wrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
	Private m_Unwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
	Private m_Ingredients_TX As String
	Private m_Ingredients_ID As System.Nullable(Of Decimal)
	Private m_Shelf_Life_TX As String
	Private m_Product_Life_TX As String
	Private m_UPC_TX As String
	Private m_Origin_TX As String
	Private m_Min_Order_Qty_NR As System.Nullable(Of Decimal)
	Private m_Order_Qty_NR As System.Nullable(Of Decimal)
	Private m_Case_Qty_NR As System.Nullable(Of Decimal)
	Private m_Price_NR As System.Nullable(Of Decimal)
	Private m_Cost_NR As System.Nullable(Of Decimal)
	Private m_SuggestedMarkup_NR As System.Nullable(Of Decimal)
	Private m_CaseUPC As String
	Private m_Unit_Price_NR As System.Nullable(Of Decimal)
	Private m_Unit_Cost_NR As System.Nullable(Of Decimal)
	Private m_Vendor_Num_TX As String
	Private m_Vendor_ID As System.Nullable(Of Decimal)
	Private m_Last_Puchase_DT As System.Nullable(Of DateTime)
	Private m_Last_Puchase_Qty_NR As System.Nullable(Of Decimal)
	Private m_Last_Puchase_Price_NR As System.Nullable(Of Decimal)
	Private m_Prev_Puchase_Price_NR As System.Nullable(Of Decimal)
	Private m_Puchase_Price_Start_DT As System.Nullable(Of DateTime)
	Private m_Last_Freight_Cost_NR As System.Nullable(Of Decimal)
	Private m_Last_Price_Origin_TX As String
	Private m_Servings_Per_Container_TX As String
	Private m_Serving_Size_Description_TX As String
	Private m_Item_ID As System.Nullable(Of Decimal)
	Private m_Parent_Item_ID As System.Nullable(Of Decimal)
	Private m_Vendor_Category_CD As String
	Private m_Vendor_Catalog_Header_ID As System.Nullable(Of Decimal)
	Private m_Store_Catalog_ID As System.Nullable(Of Decimal)
	Private m_OriginalMod_DT As System.Nullable(Of DateTime)
#End Region
#Region " DTO Infrastructure "

	''' <summary>
	''' The bookkeeping fields are serialized with the row data, so the flags and DtoGUID travel
	''' with the instance across any serialization round trip.
	''' </summary>
	Private m_DtoGUID As System.Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

#End Region
End Class
