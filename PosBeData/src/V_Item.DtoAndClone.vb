' Turns an item business object into two kinds of copy: a data transfer object through GetDto, and
' a fresh V_Item through GetClone. GetDto creates a new dtoV_Item and stores it in the shared
' m_Dto field. It then copies the identity, deletion and change-state flags, then each item
' property, and calls GetChildDtos last before returning that same object. GetClone copies the
' same property list into a new V_Item, but gives it a new DtoGUID and carries over no deleted,
' inserted or changed flag and makes no GetChildDtos call. Both methods list the properties by
' hand, so a property added to the class reaches a DTO or clone only if it is added to both lists.
Imports PosCommon

Partial Public Class V_Item
    Inherits GalriVik.BaseBizDataObject


    ''' <summary>
    ''' Each call replaces m_Dto rather than reusing it. A DTO returned by an earlier call is not
    ''' touched by a later one, but m_Dto afterwards refers only to the newest DTO.
    ''' </summary>
    Public Function GetDto() As dtoV_Item

        ' The field is assigned before any copying, so m_Dto already refers to this new DTO while
        ' the rest of the method and GetChildDtos run.
        m_Dto = New dtoV_Item
        ' The DTO keeps this object's own DtoGUID, while GetClone mints a new one. An item and its
        ' DTO therefore share the key, but an item and its clone do not.
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted is copied unconditionally and apart from the inserted/changed branch below, so
        ' an item that is both deleted and inserted reaches the DTO with both flags set.
        m_Dto.IsDeleted = IsDeleted
        'Incredibly misguided but is how BEs have always worked.
        If Me.IsInserted Then
            ' Inserted takes precedence over changed. For example, an item with IsInserted True
            ' and HasChanges True yields a DTO with IsInserted True, while its HasChanges is left
            ' as the new DTO had it.
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            ' This is reached only when the item is not inserted. The flag is only ever set to
            ' True here and never copied as False, so an unchanged item leaves the DTO's starting
            ' value in place.
            m_Dto.HasChanges = True
        End If

        ' From here the properties go straight across, one assignment each, with no conversion,
        ' check or default. Whatever the item holds, including Nothing, goes into the DTO
        ' unaltered.
        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Desc_TX = Desc_TX
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Category_ID = Category_ID
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Color_ID = Color_ID
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Ref_Item_CD = Ref_Item_CD
        m_Dto.Image_Url_TX = Image_Url_TX
        m_Dto.Tax_YN = Tax_YN
        m_Dto.Fract_YN = Fract_YN
        m_Dto.Prompt_For_Price_YN = Prompt_For_Price_YN
        m_Dto.POS_Discountable_YN = POS_Discountable_YN
        m_Dto.Variable_Weight_YN = Variable_Weight_YN
        m_Dto.Food_Stamps_YN = Food_Stamps_YN
        m_Dto.Rain_Check_YN = Rain_Check_YN
        ' The creator and modifier fields, with their names and dates, are copied as stored.
        ' Nothing in this method stamps a new user or date.
        m_Dto.Creat_BY = Creat_BY
        m_Dto.CreateName = CreateName
        m_Dto.ModName = ModName
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.UPC_TX = UPC_TX
        ' Color, Dept, Category and UPC are read through Me, while neighbours such as ItemType and
        ' Sub_Category are not. Both forms read this object's own properties.
        m_Dto.Color = Me.Color
        m_Dto.ItemType = ItemType
        m_Dto.Dept = Me.Dept
        m_Dto.Category = Me.Category
        m_Dto.Sub_Category = Sub_Category
        ' The price fields and their change and end dates are copied independently. No check here
        ' relates PriceChange_DT to PriceEnd_DT or Reg_Price_NR to Amnt_NR.
        m_Dto.Reg_Price_NR = Reg_Price_NR
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.PriceChange_DT = PriceChange_DT
        m_Dto.PriceEnd_DT = PriceEnd_DT
        m_Dto.Mix_Name_TX = Mix_Name_TX
        m_Dto.UPC = Me.UPC
        m_Dto.PLU = PLU
        m_Dto.AutoSku = AutoSku
        m_Dto.Ref_Custom_ID = Ref_Custom_ID
        m_Dto.Custom = Custom
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Invatron_Code_TX = Invatron_Code_TX
        m_Dto.Mfg_Type_Name_TX = Mfg_Type_Name_TX
        m_Dto.Mfg_Type_CD = Mfg_Type_CD
        m_Dto.Deposit_Item_ID = Deposit_Item_ID
        ' The six tax slots are copied one by one, so the DTO keeps each value in the same
        ' numbered slot as the item.
        m_Dto.Tax1_ID = Tax1_ID
        m_Dto.Tax2_ID = Tax2_ID
        m_Dto.Tax3_ID = Tax3_ID
        m_Dto.Tax4_ID = Tax4_ID
        m_Dto.Tax5_ID = Tax5_ID
        m_Dto.Tax6_ID = Tax6_ID
        m_Dto.Deposit_Item_Name_TX = Deposit_Item_Name_TX
        m_Dto.Inventory_Qty_NR = Inventory_Qty_NR
        m_Dto.Average_Margin_Cost_NR = Average_Margin_Cost_NR
        m_Dto.Catalog_Margin_Cost_NR = Catalog_Margin_Cost_NR
        m_Dto.Discontinued_YN = Discontinued_YN
        ' The scale-related flags and texts from here on are copied like every other field. GetDto
        ' applies no rule between TransmitToScale_YN and DeleteFromScale_YN.
        m_Dto.TransmitToScale_YN = TransmitToScale_YN
        m_Dto.DeleteFromScale_YN = DeleteFromScale_YN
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
        m_Dto.Product_Life_TX = Product_Life_TX
        m_Dto.Desc_Font_Size_NR = Desc_Font_Size_NR
        m_Dto.Ingredient_Font_Size_NR = Ingredient_Font_Size_NR
        m_Dto.Dept_Num_ID = Dept_Num_ID
        m_Dto.Target_Margin_NR = Target_Margin_NR
        m_Dto.Store_Ingredients_TX = Store_Ingredients_TX
        m_Dto.Store_Name_TX = Store_Name_TX
        m_Dto.No_Name_Overwrite_YN = No_Name_Overwrite_YN
        m_Dto.No_Ingredients_Overwrite_YN = No_Ingredients_Overwrite_YN
        m_Dto.Label_Format_TX = Label_Format_TX
        m_Dto.Force_Tare_YN = Force_Tare_YN
        m_Dto.Product_Group_TX = Product_Group_TX
        m_Dto.Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN
        m_Dto.Auto_Update_Cost_YN = Auto_Update_Cost_YN
        ' The web and shipping fields follow the same one-to-one copy. Adding or removing one here
        ' without doing the same in GetClone makes DTOs and clones differ for that field.
        m_Dto.Web_Item_YN = Web_Item_YN
        m_Dto.Web_Deactivate_YN = Web_Deactivate_YN
        m_Dto.Ref_Web_Category_ID = Ref_Web_Category_ID
        m_Dto.Prompt_For_Description_YN = Prompt_For_Description_YN
        m_Dto.Serving_Size_Per_Container_TX = Serving_Size_Per_Container_TX
        m_Dto.Serving_Size_Name_TX = Serving_Size_Name_TX
        m_Dto.Label_Format2_TX = Label_Format2_TX
        m_Dto.Web_Link_ID = Web_Link_ID
        m_Dto.Serialize_YN = Serialize_YN
        m_Dto.Master_Mfg_Template_ID = Master_Mfg_Template_ID
        m_Dto.LastCount_DT = LastCount_DT
        m_Dto.StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT
        m_Dto.PrimaryCaseOrder_Qty = PrimaryCaseOrder_Qty
        m_Dto.Web_Inventory_Item_ID = Web_Inventory_Item_ID
        m_Dto.Website_Title_TX = Website_Title_TX
        m_Dto.Website_Handle_TX = Website_Handle_TX
        m_Dto.Shipping_Weight_NR = Shipping_Weight_NR
        m_Dto.Ref_Web_Template_ID = Ref_Web_Template_ID
        m_Dto.Ship_Length_NR = Ship_Length_NR
        m_Dto.Ship_Width_NR = Ship_Width_NR
        m_Dto.Ship_Height_NR = Ship_Height_NR
        m_Dto.SEO_Title_TX = SEO_Title_TX
        m_Dto.SEO_Desc_TX = SEO_Desc_TX
        m_Dto.Web_Desc_TX = Web_Desc_TX
        m_Dto.Depreciation_Item_YN = Depreciation_Item_YN
        m_Dto.Force_Shelf_Life_YN = Force_Shelf_Life_YN
        m_Dto.Force_Product_Life_YN = Force_Product_Life_YN
        m_Dto.Tax_Category_Code_ID = Tax_Category_Code_ID
        m_Dto.Ref_Tax_CD = Ref_Tax_CD
        m_Dto.Code_Name_TX = Code_Name_TX
        m_Dto.Dont_Send_Nutrifacts_YN = Dont_Send_Nutrifacts_YN
        m_Dto.Store_Catalog_ID = Store_Catalog_ID
        ' Parent_Item_ID and Auto_Expand_Kit_YN close the list. Each assignment sets a separate
        ' property, so the order of these lines does not change the result.
        m_Dto.Parent_Item_ID = Parent_Item_ID
        m_Dto.Show_Description_On_Invoice_YN = Show_Description_On_Invoice_YN
        m_Dto.Auto_Expand_Kit_YN = Auto_Expand_Kit_YN

        ' This runs only after every property and flag is on m_Dto and just before the return.
        ' Whatever it does with m_Dto therefore sees a fully filled DTO, and it runs again on
        ' every GetDto call.
        GetChildDtos()

        ' Returns the same instance held in m_Dto, not a copy of it.
        Return m_Dto

    End Function

    ''' <summary>
    ''' Produces a new V_Item from this one's current property values, for use apart from the source
    ''' object. It does not touch m_Dto and makes no GetChildDtos call, so only the listed
    ''' properties carry over.
    ''' </summary>
    Public Function GetClone() As V_Item
        ' The object initializer runs the V_Item constructor first and then assigns each listed
        ' property in order. DtoGUID comes from Guid.NewGuid, so the clone never shares the
        ' source's key. IsDeleted, IsInserted and HasChanges are not in the list, so the clone
        ' holds whatever state the constructor and these assignments leave it in.
        Return New V_Item With {
            .DtoGUID = System.Guid.NewGuid,
            .Item_ID = Item_ID,
            .Name_TX = Name_TX,
            .Desc_TX = Desc_TX,
            .Dept_ID = Dept_ID,
            .Category_ID = Category_ID,
            .Sub_Category_ID = Sub_Category_ID,
            .Style_TX = Style_TX,
            .Size_TX = Size_TX,
            .Ref_Unit_CD = Ref_Unit_CD,
            .Color_ID = Color_ID,
            .Mfg_ID = Mfg_ID,
            .Vendor_Name_TX = Vendor_Name_TX,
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
            .CreateName = CreateName,
            .ModName = ModName,
            .Creat_DT = Creat_DT,
            .Mod_BY = Mod_BY,
            .Mod_DT = Mod_DT,
            .Activ_YN = Activ_YN,
            .UPC_TX = UPC_TX,
            .Color = Me.Color,
            .ItemType = ItemType,
            .Dept = Me.Dept,
            .Category = Me.Category,
            .Sub_Category = Sub_Category,
            .Reg_Price_NR = Reg_Price_NR,
            .Amnt_NR = Amnt_NR,
            .PriceChange_DT = PriceChange_DT,
            .PriceEnd_DT = PriceEnd_DT,
            .Mix_Name_TX = Mix_Name_TX,
            .UPC = Me.UPC,
            .PLU = PLU,
            .AutoSku = AutoSku,
            .Ref_Custom_ID = Ref_Custom_ID,
            .Custom = Custom,
            .Unit_Name_TX = Unit_Name_TX,
            .Invatron_Code_TX = Invatron_Code_TX,
            .Mfg_Type_Name_TX = Mfg_Type_Name_TX,
            .Mfg_Type_CD = Mfg_Type_CD,
            .Deposit_Item_ID = Deposit_Item_ID,
            .Tax1_ID = Tax1_ID,
            .Tax2_ID = Tax2_ID,
            .Tax3_ID = Tax3_ID,
            .Tax4_ID = Tax4_ID,
            .Tax5_ID = Tax5_ID,
            .Tax6_ID = Tax6_ID,
            .Deposit_Item_Name_TX = Deposit_Item_Name_TX,
            .Inventory_Qty_NR = Inventory_Qty_NR,
            .Average_Margin_Cost_NR = Average_Margin_Cost_NR,
            .Catalog_Margin_Cost_NR = Catalog_Margin_Cost_NR,
            .Discontinued_YN = Discontinued_YN,
            .TransmitToScale_YN = TransmitToScale_YN,
            .DeleteFromScale_YN = DeleteFromScale_YN,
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
            .Product_Life_TX = Product_Life_TX,
            .Desc_Font_Size_NR = Desc_Font_Size_NR,
            .Ingredient_Font_Size_NR = Ingredient_Font_Size_NR,
            .Dept_Num_ID = Dept_Num_ID,
            .Target_Margin_NR = Target_Margin_NR,
            .Store_Ingredients_TX = Store_Ingredients_TX,
            .Store_Name_TX = Store_Name_TX,
            .No_Name_Overwrite_YN = No_Name_Overwrite_YN,
            .No_Ingredients_Overwrite_YN = No_Ingredients_Overwrite_YN,
            .Label_Format_TX = Label_Format_TX,
            .Force_Tare_YN = Force_Tare_YN,
            .Product_Group_TX = Product_Group_TX,
            .Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN,
            .Auto_Update_Cost_YN = Auto_Update_Cost_YN,
            .Web_Item_YN = Web_Item_YN,
            .Web_Deactivate_YN = Web_Deactivate_YN,
            .Ref_Web_Category_ID = Ref_Web_Category_ID,
            .Prompt_For_Description_YN = Prompt_For_Description_YN,
            .Serving_Size_Per_Container_TX = Serving_Size_Per_Container_TX,
            .Serving_Size_Name_TX = Serving_Size_Name_TX,
            .Label_Format2_TX = Label_Format2_TX,
            .Web_Link_ID = Web_Link_ID,
            .Serialize_YN = Serialize_YN,
            .Master_Mfg_Template_ID = Master_Mfg_Template_ID,
            .LastCount_DT = LastCount_DT,
            .StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT,
            .PrimaryCaseOrder_Qty = PrimaryCaseOrder_Qty,
            .Web_Inventory_Item_ID = Web_Inventory_Item_ID,
            .Website_Title_TX = Website_Title_TX,
            .Website_Handle_TX = Website_Handle_TX,
            .Shipping_Weight_NR = Shipping_Weight_NR,
            .Ref_Web_Template_ID = Ref_Web_Template_ID,
            .Ship_Length_NR = Ship_Length_NR,
            .Ship_Width_NR = Ship_Width_NR,
            .Ship_Height_NR = Ship_Height_NR,
            .SEO_Title_TX = SEO_Title_TX,
            .SEO_Desc_TX = SEO_Desc_TX,
            .Web_Desc_TX = Web_Desc_TX,
            .Depreciation_Item_YN = Depreciation_Item_YN,
            .Force_Shelf_Life_YN = Force_Shelf_Life_YN,
            .Force_Product_Life_YN = Force_Product_Life_YN,
            .Tax_Category_Code_ID = Tax_Category_Code_ID,
            .Ref_Tax_CD = Ref_Tax_CD,
            .Code_Name_TX = Code_Name_TX,
            .Dont_Send_Nutrifacts_YN = Dont_Send_Nutrifacts_YN,
            .Store_Catalog_ID = Store_Catalog_ID,
            .Parent_Item_ID = Parent_Item_ID,
            .Show_Description_On_Invoice_YN = Show_Description_On_Invoice_YN,
            .Auto_Expand_Kit_YN = Auto_Expand_Kit_YN
        }
    End Function

End Class
