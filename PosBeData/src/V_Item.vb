' Holds one item record as a business data object built on BaseBizDataObject. It keeps the current
' values in plain fields and mirrors them in two parallel field sets prefixed Old and Org, and it
' holds typed collections for related rows such as UPCs, prices, kits, inventory and images.
' LoadDefaults fills the Y/N flags with fixed values and, when the parent list has a DataManager,
' copies scale, special-price and invoice defaults from its Settings. LoadNew registers the
' relationship collections in the inherited ChildCollections list. Both methods act only through
' properties and fields on this object and its parent list.
Imports Emitter
Imports System.Data.SqlClient
Imports GalriVik
Imports PosCommon
Imports System.Web.Script.Serialization

Partial Public Class V_Item
    Inherits BaseBizDataObject

#Region "Private Member Variables"
    ''' <summary>
    ''' A Guid and a dtoV_Item instance stored next to the field-based state; neither LoadDefaults
    ''' nor LoadDefaults' companion LoadNew reads or writes them.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_Dto As dtoV_Item

#Region "Base Property Variables"
    ''' <summary>
    ''' Identifiers, codes and numeric values use Decimal? so that an unset value stays Nothing
    ''' instead of becoming zero. The _YN fields are strings, and LoadDefaults fills them with the
    ''' literals "Y" or "N".
    ''' </summary>
    Private m_Item_ID As Decimal?
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Dept_ID As Decimal?
    Private m_Category_ID As Decimal?
    Private m_Sub_Category_ID As Decimal?
    Private m_Style_TX As String
    Private m_Size_TX As String
    ''' <summary>
    ''' Ref_Unit_CD is numeric while Ref_Item_CD below is text; LoadDefaults gives Ref_Item_CD the
    ''' literal "NONINVEN" and leaves Ref_Unit_CD untouched.
    ''' </summary>
    Private m_Ref_Unit_CD As Decimal?
    Private m_Color_ID As Decimal?
    Private m_Mfg_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' Tax_YN is a single yes/no flag, separate from the six numeric Tax1_ID to Tax6_ID slots in
    ''' the extended section; LoadDefaults turns the flag on but assigns none of the slots.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_Creat_BY As String
    Private m_CreateName As String
    Private m_ModName As String
    ''' <summary>
    ''' Nullable dates let an unset creation or modification time stay Nothing rather than
    ''' Date.MinValue.
    ''' </summary>
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Activ_YN As String
#End Region
#Region " Extended Property Variables"
    ''' <summary>
    ''' The string fields Color, Dept, Category and Sub_Category sit beside the Decimal? Color_ID,
    ''' Dept_ID, Category_ID and Sub_Category_ID fields of the base section. Both kinds are stored
    ''' independently, and nothing here keeps them in step.
    ''' </summary>
    Private m_UPC_TX As String
    Private m_Color As String
    Private m_ItemType As String
    Private m_Dept As String
    Private m_Category As String
    Private m_Sub_Category As String
    ''' <summary>
    ''' Price amounts and their dates are nullable, so an item can exist with no price or no
    ''' price-change date set.
    ''' </summary>
    Private m_Reg_Price_NR As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_PriceChange_DT As Date?
    Private m_PriceEnd_DT As Date?
    Private m_Mix_Name_TX As String
    Private m_UPC As String
    Private m_PLU As String
    Private m_AutoSku As String
    Private m_Ref_Custom_ID As Decimal?
    Private m_Custom As String
    Private m_Unit_Name_TX As String
    Private m_Invatron_Code_TX As String
    Private m_Mfg_Type_Name_TX As String
    Private m_Mfg_Type_CD As Decimal?
    Private m_Deposit_Item_ID As Decimal?
    ''' <summary>
    ''' Six separate tax identifier slots; each is independently nullable, so any subset may be set.
    ''' </summary>
    Private m_Tax1_ID As Decimal?
    Private m_Tax2_ID As Decimal?
    Private m_Tax3_ID As Decimal?
    Private m_Tax4_ID As Decimal?
    Private m_Tax5_ID As Decimal?
    Private m_Tax6_ID As Decimal?
    Private m_Deposit_Item_Name_TX As String
    Private m_Inventory_Qty_NR As Decimal?
    Private m_Average_Margin_Cost_NR As Decimal?
    Private m_Catalog_Margin_Cost_NR As Decimal?
#End Region

#Region " Scale Property Variables"
    ''' <summary>
    ''' Scale-related state. LoadDefaults sets several of these flags to "N" and, when a DataManager
    ''' is available, overwrites tare, life, department, label and special-price values from
    ''' Settings.
    ''' </summary>
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_DeleteFromScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' Wrapped and unwrapped tare weights are kept apart, and each is filled from its own default
    ''' setting in LoadDefaults.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Decimal?
    Private m_Unwrapped_Tare_Wght_NR As Decimal?
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As Decimal?
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Desc_Font_Size_NR As Decimal?
    Private m_Ingredient_Font_Size_NR As Decimal?
    ''' <summary>
    ''' LoadDefaults assigns Dept_Num_ID only when the DefaultScaleDept setting is not Nothing.
    ''' </summary>
    Private m_Dept_Num_ID As Decimal?
    Private m_Target_Margin_NR As Decimal?
    Private m_Store_Ingredients_TX As String
    Private m_Store_Name_TX As String
    Private m_No_Name_Overwrite_YN As String
    Private m_No_Ingredients_Overwrite_YN As String
    Private m_Label_Format_TX As String
    Private m_Force_Tare_YN As String
    Private m_Product_Group_TX As String
