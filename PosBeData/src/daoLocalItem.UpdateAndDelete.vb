Imports System.Data.Common
Imports GalriVik
Imports PosCommon

Partial Friend Class daoLocalItem
    Inherits BaseQuery

#Region "Update and Delete"

    ''' <summary>
    ''' Writes every pending change in c: inserted rows are inserted in full, changed rows are
    ''' updated in full, then removed rows are deleted. c must not be Nothing, because HasChanges is
    ''' read before anything else.
    ''' </summary>
    Public Sub Update(ByVal c As LocalItemCollection)
        ' When HasChanges is false no statement runs at all, so items waiting in DeletedItems are
        ' neither deleted nor cleared on this call.
        Try
        If Not c.HasChanges Then
            ' Nothing to update

        Else
            ' One OpenConn covers the whole batch. Every insert, update and delete in this call
            ' goes through the same dl.
            OpenConn(dl)
            ' cmdInsert and cmdUpdate are reused for every row, and a parameter keeps its last
            ' value until it is set again. Every branch below sets every parameter for each row. A
            ' new column needs its own assignment in both the insert and the update, or the
            ' previous row's value would be written again.
            For Each drv As LocalItem In c
                ' An inserted row is always sent in full, whatever its own HasChanges reports.
                If drv.IsInserted Then
                    ' Insert row for new item
                    If Not drv.Item_ID Is Nothing Then
                        ' Item_ID comes from the row and is not generated here. A missing ID is
                        ' sent as NULL.
                        cmdInsert.Parameters("@P1").Value = drv.Item_ID
                    Else
                        ' The DBNull assignment in this Else is what stops an id from leaking
                        ' between rows. For example, if row A with Item_ID 12 is inserted and then
                        ' row B with Item_ID Nothing, @P1 would still hold 12 for B without this
                        ' line. When the reread is on, ReReadRow binds v.Item_ID exactly as it is,
                        ' so a row inserted with a Nothing id is also looked up with a Nothing id.
                        cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If
                    ' In Visual Basic, string <> treats Nothing the same as "", so a missing text
                    ' value and an empty one are both stored as NULL. A value of only spaces is
                    ' not empty and is stored as it is. Every text field below follows this rule.
                    If drv.Name_TX <> String.Empty Then
                        ' Name_TX is @P2 in the insert and @P1 in the update. A value such as
                        ' "Milk 1L" is sent exactly, while "" and Nothing both become NULL. When
                        ' LoadLocalItems or ReReadRow reads that NULL back, LoadObjectData sets
                        ' the property to Nothing, so an empty name never returns as an empty
                        ' string.
                        cmdInsert.Parameters("@P2").Value = drv.Name_TX
                    Else
                        ' This Else writes NULL even when the row's Name_TX is an empty string, so
                        ' this statement cannot store "" in this column.
                        cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If
                    If drv.Desc_TX <> String.Empty Then
                        ' Desc_TX is @P3 here and @P2 in the update. Like every column before
                        ' Creat_BY, its update index is the insert index minus one.
                        cmdInsert.Parameters("@P3").Value = drv.Desc_TX
                    Else
                        cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If
                    ' Is Nothing turns only a missing value into NULL. A zero ID, amount or
                    ' quantity is stored as 0. Every ID, number and date field below follows this
                    ' rule.
                    If Not drv.Dept_ID Is Nothing Then
                        ' Dept_ID is @P4 here and @P3 in the update. The department name, Dept, is
                        ' a separate parameter (@P27 here, @P28 in the update). The statement
                        ' therefore writes whatever pair the row holds, even when the id and the
                        ' name disagree.
                        cmdInsert.Parameters("@P4").Value = drv.Dept_ID
                    Else
                        cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If
                    If Not drv.Category_ID Is Nothing Then
                        ' Category_ID is @P5 here and @P4 in the update. Its text partner,
                        ' Category, is @P28 here and @P29 in the update. Neither value is looked
                        ' up from the other.
                        cmdInsert.Parameters("@P5").Value = drv.Category_ID
                    Else
                        cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If
                    If Not drv.Sub_Category_ID Is Nothing Then
                        ' Sub_Category_ID is @P6 here and @P5 in the update. Sub_Category text is
                        ' @P29 here and @P30 in the update. A row may hold either one, both, or
                        ' neither, and each is sent on its own.
                        cmdInsert.Parameters("@P6").Value = drv.Sub_Category_ID
                    Else
                        cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If
                    If drv.Style_TX <> String.Empty Then
                        ' Style_TX is @P7 here and @P6 in the update. The text is not trimmed, so
                        ' "  " (two spaces) passes the <> String.Empty test and is stored as two
                        ' spaces.
                        cmdInsert.Parameters("@P7").Value = drv.Style_TX
                    Else
                        cmdInsert.Parameters("@P7").Value = DBNull.Value
                    End If
                    If drv.Size_TX <> String.Empty Then
                        cmdInsert.Parameters("@P8").Value = drv.Size_TX
                    Else
                        cmdInsert.Parameters("@P8").Value = DBNull.Value
                    End If
                    If drv.Ref_Unit_CD <> String.Empty Then
                        ' Ref_Unit_CD is @P9 here and @P8 in the update. A code is sent exactly as
                        ' held. " EA" with a leading space is stored with the space, because only
                        ' the exact empty string maps to NULL.
                        cmdInsert.Parameters("@P9").Value = drv.Ref_Unit_CD
                    Else
                        cmdInsert.Parameters("@P9").Value = DBNull.Value
                    End If
                    If Not drv.Color_ID Is Nothing Then
                        ' Color_ID is @P10 here and @P9 in the update. The separate Color text is
                        ' @P25 here and @P26 in the update, so clearing one property on the row
                        ' leaves the other column's value as the row holds it.
                        cmdInsert.Parameters("@P10").Value = drv.Color_ID
                    Else
                        cmdInsert.Parameters("@P10").Value = DBNull.Value
                    End If
                    If Not drv.Mfg_ID Is Nothing Then
                        ' Mfg_ID is @P11 here and @P10 in the update. The related Mfg_Type_Name_TX
                        ' and Mfg_Type_CD are bound later, as @P41 and @P42 here and @P42 and @P43
                        ' in the update.
                        cmdInsert.Parameters("@P11").Value = drv.Mfg_ID
                    Else
                        cmdInsert.Parameters("@P11").Value = DBNull.Value
                    End If
                    If drv.Vendor_Name_TX <> String.Empty Then
                        ' Vendor_Name_TX is @P12 here and @P11 in the update. It is written from
                        ' the row only, and no vendor lookup happens in this method.
                        cmdInsert.Parameters("@P12").Value = drv.Vendor_Name_TX
                    Else
                        cmdInsert.Parameters("@P12").Value = DBNull.Value
                    End If
                    If drv.Ref_Item_CD <> String.Empty Then
                        cmdInsert.Parameters("@P13").Value = drv.Ref_Item_CD
                    Else
                        cmdInsert.Parameters("@P13").Value = DBNull.Value
                    End If
                    If drv.Image_Url_TX <> String.Empty Then
                        ' Image_Url_TX is @P14 here and @P13 in the update. The text is stored as
                        ' given, with no format check, so any non-empty string is written.
                        cmdInsert.Parameters("@P14").Value = drv.Image_Url_TX
                    Else
                        cmdInsert.Parameters("@P14").Value = DBNull.Value
                    End If
                    ' _YN flags are sent as whatever text the row holds. Only an empty or missing
                    ' value becomes NULL, and no check is made here that the text is Y or N.
                    If drv.Tax_YN <> String.Empty Then
                        ' Tax_YN is @P15 here and @P14 in the update. It is bound independently of
                        ' Tax1_ID to Tax3_ID (@P44 to @P46 here). For example, a row with Tax_YN
                        ' "Y" and all three ids Nothing is written as "Y" plus three NULLs.
                        cmdInsert.Parameters("@P15").Value = drv.Tax_YN
                    Else
                        cmdInsert.Parameters("@P15").Value = DBNull.Value
                    End If
                    If drv.Fract_YN <> String.Empty Then
                        ' Fract_YN is @P16 here and @P15 in the update. A value such as "y" in
                        ' lower case is stored as lower case, because the flag text is not
                        ' normalised.
                        cmdInsert.Parameters("@P16").Value = drv.Fract_YN
                    Else
                        cmdInsert.Parameters("@P16").Value = DBNull.Value
                    End If
                    If drv.Prompt_For_Price_YN <> String.Empty Then
                        cmdInsert.Parameters("@P17").Value = drv.Prompt_For_Price_YN
                    Else
                        cmdInsert.Parameters("@P17").Value = DBNull.Value
                    End If
                    If drv.POS_Discountable_YN <> String.Empty Then
                        cmdInsert.Parameters("@P18").Value = drv.POS_Discountable_YN
                    Else
                        cmdInsert.Parameters("@P18").Value = DBNull.Value
                    End If
                    If drv.Variable_Weight_YN <> String.Empty Then
                        ' Variable_Weight_YN is @P19 here and @P18 in the update.
                        ' Variable_Weight_YN and Wrapped_Tare_Wght_NR are bound independently, so
                        ' no tare weight is required when the flag is set.
                        cmdInsert.Parameters("@P19").Value = drv.Variable_Weight_YN
                    Else
                        cmdInsert.Parameters("@P19").Value = DBNull.Value
                    End If
                    If drv.Food_Stamps_YN <> String.Empty Then
                        cmdInsert.Parameters("@P20").Value = drv.Food_Stamps_YN
                    Else
                        cmdInsert.Parameters("@P20").Value = DBNull.Value
                    End If
                    If drv.Rain_Check_YN <> String.Empty Then
                        cmdInsert.Parameters("@P21").Value = drv.Rain_Check_YN
                    Else
                        cmdInsert.Parameters("@P21").Value = DBNull.Value
                    End If
                    ' The insert sets Creat_BY but has no parameter for Creat_DT, Mod_BY or
                    ' Mod_DT. This statement gives those columns no value from the row.
                    If drv.Creat_BY <> String.Empty Then
                        ' Creat_BY is @P22 here and @P21 in the update. The update also binds it
                        ' from the row, so every update rewrites the creator column with whatever
                        ' text the row holds at that moment.
                        cmdInsert.Parameters("@P22").Value = drv.Creat_BY
                    Else
                        cmdInsert.Parameters("@P22").Value = DBNull.Value
                    End If
                    ' The insert and update number the same column differently. Before this point
                    ' the insert has Item_ID as @P1, so its index is one higher (Creat_BY is @P22
                    ' here and @P21 in the update). The update then adds Creat_DT and Mod_BY, so
                    ' from here the insert index is one lower (Activ_YN is @P23 here and @P24 in
                    ' the update).
                    If drv.Activ_YN <> String.Empty Then
                        ' An item whose Activ_YN is Nothing is inserted with NULL, not "N".
                        ' LoadObjectData then turns that NULL back into Nothing, so the missing
                        ' value round-trips unchanged.
                        cmdInsert.Parameters("@P23").Value = drv.Activ_YN
                    Else
                        cmdInsert.Parameters("@P23").Value = DBNull.Value
                    End If
                    If drv.UPC_TX <> String.Empty Then
                        ' UPC_TX is @P24 here and @P25 in the update. The separate UPC property is
                        ' @P35 here and @P36 in the update, so two different code columns are
                        ' written for one item.
                        cmdInsert.Parameters("@P24").Value = drv.UPC_TX
                    Else
                        cmdInsert.Parameters("@P24").Value = DBNull.Value
                    End If
                    If drv.Color <> String.Empty Then
                        cmdInsert.Parameters("@P25").Value = drv.Color
                    Else
                        cmdInsert.Parameters("@P25").Value = DBNull.Value
                    End If
                    If drv.ItemType <> String.Empty Then
                        cmdInsert.Parameters("@P26").Value = drv.ItemType
                    Else
                        cmdInsert.Parameters("@P26").Value = DBNull.Value
                    End If
                    If drv.Dept <> String.Empty Then
                        ' Dept is the department's text and is @P27 here and @P28 in the update.
                        ' It is written from the row as held, separately from Dept_ID above.
                        cmdInsert.Parameters("@P27").Value = drv.Dept
                    Else
                        cmdInsert.Parameters("@P27").Value = DBNull.Value
                    End If
                    If drv.Category <> String.Empty Then
                        cmdInsert.Parameters("@P28").Value = drv.Category
                    Else
                        cmdInsert.Parameters("@P28").Value = DBNull.Value
                    End If
                    If drv.Sub_Category <> String.Empty Then
                        cmdInsert.Parameters("@P29").Value = drv.Sub_Category
                    Else
                        cmdInsert.Parameters("@P29").Value = DBNull.Value
                    End If
                    If Not drv.Reg_Price_NR Is Nothing Then
                        ' Reg_Price_NR is @P30 here and @P31 in the update. The Decimal is bound
                        ' directly, so a price of 2.49 is sent as 2.49, while a Nothing price
                        ' becomes NULL and reloads as Nothing.
                        cmdInsert.Parameters("@P30").Value = drv.Reg_Price_NR
                    Else
                        cmdInsert.Parameters("@P30").Value = DBNull.Value
                    End If
                    If Not drv.Amnt_NR Is Nothing Then
                        cmdInsert.Parameters("@P31").Value = drv.Amnt_NR
                    Else
                        cmdInsert.Parameters("@P31").Value = DBNull.Value
                    End If
                    ' Dates are bound as the row holds them. Only a missing date becomes NULL.
                    If Not drv.PriceChange_DT Is Nothing Then
                        ' PriceChange_DT is @P32 here and @P33 in the update, and PriceEnd_DT is
                        ' @P33 here and @P34 in the update. The two dates are not compared, so an
                        ' end date earlier than the change date is written as given.
                        cmdInsert.Parameters("@P32").Value = drv.PriceChange_DT
                    Else
                        cmdInsert.Parameters("@P32").Value = DBNull.Value
                    End If
                    If Not drv.PriceEnd_DT Is Nothing Then
                        cmdInsert.Parameters("@P33").Value = drv.PriceEnd_DT
                    Else
                        cmdInsert.Parameters("@P33").Value = DBNull.Value
                    End If
                    If drv.Mix_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P34").Value = drv.Mix_Name_TX
                    Else
                        cmdInsert.Parameters("@P34").Value = DBNull.Value
                    End If
                    If drv.UPC <> String.Empty Then
                        cmdInsert.Parameters("@P35").Value = drv.UPC
                    Else
                        cmdInsert.Parameters("@P35").Value = DBNull.Value
                    End If
                    If drv.PLU <> String.Empty Then
                        ' PLU is @P36 here and @P37 in the update. PLU_TX is a different column,
                        ' bound later as @P55 here and @P56 in the update.
                        cmdInsert.Parameters("@P36").Value = drv.PLU
                    Else
                        cmdInsert.Parameters("@P36").Value = DBNull.Value
                    End If
                    If drv.AutoSku <> String.Empty Then
                        cmdInsert.Parameters("@P37").Value = drv.AutoSku
                    Else
                        cmdInsert.Parameters("@P37").Value = DBNull.Value
                    End If
                    If Not drv.Ref_Custom_ID Is Nothing Then
                        ' Ref_Custom_ID is @P38 here and @P39 in the update. Custom, its text
                        ' partner, is the next parameter in both statements and is bound from its
                        ' own property.
                        cmdInsert.Parameters("@P38").Value = drv.Ref_Custom_ID
                    Else
                        cmdInsert.Parameters("@P38").Value = DBNull.Value
                    End If
                    If drv.Custom <> String.Empty Then
                        cmdInsert.Parameters("@P39").Value = drv.Custom
                    Else
                        cmdInsert.Parameters("@P39").Value = DBNull.Value
                    End If
                    If drv.Unit_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P40").Value = drv.Unit_Name_TX
                    Else
                        cmdInsert.Parameters("@P40").Value = DBNull.Value
                    End If
                    If drv.Mfg_Type_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P41").Value = drv.Mfg_Type_Name_TX
                    Else
                        cmdInsert.Parameters("@P41").Value = DBNull.Value
                    End If
                    If drv.Mfg_Type_CD <> String.Empty Then
                        cmdInsert.Parameters("@P42").Value = drv.Mfg_Type_CD
                    Else
                        cmdInsert.Parameters("@P42").Value = DBNull.Value
                    End If
                    If Not drv.Deposit_Item_ID Is Nothing Then
                        ' Deposit_Item_ID is @P43 here and @P44 in the update.
                        ' Deposit_Item_Name_TX follows as @P47 here and @P48 in the update.
                        ' Neither is derived from the other in this method.
                        cmdInsert.Parameters("@P43").Value = drv.Deposit_Item_ID
                    Else
                        cmdInsert.Parameters("@P43").Value = DBNull.Value
                    End If
                    If Not drv.Tax1_ID Is Nothing Then
                        ' Tax1_ID is @P44 here and @P45 in the update. Tax2_ID and Tax3_ID take
                        ' the next two indexes in the same order in both statements.
                        cmdInsert.Parameters("@P44").Value = drv.Tax1_ID
                    Else
                        cmdInsert.Parameters("@P44").Value = DBNull.Value
                    End If
                    If Not drv.Tax2_ID Is Nothing Then
                        cmdInsert.Parameters("@P45").Value = drv.Tax2_ID
                    Else
                        cmdInsert.Parameters("@P45").Value = DBNull.Value
                    End If
                    If Not drv.Tax3_ID Is Nothing Then
                        cmdInsert.Parameters("@P46").Value = drv.Tax3_ID
                    Else
                        cmdInsert.Parameters("@P46").Value = DBNull.Value
                    End If
                    If drv.Deposit_Item_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P47").Value = drv.Deposit_Item_Name_TX
                    Else
                        cmdInsert.Parameters("@P47").Value = DBNull.Value
                    End If
                    If Not drv.Inventory_Qty_NR Is Nothing Then
                        ' Inventory_Qty_NR is @P48 here and @P49 in the update. No range check is
                        ' made, so a negative quantity such as -3 is written unchanged.
                        cmdInsert.Parameters("@P48").Value = drv.Inventory_Qty_NR
                    Else
                        cmdInsert.Parameters("@P48").Value = DBNull.Value
                    End If
                    If Not drv.Average_Margin_Cost_NR Is Nothing Then
                        cmdInsert.Parameters("@P49").Value = drv.Average_Margin_Cost_NR
                    Else
                        cmdInsert.Parameters("@P49").Value = DBNull.Value
                    End If
                    If Not drv.Catalog_Margin_Cost_NR Is Nothing Then
                        ' Catalog_Margin_Cost_NR is @P50 here and @P51 in the update. It is bound
                        ' separately from Average_Margin_Cost_NR, just before it.
                        cmdInsert.Parameters("@P50").Value = drv.Catalog_Margin_Cost_NR
                    Else
                        cmdInsert.Parameters("@P50").Value = DBNull.Value
                    End If
                    If drv.Discontinued_YN <> String.Empty Then
                        cmdInsert.Parameters("@P51").Value = drv.Discontinued_YN
                    Else
                        cmdInsert.Parameters("@P51").Value = DBNull.Value
                    End If
                    If drv.TransmitToScale_YN <> String.Empty Then
                        cmdInsert.Parameters("@P52").Value = drv.TransmitToScale_YN
                    Else
                        cmdInsert.Parameters("@P52").Value = DBNull.Value
                    End If
                    If drv.CalculateQtyFromPrice_YN <> String.Empty Then
                        cmdInsert.Parameters("@P53").Value = drv.CalculateQtyFromPrice_YN
                    Else
                        cmdInsert.Parameters("@P53").Value = DBNull.Value
                    End If
                    If drv.SendSpecialPrices_YN <> String.Empty Then
                        cmdInsert.Parameters("@P54").Value = drv.SendSpecialPrices_YN
                    Else
                        cmdInsert.Parameters("@P54").Value = DBNull.Value
                    End If
                    If drv.PLU_TX <> String.Empty Then
                        ' PLU_TX is @P55 here and @P56 in the update. Its value is independent of
                        ' PLU above.
                        cmdInsert.Parameters("@P55").Value = drv.PLU_TX
                    Else
                        cmdInsert.Parameters("@P55").Value = DBNull.Value
                    End If
                    If drv.Override_Desc_YN <> String.Empty Then
                        cmdInsert.Parameters("@P56").Value = drv.Override_Desc_YN
                    Else
                        cmdInsert.Parameters("@P56").Value = DBNull.Value
                    End If
                    If drv.Scale_Desc_TX <> String.Empty Then
                        cmdInsert.Parameters("@P57").Value = drv.Scale_Desc_TX
                    Else
                        cmdInsert.Parameters("@P57").Value = DBNull.Value
                    End If
                    If Not drv.Wrapped_Tare_Wght_NR Is Nothing Then
                        ' Wrapped_Tare_Wght_NR is @P58 here and @P59 in the update. It follows the
                        ' Is Nothing rule, so a tare of 0 is written as 0.
                        cmdInsert.Parameters("@P58").Value = drv.Wrapped_Tare_Wght_NR
                    Else
                        cmdInsert.Parameters("@P58").Value = DBNull.Value
                    End If
                    If drv.Unwrapped_Tare_Wght_NR <> String.Empty Then
                        ' Unwrapped_Tare_Wght_NR is tested with the text rule, not Is Nothing.
                        ' LoadObjectData fills it with CStr, so an empty string here is written as
                        ' NULL, while its wrapped counterpart becomes NULL only when Nothing. It
                        ' is @P59 here and @P60 in the update.
                        cmdInsert.Parameters("@P59").Value = drv.Unwrapped_Tare_Wght_NR
                    Else
                        cmdInsert.Parameters("@P59").Value = DBNull.Value
                    End If
                    If drv.Ingredients_TX <> String.Empty Then
                        cmdInsert.Parameters("@P60").Value = drv.Ingredients_TX
                    Else
                        cmdInsert.Parameters("@P60").Value = DBNull.Value
                    End If
                    If Not drv.Ingredients_ID Is Nothing Then
                        ' Ingredients_ID is @P61 here and @P62 in the update. Ingredients_TX
                        ' (@P60) and Store_Ingredients_TX (@P66) are separate columns, and all
                        ' three are bound from their own properties.
                        cmdInsert.Parameters("@P61").Value = drv.Ingredients_ID
                    Else
                        cmdInsert.Parameters("@P61").Value = DBNull.Value
                    End If
                    If drv.Shelf_Life_TX <> String.Empty Then
                        cmdInsert.Parameters("@P62").Value = drv.Shelf_Life_TX
                    Else
                        cmdInsert.Parameters("@P62").Value = DBNull.Value
                    End If
                    If drv.Product_Life_TX <> String.Empty Then
                        cmdInsert.Parameters("@P63").Value = drv.Product_Life_TX
                    Else
                        cmdInsert.Parameters("@P63").Value = DBNull.Value
                    End If
                    If Not drv.Dept_Num_ID Is Nothing Then
                        ' Dept_Num_ID is @P64 here and @P65 in the update. It is not copied from
                        ' Dept_ID, so the two can hold different values.
                        cmdInsert.Parameters("@P64").Value = drv.Dept_Num_ID
                    Else
                        cmdInsert.Parameters("@P64").Value = DBNull.Value
                    End If
                    If Not drv.Target_Margin_NR Is Nothing Then
                        ' Target_Margin_NR is @P65 here and @P66 in the update. The Decimal is
                        ' sent as held, and no margin is computed from the price or cost fields in
                        ' this method.
                        cmdInsert.Parameters("@P65").Value = drv.Target_Margin_NR
                    Else
                        cmdInsert.Parameters("@P65").Value = DBNull.Value
                    End If
                    If drv.Store_Ingredients_TX <> String.Empty Then
                        cmdInsert.Parameters("@P66").Value = drv.Store_Ingredients_TX
                    Else
                        cmdInsert.Parameters("@P66").Value = DBNull.Value
                    End If
                    If drv.Store_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P67").Value = drv.Store_Name_TX
                    Else
                        cmdInsert.Parameters("@P67").Value = DBNull.Value
                    End If
                    If drv.No_Name_Overwrite_YN <> String.Empty Then
                        ' No_Name_Overwrite_YN is @P68 here and @P69 in the update. This method
                        ' does not consult it. Name_TX is bound from the row whatever this flag
                        ' holds.
                        cmdInsert.Parameters("@P68").Value = drv.No_Name_Overwrite_YN
                    Else
                        cmdInsert.Parameters("@P68").Value = DBNull.Value
                    End If
                    If drv.No_Ingredients_Overwrite_YN <> String.Empty Then
                        cmdInsert.Parameters("@P69").Value = drv.No_Ingredients_Overwrite_YN
                    Else
                        cmdInsert.Parameters("@P69").Value = DBNull.Value
                    End If
                    If drv.Label_Format_TX <> String.Empty Then
                        ' Label_Format_TX is @P70 here and @P71 in the update. The text goes into
                        ' the statement unchanged.
                        cmdInsert.Parameters("@P70").Value = drv.Label_Format_TX
                    Else
                        cmdInsert.Parameters("@P70").Value = DBNull.Value
                    End If
                    If drv.Force_Tare_YN <> String.Empty Then
                        cmdInsert.Parameters("@P71").Value = drv.Force_Tare_YN
                    Else
                        cmdInsert.Parameters("@P71").Value = DBNull.Value
                    End If
                    If drv.Product_Group_TX <> String.Empty Then
                        cmdInsert.Parameters("@P72").Value = drv.Product_Group_TX
                    Else
                        cmdInsert.Parameters("@P72").Value = DBNull.Value
                    End If
                    If drv.Update_Base_Case_Costs_YN <> String.Empty Then
                        cmdInsert.Parameters("@P73").Value = drv.Update_Base_Case_Costs_YN
                    Else
                        cmdInsert.Parameters("@P73").Value = DBNull.Value
                    End If
                    If drv.Auto_Update_Cost_YN <> String.Empty Then
                        cmdInsert.Parameters("@P74").Value = drv.Auto_Update_Cost_YN
                    Else
                        cmdInsert.Parameters("@P74").Value = DBNull.Value
                    End If
                    If drv.Web_Item_YN <> String.Empty Then
                        cmdInsert.Parameters("@P75").Value = drv.Web_Item_YN
                    Else
                        cmdInsert.Parameters("@P75").Value = DBNull.Value
                    End If
                    If Not drv.Ref_Web_Category_ID Is Nothing Then
                        ' Ref_Web_Category_ID is @P76 here and @P77 in the update. It is written
                        ' even when Web_Item_YN is empty or "N", because the two are bound
                        ' independently.
                        cmdInsert.Parameters("@P76").Value = drv.Ref_Web_Category_ID
                    Else
                        cmdInsert.Parameters("@P76").Value = DBNull.Value
                    End If
                    If drv.Prompt_For_Description_YN <> String.Empty Then
                        ' This is the last insert column, @P77. It is @P78 in the update, where
                        ' @P79 and @P80 already hold Item_ID and Mod_DT. A column added after it
                        ' therefore lands on different indexes in the two statements.
                        cmdInsert.Parameters("@P77").Value = drv.Prompt_For_Description_YN
                    Else
                        cmdInsert.Parameters("@P77").Value = DBNull.Value
                    End If

                    ' All 77 insert parameters are set by this point, @P1 through @P77.
                    executeCRUD(cmdInsert, dl)

                    ' The reread runs only when UpdateRowWithDBValuesAfterInsertOrUpdate is set.
                    ' It runs right after this row's own statement and before the next row's
                    ' parameters are set.
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(drv)

                Else
                    ' Update
                    If drv.HasChanges Then

                        ' Rows that are neither inserted nor changed are skipped. A changed row
                        ' sends all 78 column values, not only the ones that changed, so every
                        ' column is overwritten with what the row holds now. Item_ID is not among
                        ' them here, so Name_TX is @P1 in the update.
                        If drv.Name_TX <> String.Empty Then
                            ' The update's column list starts here, one index lower than the
                            ' insert's for every column up to Creat_BY. Name_TX is @P2 in the
                            ' insert but @P1 here.
                            cmdUpdate.Parameters("@P1").Value = drv.Name_TX
                        Else
                            cmdUpdate.Parameters("@P1").Value = DBNull.Value
                        End If
                        If drv.Desc_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P2").Value = drv.Desc_TX
                        Else
                            cmdUpdate.Parameters("@P2").Value = DBNull.Value
                        End If
                        If Not drv.Dept_ID Is Nothing Then
                            ' Dept_ID is @P3 here, matching @P4 in the insert. Because the whole
                            ' row is sent, a row whose only change was Name_TX still rewrites
                            ' Dept_ID with its current value.
                            cmdUpdate.Parameters("@P3").Value = drv.Dept_ID
                        Else
                            cmdUpdate.Parameters("@P3").Value = DBNull.Value
                        End If
                        If Not drv.Category_ID Is Nothing Then
                            cmdUpdate.Parameters("@P4").Value = drv.Category_ID
                        Else
                            cmdUpdate.Parameters("@P4").Value = DBNull.Value
                        End If
                        If Not drv.Sub_Category_ID Is Nothing Then
                            cmdUpdate.Parameters("@P5").Value = drv.Sub_Category_ID
                        Else
                            cmdUpdate.Parameters("@P5").Value = DBNull.Value
                        End If
                        If drv.Style_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P6").Value = drv.Style_TX
                        Else
                            cmdUpdate.Parameters("@P6").Value = DBNull.Value
                        End If
                        If drv.Size_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P7").Value = drv.Size_TX
                        Else
                            cmdUpdate.Parameters("@P7").Value = DBNull.Value
                        End If
                        If drv.Ref_Unit_CD <> String.Empty Then
                            cmdUpdate.Parameters("@P8").Value = drv.Ref_Unit_CD
                        Else
                            cmdUpdate.Parameters("@P8").Value = DBNull.Value
                        End If
                        If Not drv.Color_ID Is Nothing Then
                            cmdUpdate.Parameters("@P9").Value = drv.Color_ID
                        Else
                            cmdUpdate.Parameters("@P9").Value = DBNull.Value
                        End If
                        If Not drv.Mfg_ID Is Nothing Then
                            cmdUpdate.Parameters("@P10").Value = drv.Mfg_ID
                        Else
                            cmdUpdate.Parameters("@P10").Value = DBNull.Value
                        End If
                        If drv.Vendor_Name_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P11").Value = drv.Vendor_Name_TX
                        Else
                            cmdUpdate.Parameters("@P11").Value = DBNull.Value
                        End If
                        If drv.Ref_Item_CD <> String.Empty Then
                            cmdUpdate.Parameters("@P12").Value = drv.Ref_Item_CD
                        Else
                            cmdUpdate.Parameters("@P12").Value = DBNull.Value
                        End If
                        If drv.Image_Url_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P13").Value = drv.Image_Url_TX
                        Else
                            cmdUpdate.Parameters("@P13").Value = DBNull.Value
                        End If
                        If drv.Tax_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P14").Value = drv.Tax_YN
                        Else
                            cmdUpdate.Parameters("@P14").Value = DBNull.Value
                        End If
                        If drv.Fract_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P15").Value = drv.Fract_YN
                        Else
                            cmdUpdate.Parameters("@P15").Value = DBNull.Value
                        End If
                        If drv.Prompt_For_Price_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P16").Value = drv.Prompt_For_Price_YN
                        Else
                            cmdUpdate.Parameters("@P16").Value = DBNull.Value
                        End If
                        If drv.POS_Discountable_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P17").Value = drv.POS_Discountable_YN
                        Else
                            cmdUpdate.Parameters("@P17").Value = DBNull.Value
                        End If
                        If drv.Variable_Weight_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P18").Value = drv.Variable_Weight_YN
                        Else
                            cmdUpdate.Parameters("@P18").Value = DBNull.Value
                        End If
                        If drv.Food_Stamps_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P19").Value = drv.Food_Stamps_YN
                        Else
                            cmdUpdate.Parameters("@P19").Value = DBNull.Value
                        End If
                        If drv.Rain_Check_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P20").Value = drv.Rain_Check_YN
                        Else
                            cmdUpdate.Parameters("@P20").Value = DBNull.Value
                        End If
                        If drv.Creat_BY <> String.Empty Then
                            ' Creat_BY is @P21 here. It is the last column whose update index is
                            ' one below the insert's.
                            cmdUpdate.Parameters("@P21").Value = drv.Creat_BY
                        Else
                            cmdUpdate.Parameters("@P21").Value = DBNull.Value
                        End If
                        ' Creat_DT and Mod_BY are set only by the update. The insert has no
                        ' parameter for them.
                        If Not drv.Creat_DT Is Nothing Then
                            ' Creat_DT is rewritten from the row on every update. If the row holds
                            ' Nothing, for example after a load whose select omitted CREAT_DT,
                            ' this sends NULL for the creation date.
                            cmdUpdate.Parameters("@P22").Value = drv.Creat_DT
                        Else
                            cmdUpdate.Parameters("@P22").Value = DBNull.Value
                        End If
                        If drv.Mod_BY <> String.Empty Then
                            ' This method never assigns Mod_BY. The value written is whatever the
                            ' row holds when Update runs. A row loaded without a MOD_BY column
                            ' holds Nothing and therefore sends NULL.
                            cmdUpdate.Parameters("@P23").Value = drv.Mod_BY
                        Else
                            cmdUpdate.Parameters("@P23").Value = DBNull.Value
                        End If
                        If drv.Activ_YN <> String.Empty Then
                            ' Activ_YN is @P24 here and @P23 in the insert. From this column on,
                            ' every update index is one above the insert's.
                            cmdUpdate.Parameters("@P24").Value = drv.Activ_YN
                        Else
                            cmdUpdate.Parameters("@P24").Value = DBNull.Value
                        End If
                        If drv.UPC_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P25").Value = drv.UPC_TX
                        Else
                            cmdUpdate.Parameters("@P25").Value = DBNull.Value
                        End If
                        If drv.Color <> String.Empty Then
                            cmdUpdate.Parameters("@P26").Value = drv.Color
                        Else
                            cmdUpdate.Parameters("@P26").Value = DBNull.Value
                        End If
                        If drv.ItemType <> String.Empty Then
                            cmdUpdate.Parameters("@P27").Value = drv.ItemType
                        Else
                            cmdUpdate.Parameters("@P27").Value = DBNull.Value
                        End If
                        If drv.Dept <> String.Empty Then
                            cmdUpdate.Parameters("@P28").Value = drv.Dept
                        Else
                            cmdUpdate.Parameters("@P28").Value = DBNull.Value
                        End If
                        If drv.Category <> String.Empty Then
                            cmdUpdate.Parameters("@P29").Value = drv.Category
                        Else
                            cmdUpdate.Parameters("@P29").Value = DBNull.Value
                        End If
                        If drv.Sub_Category <> String.Empty Then
                            cmdUpdate.Parameters("@P30").Value = drv.Sub_Category
                        Else
                            cmdUpdate.Parameters("@P30").Value = DBNull.Value
                        End If
                        If Not drv.Reg_Price_NR Is Nothing Then
                            ' Reg_Price_NR is @P31 here and @P30 in the insert. A price changed
                            ' from 2.49 to 2.99 on the row is sent as 2.99, along with every
                            ' unchanged column.
                            cmdUpdate.Parameters("@P31").Value = drv.Reg_Price_NR
                        Else
                            cmdUpdate.Parameters("@P31").Value = DBNull.Value
                        End If
                        If Not drv.Amnt_NR Is Nothing Then
                            cmdUpdate.Parameters("@P32").Value = drv.Amnt_NR
                        Else
                            cmdUpdate.Parameters("@P32").Value = DBNull.Value
                        End If
                        If Not drv.PriceChange_DT Is Nothing Then
                            ' PriceChange_DT is @P33 here and @P32 in the insert. PriceEnd_DT
                            ' follows as @P34.
                            cmdUpdate.Parameters("@P33").Value = drv.PriceChange_DT
                        Else
                            cmdUpdate.Parameters("@P33").Value = DBNull.Value
                        End If
                        If Not drv.PriceEnd_DT Is Nothing Then
                            cmdUpdate.Parameters("@P34").Value = drv.PriceEnd_DT
                        Else
                            cmdUpdate.Parameters("@P34").Value = DBNull.Value
                        End If
                        If drv.Mix_Name_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P35").Value = drv.Mix_Name_TX
                        Else
                            cmdUpdate.Parameters("@P35").Value = DBNull.Value
                        End If
                        If drv.UPC <> String.Empty Then
                            cmdUpdate.Parameters("@P36").Value = drv.UPC
                        Else
                            cmdUpdate.Parameters("@P36").Value = DBNull.Value
                        End If
                        If drv.PLU <> String.Empty Then
                            cmdUpdate.Parameters("@P37").Value = drv.PLU
                        Else
                            cmdUpdate.Parameters("@P37").Value = DBNull.Value
                        End If
                        If drv.AutoSku <> String.Empty Then
                            cmdUpdate.Parameters("@P38").Value = drv.AutoSku
                        Else
                            cmdUpdate.Parameters("@P38").Value = DBNull.Value
                        End If
                        If Not drv.Ref_Custom_ID Is Nothing Then
                            cmdUpdate.Parameters("@P39").Value = drv.Ref_Custom_ID
                        Else
                            cmdUpdate.Parameters("@P39").Value = DBNull.Value
                        End If
                        If drv.Custom <> String.Empty Then
                            cmdUpdate.Parameters("@P40").Value = drv.Custom
                        Else
                            cmdUpdate.Parameters("@P40").Value = DBNull.Value
                        End If
                        If drv.Unit_Name_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P41").Value = drv.Unit_Name_TX
                        Else
                            cmdUpdate.Parameters("@P41").Value = DBNull.Value
                        End If
                        If drv.Mfg_Type_Name_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P42").Value = drv.Mfg_Type_Name_TX
                        Else
                            cmdUpdate.Parameters("@P42").Value = DBNull.Value
                        End If
                        If drv.Mfg_Type_CD <> String.Empty Then
                            cmdUpdate.Parameters("@P43").Value = drv.Mfg_Type_CD
                        Else
                            cmdUpdate.Parameters("@P43").Value = DBNull.Value
                        End If
                        If Not drv.Deposit_Item_ID Is Nothing Then
                            cmdUpdate.Parameters("@P44").Value = drv.Deposit_Item_ID
                        Else
                            cmdUpdate.Parameters("@P44").Value = DBNull.Value
                        End If
                        If Not drv.Tax1_ID Is Nothing Then
                            cmdUpdate.Parameters("@P45").Value = drv.Tax1_ID
                        Else
                            cmdUpdate.Parameters("@P45").Value = DBNull.Value
                        End If
                        If Not drv.Tax2_ID Is Nothing Then
                            cmdUpdate.Parameters("@P46").Value = drv.Tax2_ID
                        Else
                            cmdUpdate.Parameters("@P46").Value = DBNull.Value
                        End If
                        If Not drv.Tax3_ID Is Nothing Then
                            cmdUpdate.Parameters("@P47").Value = drv.Tax3_ID
                        Else
                            cmdUpdate.Parameters("@P47").Value = DBNull.Value
                        End If
                        If drv.Deposit_Item_Name_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P48").Value = drv.Deposit_Item_Name_TX
                        Else
                            cmdUpdate.Parameters("@P48").Value = DBNull.Value
                        End If
                        If Not drv.Inventory_Qty_NR Is Nothing Then
                            ' Inventory_Qty_NR is @P49 here and @P48 in the insert. The quantity
                            ' the row holds is written as is, and no adjustment against the stored
                            ' quantity is made here.
                            cmdUpdate.Parameters("@P49").Value = drv.Inventory_Qty_NR
                        Else
                            cmdUpdate.Parameters("@P49").Value = DBNull.Value
                        End If
                        If Not drv.Average_Margin_Cost_NR Is Nothing Then
                            cmdUpdate.Parameters("@P50").Value = drv.Average_Margin_Cost_NR
                        Else
                            cmdUpdate.Parameters("@P50").Value = DBNull.Value
                        End If
                        If Not drv.Catalog_Margin_Cost_NR Is Nothing Then
                            cmdUpdate.Parameters("@P51").Value = drv.Catalog_Margin_Cost_NR
                        Else
                            cmdUpdate.Parameters("@P51").Value = DBNull.Value
                        End If
                        If drv.Discontinued_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P52").Value = drv.Discontinued_YN
                        Else
                            cmdUpdate.Parameters("@P52").Value = DBNull.Value
                        End If
                        If drv.TransmitToScale_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P53").Value = drv.TransmitToScale_YN
                        Else
                            cmdUpdate.Parameters("@P53").Value = DBNull.Value
                        End If
                        If drv.CalculateQtyFromPrice_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P54").Value = drv.CalculateQtyFromPrice_YN
                        Else
                            cmdUpdate.Parameters("@P54").Value = DBNull.Value
                        End If
                        If drv.SendSpecialPrices_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P55").Value = drv.SendSpecialPrices_YN
                        Else
                            cmdUpdate.Parameters("@P55").Value = DBNull.Value
                        End If
                        If drv.PLU_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P56").Value = drv.PLU_TX
                        Else
                            cmdUpdate.Parameters("@P56").Value = DBNull.Value
                        End If
                        If drv.Override_Desc_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P57").Value = drv.Override_Desc_YN
                        Else
                            cmdUpdate.Parameters("@P57").Value = DBNull.Value
                        End If
                        If drv.Scale_Desc_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P58").Value = drv.Scale_Desc_TX
                        Else
                            cmdUpdate.Parameters("@P58").Value = DBNull.Value
                        End If
                        If Not drv.Wrapped_Tare_Wght_NR Is Nothing Then
                            cmdUpdate.Parameters("@P59").Value = drv.Wrapped_Tare_Wght_NR
                        Else
                            cmdUpdate.Parameters("@P59").Value = DBNull.Value
                        End If
                        If drv.Unwrapped_Tare_Wght_NR <> String.Empty Then
                            ' Unwrapped_Tare_Wght_NR is @P60 here. It uses the same text test as
                            ' the insert, so "" and Nothing both become NULL.
                            cmdUpdate.Parameters("@P60").Value = drv.Unwrapped_Tare_Wght_NR
                        Else
                            cmdUpdate.Parameters("@P60").Value = DBNull.Value
                        End If
                        If drv.Ingredients_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P61").Value = drv.Ingredients_TX
                        Else
                            cmdUpdate.Parameters("@P61").Value = DBNull.Value
                        End If
                        If Not drv.Ingredients_ID Is Nothing Then
                            cmdUpdate.Parameters("@P62").Value = drv.Ingredients_ID
                        Else
                            cmdUpdate.Parameters("@P62").Value = DBNull.Value
                        End If
                        If drv.Shelf_Life_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P63").Value = drv.Shelf_Life_TX
                        Else
                            cmdUpdate.Parameters("@P63").Value = DBNull.Value
                        End If
                        If drv.Product_Life_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P64").Value = drv.Product_Life_TX
                        Else
                            cmdUpdate.Parameters("@P64").Value = DBNull.Value
                        End If
                        If Not drv.Dept_Num_ID Is Nothing Then
                            cmdUpdate.Parameters("@P65").Value = drv.Dept_Num_ID
                        Else
                            cmdUpdate.Parameters("@P65").Value = DBNull.Value
                        End If
                        If Not drv.Target_Margin_NR Is Nothing Then
                            cmdUpdate.Parameters("@P66").Value = drv.Target_Margin_NR
                        Else
                            cmdUpdate.Parameters("@P66").Value = DBNull.Value
                        End If
                        If drv.Store_Ingredients_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P67").Value = drv.Store_Ingredients_TX
                        Else
                            cmdUpdate.Parameters("@P67").Value = DBNull.Value
                        End If
                        If drv.Store_Name_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P68").Value = drv.Store_Name_TX
                        Else
                            cmdUpdate.Parameters("@P68").Value = DBNull.Value
                        End If
                        If drv.No_Name_Overwrite_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P69").Value = drv.No_Name_Overwrite_YN
                        Else
                            cmdUpdate.Parameters("@P69").Value = DBNull.Value
                        End If
                        If drv.No_Ingredients_Overwrite_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P70").Value = drv.No_Ingredients_Overwrite_YN
                        Else
                            cmdUpdate.Parameters("@P70").Value = DBNull.Value
                        End If
                        If drv.Label_Format_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P71").Value = drv.Label_Format_TX
                        Else
                            cmdUpdate.Parameters("@P71").Value = DBNull.Value
                        End If
                        If drv.Force_Tare_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P72").Value = drv.Force_Tare_YN
                        Else
                            cmdUpdate.Parameters("@P72").Value = DBNull.Value
                        End If
                        If drv.Product_Group_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P73").Value = drv.Product_Group_TX
                        Else
                            cmdUpdate.Parameters("@P73").Value = DBNull.Value
                        End If
                        If drv.Update_Base_Case_Costs_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P74").Value = drv.Update_Base_Case_Costs_YN
                        Else
                            cmdUpdate.Parameters("@P74").Value = DBNull.Value
                        End If
                        If drv.Auto_Update_Cost_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P75").Value = drv.Auto_Update_Cost_YN
                        Else
                            cmdUpdate.Parameters("@P75").Value = DBNull.Value
                        End If
                        If drv.Web_Item_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P76").Value = drv.Web_Item_YN
                        Else
                            cmdUpdate.Parameters("@P76").Value = DBNull.Value
                        End If
                        If Not drv.Ref_Web_Category_ID Is Nothing Then
                            cmdUpdate.Parameters("@P77").Value = drv.Ref_Web_Category_ID
                        Else
                            cmdUpdate.Parameters("@P77").Value = DBNull.Value
                        End If
                        If drv.Prompt_For_Description_YN <> String.Empty Then
                            ' Prompt_For_Description_YN is @P78, the last of the column values,
                            ' and @P77 in the insert.
                            cmdUpdate.Parameters("@P78").Value = drv.Prompt_For_Description_YN
                        Else
                            cmdUpdate.Parameters("@P78").Value = DBNull.Value
                        End If

                        ' The last two update parameters are Item_ID (@P79) and Mod_DT (@P80),
                        ' after the 78 column values. They are assigned straight from the row with
                        ' no DBNull fallback, unlike the columns above. Mod_DT is the value the
                        ' row holds before this statement runs.
                        cmdUpdate.Parameters("@P79").Value = drv.Item_ID
                        ' Mod_DT is bound from the row, and this method never assigns a new one to
                        ' drv. After the statement, the row's Mod_DT can change only through
                        ' ReReadRow, when it runs and returns a row.
                        cmdUpdate.Parameters("@P80").Value = drv.Mod_DT

                        ' All 80 update parameters are set by this point: 78 column values, then
                        ' Item_ID and Mod_DT.
                        executeCRUD(cmdUpdate, dl)

                        ' The reread is the only call in this file that reaches AcceptChanges on
                        ' drv, through LoadObjectData, and only when the reread returns a row.
                        ' With UpdateRowWithDBValuesAfterInsertOrUpdate off, nothing in this
                        ' method accepts drv's changes.
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(drv)

                    End If
                End If
            Next
            ' Deletes run only after every insert and update in this call. Each binds the same
            ' pair as the update key, Item_ID then Mod_DT, with no DBNull fallback.
            For Each drv As LocalItem In c.DeletedItems
                ' The delete key comes from the removed item object itself. An item loaded by a
                ' select without ITEM_ID holds Nothing here, and that Nothing is bound as it
                ' stands.
                cmdDelete.Parameters("@P1").Value = drv.Item_ID
                ' Mod_DT is @P2 in the delete, matching the update's @P80 position in the key
                ' pair. It is the value the deleted item holds, which LoadObjectData set from the
                ' MOD_DT column when the item was loaded.
                cmdDelete.Parameters("@P2").Value = drv.Mod_DT
                ' Each removed item runs its own delete, in the order DeletedItems enumerates
                ' them. No reread follows, because the deleted items are not reloaded.
                executeCRUD(cmdDelete, dl)
            Next
            ' DeletedItems is cleared only after every delete has run. If any statement throws,
            ' control leaves the method before this line, so the list is kept, and CloseConn still
            ' runs in the Finally. Statements already executed in this call are not undone here.
            c.DeletedItems.Clear()
        End If
        Finally
        ' CloseConn is in the Finally, outside the If, so it runs whether or not there were changes.
        CloseConn(dl)
        End Try

    End Sub

#End Region
End Class
