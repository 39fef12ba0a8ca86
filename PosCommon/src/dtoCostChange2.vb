''' <summary>
''' Holds one record's data as a serializable bag of auto-implemented properties with no logic of
''' its own, so every value is read and written by outside code. Four bookkeeping members come
''' first, then descriptive and identifier fields, then NewPrice, NewBasePrice and NewCost beside
''' the current values. Nullable Decimal and Date types let a field be Nothing, which stays distinct
''' from zero or a real date.
''' </summary>
<Serializable()> _
Public Class dtoCostChange2

#Region " Public Property Definitions "
    ''' <summary>
    ''' Guid is a structure, so a new instance keeps the default Guid until a caller assigns one;
    ''' nothing in the class generates it.
    ''' </summary>
    Public Property DtoGUID() As Guid

	''' <summary>
	''' These three Boolean flags start False on construction and are never set inside the class, so
	''' any insert, change or delete marking must come from the code that fills the object.
	''' </summary>
	Public Property IsInserted() As Boolean

	Public Property HasChanges() As Boolean

	Public Property IsDeleted() As Boolean


	''' <summary>
	''' Nullable Decimal lets an identifier be Nothing rather than zero; reading .Value while it is
	''' Nothing throws InvalidOperationException, so check HasValue first.
	''' </summary>
	Public Property Item_ID() As Decimal? 

	Public Property Name_TX() As String

	Public Property Desc_TX() As String

	Public Property Style_TX() As String

	Public Property Size_TX() As String

	Public Property Color_ID() As Decimal? 

	Public Property Mfg_ID() As Decimal? 

	Public Property Ref_Item_CD() As String

	Public Property Image_Url_TX() As String

	''' <summary>
	''' The fields ending in _YN are plain strings, so the class accepts any text, including
	''' Nothing, and checks no value.
	''' </summary>
	Public Property Tax_YN() As String

	Public Property Fract_YN() As String

	Public Property Prompt_For_Price_YN() As String

	Public Property POS_Discountable_YN() As String

	Public Property Variable_Weight_YN() As String

	Public Property Food_Stamps_YN() As String

	Public Property Rain_Check_YN() As String

	Public Property Creat_BY() As String

	Public Property Creat_DT() As Date? 

	Public Property Mod_BY() As String

	Public Property Mod_DT() As Date? 

	Public Property Activ_YN() As String

	Public Property Deposit_Item_ID() As Decimal? 

	Public Property Tax1_ID() As Decimal? 

	Public Property Tax2_ID() As Decimal? 

	Public Property Tax3_ID() As Decimal? 

	Public Property Tax4_ID() As Decimal? 

	Public Property Tax5_ID() As Decimal? 

	Public Property Tax6_ID() As Decimal? 

	Public Property Category_ID() As Decimal? 

	Public Property Sub_Category_ID() As Decimal? 

	Public Property Discontinued_YN() As String

	Public Property TransmitToScale_YN() As String

	Public Property CalculateQtyFromPrice_YN() As String

	Public Property SendSpecialPrices_YN() As String

	Public Property PLU_TX() As String

	Public Property Override_Desc_YN() As String

	Public Property Scale_Desc_TX() As String

	Public Property Wrapped_Tare_Wght_NR() As Decimal? 

	Public Property Unwrapped_Tare_Wght_NR() As Decimal? 

	Public Property Ingredients_TX() As String

	Public Property Ingredients_ID() As Decimal? 

	Public Property Shelf_Life_TX() As String

	Public Property Ref_Custom_ID() As Decimal? 

	Public Property Ref_Unit_CD() As Decimal? 

	Public Property Dept_Num_ID() As Decimal? 

	Public Property Product_Life_TX() As String

	Public Property Target_Margin_NR() As Decimal? 

	Public Property Update_Base_Case_Costs_YN() As String

	Public Property Auto_Update_Cost_YN() As String

	Public Property Color() As String

	Public Property ItemType() As String

	Public Property Custom() As String

	Public Property Unit_Name_TX() As String

	Public Property Dept_ID() As Decimal?

	Public Property Mfg_Type_CD() As Decimal?

	Public Property UPC_TX() As String

	Public Property Average_Margin_Cost_NR() As Decimal? 

	Public Property Catalog_Margin_Cost_NR() As Decimal? 

	Public Property Inventory_Qty_NR() As Decimal? 

	Public Property Last_Price_Change_DT() As Date? 

	Public Property PriceStore() As Decimal? 

	Public Property Start_Time_DT() As Date? 

	Public Property Cost_Start_Time_DT() As Date? 

	Public Property Min_Max_ID() As Decimal? 

	Public Property Warehouse_ID() As Decimal? 

	Public Property Order_Min_Qty_NR() As Decimal? 

	Public Property Order_Max_Qty_NR() As Decimal? 

	Public Property Primary_Item_Location_ID() As Decimal? 

	Public Property Primary_Item_Location_Name_Tx() As String

	Public Property Secondary_Item_Location_ID() As Decimal? 

	Public Property Secondary_Item_Location_Name_Tx() As String

	''' <summary>
	''' These fields are independent of PriceStore and the margin fields; assigning one updates
	''' nothing else.
	''' </summary>
	Public Property NewPrice() As Decimal? 

	Public Property NewBasePrice() As Decimal? 

	Public Property NewCost() As Decimal? 

	Public Property Parent_Item_ID() As Decimal? 

#End Region

End Class