#End Region

#Region " Web Item Property Variables"
    ''' <summary>
    ''' Web and catalog fields. Of these, LoadDefaults sets only Web_Item_YN,
    ''' Prompt_For_Description_YN, Serialize_YN, Depreciation_Item_YN, the two Force life flags,
    ''' Dont_Send_Nutrifacts_YN and Show_Description_On_Invoice_YN.
    ''' </summary>
    Private m_Update_Base_Case_Costs_YN As String
    Private m_Auto_Update_Cost_YN As String
    Private m_Web_Item_YN As String
    Private m_Web_Deactivate_YN As String
    Private m_Ref_Web_Category_ID As Decimal?
    Private m_Prompt_For_Description_YN As String
    Private m_Serving_Size_Per_Container_TX As String
    Private m_Serving_Size_Name_TX As String
    Private m_Label_Format2_TX As String
    Private m_Web_Link_ID As Decimal?
    Private m_Serialize_YN As String
    Private m_Master_Mfg_Template_ID As Decimal?
    Private m_LastCount_DT As Date?
    Private m_StoreLiveCloud_LastLocalUpdate_DT As Date?
    Private m_PrimaryCaseOrder_Qty As Decimal?
    Private m_Web_Inventory_Item_ID As String
    Private m_Website_Title_TX As String
    Private m_Website_Handle_TX As String
    ''' <summary>
    ''' Shipping weight and the three ship dimensions are independent nullable decimals; no unit or
    ''' range is enforced here.
    ''' </summary>
    Private m_Shipping_Weight_NR As Decimal?
    Private m_Ref_Web_Template_ID As Decimal?
    Private m_Ship_Length_NR As Decimal?
    Private m_Ship_Width_NR As Decimal?
    Private m_Ship_Height_NR As Decimal?
    Private m_SEO_Title_TX As String
    Private m_SEO_Desc_TX As String
    Private m_Web_Desc_TX As String
    Private m_Depreciation_Item_YN As String
    Private m_Force_Shelf_Life_YN As String
    Private m_Force_Product_Life_YN As String
    Private m_Tax_Category_Code_ID As Decimal?
    Private m_Ref_Tax_CD As String
    Private m_Code_Name_TX As String
    Private m_Dont_Send_Nutrifacts_YN As String
    Private m_Store_Catalog_ID As Decimal?
    Private m_Parent_Item_ID As Decimal?
    Private m_Show_Description_On_Invoice_YN As String
    Private m_Auto_Expand_Kit_YN As String
#End Region

#Region " Original Values Property Variables"
    ''' <summary>
    ''' A second copy of every current-value field, same names with an Old prefix and the same
    ''' types, so a field-by-field comparison with the current values is possible.
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldDept_ID As Decimal?
    Private m_OldCategory_ID As Decimal?
    Private m_OldSub_Category_ID As Decimal?
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldRef_Unit_CD As Decimal?
    Private m_OldColor_ID As Decimal?
    Private m_OldMfg_ID As Decimal?
    Private m_OldVendor_Name_TX As String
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
    Private m_OldCreateName As String
    Private m_OldModName As String
    Private m_OldCreat_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldActiv_YN As String
    Private m_OldUPC_TX As String
    Private m_OldColor As String
    Private m_OldItemType As String
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldSub_Category As String
    Private m_OldReg_Price_NR As Decimal?
    Private m_OldAmnt_NR As Decimal?
    Private m_OldPriceChange_DT As Date?
    Private m_OldPriceEnd_DT As Date?
    Private m_OldMix_Name_TX As String
    Private m_OldUPC As String
    Private m_OldPLU As String
    Private m_OldAutoSku As String
    Private m_OldRef_Custom_ID As Decimal?
    Private m_OldCustom As String
    Private m_OldUnit_Name_TX As String
    Private m_OldInvatron_Code_TX As String
    Private m_OldMfg_Type_Name_TX As String
    Private m_OldMfg_Type_CD As Decimal?
    Private m_OldDeposit_Item_ID As Decimal?
    Private m_OldTax1_ID As Decimal?
    Private m_OldTax2_ID As Decimal?
    Private m_OldTax3_ID As Decimal?
    Private m_OldTax4_ID As Decimal?
    Private m_OldTax5_ID As Decimal?
    Private m_OldTax6_ID As Decimal?
    Private m_OldDeposit_Item_Name_TX As String
    Private m_OldInventory_Qty_NR As Decimal?
    Private m_OldAverage_Margin_Cost_NR As Decimal?
    Private m_OldCatalog_Margin_Cost_NR As Decimal?
    Private m_OldDiscontinued_YN As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldDeleteFromScale_YN As String
    Private m_OldCalculateQtyFromPrice_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldPLU_TX As String
    Private m_OldOverride_Desc_YN As String
    Private m_OldScale_Desc_TX As String
    Private m_OldWrapped_Tare_Wght_NR As Decimal?
    Private m_OldUnwrapped_Tare_Wght_NR As Decimal?
    Private m_OldIngredients_TX As String
    Private m_OldIngredients_ID As Decimal?
    Private m_OldShelf_Life_TX As String
    Private m_OldProduct_Life_TX As String
    Private m_OldDesc_Font_Size_NR As Decimal?
    Private m_OldIngredient_Font_Size_NR As Decimal?
    Private m_OldDept_Num_ID As Decimal?
    Private m_OldTarget_Margin_NR As Decimal?
    Private m_OldStore_Ingredients_TX As String
    Private m_OldStore_Name_TX As String
    Private m_OldNo_Name_Overwrite_YN As String
    Private m_OldNo_Ingredients_Overwrite_YN As String
    Private m_OldLabel_Format_TX As String
    Private m_OldForce_Tare_YN As String
    Private m_OldProduct_Group_TX As String
    Private m_OldUpdate_Base_Case_Costs_YN As String
    Private m_OldAuto_Update_Cost_YN As String
    Private m_OldWeb_Item_YN As String
    Private m_OldWeb_Deactivate_YN As String
    Private m_OldRef_Web_Category_ID As Decimal?
    Private m_OldPrompt_For_Description_YN As String
    Private m_OldServing_Size_Per_Container_TX As String
    Private m_OldServing_Size_Name_TX As String
    Private m_OldLabel_Format2_TX As String
    Private m_OldWeb_Link_ID As Decimal?
    Private m_OldSerialize_YN As String
    Private m_OldMaster_Mfg_Template_ID As Decimal?
    Private m_OldLastCount_DT As Date?
    Private m_OldStoreLiveCloud_LastLocalUpdate_DT As Date?
    Private m_OldPrimaryCaseOrder_Qty As Decimal?
    Private m_OldWeb_Inventory_Item_ID As String
    Private m_OldWebsite_Title_TX As String
    Private m_OldWebsite_Handle_TX As String
    Private m_OldShipping_Weight_NR As Decimal?
    Private m_OldRef_Web_Template_ID As Decimal?
    Private m_OldShip_Length_NR As Decimal?
    Private m_OldShip_Width_NR As Decimal?
    Private m_OldShip_Height_NR As Decimal?
    Private m_OldSEO_Title_TX As String
    Private m_OldSEO_Desc_TX As String
    Private m_OldWeb_Desc_TX As String
    Private m_OldDepreciation_Item_YN As String
    Private m_OldForce_Shelf_Life_YN As String
    Private m_OldForce_Product_Life_YN As String
    Private m_OldTax_Category_Code_ID As Decimal?
    Private m_OldRef_Tax_CD As String
    Private m_OldCode_Name_TX As String
    Private m_OldDont_Send_Nutrifacts_YN As String
    Private m_OldStore_Catalog_ID As Decimal?
    Private m_OldParent_Item_ID As Decimal?
    Private m_OldShow_Description_On_Invoice_YN As String
    Private m_OldAuto_Expand_Kit_YN As String
