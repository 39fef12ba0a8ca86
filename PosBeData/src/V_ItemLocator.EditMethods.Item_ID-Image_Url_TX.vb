Option Strict Off
Imports System
Imports GalriVik

Partial Public Class V_ItemLocator
    Inherits GalriVik.BaseBizDataObject

#Region " Class Property Declarations "

    ''' <summary>
    ''' Holds an identifier for this object. The edit methods neither snapshot nor restore it, and
    ''' only the DtoGUID property reads or writes it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Current value behind Item_ID. The edit methods read and write this field directly, while the
    ''' property setter replaces it only when the new value differs from it.
    ''' </summary>
    Private m_Item_ID As Decimal?
    ''' <summary>
    ''' Current text behind Name_TX. It may hold Nothing or "". The setter treats the two alike, but
    ''' CancelEdit restores whichever of them was snapshotted.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Desc_TX As String
    ''' <summary>
    ''' Current value behind Dept_ID. Nothing means no value, and the getter returns Nothing in that
    ''' case.
    ''' </summary>
    Private m_Dept_ID As Decimal?
    Private m_Category_ID As Decimal?
    Private m_Sub_Category_ID As Decimal?
    Private m_Style_TX As String
    Private m_Size_TX As String
    ''' <summary>
    ''' Current value behind Ref_Unit_CD, kept as a nullable Decimal like the other numeric codes
    ''' and IDs in this group.
    ''' </summary>
    Private m_Ref_Unit_CD As Decimal?
    Private m_Color_ID As Decimal?
    Private m_Mfg_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Ref_Item_CD As String
    ''' <summary>
    ''' Current text behind Image_Url_TX. It is stored exactly as assigned, with no trimming or
    ''' format check.
    ''' </summary>
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' The snapshot fields start here. BeginEdit fills them on the first call of an edit and
    ''' CancelEdit copies them back. Nullable(Of Decimal) is the same type as the Decimal? fields
    ''' above.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldRef_Unit_CD As Nullable(Of Decimal)
    Private m_OldColor_ID As Nullable(Of Decimal)
    Private m_OldMfg_ID As Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_OldRef_Item_CD As String
    Private m_OldImage_Url_TX As String
    ''' <summary>
    ''' The snapshot also covers values beyond the properties declared in this group, such as the
    ''' flags, prices and web fields, so a rollback restores them together with the rest.
    ''' </summary>
    Private m_OldTax_YN As String
    Private m_OldFract_YN As String
    Private m_OldPrompt_For_Price_YN As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldVariable_Weight_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldParent_Item_ID As Nullable(Of Decimal)
    Private m_OldRain_Check_YN As String
    Private m_OldCreat_BY As String
    ''' <summary>
    ''' Date snapshots are Nullable(Of DateTime), so a missing date is held as Nothing rather than
    ''' as a default date value.
    ''' </summary>
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldActiv_YN As String
    Private m_OldUPC_TX As String
    Private m_OldColor As String
    Private m_OldItemType As String
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldSub_Category As String
    Private m_OldReg_Price_NR As Nullable(Of Decimal)
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldLast_Price_Change_DT As Nullable(Of DateTime)
    Private m_OldUPC As String
    Private m_OldAutoSku As String
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldVendor_Part_No As String
    Private m_OldMin_Qty_Nr As Nullable(Of Decimal)
    Private m_OldInvoice_Qty As Nullable(Of Decimal)
    Private m_OldPrimaryCaseOrder_Qty As Nullable(Of Decimal)
    Private m_OldCustom As String
    Private m_OldUnit_Name_TX As String
    Private m_OldMfg_Type_Name_TX As String
    Private m_OldMfg_Type_CD As Nullable(Of Decimal)
    Private m_OldDeposit_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The six tax slots are separate fields, so each one must be copied in BeginEdit and restored
    ''' in CancelEdit on its own line.
    ''' </summary>
    Private m_OldTax1_ID As Nullable(Of Decimal)
    Private m_OldTax2_ID As Nullable(Of Decimal)
    Private m_OldTax3_ID As Nullable(Of Decimal)
    Private m_OldTax4_ID As Nullable(Of Decimal)
    Private m_OldTax5_ID As Nullable(Of Decimal)
    Private m_OldTax6_ID As Nullable(Of Decimal)
    Private m_OldRef_Custom_ID As Nullable(Of Decimal)
    Private m_OldInventory_Qty_NR As Nullable(Of Decimal)
    Private m_OldDiscontinued_YN As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldCalculateQtyFromPrice_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldPLU_TX As String
    Private m_OldScale_Desc_TX As String
    Private m_OldOverride_Desc_YN As String
    Private m_OldWrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OldUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OldIngredients_TX As String
    Private m_OldIngredients_ID As Nullable(Of Decimal)
    Private m_OldShelf_Life_TX As String
    Private m_OldProduct_Life_TX As String
    Private m_OldWeb_Item_YN As String
    Private m_OldWeb_Deactivate_YN As String
    Private m_OldRef_Web_Category_ID As Nullable(Of Decimal)
    Private m_OldWeb_Category_Num_TX As String
    Private m_OldWebCatName As String
    Private m_OldWeb_Link_ID As Nullable(Of Decimal)
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_OldLastCount_DT As Nullable(Of DateTime)
    Private m_OldStore_Ingredients_TX As String
    Private m_OldLast_Sale_DT As Nullable(Of DateTime)
    Private m_OldWeb_Inventory_Item_ID As String
    Private m_OldWebsite_Title_TX As String
    Private m_OldWebsite_Handle_TX As String
    Private m_OldShipping_Weight_NR As Nullable(Of Decimal)
    Private m_OldRef_Web_Template_ID As Nullable(Of Decimal)
    Private m_OldShip_Length_NR As Nullable(Of Decimal)
    Private m_OldShip_Width_NR As Nullable(Of Decimal)
    Private m_OldShip_Height_NR As Nullable(Of Decimal)
    Private m_OldSEO_Title_TX As String
    Private m_OldSEO_Desc_TX As String
    Private m_OldWeb_Desc_TX As String
    Private m_OldWeb_Variant_Item_ID As Nullable(Of Decimal)
    Private m_OldLabel_Format_TX As String
    Private m_OldLabel_Format2_TX As String
    Private m_OldProduct_Group_TX As String
    Private m_OldCase_Qty_NR As Nullable(Of Decimal)
    Private m_OldSerialize_YN As String
    ''' <summary>
    ''' These four use the Decimal? and Date? shorthand but behave exactly like the Nullable(Of ...)
    ''' snapshots above. BeginEdit fills them and CancelEdit restores them.
    ''' </summary>
    Private m_OldOrder_Min_Nr As Decimal?
    Private m_OldOrder_Max_Nr As Decimal?
    Private m_OldMinMax_Start_Dt As Date?
    Private m_OldMinMax_End_Dt As Date?

