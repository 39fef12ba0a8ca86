' Compiled only when DTO_ONLY is not defined, this part of CostChange exposes read-only original
' values for the record's fields, returns its key, and converts between the business object and
' dtoCostChange. LoadDataFromDto copies every field from a dto between StartDataLoad and
' EndDataLoad, can call AcceptChanges so the loaded values become the accepted state, and then
' loads child dtos. GetDto does the reverse: it builds a new dto from the current values, marks it
' as inserted or changed, and then asks for child dtos. GetClone builds a separate CostChange with
' a fresh DtoGUID and the same field values, but it does not carry over IsDeleted, the change
' flags or child dtos.
#If Not DTO_ONLY Then
Imports PosCommon
Imports GalriVik
Imports System.Net.Http
Partial Public Class CostChange
    Inherits BaseBizDataObject

#Region "Original Values"

	''' <summary>
	''' Each Original property only reads its m_Org backing field and has no setter, so outside code
	''' can compare original and current values but cannot change an original. Nullable Decimal
	''' results are Nothing when no original value is held.
	''' </summary>
	Public ReadOnly Property OriginalWrapped_Tare_Wght_NR As Decimal?
		Get
			Return m_OrgWrapped_Tare_Wght_NR
		End Get
	End Property

	Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR As Decimal?
		Get
			Return m_OrgUnwrapped_Tare_Wght_NR
		End Get
	End Property

	''' <summary>
	''' String originals have no nullable wrapper, so an absent value shows up as whatever the
	''' backing field holds, Nothing included. Callers comparing against the current Ingredients_TX
	''' should allow for Nothing on either side.
	''' </summary>
	Public ReadOnly Property OriginalIngredients_TX As String
		Get
			Return m_OrgIngredients_TX
		End Get
	End Property

	Public ReadOnly Property OriginalIngredients_ID As Decimal?
		Get
			Return m_OrgIngredients_ID
		End Get
	End Property

	Public ReadOnly Property OriginalShelf_Life_TX As String
		Get
			Return m_OrgShelf_Life_TX
		End Get
	End Property

	Public ReadOnly Property OriginalDept_Num_ID As Decimal?
		Get
			Return m_OrgDept_Num_ID
		End Get
	End Property

	Public ReadOnly Property OriginalProduct_Life_TX As String
		Get
			Return m_OrgProduct_Life_TX
		End Get
	End Property

	''' <summary>
	''' The margin, cost and price originals below follow the same pattern. The getter returns the
	''' stored Decimal? unchanged, with no rounding or defaulting, so Nothing stays Nothing.
	''' </summary>
	Public ReadOnly Property OriginalTarget_Margin_NR As Decimal?
		Get
			Return m_OrgTarget_Margin_NR
		End Get
	End Property

	Public ReadOnly Property OriginalExtra_Cost_NR As Decimal?
		Get
			Return m_OrgExtra_Cost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalFreight_Cost_NR As Decimal?
		Get
			Return m_OrgFreight_Cost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalReg_Price_NR As Decimal?
		Get
			Return m_OrgReg_Price_NR
		End Get
	End Property

	Public ReadOnly Property OriginalAmnt_NR As Decimal?
		Get
			Return m_OrgAmnt_NR
		End Get
	End Property

	Public ReadOnly Property OriginalAverage_Margin_Cost_NR As Decimal?
		Get
			Return m_OrgAverage_Margin_Cost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalCatalog_Margin_Cost_NR As Decimal?
		Get
			Return m_OrgCatalog_Margin_Cost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalInventory_Qty_NR As Decimal?
		Get
			Return m_OrgInventory_Qty_NR
		End Get
	End Property

	Public ReadOnly Property OriginalCost_Discount_NR As Decimal?
		Get
			Return m_OrgCost_Discount_NR
		End Get
	End Property

	Public ReadOnly Property OriginalSugg_Price_NR As Decimal?
		Get
			Return m_OrgSugg_Price_NR
		End Get
	End Property

	Public ReadOnly Property OriginalSugg_Margin_NR As Decimal?
		Get
			Return m_OrgSugg_Margin_NR
		End Get
	End Property

	''' <summary>
	''' YN originals are held as strings, not Booleans. The getter returns the stored text exactly
	''' as it is.
	''' </summary>
	Public ReadOnly Property OriginalUpdate_Base_Case_Costs_YN As String
		Get
			Return m_OrgUpdate_Base_Case_Costs_YN
		End Get
	End Property

	Public ReadOnly Property OriginalAuto_Update_Cost_YN As String
		Get
			Return m_OrgAuto_Update_Cost_YN
		End Get
	End Property

	Public ReadOnly Property OriginalBase_Item_ID As Decimal?
		Get
			Return m_OrgBase_Item_ID
		End Get
	End Property

	Public ReadOnly Property OriginalBase_Item_No As String
		Get
			Return m_OrgBase_Item_No
		End Get
	End Property

	Public ReadOnly Property OriginalBase_Price_Nr As Decimal?
		Get
			Return m_OrgBase_Price_Nr
		End Get
	End Property

	Public ReadOnly Property OriginalBase_Item_Name_TX As String
		Get
			Return m_OrgBase_Item_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalBase_Target_Margin_NR As Decimal?
		Get
			Return m_OrgBase_Target_Margin_NR
		End Get
	End Property

	''' <summary>
	''' NewBasePrice is treated like any stored field here: its original is read from
	''' m_OrgNewBasePrice and is not computed from the base price or margin.
	''' </summary>
	Public ReadOnly Property OriginalNewBasePrice As Decimal?
		Get
			Return m_OrgNewBasePrice
		End Get
	End Property

	Public ReadOnly Property OriginalCase_Qty_NR As Decimal?
		Get
			Return m_OrgCase_Qty_NR
		End Get
	End Property

	Public ReadOnly Property OriginalStore_ID As Decimal?
		Get
			Return m_OrgStore_ID
		End Get
	End Property

	''' <summary>
	''' This is the only Date? original in this group. Like the Decimal? ones, it returns Nothing
	''' when no original date is held.
	''' </summary>
	Public ReadOnly Property OriginalLast_Price_Change_DT As Date?
		Get
			Return m_OrgLast_Price_Change_DT
		End Get
	End Property

	Public ReadOnly Property OriginalMin_Max_ID As Decimal?
		Get
			Return m_OrgMin_Max_ID
		End Get
	End Property

	Public ReadOnly Property OriginalWarehouse_ID As Decimal?
		Get
			Return m_OrgWarehouse_ID
		End Get
	End Property

	Public ReadOnly Property OriginalOrder_Min_Qty_NR As Decimal?
		Get
			Return m_OrgOrder_Min_Qty_NR
		End Get
	End Property

	Public ReadOnly Property OriginalOrder_Max_Qty_NR As Decimal?
		Get
			Return m_OrgOrder_Max_Qty_NR
		End Get
	End Property

	Public ReadOnly Property OriginalPrimary_Item_Location_ID As Decimal?
		Get
			Return m_OrgPrimary_Item_Location_ID
		End Get
	End Property

	Public ReadOnly Property OriginalPrimary_Item_Location_Name_Tx As String
		Get
			Return m_OrgPrimary_Item_Location_Name_Tx
		End Get
	End Property

	Public ReadOnly Property OriginalSecondary_Item_Location_ID As Decimal?
		Get
			Return m_OrgSecondary_Item_Location_ID
		End Get
	End Property

	Public ReadOnly Property OriginalSecondary_Item_Location_Name_TX As String
		Get
			Return m_OrgSecondary_Item_Location_Name_TX
		End Get
	End Property

	''' <summary>
	''' Parent_Item_ID is the last original exposed, and it matches the last field copied by
	''' LoadDataFromDto, GetDto and GetClone.
	''' </summary>
	Public ReadOnly Property OriginalParent_Item_ID As Decimal?
		Get
			Return m_OrgParent_Item_ID
		End Get
	End Property