#End Region

#Region " Original Property Variables"
    ''' <summary>
    ''' A third parallel copy with an Org prefix, matching the Old set name for name and type;
    ''' LoadDefaults writes neither set.
    ''' </summary>
    Private m_OrgItem_ID As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgDesc_TX As String
    Private m_OrgDept_ID As Decimal?
    Private m_OrgCategory_ID As Decimal?
    Private m_OrgSub_Category_ID As Decimal?
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgRef_Unit_CD As Decimal?
    Private m_OrgColor_ID As Decimal?
    Private m_OrgMfg_ID As Decimal?
    Private m_OrgVendor_Name_TX As String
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
    Private m_OrgCreateName As String
    Private m_OrgModName As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgActiv_YN As String
    Private m_OrgUPC_TX As String
    Private m_OrgColor As String
    Private m_OrgItemType As String
    Private m_OrgDept As String
    Private m_OrgCategory As String
    Private m_OrgSub_Category As String
    Private m_OrgReg_Price_NR As Decimal?
    Private m_OrgAmnt_NR As Decimal?
    Private m_OrgPriceChange_DT As Date?
    Private m_OrgPriceEnd_DT As Date?
    Private m_OrgMix_Name_TX As String
    Private m_OrgUPC As String
    Private m_OrgPLU As String
    Private m_OrgAutoSku As String
    Private m_OrgRef_Custom_ID As Decimal?
    Private m_OrgCustom As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgInvatron_Code_TX As String
    Private m_OrgMfg_Type_Name_TX As String
    Private m_OrgMfg_Type_CD As Decimal?
    Private m_OrgDeposit_Item_ID As Decimal?
    Private m_OrgTax1_ID As Decimal?
    Private m_OrgTax2_ID As Decimal?
    Private m_OrgTax3_ID As Decimal?
    Private m_OrgTax4_ID As Decimal?
    Private m_OrgTax5_ID As Decimal?
    Private m_OrgTax6_ID As Decimal?
    Private m_OrgDeposit_Item_Name_TX As String
    Private m_OrgInventory_Qty_NR As Decimal?
    Private m_OrgAverage_Margin_Cost_NR As Decimal?
    Private m_OrgCatalog_Margin_Cost_NR As Decimal?
    Private m_OrgDiscontinued_YN As String
    Private m_OrgTransmitToScale_YN As String
    Private m_OrgDeleteFromScale_YN As String
    Private m_OrgCalculateQtyFromPrice_YN As String
    Private m_OrgSendSpecialPrices_YN As String
    Private m_OrgPLU_TX As String
    Private m_OrgOverride_Desc_YN As String
    Private m_OrgScale_Desc_TX As String
    Private m_OrgWrapped_Tare_Wght_NR As Decimal?
    Private m_OrgUnwrapped_Tare_Wght_NR As Decimal?
    Private m_OrgIngredients_TX As String
    Private m_OrgIngredients_ID As Decimal?
    Private m_OrgShelf_Life_TX As String
    Private m_OrgProduct_Life_TX As String
    Private m_OrgDesc_Font_Size_NR As Decimal?
    Private m_OrgIngredient_Font_Size_NR As Decimal?
    Private m_OrgDept_Num_ID As Decimal?
    Private m_OrgTarget_Margin_NR As Decimal?
    Private m_OrgStore_Ingredients_TX As String
    Private m_OrgStore_Name_TX As String
    Private m_OrgNo_Name_Overwrite_YN As String
    Private m_OrgNo_Ingredients_Overwrite_YN As String
    Private m_OrgLabel_Format_TX As String
    Private m_OrgForce_Tare_YN As String
    Private m_OrgProduct_Group_TX As String
    Private m_OrgUpdate_Base_Case_Costs_YN As String
    Private m_OrgAuto_Update_Cost_YN As String
    Private m_OrgWeb_Item_YN As String
    Private m_OrgWeb_Deactivate_YN As String
    Private m_OrgRef_Web_Category_ID As Decimal?
    Private m_OrgPrompt_For_Description_YN As String
    Private m_OrgServing_Size_Per_Container_TX As String
    Private m_OrgServing_Size_Name_TX As String
    Private m_OrgLabel_Format2_TX As String
    Private m_OrgWeb_Link_ID As Decimal?
    Private m_OrgSerialize_YN As String
    Private m_OrgMaster_Mfg_Template_ID As Decimal?
    Private m_OrgLastCount_DT As Date?
    Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As Date?
    Private m_OrgPrimaryCaseOrder_Qty As Decimal?
    Private m_OrgWeb_Inventory_Item_ID As String
    Private m_OrgWebsite_Title_TX As String
    Private m_OrgWebsite_Handle_TX As String
    Private m_OrgShipping_Weight_NR As Decimal?
    Private m_OrgRef_Web_Template_ID As Decimal?
    Private m_OrgShip_Length_NR As Decimal?
    Private m_OrgShip_Width_NR As Decimal?
    Private m_OrgShip_Height_NR As Decimal?
    Private m_OrgSEO_Title_TX As String
    Private m_OrgSEO_Desc_TX As String
    Private m_OrgWeb_Desc_TX As String
    Private m_OrgDepreciation_Item_YN As String
    Private m_OrgForce_Shelf_Life_YN As String
    Private m_OrgForce_Product_Life_YN As String
    Private m_OrgTax_Category_Code_ID As Decimal?
    Private m_OrgRef_Tax_CD As String
    Private m_OrgCode_Name_TX As String
    Private m_OrgDont_Send_Nutrifacts_YN As String
    Private m_OrgStore_Catalog_ID As Decimal?
    Private m_OrgParent_Item_ID As Decimal?
    Private m_OrgShow_Description_On_Invoice_YN As String
    Private m_OrgAuto_Expand_Kit_YN As String
