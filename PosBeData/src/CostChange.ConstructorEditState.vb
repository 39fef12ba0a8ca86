' Holds one cost-change item as three parallel copies of its values: the current fields, an "Org"
' copy that AcceptChanges records as the accepted baseline, and an "Old" copy that BeginEdit
' captures so CancelEdit can roll an edit back. The constructor and the two snapshot methods write
' the fields directly, while the shown property setters go through a change check and raise
' NotifyPropertyChanged only when the stored value really changes. For a rollback to restore
' anything, BeginEdit must come before CancelEdit. CancelEdit can also take a new object out of
' its ParentList collection, so that link should be set before editing begins. Any new field has
' to be added in the constructor, AcceptChanges, BeginEdit and CancelEdit, or it will be left out
' of the baseline or the rollback.
Imports GalriVik

Partial Public Class CostChange
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Every argument is positional, and many neighbours share a type (Nullable Decimal or String),
    ''' so two swapped arguments still compile and quietly land in the wrong fields. The values are
    ''' stored exactly as given: no validation, no trimming, and a null stays null. The constructor
    ''' writes only the current fields. It does not set the Org or Old copies, ParentList or
    ''' DtoGUID.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nDesc_TX As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nColor_ID As System.Nullable(Of Decimal), ByVal nMfg_ID As System.Nullable(Of Decimal), ByVal nRef_Item_CD As String, ByVal nImage_Url_TX As String, ByVal nTax_YN As String, ByVal nFract_YN As String, ByVal nPrompt_For_Price_YN As String, ByVal nPOS_Discountable_YN As String, ByVal nVariable_Weight_YN As String, ByVal nFood_Stamps_YN As String, ByVal nRain_Check_YN As String, ByVal nCreat_BY As String, ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nActiv_YN As String, ByVal nUPC_TX As String, ByVal nColor As String, ByVal nItemType As String, ByVal nStart_Time_DT As System.Nullable(Of DateTime), ByVal nNewPrice As System.Nullable(Of Decimal), ByVal nPriceStore As System.Nullable(Of Decimal), ByVal nCustom As String, ByVal nRef_Custom_ID As System.Nullable(Of Decimal), ByVal nRef_Unit_CD As System.Nullable(Of Decimal), ByVal nUnit_Name_TX As String, ByVal nDeposit_Item_ID As System.Nullable(Of Decimal), ByVal nTax1_ID As System.Nullable(Of Decimal), ByVal nTax2_ID As System.Nullable(Of Decimal), ByVal nTax3_ID As System.Nullable(Of Decimal), ByVal nTax4_ID As System.Nullable(Of Decimal), ByVal nTax5_ID As System.Nullable(Of Decimal), ByVal nTax6_ID As System.Nullable(Of Decimal), ByVal nVendorPartNo As String, ByVal nVendor_ID As System.Nullable(Of Decimal), ByVal nMin_Qty_NR As System.Nullable(Of Decimal), ByVal nOrder_Qty_NR As System.Nullable(Of Decimal), ByVal nCost_Start_Time_DT As System.Nullable(Of DateTime), ByVal nCost As System.Nullable(Of Decimal), ByVal nNewCost As System.Nullable(Of Decimal), ByVal nPart_ID As System.Nullable(Of Decimal), ByVal nOrder_YN As String, ByVal nOrder_Item_ID As System.Nullable(Of Decimal), ByVal nCategory_ID As System.Nullable(Of Decimal), ByVal nSub_Category_ID As System.Nullable(Of Decimal), ByVal nDept_ID As System.Nullable(Of Decimal), ByVal nMfg_Type_CD As System.Nullable(Of Decimal), ByVal nDiscontinued_YN As String, ByVal nTransmitToScale_YN As String, ByVal nCalculateQtyFromPrice_YN As String, ByVal nSendSpecialPrices_YN As String, ByVal nPLU_TX As String, ByVal nOverride_Desc_YN As String, ByVal nScale_Desc_TX As String, ByVal nWrapped_Tare_Wght_NR As System.Nullable(Of Decimal), ByVal nUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal), ByVal nIngredients_TX As String, ByVal nIngredients_ID As System.Nullable(Of Decimal), ByVal nShelf_Life_TX As String, ByVal nDept_Num_ID As System.Nullable(Of Decimal), ByVal nProduct_Life_TX As String, ByVal nTarget_Margin_NR As System.Nullable(Of Decimal), ByVal nExtra_Cost_NR As System.Nullable(Of Decimal), ByVal nFreight_Cost_NR As System.Nullable(Of Decimal), ByVal nReg_Price_NR As System.Nullable(Of Decimal), ByVal nAmnt_NR As System.Nullable(Of Decimal), ByVal nAverage_Margin_Cost_NR As System.Nullable(Of Decimal), ByVal nCatalog_Margin_Cost_NR As System.Nullable(Of Decimal), ByVal nInventory_Qty_NR As System.Nullable(Of Decimal), ByVal nCost_Discount_NR As System.Nullable(Of Decimal), ByVal nSugg_Price_NR As System.Nullable(Of Decimal), ByVal nSugg_Margin_NR As System.Nullable(Of Decimal), ByVal nUpdate_Base_Case_Costs_YN As String, ByVal nAuto_Update_Cost_YN As String, ByVal nBase_Item_ID As System.Nullable(Of Decimal), ByVal nBase_Item_No As String, ByVal nBase_Price_Nr As System.Nullable(Of Decimal), ByVal nBase_Item_Name_TX As String, ByVal nBase_Target_Margin_NR As System.Nullable(Of Decimal), ByVal nNewBasePrice As System.Nullable(Of Decimal), ByVal nCase_Qty_NR As System.Nullable(Of Decimal), ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nLast_Price_Change_DT As System.Nullable(Of DateTime), ByVal nMin_Max_ID As System.Nullable(Of Decimal), ByVal nWarehouse_ID As System.Nullable(Of Decimal), ByVal nOrder_Min_Qty_NR As System.Nullable(Of Decimal), ByVal nOrder_Max_Qty_NR As System.Nullable(Of Decimal), ByVal nPrimary_Item_Location_ID As System.Nullable(Of Decimal), ByVal nPrimary_Item_Location_Name_Tx As String, ByVal nSecondary_Item_Location_ID As System.Nullable(Of Decimal), ByVal nSecondary_Item_Location_Name_TX As String, ByVal nParent_Item_ID As System.Nullable(Of Decimal))
            ' The constructor writes the backing fields rather than the properties, so building an
            ' object raises no NotifyPropertyChanged events and skips the setters' change checks.
            m_Item_ID = nItem_ID
            m_Name_TX = nName_TX

            m_Desc_TX = nDesc_TX
            m_Style_TX = nStyle_TX
            m_Size_TX = nSize_TX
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
            m_Color = nColor
            m_ItemType = nItemType
            m_Start_Time_DT = nStart_Time_DT
            m_NewPrice = nNewPrice
            m_PriceStore = nPriceStore
            m_Custom = nCustom
            m_Ref_Custom_ID = nRef_Custom_ID
            m_Ref_Unit_CD = nRef_Unit_CD
            m_Unit_Name_TX = nUnit_Name_TX
            m_Deposit_Item_ID = nDeposit_Item_ID
            m_Tax1_ID = nTax1_ID
            m_Tax2_ID = nTax2_ID
            m_Tax3_ID = nTax3_ID
            m_Tax4_ID = nTax4_ID
            m_Tax5_ID = nTax5_ID
            m_Tax6_ID = nTax6_ID
            m_VendorPartNo = nVendorPartNo
            m_Vendor_ID = nVendor_ID
            m_Min_Qty_NR = nMin_Qty_NR
            m_Order_Qty_NR = nOrder_Qty_NR
            m_Cost_Start_Time_DT = nCost_Start_Time_DT
            m_Cost = nCost
            m_NewCost = nNewCost
            m_Part_ID = nPart_ID
            m_Order_YN = nOrder_YN
            m_Order_Item_ID = nOrder_Item_ID
            m_Category_ID = nCategory_ID
            m_Sub_Category_ID = nSub_Category_ID
            m_Dept_ID = nDept_ID
            m_Mfg_Type_CD = nMfg_Type_CD
            m_Discontinued_YN = nDiscontinued_YN
            m_TransmitToScale_YN = nTransmitToScale_YN
            m_CalculateQtyFromPrice_YN = nCalculateQtyFromPrice_YN
            m_SendSpecialPrices_YN = nSendSpecialPrices_YN
            m_PLU_TX = nPLU_TX
            m_Override_Desc_YN = nOverride_Desc_YN
            m_Scale_Desc_TX = nScale_Desc_TX
            m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
            m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
            m_Ingredients_TX = nIngredients_TX
            m_Ingredients_ID = nIngredients_ID
            m_Shelf_Life_TX = nShelf_Life_TX
            m_Dept_Num_ID = nDept_Num_ID
            m_Product_Life_TX = nProduct_Life_TX
            m_Target_Margin_NR = nTarget_Margin_NR
            m_Extra_Cost_NR = nExtra_Cost_NR
            m_Freight_Cost_NR = nFreight_Cost_NR
            m_Reg_Price_NR = nReg_Price_NR
            m_Amnt_NR = nAmnt_NR
            m_Average_Margin_Cost_NR = nAverage_Margin_Cost_NR
            m_Catalog_Margin_Cost_NR = nCatalog_Margin_Cost_NR
            m_Inventory_Qty_NR = nInventory_Qty_NR
            m_Cost_Discount_NR = nCost_Discount_NR
            m_Sugg_Price_NR = nSugg_Price_NR
            m_Sugg_Margin_NR = nSugg_Margin_NR
            m_Update_Base_Case_Costs_YN = nUpdate_Base_Case_Costs_YN
            m_Auto_Update_Cost_YN = nAuto_Update_Cost_YN
            m_Base_Item_ID = nBase_Item_ID
            m_Base_Item_No = nBase_Item_No
            m_Base_Price_Nr = nBase_Price_Nr
            m_Base_Item_Name_TX = nBase_Item_Name_TX
            m_Base_Target_Margin_NR = nBase_Target_Margin_NR
            m_NewBasePrice = nNewBasePrice
            m_Case_Qty_NR = nCase_Qty_NR
            m_Store_ID = nStore_ID
            m_Last_Price_Change_DT = nLast_Price_Change_DT
            m_Min_Max_ID = nMin_Max_ID
            m_Warehouse_ID = nWarehouse_ID
            m_Order_Min_Qty_NR = nOrder_Min_Qty_NR
            m_Order_Max_Qty_NR = nOrder_Max_Qty_NR
            m_Primary_Item_Location_ID = nPrimary_Item_Location_ID
            m_Primary_Item_Location_Name_Tx = nPrimary_Item_Location_Name_Tx
            m_Secondary_Item_Location_ID = nSecondary_Item_Location_ID
            m_Secondary_Item_Location_Name_TX = nSecondary_Item_Location_Name_TX
            ' This is the last field the constructor sets. A field added to the class also needs
            ' matching lines in AcceptChanges, BeginEdit and CancelEdit, and the order here
            ' matches the constructor's parameter order.
            m_Parent_Item_ID = nParent_Item_ID

        End Sub

        ''' <summary>
        ''' This is the collection the object belongs to. CancelEdit uses it to remove a new object.
        ''' The setter does not check that the object is actually in the collection, and it raises
        ''' no change notification. If ParentList is Nothing, cancelling a new object leaves it
        ''' wherever it is.
        ''' </summary>
        Public Property ParentList() As CostChangeCollection
            Get
                Return m_ParentList
            End Get
            Set(ByVal Value As CostChangeCollection)
                m_ParentList = Value
            End Set
        End Property
