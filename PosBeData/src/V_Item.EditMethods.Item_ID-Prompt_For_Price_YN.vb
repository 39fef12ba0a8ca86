' Gives the item record a snapshot-and-rollback edit cycle and change-notifying accessors over its
' backing fields. BeginEdit copies the current m_ fields into matching m_Old fields once per
' session and sets m_Editing. CancelEdit copies them back while that flag is set, drops a new
' object from m_ParentList, and clears the flag. The properties read and write the same m_ fields
' the snapshot covers, calling NotifyPropertyChanged with the property name only when the stored
' value really changes. Setters never consult m_Editing, so a change made before BeginEdit cannot
' be rolled back.
Imports GalriVik
Imports System.Diagnostics.CodeAnalysis

Partial Public Class V_Item
    Inherits BaseBizDataObject

#Region "Event Methods"

    ''' <summary>
    ''' Opens an edit session by copying each listed backing field into its m_Old partner, which is
    ''' the only source CancelEdit restores from. Fields not in this list, such as m_DtoGUID, have
    ''' no snapshot and survive a cancel unchanged.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        ' The guard keeps repeated or nested BeginEdit calls from overwriting the snapshot with
        ' values already edited. For example: BeginEdit, then set Name_TX to "B", then BeginEdit
        ' again, then CancelEdit still restores the name held before the first call.
        If Not m_Editing Then
            ' Each line is a plain field assignment. For the string fields the snapshot shares the
            ' same string reference, and the setters only ever replace that reference, so later
            ' edits leave the m_Old copy as it was.
            m_OldItem_ID = m_Item_ID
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
            ' Prompt_For_Price_YN is captured here like the other flags, so a cancelled change to
            ' it returns to the value held when the session opened.
            m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
            m_OldPOS_Discountable_YN = m_POS_Discountable_YN
            m_OldVariable_Weight_YN = m_Variable_Weight_YN
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldRain_Check_YN = m_Rain_Check_YN
            m_OldCreat_BY = m_Creat_BY
            m_OldCreateName = m_CreateName
            m_OldModName = m_ModName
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
            ' The price, amount and date fields are snapshotted with the rest, so one CancelEdit
            ' reverts price data and descriptive data together rather than field by field.
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldAmnt_NR = m_Amnt_NR
            m_OldPriceChange_DT = m_PriceChange_DT
            m_OldPriceEnd_DT = m_PriceEnd_DT
            m_OldMix_Name_TX = m_Mix_Name_TX
            m_OldUPC = m_UPC
            m_OldPLU = m_PLU
            m_OldAutoSku = m_AutoSku
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldCustom = m_Custom
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldInvatron_Code_TX = m_Invatron_Code_TX
            m_OldMfg_Type_Name_TX = m_Mfg_Type_Name_TX
            m_OldMfg_Type_CD = m_Mfg_Type_CD
            m_OldDeposit_Item_ID = m_Deposit_Item_ID
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
            m_OldTax4_ID = m_Tax4_ID
            m_OldTax5_ID = m_Tax5_ID
            m_OldTax6_ID = m_Tax6_ID
            m_OldDeposit_Item_Name_TX = m_Deposit_Item_Name_TX
            m_OldInventory_Qty_NR = m_Inventory_Qty_NR
            m_OldAverage_Margin_Cost_NR = m_Average_Margin_Cost_NR
            m_OldCatalog_Margin_Cost_NR = m_Catalog_Margin_Cost_NR
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            m_OldDeleteFromScale_YN = m_DeleteFromScale_YN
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
            m_OldProduct_Life_TX = m_Product_Life_TX
            m_OldDesc_Font_Size_NR = m_Desc_Font_Size_NR
            m_OldIngredient_Font_Size_NR = m_Ingredient_Font_Size_NR
            m_OldDept_Num_ID = m_Dept_Num_ID
            m_OldTarget_Margin_NR = m_Target_Margin_NR
            m_OldStore_Ingredients_TX = m_Store_Ingredients_TX
            m_OldStore_Name_TX = m_Store_Name_TX
            m_OldNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
            m_OldNo_Ingredients_Overwrite_YN = m_No_Ingredients_Overwrite_YN
            m_OldLabel_Format_TX = m_Label_Format_TX
            m_OldForce_Tare_YN = m_Force_Tare_YN
            m_OldProduct_Group_TX = m_Product_Group_TX
            m_OldUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
            m_OldAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
            m_OldWeb_Item_YN = m_Web_Item_YN
            m_OldWeb_Deactivate_YN = m_Web_Deactivate_YN
            m_OldRef_Web_Category_ID = m_Ref_Web_Category_ID
            m_OldPrompt_For_Description_YN = m_Prompt_For_Description_YN
            m_OldServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
            m_OldServing_Size_Name_TX = m_Serving_Size_Name_TX
            m_OldLabel_Format2_TX = m_Label_Format2_TX
            m_OldWeb_Link_ID = m_Web_Link_ID
            m_OldSerialize_YN = m_Serialize_YN
            m_OldMaster_Mfg_Template_ID = m_Master_Mfg_Template_ID
            m_OldLastCount_DT = m_LastCount_DT
            m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
            ' The snapshot runs the same field list as the restore in CancelEdit. A field added to
            ' the class needs a line in both places, or it will keep edited values after a cancel.
            m_OldPrimaryCaseOrder_Qty = m_PrimaryCaseOrder_Qty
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
            m_OldDepreciation_Item_YN = m_Depreciation_Item_YN
            m_OldForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
            m_OldForce_Product_Life_YN = m_Force_Product_Life_YN
            m_OldTax_Category_Code_ID = m_Tax_Category_Code_ID
            m_OldRef_Tax_CD = m_Ref_Tax_CD
            m_OldCode_Name_TX = m_Code_Name_TX
            m_OldDont_Send_Nutrifacts_YN = m_Dont_Send_Nutrifacts_YN
            m_OldStore_Catalog_ID = m_Store_Catalog_ID
            m_OldParent_Item_ID = m_Parent_Item_ID
            m_OldShow_Description_On_Invoice_YN = m_Show_Description_On_Invoice_YN
            m_OldAuto_Expand_Kit_YN = m_Auto_Expand_Kit_YN
        End If

        ' Set after the snapshot whether or not a session was already open, so the flag is True on
        ' return in every case.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot and closes the session. For a newly created object it
    ''' also detaches the object from its parent list.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' Restoration happens only inside an open session. Calling CancelEdit without BeginEdit
        ' leaves the current values alone rather than copying in m_Old fields that were never
        ' filled.
        If m_Editing Then
            ' Fields are assigned directly, bypassing the property setters, so this method raises
            ' no NotifyPropertyChanged for any restored value.
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Desc_TX = m_OldDesc_TX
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
            m_Tax_YN = m_OldTax_YN
            m_Fract_YN = m_OldFract_YN
            m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Variable_Weight_YN = m_OldVariable_Weight_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_Creat_BY = m_OldCreat_BY
            m_CreateName = m_OldCreateName
            m_ModName = m_OldModName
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
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Amnt_NR = m_OldAmnt_NR
            m_PriceChange_DT = m_OldPriceChange_DT
            m_PriceEnd_DT = m_OldPriceEnd_DT
            m_Mix_Name_TX = m_OldMix_Name_TX
            m_UPC = m_OldUPC
            m_PLU = m_OldPLU
            m_AutoSku = m_OldAutoSku
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Custom = m_OldCustom
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Invatron_Code_TX = m_OldInvatron_Code_TX
            m_Mfg_Type_Name_TX = m_OldMfg_Type_Name_TX
            m_Mfg_Type_CD = m_OldMfg_Type_CD
            m_Deposit_Item_ID = m_OldDeposit_Item_ID
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
            m_Tax4_ID = m_OldTax4_ID
            m_Tax5_ID = m_OldTax5_ID
            m_Tax6_ID = m_OldTax6_ID
            m_Deposit_Item_Name_TX = m_OldDeposit_Item_Name_TX
            m_Inventory_Qty_NR = m_OldInventory_Qty_NR
            m_Average_Margin_Cost_NR = m_OldAverage_Margin_Cost_NR
            m_Catalog_Margin_Cost_NR = m_OldCatalog_Margin_Cost_NR
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            m_DeleteFromScale_YN = m_OldDeleteFromScale_YN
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
            m_Product_Life_TX = m_OldProduct_Life_TX
            m_Desc_Font_Size_NR = m_OldDesc_Font_Size_NR
            m_Ingredient_Font_Size_NR = m_OldIngredient_Font_Size_NR
            m_Dept_Num_ID = m_OldDept_Num_ID
            m_Target_Margin_NR = m_OldTarget_Margin_NR
            m_Store_Ingredients_TX = m_OldStore_Ingredients_TX
            m_Store_Name_TX = m_OldStore_Name_TX
            m_No_Name_Overwrite_YN = m_OldNo_Name_Overwrite_YN
            m_No_Ingredients_Overwrite_YN = m_OldNo_Ingredients_Overwrite_YN
            m_Label_Format_TX = m_OldLabel_Format_TX
            m_Force_Tare_YN = m_OldForce_Tare_YN
            m_Product_Group_TX = m_OldProduct_Group_TX
            m_Update_Base_Case_Costs_YN = m_OldUpdate_Base_Case_Costs_YN
            m_Auto_Update_Cost_YN = m_OldAuto_Update_Cost_YN
            m_Web_Item_YN = m_OldWeb_Item_YN
            m_Web_Deactivate_YN = m_OldWeb_Deactivate_YN
            m_Ref_Web_Category_ID = m_OldRef_Web_Category_ID
            m_Prompt_For_Description_YN = m_OldPrompt_For_Description_YN
            m_Serving_Size_Per_Container_TX = m_OldServing_Size_Per_Container_TX
            m_Serving_Size_Name_TX = m_OldServing_Size_Name_TX
            m_Label_Format2_TX = m_OldLabel_Format2_TX
            m_Web_Link_ID = m_OldWeb_Link_ID
            m_Serialize_YN = m_OldSerialize_YN
            m_Master_Mfg_Template_ID = m_OldMaster_Mfg_Template_ID
            m_LastCount_DT = m_OldLastCount_DT
            m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
            m_PrimaryCaseOrder_Qty = m_OldPrimaryCaseOrder_Qty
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
            m_Depreciation_Item_YN = m_OldDepreciation_Item_YN
            m_Force_Shelf_Life_YN = m_OldForce_Shelf_Life_YN
            m_Force_Product_Life_YN = m_OldForce_Product_Life_YN
            m_Tax_Category_Code_ID = m_OldTax_Category_Code_ID
            m_Ref_Tax_CD = m_OldRef_Tax_CD
            m_Code_Name_TX = m_OldCode_Name_TX
            m_Dont_Send_Nutrifacts_YN = m_OldDont_Send_Nutrifacts_YN
            m_Store_Catalog_ID = m_OldStore_Catalog_ID
            m_Parent_Item_ID = m_OldParent_Item_ID
            m_Show_Description_On_Invoice_YN = m_OldShow_Description_On_Invoice_YN
            ' This is the last restored field, matching the end of the snapshot list in BeginEdit.
            m_Auto_Expand_Kit_YN = m_OldAuto_Expand_Kit_YN
        End If

        ' This check sits outside the m_Editing block, so a new object is removed from
        ' m_ParentList on any CancelEdit, even one with no open session. Both operands are simple
        ' reads, so the non-short-circuit And evaluates harmlessly.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot instead of keeping the
        ' one just used.
        m_Editing = False

    End Sub
#End Region

#Region "Constructors "
#End Region

#Region "Properties "

    ''' <summary>
    ''' A plain pass-through with no change notification and no snapshot. Setting it to the same
    ''' value does nothing visible, and CancelEdit does not revert it.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Item_ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Item_ID As Decimal?
        Get
            ' Yields Nothing when the field holds no value and the stored number otherwise, the
            ' same result as returning m_Item_ID directly.
            Dim Value As Decimal? = Nothing
            If m_Item_ID.HasValue Then
                Value = m_Item_ID
            End If
            Return Value

        End Get
        Set(ByVal Value As Decimal?)
            ' The three branches cover Nothing to value, value to Nothing, and value to a
            ' different value. Nothing to Nothing and equal values fall through with no assignment
            ' and no event. The event fires after the assignment, so a handler that reads Item_ID
            ' sees the new value.
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Name_TX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' String.IsNullOrEmpty treats Nothing and "" alike. Switching from Nothing to "" or
            ' back neither assigns nor notifies, and the field keeps whichever of the two it
            ' already held.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Desc_TX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Desc_TX As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal Value As String)
            ' Worked trace: with m_Desc_TX = "", setting "x" takes the first branch and raises
            ' "Desc_TX". Setting "" afterwards takes the second branch and raises it again.
            ' Setting "x" twice raises only once.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not Value.Equals(m_Desc_TX) Then
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Dept_ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Dept_ID As Decimal?
        Get
            Dim Value As Decimal? = Nothing
            If m_Dept_ID.HasValue Then
                Value = m_Dept_ID
            End If
            Return Value

        End Get
        Set(ByVal Value As Decimal?)
            ' Worked trace: with m_Dept_ID = Nothing, setting 3 takes the first branch and
            ' notifies. Setting 3 again reaches the third branch, where Equals is True, so nothing
            ' happens.
            If Value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not Value.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Category_ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Category_ID As Decimal?
        Get
            Dim Value As Decimal? = Nothing
            If m_Category_ID.HasValue Then
                Value = m_Category_ID
            End If
            Return Value

        End Get
        Set(ByVal Value As Decimal?)
            ' The literal passed to NotifyPropertyChanged must match the property name. Renaming
            ' the property without updating the string would raise events under the old name.
            If Value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not Value.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Sub_Category_ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Sub_Category_ID As Decimal?
        Get
            Dim Value As Decimal? = Nothing
            If m_Sub_Category_ID.HasValue Then
                Value = m_Sub_Category_ID
            End If
            Return Value

        End Get
        Set(ByVal Value As Decimal?)
            ' Clearing takes the second branch. With 12 stored, setting Nothing assigns Nothing
            ' and raises "Sub_Category_ID", so listeners learn that the value was removed.
            If Value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not Value.HasValue Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Style_TX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            ' A whitespace string is not empty to IsNullOrEmpty, so changing "" to " " counts as a
            ' change and notifies. No trimming is applied before storing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Size_TX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            ' Both operands of the non-short-circuit And are evaluated here. This is harmless
            ' because IsNullOrEmpty accepts Nothing; the Equals call that cannot accept Nothing
            ' sits behind AndAlso in the third branch.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Ref_Unit_CD
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Ref_Unit_CD As Decimal?
        Get
            Dim Value As Decimal? = Nothing
            If m_Ref_Unit_CD.HasValue Then
                Value = m_Ref_Unit_CD
            End If
            Return Value

        End Get
        Set(ByVal Value As Decimal?)
            ' The setters accept changes whether or not BeginEdit has run. A value set outside a
            ' session is notified immediately but has no snapshot to fall back to.
            If Value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And Not Value.HasValue Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not Value.Equals(m_Ref_Unit_CD) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Color_ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Color_ID As Decimal?
        Get
            Dim Value As Decimal? = Nothing
            If m_Color_ID.HasValue Then
                Value = m_Color_ID
            End If
            Return Value

        End Get
        Set(ByVal Value As Decimal?)
            ' Any Decimal is accepted, including zero and negatives. Changing Nothing to 0 is a
            ' real change here and raises "Color_ID", because the test is HasValue, not the
            ' number.
            If Value.HasValue And Not m_Color_ID.HasValue Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And Not Value.HasValue Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not Value.Equals(m_Color_ID) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Mfg_ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Mfg_ID As Decimal?
        Get
            Dim Value As Decimal? = Nothing
            If m_Mfg_ID.HasValue Then
                Value = m_Mfg_ID
            End If
            Return Value

        End Get
        Set(ByVal Value As Decimal?)
            ' Same-value writes are dropped before the event, so code that re-sets Mfg_ID from a
            ' lookup on every refresh does not cause repeated change notifications.
            If Value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not Value.HasValue Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Vendor_Name_TX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            ' An empty string clears the field only when it currently holds text. With "Acme"
            ' stored, setting "" stores "" and notifies; a later Nothing is then ignored, and the
            ' field stays "".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Ref_Item_CD
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            ' The comparison is exact text equality, so codes that differ only by case or by
            ' trailing spaces are stored as distinct values and each switch raises "Ref_Item_CD".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Image_Url_TX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Image_Url_TX As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal Value As String)
            ' The text is stored as given, with no format check. Replacing one non-empty string
            ' with another notifies only when the strings differ ordinally.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(Value) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX) AndAlso Not Value.Equals(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Tax_YN
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Tax_YN As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            ' Any string is accepted, not only particular flag letters. "y" and "Y" differ under
            ' Equals, so switching between them notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not Value.Equals(m_Tax_YN) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Fract_YN
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Fract_YN As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal Value As String)
            ' When the setter assigns in the first or second branch, it stores the incoming value
            ' as given, so the field may end up holding "" rather than Nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(Value) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN) AndAlso Not Value.Equals(m_Fract_YN) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Prompt_For_Price_YN
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Prompt_For_Price_YN As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As String)
            ' Worked trace: with Nothing stored, setting "Y" notifies. Setting "N" then reaches
            ' the third branch and notifies. Setting "N" again changes nothing. BeginEdit
            ' snapshots this field, so CancelEdit can undo the sequence.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(Value) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso Not Value.Equals(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property
#End Region

#Region "Methods "
#End Region

End Class