#End Region

#End Region

#Region "Relationship variables"
    ''' <summary>
    ''' Child collections of related records. LoadNew adds all twelve of these fields, in
    ''' declaration order, to ChildCollections.
    ''' </summary>
    Private m_UPCs As UPCCollection
    ''' <summary>
    ''' Three PriceCollection fields are kept separately, so regular, store-specific and general
    ''' price rows never share one list.
    ''' </summary>
    Private m_RegPrices As PriceCollection
    Private m_StoreSpecificRegPrices As PriceCollection
    Private m_Prices As PriceCollection
    Private m_VendorPartNos As V_VendorPartNoCollection
    ''' <summary>
    ''' Two KitCollection fields are held apart and each is registered on its own in LoadNew.
    ''' </summary>
    Private m_Kits As KitCollection
    Private m_BaseKits As KitCollection
    Private m_Inventorys As V_InventoryCollection
    Private m_ItemLocations As ItemLocationCollection
    Private m_V_Nutrition_Facts As V_NutritionFactCollection
    Private m_ItemImages As ItemImageCollection

    ''' <summary>
    ''' Declared apart from the others but still registered last in LoadNew.
    ''' </summary>
    Private m_ItemOptions As ItemOptionCollection

#End Region

#Region "Utility Variables"
    ''' <summary>
    ''' Per-object flags outside the record data: a selection marker and an integer batch number.
    ''' </summary>
    Private m_Selected As Boolean
    Private m_BatchID As Integer

#End Region

    Private _ValidateErrorMessage As String
    ''' <summary>
    ''' Nullable so that "no previous scale department" is distinct from department zero.
    ''' </summary>
    Private _OldScaleDept As Decimal?
    Private _IsScalePLUEnabled As Boolean