#End Region

#Region " Business Core Instance Methods Overrides "




    ''' <summary>
    ''' Makes the current values the new baseline in the m_Org fields. Every field listed here must
    ''' also be listed in BeginEdit and CancelEdit. A field missing from one list keeps a stale
    ''' baseline or is not rolled back.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' copy the new values into the previous values


        m_OrgItem_ID = m_Item_ID
        ' Strings are immutable, so sharing the reference is enough. A later assignment to
        ' m_Name_TX replaces the current value and leaves this baseline as it was.
        m_OrgName_TX = m_Name_TX
        m_OrgDesc_TX = m_Desc_TX
        ' Assigning a Decimal? copies the value, so the baseline keeps its number even after
        ' Dept_ID is set again.
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgColor_ID = m_Color_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgImage_Url_TX = m_Image_Url_TX
        ' The flag fields are copied as the strings they hold, so Nothing, "" and any text stay
        ' distinct in the baseline.
        m_OrgTax_YN = m_Tax_YN
        m_OrgFract_YN = m_Fract_YN
        m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
        m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
        m_OrgVariable_Weight_YN = m_Variable_Weight_YN
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgParent_Item_ID = m_Parent_Item_ID
        m_OrgRain_Check_YN = m_Rain_Check_YN
        m_OrgCreat_BY = m_Creat_BY
        ' Dates are value types too. Creat_DT and Mod_DT are copied into the baseline at whatever
        ' values they hold at this moment.
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgUPC_TX = m_UPC_TX
        m_OrgColor = m_Color
        m_OrgItemType = m_ItemType
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgSub_Category = m_Sub_Category
        ' Price and amount are copied one after the other, so both baselines reflect the same
        ' moment.
        m_OrgReg_Price_NR = m_Reg_Price_NR
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgLast_Price_Change_DT = m_Last_Price_Change_DT
        m_OrgUPC = m_UPC
        m_OrgAutoSku = m_AutoSku
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Part_No = m_Vendor_Part_No
        m_OrgMin_Qty_Nr = m_Min_Qty_Nr
        m_OrgInvoice_Qty = m_Invoice_Qty
        m_OrgPrimaryCaseOrder_Qty = m_PrimaryCaseOrder_Qty
        m_OrgCustom = m_Custom
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgMfg_Type_Name_TX = m_Mfg_Type_Name_TX
        m_OrgMfg_Type_CD = m_Mfg_Type_CD
        m_OrgDeposit_Item_ID = m_Deposit_Item_ID
        ' Each of the six tax IDs needs its own line. Adding a seventh slot means adding a line
        ' here as well as in BeginEdit and CancelEdit.
        m_OrgTax1_ID = m_Tax1_ID
        m_OrgTax2_ID = m_Tax2_ID
        m_OrgTax3_ID = m_Tax3_ID
        m_OrgTax4_ID = m_Tax4_ID
        m_OrgTax5_ID = m_Tax5_ID
        m_OrgTax6_ID = m_Tax6_ID
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        m_OrgInventory_Qty_NR = m_Inventory_Qty_NR
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        m_OrgCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
        m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
        m_OrgPLU_TX = m_PLU_TX
        m_OrgScale_Desc_TX = m_Scale_Desc_TX
        m_OrgOverride_Desc_YN = m_Override_Desc_YN
        m_OrgWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
        m_OrgUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgIngredients_ID = m_Ingredients_ID
        m_OrgShelf_Life_TX = m_Shelf_Life_TX
        m_OrgProduct_Life_TX = m_Product_Life_TX
        m_OrgWeb_Item_YN = m_Web_Item_YN
        m_OrgWeb_Deactivate_YN = m_Web_Deactivate_YN
        m_OrgRef_Web_Category_ID = m_Ref_Web_Category_ID
        m_OrgWeb_Category_Num_TX = m_Web_Category_Num_TX
        m_OrgWebCatName = m_WebCatName
        m_OrgWeb_Link_ID = m_Web_Link_ID
        ' The cost baseline is taken here, independently of the price baselines above.
        m_OrgCost_NR = m_Cost_NR
        m_OrgLastCount_DT = m_LastCount_DT
        m_OrgStore_Ingredients_TX = m_Store_Ingredients_TX
        m_OrgLast_Sale_DT = m_Last_Sale_DT
        m_OrgWeb_Inventory_Item_ID = m_Web_Inventory_Item_ID
        m_OrgWebsite_Title_TX = m_Website_Title_TX
        m_OrgWebsite_Handle_TX = m_Website_Handle_TX
        m_OrgShipping_Weight_NR = m_Shipping_Weight_NR
        m_OrgRef_Web_Template_ID = m_Ref_Web_Template_ID
        m_OrgShip_Length_NR = m_Ship_Length_NR
        m_OrgShip_Width_NR = m_Ship_Width_NR
        m_OrgShip_Height_NR = m_Ship_Height_NR
        m_OrgSEO_Title_TX = m_SEO_Title_TX
        m_OrgSEO_Desc_TX = m_SEO_Desc_TX
        m_OrgWeb_Desc_TX = m_Web_Desc_TX
        m_OrgWeb_Variant_Item_ID = m_Web_Variant_Item_ID
        m_OrgLabel_Format_TX = m_Label_Format_TX
        m_OrgLabel_Format2_TX = m_Label_Format2_TX
        m_OrgProduct_Group_TX = m_Product_Group_TX
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        ' This is the last copy before the base call. A new field added to the class belongs in
        ' this list, ahead of MyBase.AcceptChanges.
        m_OrgSerialize_YN = m_Serialize_YN


        ' The base call comes after the copies, so whatever the base class does runs once the
        ' baseline already matches the current values.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot that CancelEdit restores. Calls may nest. Only the first call while not
    ''' editing copies the values, so a later call cannot overwrite the snapshot with values already
    ''' edited.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' m_Editing is the only guard. Example: call BeginEdit while Name_TX holds "A", set it to
        ' "B", then call BeginEdit again. The copies are skipped, so the snapshot still holds "A"
        ' and CancelEdit brings back "A".
        If Not m_Editing Then
            ' bring the new values into the editable original values
            m_OldItem_ID = m_Item_ID
            ' The reference to the current string is stored. Because strings are immutable, later
            ' edits through the setter cannot alter this snapshot.
            m_OldName_TX = m_Name_TX
            m_OldDesc_TX = m_Desc_TX
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldColor_ID = m_Color_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldImage_Url_TX = m_Image_Url_TX
            m_OldTax_YN = m_Tax_YN
            m_OldFract_YN = m_Fract_YN
            m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
            m_OldPOS_Discountable_YN = m_POS_Discountable_YN
            m_OldVariable_Weight_YN = m_Variable_Weight_YN
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldParent_Item_ID = m_Parent_Item_ID
            m_OldRain_Check_YN = m_Rain_Check_YN
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldUPC_TX = m_UPC_TX
            m_OldColor = m_Color
            m_OldItemType = m_ItemType
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldSub_Category = m_Sub_Category
            ' Prices are snapshotted as values, so editing Reg_Price_NR after this line leaves
            ' m_OldReg_Price_NR unchanged.
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldAmnt_NR = m_Amnt_NR
            m_OldLast_Price_Change_DT = m_Last_Price_Change_DT
            m_OldUPC = m_UPC
            m_OldAutoSku = m_AutoSku
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Part_No = m_Vendor_Part_No
            m_OldMin_Qty_Nr = m_Min_Qty_Nr
            m_OldInvoice_Qty = m_Invoice_Qty
            m_OldPrimaryCaseOrder_Qty = m_PrimaryCaseOrder_Qty
            m_OldCustom = m_Custom
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldMfg_Type_Name_TX = m_Mfg_Type_Name_TX
            m_OldMfg_Type_CD = m_Mfg_Type_CD
            m_OldDeposit_Item_ID = m_Deposit_Item_ID
            ' Tax slots one to six are each captured here, and CancelEdit restores them in the
            ' same order.
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
            m_OldTax4_ID = m_Tax4_ID
            m_OldTax5_ID = m_Tax5_ID
            m_OldTax6_ID = m_Tax6_ID
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldInventory_Qty_NR = m_Inventory_Qty_NR
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            m_OldCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
            m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
            m_OldPLU_TX = m_PLU_TX
            m_OldScale_Desc_TX = m_Scale_Desc_TX
            m_OldOverride_Desc_YN = m_Override_Desc_YN
            m_OldWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
            m_OldUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
            m_OldIngredients_TX = m_Ingredients_TX
            m_OldIngredients_ID = m_Ingredients_ID
            m_OldShelf_Life_TX = m_Shelf_Life_TX
            m_OldProduct_Life_TX = m_Product_Life_TX
            m_OldWeb_Item_YN = m_Web_Item_YN
            m_OldWeb_Deactivate_YN = m_Web_Deactivate_YN
            m_OldRef_Web_Category_ID = m_Ref_Web_Category_ID
            m_OldWeb_Category_Num_TX = m_Web_Category_Num_TX
            m_OldWebCatName = m_WebCatName
            m_OldWeb_Link_ID = m_Web_Link_ID
            m_OldCost_NR = m_Cost_NR
            m_OldLastCount_DT = m_LastCount_DT
            m_OldStore_Ingredients_TX = m_Store_Ingredients_TX
            m_OldLast_Sale_DT = m_Last_Sale_DT
            m_OldWeb_Inventory_Item_ID = m_Web_Inventory_Item_ID
            m_OldWebsite_Title_TX = m_Website_Title_TX
            m_OldWebsite_Handle_TX = m_Website_Handle_TX
            m_OldShipping_Weight_NR = m_Shipping_Weight_NR
            m_OldRef_Web_Template_ID = m_Ref_Web_Template_ID
            m_OldShip_Length_NR = m_Ship_Length_NR
            m_OldShip_Width_NR = m_Ship_Width_NR
            m_OldShip_Height_NR = m_Ship_Height_NR
            m_OldSEO_Title_TX = m_SEO_Title_TX
            m_OldSEO_Desc_TX = m_SEO_Desc_TX
            m_OldWeb_Desc_TX = m_Web_Desc_TX
            m_OldWeb_Variant_Item_ID = m_Web_Variant_Item_ID
            m_OldLabel_Format_TX = m_Label_Format_TX
            m_OldLabel_Format2_TX = m_Label_Format2_TX
            m_OldProduct_Group_TX = m_Product_Group_TX
            m_OldCase_Qty_NR = m_Case_Qty_NR
            m_OldSerialize_YN = m_Serialize_YN
            ' The order limits and their date range are snapshotted too, so a cancelled edit puts
            ' all four back as a group.
            m_OldOrder_Min_Nr = m_Order_Min_Nr
            m_OldOrder_Max_Nr = m_Order_Max_Nr
            m_OldMinMax_Start_Dt = m_MinMax_Start_Dt
            ' This is the last snapshot copy. CancelEdit mirrors this list line for line, so a
            ' field copied here but not restored there would be captured without ever being rolled
            ' back.
            m_OldMinMax_End_Dt = m_MinMax_End_Dt

        End If
        ' This is set even on repeated calls. CancelEdit is what clears it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the snapshot taken by the first BeginEdit. Values are written straight into
    ''' the fields rather than through the properties, so no change notices are raised for the
    ''' restored values and listeners are not told of the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' With no edit in progress there is no snapshot, so the fields are left as they are.
        If m_Editing Then
            ' bring the editable original values back to the new values
            m_Item_ID = m_OldItem_ID
            ' The value is written to the field, not through Name_TX, so the setter's rule that ""
            ' and Nothing are equal does not apply. If the snapshot held Nothing and the field now
            ' holds "", Nothing is put back.
            m_Name_TX = m_OldName_TX
            m_Desc_TX = m_OldDesc_TX
            ' The direct write also skips the Decimal? comparison. A snapshot of 1.0 replaces a
            ' current 1.00, even though the setter would have kept 1.00 as equal.
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Color_ID = m_OldColor_ID
            m_Mfg_ID = m_OldMfg_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Image_Url_TX = m_OldImage_Url_TX
            ' Flags are restored from the exact strings captured at BeginEdit, whatever text they
            ' held.
            m_Tax_YN = m_OldTax_YN
            m_Fract_YN = m_OldFract_YN
            m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Variable_Weight_YN = m_OldVariable_Weight_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Parent_Item_ID = m_OldParent_Item_ID
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_UPC_TX = m_OldUPC_TX
            m_Color = m_OldColor
            m_ItemType = m_OldItemType
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_Sub_Category = m_OldSub_Category
            ' Price, amount and the price change date come back from the same snapshot, so they
            ' match one another after a rollback.
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Amnt_NR = m_OldAmnt_NR
            m_Last_Price_Change_DT = m_OldLast_Price_Change_DT
            m_UPC = m_OldUPC
            m_AutoSku = m_OldAutoSku
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Part_No = m_OldVendor_Part_No
            m_Min_Qty_Nr = m_OldMin_Qty_Nr
            m_Invoice_Qty = m_OldInvoice_Qty
            m_PrimaryCaseOrder_Qty = m_OldPrimaryCaseOrder_Qty
            m_Custom = m_OldCustom
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Mfg_Type_Name_TX = m_OldMfg_Type_Name_TX
            m_Mfg_Type_CD = m_OldMfg_Type_CD
            m_Deposit_Item_ID = m_OldDeposit_Item_ID
            ' Each tax slot is restored separately, in the order BeginEdit captured them.
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
            m_Tax4_ID = m_OldTax4_ID
            m_Tax5_ID = m_OldTax5_ID
            m_Tax6_ID = m_OldTax6_ID
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Inventory_Qty_NR = m_OldInventory_Qty_NR
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            m_CalculateQtyFromPrice_YN = m_OldCalculateQtyFromPrice_YN
            m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
            m_PLU_TX = m_OldPLU_TX
            m_Scale_Desc_TX = m_OldScale_Desc_TX
            m_Override_Desc_YN = m_OldOverride_Desc_YN
            m_Wrapped_Tare_Wght_NR = m_OldWrapped_Tare_Wght_NR
            m_Unwrapped_Tare_Wght_NR = m_OldUnwrapped_Tare_Wght_NR
            m_Ingredients_TX = m_OldIngredients_TX
            m_Ingredients_ID = m_OldIngredients_ID
            m_Shelf_Life_TX = m_OldShelf_Life_TX
            m_Product_Life_TX = m_OldProduct_Life_TX
            m_Web_Item_YN = m_OldWeb_Item_YN
            m_Web_Deactivate_YN = m_OldWeb_Deactivate_YN
            m_Ref_Web_Category_ID = m_OldRef_Web_Category_ID
            m_Web_Category_Num_TX = m_OldWeb_Category_Num_TX
            m_WebCatName = m_OldWebCatName
            m_Web_Link_ID = m_OldWeb_Link_ID
            ' Cost goes back to its snapshot value independently of the price fields.
            m_Cost_NR = m_OldCost_NR
            m_LastCount_DT = m_OldLastCount_DT
            m_Store_Ingredients_TX = m_OldStore_Ingredients_TX
            m_Last_Sale_DT = m_OldLast_Sale_DT
            m_Web_Inventory_Item_ID = m_OldWeb_Inventory_Item_ID
            m_Website_Title_TX = m_OldWebsite_Title_TX
            m_Website_Handle_TX = m_OldWebsite_Handle_TX
            m_Shipping_Weight_NR = m_OldShipping_Weight_NR
            m_Ref_Web_Template_ID = m_OldRef_Web_Template_ID
            m_Ship_Length_NR = m_OldShip_Length_NR
            m_Ship_Width_NR = m_OldShip_Width_NR
            m_Ship_Height_NR = m_OldShip_Height_NR
            m_SEO_Title_TX = m_OldSEO_Title_TX
            m_SEO_Desc_TX = m_OldSEO_Desc_TX
            m_Web_Desc_TX = m_OldWeb_Desc_TX
            m_Web_Variant_Item_ID = m_OldWeb_Variant_Item_ID
            m_Label_Format_TX = m_OldLabel_Format_TX
            m_Label_Format2_TX = m_OldLabel_Format2_TX
            m_Product_Group_TX = m_OldProduct_Group_TX
            m_Case_Qty_NR = m_OldCase_Qty_NR
            m_Serialize_YN = m_OldSerialize_YN
            ' The order limits and their date range are restored here, matching the four snapshot
            ' copies at the end of BeginEdit.
            m_Order_Min_Nr = m_OldOrder_Min_Nr
            m_Order_Max_Nr = m_OldOrder_Max_Nr
            m_MinMax_Start_Dt = m_OldMinMax_Start_Dt
            ' This last restore runs before the parent list check, so a new object has already
            ' been rolled back by the time it is removed.
            m_MinMax_End_Dt = m_OldMinMax_End_Dt

        End If
        ' This runs whether or not an edit was in progress: cancelling a new object takes it back
        ' out of its parent list.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' The parent list must be a Collection(Of V_ItemLocator) or derive from it, or the
            ' cast throws InvalidCastException. Remove returns False and changes nothing when the
            ' object is not in the list, so a second cancel removes nothing more.
            CType(m_ParentList, System.Collections.ObjectModel.Collection(Of V_ItemLocator)).Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub


#End Region '  Business Core Instance Methods Overrides 

#Region " Public Properties "


    ''' <summary>
    ''' No change notice is raised for this value. It is not in the baseline or snapshot lists
    ''' either, so CancelEdit does not restore it.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            ' Guid is a value type, so callers receive a copy of the stored identifier.
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            ' The value is stored without any comparison, so assigning the same Guid again only
            ' rewrites the field.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores and notifies only on a real change: Nothing to a value, a value to
    ''' Nothing, or one value to a different one. For example, setting 5 while holding Nothing
    ''' raises one notice, setting 5 again raises none, and setting Nothing while holding Nothing
    ''' raises none.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            ' Decimal is a value type, so both branches hand back a copy. Callers cannot change
            ' the stored value through the result.
            If Not m_Item_ID.HasValue Then
                ' HasValue is False in this branch, so the property returns Nothing.
                Return (m_Item_ID)
            Else
                ' Builds a new nullable from the held Decimal. The result equals the field's
                ' value.
                Return New Decimal?(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' And evaluates both sides, which does no harm here because HasValue has no side
            ' effects. Example: field Nothing and value 5 take this branch, store 5 and raise one
            ' notice.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                ' The string passed is the property's own name, so listeners that filter changes
                ' by name see this one.
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                ' Example: field 5 and value Nothing take this branch, store Nothing and raise one
                ' notice.
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue _
                    AndAlso Not value.Equals(m_Item_ID) Then
                ' Decimal equality ignores scale, so 1.0 and 1.00 count as equal. Setting 1.00
                ' over 1.0 raises nothing and keeps the stored 1.0.
                m_Item_ID = value
                ' Example: field 5 and value 7 reach this line and raise one notice. Field 5 and
                ' value 5 match no branch, so nothing is stored.
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The string properties treat Nothing and "" as the same empty value. For example, assigning
    ''' "" while holding Nothing stores nothing and raises nothing, so the field stays Nothing.
    ''' Assigning Nothing while holding "" leaves "".
    ''' </summary>
    Public Property Name_TX() As String
        Get
            ' Returns the stored reference as it is, which may be Nothing or "".
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Example: field Nothing and value "Shirt" take this branch, store the text and raise
            ' one notice. An empty value over an empty field matches no branch.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                ' Reached when the field has text and the value is empty. The value is stored as
                ' given, so the field ends up as either "" or Nothing depending on the caller.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) _
                    AndAlso Not value.Equals(m_Name_TX) Then
                ' String.Equals compares ordinally and case-sensitively. Changing "abc" to "ABC"
                ' stores the new text and raises a notice, and a trailing space also counts as a
                ' change.
                m_Name_TX = value
                ' Only a change from one non-empty text to a different one arrives here.
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Name_TX: empty and Nothing count as equal, and other text compares
    ''' case-sensitively.
    ''' </summary>
    Public Property Desc_TX() As String
        Get
            ' Returns the stored description without copying or trimming it.
            Return m_Desc_TX
        End Get
        Set(ByVal value As String)
            ' IsNullOrEmpty treats only Nothing and "" as empty. A string of spaces counts as
            ' text, so it is stored and raises a notice.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(value) Then
                m_Desc_TX = value
                ' Clearing a description to "" or Nothing raises one notice. A second clear finds
                ' the field already empty and raises none.
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) _
                    AndAlso Not value.Equals(m_Desc_TX) Then
                m_Desc_TX = value
                ' Uses the same ordinal, case-sensitive comparison as Name_TX, so "Red" over "red"
                ' counts as a change.
                NotifyPropertyChanged("Desc_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Item_ID, including scale-insensitive equality.
    ''' </summary>
    Public Property Dept_ID() As Decimal?
        Get
            ' A missing department returns Nothing rather than zero.
            If Not m_Dept_ID.HasValue Then
                Return (m_Dept_ID)
            Else
                Return New Decimal?(m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Example: field Nothing and value 0 take this branch. Zero has a value, so it is
            ' stored and notified and is not treated as empty.
            If value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not value.HasValue Then
                m_Dept_ID = value
                ' Clearing a set department to Nothing raises exactly one notice.
                NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue _
                    AndAlso Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                ' Example: 3 to 4 reaches this line and notifies, while 3 to 3 matches no branch
                ' and leaves the field untouched.
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Item_ID, including scale-insensitive equality.
    ''' </summary>
    Public Property Category_ID() As Decimal?
        Get
            If Not m_Category_ID.HasValue Then
                Return (m_Category_ID)
            Else
                ' Returns a new nullable holding the same category number.
                Return New Decimal?(m_Category_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' The setter has no range check, so a negative or fractional category value is stored
            ' like any other.
            If value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not value.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue AndAlso m_Category_ID.HasValue _
                    AndAlso Not value.Equals(m_Category_ID) Then
                m_Category_ID = value
                ' Each setter raises at most one notice per assignment, since the three branches
                ' cannot both match.
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Item_ID, including scale-insensitive equality.
    ''' </summary>
    Public Property Sub_Category_ID() As Decimal?
        Get
            If Not m_Sub_Category_ID.HasValue Then
                ' When no sub-category is set, callers receive Nothing.
                Return (m_Sub_Category_ID)
            Else
                Return New Decimal?(m_Sub_Category_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Example: field Nothing and value 12 store 12 and notify under the name
            ' Sub_Category_ID.
            If value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not value.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf value.HasValue AndAlso m_Sub_Category_ID.HasValue _
                    AndAlso Not value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = value
                ' A changed sub-category is stored here without any check against Category_ID.
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Name_TX: empty and Nothing count as equal, and other text compares
    ''' case-sensitively.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            ' Returns the style text exactly as stored.
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            ' Example: field "" and value "Slim" store "Slim" and raise one notice.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) _
                    AndAlso Not value.Equals(m_Style_TX) Then
                m_Style_TX = value
                ' Text is compared exactly, so "Slim " with a trailing space over "Slim" is stored
                ' and notified.
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Name_TX: empty and Nothing count as equal, and other text compares
    ''' case-sensitively.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            ' Example: field "M" and value "m" fall through to the last branch, because the
            ' comparison is case-sensitive, and raise a notice.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                ' Clearing the size stores the empty value passed in and notifies once.
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) _
                    AndAlso Not value.Equals(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Item_ID, including scale-insensitive equality.
    ''' </summary>
    Public Property Ref_Unit_CD() As Decimal?
        Get
            If Not m_Ref_Unit_CD.HasValue Then
                Return (m_Ref_Unit_CD)
            Else
                ' Returns a copy of the unit code, so changing the result does not affect the
                ' field.
                Return New Decimal?(m_Ref_Unit_CD.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Example: field Nothing and value 2 store 2 and notify under the name Ref_Unit_CD.
            If value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And Not value.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf value.HasValue AndAlso m_Ref_Unit_CD.HasValue _
                    AndAlso Not value.Equals(m_Ref_Unit_CD) Then
                m_Ref_Unit_CD = value
                ' Codes that differ only in scale, such as 2 and 2.0, never reach this line.
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Item_ID, including scale-insensitive equality.
    ''' </summary>
    Public Property Color_ID() As Decimal?
        Get
            If Not m_Color_ID.HasValue Then
                Return (m_Color_ID)
            Else
                Return New Decimal?(m_Color_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Example: field Nothing and value 9 store 9 and notify. A later assignment of 9
            ' raises nothing.
            If value.HasValue And Not m_Color_ID.HasValue Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And Not value.HasValue Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf value.HasValue AndAlso m_Color_ID.HasValue _
                    AndAlso Not value.Equals(m_Color_ID) Then
                m_Color_ID = value
                ' Only a different, non-empty color ID is stored here.
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Item_ID, including scale-insensitive equality.
    ''' </summary>
    Public Property Mfg_ID() As Decimal?
        Get
            If Not m_Mfg_ID.HasValue Then
                Return (m_Mfg_ID)
            Else
                Return New Decimal?(m_Mfg_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Example: a manufacturer cleared to Nothing goes through the second branch, and
            ' setting it back to a value goes through this first branch.
            If value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not value.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf value.HasValue AndAlso m_Mfg_ID.HasValue _
                    AndAlso Not value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = value
                ' A changed manufacturer ID raises one notice named Mfg_ID.
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Name_TX: empty and Nothing count as equal, and other text compares
    ''' case-sensitively.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            ' Vendor names follow the same empty and case rules as Name_TX, so "" over Nothing
            ' changes nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) _
                    AndAlso Not value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                ' Only a non-empty vendor name that differs in exact text arrives here.
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Name_TX: empty and Nothing count as equal, and other text compares
    ''' case-sensitively.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            ' Example: field Nothing and value "A100" store "A100" and notify under the name
            ' Ref_Item_CD.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) _
                    AndAlso Not value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                ' "a100" over "A100" counts as a change here, because the comparison is
                ' case-sensitive.
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Name_TX: empty and Nothing count as equal, and other text compares
    ''' case-sensitively.
    ''' </summary>
    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal value As String)
            ' The URL text is stored without checking its format. Any non-empty string over an
            ' empty field is accepted and notified.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(value) Then
                m_Image_Url_TX = value
                ' Clearing the image URL stores the empty value passed in and raises one notice.
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX) _
                    AndAlso Not value.Equals(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                ' A URL that differs only in letter case still counts as a change and raises a
                ' notice.
                NotifyPropertyChanged("Image_Url_TX")
            End If
        End Set
    End Property

#End Region

End Class