#Region "State Management"

        ''' <summary>
        ''' Copies each current field into its "Org" counterpart so the present values become the
        ''' accepted baseline. This override leaves m_Editing and the "Old" snapshot alone, so an
        ''' edit still in progress stays open and can still be cancelled back to the values held
        ''' when BeginEdit ran.
        ''' </summary>
        Public Overrides Sub AcceptChanges()

            ' The "Org" copy is separate from the "Old" copy: "Org" moves only when AcceptChanges
            ' runs, and "Old" moves only when a new edit begins.
            m_OrgItem_ID = m_Item_ID
            m_OrgName_TX = m_Name_TX
            m_OrgDesc_TX = m_Desc_TX
            m_OrgStyle_TX = m_Style_TX
            m_OrgSize_TX = m_Size_TX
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
            m_OrgColor = m_Color
            m_OrgItemType = m_ItemType
            m_OrgStart_Time_DT = m_Start_Time_DT
            m_OrgNewPrice = m_NewPrice
            m_OrgPriceStore = m_PriceStore
            m_OrgCustom = m_Custom
            m_OrgRef_Custom_ID = m_Ref_Custom_ID
            m_OrgRef_Unit_CD = m_Ref_Unit_CD
            m_OrgUnit_Name_TX = m_Unit_Name_TX
            m_OrgDeposit_Item_ID = m_Deposit_Item_ID
            m_OrgTax1_ID = m_Tax1_ID
            m_OrgTax2_ID = m_Tax2_ID
            m_OrgTax3_ID = m_Tax3_ID
            m_OrgTax4_ID = m_Tax4_ID
            m_OrgTax5_ID = m_Tax5_ID
            m_OrgTax6_ID = m_Tax6_ID
            m_OrgVendorPartNo = m_VendorPartNo
            m_OrgVendor_ID = m_Vendor_ID
            m_OrgMin_Qty_NR = m_Min_Qty_NR
            m_OrgOrder_Qty_NR = m_Order_Qty_NR
            m_OrgCost_Start_Time_DT = m_Cost_Start_Time_DT
            m_OrgCost = m_Cost
            m_OrgNewCost = m_NewCost
            m_OrgPart_ID = m_Part_ID
            m_OrgOrder_YN = m_Order_YN
            m_OrgOrder_Item_ID = m_Order_Item_ID
            m_OrgCategory_ID = m_Category_ID
            m_OrgSub_Category_ID = m_Sub_Category_ID
            m_OrgDept_ID = m_Dept_ID
            m_OrgMfg_Type_CD = m_Mfg_Type_CD
            m_OrgDiscontinued_YN = m_Discontinued_YN
            m_OrgTransmitToScale_YN = m_TransmitToScale_YN
            m_OrgCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
            m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
            m_OrgPLU_TX = m_PLU_TX
            m_OrgOverride_Desc_YN = m_Override_Desc_YN
            m_OrgScale_Desc_TX = m_Scale_Desc_TX
            m_OrgWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
            m_OrgUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
            m_OrgIngredients_TX = m_Ingredients_TX
            m_OrgIngredients_ID = m_Ingredients_ID
            m_OrgShelf_Life_TX = m_Shelf_Life_TX
            m_OrgDept_Num_ID = m_Dept_Num_ID
            m_OrgProduct_Life_TX = m_Product_Life_TX
            m_OrgTarget_Margin_NR = m_Target_Margin_NR
            m_OrgExtra_Cost_NR = m_Extra_Cost_NR
            m_OrgFreight_Cost_NR = m_Freight_Cost_NR
            m_OrgReg_Price_NR = m_Reg_Price_NR
            m_OrgAmnt_NR = m_Amnt_NR
            m_OrgAverage_Margin_Cost_NR = m_Average_Margin_Cost_NR
            m_OrgCatalog_Margin_Cost_NR = m_Catalog_Margin_Cost_NR
            m_OrgInventory_Qty_NR = m_Inventory_Qty_NR
            m_OrgCost_Discount_NR = m_Cost_Discount_NR
            m_OrgSugg_Price_NR = m_Sugg_Price_NR
            m_OrgSugg_Margin_NR = m_Sugg_Margin_NR
            m_OrgUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
            m_OrgAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
            m_OrgBase_Item_ID = m_Base_Item_ID
            m_OrgBase_Item_No = m_Base_Item_No
            m_OrgBase_Price_Nr = m_Base_Price_Nr
            m_OrgBase_Item_Name_TX = m_Base_Item_Name_TX
            m_OrgBase_Target_Margin_NR = m_Base_Target_Margin_NR
            m_OrgNewBasePrice = m_NewBasePrice
            m_OrgCase_Qty_NR = m_Case_Qty_NR
            m_OrgStore_ID = m_Store_ID
            m_OrgLast_Price_Change_DT = m_Last_Price_Change_DT
            m_OrgMin_Max_ID = m_Min_Max_ID
            m_OrgWarehouse_ID = m_Warehouse_ID
            m_OrgOrder_Min_Qty_NR = m_Order_Min_Qty_NR
            m_OrgOrder_Max_Qty_NR = m_Order_Max_Qty_NR
            m_OrgPrimary_Item_Location_ID = m_Primary_Item_Location_ID
            m_OrgPrimary_Item_Location_Name_Tx = m_Primary_Item_Location_Name_Tx
            m_OrgSecondary_Item_Location_ID = m_Secondary_Item_Location_ID
            m_OrgSecondary_Item_Location_Name_TX = m_Secondary_Item_Location_Name_TX
            m_OrgParent_Item_ID = m_Parent_Item_ID
            ' The base call comes after all the Org fields are written, so any base logic that
            ' runs here already sees the new baseline.
            MyBase.AcceptChanges()
        End Sub
        ''' <summary>
        ''' Captures the current values so CancelEdit can restore them later. The snapshot is taken
        ''' only when no edit is open. For example: BeginEdit, change Name_TX from "A" to "B", call
        ''' BeginEdit again, then CancelEdit. The result is "A", because the second BeginEdit did
        ''' not overwrite the first snapshot.
        ''' </summary>
        Public Overrides Sub BeginEdit()
            ' Without this guard, a repeated BeginEdit in the middle of an edit would replace the
            ' snapshot with values that were already changed, and cancelling would no longer undo
            ' those changes.
            If Not m_Editing Then
                ' Save the starting values in case of CancelEdit

                m_OldItem_ID = m_Item_ID
                m_OldName_TX = m_Name_TX
                m_OldDesc_TX = m_Desc_TX
                m_OldStyle_TX = m_Style_TX
                m_OldSize_TX = m_Size_TX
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
                m_OldColor = m_Color
                m_OldItemType = m_ItemType
                m_OldStart_Time_DT = m_Start_Time_DT
                m_OldNewPrice = m_NewPrice
                m_OldPriceStore = m_PriceStore
                m_OldCustom = m_Custom
                m_OldRef_Custom_ID = m_Ref_Custom_ID
                m_OldRef_Unit_CD = m_Ref_Unit_CD
                m_OldUnit_Name_TX = m_Unit_Name_TX
                m_OldDeposit_Item_ID = m_Deposit_Item_ID
                m_OldTax1_ID = m_Tax1_ID
                m_OldTax2_ID = m_Tax2_ID
                m_OldTax3_ID = m_Tax3_ID
                m_OldTax4_ID = m_Tax4_ID
                m_OldTax5_ID = m_Tax5_ID
                m_OldTax6_ID = m_Tax6_ID
                m_OldVendorPartNo = m_VendorPartNo
                m_OldVendor_ID = m_Vendor_ID
                m_OldMin_Qty_NR = m_Min_Qty_NR
                m_OldOrder_Qty_NR = m_Order_Qty_NR
                m_OldCost_Start_Time_DT = m_Cost_Start_Time_DT
                m_OldCost = m_Cost
                m_OldNewCost = m_NewCost
                m_OldPart_ID = m_Part_ID
                m_OldOrder_YN = m_Order_YN
                m_OldOrder_Item_ID = m_Order_Item_ID
                m_OldCategory_ID = m_Category_ID
                m_OldSub_Category_ID = m_Sub_Category_ID
                m_OldDept_ID = m_Dept_ID
                m_OldMfg_Type_CD = m_Mfg_Type_CD
                m_OldDiscontinued_YN = m_Discontinued_YN
                m_OldTransmitToScale_YN = m_TransmitToScale_YN
                m_OldCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
                m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
                m_OldPLU_TX = m_PLU_TX
                m_OldOverride_Desc_YN = m_Override_Desc_YN
                m_OldScale_Desc_TX = m_Scale_Desc_TX
                m_OldWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
                m_OldUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
                m_OldIngredients_TX = m_Ingredients_TX
                m_OldIngredients_ID = m_Ingredients_ID
                m_OldShelf_Life_TX = m_Shelf_Life_TX
                m_OldDept_Num_ID = m_Dept_Num_ID
                m_OldProduct_Life_TX = m_Product_Life_TX
                m_OldTarget_Margin_NR = m_Target_Margin_NR
                m_OldExtra_Cost_NR = m_Extra_Cost_NR
                m_OldFreight_Cost_NR = m_Freight_Cost_NR
                m_OldReg_Price_NR = m_Reg_Price_NR
                m_OldAmnt_NR = m_Amnt_NR
                m_OldAverage_Margin_Cost_NR = m_Average_Margin_Cost_NR
                m_OldCatalog_Margin_Cost_NR = m_Catalog_Margin_Cost_NR
                m_OldInventory_Qty_NR = m_Inventory_Qty_NR
                m_OldCost_Discount_NR = m_Cost_Discount_NR
                m_OldSugg_Price_NR = m_Sugg_Price_NR
                m_OldSugg_Margin_NR = m_Sugg_Margin_NR
                m_OldUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
                m_OldAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
                m_OldBase_Item_ID = m_Base_Item_ID
                m_OldBase_Item_No = m_Base_Item_No
                m_OldBase_Price_Nr = m_Base_Price_Nr
                m_OldBase_Item_Name_TX = m_Base_Item_Name_TX
                m_OldBase_Target_Margin_NR = m_Base_Target_Margin_NR
                m_OldNewBasePrice = m_NewBasePrice
                m_OldCase_Qty_NR = m_Case_Qty_NR
                m_OldStore_ID = m_Store_ID
                m_OldLast_Price_Change_DT = m_Last_Price_Change_DT
                m_OldMin_Max_ID = m_Min_Max_ID
                m_OldWarehouse_ID = m_Warehouse_ID
                m_OldOrder_Min_Qty_NR = m_Order_Min_Qty_NR
                m_OldOrder_Max_Qty_NR = m_Order_Max_Qty_NR
                m_OldPrimary_Item_Location_ID = m_Primary_Item_Location_ID
                m_OldPrimary_Item_Location_Name_Tx = m_Primary_Item_Location_Name_Tx
                m_OldSecondary_Item_Location_ID = m_Secondary_Item_Location_ID
                m_OldSecondary_Item_Location_Name_TX = m_Secondary_Item_Location_Name_TX
                ' This is the last snapshot line. Each "Old" field written here must have a
                ' matching restore line in CancelEdit.
                m_OldParent_Item_ID = m_Parent_Item_ID

            End If
            ' Set outside the If, so the flag is True after any call. Repeated calls leave it True
            ' and keep the first snapshot.
            m_Editing = True
        End Sub
        ''' <summary>
        ''' Restores the values captured by BeginEdit, but only while an edit is open. If CancelEdit
        ''' runs without a prior BeginEdit, the current fields keep their values. The restore writes
        ''' the fields directly, so this method raises no change notification for the fields it
        ''' reverts.
        ''' </summary>
        Public Overrides Sub CancelEdit()

            If m_Editing Then

                ' Each line copies back the matching "Old" field from BeginEdit's snapshot, so the
                ' two lists must name the same fields.
                m_Item_ID = m_OldItem_ID
                m_Name_TX = m_OldName_TX
                m_Desc_TX = m_OldDesc_TX
                m_Style_TX = m_OldStyle_TX
                m_Size_TX = m_OldSize_TX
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
                m_Color = m_OldColor
                m_ItemType = m_OldItemType
                m_Start_Time_DT = m_OldStart_Time_DT
                m_NewPrice = m_OldNewPrice
                m_PriceStore = m_OldPriceStore
                m_Custom = m_OldCustom
                m_Ref_Custom_ID = m_OldRef_Custom_ID
                m_Ref_Unit_CD = m_OldRef_Unit_CD
                m_Unit_Name_TX = m_OldUnit_Name_TX
                m_Deposit_Item_ID = m_OldDeposit_Item_ID
                m_Tax1_ID = m_OldTax1_ID
                m_Tax2_ID = m_OldTax2_ID
                m_Tax3_ID = m_OldTax3_ID
                m_Tax4_ID = m_OldTax4_ID
                m_Tax5_ID = m_OldTax5_ID
                m_Tax6_ID = m_OldTax6_ID
                m_VendorPartNo = m_OldVendorPartNo
                m_Vendor_ID = m_OldVendor_ID
                m_Min_Qty_NR = m_OldMin_Qty_NR
                m_Order_Qty_NR = m_OldOrder_Qty_NR
                m_Cost_Start_Time_DT = m_OldCost_Start_Time_DT
                m_Cost = m_OldCost
                m_NewCost = m_OldNewCost
                m_Part_ID = m_OldPart_ID
                m_Order_YN = m_OldOrder_YN
                m_Order_Item_ID = m_OldOrder_Item_ID
                m_Category_ID = m_OldCategory_ID
                m_Sub_Category_ID = m_OldSub_Category_ID
                m_Dept_ID = m_OldDept_ID
                m_Mfg_Type_CD = m_OldMfg_Type_CD
                m_Discontinued_YN = m_OldDiscontinued_YN
                m_TransmitToScale_YN = m_OldTransmitToScale_YN
                m_CalculateQtyFromPrice_YN = m_OldCalculateQtyFromPrice_YN
                m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
                m_PLU_TX = m_OldPLU_TX
                m_Override_Desc_YN = m_OldOverride_Desc_YN
                m_Scale_Desc_TX = m_OldScale_Desc_TX
                m_Wrapped_Tare_Wght_NR = m_OldWrapped_Tare_Wght_NR
                m_Unwrapped_Tare_Wght_NR = m_OldUnwrapped_Tare_Wght_NR
                m_Ingredients_TX = m_OldIngredients_TX
                m_Ingredients_ID = m_OldIngredients_ID
                m_Shelf_Life_TX = m_OldShelf_Life_TX
                m_Dept_Num_ID = m_OldDept_Num_ID
                m_Product_Life_TX = m_OldProduct_Life_TX
                m_Target_Margin_NR = m_OldTarget_Margin_NR
                m_Extra_Cost_NR = m_OldExtra_Cost_NR
                m_Freight_Cost_NR = m_OldFreight_Cost_NR
                m_Reg_Price_NR = m_OldReg_Price_NR
                m_Amnt_NR = m_OldAmnt_NR
                m_Average_Margin_Cost_NR = m_OldAverage_Margin_Cost_NR
                m_Catalog_Margin_Cost_NR = m_OldCatalog_Margin_Cost_NR
                m_Inventory_Qty_NR = m_OldInventory_Qty_NR
                m_Cost_Discount_NR = m_OldCost_Discount_NR
                m_Sugg_Price_NR = m_OldSugg_Price_NR
                m_Sugg_Margin_NR = m_OldSugg_Margin_NR
                m_Update_Base_Case_Costs_YN = m_OldUpdate_Base_Case_Costs_YN
                m_Auto_Update_Cost_YN = m_OldAuto_Update_Cost_YN
                m_Base_Item_ID = m_OldBase_Item_ID
                m_Base_Item_No = m_OldBase_Item_No
                m_Base_Price_Nr = m_OldBase_Price_Nr
                m_Base_Item_Name_TX = m_OldBase_Item_Name_TX
                m_Base_Target_Margin_NR = m_OldBase_Target_Margin_NR
                m_NewBasePrice = m_OldNewBasePrice
                m_Case_Qty_NR = m_OldCase_Qty_NR
                m_Store_ID = m_OldStore_ID
                m_Last_Price_Change_DT = m_OldLast_Price_Change_DT
                m_Min_Max_ID = m_OldMin_Max_ID
                m_Warehouse_ID = m_OldWarehouse_ID
                m_Order_Min_Qty_NR = m_OldOrder_Min_Qty_NR
                m_Order_Max_Qty_NR = m_OldOrder_Max_Qty_NR
                m_Primary_Item_Location_ID = m_OldPrimary_Item_Location_ID
                m_Primary_Item_Location_Name_Tx = m_OldPrimary_Item_Location_Name_Tx
                m_Secondary_Item_Location_ID = m_OldSecondary_Item_Location_ID
                m_Secondary_Item_Location_Name_TX = m_OldSecondary_Item_Location_Name_TX
                m_Parent_Item_ID = m_OldParent_Item_ID
            End If

            ' This check runs whether or not an edit was open, so cancelling a new object that has
            ' a parent list removes it from that list even without a prior BeginEdit. VB's And
            ' evaluates both sides, which does no harm here because neither side dereferences the
            ' list.
            If m_NewObject And Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If

            ' The flag is cleared last, after the restore and the removal. A second CancelEdit
            ' therefore skips the restore, but for an object that is still new it calls Remove on
            ' the parent list again.
            m_Editing = False

        End Sub