#Region "Default load functions"
    ''' <summary>
    ''' Sets starting values for a new item in two stages. First it assigns fixed flag values; then,
    ''' only if the parent list has a DataManager, it copies defaults from its Settings, overriding
    ''' some of the fixed flags. Without a DataManager, the tare, life, department and label fields
    ''' and Show_Description_On_Invoice_YN are not assigned here. m_ParentList itself must not be
    ''' Nothing, because its DataManager is read unconditionally.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' New items start with the item code "NONINVEN" rather than an empty code.
        Ref_Item_CD = "NONINVEN"
        Tax_YN = "Y"
        Fract_YN = "Y"
        Prompt_For_Price_YN = "N"
        POS_Discountable_YN = "Y"
        Variable_Weight_YN = "N"
        Food_Stamps_YN = "N"
        Rain_Check_YN = "N"
        ' These "N" values matter when there is no DataManager. When one exists,
        ' SendSpecialPrices_YN and CalculateQtyFromPrice_YN are assigned again below.
        Discontinued_YN = "N"
        TransmitToScale_YN = "N"
        CalculateQtyFromPrice_YN = "N"
        SendSpecialPrices_YN = "N"
        Override_Desc_YN = "N"
        No_Name_Overwrite_YN = "N"
        No_Ingredients_Overwrite_YN = "N"
        Force_Tare_YN = "N"
        Web_Item_YN = "N"
        Force_Tare_YN = "N"
        Prompt_For_Description_YN = "N"
        Depreciation_Item_YN = "N"
        ' New items start active ("Y").
        Activ_YN = "Y"
        Serialize_YN = "N"
        Force_Shelf_Life_YN = "N"
        Force_Product_Life_YN = "N"
        Dont_Send_Nutrifacts_YN = "N"
        ' Everything inside this block depends on Settings. If DataManager is Nothing, the method
        ' ends after the fixed flags.
        If m_ParentList.DataManager IsNot Nothing Then
            'set scale defaults for a new V_Item
            Unwrapped_Tare_Wght_NR = CType(m_ParentList.DataManager.Settings.DefaultUnWrappedTare, Decimal?)
            ' CType converts each tare setting to Decimal? before assignment, so both tare
            ' properties receive nullable decimals taken from separate settings.
            Wrapped_Tare_Wght_NR = CType(m_ParentList.DataManager.Settings.DefaultWrappedTare, Decimal?)
            ' Shelf life and product life are copied as text exactly as stored in Settings.
            Shelf_Life_TX = m_ParentList.DataManager.Settings.DefaultShelfLife
            Product_Life_TX = m_ParentList.DataManager.Settings.DefaultProductLife
            ' The guard keeps an unset DefaultScaleDept from overwriting Dept_Num_ID; in that case
            ' the property is simply not assigned by this method.
            If m_ParentList.DataManager.Settings.DefaultScaleDept IsNot Nothing Then
                Dept_Num_ID = m_ParentList.DataManager.Settings.DefaultScaleDept
            End If
            ' Copied without a check, so a Nothing setting yields a Nothing label format.
            Label_Format_TX = m_ParentList.DataManager.Settings.DefaultLabelFormat

            ' Send Special Prices
            If m_ParentList.DataManager.Settings.DefaultSendSpecialPrices.ToUpper = "TRUE" Then
                SendSpecialPrices_YN = "Y"
            Else
                SendSpecialPrices_YN = "N"
            End If

            'Calculate quantity from price
            If m_ParentList.DataManager.Settings.DefaultCalcQtyFromPrice.ToUpper = "TRUE" Then
                CalculateQtyFromPrice_YN = "Y"
            Else
                CalculateQtyFromPrice_YN = "N"
            End If

            'show item description on invoice
            If m_ParentList.DataManager.Settings.ShowItemDescriptionOnInvoice Then
                Show_Description_On_Invoice_YN = "Y"
            Else
                Show_Description_On_Invoice_YN = "N"
            End If

        End If
    End Sub