#End Region

#Region "Virtual Functions"

	''' <summary>
	''' The base class gets this record's key from Part_ID, not Item_ID, boxed as Object. Changing
	''' which field is copied into Part_ID therefore changes the identity the base class sees.
	''' </summary>
	Public Overrides ReadOnly Property PkId As Object
		Get
			Return Part_ID
		End Get
	End Property

#End Region

#Region "IDTOConvertable Implementation"

	''' <summary>
	''' This overload passes Accept as True, so the loaded values are accepted straight away.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoCostChange)
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' Accept decides whether AcceptChanges runs after the copy. Pass False to keep whatever change
	''' state the load leaves, for example so the loaded values can still be saved as edits.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoCostChange, ByVal Accept As Boolean)
		' Every assignment below runs between StartDataLoad and EndDataLoad. New field copies must
		' go inside this pair, not after EndDataLoad.
		Call StartDataLoad()
		' The incoming dto is kept in m_Dto. GetDto later replaces it with a new instance, so this
		' reference lasts only until the next GetDto call.
		m_Dto = dto
		' The dto's GUID is taken over, so the object and the dto it came from share one identity.
		' GetClone gives out a new GUID instead.
		DtoGUID = dto.DtoGUID
		' IsDeleted is copied from the dto, but IsInserted and HasChanges are not read here.
		' Change state comes only from the load itself and the optional AcceptChanges.
		IsDeleted = dto.IsDeleted
		Item_ID = dto.Item_ID
		Name_TX = dto.Name_TX
		Desc_TX = dto.Desc_TX
		Style_TX = dto.Style_TX
		Size_TX = dto.Size_TX
		Color_ID = dto.Color_ID
		Mfg_ID = dto.Mfg_ID
		Ref_Item_CD = dto.Ref_Item_CD
		Image_Url_TX = dto.Image_Url_TX
		Tax_YN = dto.Tax_YN
		Fract_YN = dto.Fract_YN
		Prompt_For_Price_YN = dto.Prompt_For_Price_YN
		POS_Discountable_YN = dto.POS_Discountable_YN
		Variable_Weight_YN = dto.Variable_Weight_YN
		Food_Stamps_YN = dto.Food_Stamps_YN
		Rain_Check_YN = dto.Rain_Check_YN
		Creat_BY = dto.Creat_BY
		Creat_DT = dto.Creat_DT
		Mod_BY = dto.Mod_BY
		Mod_DT = dto.Mod_DT
		Activ_YN = dto.Activ_YN
		UPC_TX = dto.UPC_TX
		Color = dto.Color
		ItemType = dto.ItemType
		Start_Time_DT = dto.Start_Time_DT
		NewPrice = dto.NewPrice
		PriceStore = dto.PriceStore
		Custom = dto.Custom
		Ref_Custom_ID = dto.Ref_Custom_ID
		Ref_Unit_CD = dto.Ref_Unit_CD
		Unit_Name_TX = dto.Unit_Name_TX
		Deposit_Item_ID = dto.Deposit_Item_ID
		Tax1_ID = dto.Tax1_ID
		Tax2_ID = dto.Tax2_ID
		Tax3_ID = dto.Tax3_ID
		Tax4_ID = dto.Tax4_ID
		Tax5_ID = dto.Tax5_ID
		Tax6_ID = dto.Tax6_ID
		VendorPartNo = dto.VendorPartNo
		Vendor_ID = dto.Vendor_ID
		Min_Qty_NR = dto.Min_Qty_NR
		Order_Qty_NR = dto.Order_Qty_NR
		Cost_Start_Time_DT = dto.Cost_Start_Time_DT
		Cost = dto.Cost
		NewCost = dto.NewCost
		' Part_ID is the value PkId returns, so after this line the object reports the dto's key.
		Part_ID = dto.Part_ID
		Order_YN = dto.Order_YN
		Order_Item_ID = dto.Order_Item_ID
		Category_ID = dto.Category_ID
		Sub_Category_ID = dto.Sub_Category_ID
		Dept_ID = dto.Dept_ID
		Mfg_Type_CD = dto.Mfg_Type_CD
		Discontinued_YN = dto.Discontinued_YN
		TransmitToScale_YN = dto.TransmitToScale_YN
		CalculateQtyFromPrice_YN = dto.CalculateQtyFromPrice_YN
		SendSpecialPrices_YN = dto.SendSpecialPrices_YN
		PLU_TX = dto.PLU_TX
		Override_Desc_YN = dto.Override_Desc_YN
		Scale_Desc_TX = dto.Scale_Desc_TX
		Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR
		Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR
		Ingredients_TX = dto.Ingredients_TX
		Ingredients_ID = dto.Ingredients_ID
		Shelf_Life_TX = dto.Shelf_Life_TX
		Dept_Num_ID = dto.Dept_Num_ID
		Product_Life_TX = dto.Product_Life_TX
		Target_Margin_NR = dto.Target_Margin_NR
		Extra_Cost_NR = dto.Extra_Cost_NR
		Freight_Cost_NR = dto.Freight_Cost_NR
		Reg_Price_NR = dto.Reg_Price_NR
		Amnt_NR = dto.Amnt_NR
		Average_Margin_Cost_NR = dto.Average_Margin_Cost_NR
		Catalog_Margin_Cost_NR = dto.Catalog_Margin_Cost_NR
		Inventory_Qty_NR = dto.Inventory_Qty_NR
		Cost_Discount_NR = dto.Cost_Discount_NR
		Sugg_Price_NR = dto.Sugg_Price_NR
		Sugg_Margin_NR = dto.Sugg_Margin_NR
		Update_Base_Case_Costs_YN = dto.Update_Base_Case_Costs_YN
		Auto_Update_Cost_YN = dto.Auto_Update_Cost_YN
		Base_Item_ID = dto.Base_Item_ID
		Base_Item_No = dto.Base_Item_No
		Base_Price_Nr = dto.Base_Price_Nr
		Base_Item_Name_TX = dto.Base_Item_Name_TX
		Base_Target_Margin_NR = dto.Base_Target_Margin_NR
		NewBasePrice = dto.NewBasePrice
		Case_Qty_NR = dto.Case_Qty_NR
		Store_ID = dto.Store_ID
		Last_Price_Change_DT = dto.Last_Price_Change_DT
		Min_Max_ID = dto.Min_Max_ID
		Warehouse_ID = dto.Warehouse_ID
		Order_Min_Qty_NR = dto.Order_Min_Qty_NR
		Order_Max_Qty_NR = dto.Order_Max_Qty_NR
		Primary_Item_Location_ID = dto.Primary_Item_Location_ID
		Primary_Item_Location_Name_Tx = dto.Primary_Item_Location_Name_Tx
		Secondary_Item_Location_ID = dto.Secondary_Item_Location_ID
		Secondary_Item_Location_Name_TX = dto.Secondary_Item_Location_Name_TX
		Parent_Item_ID = dto.Parent_Item_ID
		' EndDataLoad runs before AcceptChanges, so the load is closed before the values are
		' accepted.
		Call EndDataLoad()
		' With Accept False the object keeps the state left by the load, and the same values can
		' later come back out of GetDto with HasChanges set.
		If Accept Then
			Call AcceptChanges()
		End If
		' Child dtos are loaded last, after the scalar fields are set and, when requested,
		' accepted. Anything they read from this object therefore sees the loaded values.
		Call LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Builds a dto from the current property values, marks its insert or change state, and then
	''' collects child dtos into it.
	''' </summary>
	Public Function GetDto() As dtoCostChange
		' A new dto is created on every call, so a dto returned earlier is not changed by later
		' edits or by calling GetDto again. m_Dto now points to this new instance.
		m_Dto = New dtoCostChange
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' IsInserted takes precedence over HasChanges. A new record that has also been edited
		' sends IsInserted True and leaves HasChanges unset, while an existing edited record sends
		' HasChanges True.
		If IsInserted Then
			m_Dto.IsInserted = True
		Else
			' HasChanges is only ever set to True here. When there are no changes, the dto keeps
			' its default value.
			If HasChanges Then m_Dto.HasChanges = True
		End If
		' The fields from here on are copied in the same order as in LoadDataFromDto. Keeping the
		' two lists matched means a dto from GetDto, passed back to LoadDataFromDto, restores
		' every field.
		m_Dto.Item_ID = Item_ID
		m_Dto.Name_TX = Name_TX
		m_Dto.Desc_TX = Desc_TX
		m_Dto.Style_TX = Style_TX
		m_Dto.Size_TX = Size_TX
		m_Dto.Color_ID = Color_ID
		m_Dto.Mfg_ID = Mfg_ID
		m_Dto.Ref_Item_CD = Ref_Item_CD
		m_Dto.Image_Url_TX = Image_Url_TX
		m_Dto.Tax_YN = Tax_YN
		m_Dto.Fract_YN = Fract_YN
		m_Dto.Prompt_For_Price_YN = Prompt_For_Price_YN
		m_Dto.POS_Discountable_YN = POS_Discountable_YN
		m_Dto.Variable_Weight_YN = Variable_Weight_YN
		m_Dto.Food_Stamps_YN = Food_Stamps_YN
		m_Dto.Rain_Check_YN = Rain_Check_YN
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Activ_YN = Activ_YN
		m_Dto.UPC_TX = UPC_TX
		m_Dto.Color = Color
		m_Dto.ItemType = ItemType
		m_Dto.Start_Time_DT = Start_Time_DT
		m_Dto.NewPrice = NewPrice
		m_Dto.PriceStore = PriceStore
		m_Dto.Custom = Custom
		m_Dto.Ref_Custom_ID = Ref_Custom_ID
		m_Dto.Ref_Unit_CD = Ref_Unit_CD
		m_Dto.Unit_Name_TX = Unit_Name_TX
		m_Dto.Deposit_Item_ID = Deposit_Item_ID
		m_Dto.Tax1_ID = Tax1_ID
		m_Dto.Tax2_ID = Tax2_ID
		m_Dto.Tax3_ID = Tax3_ID
		m_Dto.Tax4_ID = Tax4_ID
		m_Dto.Tax5_ID = Tax5_ID
		m_Dto.Tax6_ID = Tax6_ID
		m_Dto.VendorPartNo = VendorPartNo
		m_Dto.Vendor_ID = Vendor_ID
		m_Dto.Min_Qty_NR = Min_Qty_NR
		m_Dto.Order_Qty_NR = Order_Qty_NR
		m_Dto.Cost_Start_Time_DT = Cost_Start_Time_DT
		m_Dto.Cost = Cost
		m_Dto.NewCost = NewCost
		' Part_ID goes into the dto as well, so the key PkId reports reaches the receiver.
		m_Dto.Part_ID = Part_ID
		m_Dto.Order_YN = Order_YN
		m_Dto.Order_Item_ID = Order_Item_ID
		m_Dto.Category_ID = Category_ID
		m_Dto.Sub_Category_ID = Sub_Category_ID
		m_Dto.Dept_ID = Dept_ID
		m_Dto.Mfg_Type_CD = Mfg_Type_CD
		m_Dto.Discontinued_YN = Discontinued_YN
		m_Dto.TransmitToScale_YN = TransmitToScale_YN
		m_Dto.CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN
		m_Dto.SendSpecialPrices_YN = SendSpecialPrices_YN
		m_Dto.PLU_TX = PLU_TX
		m_Dto.Override_Desc_YN = Override_Desc_YN
		m_Dto.Scale_Desc_TX = Scale_Desc_TX
		m_Dto.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR
		m_Dto.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR
		m_Dto.Ingredients_TX = Ingredients_TX
		m_Dto.Ingredients_ID = Ingredients_ID
		m_Dto.Shelf_Life_TX = Shelf_Life_TX
		m_Dto.Dept_Num_ID = Dept_Num_ID
		m_Dto.Product_Life_TX = Product_Life_TX
		m_Dto.Target_Margin_NR = Target_Margin_NR
		m_Dto.Extra_Cost_NR = Extra_Cost_NR
		m_Dto.Freight_Cost_NR = Freight_Cost_NR
		m_Dto.Reg_Price_NR = Reg_Price_NR
		m_Dto.Amnt_NR = Amnt_NR
		m_Dto.Average_Margin_Cost_NR = Average_Margin_Cost_NR
		m_Dto.Catalog_Margin_Cost_NR = Catalog_Margin_Cost_NR
		m_Dto.Inventory_Qty_NR = Inventory_Qty_NR
		m_Dto.Cost_Discount_NR = Cost_Discount_NR
		m_Dto.Sugg_Price_NR = Sugg_Price_NR
		m_Dto.Sugg_Margin_NR = Sugg_Margin_NR
		m_Dto.Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN
		m_Dto.Auto_Update_Cost_YN = Auto_Update_Cost_YN
		m_Dto.Base_Item_ID = Base_Item_ID
		m_Dto.Base_Item_No = Base_Item_No
		m_Dto.Base_Price_Nr = Base_Price_Nr
		m_Dto.Base_Item_Name_TX = Base_Item_Name_TX
		m_Dto.Base_Target_Margin_NR = Base_Target_Margin_NR
		m_Dto.NewBasePrice = NewBasePrice
		m_Dto.Case_Qty_NR = Case_Qty_NR
		m_Dto.Store_ID = Store_ID
		m_Dto.Last_Price_Change_DT = Last_Price_Change_DT
		m_Dto.Min_Max_ID = Min_Max_ID
		m_Dto.Warehouse_ID = Warehouse_ID
		m_Dto.Order_Min_Qty_NR = Order_Min_Qty_NR
		m_Dto.Order_Max_Qty_NR = Order_Max_Qty_NR
		m_Dto.Primary_Item_Location_ID = Primary_Item_Location_ID
		m_Dto.Primary_Item_Location_Name_Tx = Primary_Item_Location_Name_Tx
		m_Dto.Secondary_Item_Location_ID = Secondary_Item_Location_ID
		m_Dto.Secondary_Item_Location_Name_TX = Secondary_Item_Location_Name_TX
		' Parent_Item_ID is the last scalar copied. Any new field needs matching lines here, in
		' LoadDataFromDto and in GetClone.
		m_Dto.Parent_Item_ID = Parent_Item_ID
		' GetChildDtos is called only after m_Dto holds the new, fully filled instance. Calling it
		' earlier would run it before the scalar fields are in place.
		Me.GetChildDtos()
		Return m_Dto
	End Function

    ''' <summary>
    ''' Makes a separate CostChange with the same field values, for use as an independent copy
    ''' rather than the same record.
    ''' </summary>
    Public Function GetClone() As CostChange
        ' The clone gets a fresh DtoGUID, so it is not treated as the same dto as the source. Its
        ' Part_ID is still copied, so PkId returns the same key as the source. IsDeleted, the
        ' insert and change flags, and child dtos are not set here, and the object initializer
        ' does not call StartDataLoad or AcceptChanges.
        Return New CostChange With {
            .DtoGUID = Guid.NewGuid(),
            .Item_ID = Item_ID,
            .Name_TX = Name_TX,
            .Desc_TX = Desc_TX,
            .Style_TX = Style_TX,
            .Size_TX = Size_TX,
            .Color_ID = Color_ID,
            .Mfg_ID = Mfg_ID,
            .Ref_Item_CD = Ref_Item_CD,
            .Image_Url_TX = Image_Url_TX,
            .Tax_YN = Tax_YN,
            .Fract_YN = Fract_YN,
            .Prompt_For_Price_YN = Prompt_For_Price_YN,
            .POS_Discountable_YN = POS_Discountable_YN,
            .Variable_Weight_YN = Variable_Weight_YN,
            .Food_Stamps_YN = Food_Stamps_YN,
            .Rain_Check_YN = Rain_Check_YN,
            .Creat_BY = Creat_BY,
            .Creat_DT = Creat_DT,
            .Mod_BY = Mod_BY,
            .Mod_DT = Mod_DT,
            .Activ_YN = Activ_YN,
            .UPC_TX = UPC_TX,
            .Color = Color,
            .ItemType = ItemType,
            .Start_Time_DT = Start_Time_DT,
            .NewPrice = NewPrice,
            .PriceStore = PriceStore,
            .Custom = Custom,
            .Ref_Custom_ID = Ref_Custom_ID,
            .Ref_Unit_CD = Ref_Unit_CD,
            .Unit_Name_TX = Unit_Name_TX,
            .Deposit_Item_ID = Deposit_Item_ID,
            .Tax1_ID = Tax1_ID,
            .Tax2_ID = Tax2_ID,
            .Tax3_ID = Tax3_ID,
            .Tax4_ID = Tax4_ID,
            .Tax5_ID = Tax5_ID,
            .Tax6_ID = Tax6_ID,
            .VendorPartNo = VendorPartNo,
            .Vendor_ID = Vendor_ID,
            .Min_Qty_NR = Min_Qty_NR,
            .Order_Qty_NR = Order_Qty_NR,
            .Cost_Start_Time_DT = Cost_Start_Time_DT,
            .Cost = Cost,
            .NewCost = NewCost,
            .Part_ID = Part_ID,
            .Order_YN = Order_YN,
            .Order_Item_ID = Order_Item_ID,
            .Category_ID = Category_ID,
            .Sub_Category_ID = Sub_Category_ID,
            .Dept_ID = Dept_ID,
            .Mfg_Type_CD = Mfg_Type_CD,
            .Discontinued_YN = Discontinued_YN,
            .TransmitToScale_YN = TransmitToScale_YN,
            .CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN,
            .SendSpecialPrices_YN = SendSpecialPrices_YN,
            .PLU_TX = PLU_TX,
            .Override_Desc_YN = Override_Desc_YN,
            .Scale_Desc_TX = Scale_Desc_TX,
            .Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR,
            .Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR,
            .Ingredients_TX = Ingredients_TX,
            .Ingredients_ID = Ingredients_ID,
            .Shelf_Life_TX = Shelf_Life_TX,
            .Dept_Num_ID = Dept_Num_ID,
            .Product_Life_TX = Product_Life_TX,
            .Target_Margin_NR = Target_Margin_NR,
            .Extra_Cost_NR = Extra_Cost_NR,
            .Freight_Cost_NR = Freight_Cost_NR,
            .Reg_Price_NR = Reg_Price_NR,
            .Amnt_NR = Amnt_NR,
            .Average_Margin_Cost_NR = Average_Margin_Cost_NR,
            .Catalog_Margin_Cost_NR = Catalog_Margin_Cost_NR,
            .Inventory_Qty_NR = Inventory_Qty_NR,
            .Cost_Discount_NR = Cost_Discount_NR,
            .Sugg_Price_NR = Sugg_Price_NR,
            .Sugg_Margin_NR = Sugg_Margin_NR,
            .Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN,
            .Auto_Update_Cost_YN = Auto_Update_Cost_YN,
            .Base_Item_ID = Base_Item_ID,
            .Base_Item_No = Base_Item_No,
            .Base_Price_Nr = Base_Price_Nr,
            .Base_Item_Name_TX = Base_Item_Name_TX,
            .Base_Target_Margin_NR = Base_Target_Margin_NR,
            .NewBasePrice = NewBasePrice,
            .Case_Qty_NR = Case_Qty_NR,
            .Store_ID = Store_ID,
            .Last_Price_Change_DT = Last_Price_Change_DT,
            .Min_Max_ID = Min_Max_ID,
            .Warehouse_ID = Warehouse_ID,
            .Order_Min_Qty_NR = Order_Min_Qty_NR,
            .Order_Max_Qty_NR = Order_Max_Qty_NR,
            .Primary_Item_Location_ID = Primary_Item_Location_ID,
            .Primary_Item_Location_Name_Tx = Primary_Item_Location_Name_Tx,
            .Secondary_Item_Location_ID = Secondary_Item_Location_ID,
            .Secondary_Item_Location_Name_TX = Secondary_Item_Location_Name_TX,
            .Parent_Item_ID = Parent_Item_ID
        }
    End Function

#End Region

End Class
#End If