#End Region

        ''' <summary>
        ''' A plain stored value. It is not part of the "Org" or "Old" copies, so AcceptChanges does
        ''' not record it and CancelEdit does not roll it back. Setting it raises no change
        ''' notification.
        ''' </summary>
        Public Property DtoGUID() As Guid
            Get
                Return m_DtoGUID
            End Get
            Set(ByVal Value As Guid)
                m_DtoGUID = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the stored value, or Nothing when the field is empty. The setter
        ''' treats three cases as a change: empty to value, value to empty, and one value to a
        ''' different value. Only in those cases does it store the new value and notify. For
        ''' example, with 5 stored, setting 5 again matches no branch, so nothing is stored or
        ''' raised, while setting Nothing takes the second branch.
        ''' </summary>
        Public Property Item_ID() As System.Nullable(Of Decimal)
            Get
                If m_Item_ID.HasValue = False Then
                    ' Assigning to the property name sets the getter's return value. Building a
                    ' new Nullable around the Decimal's Value gives the same result as returning
                    ' the field.
                    Item_ID = Nothing
                Else
                    Item_ID = New System.Nullable(Of Decimal)(m_Item_ID.Value)
                End If
            End Get
            Set(ByVal Value As System.Nullable(Of Decimal))
                ' VB's And evaluates both HasValue checks, which is harmless here because neither
                ' of them can throw.
                If (Value.HasValue = True And m_Item_ID.HasValue = False) Then
                    m_Item_ID = Value
                    ' The string passed to NotifyPropertyChanged has to match the property name
                    ' exactly, or anything listening for "Item_ID" will miss the change.
                    NotifyPropertyChanged("Item_ID")
                ElseIf (m_Item_ID.HasValue = True And Value.HasValue = False) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                ElseIf (Value.HasValue = True AndAlso m_Item_ID.HasValue = True AndAlso Not Value.Equals(m_Item_ID)) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End Set
        End Property
        ''' <summary>
        ''' The setter treats Nothing and "" as the same empty state. Going from Nothing to ""
        ''' matches no branch, so the field stays Nothing and no notification is raised. Going from
        ''' "abc" to "" is a change and is stored.
        ''' </summary>
        Public Property Name_TX() As String
            Get
                Return m_Name_TX
            End Get
            Set(ByVal Value As String)
                ' String.IsNullOrEmpty lets one test cover both Nothing and "", so an empty value
                ' never gets passed to Equals further down.
                If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Name_TX) = True) Then
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                ElseIf (String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(Value) = True) Then
                    ' Whatever empty form the caller passed is stored as is, so after this branch
                    ' the field may hold either Nothing or "".
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                ElseIf (String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Name_TX) = False AndAlso Not Value.Equals(m_Name_TX)) Then
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                End If
            End Set
        End Property
End Class
