' Keeps one flat record of item, scale-label, tax and price columns as an editable object that
' tracks its own changes. Every column exists in three copies: the current value behind each
' public property, an edit snapshot taken by BeginEdit and restored by CancelEdit, and an accepted
' copy set by AcceptChanges and returned by the Original read-only properties. Data comes in
' through the field-by-field constructor or through LoadDataFromDto, which pushes each DTO value
' through the property setters. It goes out through GetDto or GetClone, which read the same
' properties back. A setter stores a value and calls NotifyPropertyChanged only when it differs
' from the one held, and Nothing and an empty string, or two Nullables without values, count as
' the same empty state. CancelEdit can only restore values captured by an earlier BeginEdit, so
' edits that must be revertible have to follow a BeginEdit call.
Imports GalriVik
Imports PosCommon



Partial Public Class V_ScaleItemsWithAllPrices

	Inherits GalriVik.BaseBizDataObject
	''' <summary>
	''' Identifier carried to and from the DTO. LoadDataFromDto copies it in and GetDto copies it
	''' out. GetClone gives the copy a fresh NewGuid value instead of sharing this one, so a clone
	''' never carries the same DtoGUID as its source.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Holds the DTO last passed to LoadDataFromDto or last built by GetDto. Every GetDto call
	''' replaces it with a new instance, so the reference held here changes after each export and
	''' cannot be kept as a stable handle.
	''' </summary>
	Private m_Dto As dtoV_ScaleItemsWithAllPrices
	''' <summary>
	''' Current values. The fields from here down to m_Force_Shelf_Life_YN back the public
	''' properties. The parameterized constructor and CancelEdit write them directly, which bypasses
	''' the setters and their notifications. LoadDataFromDto and GetClone go through the setters, so
	''' the empty and equality rules apply on those paths.
	''' </summary>
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Desc_TX As String
	Private m_Category_ID As Nullable(Of Decimal)
	Private m_Sub_Category_ID As Nullable(Of Decimal)
	Private m_Style_TX As String
	Private m_Size_TX As String
	Private m_Ref_Unit_CD As Nullable(Of Decimal)
	Private m_Color_ID As Nullable(Of Decimal)
	Private m_Mfg_ID As Nullable(Of Decimal)
	Private m_Ref_Item_CD As String
	Private m_Image_Url_TX As String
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
	Private m_UPC As String
	Private m_Color As String
	Private m_ItemType As String
	Private m_Override_Desc_YN As String
	Private m_Scale_Desc_TX As String
	Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
	Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
	Private m_Ingredients_TX As String
	Private m_Dept_Num_ID As Nullable(Of Decimal)
	Private m_Ingredients_ID As Nullable(Of Decimal)
	Private m_Shelf_Life_TX As String
	Private m_Product_Life_TX As String
	Private m_Invatron_Code_TX As String
	Private m_Discontinued_YN As String
	Private m_TransmitToScale_YN As String
	Private m_CalculateQtyFromPrice_YN As String
	Private m_SendSpecialPrices_YN As String
	Private m_Custom As String
	Private m_Unit_Name_TX As String
	Private m_Deposit_Item_ID As Nullable(Of Decimal)
	Private m_Tax1_ID As Nullable(Of Decimal)
	Private m_Tax2_ID As Nullable(Of Decimal)
	Private m_Tax3_ID As Nullable(Of Decimal)
	Private m_Ref_Custom_ID As Nullable(Of Decimal)
	Private m_Reg_Price_NR As Nullable(Of Decimal)
	Private m_Inventory_Qty_NR As Nullable(Of Decimal)
	Private m_PLU_TX As String
	Private m_DupPluCount_NR As Nullable(Of Decimal)
	Private m_Price_ID As Nullable(Of Decimal)
	Private m_Store_ID As Nullable(Of Decimal)
	Private m_Start_Time_DT As Nullable(Of DateTime)
	Private m_End_Time_DT As Nullable(Of DateTime)
	Private m_Amnt_NR As Nullable(Of Decimal)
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
	''' Edit snapshot. BeginEdit fills the fields from here down to m_OldForce_Shelf_Life_YN from
	''' the current values, and CancelEdit copies them back. Nothing else reads them, so until the
	''' first BeginEdit they hold only their type defaults: Nothing for strings and Nullables
	''' without values.
	''' </summary>
	Private m_OldItem_ID As Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldDesc_TX As String
	Private m_OldCategory_ID As Nullable(Of Decimal)
	Private m_OldSub_Category_ID As Nullable(Of Decimal)
	Private m_OldStyle_TX As String
	Private m_OldSize_TX As String
	Private m_OldRef_Unit_CD As Nullable(Of Decimal)
	Private m_OldColor_ID As Nullable(Of Decimal)
	Private m_OldMfg_ID As Nullable(Of Decimal)
	Private m_OldRef_Item_CD As String
	Private m_OldImage_Url_TX As String
	Private m_OldTax_YN As String
	Private m_OldFract_YN As String
	Private m_OldPrompt_For_Price_YN As String
	Private m_OldPOS_Discountable_YN As String
	Private m_OldVariable_Weight_YN As String
	Private m_OldFood_Stamps_YN As String
	Private m_OldRain_Check_YN As String
	Private m_OldCreat_BY As String
	Private m_OldCreat_DT As Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldMod_DT As Nullable(Of DateTime)
	Private m_OldActiv_YN As String
	Private m_OldUPC_TX As String
	Private m_OldUPC As String
	Private m_OldColor As String
	Private m_OldItemType As String
	Private m_OldOverride_Desc_YN As String
	Private m_OldScale_Desc_TX As String
	Private m_OldWrapped_Tare_Wght_NR As Nullable(Of Decimal)
	Private m_OldUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)
	Private m_OldIngredients_TX As String
	Private m_OldDept_Num_ID As Nullable(Of Decimal)
	Private m_OldIngredients_ID As Nullable(Of Decimal)
	Private m_OldShelf_Life_TX As String
	Private m_OldProduct_Life_TX As String
	Private m_OldInvatron_Code_TX As String
	Private m_OldDiscontinued_YN As String
	Private m_OldTransmitToScale_YN As String
	Private m_OldCalculateQtyFromPrice_YN As String
	Private m_OldSendSpecialPrices_YN As String
	Private m_OldCustom As String
	Private m_OldUnit_Name_TX As String
	Private m_OldDeposit_Item_ID As Nullable(Of Decimal)
	Private m_OldTax1_ID As Nullable(Of Decimal)
	Private m_OldTax2_ID As Nullable(Of Decimal)
	Private m_OldTax3_ID As Nullable(Of Decimal)
	Private m_OldRef_Custom_ID As Nullable(Of Decimal)
	Private m_OldReg_Price_NR As Nullable(Of Decimal)
	Private m_OldInventory_Qty_NR As Nullable(Of Decimal)
	Private m_OldPLU_TX As String
	Private m_OldDupPluCount_NR As Nullable(Of Decimal)
	Private m_OldPrice_ID As Nullable(Of Decimal)
	Private m_OldStore_ID As Nullable(Of Decimal)
	Private m_OldStart_Time_DT As Nullable(Of DateTime)
	Private m_OldEnd_Time_DT As Nullable(Of DateTime)
	Private m_OldAmnt_NR As Nullable(Of Decimal)
	Private m_OldRef_Price_CD As String
	Private m_OldLabel_Format_TX As String
	Private m_OldForce_Tare_YN As String
	Private m_OldProduct_Group_TX As String
	Private m_OldServing_Size_Name_TX As String
	Private m_OldServing_Size_Per_Container_TX As String
	Private m_OldLabel_Format2_TX As String
	Private m_OldForce_Product_Life_YN As String
	Private m_OldForce_Shelf_Life_YN As String
	''' <summary>
	''' Accepted values. AcceptChanges copies every current field into the fields from here down to
	''' m_OrgForce_Shelf_Life_YN, and the Original read-only properties return them unchanged.
	''' Neither the setters nor CancelEdit touch them, so they keep the values from the last
	''' AcceptChanges call however many edits follow.
	''' </summary>
	Private m_OrgItem_ID As Nullable(Of Decimal)
	Private m_OrgName_TX As String
	Private m_OrgDesc_TX As String
	Private m_OrgCategory_ID As Nullable(Of Decimal)
	Private m_OrgSub_Category_ID As Nullable(Of Decimal)
	Private m_OrgStyle_TX As String
	Private m_OrgSize_TX As String
	Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
	Private m_OrgColor_ID As Nullable(Of Decimal)
	Private m_OrgMfg_ID As Nullable(Of Decimal)
	Private m_OrgRef_Item_CD As String
	Private m_OrgImage_Url_TX As String
	Private m_OrgTax_YN As String
	Private m_OrgFract_YN As String
	Private m_OrgPrompt_For_Price_YN As String
	Private m_OrgPOS_Discountable_YN As String
	Private m_OrgVariable_Weight_YN As String
	Private m_OrgFood_Stamps_YN As String
	Private m_OrgRain_Check_YN As String
	Private m_OrgCreat_BY As String
	Private m_OrgCreat_DT As Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgMod_DT As Nullable(Of DateTime)
	Private m_OrgActiv_YN As String
	Private m_OrgUPC_TX As String
	Private m_OrgUPC As String
	Private m_OrgColor As String
	Private m_OrgItemType As String
	Private m_OrgOverride_Desc_YN As String
	Private m_OrgScale_Desc_TX As String
	Private m_OrgWrapped_Tare_Wght_NR As Nullable(Of Decimal)
	Private m_OrgUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)
	Private m_OrgIngredients_TX As String
	Private m_OrgDept_Num_ID As Nullable(Of Decimal)
	Private m_OrgIngredients_ID As Nullable(Of Decimal)
	Private m_OrgShelf_Life_TX As String
	Private m_OrgProduct_Life_TX As String
	Private m_OrgInvatron_Code_TX As String
	Private m_OrgDiscontinued_YN As String
	Private m_OrgTransmitToScale_YN As String
	Private m_OrgCalculateQtyFromPrice_YN As String
	Private m_OrgSendSpecialPrices_YN As String
	Private m_OrgCustom As String
	Private m_OrgUnit_Name_TX As String
	Private m_OrgDeposit_Item_ID As Nullable(Of Decimal)
	Private m_OrgTax1_ID As Nullable(Of Decimal)
	Private m_OrgTax2_ID As Nullable(Of Decimal)
	Private m_OrgTax3_ID As Nullable(Of Decimal)
	Private m_OrgRef_Custom_ID As Nullable(Of Decimal)
	Private m_OrgReg_Price_NR As Nullable(Of Decimal)
	Private m_OrgInventory_Qty_NR As Nullable(Of Decimal)
	Private m_OrgPLU_TX As String
	Private m_OrgDupPluCount_NR As Nullable(Of Decimal)
	Private m_OrgPrice_ID As Nullable(Of Decimal)
	Private m_OrgStore_ID As Nullable(Of Decimal)
	Private m_OrgStart_Time_DT As Nullable(Of DateTime)
	Private m_OrgEnd_Time_DT As Nullable(Of DateTime)
	Private m_OrgAmnt_NR As Nullable(Of Decimal)
	Private m_OrgRef_Price_CD As String
	Private m_OrgLabel_Format_TX As String
	Private m_OrgForce_Tare_YN As String
	Private m_OrgProduct_Group_TX As String
	Private m_OrgServing_Size_Name_TX As String
	Private m_OrgServing_Size_Per_Container_TX As String
	Private m_OrgLabel_Format2_TX As String
	Private m_OrgForce_Product_Life_YN As String
	Private m_OrgForce_Shelf_Life_YN As String

	''' <summary>
	''' Owning collection. It is declared Friend, so code in the same assembly can set it without
	''' going through the ParentList property. CancelEdit uses it to remove an uncommitted new
	''' object from its list, and when it is Nothing that removal is skipped.
	''' </summary>
	Friend m_ParentList As V_ScaleItemsWithAllPricesCollection
	
	' Default constructor.
	Public Sub New()
		
   ' All initial setup is handed to LoadNew. No field of this class is assigned here, so every
   ' current, snapshot and accepted field starts from whatever LoadNew leaves, or from its type
   ' default.
   LoadNew()


	End Sub
	
	' This constructor can be used to initialize the object with property values
	Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nDesc_TX As String, ByVal nCategory_ID As Nullable(Of Decimal), ByVal nSub_Category_ID As Nullable(Of Decimal), ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nRef_Unit_CD As Nullable(Of Decimal), ByVal nColor_ID As Nullable(Of Decimal), ByVal nMfg_ID As Nullable(Of Decimal), ByVal nRef_Item_CD As String, ByVal nImage_Url_TX As String, ByVal nTax_YN As String, ByVal nFract_YN As String, ByVal nPrompt_For_Price_YN As String, ByVal nPOS_Discountable_YN As String, ByVal nVariable_Weight_YN As String, ByVal nFood_Stamps_YN As String, ByVal nRain_Check_YN As String, ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nActiv_YN As String, ByVal nUPC_TX As String, ByVal nUPC As String, ByVal nColor As String, ByVal nItemType As String, ByVal nOverride_Desc_YN As String, ByVal nScale_Desc_TX As String, ByVal nWrapped_Tare_Wght_NR As Nullable(Of Decimal), ByVal nUnwrapped_Tare_Wght_NR As Nullable(Of Decimal), ByVal nIngredients_TX As String, ByVal nDept_Num_ID As Nullable(Of Decimal), ByVal nIngredients_ID As Nullable(Of Decimal), ByVal nShelf_Life_TX As String, ByVal nProduct_Life_TX As String, ByVal nInvatron_Code_TX As String, ByVal nDiscontinued_YN As String, ByVal nTransmitToScale_YN As String, ByVal nCalculateQtyFromPrice_YN As String, ByVal nSendSpecialPrices_YN As String, ByVal nCustom As String, ByVal nUnit_Name_TX As String, ByVal nDeposit_Item_ID As Nullable(Of Decimal), ByVal nTax1_ID As Nullable(Of Decimal), ByVal nTax2_ID As Nullable(Of Decimal), ByVal nTax3_ID As Nullable(Of Decimal), ByVal nRef_Custom_ID As Nullable(Of Decimal), ByVal nReg_Price_NR As Nullable(Of Decimal), ByVal nInventory_Qty_NR As Nullable(Of Decimal), ByVal nPLU_TX As String, ByVal nDupPluCount_NR As Nullable(Of Decimal), ByVal nPrice_ID As Nullable(Of Decimal), ByVal nStore_ID As Nullable(Of Decimal), ByVal nStart_Time_DT As Nullable(Of DateTime), ByVal nEnd_Time_DT As Nullable(Of DateTime), ByVal nAmnt_NR As Nullable(Of Decimal), ByVal nRef_Price_CD As String, ByVal nLabel_Format_TX As String, ByVal nForce_Tare_YN As String, ByVal nProduct_Group_TX As String, ByVal nServing_Size_Name_TX As String, ByVal nServing_Size_Per_Container_TX As String, ByVal nLabel_Format2_TX As String, ByVal nForce_Product_Life_YN As String, ByVal nForce_Shelf_Life_YN As String)
		
    ' Each argument goes straight to its backing field, so no NotifyPropertyChanged call is made
    ' and an empty string is stored exactly as given instead of passing through the setter rules.
    ' Unlike the default constructor, this one does not call LoadNew. It also leaves the accepted
    ' copies alone, so the Original properties report their defaults until AcceptChanges runs.
    m_Item_ID = nItem_ID
           m_Name_TX = nName_TX
           m_Desc_TX = nDesc_TX
           m_Category_ID = nCategory_ID
           m_Sub_Category_ID = nSub_Category_ID
           m_Style_TX = nStyle_TX
           m_Size_TX = nSize_TX
           m_Ref_Unit_CD = nRef_Unit_CD
           m_Color_ID = nColor_ID
           m_Mfg_ID = nMfg_ID
           m_Ref_Item_CD = nRef_Item_CD
           m_Image_Url_TX = nImage_Url_TX
           m_Tax_YN = nTax_YN
           m_Fract_YN = nFract_YN
           m_Prompt_For_Price_YN = nPrompt_For_Price_YN
           m_POS_Discountable_YN = nPOS_Discountable_YN
           m_Variable_Weight_YN = nVariable_Weight_YN
           m_Food_Stamps_YN = nFood_Stamps_YN
           m_Rain_Check_YN = nRain_Check_YN
           m_Creat_BY = nCreat_BY
           m_Creat_DT = nCreat_DT
           m_Mod_BY = nMod_BY
           m_Mod_DT = nMod_DT
           m_Activ_YN = nActiv_YN
           m_UPC_TX = nUPC_TX
           m_UPC = nUPC
           m_Color = nColor
           m_ItemType = nItemType
           m_Override_Desc_YN = nOverride_Desc_YN
           m_Scale_Desc_TX = nScale_Desc_TX
           m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
           m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
           m_Ingredients_TX = nIngredients_TX
           m_Dept_Num_ID = nDept_Num_ID
           m_Ingredients_ID = nIngredients_ID
           m_Shelf_Life_TX = nShelf_Life_TX
           m_Product_Life_TX = nProduct_Life_TX
           m_Invatron_Code_TX = nInvatron_Code_TX
           m_Discontinued_YN = nDiscontinued_YN
           m_TransmitToScale_YN = nTransmitToScale_YN
           m_CalculateQtyFromPrice_YN = nCalculateQtyFromPrice_YN
           m_SendSpecialPrices_YN = nSendSpecialPrices_YN
           m_Custom = nCustom
           m_Unit_Name_TX = nUnit_Name_TX
           m_Deposit_Item_ID = nDeposit_Item_ID
           m_Tax1_ID = nTax1_ID
           m_Tax2_ID = nTax2_ID
           m_Tax3_ID = nTax3_ID
           m_Ref_Custom_ID = nRef_Custom_ID
           m_Reg_Price_NR = nReg_Price_NR
           m_Inventory_Qty_NR = nInventory_Qty_NR
           m_PLU_TX = nPLU_TX
           m_DupPluCount_NR = nDupPluCount_NR
           m_Price_ID = nPrice_ID
           m_Store_ID = nStore_ID
           m_Start_Time_DT = nStart_Time_DT
           m_End_Time_DT = nEnd_Time_DT
           m_Amnt_NR = nAmnt_NR
           m_Ref_Price_CD = nRef_Price_CD
           m_Label_Format_TX = nLabel_Format_TX
           m_Force_Tare_YN = nForce_Tare_YN
           m_Product_Group_TX = nProduct_Group_TX
           m_Serving_Size_Name_TX = nServing_Size_Name_TX
           m_Serving_Size_Per_Container_TX = nServing_Size_Per_Container_TX
           m_Label_Format2_TX = nLabel_Format2_TX
           m_Force_Product_Life_YN = nForce_Product_Life_YN
           m_Force_Shelf_Life_YN = nForce_Shelf_Life_YN

	End Sub
	
	' Getter/Setter for the parent collection object (one-to-many relationship).
	Public Property ParentList() As V_ScaleItemsWithAllPricesCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As V_ScaleItemsWithAllPricesCollection)
			' Plain assignment with no notification and no check that the collection actually
			' holds this object. CancelEdit relies on this reference when it discards a new
			' object, so pointing it at the wrong list makes CancelEdit call Remove on that list.
			m_ParentList = value
		End Set
	End Property
   
   ''' <summary>
	''' Make current object property values the new originals - i.e. reset the original values to the current values.
	''' </summary>
	Public Overrides Sub AcceptChanges()
	
           ' Promotes every current value to its accepted copy, in the same column order as the
           ' field declarations, so after this call each Original property equals its current
           ' property. Example: with Reg_Price_NR changed from 2.49 to 2.99, OriginalReg_Price_NR
           ' moves from 2.49 to 2.99. The edit snapshot and m_Editing are left as they were.
           m_OrgItem_ID = m_Item_ID
           m_OrgName_TX = m_Name_TX
           m_OrgDesc_TX = m_Desc_TX
           m_OrgCategory_ID = m_Category_ID
           m_OrgSub_Category_ID = m_Sub_Category_ID
           m_OrgStyle_TX = m_Style_TX
           m_OrgSize_TX = m_Size_TX
           m_OrgRef_Unit_CD = m_Ref_Unit_CD
           m_OrgColor_ID = m_Color_ID
           m_OrgMfg_ID = m_Mfg_ID
           m_OrgRef_Item_CD = m_Ref_Item_CD
           m_OrgImage_Url_TX = m_Image_Url_TX
           m_OrgTax_YN = m_Tax_YN
           m_OrgFract_YN = m_Fract_YN
           m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
           m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
           m_OrgVariable_Weight_YN = m_Variable_Weight_YN
           m_OrgFood_Stamps_YN = m_Food_Stamps_YN
           m_OrgRain_Check_YN = m_Rain_Check_YN
           m_OrgCreat_BY = m_Creat_BY
           m_OrgCreat_DT = m_Creat_DT
           m_OrgMod_BY = m_Mod_BY
           m_OrgMod_DT = m_Mod_DT
           m_OrgActiv_YN = m_Activ_YN
           m_OrgUPC_TX = m_UPC_TX
           m_OrgUPC = m_UPC
           m_OrgColor = m_Color
           m_OrgItemType = m_ItemType
           m_OrgOverride_Desc_YN = m_Override_Desc_YN
           m_OrgScale_Desc_TX = m_Scale_Desc_TX
           m_OrgWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
           m_OrgUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
           m_OrgIngredients_TX = m_Ingredients_TX
           m_OrgDept_Num_ID = m_Dept_Num_ID
           m_OrgIngredients_ID = m_Ingredients_ID
           m_OrgShelf_Life_TX = m_Shelf_Life_TX
           m_OrgProduct_Life_TX = m_Product_Life_TX
           m_OrgInvatron_Code_TX = m_Invatron_Code_TX
           m_OrgDiscontinued_YN = m_Discontinued_YN
           m_OrgTransmitToScale_YN = m_TransmitToScale_YN
           m_OrgCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
           m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
           m_OrgCustom = m_Custom
           m_OrgUnit_Name_TX = m_Unit_Name_TX
           m_OrgDeposit_Item_ID = m_Deposit_Item_ID
           m_OrgTax1_ID = m_Tax1_ID
           m_OrgTax2_ID = m_Tax2_ID
           m_OrgTax3_ID = m_Tax3_ID
           m_OrgRef_Custom_ID = m_Ref_Custom_ID
           m_OrgReg_Price_NR = m_Reg_Price_NR
           m_OrgInventory_Qty_NR = m_Inventory_Qty_NR
           m_OrgPLU_TX = m_PLU_TX
           m_OrgDupPluCount_NR = m_DupPluCount_NR
           m_OrgPrice_ID = m_Price_ID
           m_OrgStore_ID = m_Store_ID
           m_OrgStart_Time_DT = m_Start_Time_DT
           m_OrgEnd_Time_DT = m_End_Time_DT
           m_OrgAmnt_NR = m_Amnt_NR
           m_OrgRef_Price_CD = m_Ref_Price_CD
           m_OrgLabel_Format_TX = m_Label_Format_TX
           m_OrgForce_Tare_YN = m_Force_Tare_YN
           m_OrgProduct_Group_TX = m_Product_Group_TX
           m_OrgServing_Size_Name_TX = m_Serving_Size_Name_TX
           m_OrgServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
           m_OrgLabel_Format2_TX = m_Label_Format2_TX
           m_OrgForce_Product_Life_YN = m_Force_Product_Life_YN
           m_OrgForce_Shelf_Life_YN = m_Force_Shelf_Life_YN

           ' The base call comes after the local copy, so when the base AcceptChanges runs, the
           ' accepted copies of this class already match the current values.
           MyBase.AcceptChanges()

	End Sub
	
	''' <summary>
	''' Start tracking changes to this object - save the current property values to use them for previous value.
	''' </summary>
	Public Overrides Sub BeginEdit()
	
           ' The guard keeps the first snapshot when BeginEdit is called again during an edit that
           ' is already open. Example: Name_TX is A, BeginEdit, set to B, BeginEdit again, set to
           ' C; CancelEdit then restores A, not B.
           If Not m_Editing Then

               ' The snapshot reads the fields, not the properties, so taking it raises no
               ' notifications and copies Nothing and empty strings exactly as they are stored.
               m_OldItem_ID = m_Item_ID
               m_OldName_TX = m_Name_TX
               m_OldDesc_TX = m_Desc_TX
               m_OldCategory_ID = m_Category_ID
               m_OldSub_Category_ID = m_Sub_Category_ID
               m_OldStyle_TX = m_Style_TX
               m_OldSize_TX = m_Size_TX
               m_OldRef_Unit_CD = m_Ref_Unit_CD
               m_OldColor_ID = m_Color_ID
               m_OldMfg_ID = m_Mfg_ID
               m_OldRef_Item_CD = m_Ref_Item_CD
               m_OldImage_Url_TX = m_Image_Url_TX
               m_OldTax_YN = m_Tax_YN
               m_OldFract_YN = m_Fract_YN
               m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
               m_OldPOS_Discountable_YN = m_POS_Discountable_YN
               m_OldVariable_Weight_YN = m_Variable_Weight_YN
               m_OldFood_Stamps_YN = m_Food_Stamps_YN
               m_OldRain_Check_YN = m_Rain_Check_YN
               m_OldCreat_BY = m_Creat_BY
               m_OldCreat_DT = m_Creat_DT
               m_OldMod_BY = m_Mod_BY
               m_OldMod_DT = m_Mod_DT
               m_OldActiv_YN = m_Activ_YN
               m_OldUPC_TX = m_UPC_TX
               m_OldUPC = m_UPC
               m_OldColor = m_Color
               m_OldItemType = m_ItemType
               m_OldOverride_Desc_YN = m_Override_Desc_YN
               m_OldScale_Desc_TX = m_Scale_Desc_TX
               m_OldWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
               m_OldUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
               m_OldIngredients_TX = m_Ingredients_TX
               m_OldDept_Num_ID = m_Dept_Num_ID
               m_OldIngredients_ID = m_Ingredients_ID
               m_OldShelf_Life_TX = m_Shelf_Life_TX
               m_OldProduct_Life_TX = m_Product_Life_TX
               m_OldInvatron_Code_TX = m_Invatron_Code_TX
               m_OldDiscontinued_YN = m_Discontinued_YN
               m_OldTransmitToScale_YN = m_TransmitToScale_YN
               m_OldCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
               m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
               m_OldCustom = m_Custom
               m_OldUnit_Name_TX = m_Unit_Name_TX
               m_OldDeposit_Item_ID = m_Deposit_Item_ID
               m_OldTax1_ID = m_Tax1_ID
               m_OldTax2_ID = m_Tax2_ID
               m_OldTax3_ID = m_Tax3_ID
               m_OldRef_Custom_ID = m_Ref_Custom_ID
               m_OldReg_Price_NR = m_Reg_Price_NR
               m_OldInventory_Qty_NR = m_Inventory_Qty_NR
               m_OldPLU_TX = m_PLU_TX
               m_OldDupPluCount_NR = m_DupPluCount_NR
               m_OldPrice_ID = m_Price_ID
               m_OldStore_ID = m_Store_ID
               m_OldStart_Time_DT = m_Start_Time_DT
               m_OldEnd_Time_DT = m_End_Time_DT
               m_OldAmnt_NR = m_Amnt_NR
               m_OldRef_Price_CD = m_Ref_Price_CD
               m_OldLabel_Format_TX = m_Label_Format_TX
               m_OldForce_Tare_YN = m_Force_Tare_YN
               m_OldProduct_Group_TX = m_Product_Group_TX
               m_OldServing_Size_Name_TX = m_Serving_Size_Name_TX
               m_OldServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
               m_OldLabel_Format2_TX = m_Label_Format2_TX
               m_OldForce_Product_Life_YN = m_Force_Product_Life_YN
               m_OldForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
           End If
           ' Set whether or not the snapshot was taken, so the object is in edit mode after any
           ' BeginEdit call.
           m_Editing = True

	End Sub
	
	''' <summary>
	''' Discard all pending changes and revert to original values. Does not discard any child object changes.
	''' </summary>
	Public Overrides Sub CancelEdit()
	
           ' The restore runs only while m_Editing is set. Without a prior BeginEdit the snapshot
           ' holds defaults or values from an earlier edit, and copying those back would overwrite
           ' current data, so outside an edit the current values are kept.
           If m_Editing Then

               ' The restore writes the fields directly, so this method raises no
               ' NotifyPropertyChanged call for any reverted column, and the empty and equality
               ' checks of the setters are skipped.
               m_Item_ID = m_OldItem_ID
               m_Name_TX = m_OldName_TX
               m_Desc_TX = m_OldDesc_TX
               m_Category_ID = m_OldCategory_ID
               m_Sub_Category_ID = m_OldSub_Category_ID
               m_Style_TX = m_OldStyle_TX
               m_Size_TX = m_OldSize_TX
               m_Ref_Unit_CD = m_OldRef_Unit_CD
               m_Color_ID = m_OldColor_ID
               m_Mfg_ID = m_OldMfg_ID
               m_Ref_Item_CD = m_OldRef_Item_CD
               m_Image_Url_TX = m_OldImage_Url_TX
               m_Tax_YN = m_OldTax_YN
               m_Fract_YN = m_OldFract_YN
               m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
               m_POS_Discountable_YN = m_OldPOS_Discountable_YN
               m_Variable_Weight_YN = m_OldVariable_Weight_YN
               m_Food_Stamps_YN = m_OldFood_Stamps_YN
               m_Rain_Check_YN = m_OldRain_Check_YN
               m_Creat_BY = m_OldCreat_BY
               m_Creat_DT = m_OldCreat_DT
               m_Mod_BY = m_OldMod_BY
               m_Mod_DT = m_OldMod_DT
               m_Activ_YN = m_OldActiv_YN
               m_UPC_TX = m_OldUPC_TX
               m_UPC = m_OldUPC
               m_Color = m_OldColor
               m_ItemType = m_OldItemType
               m_Override_Desc_YN = m_OldOverride_Desc_YN
               m_Scale_Desc_TX = m_OldScale_Desc_TX
               m_Wrapped_Tare_Wght_NR = m_OldWrapped_Tare_Wght_NR
               m_Unwrapped_Tare_Wght_NR = m_OldUnwrapped_Tare_Wght_NR
               m_Ingredients_TX = m_OldIngredients_TX
               m_Dept_Num_ID = m_OldDept_Num_ID
               m_Ingredients_ID = m_OldIngredients_ID
               m_Shelf_Life_TX = m_OldShelf_Life_TX
               m_Product_Life_TX = m_OldProduct_Life_TX
               m_Invatron_Code_TX = m_OldInvatron_Code_TX
               m_Discontinued_YN = m_OldDiscontinued_YN
               m_TransmitToScale_YN = m_OldTransmitToScale_YN
               m_CalculateQtyFromPrice_YN = m_OldCalculateQtyFromPrice_YN
               m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
               m_Custom = m_OldCustom
               m_Unit_Name_TX = m_OldUnit_Name_TX
               m_Deposit_Item_ID = m_OldDeposit_Item_ID
               m_Tax1_ID = m_OldTax1_ID
               m_Tax2_ID = m_OldTax2_ID
               m_Tax3_ID = m_OldTax3_ID
               m_Ref_Custom_ID = m_OldRef_Custom_ID
               m_Reg_Price_NR = m_OldReg_Price_NR
               m_Inventory_Qty_NR = m_OldInventory_Qty_NR
               m_PLU_TX = m_OldPLU_TX
               m_DupPluCount_NR = m_OldDupPluCount_NR
               m_Price_ID = m_OldPrice_ID
               m_Store_ID = m_OldStore_ID
               m_Start_Time_DT = m_OldStart_Time_DT
               m_End_Time_DT = m_OldEnd_Time_DT
               m_Amnt_NR = m_OldAmnt_NR
               m_Ref_Price_CD = m_OldRef_Price_CD
               m_Label_Format_TX = m_OldLabel_Format_TX
               m_Force_Tare_YN = m_OldForce_Tare_YN
               m_Product_Group_TX = m_OldProduct_Group_TX
               m_Serving_Size_Name_TX = m_OldServing_Size_Name_TX
               m_Serving_Size_Per_Container_TX = m_OldServing_Size_Per_Container_TX
               m_Label_Format2_TX = m_OldLabel_Format2_TX
               m_Force_Product_Life_YN = m_OldForce_Product_Life_YN
               m_Force_Shelf_Life_YN = m_OldForce_Shelf_Life_YN
           End If
           'if this is an un-commited new object - remove it from the parent collection to "discard it"
           If m_NewObject And Not m_ParentList Is Nothing Then
               ' Runs whether or not an edit was open, so CancelEdit on a new object that has a
               ' parent list calls Remove on that list even without a BeginEdit. The test reads
               ' m_NewObject and m_ParentList together, so a loaded object or one without a list
               ' is never removed here.
               m_ParentList.Remove(Me)
           End If
           ' Cleared last, after the restore and the removal, so the next BeginEdit takes a fresh
           ' snapshot from the values then current.
           m_Editing = False

	End Sub
	
	''' <summary>
	''' Plain get and set, with no change check and no notification, unlike the column properties
	''' below; LoadDataFromDto therefore always overwrites it.
	''' </summary>
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	
	''' <summary>
	''' Key column: PkId returns this value, so changing Item_ID also changes what PkId reports for
	''' this object.
	''' </summary>
	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			' A field without a value yields Nothing, which converts to a Nullable without a
			' value; a filled field yields a new Nullable holding the same Decimal, so a read
			' always gives back the stored number.
			If Not m_Item_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Item_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Three cases decide whether a write counts as a change: empty to filled, filled to
			' empty, and filled to a different filled value. Writing Nothing over Nothing matches
			' none of them, so it stores nothing and raises no notification. Each branch assigns
			' the value and notifies with the property name, and the first two return at once.
			If value.HasValue And Not m_Item_ID.HasValue Then
                   m_Item_ID = value
                   NotifyPropertyChanged("Item_ID")

                   Return
               End If
               ' Clearing a filled key: writing Nothing over 12 stores the Nullable without a
               ' value and raises Item_ID once, after which PkId reports Nothing.
               If m_Item_ID.HasValue And Not value.HasValue Then
                   m_Item_ID = value
                   NotifyPropertyChanged("Item_ID")

                   Return
               End If
               ' Nullable Equals compares the Decimal values, not their scale. Writing 12.00 over
               ' 12 counts as equal, so the field keeps 12 and no notification fires. AndAlso
               ' makes sure both sides hold values before Equals is reached.
               If value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                   m_Item_ID = value
                   NotifyPropertyChanged("Item_ID")
               End If
		End Set
	End Property

	
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal value As String)

			' String columns follow the same three cases as the Nullable ones, with
			' String.IsNullOrEmpty deciding emptiness, so Nothing and an empty string are the same
			' state. Writing an empty string over Nothing stores nothing and notifies nothing, so
			' the field keeps Nothing. Nothing over an empty string likewise keeps the empty
			' string. IsNullOrEmpty accepts Nothing, so the And here cannot throw.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                   m_Name_TX = value
                   NotifyPropertyChanged("Name_TX")

                   Return
               End If
               ' Clearing a name: writing Nothing or an empty string over Bread stores the written
               ' form and raises Name_TX once through this branch.
               If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                   m_Name_TX = value
                   NotifyPropertyChanged("Name_TX")

                   Return
               End If
               ' AndAlso stops before value.Equals whenever value is empty, so Equals is never
               ' called on Nothing. String Equals is ordinal and case-sensitive: writing bread
               ' over Bread counts as a change and raises Name_TX, while writing Bread over Bread
               ' does nothing.
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                   m_Name_TX = value
                   NotifyPropertyChanged("Name_TX")
               End If
		End Set
	End Property

	
	Public Property Desc_TX() As String
		Get
			Return m_Desc_TX
		End Get
		Set(ByVal value As String)

			' Whitespace is not empty to IsNullOrEmpty. Writing a single space over Nothing stores
			' the space and raises Desc_TX through the first branch, and adding a trailing space
			' to an existing description counts as a different value.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Desc_TX) Then
                   m_Desc_TX = value
                   NotifyPropertyChanged("Desc_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(value) Then
                   m_Desc_TX = value
                   NotifyPropertyChanged("Desc_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not value.Equals(m_Desc_TX) Then
                   m_Desc_TX = value
                   NotifyPropertyChanged("Desc_TX")
               End If
		End Set
	End Property

	
	Public Property Category_ID() As Nullable(Of Decimal)
		Get
			If Not m_Category_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Category_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Same change rules as Item_ID. Example: with 3 stored, writing 3 again fails all
			' three checks and stores nothing; writing 4 passes the third check and raises
			' Category_ID once.
			If value.HasValue And Not m_Category_ID.HasValue Then
                   m_Category_ID = value
                   NotifyPropertyChanged("Category_ID")

                   Return
               End If
               If m_Category_ID.HasValue And Not value.HasValue Then
                   m_Category_ID = value
                   NotifyPropertyChanged("Category_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not value.Equals(m_Category_ID) Then
                   m_Category_ID = value
                   NotifyPropertyChanged("Category_ID")
               End If
		End Set
	End Property

	
	Public Property Sub_Category_ID() As Nullable(Of Decimal)
		Get
			If Not m_Sub_Category_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Sub_Category_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Writing Nothing over a field that already has no value falls through all three
			' checks, so clearing an already empty subcategory raises no Sub_Category_ID
			' notification.
			If value.HasValue And Not m_Sub_Category_ID.HasValue Then
                   m_Sub_Category_ID = value
                   NotifyPropertyChanged("Sub_Category_ID")

                   Return
               End If
               If m_Sub_Category_ID.HasValue And Not value.HasValue Then
                   m_Sub_Category_ID = value
                   NotifyPropertyChanged("Sub_Category_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not value.Equals(m_Sub_Category_ID) Then
                   m_Sub_Category_ID = value
                   NotifyPropertyChanged("Sub_Category_ID")
               End If
		End Set
	End Property

	
	Public Property Style_TX() As String
		Get
			Return m_Style_TX
		End Get
		Set(ByVal value As String)

			' Filling an empty style matches only the first branch, which returns, so it raises
			' exactly one Style_TX notification and the later checks are never evaluated.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                   m_Style_TX = value
                   NotifyPropertyChanged("Style_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                   m_Style_TX = value
                   NotifyPropertyChanged("Style_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX) Then
                   m_Style_TX = value
                   NotifyPropertyChanged("Style_TX")
               End If
		End Set
	End Property

	
	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set(ByVal value As String)

			' Trace: with Nothing stored, writing 12 oz stores it and notifies; writing 12 oz
			' again changes nothing; writing an empty string then stores the empty string and
			' notifies through the second branch.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                   m_Size_TX = value
                   NotifyPropertyChanged("Size_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                   m_Size_TX = value
                   NotifyPropertyChanged("Size_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX) Then
                   m_Size_TX = value
                   NotifyPropertyChanged("Size_TX")
               End If
		End Set
	End Property

	
	Public Property Ref_Unit_CD() As Nullable(Of Decimal)
		Get
			If Not m_Ref_Unit_CD.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Ref_Unit_CD)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Decimal equality ignores trailing zeros, so a stored code of 1 and a written 1.0
			' count as equal and the stored form is kept. Only a numerically different code is
			' stored and notified.
			If value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                   m_Ref_Unit_CD = value
                   NotifyPropertyChanged("Ref_Unit_CD")

                   Return
               End If
               If m_Ref_Unit_CD.HasValue And Not value.HasValue Then
                   m_Ref_Unit_CD = value
                   NotifyPropertyChanged("Ref_Unit_CD")

                   Return
               End If
               If value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not value.Equals(m_Ref_Unit_CD) Then
                   m_Ref_Unit_CD = value
                   NotifyPropertyChanged("Ref_Unit_CD")
               End If
		End Set
	End Property

	
	Public Property Color_ID() As Nullable(Of Decimal)
		Get
			If Not m_Color_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Color_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Each write that passes a check raises exactly one Color_ID notification, since each
			' branch either returns or is the final check.
			If value.HasValue And Not m_Color_ID.HasValue Then
                   m_Color_ID = value
                   NotifyPropertyChanged("Color_ID")

                   Return
               End If
               If m_Color_ID.HasValue And Not value.HasValue Then
                   m_Color_ID = value
                   NotifyPropertyChanged("Color_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not value.Equals(m_Color_ID) Then
                   m_Color_ID = value
                   NotifyPropertyChanged("Color_ID")
               End If
		End Set
	End Property

	
	Public Property Mfg_ID() As Nullable(Of Decimal)
		Get
			If Not m_Mfg_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Mfg_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Zero and negative numbers count as filled values, because only HasValue decides
			' emptiness. Writing 0 over a field without a value stores 0 and raises Mfg_ID, unlike
			' the string columns, where an empty string counts as empty.
			If value.HasValue And Not m_Mfg_ID.HasValue Then
                   m_Mfg_ID = value
                   NotifyPropertyChanged("Mfg_ID")

                   Return
               End If
               If m_Mfg_ID.HasValue And Not value.HasValue Then
                   m_Mfg_ID = value
                   NotifyPropertyChanged("Mfg_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not value.Equals(m_Mfg_ID) Then
                   m_Mfg_ID = value
                   NotifyPropertyChanged("Mfg_ID")
               End If
		End Set
	End Property

	
	Public Property Ref_Item_CD() As String
		Get
			Return m_Ref_Item_CD
		End Get
		Set(ByVal value As String)

			' Codes are compared as text, so 007 and 7 are different values and writing one over
			' the other raises Ref_Item_CD.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                   m_Ref_Item_CD = value
                   NotifyPropertyChanged("Ref_Item_CD")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(value) Then
                   m_Ref_Item_CD = value
                   NotifyPropertyChanged("Ref_Item_CD")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not value.Equals(m_Ref_Item_CD) Then
                   m_Ref_Item_CD = value
                   NotifyPropertyChanged("Ref_Item_CD")
               End If
		End Set
	End Property

	
	Public Property Image_Url_TX() As String
		Get
			Return m_Image_Url_TX
		End Get
		Set(ByVal value As String)

			' The setter applies no format check to the text. Any non-empty string that differs
			' from the stored one under ordinal comparison is stored and notified.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                   m_Image_Url_TX = value
                   NotifyPropertyChanged("Image_Url_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(value) Then
                   m_Image_Url_TX = value
                   NotifyPropertyChanged("Image_Url_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX) AndAlso Not value.Equals(m_Image_Url_TX) Then
                   m_Image_Url_TX = value
                   NotifyPropertyChanged("Image_Url_TX")
               End If
		End Set
	End Property

	
	Public Property Tax_YN() As String
		Get
			Return m_Tax_YN
		End Get
		Set(ByVal value As String)

			' The YN columns are plain strings with no restriction to particular letters. Y, y and
			' Yes are all accepted, and a switch between Y and y counts as a change and raises
			' Tax_YN.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN) Then
                   m_Tax_YN = value
                   NotifyPropertyChanged("Tax_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value) Then
                   m_Tax_YN = value
                   NotifyPropertyChanged("Tax_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not value.Equals(m_Tax_YN) Then
                   m_Tax_YN = value
                   NotifyPropertyChanged("Tax_YN")
               End If
		End Set
	End Property

	
	Public Property Fract_YN() As String
		Get
			Return m_Fract_YN
		End Get
		Set(ByVal value As String)

			' Clearing a flag by writing an empty string over Y stores the empty string. A later
			' write of Nothing over it matches no check and is ignored, so the field keeps the
			' empty-string form.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fract_YN) Then
                   m_Fract_YN = value
                   NotifyPropertyChanged("Fract_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(value) Then
                   m_Fract_YN = value
                   NotifyPropertyChanged("Fract_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN) AndAlso Not value.Equals(m_Fract_YN) Then
                   m_Fract_YN = value
                   NotifyPropertyChanged("Fract_YN")
               End If
		End Set
	End Property

	
	Public Property Prompt_For_Price_YN() As String
		Get
			Return m_Prompt_For_Price_YN
		End Get
		Set(ByVal value As String)

			' Trace: with Nothing stored, writing N stores N and notifies through the first
			' branch; writing N again fails every check; writing Y passes the third check, stores
			' Y and notifies.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                   m_Prompt_For_Price_YN = value
                   NotifyPropertyChanged("Prompt_For_Price_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(value) Then
                   m_Prompt_For_Price_YN = value
                   NotifyPropertyChanged("Prompt_For_Price_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso Not value.Equals(m_Prompt_For_Price_YN) Then
                   m_Prompt_For_Price_YN = value
                   NotifyPropertyChanged("Prompt_For_Price_YN")
               End If
		End Set
	End Property

	
	Public Property POS_Discountable_YN() As String
		Get
			Return m_POS_Discountable_YN
		End Get
		Set(ByVal value As String)

			' The name passed to NotifyPropertyChanged is the public property name,
			' POS_Discountable_YN, not the name of the backing field.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                   m_POS_Discountable_YN = value
                   NotifyPropertyChanged("POS_Discountable_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(value) Then
                   m_POS_Discountable_YN = value
                   NotifyPropertyChanged("POS_Discountable_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso Not value.Equals(m_POS_Discountable_YN) Then
                   m_POS_Discountable_YN = value
                   NotifyPropertyChanged("POS_Discountable_YN")
               End If
		End Set
	End Property

	
	Public Property Variable_Weight_YN() As String
		Get
			Return m_Variable_Weight_YN
		End Get
		Set(ByVal value As String)

			' The setter checks this flag on its own: writing it does not read or change any tare,
			' price or quantity field.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                   m_Variable_Weight_YN = value
                   NotifyPropertyChanged("Variable_Weight_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(value) Then
                   m_Variable_Weight_YN = value
                   NotifyPropertyChanged("Variable_Weight_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso Not value.Equals(m_Variable_Weight_YN) Then
                   m_Variable_Weight_YN = value
                   NotifyPropertyChanged("Variable_Weight_YN")
               End If
		End Set
	End Property

	
	Public Property Food_Stamps_YN() As String
		Get
			Return m_Food_Stamps_YN
		End Get
		Set(ByVal value As String)

			' Because the first two checks use And, both IsNullOrEmpty calls run on every write.
			' Neither has side effects, so the outcome matches what AndAlso would give.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                   m_Food_Stamps_YN = value
                   NotifyPropertyChanged("Food_Stamps_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(value) Then
                   m_Food_Stamps_YN = value
                   NotifyPropertyChanged("Food_Stamps_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso Not value.Equals(m_Food_Stamps_YN) Then
                   m_Food_Stamps_YN = value
                   NotifyPropertyChanged("Food_Stamps_YN")
               End If
		End Set
	End Property

	
	Public Property Rain_Check_YN() As String
		Get
			Return m_Rain_Check_YN
		End Get
		Set(ByVal value As String)

			' During an edit a write changes only the current field. The BeginEdit snapshot and
			' the accepted copy keep their values until CancelEdit or AcceptChanges copies between
			' them.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                   m_Rain_Check_YN = value
                   NotifyPropertyChanged("Rain_Check_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(value) Then
                   m_Rain_Check_YN = value
                   NotifyPropertyChanged("Rain_Check_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso Not value.Equals(m_Rain_Check_YN) Then
                   m_Rain_Check_YN = value
                   NotifyPropertyChanged("Rain_Check_YN")
               End If
		End Set
	End Property

	
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)

			' A value differing only in letter case counts as a change, so loading a DTO whose
			' casing differs from the held text raises Creat_BY and updates the field.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                   m_Creat_BY = value
                   NotifyPropertyChanged("Creat_BY")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                   m_Creat_BY = value
                   NotifyPropertyChanged("Creat_BY")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                   m_Creat_BY = value
                   NotifyPropertyChanged("Creat_BY")
               End If
		End Set
	End Property

	
	Public Property Creat_DT() As Nullable(Of DateTime)
		Get
			' Same read pattern as the Decimal columns: a field without a value comes back as
			' Nothing, and otherwise a new Nullable holding the same DateTime.
			If Not m_Creat_DT.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of DateTime)(m_Creat_DT)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of DateTime))

			' DateTime Equals compares ticks only, so two values with equal ticks but different
			' Kind, such as Local and Utc, count as equal and the stored Kind is kept. A
			' difference of one tick counts as a change and raises Creat_DT.
			If value.HasValue And Not m_Creat_DT.HasValue Then
                   m_Creat_DT = value
                   NotifyPropertyChanged("Creat_DT")

                   Return
               End If
               If m_Creat_DT.HasValue And Not value.HasValue Then
                   m_Creat_DT = value
                   NotifyPropertyChanged("Creat_DT")

                   Return
               End If
               If value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                   m_Creat_DT = value
                   NotifyPropertyChanged("Creat_DT")
               End If
		End Set
	End Property

	
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)

			' Example: with Admin stored, writing admin stores admin and notifies; writing Nothing
			' then stores Nothing and notifies through the second branch.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                   m_Mod_BY = value
                   NotifyPropertyChanged("Mod_BY")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                   m_Mod_BY = value
                   NotifyPropertyChanged("Mod_BY")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                   m_Mod_BY = value
                   NotifyPropertyChanged("Mod_BY")
               End If
		End Set
	End Property

	
	Public Property Mod_DT() As Nullable(Of DateTime)
		Get
			If Not m_Mod_DT.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of DateTime)(m_Mod_DT)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of DateTime))

			' A timestamp that differs only in milliseconds still differs in ticks, so it replaces
			' the stored Mod_DT and raises a notification.
			If value.HasValue And Not m_Mod_DT.HasValue Then
                   m_Mod_DT = value
                   NotifyPropertyChanged("Mod_DT")

                   Return
               End If
               If m_Mod_DT.HasValue And Not value.HasValue Then
                   m_Mod_DT = value
                   NotifyPropertyChanged("Mod_DT")

                   Return
               End If
               If value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                   m_Mod_DT = value
                   NotifyPropertyChanged("Mod_DT")
               End If
		End Set
	End Property

	
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)

			' Empty is decided by IsNullOrEmpty, not by content, so N is a filled value just like
			' Y, and a switch between them goes through the third check.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                   m_Activ_YN = value
                   NotifyPropertyChanged("Activ_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                   m_Activ_YN = value
                   NotifyPropertyChanged("Activ_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                   m_Activ_YN = value
                   NotifyPropertyChanged("Activ_YN")
               End If
		End Set
	End Property

	
	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set(ByVal value As String)

			' UPC_TX and UPC are separate fields with separate setters; writing one never reads or
			' updates the other.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
                   m_UPC_TX = value
                   NotifyPropertyChanged("UPC_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
                   m_UPC_TX = value
                   NotifyPropertyChanged("UPC_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not value.Equals(m_UPC_TX) Then
                   m_UPC_TX = value
                   NotifyPropertyChanged("UPC_TX")
               End If
		End Set
	End Property

	
	Public Property UPC() As String
		Get
			Return m_UPC
		End Get
		Set(ByVal value As String)

			' A code that differs from the stored UPC only by leading zeros is a different string
			' and is stored with a UPC notification.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC) Then
                   m_UPC = value
                   NotifyPropertyChanged("UPC")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_UPC) And String.IsNullOrEmpty(value) Then
                   m_UPC = value
                   NotifyPropertyChanged("UPC")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC) AndAlso Not value.Equals(m_UPC) Then
                   m_UPC = value
                   NotifyPropertyChanged("UPC")
               End If
		End Set
	End Property

	
	Public Property Color() As String
		Get
			Return m_Color
		End Get
		Set(ByVal value As String)

			' Color holds text independently of Color_ID; neither setter reads or writes the other
			' field, so the two can disagree.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color) Then
                   m_Color = value
                   NotifyPropertyChanged("Color")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(value) Then
                   m_Color = value
                   NotifyPropertyChanged("Color")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Color) AndAlso Not value.Equals(m_Color) Then
                   m_Color = value
                   NotifyPropertyChanged("Color")
               End If
		End Set
	End Property

	
	Public Property ItemType() As String
		Get
			Return m_ItemType
		End Get
		Set(ByVal value As String)

			' Any non-empty text is accepted as an item type. The setter checks no list of allowed
			' values, only whether the text differs from the stored one.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemType) Then
                   m_ItemType = value
                   NotifyPropertyChanged("ItemType")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_ItemType) And String.IsNullOrEmpty(value) Then
                   m_ItemType = value
                   NotifyPropertyChanged("ItemType")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ItemType) AndAlso Not value.Equals(m_ItemType) Then
                   m_ItemType = value
                   NotifyPropertyChanged("ItemType")
               End If
		End Set
	End Property

	
	Public Property Override_Desc_YN() As String
		Get
			Return m_Override_Desc_YN
		End Get
		Set(ByVal value As String)

			' Writing the same flag twice raises one notification in total, because the second
			' write matches the stored value and fails all three checks.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Override_Desc_YN) Then
                   m_Override_Desc_YN = value
                   NotifyPropertyChanged("Override_Desc_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Override_Desc_YN) And String.IsNullOrEmpty(value) Then
                   m_Override_Desc_YN = value
                   NotifyPropertyChanged("Override_Desc_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Override_Desc_YN) AndAlso Not value.Equals(m_Override_Desc_YN) Then
                   m_Override_Desc_YN = value
                   NotifyPropertyChanged("Override_Desc_YN")
               End If
		End Set
	End Property

	
	Public Property Scale_Desc_TX() As String
		Get
			Return m_Scale_Desc_TX
		End Get
		Set(ByVal value As String)

			' Scale_Desc_TX and Desc_TX are stored independently; this setter neither reads nor
			' changes the general description.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Scale_Desc_TX) Then
                   m_Scale_Desc_TX = value
                   NotifyPropertyChanged("Scale_Desc_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Scale_Desc_TX) And String.IsNullOrEmpty(value) Then
                   m_Scale_Desc_TX = value
                   NotifyPropertyChanged("Scale_Desc_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Scale_Desc_TX) AndAlso Not value.Equals(m_Scale_Desc_TX) Then
                   m_Scale_Desc_TX = value
                   NotifyPropertyChanged("Scale_Desc_TX")
               End If
		End Set
	End Property

	
	Public Property Wrapped_Tare_Wght_NR() As Nullable(Of Decimal)
		Get
			If Not m_Wrapped_Tare_Wght_NR.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Wrapped_Tare_Wght_NR)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Tare weights are stored as given, with no range check, so a negative weight is
			' accepted. Equality is numeric: 0.10 written over 0.1 is not a change and keeps 0.1.
			If value.HasValue And Not m_Wrapped_Tare_Wght_NR.HasValue Then
                   m_Wrapped_Tare_Wght_NR = value
                   NotifyPropertyChanged("Wrapped_Tare_Wght_NR")

                   Return
               End If
               If m_Wrapped_Tare_Wght_NR.HasValue And Not value.HasValue Then
                   m_Wrapped_Tare_Wght_NR = value
                   NotifyPropertyChanged("Wrapped_Tare_Wght_NR")

                   Return
               End If
               If value.HasValue AndAlso m_Wrapped_Tare_Wght_NR.HasValue AndAlso Not value.Equals(m_Wrapped_Tare_Wght_NR) Then
                   m_Wrapped_Tare_Wght_NR = value
                   NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
               End If
		End Set
	End Property

	
	Public Property Unwrapped_Tare_Wght_NR() As Nullable(Of Decimal)
		Get
			If Not m_Unwrapped_Tare_Wght_NR.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Unwrapped_Tare_Wght_NR)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Clearing the unwrapped tare by writing Nothing over 0.05 notifies once. Writing 0
			' instead stores a filled zero, which the Nullable columns treat differently from no
			' value.
			If value.HasValue And Not m_Unwrapped_Tare_Wght_NR.HasValue Then
                   m_Unwrapped_Tare_Wght_NR = value
                   NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")

                   Return
               End If
               If m_Unwrapped_Tare_Wght_NR.HasValue And Not value.HasValue Then
                   m_Unwrapped_Tare_Wght_NR = value
                   NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")

                   Return
               End If
               If value.HasValue AndAlso m_Unwrapped_Tare_Wght_NR.HasValue AndAlso Not value.Equals(m_Unwrapped_Tare_Wght_NR) Then
                   m_Unwrapped_Tare_Wght_NR = value
                   NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
               End If
		End Set
	End Property

	
	Public Property Ingredients_TX() As String
		Get
			Return m_Ingredients_TX
		End Get
		Set(ByVal value As String)

			' Long text is compared whole with ordinal Equals, so a single differing character
			' anywhere in the ingredients counts as a change and replaces the whole value.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
                   m_Ingredients_TX = value
                   NotifyPropertyChanged("Ingredients_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(value) Then
                   m_Ingredients_TX = value
                   NotifyPropertyChanged("Ingredients_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso Not value.Equals(m_Ingredients_TX) Then
                   m_Ingredients_TX = value
                   NotifyPropertyChanged("Ingredients_TX")
               End If
		End Set
	End Property

	
	Public Property Dept_Num_ID() As Nullable(Of Decimal)
		Get
			If Not m_Dept_Num_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Dept_Num_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Same Nullable rules as the other Decimal columns. Writing 7 over 7 is ignored, and
			' writing 7.0 over 7 is ignored as well, since Decimal equality ignores scale.
			If value.HasValue And Not m_Dept_Num_ID.HasValue Then
                   m_Dept_Num_ID = value
                   NotifyPropertyChanged("Dept_Num_ID")

                   Return
               End If
               If m_Dept_Num_ID.HasValue And Not value.HasValue Then
                   m_Dept_Num_ID = value
                   NotifyPropertyChanged("Dept_Num_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Dept_Num_ID.HasValue AndAlso Not value.Equals(m_Dept_Num_ID) Then
                   m_Dept_Num_ID = value
                   NotifyPropertyChanged("Dept_Num_ID")
               End If
		End Set
	End Property

	
	Public Property Ingredients_ID() As Nullable(Of Decimal)
		Get
			If Not m_Ingredients_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Ingredients_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Ingredients_ID and Ingredients_TX are separate columns; setting the number does not
			' load, clear or check the text.
			If value.HasValue And Not m_Ingredients_ID.HasValue Then
                   m_Ingredients_ID = value
                   NotifyPropertyChanged("Ingredients_ID")

                   Return
               End If
               If m_Ingredients_ID.HasValue And Not value.HasValue Then
                   m_Ingredients_ID = value
                   NotifyPropertyChanged("Ingredients_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Ingredients_ID.HasValue AndAlso Not value.Equals(m_Ingredients_ID) Then
                   m_Ingredients_ID = value
                   NotifyPropertyChanged("Ingredients_ID")
               End If
		End Set
	End Property

	
	Public Property Shelf_Life_TX() As String
		Get
			Return m_Shelf_Life_TX
		End Get
		Set(ByVal value As String)

			' The shelf life is held as free text, not as a number, so 5 and 05 are different
			' values and either write over the other notifies.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Shelf_Life_TX) Then
                   m_Shelf_Life_TX = value
                   NotifyPropertyChanged("Shelf_Life_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(value) Then
                   m_Shelf_Life_TX = value
                   NotifyPropertyChanged("Shelf_Life_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Shelf_Life_TX) AndAlso Not value.Equals(m_Shelf_Life_TX) Then
                   m_Shelf_Life_TX = value
                   NotifyPropertyChanged("Shelf_Life_TX")
               End If
		End Set
	End Property

	
	Public Property Product_Life_TX() As String
		Get
			Return m_Product_Life_TX
		End Get
		Set(ByVal value As String)

			' Like Shelf_Life_TX, this is free text compared ordinally; the two life fields are
			' stored and notified independently.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Product_Life_TX) Then
                   m_Product_Life_TX = value
                   NotifyPropertyChanged("Product_Life_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(value) Then
                   m_Product_Life_TX = value
                   NotifyPropertyChanged("Product_Life_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Product_Life_TX) AndAlso Not value.Equals(m_Product_Life_TX) Then
                   m_Product_Life_TX = value
                   NotifyPropertyChanged("Product_Life_TX")
               End If
		End Set
	End Property

	
	Public Property Invatron_Code_TX() As String
		Get
			Return m_Invatron_Code_TX
		End Get
		Set(ByVal value As String)

			' The code text is stored exactly as written, after the same empty and
			' ordinal-equality checks as the other string columns.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Invatron_Code_TX) Then
                   m_Invatron_Code_TX = value
                   NotifyPropertyChanged("Invatron_Code_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Invatron_Code_TX) And String.IsNullOrEmpty(value) Then
                   m_Invatron_Code_TX = value
                   NotifyPropertyChanged("Invatron_Code_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Invatron_Code_TX) AndAlso Not value.Equals(m_Invatron_Code_TX) Then
                   m_Invatron_Code_TX = value
                   NotifyPropertyChanged("Invatron_Code_TX")
               End If
		End Set
	End Property

	
	Public Property Discontinued_YN() As String
		Get
			Return m_Discontinued_YN
		End Get
		Set(ByVal value As String)

			' Setting a flag here has no effect on Activ_YN or any other column; the setter stores
			' and notifies only this value.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                   m_Discontinued_YN = value
                   NotifyPropertyChanged("Discontinued_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(value) Then
                   m_Discontinued_YN = value
                   NotifyPropertyChanged("Discontinued_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso Not value.Equals(m_Discontinued_YN) Then
                   m_Discontinued_YN = value
                   NotifyPropertyChanged("Discontinued_YN")
               End If
		End Set
	End Property

	
	Public Property TransmitToScale_YN() As String
		Get
			Return m_TransmitToScale_YN
		End Get
		Set(ByVal value As String)

			' With an empty string stored, writing Nothing is ignored and writing Y stores Y
			' through the first branch.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                   m_TransmitToScale_YN = value
                   NotifyPropertyChanged("TransmitToScale_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(value) Then
                   m_TransmitToScale_YN = value
                   NotifyPropertyChanged("TransmitToScale_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso Not value.Equals(m_TransmitToScale_YN) Then
                   m_TransmitToScale_YN = value
                   NotifyPropertyChanged("TransmitToScale_YN")
               End If
		End Set
	End Property

	
	Public Property CalculateQtyFromPrice_YN() As String
		Get
			Return m_CalculateQtyFromPrice_YN
		End Get
		Set(ByVal value As String)

			' The flag is only stored; the setter computes nothing from it and changes no quantity
			' or price field.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                   m_CalculateQtyFromPrice_YN = value
                   NotifyPropertyChanged("CalculateQtyFromPrice_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) And String.IsNullOrEmpty(value) Then
                   m_CalculateQtyFromPrice_YN = value
                   NotifyPropertyChanged("CalculateQtyFromPrice_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) AndAlso Not value.Equals(m_CalculateQtyFromPrice_YN) Then
                   m_CalculateQtyFromPrice_YN = value
                   NotifyPropertyChanged("CalculateQtyFromPrice_YN")
               End If
		End Set
	End Property

	
	Public Property SendSpecialPrices_YN() As String
		Get
			Return m_SendSpecialPrices_YN
		End Get
		Set(ByVal value As String)

			' A value written again with the same text and case is ignored, so repeated loads of
			' an unchanged DTO raise no SendSpecialPrices_YN notification.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                   m_SendSpecialPrices_YN = value
                   NotifyPropertyChanged("SendSpecialPrices_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And String.IsNullOrEmpty(value) Then
                   m_SendSpecialPrices_YN = value
                   NotifyPropertyChanged("SendSpecialPrices_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) AndAlso Not value.Equals(m_SendSpecialPrices_YN) Then
                   m_SendSpecialPrices_YN = value
                   NotifyPropertyChanged("SendSpecialPrices_YN")
               End If
		End Set
	End Property

	
	Public Property Custom() As String
		Get
			Return m_Custom
		End Get
		Set(ByVal value As String)

			' Any non-empty text is accepted and compared ordinally; the setter applies no parsing
			' or structure to it.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Custom) Then
                   m_Custom = value
                   NotifyPropertyChanged("Custom")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Custom) And String.IsNullOrEmpty(value) Then
                   m_Custom = value
                   NotifyPropertyChanged("Custom")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Custom) AndAlso Not value.Equals(m_Custom) Then
                   m_Custom = value
                   NotifyPropertyChanged("Custom")
               End If
		End Set
	End Property

	
	Public Property Unit_Name_TX() As String
		Get
			Return m_Unit_Name_TX
		End Get
		Set(ByVal value As String)

			' Unit_Name_TX is held separately from Ref_Unit_CD, and neither setter keeps the two
			' in step.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                   m_Unit_Name_TX = value
                   NotifyPropertyChanged("Unit_Name_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then
                   m_Unit_Name_TX = value
                   NotifyPropertyChanged("Unit_Name_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not value.Equals(m_Unit_Name_TX) Then
                   m_Unit_Name_TX = value
                   NotifyPropertyChanged("Unit_Name_TX")
               End If
		End Set
	End Property

	
	Public Property Deposit_Item_ID() As Nullable(Of Decimal)
		Get
			If Not m_Deposit_Item_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Deposit_Item_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' The deposit reference is stored as a plain number; the setter does not check that an
			' item with that ID exists.
			If value.HasValue And Not m_Deposit_Item_ID.HasValue Then
                   m_Deposit_Item_ID = value
                   NotifyPropertyChanged("Deposit_Item_ID")

                   Return
               End If
               If m_Deposit_Item_ID.HasValue And Not value.HasValue Then
                   m_Deposit_Item_ID = value
                   NotifyPropertyChanged("Deposit_Item_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Deposit_Item_ID.HasValue AndAlso Not value.Equals(m_Deposit_Item_ID) Then
                   m_Deposit_Item_ID = value
                   NotifyPropertyChanged("Deposit_Item_ID")
               End If
		End Set
	End Property

	
	Public Property Tax1_ID() As Nullable(Of Decimal)
		Get
			If Not m_Tax1_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Tax1_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' The three tax IDs are separate columns with separate setters. Writing Tax1_ID never
			' shifts or clears Tax2_ID or Tax3_ID.
			If value.HasValue And Not m_Tax1_ID.HasValue Then
                   m_Tax1_ID = value
                   NotifyPropertyChanged("Tax1_ID")

                   Return
               End If
               If m_Tax1_ID.HasValue And Not value.HasValue Then
                   m_Tax1_ID = value
                   NotifyPropertyChanged("Tax1_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Tax1_ID.HasValue AndAlso Not value.Equals(m_Tax1_ID) Then
                   m_Tax1_ID = value
                   NotifyPropertyChanged("Tax1_ID")
               End If
		End Set
	End Property

	
	Public Property Tax2_ID() As Nullable(Of Decimal)
		Get
			If Not m_Tax2_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Tax2_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Example: with Tax2_ID empty, writing 2 stores it and notifies; writing Nothing
			' afterwards clears it and notifies again through the second branch.
			If value.HasValue And Not m_Tax2_ID.HasValue Then
                   m_Tax2_ID = value
                   NotifyPropertyChanged("Tax2_ID")

                   Return
               End If
               If m_Tax2_ID.HasValue And Not value.HasValue Then
                   m_Tax2_ID = value
                   NotifyPropertyChanged("Tax2_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Tax2_ID.HasValue AndAlso Not value.Equals(m_Tax2_ID) Then
                   m_Tax2_ID = value
                   NotifyPropertyChanged("Tax2_ID")
               End If
		End Set
	End Property

	
	Public Property Tax3_ID() As Nullable(Of Decimal)
		Get
			If Not m_Tax3_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Tax3_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Same checks as Tax1_ID and Tax2_ID; a Tax3_ID of 0 counts as filled, not as empty.
			If value.HasValue And Not m_Tax3_ID.HasValue Then
                   m_Tax3_ID = value
                   NotifyPropertyChanged("Tax3_ID")

                   Return
               End If
               If m_Tax3_ID.HasValue And Not value.HasValue Then
                   m_Tax3_ID = value
                   NotifyPropertyChanged("Tax3_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Tax3_ID.HasValue AndAlso Not value.Equals(m_Tax3_ID) Then
                   m_Tax3_ID = value
                   NotifyPropertyChanged("Tax3_ID")
               End If
		End Set
	End Property

	
	Public Property Ref_Custom_ID() As Nullable(Of Decimal)
		Get
			If Not m_Ref_Custom_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Ref_Custom_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Writing the same custom ID with a different scale, such as 4.00 over 4, counts as
			' equal and raises no notification.
			If value.HasValue And Not m_Ref_Custom_ID.HasValue Then
                   m_Ref_Custom_ID = value
                   NotifyPropertyChanged("Ref_Custom_ID")

                   Return
               End If
               If m_Ref_Custom_ID.HasValue And Not value.HasValue Then
                   m_Ref_Custom_ID = value
                   NotifyPropertyChanged("Ref_Custom_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Ref_Custom_ID.HasValue AndAlso Not value.Equals(m_Ref_Custom_ID) Then
                   m_Ref_Custom_ID = value
                   NotifyPropertyChanged("Ref_Custom_ID")
               End If
		End Set
	End Property

	
	Public Property Reg_Price_NR() As Nullable(Of Decimal)
		Get
			If Not m_Reg_Price_NR.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Reg_Price_NR)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Prices are compared numerically: 2.50 over 2.5 is not a change. A real change such
			' as 2.49 to 2.99 stores the new price and raises Reg_Price_NR, and the accepted price
			' stays 2.49 until AcceptChanges.
			If value.HasValue And Not m_Reg_Price_NR.HasValue Then
                   m_Reg_Price_NR = value
                   NotifyPropertyChanged("Reg_Price_NR")

                   Return
               End If
               If m_Reg_Price_NR.HasValue And Not value.HasValue Then
                   m_Reg_Price_NR = value
                   NotifyPropertyChanged("Reg_Price_NR")

                   Return
               End If
               If value.HasValue AndAlso m_Reg_Price_NR.HasValue AndAlso Not value.Equals(m_Reg_Price_NR) Then
                   m_Reg_Price_NR = value
                   NotifyPropertyChanged("Reg_Price_NR")
               End If
		End Set
	End Property

	
	Public Property Inventory_Qty_NR() As Nullable(Of Decimal)
		Get
			If Not m_Inventory_Qty_NR.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Inventory_Qty_NR)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Negative quantities pass like any other number, since the setter checks only
			' HasValue and equality.
			If value.HasValue And Not m_Inventory_Qty_NR.HasValue Then
                   m_Inventory_Qty_NR = value
                   NotifyPropertyChanged("Inventory_Qty_NR")

                   Return
               End If
               If m_Inventory_Qty_NR.HasValue And Not value.HasValue Then
                   m_Inventory_Qty_NR = value
                   NotifyPropertyChanged("Inventory_Qty_NR")

                   Return
               End If
               If value.HasValue AndAlso m_Inventory_Qty_NR.HasValue AndAlso Not value.Equals(m_Inventory_Qty_NR) Then
                   m_Inventory_Qty_NR = value
                   NotifyPropertyChanged("Inventory_Qty_NR")
               End If
		End Set
	End Property

	
	Public Property PLU_TX() As String
		Get
			Return m_PLU_TX
		End Get
		Set(ByVal value As String)

			' PLU text is compared as written, so a code with and without leading zeros counts as
			' two different values.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PLU_TX) Then
                   m_PLU_TX = value
                   NotifyPropertyChanged("PLU_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(value) Then
                   m_PLU_TX = value
                   NotifyPropertyChanged("PLU_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not value.Equals(m_PLU_TX) Then
                   m_PLU_TX = value
                   NotifyPropertyChanged("PLU_TX")
               End If
		End Set
	End Property

	
	Public Property DupPluCount_NR() As Nullable(Of Decimal)
		Get
			If Not m_DupPluCount_NR.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_DupPluCount_NR)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' The count is stored as given; the setter does not derive it from PLU_TX or from any
			' other object.
			If value.HasValue And Not m_DupPluCount_NR.HasValue Then
                   m_DupPluCount_NR = value
                   NotifyPropertyChanged("DupPluCount_NR")

                   Return
               End If
               If m_DupPluCount_NR.HasValue And Not value.HasValue Then
                   m_DupPluCount_NR = value
                   NotifyPropertyChanged("DupPluCount_NR")

                   Return
               End If
               If value.HasValue AndAlso m_DupPluCount_NR.HasValue AndAlso Not value.Equals(m_DupPluCount_NR) Then
                   m_DupPluCount_NR = value
                   NotifyPropertyChanged("DupPluCount_NR")
               End If
		End Set
	End Property

	
	Public Property Price_ID() As Nullable(Of Decimal)
		Get
			If Not m_Price_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Price_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Price_ID and Item_ID are independent columns; changing the price reference does not
			' change PkId, which reads only Item_ID.
			If value.HasValue And Not m_Price_ID.HasValue Then
                   m_Price_ID = value
                   NotifyPropertyChanged("Price_ID")

                   Return
               End If
               If m_Price_ID.HasValue And Not value.HasValue Then
                   m_Price_ID = value
                   NotifyPropertyChanged("Price_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Price_ID.HasValue AndAlso Not value.Equals(m_Price_ID) Then
                   m_Price_ID = value
                   NotifyPropertyChanged("Price_ID")
               End If
		End Set
	End Property

	
	Public Property Store_ID() As Nullable(Of Decimal)
		Get
			If Not m_Store_ID.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Store_ID)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Store_ID follows the Nullable rules: 0 is a filled store number and Nothing is
			' empty, so writing 0 over Nothing notifies.
			If value.HasValue And Not m_Store_ID.HasValue Then
                   m_Store_ID = value
                   NotifyPropertyChanged("Store_ID")

                   Return
               End If
               If m_Store_ID.HasValue And Not value.HasValue Then
                   m_Store_ID = value
                   NotifyPropertyChanged("Store_ID")

                   Return
               End If
               If value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                   m_Store_ID = value
                   NotifyPropertyChanged("Store_ID")
               End If
		End Set
	End Property

	
	Public Property Start_Time_DT() As Nullable(Of DateTime)
		Get
			If Not m_Start_Time_DT.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of DateTime)(m_Start_Time_DT)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of DateTime))

			' Start_Time_DT and End_Time_DT are set independently, and neither setter compares
			' them, so a start later than the end is stored as given.
			If value.HasValue And Not m_Start_Time_DT.HasValue Then
                   m_Start_Time_DT = value
                   NotifyPropertyChanged("Start_Time_DT")

                   Return
               End If
               If m_Start_Time_DT.HasValue And Not value.HasValue Then
                   m_Start_Time_DT = value
                   NotifyPropertyChanged("Start_Time_DT")

                   Return
               End If
               If value.HasValue AndAlso m_Start_Time_DT.HasValue AndAlso Not value.Equals(m_Start_Time_DT) Then
                   m_Start_Time_DT = value
                   NotifyPropertyChanged("Start_Time_DT")
               End If
		End Set
	End Property

	
	Public Property End_Time_DT() As Nullable(Of DateTime)
		Get
			If Not m_End_Time_DT.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of DateTime)(m_End_Time_DT)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of DateTime))

			' Like Start_Time_DT, equality is by ticks: an end time written again with a different
			' Kind but equal ticks is ignored.
			If value.HasValue And Not m_End_Time_DT.HasValue Then
                   m_End_Time_DT = value
                   NotifyPropertyChanged("End_Time_DT")

                   Return
               End If
               If m_End_Time_DT.HasValue And Not value.HasValue Then
                   m_End_Time_DT = value
                   NotifyPropertyChanged("End_Time_DT")

                   Return
               End If
               If value.HasValue AndAlso m_End_Time_DT.HasValue AndAlso Not value.Equals(m_End_Time_DT) Then
                   m_End_Time_DT = value
                   NotifyPropertyChanged("End_Time_DT")
               End If
		End Set
	End Property

	
	Public Property Amnt_NR() As Nullable(Of Decimal)
		Get
			If Not m_Amnt_NR.HasValue Then
			   Return Nothing
			Else
			   Return  New Nullable(Of Decimal)(m_Amnt_NR)
		   End If
	   End Get
		Set(ByVal value As Nullable(Of Decimal))

			' Amounts follow Decimal equality, so 1.00 written over 1 leaves 1 stored with no
			' Amnt_NR notification.
			If value.HasValue And Not m_Amnt_NR.HasValue Then
                   m_Amnt_NR = value
                   NotifyPropertyChanged("Amnt_NR")

                   Return
               End If
               If m_Amnt_NR.HasValue And Not value.HasValue Then
                   m_Amnt_NR = value
                   NotifyPropertyChanged("Amnt_NR")

                   Return
               End If
               If value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR) Then
                   m_Amnt_NR = value
                   NotifyPropertyChanged("Amnt_NR")
               End If
		End Set
	End Property

	
	Public Property Ref_Price_CD() As String
		Get
			Return m_Ref_Price_CD
		End Get
		Set(ByVal value As String)

			' Price codes are compared ordinally, so codes differing only in case are treated as
			' different and replace each other.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Price_CD) Then
                   m_Ref_Price_CD = value
                   NotifyPropertyChanged("Ref_Price_CD")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Ref_Price_CD) And String.IsNullOrEmpty(value) Then
                   m_Ref_Price_CD = value
                   NotifyPropertyChanged("Ref_Price_CD")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Price_CD) AndAlso Not value.Equals(m_Ref_Price_CD) Then
                   m_Ref_Price_CD = value
                   NotifyPropertyChanged("Ref_Price_CD")
               End If
		End Set
	End Property

	
	Public Property Label_Format_TX() As String
		Get
			Return m_Label_Format_TX
		End Get
		Set(ByVal value As String)

			' Label_Format_TX and Label_Format2_TX are separate columns; setting one never fills
			' or clears the other.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Label_Format_TX) Then
                   m_Label_Format_TX = value
                   NotifyPropertyChanged("Label_Format_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Label_Format_TX) And String.IsNullOrEmpty(value) Then
                   m_Label_Format_TX = value
                   NotifyPropertyChanged("Label_Format_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Label_Format_TX) AndAlso Not value.Equals(m_Label_Format_TX) Then
                   m_Label_Format_TX = value
                   NotifyPropertyChanged("Label_Format_TX")
               End If
		End Set
	End Property

	
	Public Property Force_Tare_YN() As String
		Get
			Return m_Force_Tare_YN
		End Get
		Set(ByVal value As String)

			' Any non-empty text is accepted for the flag; the setter does not read either tare
			' weight column.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Force_Tare_YN) Then
                   m_Force_Tare_YN = value
                   NotifyPropertyChanged("Force_Tare_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Force_Tare_YN) And String.IsNullOrEmpty(value) Then
                   m_Force_Tare_YN = value
                   NotifyPropertyChanged("Force_Tare_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Force_Tare_YN) AndAlso Not value.Equals(m_Force_Tare_YN) Then
                   m_Force_Tare_YN = value
                   NotifyPropertyChanged("Force_Tare_YN")
               End If
		End Set
	End Property

	
	Public Property Product_Group_TX() As String
		Get
			Return m_Product_Group_TX
		End Get
		Set(ByVal value As String)

			' The group text is stored only after the empty and ordinal-equality checks; no lookup
			' or validation of the group is made.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Product_Group_TX) Then
                   m_Product_Group_TX = value
                   NotifyPropertyChanged("Product_Group_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Product_Group_TX) And String.IsNullOrEmpty(value) Then
                   m_Product_Group_TX = value
                   NotifyPropertyChanged("Product_Group_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Product_Group_TX) AndAlso Not value.Equals(m_Product_Group_TX) Then
                   m_Product_Group_TX = value
                   NotifyPropertyChanged("Product_Group_TX")
               End If
		End Set
	End Property

	
	Public Property Serving_Size_Name_TX() As String
		Get
			Return m_Serving_Size_Name_TX
		End Get
		Set(ByVal value As String)

			' Clearing the serving size name with an empty string notifies once, and a following
			' write of Nothing is ignored because both count as empty.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serving_Size_Name_TX) Then
                   m_Serving_Size_Name_TX = value
                   NotifyPropertyChanged("Serving_Size_Name_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Serving_Size_Name_TX) And String.IsNullOrEmpty(value) Then
                   m_Serving_Size_Name_TX = value
                   NotifyPropertyChanged("Serving_Size_Name_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serving_Size_Name_TX) AndAlso Not value.Equals(m_Serving_Size_Name_TX) Then
                   m_Serving_Size_Name_TX = value
                   NotifyPropertyChanged("Serving_Size_Name_TX")
               End If
		End Set
	End Property

	
	Public Property Serving_Size_Per_Container_TX() As String
		Get
			Return m_Serving_Size_Per_Container_TX
		End Get
		Set(ByVal value As String)

			' The value is kept as text, so 2 and 2.0 are different strings and writing one over
			' the other notifies.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) Then
                   m_Serving_Size_Per_Container_TX = value
                   NotifyPropertyChanged("Serving_Size_Per_Container_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) And String.IsNullOrEmpty(value) Then
                   m_Serving_Size_Per_Container_TX = value
                   NotifyPropertyChanged("Serving_Size_Per_Container_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) AndAlso Not value.Equals(m_Serving_Size_Per_Container_TX) Then
                   m_Serving_Size_Per_Container_TX = value
                   NotifyPropertyChanged("Serving_Size_Per_Container_TX")
               End If
		End Set
	End Property

	
	Public Property Label_Format2_TX() As String
		Get
			Return m_Label_Format2_TX
		End Get
		Set(ByVal value As String)

			' Same rules as Label_Format_TX, applied to its own field and notification name.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Label_Format2_TX) Then
                   m_Label_Format2_TX = value
                   NotifyPropertyChanged("Label_Format2_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Label_Format2_TX) And String.IsNullOrEmpty(value) Then
                   m_Label_Format2_TX = value
                   NotifyPropertyChanged("Label_Format2_TX")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Label_Format2_TX) AndAlso Not value.Equals(m_Label_Format2_TX) Then
                   m_Label_Format2_TX = value
                   NotifyPropertyChanged("Label_Format2_TX")
               End If
		End Set
	End Property

	
	Public Property Force_Product_Life_YN() As String
		Get
			Return m_Force_Product_Life_YN
		End Get
		Set(ByVal value As String)

			' Flag writes here leave Product_Life_TX untouched; each column keeps its own value
			' and change state.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Force_Product_Life_YN) Then
                   m_Force_Product_Life_YN = value
                   NotifyPropertyChanged("Force_Product_Life_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Force_Product_Life_YN) And String.IsNullOrEmpty(value) Then
                   m_Force_Product_Life_YN = value
                   NotifyPropertyChanged("Force_Product_Life_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Force_Product_Life_YN) AndAlso Not value.Equals(m_Force_Product_Life_YN) Then
                   m_Force_Product_Life_YN = value
                   NotifyPropertyChanged("Force_Product_Life_YN")
               End If
		End Set
	End Property

	
	Public Property Force_Shelf_Life_YN() As String
		Get
			Return m_Force_Shelf_Life_YN
		End Get
		Set(ByVal value As String)

			' Last of the column setters; like the others, it stores and notifies only on an
			' empty-to-filled, filled-to-empty or differing-text write.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Force_Shelf_Life_YN) Then
                   m_Force_Shelf_Life_YN = value
                   NotifyPropertyChanged("Force_Shelf_Life_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN) And String.IsNullOrEmpty(value) Then
                   m_Force_Shelf_Life_YN = value
                   NotifyPropertyChanged("Force_Shelf_Life_YN")

                   Return
               End If
               If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN) AndAlso Not value.Equals(m_Force_Shelf_Life_YN) Then
                   m_Force_Shelf_Life_YN = value
                   NotifyPropertyChanged("Force_Shelf_Life_YN")
               End If
		End Set
	End Property


       ''' <summary>
       ''' Returns the accepted Item_ID exactly as AcceptChanges stored it. There is no empty check
       ''' here, but a field without a value still comes back as a Nullable without a value.
       ''' </summary>
       Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgItem_ID

           End Get
       End Property

       ''' <summary>
       ''' Compare with Name_TX to spot an unaccepted rename: after a load both match, and after
       ''' setting Name_TX they differ until the next AcceptChanges.
       ''' </summary>
       Public ReadOnly Property OriginalName_TX() As String
           Get


               Return m_OrgName_TX

           End Get
       End Property

       Public ReadOnly Property OriginalDesc_TX() As String
           Get


               Return m_OrgDesc_TX

           End Get
       End Property

       Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgCategory_ID

           End Get
       End Property

       Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgSub_Category_ID

           End Get
       End Property

       Public ReadOnly Property OriginalStyle_TX() As String
           Get


               Return m_OrgStyle_TX

           End Get
       End Property

       Public ReadOnly Property OriginalSize_TX() As String
           Get


               Return m_OrgSize_TX

           End Get
       End Property

       Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
           Get


               Return m_OrgRef_Unit_CD

           End Get
       End Property

       Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgColor_ID

           End Get
       End Property

       Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgMfg_ID

           End Get
       End Property

       Public ReadOnly Property OriginalRef_Item_CD() As String
           Get


               Return m_OrgRef_Item_CD

           End Get
       End Property

       Public ReadOnly Property OriginalImage_Url_TX() As String
           Get


               Return m_OrgImage_Url_TX

           End Get
       End Property

       Public ReadOnly Property OriginalTax_YN() As String
           Get


               Return m_OrgTax_YN

           End Get
       End Property

       Public ReadOnly Property OriginalFract_YN() As String
           Get


               Return m_OrgFract_YN

           End Get
       End Property

       Public ReadOnly Property OriginalPrompt_For_Price_YN() As String
           Get


               Return m_OrgPrompt_For_Price_YN

           End Get
       End Property

       Public ReadOnly Property OriginalPOS_Discountable_YN() As String
           Get


               Return m_OrgPOS_Discountable_YN

           End Get
       End Property

       Public ReadOnly Property OriginalVariable_Weight_YN() As String
           Get


               Return m_OrgVariable_Weight_YN

           End Get
       End Property

       Public ReadOnly Property OriginalFood_Stamps_YN() As String
           Get


               Return m_OrgFood_Stamps_YN

           End Get
       End Property

       Public ReadOnly Property OriginalRain_Check_YN() As String
           Get


               Return m_OrgRain_Check_YN

           End Get
       End Property

       Public ReadOnly Property OriginalCreat_BY() As String
           Get


               Return m_OrgCreat_BY

           End Get
       End Property

       ''' <summary>
       ''' The accepted creation time keeps whatever Kind it had when AcceptChanges copied it; no
       ''' conversion is made here.
       ''' </summary>
       Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
           Get


               Return m_OrgCreat_DT

           End Get
       End Property

       Public ReadOnly Property OriginalMod_BY() As String
           Get


               Return m_OrgMod_BY

           End Get
       End Property

       Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
           Get


               Return m_OrgMod_DT

           End Get
       End Property

       Public ReadOnly Property OriginalActiv_YN() As String
           Get


               Return m_OrgActiv_YN

           End Get
       End Property

       Public ReadOnly Property OriginalUPC_TX() As String
           Get


               Return m_OrgUPC_TX

           End Get
       End Property

       Public ReadOnly Property OriginalUPC() As String
           Get


               Return m_OrgUPC

           End Get
       End Property

       Public ReadOnly Property OriginalColor() As String
           Get


               Return m_OrgColor

           End Get
       End Property

       Public ReadOnly Property OriginalItemType() As String
           Get


               Return m_OrgItemType

           End Get
       End Property

       Public ReadOnly Property OriginalOverride_Desc_YN() As String
           Get


               Return m_OrgOverride_Desc_YN

           End Get
       End Property

       Public ReadOnly Property OriginalScale_Desc_TX() As String
           Get


               Return m_OrgScale_Desc_TX

           End Get
       End Property

       Public ReadOnly Property OriginalWrapped_Tare_Wght_NR() As Nullable(Of Decimal)
           Get


               Return m_OrgWrapped_Tare_Wght_NR

           End Get
       End Property

       Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR() As Nullable(Of Decimal)
           Get


               Return m_OrgUnwrapped_Tare_Wght_NR

           End Get
       End Property

       Public ReadOnly Property OriginalIngredients_TX() As String
           Get


               Return m_OrgIngredients_TX

           End Get
       End Property

       Public ReadOnly Property OriginalDept_Num_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgDept_Num_ID

           End Get
       End Property

       Public ReadOnly Property OriginalIngredients_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgIngredients_ID

           End Get
       End Property

       Public ReadOnly Property OriginalShelf_Life_TX() As String
           Get


               Return m_OrgShelf_Life_TX

           End Get
       End Property

       Public ReadOnly Property OriginalProduct_Life_TX() As String
           Get


               Return m_OrgProduct_Life_TX

           End Get
       End Property

       Public ReadOnly Property OriginalInvatron_Code_TX() As String
           Get


               Return m_OrgInvatron_Code_TX

           End Get
       End Property

       Public ReadOnly Property OriginalDiscontinued_YN() As String
           Get


               Return m_OrgDiscontinued_YN

           End Get
       End Property

       Public ReadOnly Property OriginalTransmitToScale_YN() As String
           Get


               Return m_OrgTransmitToScale_YN

           End Get
       End Property

       Public ReadOnly Property OriginalCalculateQtyFromPrice_YN() As String
           Get


               Return m_OrgCalculateQtyFromPrice_YN

           End Get
       End Property

       Public ReadOnly Property OriginalSendSpecialPrices_YN() As String
           Get


               Return m_OrgSendSpecialPrices_YN

           End Get
       End Property

       Public ReadOnly Property OriginalCustom() As String
           Get


               Return m_OrgCustom

           End Get
       End Property

       Public ReadOnly Property OriginalUnit_Name_TX() As String
           Get


               Return m_OrgUnit_Name_TX

           End Get
       End Property

       Public ReadOnly Property OriginalDeposit_Item_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgDeposit_Item_ID

           End Get
       End Property

       Public ReadOnly Property OriginalTax1_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgTax1_ID

           End Get
       End Property

       Public ReadOnly Property OriginalTax2_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgTax2_ID

           End Get
       End Property

       Public ReadOnly Property OriginalTax3_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgTax3_ID

           End Get
       End Property

       Public ReadOnly Property OriginalRef_Custom_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgRef_Custom_ID

           End Get
       End Property

       ''' <summary>
       ''' Comparing OriginalReg_Price_NR with Reg_Price_NR shows an unaccepted price change: 2.49
       ''' and 2.99 differ until AcceptChanges makes both 2.99.
       ''' </summary>
       Public ReadOnly Property OriginalReg_Price_NR() As Nullable(Of Decimal)
           Get


               Return m_OrgReg_Price_NR

           End Get
       End Property

       Public ReadOnly Property OriginalInventory_Qty_NR() As Nullable(Of Decimal)
           Get
               ' Accepted quantity as of the last AcceptChanges; edits made since, and CancelEdit
               ' restores, do not change it.
               Return m_OrgInventory_Qty_NR
           End Get
       End Property

       Public ReadOnly Property OriginalPLU_TX() As String
           Get
               ' Returns the accepted PLU text, Nothing and empty string kept as they were when
               ' accepted.
               Return m_OrgPLU_TX
           End Get
       End Property

       Public ReadOnly Property OriginalDupPluCount_NR() As Nullable(Of Decimal)
           Get
               ' Reads only the accepted count; before any AcceptChanges it holds no value,
               ' whatever the current DupPluCount_NR.
               Return m_OrgDupPluCount_NR
           End Get
       End Property

       Public ReadOnly Property OriginalPrice_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgPrice_ID

           End Get
       End Property

       Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
           Get


               Return m_OrgStore_ID

           End Get
       End Property

       ''' <summary>
       ''' Accepted start time, read from the field with no conversion.
       ''' </summary>
       Public ReadOnly Property OriginalStart_Time_DT() As Nullable(Of DateTime)
           Get


               Return m_OrgStart_Time_DT

           End Get
       End Property

       Public ReadOnly Property OriginalEnd_Time_DT() As Nullable(Of DateTime)
           Get


               Return m_OrgEnd_Time_DT

           End Get
       End Property

       Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
           Get


               ' Accepted amount; stays at its last accepted value while Amnt_NR is edited.
               Return m_OrgAmnt_NR

           End Get
       End Property

       Public ReadOnly Property OriginalRef_Price_CD() As String
           Get


               Return m_OrgRef_Price_CD

           End Get
       End Property

       Public ReadOnly Property OriginalLabel_Format_TX() As String
           Get


               Return m_OrgLabel_Format_TX

           End Get
       End Property

       Public ReadOnly Property OriginalForce_Tare_YN() As String
           Get


               Return m_OrgForce_Tare_YN

           End Get
       End Property

       Public ReadOnly Property OriginalProduct_Group_TX() As String
           Get


               Return m_OrgProduct_Group_TX

           End Get
       End Property

       Public ReadOnly Property OriginalServing_Size_Name_TX() As String
           Get


               Return m_OrgServing_Size_Name_TX

           End Get
       End Property

       Public ReadOnly Property OriginalServing_Size_Per_Container_TX() As String
           Get


               Return m_OrgServing_Size_Per_Container_TX

           End Get
       End Property

       Public ReadOnly Property OriginalLabel_Format2_TX() As String
           Get


               Return m_OrgLabel_Format2_TX

           End Get
       End Property

       Public ReadOnly Property OriginalForce_Product_Life_YN() As String
           Get


               Return m_OrgForce_Product_Life_YN

           End Get
       End Property

       Public ReadOnly Property OriginalForce_Shelf_Life_YN() As String
           Get


               Return m_OrgForce_Shelf_Life_YN

           End Get
       End Property

   Public Overrides ReadOnly Property PkId() As Object
		Get
			' Reads through the Item_ID property and boxes the result as Object. An Item_ID
			' without a value boxes to Nothing, so an object whose key is unset reports a PkId of
			' Nothing.
			Return Item_ID
		End Get
	End Property

	''' <summary>
	''' Load the object property values from supplied dto.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_ScaleItemsWithAllPrices)
		
		' Passes True, so a plain load always ends with AcceptChanges and the loaded values become
		' the accepted originals.
		LoadDataFromDto(dto, True)
    
	End Sub
	
	''' <summary>
	''' Load the object property values from supplied dto and optionally accept changes to make current values the new originals.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_ScaleItemsWithAllPrices, ByVal Accept As Boolean)
		
           ' StartDataLoad comes before any property write and EndDataLoad after the last one, so
           ' the data-load phase spans every column written below.
           StartDataLoad()
           ' dto must not be Nothing: the read of dto.DtoGUID just below would throw a
           ' NullReferenceException before any column is written.
           m_Dto = dto

           ' DtoGUID has no change check, so it is always overwritten; IsDeleted is also copied
           ' before the columns.
           DtoGUID = dto.DtoGUID
           IsDeleted = dto.IsDeleted
           ' Columns are written through their properties, not their fields, so the setter rules
           ' apply and only values that differ from those held are stored and notified. Example:
           ' loading Name_TX as an empty string into an object whose Name_TX is Nothing leaves
           ' Nothing in place, and loading the same DTO a second time raises no column
           ' notifications.
           Item_ID = dto.Item_ID
           Name_TX = dto.Name_TX
           Desc_TX = dto.Desc_TX
           Category_ID = dto.Category_ID
           Sub_Category_ID = dto.Sub_Category_ID
           Style_TX = dto.Style_TX
           Size_TX = dto.Size_TX
           Ref_Unit_CD = dto.Ref_Unit_CD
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
           UPC = dto.UPC
           Color = dto.Color
           ItemType = dto.ItemType
           Override_Desc_YN = dto.Override_Desc_YN
           Scale_Desc_TX = dto.Scale_Desc_TX
           Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR
           Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR
           Ingredients_TX = dto.Ingredients_TX
           Dept_Num_ID = dto.Dept_Num_ID
           Ingredients_ID = dto.Ingredients_ID
           Shelf_Life_TX = dto.Shelf_Life_TX
           Product_Life_TX = dto.Product_Life_TX
           Invatron_Code_TX = dto.Invatron_Code_TX
           Discontinued_YN = dto.Discontinued_YN
           TransmitToScale_YN = dto.TransmitToScale_YN
           CalculateQtyFromPrice_YN = dto.CalculateQtyFromPrice_YN
           SendSpecialPrices_YN = dto.SendSpecialPrices_YN
           Custom = dto.Custom
           Unit_Name_TX = dto.Unit_Name_TX
           Deposit_Item_ID = dto.Deposit_Item_ID
           Tax1_ID = dto.Tax1_ID
           Tax2_ID = dto.Tax2_ID
           Tax3_ID = dto.Tax3_ID
           Ref_Custom_ID = dto.Ref_Custom_ID
           Reg_Price_NR = dto.Reg_Price_NR
           Inventory_Qty_NR = dto.Inventory_Qty_NR
           PLU_TX = dto.PLU_TX
           DupPluCount_NR = dto.DupPluCount_NR
           Price_ID = dto.Price_ID
           Store_ID = dto.Store_ID
           ' Date columns are compared by ticks during the load, so a DTO time that differs from
           ' the held one only in Kind leaves the held value and its Kind unchanged.
           Start_Time_DT = dto.Start_Time_DT
           End_Time_DT = dto.End_Time_DT
           Amnt_NR = dto.Amnt_NR
           Ref_Price_CD = dto.Ref_Price_CD
           Label_Format_TX = dto.Label_Format_TX
           Force_Tare_YN = dto.Force_Tare_YN
           Product_Group_TX = dto.Product_Group_TX
           Serving_Size_Name_TX = dto.Serving_Size_Name_TX
           Serving_Size_Per_Container_TX = dto.Serving_Size_Per_Container_TX
           Label_Format2_TX = dto.Label_Format2_TX
           Force_Product_Life_YN = dto.Force_Product_Life_YN
           Force_Shelf_Life_YN = dto.Force_Shelf_Life_YN

		' Called only after the last column is written, so the data-load phase closes with every
		' column already in place.
		Call EndDataLoad()
           
    ' With Accept False the loaded values stay as pending changes: the current properties differ
    ' from the Original properties wherever the DTO differs from the last accepted state.
    If Accept Then AcceptChanges()
	
           ' Child loading runs after AcceptChanges, so this object's own columns are already
           ' accepted when it starts.
           LoadDataInChildDtos()
	End Sub
		

	''' <summary>
	''' Create DTO from this object property values.
	''' </summary>
	Public Function GetDto() As dtoV_ScaleItemsWithAllPrices
		
		' A new DTO is built on every call and stored in m_Dto, replacing the one from
		' LoadDataFromDto or an earlier GetDto, so each caller receives a distinct instance.
		m_Dto = New dtoV_ScaleItemsWithAllPrices()

           m_Dto.DtoGUID = DtoGUID
           m_Dto.IsDeleted = IsDeleted

           ' Inserted takes priority over changed: a new object that also has changes goes out
           ' with IsInserted True and HasChanges at the DTO default, and an unchanged loaded
           ' object sets neither flag.
           If IsInserted Then
               m_Dto.IsInserted = True
           ElseIf HasChanges Then
               m_Dto.HasChanges = True
           End If

           ' Values are read through the properties, so a Nullable column without a value goes out
           ' as an empty Nullable and a string column goes out exactly as held, Nothing and empty
           ' string alike.
           m_Dto.Item_ID = Item_ID
           m_Dto.Name_TX = Name_TX
           m_Dto.Desc_TX = Desc_TX
           m_Dto.Category_ID = Category_ID
           m_Dto.Sub_Category_ID = Sub_Category_ID
           m_Dto.Style_TX = Style_TX
           m_Dto.Size_TX = Size_TX
           m_Dto.Ref_Unit_CD = Ref_Unit_CD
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
           m_Dto.UPC = UPC
           m_Dto.Color = Color
           m_Dto.ItemType = ItemType
           m_Dto.Override_Desc_YN = Override_Desc_YN
           m_Dto.Scale_Desc_TX = Scale_Desc_TX
           m_Dto.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR
           m_Dto.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR
           m_Dto.Ingredients_TX = Ingredients_TX
           m_Dto.Dept_Num_ID = Dept_Num_ID
           m_Dto.Ingredients_ID = Ingredients_ID
           m_Dto.Shelf_Life_TX = Shelf_Life_TX
           m_Dto.Product_Life_TX = Product_Life_TX
           m_Dto.Invatron_Code_TX = Invatron_Code_TX
           m_Dto.Discontinued_YN = Discontinued_YN
           m_Dto.TransmitToScale_YN = TransmitToScale_YN
           m_Dto.CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN
           m_Dto.SendSpecialPrices_YN = SendSpecialPrices_YN
           m_Dto.Custom = Custom
           m_Dto.Unit_Name_TX = Unit_Name_TX
           m_Dto.Deposit_Item_ID = Deposit_Item_ID
           m_Dto.Tax1_ID = Tax1_ID
           m_Dto.Tax2_ID = Tax2_ID
           m_Dto.Tax3_ID = Tax3_ID
           m_Dto.Ref_Custom_ID = Ref_Custom_ID
           m_Dto.Reg_Price_NR = Reg_Price_NR
           m_Dto.Inventory_Qty_NR = Inventory_Qty_NR
           m_Dto.PLU_TX = PLU_TX
           m_Dto.DupPluCount_NR = DupPluCount_NR
           m_Dto.Price_ID = Price_ID
           m_Dto.Store_ID = Store_ID
           m_Dto.Start_Time_DT = Start_Time_DT
           m_Dto.End_Time_DT = End_Time_DT
           m_Dto.Amnt_NR = Amnt_NR
           m_Dto.Ref_Price_CD = Ref_Price_CD
           m_Dto.Label_Format_TX = Label_Format_TX
           m_Dto.Force_Tare_YN = Force_Tare_YN
           m_Dto.Product_Group_TX = Product_Group_TX
           m_Dto.Serving_Size_Name_TX = Serving_Size_Name_TX
           m_Dto.Serving_Size_Per_Container_TX = Serving_Size_Per_Container_TX
           m_Dto.Label_Format2_TX = Label_Format2_TX
           m_Dto.Force_Product_Life_YN = Force_Product_Life_YN
           m_Dto.Force_Shelf_Life_YN = Force_Shelf_Life_YN

           ' Runs after every column is copied and m_Dto points at the new DTO, so child export
           ' starts only once m_Dto holds the finished record.
           GetChildDtos()
		' Returns the same instance m_Dto holds, so changes made through the returned reference
		' also show in m_Dto until the next GetDto call.
		Return m_Dto

	End Function
	
	''' <summary>
	''' Returns a new instance of this object type with property values copied from the current object. Does not copy any child objects.
	''' </summary>
	Public Function GetClone() As V_ScaleItemsWithAllPrices
		
		' The object initializer first runs the default constructor, so LoadNew is called on the
		' copy, and then assigns each property through its setter, which raises notifications on
		' the copy and applies the same empty and equality rules. The copy gets a fresh DtoGUID
		' from NewGuid. IsDeleted, the parent list, the edit snapshot and the Original values are
		' not copied, and Item_ID is copied, so both objects report the same PkId.
		Return New V_ScaleItemsWithAllPrices With { _
			.DtoGUID = System.Guid.NewGuid(), _
			.Item_ID = Item_ID, _
			.Name_TX = Name_TX, _
			.Desc_TX = Desc_TX, _
			.Category_ID = Category_ID, _
			.Sub_Category_ID = Sub_Category_ID, _
			.Style_TX = Style_TX, _
			.Size_TX = Size_TX, _
			.Ref_Unit_CD = Ref_Unit_CD, _
			.Color_ID = Color_ID, _
			.Mfg_ID = Mfg_ID, _
			.Ref_Item_CD = Ref_Item_CD, _
			.Image_Url_TX = Image_Url_TX, _
			.Tax_YN = Tax_YN, _
			.Fract_YN = Fract_YN, _
			.Prompt_For_Price_YN = Prompt_For_Price_YN, _
			.POS_Discountable_YN = POS_Discountable_YN, _
			.Variable_Weight_YN = Variable_Weight_YN, _
			.Food_Stamps_YN = Food_Stamps_YN, _
			.Rain_Check_YN = Rain_Check_YN, _
			.Creat_BY = Creat_BY, _
			.Creat_DT = Creat_DT, _
			.Mod_BY = Mod_BY, _
			.Mod_DT = Mod_DT, _
			.Activ_YN = Activ_YN, _
			.UPC_TX = UPC_TX, _
			.UPC = UPC, _
			.Color = Color, _
			.ItemType = ItemType, _
			.Override_Desc_YN = Override_Desc_YN, _
			.Scale_Desc_TX = Scale_Desc_TX, _
			.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR, _
			.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR, _
			.Ingredients_TX = Ingredients_TX, _
			.Dept_Num_ID = Dept_Num_ID, _
			.Ingredients_ID = Ingredients_ID, _
			.Shelf_Life_TX = Shelf_Life_TX, _
			.Product_Life_TX = Product_Life_TX, _
			.Invatron_Code_TX = Invatron_Code_TX, _
			.Discontinued_YN = Discontinued_YN, _
			.TransmitToScale_YN = TransmitToScale_YN, _
			.CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN, _
			.SendSpecialPrices_YN = SendSpecialPrices_YN, _
			.Custom = Custom, _
			.Unit_Name_TX = Unit_Name_TX, _
			.Deposit_Item_ID = Deposit_Item_ID, _
			.Tax1_ID = Tax1_ID, _
			.Tax2_ID = Tax2_ID, _
			.Tax3_ID = Tax3_ID, _
			.Ref_Custom_ID = Ref_Custom_ID, _
			.Reg_Price_NR = Reg_Price_NR, _
			.Inventory_Qty_NR = Inventory_Qty_NR, _
			.PLU_TX = PLU_TX, _
			.DupPluCount_NR = DupPluCount_NR, _
			.Price_ID = Price_ID, _
			.Store_ID = Store_ID, _
			.Start_Time_DT = Start_Time_DT, _
			.End_Time_DT = End_Time_DT, _
			.Amnt_NR = Amnt_NR, _
			.Ref_Price_CD = Ref_Price_CD, _
			.Label_Format_TX = Label_Format_TX, _
			.Force_Tare_YN = Force_Tare_YN, _
			.Product_Group_TX = Product_Group_TX, _
			.Serving_Size_Name_TX = Serving_Size_Name_TX, _
			.Serving_Size_Per_Container_TX = Serving_Size_Per_Container_TX, _
			.Label_Format2_TX = Label_Format2_TX, _
			.Force_Product_Life_YN = Force_Product_Life_YN, _
			.Force_Shelf_Life_YN = Force_Shelf_Life_YN _
		}

	End Function
	
End Class
