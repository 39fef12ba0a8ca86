' Holds the hand-written members of the item business object, built on GalriVik.BaseBizDataObject.
' Suggested price and margin are not stored on the item itself: they are read from and written to
' one vendor row in VendorPartNos, chosen by GetPrimaryVendor. TransmitToScale_YDN gives a
' two-value view over the stored TransmitToScale_YN code, and the cost-flag wrappers turn a null
' flag into "N". The parameterless constructor builds the owned child collections and then calls
' LoadNew, while the long constructor only copies column values into the m_ fields. AcceptChanges
' copies the current m_ values into their m_Org counterparts and then calls the base
' AcceptChanges.
Partial Public Class V_Item

    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Retrieves Primary Vendor's value for Sugg_Price_NR, or sets value for Primary Vendor
    ''' </summary>
    ''' <value>Value to set for Sugg_Price_NR of Primary Vendor</value>
    ''' <returns>Returns the value of Sugg_Price_NR from Primary Vendor. NULL if no Vendor is set.</returns>
    ''' <remarks>Comments here are to prevent MigraDoc from treating 'Value for' like it is something tagged for Code Documentation</remarks>
    Public Property Sugg_Price_NR As Decimal?
        Get
            ' Checking for Nothing and for a non-empty collection before the call means
            ' GetPrimaryVendor is only reached with at least one row, so its Nothing result cannot
            ' be dereferenced here.
            If VendorPartNos IsNot Nothing AndAlso VendorPartNos.Count > 0 Then
                ' With vendors A (Default_Vendor_YN "N") and B ("Y"), this returns B's
                ' Sugg_Price_NR; if neither is "Y", it returns A's, since A is first.
                Return GetPrimaryVendor(VendorPartNos).Sugg_Price_NR
            Else
                ' An item with no vendor rows reports no suggested price rather than zero, so
                ' callers must handle a null Decimal?.
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' The setter uses the same primary-vendor choice as the getter, so a value written
            ' here is read back from the same row.
            If VendorPartNos IsNot Nothing AndAlso VendorPartNos.Count > 0 Then
                ' Only the chosen vendor row is changed; the other rows in VendorPartNos keep
                ' their own Sugg_Price_NR.
                GetPrimaryVendor(VendorPartNos).Sugg_Price_NR = Value
            Else
                ' If no Vendors, add a new V_VendorPartNo to the item's VendorPartNos
                VendorPartNos.NewV_VendorPartNo.Sugg_Price_NR = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Retrieves Primary Vendor's value for Sugg_Margin_NR, or sets value for Primary Vendor
    ''' </summary>
    ''' <value>Value to set for Sugg_Margin_NR of Primary Vendor</value>
    ''' <returns>Returns the value of Sugg_Margin_NR from Primary Vendor. NULL if no Vendor is set.</returns>
    ''' <remarks>Comments here are to prevent MigraDoc from treating 'Value for' like it is something tagged for Code Documentation</remarks>
    Public Property Sugg_Margin_NR As Decimal?
        Get
            ' Same guard as Sugg_Price_NR: an empty or missing vendor collection yields Nothing
            ' instead of calling GetPrimaryVendor.
            If VendorPartNos IsNot Nothing AndAlso VendorPartNos.Count > 0 Then
                ' Margin follows the same primary-vendor choice as price, so both come from the
                ' same row for a given collection state.
                Return GetPrimaryVendor(VendorPartNos).Sugg_Margin_NR
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' The written margin goes to the row that GetPrimaryVendor picks, which is the first
            ' "Y" row or else the first row.
            If VendorPartNos IsNot Nothing AndAlso VendorPartNos.Count > 0 Then
                GetPrimaryVendor(VendorPartNos).Sugg_Margin_NR = Value
            Else
                ' If no Vendors, add a new V_VendorPartNo to the item's VendorPartNos
                VendorPartNos.NewV_VendorPartNo.Sugg_Margin_NR = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the Primary Vendor, based on the Vendor's "Default_Vendor_YN" equal to "Y".
    ''' </summary>
    ''' <param name="col">Collection from which you wish to find the Primary Vendor</param>
    ''' <returns>The V_VendorPartNo object representing the Primary Vendor. Returns NULL if no Vendors are in the collection.</returns>
    ''' <remarks>If no Primary Vendor is set, returns the first vendor in the collection for safety.</remarks>
    Private Function GetPrimaryVendor(ByVal col As V_VendorPartNoCollection) As V_VendorPartNo
        ' Stays Nothing when col is Nothing or empty, which is the only way this function returns
        ' Nothing.
        Dim vndr As V_VendorPartNo = Nothing
        If col IsNot Nothing AndAlso col.Count > 0 Then
            Dim bDefaultFound As Boolean = False
            For Each vndrPartNo As V_VendorPartNo In col
                ' The loop stops at the first match, so when several rows are marked "Y", the
                ' earliest one in collection order wins.
                If vndrPartNo.Default_Vendor_YN = "Y" Then
                    vndr = vndrPartNo
                    bDefaultFound = True
                    Exit For
                End If
            Next
            ' If no Default_Vendor_YN == "Y", then just set to the first Vendor in the list
            If bDefaultFound = False Then
                ' The fallback uses index 0, so the result depends on the collection's order when
                ' no row is marked as default.
                vndr = col(0)
            End If
        End If
        Return vndr
    End Function

    ''' <summary>
    ''' Collapses the four stored codes into "Y" or "N" for display or binding, while the setter
    ''' keeps the stored code's finer meaning.
    ''' </summary>
    Public Property TransmitToScale_YDN As String
        Get
            ' A missing code reads as "N", the same as an explicit "N" or "D".
            If TransmitToScale_YN Is Nothing Then
                Return "N"
            Else
                ' Both "Y" and "A" count as sending to the scale; any other non-null value,
                ' including "D", reads as "N".
                If TransmitToScale_YN = "Y" OrElse TransmitToScale_YN = "A" Then
                    Return "Y"
                Else
                    Return "N"
                End If
            End If
        End Get
        Set(ByVal Value As String)
            ' Any value other than "Y", including Nothing or "N", takes the turn-off branch below.
            If Value = "Y" Then
                ' The stored code is only changed when the view is not already "Y". For example,
                ' stored "N" set to "Y" becomes "A", and stored "D" set to "Y" goes back to "Y".
                Select Case TransmitToScale_YN
                    Case "Y"
                        'Do Nothing
                    Case "A"
                        'Do Nothing
                    Case "D"
                        ' A "D" code that is set on again is restored to "Y" rather than "A", so
                        ' toggling "Y" off and back on ends where it started.
                        TransmitToScale_YN = "Y"
                    Case Else
                        ' Nothing, "N" or any unknown code becomes "A", which the getter reports
                        ' as "Y".
                        TransmitToScale_YN = "A"
                End Select
            Else
                ' Turning off undoes an "A" to "N", so "N" to on and back off returns to "N".
                ' Every other code becomes "D", so stored "Y" set off becomes "D".
                Select Case TransmitToScale_YN
                    Case "A"
                        TransmitToScale_YN = "N"
                    Case Else
                        ' This also turns Nothing or "N" into "D" when the view is set to off. The
                        ' getter still reads "N" for these, but the stored code differs.
                        TransmitToScale_YN = "D"
                End Select
            End If
        End Set
    End Property


    ''' <summary>
    ''' Wraps Update_Base_Case_Costs_YN so that readers never see Nothing.
    ''' </summary>
    Public Property Update_Base_Case_Costs As String
        Get
            ' Only Nothing is replaced; an empty string or any other stored text is returned
            ' unchanged.
            If Update_Base_Case_Costs_YN IsNot Nothing Then
                Return Update_Base_Case_Costs_YN
            Else
                Return "N"
            End If
        End Get
        Set(ByVal Value As String)
            ' The value is written through as given, so setting Nothing stores Nothing, and the
            ' getter then reports "N".
            Update_Base_Case_Costs_YN = Value
        End Set
    End Property

    ''' <summary>
    ''' Same defaulting wrapper as Update_Base_Case_Costs, applied to Auto_Update_Cost_YN.
    ''' </summary>
    Public Property Auto_Update_Cost As String
        Get
            If Auto_Update_Cost_YN IsNot Nothing Then
                Return Auto_Update_Cost_YN
            Else
                Return "N"
            End If
        End Get
        Set(ByVal Value As String)
            ' No check is made on the value, so codes other than "Y" or "N" are stored and
            ' returned as they are.
            Auto_Update_Cost_YN = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty string, not Nothing. It is set by neither constructor and is not copied
    ''' in AcceptChanges, so it carries no original value.
    ''' </summary>
    Private m_ChildPriceIsEditable As String = String.Empty
    Public Property ChildPriceIsEditable As String
        Get
            Return m_ChildPriceIsEditable
        End Get
        Set(value As String)
            m_ChildPriceIsEditable = value
        End Set
    End Property

    ''' <summary>
    ''' Like m_ChildPriceIsEditable, it starts empty and is outside the m_Org snapshot kept by
    ''' AcceptChanges.
    ''' </summary>
    Private m_ChildVendorPartNumbersAreEditable As String = String.Empty
    Public Property ChildVendorPartNumbersAreEditable As String
        Get
            Return m_ChildVendorPartNumbersAreEditable
        End Get
        Set(value As String)
            m_ChildVendorPartNumbersAreEditable = value
        End Set
    End Property

    ''' <summary>
    ''' A plain string holder with an empty default and no change tracking in this class.
    ''' </summary>
    Private m_ChildCostIsEditable As String = String.Empty
    Public Property ChildCostIsEditable As String
        Get
            Return m_ChildCostIsEditable
        End Get
        Set(value As String)
            m_ChildCostIsEditable = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes _OldScaleDept directly with no defaulting. AcceptChanges does not snapshot
    ''' it.
    ''' </summary>
    Public Property OldScaleDept As Decimal?
        Get
            Return _OldScaleDept
        End Get
        Set(value As Decimal?)
            _OldScaleDept = value
        End Set
    End Property

    ''' <summary>
    ''' Pass-through flag on _IsScalePLUEnabled. Neither constructor sets it, so it holds the
    ''' field's initial value until assigned.
    ''' </summary>
    Public Property IsScalePLUEnabled As Boolean
        Get
            Return _IsScalePLUEnabled
        End Get
        Set(value As Boolean)
            _IsScalePLUEnabled = value
        End Set
    End Property

#Region "  Constructors  "
    ''' <summary>
    ''' Each child collection is given Me, so the collections are tied to this item from the start.
    ''' </summary>
    Public Sub New()
        m_UPCs = New UPCCollection(Me)
        ' Two price collections are created with the "SLPRC" argument and kept in separate fields,
        ' while m_Prices is created without it.
        m_RegPrices = New PriceCollection(Me, "SLPRC")
        m_StoreSpecificRegPrices = New PriceCollection(Me, "SLPRC")
        m_Prices = New PriceCollection(Me)
        m_VendorPartNos = New V_VendorPartNoCollection(Me)
        m_Kits = New KitCollection(Me)
        ' m_Kits and m_BaseKits are distinct KitCollection instances, even though both are built
        ' the same way.
        m_BaseKits = New KitCollection(Me)
        m_Inventorys = New V_InventoryCollection(Me)
        m_ItemLocations = New ItemLocationCollection(Me)
        m_V_Nutrition_Facts = New V_NutritionFactCollection(Me)
        m_ItemImages = New ItemImageCollection(Me)
        m_ItemOptions = New ItemOptionCollection(Me)
        ' All child collections are assigned before LoadNew is called, so they already exist when
        ' it runs.
        Me.LoadNew()
    End Sub
    ''' <summary>
    ''' Unlike the parameterless constructor, this overload creates no child collections and does
    ''' not call LoadNew; it only fills scalar fields.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Decimal?, _
 ByVal nName_TX As String, _
 ByVal nDesc_TX As String, _
 ByVal nDept_ID As Decimal?, _
 ByVal nCategory_ID As Decimal?, _
 ByVal nSub_Category_ID As Decimal?, _
 ByVal nStyle_TX As String, _
 ByVal nSize_TX As String, _
 ByVal nRef_Unit_CD As Decimal?, _
 ByVal nColor_ID As Decimal?, _
 ByVal nMfg_ID As Decimal?, _
 ByVal nVendor_Name_TX As String, _
 ByVal nRef_Item_CD As String, _
 ByVal nImage_Url_TX As String, _
 ByVal nTax_YN As String, _
 ByVal nFract_YN As String, _
 ByVal nPrompt_For_Price_YN As String, _
 ByVal nPOS_Discountable_YN As String, _
 ByVal nVariable_Weight_YN As String, _
 ByVal nFood_Stamps_YN As String, _
 ByVal nRain_Check_YN As String, _
 ByVal nCreat_BY As String, _
 ByVal nCreateName As String, _
 ByVal nModName As String, _
 ByVal nCreat_DT As Date?, _
 ByVal nMod_BY As String, _
 ByVal nMod_DT As Date?, _
 ByVal nActiv_YN As String, _
 ByVal nUPC_TX As String, _
 ByVal nColor As String, _
 ByVal nItemType As String, _
 ByVal nDept As String, _
 ByVal nCategory As String, _
 ByVal nSub_Category As String, _
 ByVal nReg_Price_NR As Decimal?, _
 ByVal nAmnt_NR As Decimal?, _
 ByVal nPriceChange_DT As Date?, _
 ByVal nPriceEnd_DT As Date?, _
 ByVal nMix_Name_TX As String, _
 ByVal nUPC As String, _
 ByVal nPLU As String, _
 ByVal nAutoSku As String, _
 ByVal nRef_Custom_ID As Decimal?, _
 ByVal nCustom As String, _
 ByVal nUnit_Name_TX As String, _
 ByVal nInvatron_Code_TX As String, _
 ByVal nMfg_Type_Name_TX As String, _
 ByVal nMfg_Type_CD As Decimal?, _
 ByVal nDeposit_Item_ID As Decimal?, _
 ByVal nTax1_ID As Decimal?, _
 ByVal nTax2_ID As Decimal?, _
 ByVal nTax3_ID As Decimal?, _
 ByVal nTax4_ID As Decimal?, _
 ByVal nTax5_ID As Decimal?, _
 ByVal nTax6_ID As Decimal?, _
 ByVal nDeposit_Item_Name_TX As String, _
 ByVal nInventory_Qty_NR As Decimal?, _
 ByVal nAverage_Margin_Cost_NR As Decimal?, _
 ByVal nCatalog_Margin_Cost_NR As Decimal?, _
 ByVal nDiscontinued_YN As String, _
 ByVal nTransmitToScale_YN As String, _
 ByVal nDeleteFromScale_YN As String, _
 ByVal nCalculateQtyFromPrice_YN As String, _
 ByVal nSendSpecialPrices_YN As String, _
 ByVal nPLU_TX As String, _
 ByVal nOverride_Desc_YN As String, _
 ByVal nScale_Desc_TX As String, _
 ByVal nWrapped_Tare_Wght_NR As Decimal?, _
 ByVal nUnwrapped_Tare_Wght_NR As Decimal?, _
 ByVal nIngredients_TX As String, _
 ByVal nIngredients_ID As Decimal?, _
 ByVal nShelf_Life_TX As String, _
 ByVal nProduct_Life_TX As String, _
 ByVal nDesc_Font_Size_NR As Decimal?, _
 ByVal nIngredient_Font_Size_NR As Decimal?, _
 ByVal nDept_Num_ID As Decimal?, _
 ByVal nTarget_Margin_NR As Decimal?, _
 ByVal nStore_Ingredients_TX As String, _
 ByVal nStore_Name_TX As String, _
 ByVal nNo_Name_Overwrite_YN As String, _
 ByVal nNo_Ingredients_Overwrite_YN As String, _
 ByVal nLabel_Format_TX As String, _
 ByVal nForce_Tare_YN As String, _
 ByVal nProduct_Group_TX As String, _
 ByVal nUpdate_Base_Case_Costs_YN As String, _
 ByVal nAuto_Update_Cost_YN As String, _
 ByVal nWeb_Item_YN As String, _
 ByVal nWeb_Deactivate_YN As String, _
 ByVal nRef_Web_Category_ID As Decimal?, _
 ByVal nPrompt_For_Description_YN As String, _
 ByVal nServing_Size_Per_Container_TX As String, _
 ByVal nServing_Size_Name_TX As String, _
 ByVal nLabel_Format2_TX As String, _
 ByVal nWeb_Link_ID As Decimal?, _
 ByVal nSerialize_YN As String, _
 ByVal nMaster_Mfg_Template_ID As Decimal?, _
 ByVal nLastCount_DT As Date?, _
 ByVal nStoreLiveCloud_LastLocalUpdate_DT As Date?, _
 ByVal nPrimaryCaseOrder_Qty As Decimal?, _
 ByVal nWeb_Inventory_Item_ID As String, _
 ByVal nWebsite_Title_TX As String, _
 ByVal nWebsite_Handle_TX As String, _
 ByVal nShipping_Weight_NR As Decimal?, _
 ByVal nRef_Web_Template_ID As Decimal?, _
 ByVal nShip_Length_NR As Decimal?, _
 ByVal nShip_Width_NR As Decimal?, _
 ByVal nShip_Height_NR As Decimal?, _
 ByVal nSEO_Title_TX As String, _
 ByVal nSEO_Desc_TX As String, _
 ByVal nWeb_Desc_TX As String, _
 ByVal nDepreciation_Item_YN As String, _
 ByVal nForce_Shelf_Life_YN As String, _
 ByVal nForce_Product_Life_YN As String, _
 ByVal nTax_Category_Code_ID As Decimal?, _
 ByVal nRef_Tax_CD As String, _
 ByVal nCode_Name_TX As String, _
 ByVal nDont_Send_Nutrifacts_YN As String, _
 ByVal nStore_Catalog_ID As Decimal?, _
 ByVal nParent_Item_ID As Decimal?, _
 ByVal nShow_Description_On_Invoice_YN As String, _
 ByVal nAuto_Expand_Kit_YN As String)
        ' Values go straight into the m_ fields, so no property setter logic runs, such as the
        ' TransmitToScale_YDN mapping or the cost-flag defaults. The m_Org fields are left
        ' untouched until AcceptChanges is called.
        Me.m_Item_ID = nItem_ID
        Me.m_Name_TX = nName_TX
        Me.m_Desc_TX = nDesc_TX
        Me.m_Dept_ID = nDept_ID
        Me.m_Category_ID = nCategory_ID
        Me.m_Sub_Category_ID = nSub_Category_ID
        Me.m_Style_TX = nStyle_TX
        Me.m_Size_TX = nSize_TX
        Me.m_Ref_Unit_CD = nRef_Unit_CD
        Me.m_Color_ID = nColor_ID
        Me.m_Mfg_ID = nMfg_ID
        Me.m_Vendor_Name_TX = nVendor_Name_TX
        Me.m_Ref_Item_CD = nRef_Item_CD
        Me.m_Image_Url_TX = nImage_Url_TX
        Me.m_Tax_YN = nTax_YN
        Me.m_Fract_YN = nFract_YN
        Me.m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        Me.m_POS_Discountable_YN = nPOS_Discountable_YN
        Me.m_Variable_Weight_YN = nVariable_Weight_YN
        Me.m_Food_Stamps_YN = nFood_Stamps_YN
        Me.m_Rain_Check_YN = nRain_Check_YN
        Me.m_Creat_BY = nCreat_BY
        Me.m_CreateName = nCreateName
        Me.m_ModName = nModName
        Me.m_Creat_DT = nCreat_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Activ_YN = nActiv_YN
        Me.m_UPC_TX = nUPC_TX
        Me.m_Color = nColor
        Me.m_ItemType = nItemType
        Me.m_Dept = nDept
        Me.m_Category = nCategory
        Me.m_Sub_Category = nSub_Category
        ' The regular price is stored as a plain field here and is separate from the m_RegPrices
        ' collection that the other constructor creates.
        Me.m_Reg_Price_NR = nReg_Price_NR
        Me.m_Amnt_NR = nAmnt_NR
        Me.m_PriceChange_DT = nPriceChange_DT
        Me.m_PriceEnd_DT = nPriceEnd_DT
        Me.m_Mix_Name_TX = nMix_Name_TX
        Me.m_UPC = nUPC
        Me.m_PLU = nPLU
        Me.m_AutoSku = nAutoSku
        Me.m_Ref_Custom_ID = nRef_Custom_ID
        Me.m_Custom = nCustom
        Me.m_Unit_Name_TX = nUnit_Name_TX
        Me.m_Invatron_Code_TX = nInvatron_Code_TX
        Me.m_Mfg_Type_Name_TX = nMfg_Type_Name_TX
        Me.m_Mfg_Type_CD = nMfg_Type_CD
        Me.m_Deposit_Item_ID = nDeposit_Item_ID
        Me.m_Tax1_ID = nTax1_ID
        Me.m_Tax2_ID = nTax2_ID
        Me.m_Tax3_ID = nTax3_ID
        Me.m_Tax4_ID = nTax4_ID
        Me.m_Tax5_ID = nTax5_ID
        Me.m_Tax6_ID = nTax6_ID
        Me.m_Deposit_Item_Name_TX = nDeposit_Item_Name_TX
        Me.m_Inventory_Qty_NR = nInventory_Qty_NR
        Me.m_Average_Margin_Cost_NR = nAverage_Margin_Cost_NR
        Me.m_Catalog_Margin_Cost_NR = nCatalog_Margin_Cost_NR
        Me.m_Discontinued_YN = nDiscontinued_YN
        ' The raw code is kept as given, and TransmitToScale_YDN later interprets it: "Y" or "A"
        ' read as on, and anything else reads as off.
        Me.m_TransmitToScale_YN = nTransmitToScale_YN
        Me.m_DeleteFromScale_YN = nDeleteFromScale_YN
        Me.m_CalculateQtyFromPrice_YN = nCalculateQtyFromPrice_YN
        Me.m_SendSpecialPrices_YN = nSendSpecialPrices_YN
        Me.m_PLU_TX = nPLU_TX
        Me.m_Override_Desc_YN = nOverride_Desc_YN
        Me.m_Scale_Desc_TX = nScale_Desc_TX
        Me.m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
        Me.m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
        Me.m_Ingredients_TX = nIngredients_TX
        Me.m_Ingredients_ID = nIngredients_ID
        Me.m_Shelf_Life_TX = nShelf_Life_TX
        Me.m_Product_Life_TX = nProduct_Life_TX
        Me.m_Desc_Font_Size_NR = nDesc_Font_Size_NR
        Me.m_Ingredient_Font_Size_NR = nIngredient_Font_Size_NR
        Me.m_Dept_Num_ID = nDept_Num_ID
        Me.m_Target_Margin_NR = nTarget_Margin_NR
        Me.m_Store_Ingredients_TX = nStore_Ingredients_TX
        Me.m_Store_Name_TX = nStore_Name_TX
        Me.m_No_Name_Overwrite_YN = nNo_Name_Overwrite_YN
        Me.m_No_Ingredients_Overwrite_YN = nNo_Ingredients_Overwrite_YN
        Me.m_Label_Format_TX = nLabel_Format_TX
        Me.m_Force_Tare_YN = nForce_Tare_YN
        Me.m_Product_Group_TX = nProduct_Group_TX
        ' May be Nothing; the Update_Base_Case_Costs wrapper then reports "N" without changing
        ' this stored value.
        Me.m_Update_Base_Case_Costs_YN = nUpdate_Base_Case_Costs_YN
        ' Same as above: a null value here is shown as "N" by Auto_Update_Cost.
        Me.m_Auto_Update_Cost_YN = nAuto_Update_Cost_YN
        Me.m_Web_Item_YN = nWeb_Item_YN
        Me.m_Web_Deactivate_YN = nWeb_Deactivate_YN
        Me.m_Ref_Web_Category_ID = nRef_Web_Category_ID
        Me.m_Prompt_For_Description_YN = nPrompt_For_Description_YN
        Me.m_Serving_Size_Per_Container_TX = nServing_Size_Per_Container_TX
        Me.m_Serving_Size_Name_TX = nServing_Size_Name_TX
        Me.m_Label_Format2_TX = nLabel_Format2_TX
        Me.m_Web_Link_ID = nWeb_Link_ID
        Me.m_Serialize_YN = nSerialize_YN
        Me.m_Master_Mfg_Template_ID = nMaster_Mfg_Template_ID
        Me.m_LastCount_DT = nLastCount_DT
        Me.m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
        Me.m_PrimaryCaseOrder_Qty = nPrimaryCaseOrder_Qty
        Me.m_Web_Inventory_Item_ID = nWeb_Inventory_Item_ID
        Me.m_Website_Title_TX = nWebsite_Title_TX
        Me.m_Website_Handle_TX = nWebsite_Handle_TX
        Me.m_Shipping_Weight_NR = nShipping_Weight_NR
        Me.m_Ref_Web_Template_ID = nRef_Web_Template_ID
        Me.m_Ship_Length_NR = nShip_Length_NR
        Me.m_Ship_Width_NR = nShip_Width_NR
        Me.m_Ship_Height_NR = nShip_Height_NR
        Me.m_SEO_Title_TX = nSEO_Title_TX
        Me.m_SEO_Desc_TX = nSEO_Desc_TX
        Me.m_Web_Desc_TX = nWeb_Desc_TX
        Me.m_Depreciation_Item_YN = nDepreciation_Item_YN
        Me.m_Force_Shelf_Life_YN = nForce_Shelf_Life_YN
        Me.m_Force_Product_Life_YN = nForce_Product_Life_YN
        Me.m_Tax_Category_Code_ID = nTax_Category_Code_ID
        Me.m_Ref_Tax_CD = nRef_Tax_CD
        Me.m_Code_Name_TX = nCode_Name_TX
        Me.m_Dont_Send_Nutrifacts_YN = nDont_Send_Nutrifacts_YN
        Me.m_Store_Catalog_ID = nStore_Catalog_ID
        Me.m_Parent_Item_ID = nParent_Item_ID
        Me.m_Show_Description_On_Invoice_YN = nShow_Description_On_Invoice_YN
        Me.m_Auto_Expand_Kit_YN = nAuto_Expand_Kit_YN
    End Sub

#End Region

#Region "  Public Properties  "

    ''' <summary>
    ''' A back-reference to the collection that holds this item. Neither constructor sets it, so it
    ''' is Nothing until a caller assigns it.
    ''' </summary>
    Private m_ParentList As V_ItemCollection
    Public Property ParentList() As V_ItemCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_ItemCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region "Public Methods"


    ''' <summary>
    ''' The snapshot covers the column fields set by the long constructor. The child collections and
    ''' the extra properties above are not copied here.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'This is a critical step in persisting the data it is the equivelance of
        '    accepting a change as well as resetting the values
        Me.m_OrgItem_ID = Me.m_Item_ID

        ' Each pair below has the same form: the current value becomes the original value, so a
        ' later comparison between the two fields sees no difference until the field is edited
        ' again.
        Me.m_OrgName_TX = Me.m_Name_TX

        Me.m_OrgDesc_TX = Me.m_Desc_TX

        Me.m_OrgDept_ID = Me.m_Dept_ID

        Me.m_OrgCategory_ID = Me.m_Category_ID

        Me.m_OrgSub_Category_ID = Me.m_Sub_Category_ID

        Me.m_OrgStyle_TX = Me.m_Style_TX

        Me.m_OrgSize_TX = Me.m_Size_TX

        Me.m_OrgRef_Unit_CD = Me.m_Ref_Unit_CD

        Me.m_OrgColor_ID = Me.m_Color_ID

        Me.m_OrgMfg_ID = Me.m_Mfg_ID

        Me.m_OrgVendor_Name_TX = Me.m_Vendor_Name_TX

        Me.m_OrgRef_Item_CD = Me.m_Ref_Item_CD

        Me.m_OrgImage_Url_TX = Me.m_Image_Url_TX

        Me.m_OrgTax_YN = Me.m_Tax_YN

        Me.m_OrgFract_YN = Me.m_Fract_YN

        Me.m_OrgPrompt_For_Price_YN = Me.m_Prompt_For_Price_YN

        Me.m_OrgPOS_Discountable_YN = Me.m_POS_Discountable_YN

        Me.m_OrgVariable_Weight_YN = Me.m_Variable_Weight_YN

        Me.m_OrgFood_Stamps_YN = Me.m_Food_Stamps_YN

        Me.m_OrgRain_Check_YN = Me.m_Rain_Check_YN

        Me.m_OrgCreat_BY = Me.m_Creat_BY

        Me.m_OrgCreateName = Me.m_CreateName

        Me.m_OrgModName = Me.m_ModName

        Me.m_OrgCreat_DT = Me.m_Creat_DT

        Me.m_OrgMod_BY = Me.m_Mod_BY

        Me.m_OrgMod_DT = Me.m_Mod_DT

        Me.m_OrgActiv_YN = Me.m_Activ_YN

        Me.m_OrgUPC_TX = Me.m_UPC_TX

        Me.m_OrgColor = Me.m_Color

        Me.m_OrgItemType = Me.m_ItemType

        Me.m_OrgDept = Me.m_Dept

        Me.m_OrgCategory = Me.m_Category

        Me.m_OrgSub_Category = Me.m_Sub_Category

        ' After this, the accepted regular price becomes the baseline for any later comparison of
        ' m_Reg_Price_NR.
        Me.m_OrgReg_Price_NR = Me.m_Reg_Price_NR

        Me.m_OrgAmnt_NR = Me.m_Amnt_NR

        Me.m_OrgPriceChange_DT = Me.m_PriceChange_DT

        Me.m_OrgPriceEnd_DT = Me.m_PriceEnd_DT

        Me.m_OrgMix_Name_TX = Me.m_Mix_Name_TX

        Me.m_OrgUPC = Me.m_UPC

        Me.m_OrgPLU = Me.m_PLU

        Me.m_OrgAutoSku = Me.m_AutoSku

        Me.m_OrgRef_Custom_ID = Me.m_Ref_Custom_ID

        Me.m_OrgCustom = Me.m_Custom

        Me.m_OrgUnit_Name_TX = Me.m_Unit_Name_TX

        Me.m_OrgInvatron_Code_TX = Me.m_Invatron_Code_TX

        Me.m_OrgMfg_Type_Name_TX = Me.m_Mfg_Type_Name_TX

        Me.m_OrgMfg_Type_CD = Me.m_Mfg_Type_CD

        Me.m_OrgDeposit_Item_ID = Me.m_Deposit_Item_ID

        Me.m_OrgTax1_ID = Me.m_Tax1_ID

        Me.m_OrgTax2_ID = Me.m_Tax2_ID

        Me.m_OrgTax3_ID = Me.m_Tax3_ID

        Me.m_OrgTax4_ID = Me.m_Tax4_ID

        Me.m_OrgTax5_ID = Me.m_Tax5_ID

        Me.m_OrgTax6_ID = Me.m_Tax6_ID

        Me.m_OrgDeposit_Item_Name_TX = Me.m_Deposit_Item_Name_TX

        Me.m_OrgInventory_Qty_NR = Me.m_Inventory_Qty_NR

        Me.m_OrgAverage_Margin_Cost_NR = Me.m_Average_Margin_Cost_NR

        Me.m_OrgCatalog_Margin_Cost_NR = Me.m_Catalog_Margin_Cost_NR

        Me.m_OrgDiscontinued_YN = Me.m_Discontinued_YN

        ' The raw four-state code is snapshotted, not the Y/N view, so a later change from "A" to
        ' "N" through TransmitToScale_YDN is still a difference from this value.
        Me.m_OrgTransmitToScale_YN = Me.m_TransmitToScale_YN

        Me.m_OrgDeleteFromScale_YN = Me.m_DeleteFromScale_YN

        Me.m_OrgCalculateQtyFromPrice_YN = Me.m_CalculateQtyFromPrice_YN

        Me.m_OrgSendSpecialPrices_YN = Me.m_SendSpecialPrices_YN

        Me.m_OrgPLU_TX = Me.m_PLU_TX

        Me.m_OrgOverride_Desc_YN = Me.m_Override_Desc_YN

        Me.m_OrgScale_Desc_TX = Me.m_Scale_Desc_TX

        Me.m_OrgWrapped_Tare_Wght_NR = Me.m_Wrapped_Tare_Wght_NR

        Me.m_OrgUnwrapped_Tare_Wght_NR = Me.m_Unwrapped_Tare_Wght_NR

        Me.m_OrgIngredients_TX = Me.m_Ingredients_TX

        Me.m_OrgIngredients_ID = Me.m_Ingredients_ID

        Me.m_OrgShelf_Life_TX = Me.m_Shelf_Life_TX

        Me.m_OrgProduct_Life_TX = Me.m_Product_Life_TX

        Me.m_OrgDesc_Font_Size_NR = Me.m_Desc_Font_Size_NR

        Me.m_OrgIngredient_Font_Size_NR = Me.m_Ingredient_Font_Size_NR

        Me.m_OrgDept_Num_ID = Me.m_Dept_Num_ID

        Me.m_OrgTarget_Margin_NR = Me.m_Target_Margin_NR

        Me.m_OrgStore_Ingredients_TX = Me.m_Store_Ingredients_TX

        Me.m_OrgStore_Name_TX = Me.m_Store_Name_TX

        Me.m_OrgNo_Name_Overwrite_YN = Me.m_No_Name_Overwrite_YN

        Me.m_OrgNo_Ingredients_Overwrite_YN = Me.m_No_Ingredients_Overwrite_YN

        Me.m_OrgLabel_Format_TX = Me.m_Label_Format_TX

        Me.m_OrgForce_Tare_YN = Me.m_Force_Tare_YN

        Me.m_OrgProduct_Group_TX = Me.m_Product_Group_TX

        ' The stored value is copied even when it is Nothing, so the snapshot keeps Nothing rather
        ' than the "N" the wrapper shows.
        Me.m_OrgUpdate_Base_Case_Costs_YN = Me.m_Update_Base_Case_Costs_YN

        Me.m_OrgAuto_Update_Cost_YN = Me.m_Auto_Update_Cost_YN

        Me.m_OrgWeb_Item_YN = Me.m_Web_Item_YN

        Me.m_OrgWeb_Deactivate_YN = Me.m_Web_Deactivate_YN

        Me.m_OrgRef_Web_Category_ID = Me.m_Ref_Web_Category_ID

        Me.m_OrgPrompt_For_Description_YN = Me.m_Prompt_For_Description_YN

        Me.m_OrgServing_Size_Per_Container_TX = Me.m_Serving_Size_Per_Container_TX

        Me.m_OrgServing_Size_Name_TX = Me.m_Serving_Size_Name_TX

        Me.m_OrgLabel_Format2_TX = Me.m_Label_Format2_TX

        Me.m_OrgWeb_Link_ID = Me.m_Web_Link_ID

        Me.m_OrgSerialize_YN = Me.m_Serialize_YN

        Me.m_OrgMaster_Mfg_Template_ID = Me.m_Master_Mfg_Template_ID

        Me.m_OrgLastCount_DT = Me.m_LastCount_DT

        Me.m_OrgStoreLiveCloud_LastLocalUpdate_DT = Me.m_StoreLiveCloud_LastLocalUpdate_DT

        Me.m_OrgPrimaryCaseOrder_Qty = Me.m_PrimaryCaseOrder_Qty

        Me.m_OrgWeb_Inventory_Item_ID = Me.m_Web_Inventory_Item_ID

        Me.m_OrgWebsite_Title_TX = Me.m_Website_Title_TX

        Me.m_OrgWebsite_Handle_TX = Me.m_Website_Handle_TX

        Me.m_OrgShipping_Weight_NR = Me.m_Shipping_Weight_NR

        Me.m_OrgRef_Web_Template_ID = Me.m_Ref_Web_Template_ID

        Me.m_OrgShip_Length_NR = Me.m_Ship_Length_NR

        Me.m_OrgShip_Width_NR = Me.m_Ship_Width_NR

        Me.m_OrgShip_Height_NR = Me.m_Ship_Height_NR

        Me.m_OrgSEO_Title_TX = Me.m_SEO_Title_TX

        Me.m_OrgSEO_Desc_TX = Me.m_SEO_Desc_TX

        Me.m_OrgWeb_Desc_TX = Me.m_Web_Desc_TX

        Me.m_OrgDepreciation_Item_YN = Me.m_Depreciation_Item_YN

        Me.m_OrgForce_Shelf_Life_YN = Me.m_Force_Shelf_Life_YN

        Me.m_OrgForce_Product_Life_YN = Me.m_Force_Product_Life_YN

        Me.m_OrgTax_Category_Code_ID = Me.m_Tax_Category_Code_ID

        Me.m_OrgRef_Tax_CD = Me.m_Ref_Tax_CD

        Me.m_OrgCode_Name_TX = Me.m_Code_Name_TX

        Me.m_OrgDont_Send_Nutrifacts_YN = Me.m_Dont_Send_Nutrifacts_YN

        Me.m_OrgStore_Catalog_ID = Me.m_Store_Catalog_ID

        ' Parent_Item_ID is snapshotted like any scalar field; ParentList is a separate object
        ' reference and is not part of this copy.
        Me.m_OrgParent_Item_ID = Me.m_Parent_Item_ID

        Me.m_OrgShow_Description_On_Invoice_YN = Me.m_Show_Description_On_Invoice_YN

        Me.m_OrgAuto_Expand_Kit_YN = Me.m_Auto_Expand_Kit_YN

        ' The base AcceptChanges runs only after every m_Org field shown above matches its current
        ' value.
        MyBase.AcceptChanges()

    End Sub


#End Region

End Class
