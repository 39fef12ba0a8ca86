Imports PosBaseClasses
Imports System.Data.SqlClient
Imports PosUtils
Imports GalriVik
Imports System.Data.SQLite

Partial Friend Class daoLocalItem
    Inherits BaseQuery

#Region " Force Update or Insert Zone "
    ''' <summary>
    ''' Writes every changed item of c, one at a time over a single connection. Each item is first
    ''' updated by its id. If that update reports a concurrency conflict, the item is inserted
    ''' instead. Nothing or empty text and nullable values without a value are stored as NULL.
    ''' </summary>
    Public Sub ForceUpdateOrInsert(c As LocalItemCollection)

        ' Nothing to write, so return before the connection is opened.
        If Not c.HasChanges Then Exit Sub

        ' One connection serves every item in the loop. It is opened once here and closed once
        ' after the last item.
        OpenConn(dl)
        ' OpenConn runs before this Try, so if opening the connection throws, the Finally below is
        ' never entered and CloseConn is not called for that attempt. Every step after the open is
        ' covered, starting with the first item's writes.
        Try
        ' Items are written in the order the collection enumerates them. Each pass finishes its
        ' update or insert before the next item starts. If a later item throws, the items already
        ' written stay written, because nothing in this method undoes earlier writes.
        For Each Item As LocalItem In c
            ' Only changed items are written. The other items in the collection get no update and
            ' no insert.
            If Item.HasChanges Then
                ' cmdForceUpdate and cmdInsert are shared by every item, so their parameters still
                ' hold the previous item's values when this item starts. Every parameter is
                ' therefore assigned in both branches of its If. A parameter left unassigned in
                ' either branch would carry the previous item's value into this row.
                Try
                    ' Text fields follow one rule. VB's <> treats Nothing as equal to
                    ' String.Empty, so a missing string and an empty string are both stored as
                    ' NULL. A string of spaces is not empty and is stored as it is.
                    If Item.Name_TX <> String.Empty Then
                        ' Every lookup such as Parameters("@P1") goes by name, so renaming a
                        ' parameter in cmdForceUpdate means changing the matching string here as
                        ' well. Example: Name_TX "Milk" sends "Milk" at @P1, and the insert branch
                        ' sends the same name at @P2.
                        cmdForceUpdate.Parameters("@P1").Value = Item.Name_TX
                    Else
                        ' This branch is also reached when Name_TX is Nothing. The <> comparison
                        ' does not fail on Nothing, so no separate Nothing check is needed.
                        cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
                    End If
                    ' Desc_TX is @P2 here and @P3 in the insert branch. The two commands keep the
                    ' same field order up to Creat_BY, shifted by one.
                    If Item.Desc_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P2").Value = Item.Desc_TX
                    Else
                        cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
                    End If
                    ' Nullable fields follow the other rule. A missing value is sent as
                    ' DBNull.Value, which ADO.NET sends as a database NULL. A present value is
                    ' boxed as its underlying value.
                    If Item.Dept_ID.HasValue Then
                        ' The If is what makes DBNull.Value explicit. Assigning Item.Dept_ID
                        ' directly when it has no value would box to Nothing, not to DBNull.Value.
                        ' Example: a Dept_ID of 12 sends 12, and an empty Dept_ID sends
                        ' DBNull.Value.
                        cmdForceUpdate.Parameters("@P3").Value = Item.Dept_ID
                    Else
                        cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
                    End If
                    If Item.Category_ID.HasValue Then
                        ' Category_ID is @P4 here and @P5 in the insert branch.
                        cmdForceUpdate.Parameters("@P4").Value = Item.Category_ID
                    Else
                        cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
                    End If
                    ' Each id is checked on its own. A sub category id is sent even when
                    ' Category_ID or Dept_ID has no value, and no id is compared with its name
                    ' text.
                    If Item.Sub_Category_ID.HasValue Then
                        ' Sub_Category_ID is @P5 here and @P6 when the item is inserted.
                        cmdForceUpdate.Parameters("@P5").Value = Item.Sub_Category_ID
                    Else
                        cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
                    End If
                    ' Style_TX and Size_TX are free text. Any non-empty value is sent unchanged,
                    ' with no trimming and no length check in this method.
                    If Item.Style_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P6").Value = Item.Style_TX
                    Else
                        cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
                    End If
                    If Item.Size_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P7").Value = Item.Size_TX
                    Else
                        cmdForceUpdate.Parameters("@P7").Value = DBNull.Value
                    End If
                    ' Ref_Unit_CD is text, not a nullable id, so a code such as "0" is non-empty
                    ' and is stored as "0". Only an empty or Nothing value becomes NULL.
                    If Item.Ref_Unit_CD <> String.Empty Then
                        cmdForceUpdate.Parameters("@P8").Value = Item.Ref_Unit_CD
                    Else
                        cmdForceUpdate.Parameters("@P8").Value = DBNull.Value
                    End If
                    ' Color_ID is bound here and the Color text is bound separately at @P26. This
                    ' method does not check that the two agree, so either one can be NULL while
                    ' the other has a value.
                    If Item.Color_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P9").Value = Item.Color_ID
                    Else
                        cmdForceUpdate.Parameters("@P9").Value = DBNull.Value
                    End If
                    ' Mfg_ID is @P10 here and @P11 when the item is inserted.
                    If Item.Mfg_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P10").Value = Item.Mfg_ID
                    Else
                        cmdForceUpdate.Parameters("@P10").Value = DBNull.Value
                    End If
                    ' Vendor_Name_TX is sent as text on its own. It is not derived from Mfg_ID or
                    ' from any other id bound here.
                    If Item.Vendor_Name_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P11").Value = Item.Vendor_Name_TX
                    Else
                        cmdForceUpdate.Parameters("@P11").Value = DBNull.Value
                    End If
                    ' Ref_Item_CD is @P12 here and @P13 in the insert branch.
                    If Item.Ref_Item_CD <> String.Empty Then
                        cmdForceUpdate.Parameters("@P12").Value = Item.Ref_Item_CD
                    Else
                        cmdForceUpdate.Parameters("@P12").Value = DBNull.Value
                    End If
                    ' The image URL is sent as given. This method makes no check of its format.
                    If Item.Image_Url_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P13").Value = Item.Image_Url_TX
                    Else
                        cmdForceUpdate.Parameters("@P13").Value = DBNull.Value
                    End If
                    ' Flag fields ending in _YN are handled as text. An empty flag is stored as
                    ' NULL, and no default letter is put in its place.
                    If Item.Tax_YN <> String.Empty Then
                        ' Any non-empty text passes this test, not only Y or N. Example: "X" is
                        ' sent as "X", while "" is sent as NULL.
                        cmdForceUpdate.Parameters("@P14").Value = Item.Tax_YN
                    Else
                        cmdForceUpdate.Parameters("@P14").Value = DBNull.Value
                    End If
                    ' Fract_YN is @P15 here and @P16 in the insert branch. The flags below keep
                    ' the same one-up shift on the insert side until Creat_BY.
                    If Item.Fract_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P15").Value = Item.Fract_YN
                    Else
                        cmdForceUpdate.Parameters("@P15").Value = DBNull.Value
                    End If
                    If Item.Prompt_For_Price_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P16").Value = Item.Prompt_For_Price_YN
                    Else
                        cmdForceUpdate.Parameters("@P16").Value = DBNull.Value
                    End If
                    ' POS_Discountable_YN is text like the other flags, and its case is not
                    ' normalised, so "y" and "Y" are sent as different values.
                    If Item.POS_Discountable_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P17").Value = Item.POS_Discountable_YN
                    Else
                        cmdForceUpdate.Parameters("@P17").Value = DBNull.Value
                    End If
                    If Item.Variable_Weight_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P18").Value = Item.Variable_Weight_YN
                    Else
                        cmdForceUpdate.Parameters("@P18").Value = DBNull.Value
                    End If
                    ' Food_Stamps_YN is @P19 here and @P20 in the insert branch.
                    If Item.Food_Stamps_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P19").Value = Item.Food_Stamps_YN
                    Else
                        cmdForceUpdate.Parameters("@P19").Value = DBNull.Value
                    End If
                    If Item.Rain_Check_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P20").Value = Item.Rain_Check_YN
                    Else
                        cmdForceUpdate.Parameters("@P20").Value = DBNull.Value
                    End If
                    ' Creat_BY is bound on both paths, at @P21 here and at @P22 in the insert. It
                    ' is the last field before the two parameters that only the update has.
                    If Item.Creat_BY <> String.Empty Then
                        cmdForceUpdate.Parameters("@P21").Value = Item.Creat_BY
                    Else
                        cmdForceUpdate.Parameters("@P21").Value = DBNull.Value
                    End If
                    ' Creat_DT and Mod_BY below are bound only on the update path. The insert has
                    ' no parameter for either, so a row written by the insert does not get these
                    ' two values from the item.
                    If Item.Creat_DT.HasValue Then
                        ' A present Creat_DT is sent as its DateTime value. An item whose Creat_DT
                        ' has no value sends NULL at @P22 on every update that reaches this line.
                        cmdForceUpdate.Parameters("@P22").Value = Item.Creat_DT
                    Else
                        cmdForceUpdate.Parameters("@P22").Value = DBNull.Value
                    End If
                    ' Bound only for the update. The insert path has no Mod_BY parameter.
                    If Item.Mod_BY <> String.Empty Then
                        ' Example: a Mod_BY of "admin" is sent at @P23. Activ_YN comes next at
                        ' @P24, so from this point the update numbers are two past the position
                        ' where the insert left off.
                        cmdForceUpdate.Parameters("@P23").Value = Item.Mod_BY
                    Else
                        cmdForceUpdate.Parameters("@P23").Value = DBNull.Value
                    End If
                    ' Activ_YN is the first field after the update-only pair. Example: @P24 here
                    ' becomes @P23 in the insert, which is 24 minus one.
                    If Item.Activ_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P24").Value = Item.Activ_YN
                    Else
                        cmdForceUpdate.Parameters("@P24").Value = DBNull.Value
                    End If
                    ' UPC_TX and the UPC field further down are bound to separate parameters, @P25
                    ' and @P36, each under its own text test. Neither value is copied from the
                    ' other.
                    If Item.UPC_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P25").Value = Item.UPC_TX
                    Else
                        cmdForceUpdate.Parameters("@P25").Value = DBNull.Value
                    End If
                    ' The Color text at @P26 is independent of Color_ID at @P9.
                    If Item.Color <> String.Empty Then
                        cmdForceUpdate.Parameters("@P26").Value = Item.Color
                    Else
                        cmdForceUpdate.Parameters("@P26").Value = DBNull.Value
                    End If
                    ' ItemType is @P27 here and @P26 in the insert branch.
                    If Item.ItemType <> String.Empty Then
                        cmdForceUpdate.Parameters("@P27").Value = Item.ItemType
                    Else
                        cmdForceUpdate.Parameters("@P27").Value = DBNull.Value
                    End If
                    ' Dept, Category and Sub_Category are text fields sent alongside their ids at
                    ' @P3 to @P5. An empty name is sent as NULL even when the matching id has a
                    ' value.
                    If Item.Dept <> String.Empty Then
                        cmdForceUpdate.Parameters("@P28").Value = Item.Dept
                    Else
                        cmdForceUpdate.Parameters("@P28").Value = DBNull.Value
                    End If
                    If Item.Category <> String.Empty Then
                        cmdForceUpdate.Parameters("@P29").Value = Item.Category
                    Else
                        cmdForceUpdate.Parameters("@P29").Value = DBNull.Value
                    End If
                    ' Sub_Category is @P30 here and @P29 when the item is inserted.
                    If Item.Sub_Category <> String.Empty Then
                        cmdForceUpdate.Parameters("@P30").Value = Item.Sub_Category
                    Else
                        cmdForceUpdate.Parameters("@P30").Value = DBNull.Value
                    End If
                    ' Only a missing price becomes NULL. A price of zero has a value and is stored
                    ' as 0.
                    If Item.Reg_Price_NR.HasValue Then
                        ' Example: a price of -1.50 is sent as -1.50. No rounding and no range
                        ' check happen here.
                        cmdForceUpdate.Parameters("@P31").Value = Item.Reg_Price_NR
                    Else
                        cmdForceUpdate.Parameters("@P31").Value = DBNull.Value
                    End If
                    ' Amnt_NR follows the same rule as the regular price. It is @P32 here and @P31
                    ' in the insert.
                    If Item.Amnt_NR.HasValue Then
                        cmdForceUpdate.Parameters("@P32").Value = Item.Amnt_NR
                    Else
                        cmdForceUpdate.Parameters("@P32").Value = DBNull.Value
                    End If
                    ' A missing date becomes NULL. A present date is passed on unchanged, with no
                    ' conversion here.
                    If Item.PriceChange_DT.HasValue Then
                        ' The two dates are checked separately, and nothing checks that the end
                        ' date falls after the change date. Example: an end date with no change
                        ' date sends NULL at @P33 and the end date at @P34.
                        cmdForceUpdate.Parameters("@P33").Value = Item.PriceChange_DT
                    Else
                        cmdForceUpdate.Parameters("@P33").Value = DBNull.Value
                    End If
                    If Item.PriceEnd_DT.HasValue Then
                        cmdForceUpdate.Parameters("@P34").Value = Item.PriceEnd_DT
                    Else
                        cmdForceUpdate.Parameters("@P34").Value = DBNull.Value
                    End If
                    ' Mix_Name_TX is @P35 here and @P34 in the insert.
                    If Item.Mix_Name_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P35").Value = Item.Mix_Name_TX
                    Else
                        cmdForceUpdate.Parameters("@P35").Value = DBNull.Value
                    End If
                    If Item.UPC <> String.Empty Then
                        cmdForceUpdate.Parameters("@P36").Value = Item.UPC
                    Else
                        cmdForceUpdate.Parameters("@P36").Value = DBNull.Value
                    End If
                    ' PLU here and PLU_TX at @P56 are separate fields with separate parameters.
                    If Item.PLU <> String.Empty Then
                        cmdForceUpdate.Parameters("@P37").Value = Item.PLU
                    Else
                        cmdForceUpdate.Parameters("@P37").Value = DBNull.Value
                    End If
                    ' AutoSku is text, so a value such as "0" is non-empty and is sent as it is.
                    If Item.AutoSku <> String.Empty Then
                        cmdForceUpdate.Parameters("@P38").Value = Item.AutoSku
                    Else
                        cmdForceUpdate.Parameters("@P38").Value = DBNull.Value
                    End If
                    ' Ref_Custom_ID and the Custom text at @P40 are bound independently. Either
                    ' one may be NULL while the other has a value.
                    If Item.Ref_Custom_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P39").Value = Item.Ref_Custom_ID
                    Else
                        cmdForceUpdate.Parameters("@P39").Value = DBNull.Value
                    End If
                    If Item.Custom <> String.Empty Then
                        cmdForceUpdate.Parameters("@P40").Value = Item.Custom
                    Else
                        cmdForceUpdate.Parameters("@P40").Value = DBNull.Value
                    End If
                    ' Unit_Name_TX is text sent on its own. It is not looked up from Ref_Unit_CD
                    ' at @P8.
                    If Item.Unit_Name_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P41").Value = Item.Unit_Name_TX
                    Else
                        cmdForceUpdate.Parameters("@P41").Value = DBNull.Value
                    End If
                    ' Mfg_Type_Name_TX and Mfg_Type_CD are both text. Each is stored as NULL when
                    ' empty, independently of the other.
                    If Item.Mfg_Type_Name_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P42").Value = Item.Mfg_Type_Name_TX
                    Else
                        cmdForceUpdate.Parameters("@P42").Value = DBNull.Value
                    End If
                    If Item.Mfg_Type_CD <> String.Empty Then
                        cmdForceUpdate.Parameters("@P43").Value = Item.Mfg_Type_CD
                    Else
                        cmdForceUpdate.Parameters("@P43").Value = DBNull.Value
                    End If
                    ' Deposit_Item_ID and Deposit_Item_Name_TX at @P48 are bound independently, so
                    ' an id can be sent with a NULL name, or a name with a NULL id.
                    If Item.Deposit_Item_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P44").Value = Item.Deposit_Item_ID
                    Else
                        cmdForceUpdate.Parameters("@P44").Value = DBNull.Value
                    End If
                    ' The three tax ids are independent slots. Example: an empty Tax1_ID and a
                    ' Tax2_ID of 3 send NULL at @P45 and 3 at @P46. No value is moved into an
                    ' earlier slot.
                    If Item.Tax1_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P45").Value = Item.Tax1_ID
                    Else
                        cmdForceUpdate.Parameters("@P45").Value = DBNull.Value
                    End If
                    If Item.Tax2_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P46").Value = Item.Tax2_ID
                    Else
                        cmdForceUpdate.Parameters("@P46").Value = DBNull.Value
                    End If
                    If Item.Tax3_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P47").Value = Item.Tax3_ID
                    Else
                        cmdForceUpdate.Parameters("@P47").Value = DBNull.Value
                    End If
                    ' Deposit_Item_Name_TX is @P48 here and @P47 in the insert branch.
                    If Item.Deposit_Item_Name_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P48").Value = Item.Deposit_Item_Name_TX
                    Else
                        cmdForceUpdate.Parameters("@P48").Value = DBNull.Value
                    End If
                    ' No range check is made here. A quantity of zero or below is written as it
                    ' is.
                    If Item.Inventory_Qty_NR.HasValue Then
                        cmdForceUpdate.Parameters("@P49").Value = Item.Inventory_Qty_NR
                    Else
                        cmdForceUpdate.Parameters("@P49").Value = DBNull.Value
                    End If
                    ' The two margin costs are each sent as given and are NULL only when they have
                    ' no value. Neither one is computed from the other here.
                    If Item.Average_Margin_Cost_NR.HasValue Then
                        cmdForceUpdate.Parameters("@P50").Value = Item.Average_Margin_Cost_NR
                    Else
                        cmdForceUpdate.Parameters("@P50").Value = DBNull.Value
                    End If
                    If Item.Catalog_Margin_Cost_NR.HasValue Then
                        cmdForceUpdate.Parameters("@P51").Value = Item.Catalog_Margin_Cost_NR
                    Else
                        cmdForceUpdate.Parameters("@P51").Value = DBNull.Value
                    End If
                    ' Discontinued_YN is @P52 here and @P51 in the insert.
                    If Item.Discontinued_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P52").Value = Item.Discontinued_YN
                    Else
                        cmdForceUpdate.Parameters("@P52").Value = DBNull.Value
                    End If
                    ' TransmitToScale_YN through Override_Desc_YN are flags under the text rule.
                    ' An empty flag is sent as NULL, and any other text is sent unchanged.
                    If Item.TransmitToScale_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P53").Value = Item.TransmitToScale_YN
                    Else
                        cmdForceUpdate.Parameters("@P53").Value = DBNull.Value
                    End If
                    If Item.CalculateQtyFromPrice_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P54").Value = Item.CalculateQtyFromPrice_YN
                    Else
                        cmdForceUpdate.Parameters("@P54").Value = DBNull.Value
                    End If
                    If Item.SendSpecialPrices_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P55").Value = Item.SendSpecialPrices_YN
                    Else
                        cmdForceUpdate.Parameters("@P55").Value = DBNull.Value
                    End If
                    ' PLU_TX is @P56 here and @P55 in the insert.
                    If Item.PLU_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P56").Value = Item.PLU_TX
                    Else
                        cmdForceUpdate.Parameters("@P56").Value = DBNull.Value
                    End If
                    If Item.Override_Desc_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P57").Value = Item.Override_Desc_YN
                    Else
                        cmdForceUpdate.Parameters("@P57").Value = DBNull.Value
                    End If
                    ' Scale_Desc_TX is sent independently of Desc_TX at @P2 and of
                    ' Override_Desc_YN. No choice between them is made here.
                    If Item.Scale_Desc_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P58").Value = Item.Scale_Desc_TX
                    Else
                        cmdForceUpdate.Parameters("@P58").Value = DBNull.Value
                    End If
                    ' Wrapped_Tare_Wght_NR is nullable, so an empty value is sent as NULL and a
                    ' weight of 0 is sent as 0.
                    If Item.Wrapped_Tare_Wght_NR.HasValue Then
                        cmdForceUpdate.Parameters("@P59").Value = Item.Wrapped_Tare_Wght_NR
                    Else
                        cmdForceUpdate.Parameters("@P59").Value = DBNull.Value
                    End If
                    ' This field goes through the text rule, unlike Wrapped_Tare_Wght_NR above,
                    ' which is nullable. An empty or Nothing value becomes NULL.
                    If Item.Unwrapped_Tare_Wght_NR <> String.Empty Then
                        cmdForceUpdate.Parameters("@P60").Value = Item.Unwrapped_Tare_Wght_NR
                    Else
                        cmdForceUpdate.Parameters("@P60").Value = DBNull.Value
                    End If
                    ' Ingredients_TX and Ingredients_ID are bound separately, the text at @P61 and
                    ' the id at @P62. Store_Ingredients_TX at @P67 is a third, separate field.
                    If Item.Ingredients_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P61").Value = Item.Ingredients_TX
                    Else
                        cmdForceUpdate.Parameters("@P61").Value = DBNull.Value
                    End If
                    If Item.Ingredients_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P62").Value = Item.Ingredients_ID
                    Else
                        cmdForceUpdate.Parameters("@P62").Value = DBNull.Value
                    End If
                    ' Shelf_Life_TX and Product_Life_TX are text, so their values are sent as
                    ' written, with no conversion to a number.
                    If Item.Shelf_Life_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P63").Value = Item.Shelf_Life_TX
                    Else
                        cmdForceUpdate.Parameters("@P63").Value = DBNull.Value
                    End If
                    If Item.Product_Life_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P64").Value = Item.Product_Life_TX
                    Else
                        cmdForceUpdate.Parameters("@P64").Value = DBNull.Value
                    End If
                    ' Dept_Num_ID is a separate nullable from Dept_ID at @P3. Each one is NULL
                    ' only when it has no value.
                    If Item.Dept_Num_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P65").Value = Item.Dept_Num_ID
                    Else
                        cmdForceUpdate.Parameters("@P65").Value = DBNull.Value
                    End If
                    ' Target_Margin_NR has no range check here, so a margin of 0 or below is sent
                    ' as it is.
                    If Item.Target_Margin_NR.HasValue Then
                        cmdForceUpdate.Parameters("@P66").Value = Item.Target_Margin_NR
                    Else
                        cmdForceUpdate.Parameters("@P66").Value = DBNull.Value
                    End If
                    If Item.Store_Ingredients_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P67").Value = Item.Store_Ingredients_TX
                    Else
                        cmdForceUpdate.Parameters("@P67").Value = DBNull.Value
                    End If
                    ' Store_Name_TX is sent next to Name_TX at @P1, and no choice is made between
                    ' them.
                    If Item.Store_Name_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P68").Value = Item.Store_Name_TX
                    Else
                        cmdForceUpdate.Parameters("@P68").Value = DBNull.Value
                    End If
                    ' The two _Overwrite_YN flags are only stored here. This method does not read
                    ' them to decide which fields to send.
                    If Item.No_Name_Overwrite_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P69").Value = Item.No_Name_Overwrite_YN
                    Else
                        cmdForceUpdate.Parameters("@P69").Value = DBNull.Value
                    End If
                    If Item.No_Ingredients_Overwrite_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P70").Value = Item.No_Ingredients_Overwrite_YN
                    Else
                        cmdForceUpdate.Parameters("@P70").Value = DBNull.Value
                    End If
                    ' Label_Format_TX is @P71 here and @P70 in the insert.
                    If Item.Label_Format_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P71").Value = Item.Label_Format_TX
                    Else
                        cmdForceUpdate.Parameters("@P71").Value = DBNull.Value
                    End If
                    If Item.Force_Tare_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P72").Value = Item.Force_Tare_YN
                    Else
                        cmdForceUpdate.Parameters("@P72").Value = DBNull.Value
                    End If
                    ' Product_Group_TX is @P73 here and @P72 in the insert.
                    If Item.Product_Group_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P73").Value = Item.Product_Group_TX
                    Else
                        cmdForceUpdate.Parameters("@P73").Value = DBNull.Value
                    End If
                    If Item.Update_Base_Case_Costs_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P74").Value = Item.Update_Base_Case_Costs_YN
                    Else
                        cmdForceUpdate.Parameters("@P74").Value = DBNull.Value
                    End If
                    ' Auto_Update_Cost_YN is only stored here. None of the cost fields above is
                    ' changed because of it.
                    If Item.Auto_Update_Cost_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P75").Value = Item.Auto_Update_Cost_YN
                    Else
                        cmdForceUpdate.Parameters("@P75").Value = DBNull.Value
                    End If
                    If Item.Web_Item_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P76").Value = Item.Web_Item_YN
                    Else
                        cmdForceUpdate.Parameters("@P76").Value = DBNull.Value
                    End If
                    ' Ref_Web_Category_ID is sent whatever value Web_Item_YN has at @P76. The two
                    ' fields are not checked against each other.
                    If Item.Ref_Web_Category_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P77").Value = Item.Ref_Web_Category_ID
                    Else
                        cmdForceUpdate.Parameters("@P77").Value = DBNull.Value
                    End If
                    ' Last field of the update. Only the id at @P79 follows it.
                    If Item.Prompt_For_Description_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P78").Value = Item.Prompt_For_Description_YN
                    Else
                        cmdForceUpdate.Parameters("@P78").Value = DBNull.Value
                    End If
                    ' The id is bound last, after the 78 field parameters, which is why the update
                    ' numbers its fields from @P1 while the insert starts them at @P2.
                    cmdForceUpdate.Parameters("@P79").Value = Item.Item_ID

                    ' Only a DBConcurrencyException from this block moves the item to the insert
                    ' below. Any other exception is not caught here and leaves the method, so
                    ' later items in the collection are not written.
                    executeCRUD(cmdForceUpdate, dl)

                    ' The reload is optional, and UpdateRowWithDBValuesAfterInsertOrUpdate
                    ' controls it. It runs inside the same Try as the update, so a
                    ' DBConcurrencyException raised from it would also lead to the insert.
                    If Me.UpdateRowWithDBValuesAfterInsertOrUpdate Then
                        ' The reload runs while the loop's connection is still open, because the
                        ' Finally has not run yet. It also runs before the next item's parameters
                        ' are bound.
                        ReReadRow(Item)
                    End If
                Catch dbcex As DBConcurrencyException
                    ' Reached only when the update reports a concurrency conflict; the same item
                    ' is then written as a new row with cmdInsert. The insert takes the id as its
                    ' first parameter, so each field sits one number higher than in the update, up
                    ' to Creat_BY. Example: Name_TX is @P1 in the update and @P2 here. An item
                    ' whose Item_ID has no value is inserted with a NULL id.
                    If Item.Item_ID.HasValue Then
                        ' Exceptions thrown inside this Catch block are not handled by its own
                        ' Try. A second DBConcurrencyException, or any other exception, from the
                        ' insert or the reload below leaves the method. Example: an Item_ID of 42
                        ' sends 42 at @P1.
                        cmdInsert.Parameters("@P1").Value = Item.Item_ID
                    Else
                        cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If
                    ' Same conversions as in the update: Nothing or empty text becomes NULL, and a
                    ' missing nullable value becomes DBNull.Value.
                    If Item.Name_TX <> String.Empty Then
                        ' Name_TX is @P2 here and @P1 in the update above.
                        cmdInsert.Parameters("@P2").Value = Item.Name_TX
                    Else
                        cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If
                    If Item.Desc_TX <> String.Empty Then
                        cmdInsert.Parameters("@P3").Value = Item.Desc_TX
                    Else
                        cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If
                    ' Nullable ids are sent as DBNull.Value when missing, the same as on the
                    ' update path.
                    If Item.Dept_ID.HasValue Then
                        ' Dept_ID is @P4 here and @P3 in the update. The insert repeats each test
                        ' instead of reusing the update's parameter values.
                        cmdInsert.Parameters("@P4").Value = Item.Dept_ID
                    Else
                        cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If
                    If Item.Category_ID.HasValue Then
                        cmdInsert.Parameters("@P5").Value = Item.Category_ID
                    Else
                        cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If
                    If Item.Sub_Category_ID.HasValue Then
                        cmdInsert.Parameters("@P6").Value = Item.Sub_Category_ID
                    Else
                        cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If
                    ' Style_TX is @P7 here and @P6 in the update.
                    If Item.Style_TX <> String.Empty Then
                        cmdInsert.Parameters("@P7").Value = Item.Style_TX
                    Else
                        cmdInsert.Parameters("@P7").Value = DBNull.Value
                    End If
                    If Item.Size_TX <> String.Empty Then
                        cmdInsert.Parameters("@P8").Value = Item.Size_TX
                    Else
                        cmdInsert.Parameters("@P8").Value = DBNull.Value
                    End If
                    If Item.Ref_Unit_CD <> String.Empty Then
                        cmdInsert.Parameters("@P9").Value = Item.Ref_Unit_CD
                    Else
                        cmdInsert.Parameters("@P9").Value = DBNull.Value
                    End If
                    ' Color_ID is @P10 here and @P9 in the update.
                    If Item.Color_ID.HasValue Then
                        cmdInsert.Parameters("@P10").Value = Item.Color_ID
                    Else
                        cmdInsert.Parameters("@P10").Value = DBNull.Value
                    End If
                    If Item.Mfg_ID.HasValue Then
                        cmdInsert.Parameters("@P11").Value = Item.Mfg_ID
                    Else
                        cmdInsert.Parameters("@P11").Value = DBNull.Value
                    End If
                    If Item.Vendor_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P12").Value = Item.Vendor_Name_TX
                    Else
                        cmdInsert.Parameters("@P12").Value = DBNull.Value
                    End If
                    If Item.Ref_Item_CD <> String.Empty Then
                        cmdInsert.Parameters("@P13").Value = Item.Ref_Item_CD
                    Else
                        cmdInsert.Parameters("@P13").Value = DBNull.Value
                    End If
                    If Item.Image_Url_TX <> String.Empty Then
                        cmdInsert.Parameters("@P14").Value = Item.Image_Url_TX
                    Else
                        cmdInsert.Parameters("@P14").Value = DBNull.Value
                    End If
                    ' Tax_YN is @P15 here and @P14 in the update. Any non-empty text passes on
                    ' this path as well.
                    If Item.Tax_YN <> String.Empty Then
                        cmdInsert.Parameters("@P15").Value = Item.Tax_YN
                    Else
                        cmdInsert.Parameters("@P15").Value = DBNull.Value
                    End If
                    If Item.Fract_YN <> String.Empty Then
                        cmdInsert.Parameters("@P16").Value = Item.Fract_YN
                    Else
                        cmdInsert.Parameters("@P16").Value = DBNull.Value
                    End If
                    If Item.Prompt_For_Price_YN <> String.Empty Then
                        cmdInsert.Parameters("@P17").Value = Item.Prompt_For_Price_YN
                    Else
                        cmdInsert.Parameters("@P17").Value = DBNull.Value
                    End If
                    If Item.POS_Discountable_YN <> String.Empty Then
                        cmdInsert.Parameters("@P18").Value = Item.POS_Discountable_YN
                    Else
                        cmdInsert.Parameters("@P18").Value = DBNull.Value
                    End If
                    If Item.Variable_Weight_YN <> String.Empty Then
                        cmdInsert.Parameters("@P19").Value = Item.Variable_Weight_YN
                    Else
                        cmdInsert.Parameters("@P19").Value = DBNull.Value
                    End If
                    ' Food_Stamps_YN is @P20 here and @P19 in the update.
                    If Item.Food_Stamps_YN <> String.Empty Then
                        cmdInsert.Parameters("@P20").Value = Item.Food_Stamps_YN
                    Else
                        cmdInsert.Parameters("@P20").Value = DBNull.Value
                    End If
                    If Item.Rain_Check_YN <> String.Empty Then
                        cmdInsert.Parameters("@P21").Value = Item.Rain_Check_YN
                    Else
                        cmdInsert.Parameters("@P21").Value = DBNull.Value
                    End If
                    ' Last field whose insert number is its update number plus one: @P22 here,
                    ' @P21 in the update.
                    If Item.Creat_BY <> String.Empty Then
                        cmdInsert.Parameters("@P22").Value = Item.Creat_BY
                    Else
                        cmdInsert.Parameters("@P22").Value = DBNull.Value
                    End If
                    ' From here on the insert numbers run behind the update. The insert has no
                    ' parameter for Creat_DT or Mod_BY, so Activ_YN is @P23 here against @P24 in
                    ' the update. From Activ_YN onward each insert number is the update number
                    ' minus one, ending with Prompt_For_Description_YN at @P77 against @P78.
                    If Item.Activ_YN <> String.Empty Then
                        cmdInsert.Parameters("@P23").Value = Item.Activ_YN
                    Else
                        cmdInsert.Parameters("@P23").Value = DBNull.Value
                    End If
                    ' UPC_TX is @P24 here and @P25 in the update.
                    If Item.UPC_TX <> String.Empty Then
                        cmdInsert.Parameters("@P24").Value = Item.UPC_TX
                    Else
                        cmdInsert.Parameters("@P24").Value = DBNull.Value
                    End If
                    If Item.Color <> String.Empty Then
                        cmdInsert.Parameters("@P25").Value = Item.Color
                    Else
                        cmdInsert.Parameters("@P25").Value = DBNull.Value
                    End If
                    If Item.ItemType <> String.Empty Then
                        cmdInsert.Parameters("@P26").Value = Item.ItemType
                    Else
                        cmdInsert.Parameters("@P26").Value = DBNull.Value
                    End If
                    ' Dept is @P27 here and @P28 in the update.
                    If Item.Dept <> String.Empty Then
                        cmdInsert.Parameters("@P27").Value = Item.Dept
                    Else
                        cmdInsert.Parameters("@P27").Value = DBNull.Value
                    End If
                    If Item.Category <> String.Empty Then
                        cmdInsert.Parameters("@P28").Value = Item.Category
                    Else
                        cmdInsert.Parameters("@P28").Value = DBNull.Value
                    End If
                    If Item.Sub_Category <> String.Empty Then
                        cmdInsert.Parameters("@P29").Value = Item.Sub_Category
                    Else
                        cmdInsert.Parameters("@P29").Value = DBNull.Value
                    End If
                    ' Reg_Price_NR is @P30 here and @P31 in the update. A present price is sent
                    ' unchanged, as on the update path.
                    If Item.Reg_Price_NR.HasValue Then
                        cmdInsert.Parameters("@P30").Value = Item.Reg_Price_NR
                    Else
                        cmdInsert.Parameters("@P30").Value = DBNull.Value
                    End If
                    If Item.Amnt_NR.HasValue Then
                        cmdInsert.Parameters("@P31").Value = Item.Amnt_NR
                    Else
                        cmdInsert.Parameters("@P31").Value = DBNull.Value
                    End If
                    ' The two dates are also independent on this path, at @P32 and @P33 here
                    ' against @P33 and @P34 in the update.
                    If Item.PriceChange_DT.HasValue Then
                        cmdInsert.Parameters("@P32").Value = Item.PriceChange_DT
                    Else
                        cmdInsert.Parameters("@P32").Value = DBNull.Value
                    End If
                    If Item.PriceEnd_DT.HasValue Then
                        cmdInsert.Parameters("@P33").Value = Item.PriceEnd_DT
                    Else
                        cmdInsert.Parameters("@P33").Value = DBNull.Value
                    End If
                    If Item.Mix_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P34").Value = Item.Mix_Name_TX
                    Else
                        cmdInsert.Parameters("@P34").Value = DBNull.Value
                    End If
                    If Item.UPC <> String.Empty Then
                        cmdInsert.Parameters("@P35").Value = Item.UPC
                    Else
                        cmdInsert.Parameters("@P35").Value = DBNull.Value
                    End If
                    If Item.PLU <> String.Empty Then
                        cmdInsert.Parameters("@P36").Value = Item.PLU
                    Else
                        cmdInsert.Parameters("@P36").Value = DBNull.Value
                    End If
                    If Item.AutoSku <> String.Empty Then
                        cmdInsert.Parameters("@P37").Value = Item.AutoSku
                    Else
                        cmdInsert.Parameters("@P37").Value = DBNull.Value
                    End If
                    ' Ref_Custom_ID is @P38 here and @P39 in the update.
                    If Item.Ref_Custom_ID.HasValue Then
                        cmdInsert.Parameters("@P38").Value = Item.Ref_Custom_ID
                    Else
                        cmdInsert.Parameters("@P38").Value = DBNull.Value
                    End If
                    If Item.Custom <> String.Empty Then
                        cmdInsert.Parameters("@P39").Value = Item.Custom
                    Else
                        cmdInsert.Parameters("@P39").Value = DBNull.Value
                    End If
                    If Item.Unit_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P40").Value = Item.Unit_Name_TX
                    Else
                        cmdInsert.Parameters("@P40").Value = DBNull.Value
                    End If
                    If Item.Mfg_Type_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P41").Value = Item.Mfg_Type_Name_TX
                    Else
                        cmdInsert.Parameters("@P41").Value = DBNull.Value
                    End If
                    If Item.Mfg_Type_CD <> String.Empty Then
                        cmdInsert.Parameters("@P42").Value = Item.Mfg_Type_CD
                    Else
                        cmdInsert.Parameters("@P42").Value = DBNull.Value
                    End If
                    ' Deposit_Item_ID is @P43 here and @P44 in the update.
                    If Item.Deposit_Item_ID.HasValue Then
                        cmdInsert.Parameters("@P43").Value = Item.Deposit_Item_ID
                    Else
                        cmdInsert.Parameters("@P43").Value = DBNull.Value
                    End If
                    ' The tax ids are @P44 to @P46 here against @P45 to @P47 in the update. Each
                    ' slot is tested on its own.
                    If Item.Tax1_ID.HasValue Then
                        cmdInsert.Parameters("@P44").Value = Item.Tax1_ID
                    Else
                        cmdInsert.Parameters("@P44").Value = DBNull.Value
                    End If
                    If Item.Tax2_ID.HasValue Then
                        cmdInsert.Parameters("@P45").Value = Item.Tax2_ID
                    Else
                        cmdInsert.Parameters("@P45").Value = DBNull.Value
                    End If
                    If Item.Tax3_ID.HasValue Then
                        cmdInsert.Parameters("@P46").Value = Item.Tax3_ID
                    Else
                        cmdInsert.Parameters("@P46").Value = DBNull.Value
                    End If
                    If Item.Deposit_Item_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P47").Value = Item.Deposit_Item_Name_TX
                    Else
                        cmdInsert.Parameters("@P47").Value = DBNull.Value
                    End If
                    ' Inventory_Qty_NR is @P48 here and @P49 in the update.
                    If Item.Inventory_Qty_NR.HasValue Then
                        cmdInsert.Parameters("@P48").Value = Item.Inventory_Qty_NR
                    Else
                        cmdInsert.Parameters("@P48").Value = DBNull.Value
                    End If
                    If Item.Average_Margin_Cost_NR.HasValue Then
                        cmdInsert.Parameters("@P49").Value = Item.Average_Margin_Cost_NR
                    Else
                        cmdInsert.Parameters("@P49").Value = DBNull.Value
                    End If
                    If Item.Catalog_Margin_Cost_NR.HasValue Then
                        cmdInsert.Parameters("@P50").Value = Item.Catalog_Margin_Cost_NR
                    Else
                        cmdInsert.Parameters("@P50").Value = DBNull.Value
                    End If
                    ' Discontinued_YN is @P51 here and @P52 in the update.
                    If Item.Discontinued_YN <> String.Empty Then
                        cmdInsert.Parameters("@P51").Value = Item.Discontinued_YN
                    Else
                        cmdInsert.Parameters("@P51").Value = DBNull.Value
                    End If
                    If Item.TransmitToScale_YN <> String.Empty Then
                        cmdInsert.Parameters("@P52").Value = Item.TransmitToScale_YN
                    Else
                        cmdInsert.Parameters("@P52").Value = DBNull.Value
                    End If
                    If Item.CalculateQtyFromPrice_YN <> String.Empty Then
                        cmdInsert.Parameters("@P53").Value = Item.CalculateQtyFromPrice_YN
                    Else
                        cmdInsert.Parameters("@P53").Value = DBNull.Value
                    End If
                    If Item.SendSpecialPrices_YN <> String.Empty Then
                        cmdInsert.Parameters("@P54").Value = Item.SendSpecialPrices_YN
                    Else
                        cmdInsert.Parameters("@P54").Value = DBNull.Value
                    End If
                    If Item.PLU_TX <> String.Empty Then
                        cmdInsert.Parameters("@P55").Value = Item.PLU_TX
                    Else
                        cmdInsert.Parameters("@P55").Value = DBNull.Value
                    End If
                    If Item.Override_Desc_YN <> String.Empty Then
                        cmdInsert.Parameters("@P56").Value = Item.Override_Desc_YN
                    Else
                        cmdInsert.Parameters("@P56").Value = DBNull.Value
                    End If
                    If Item.Scale_Desc_TX <> String.Empty Then
                        cmdInsert.Parameters("@P57").Value = Item.Scale_Desc_TX
                    Else
                        cmdInsert.Parameters("@P57").Value = DBNull.Value
                    End If
                    ' Wrapped_Tare_Wght_NR is @P58 here and @P59 in the update.
                    If Item.Wrapped_Tare_Wght_NR.HasValue Then
                        cmdInsert.Parameters("@P58").Value = Item.Wrapped_Tare_Wght_NR
                    Else
                        cmdInsert.Parameters("@P58").Value = DBNull.Value
                    End If
                    ' Text rule, as in the update: an empty or Nothing value becomes NULL. The
                    ' wrapped weight above goes through the nullable rule.
                    If Item.Unwrapped_Tare_Wght_NR <> String.Empty Then
                        cmdInsert.Parameters("@P59").Value = Item.Unwrapped_Tare_Wght_NR
                    Else
                        cmdInsert.Parameters("@P59").Value = DBNull.Value
                    End If
                    If Item.Ingredients_TX <> String.Empty Then
                        cmdInsert.Parameters("@P60").Value = Item.Ingredients_TX
                    Else
                        cmdInsert.Parameters("@P60").Value = DBNull.Value
                    End If
                    ' Ingredients_ID is @P61 here and @P62 in the update.
                    If Item.Ingredients_ID.HasValue Then
                        cmdInsert.Parameters("@P61").Value = Item.Ingredients_ID
                    Else
                        cmdInsert.Parameters("@P61").Value = DBNull.Value
                    End If
                    If Item.Shelf_Life_TX <> String.Empty Then
                        cmdInsert.Parameters("@P62").Value = Item.Shelf_Life_TX
                    Else
                        cmdInsert.Parameters("@P62").Value = DBNull.Value
                    End If
                    If Item.Product_Life_TX <> String.Empty Then
                        cmdInsert.Parameters("@P63").Value = Item.Product_Life_TX
                    Else
                        cmdInsert.Parameters("@P63").Value = DBNull.Value
                    End If
                    ' Dept_Num_ID is @P64 here and @P65 in the update.
                    If Item.Dept_Num_ID.HasValue Then
                        cmdInsert.Parameters("@P64").Value = Item.Dept_Num_ID
                    Else
                        cmdInsert.Parameters("@P64").Value = DBNull.Value
                    End If
                    If Item.Target_Margin_NR.HasValue Then
                        cmdInsert.Parameters("@P65").Value = Item.Target_Margin_NR
                    Else
                        cmdInsert.Parameters("@P65").Value = DBNull.Value
                    End If
                    If Item.Store_Ingredients_TX <> String.Empty Then
                        cmdInsert.Parameters("@P66").Value = Item.Store_Ingredients_TX
                    Else
                        cmdInsert.Parameters("@P66").Value = DBNull.Value
                    End If
                    If Item.Store_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P67").Value = Item.Store_Name_TX
                    Else
                        cmdInsert.Parameters("@P67").Value = DBNull.Value
                    End If
                    ' No_Name_Overwrite_YN is @P68 here and @P69 in the update.
                    If Item.No_Name_Overwrite_YN <> String.Empty Then
                        cmdInsert.Parameters("@P68").Value = Item.No_Name_Overwrite_YN
                    Else
                        cmdInsert.Parameters("@P68").Value = DBNull.Value
                    End If
                    If Item.No_Ingredients_Overwrite_YN <> String.Empty Then
                        cmdInsert.Parameters("@P69").Value = Item.No_Ingredients_Overwrite_YN
                    Else
                        cmdInsert.Parameters("@P69").Value = DBNull.Value
                    End If
                    If Item.Label_Format_TX <> String.Empty Then
                        cmdInsert.Parameters("@P70").Value = Item.Label_Format_TX
                    Else
                        cmdInsert.Parameters("@P70").Value = DBNull.Value
                    End If
                    If Item.Force_Tare_YN <> String.Empty Then
                        cmdInsert.Parameters("@P71").Value = Item.Force_Tare_YN
                    Else
                        cmdInsert.Parameters("@P71").Value = DBNull.Value
                    End If
                    If Item.Product_Group_TX <> String.Empty Then
                        cmdInsert.Parameters("@P72").Value = Item.Product_Group_TX
                    Else
                        cmdInsert.Parameters("@P72").Value = DBNull.Value
                    End If
                    If Item.Update_Base_Case_Costs_YN <> String.Empty Then
                        cmdInsert.Parameters("@P73").Value = Item.Update_Base_Case_Costs_YN
                    Else
                        cmdInsert.Parameters("@P73").Value = DBNull.Value
                    End If
                    If Item.Auto_Update_Cost_YN <> String.Empty Then
                        cmdInsert.Parameters("@P74").Value = Item.Auto_Update_Cost_YN
                    Else
                        cmdInsert.Parameters("@P74").Value = DBNull.Value
                    End If
                    ' Web_Item_YN is @P75 here and @P76 in the update.
                    If Item.Web_Item_YN <> String.Empty Then
                        cmdInsert.Parameters("@P75").Value = Item.Web_Item_YN
                    Else
                        cmdInsert.Parameters("@P75").Value = DBNull.Value
                    End If
                    ' Ref_Web_Category_ID is @P76 here and @P77 in the update.
                    If Item.Ref_Web_Category_ID.HasValue Then
                        cmdInsert.Parameters("@P76").Value = Item.Ref_Web_Category_ID
                    Else
                        cmdInsert.Parameters("@P76").Value = DBNull.Value
                    End If
                    ' Last insert parameter, @P77. The update binds the same field at @P78 and
                    ' binds the id after it.
                    If Item.Prompt_For_Description_YN <> String.Empty Then
                        ' Prompt_For_Description_YN is the last parameter the insert binds. An
                        ' empty value is sent as NULL here, as in the update.
                        cmdInsert.Parameters("@P77").Value = Item.Prompt_For_Description_YN
                    Else
                        cmdInsert.Parameters("@P77").Value = DBNull.Value
                    End If

                    ' An exception from the insert is not caught here. It leaves the loop and the
                    ' method, so the items after this one are not written.
                    executeCRUD(cmdInsert, dl)

                    ' Same optional reload as after the update, so the flag covers inserted rows
                    ' as well as updated ones.
                    If Me.UpdateRowWithDBValuesAfterInsertOrUpdate Then
                        ' The reload is reached only when the insert did not throw. It runs on the
                        ' same open connection before the loop moves to the next item.
                        ReReadRow(Item)
                    End If
                End Try
            End If
        Next

        Finally
        ' Closes the connection that was opened before the loop. It is reached after every item
        ' has been written or skipped, and also when an exception leaves the loop.
        CloseConn(dl)
        End Try

    End Sub
#End Region

End Class