#End Region
#Region "Loader methods"

    ''' <summary>
    ''' Adds the twelve relationship collection fields to the inherited ChildCollections list. No
    ''' collection is constructed here, so ChildCollections receives whatever references the fields
    ''' hold at the moment LoadNew runs. A field reassigned afterwards does not replace the entry
    ''' already added.
    ''' </summary>
    Public Overrides Sub LoadNew()

        ' The additions follow the declaration order of the relationship fields, from UPCs first
        ' to ItemOptions last; code that relies on positions within ChildCollections depends on
        ' this order.
        ChildCollections.Add(m_UPCs)
        ChildCollections.Add(m_RegPrices)
        ' Store-specific regular prices are registered between the regular prices and the general
        ' prices, matching their field order.
        ChildCollections.Add(m_StoreSpecificRegPrices)
        ChildCollections.Add(m_Prices)
        ChildCollections.Add(m_VendorPartNos)
        ChildCollections.Add(m_Kits)
        ' The base kit collection is added right after the kit collection, keeping the two kit
        ' lists as separate entries.
        ChildCollections.Add(m_BaseKits)
        ChildCollections.Add(m_Inventorys)
        ChildCollections.Add(m_ItemLocations)
        ChildCollections.Add(m_V_Nutrition_Facts)
        ChildCollections.Add(m_ItemImages)
        ' ItemOptions, declared apart from the other relationship fields, is still registered, as
        ' the twelfth and final entry.
        ChildCollections.Add(m_ItemOptions)

    End Sub

#End Region


End Class
