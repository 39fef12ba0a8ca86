' Writes item rows to the local SQLite store and can clear them. ForceInsert walks a
' LocalItemCollection and, for each item, binds 77 values to the parameters @P1 to @P77 of the
' class's cmdInsert command, then runs it through executeCRUD. DeleteAll empties the Item table
' with its own short-lived command. Each public method opens Me.dl's connection before its work
' and closes it in a Finally block, so neither expects the caller to open the connection first.
Imports GalriVik
Imports System.Data.SQLite

Partial Friend Class daoLocalItem
    Inherits BaseQuery

    ''' <summary>
    ''' Inserts every item of c, one executeCRUD call per item, on one connection opened here. An
    ''' empty collection still opens and closes the connection but runs no insert. If an insert
    ''' throws, the loop stops at that item and the exception reaches the caller after the
    ''' connection is closed. Items already passed to executeCRUD are not undone here. If OpenConn
    ''' itself throws, the Try is never entered, so CloseConn is not called.
    ''' </summary>
    Public Sub ForceInsert(c As LocalItemCollection)
        OpenConn(Me.dl)
        Try

        ' The same cmdInsert object is reused for every item. Both branches of each If below
        ' assign the parameter, so every one of the 77 values is overwritten on each pass and
        ' nothing from the previous item is carried into the next row.
        For Each e As LocalItem In c
            ' Nullable fields follow this pattern. A value is bound as is, and a missing one
            ' becomes DBNull. For example, an item whose Item_ID is Nothing gets NULL in @P1, and
            ' one with Item_ID 42 gets 42.
            If e.Item_ID.HasValue Then cmdInsert.Parameters("@P1").Value = e.Item_ID Else cmdInsert.Parameters("@P1").Value = DBNull.Value
            ' String fields are tested against String.Empty. VB's string <> treats Nothing as
            ' equal to "", so both an empty and a Nothing Name_TX store NULL. Any other text, such
            ' as "Milk", is stored unchanged. Because of this, the table cannot tell an empty
            ' string apart from a missing one.
            If e.Name_TX <> String.Empty Then cmdInsert.Parameters("@P2").Value = e.Name_TX Else cmdInsert.Parameters("@P2").Value = DBNull.Value
            If e.Desc_TX <> String.Empty Then cmdInsert.Parameters("@P3").Value = e.Desc_TX Else cmdInsert.Parameters("@P3").Value = DBNull.Value
            If e.Dept_ID.HasValue Then cmdInsert.Parameters("@P4").Value = e.Dept_ID Else cmdInsert.Parameters("@P4").Value = DBNull.Value
            If e.Category_ID.HasValue Then cmdInsert.Parameters("@P5").Value = e.Category_ID Else cmdInsert.Parameters("@P5").Value = DBNull.Value
            If e.Sub_Category_ID.HasValue Then cmdInsert.Parameters("@P6").Value = e.Sub_Category_ID Else cmdInsert.Parameters("@P6").Value = DBNull.Value
            If e.Style_TX <> String.Empty Then cmdInsert.Parameters("@P7").Value = e.Style_TX Else cmdInsert.Parameters("@P7").Value = DBNull.Value
            If e.Size_TX <> String.Empty Then cmdInsert.Parameters("@P8").Value = e.Size_TX Else cmdInsert.Parameters("@P8").Value = DBNull.Value
            If e.Ref_Unit_CD <> String.Empty Then cmdInsert.Parameters("@P9").Value = e.Ref_Unit_CD Else cmdInsert.Parameters("@P9").Value = DBNull.Value
            If e.Color_ID.HasValue Then cmdInsert.Parameters("@P10").Value = e.Color_ID Else cmdInsert.Parameters("@P10").Value = DBNull.Value
            If e.Mfg_ID.HasValue Then cmdInsert.Parameters("@P11").Value = e.Mfg_ID Else cmdInsert.Parameters("@P11").Value = DBNull.Value
            If e.Vendor_Name_TX <> String.Empty Then cmdInsert.Parameters("@P12").Value = e.Vendor_Name_TX Else cmdInsert.Parameters("@P12").Value = DBNull.Value
            If e.Ref_Item_CD <> String.Empty Then cmdInsert.Parameters("@P13").Value = e.Ref_Item_CD Else cmdInsert.Parameters("@P13").Value = DBNull.Value
            If e.Image_Url_TX <> String.Empty Then cmdInsert.Parameters("@P14").Value = e.Image_Url_TX Else cmdInsert.Parameters("@P14").Value = DBNull.Value
            ' The _YN flags are passed through as text with no conversion or validation. Whatever
            ' non-empty string the item holds, for example "Y" or "N", is written exactly, and
            ' only an empty or Nothing flag becomes NULL.
            If e.Tax_YN <> String.Empty Then cmdInsert.Parameters("@P15").Value = e.Tax_YN Else cmdInsert.Parameters("@P15").Value = DBNull.Value
            If e.Fract_YN <> String.Empty Then cmdInsert.Parameters("@P16").Value = e.Fract_YN Else cmdInsert.Parameters("@P16").Value = DBNull.Value
            If e.Prompt_For_Price_YN <> String.Empty Then cmdInsert.Parameters("@P17").Value = e.Prompt_For_Price_YN Else cmdInsert.Parameters("@P17").Value = DBNull.Value
            If e.POS_Discountable_YN <> String.Empty Then cmdInsert.Parameters("@P18").Value = e.POS_Discountable_YN Else cmdInsert.Parameters("@P18").Value = DBNull.Value
            If e.Variable_Weight_YN <> String.Empty Then cmdInsert.Parameters("@P19").Value = e.Variable_Weight_YN Else cmdInsert.Parameters("@P19").Value = DBNull.Value
            If e.Food_Stamps_YN <> String.Empty Then cmdInsert.Parameters("@P20").Value = e.Food_Stamps_YN Else cmdInsert.Parameters("@P20").Value = DBNull.Value
            If e.Rain_Check_YN <> String.Empty Then cmdInsert.Parameters("@P21").Value = e.Rain_Check_YN Else cmdInsert.Parameters("@P21").Value = DBNull.Value
            If e.Creat_BY <> String.Empty Then cmdInsert.Parameters("@P22").Value = e.Creat_BY Else cmdInsert.Parameters("@P22").Value = DBNull.Value
            If e.Activ_YN <> String.Empty Then cmdInsert.Parameters("@P23").Value = e.Activ_YN Else cmdInsert.Parameters("@P23").Value = DBNull.Value
            If e.UPC_TX <> String.Empty Then cmdInsert.Parameters("@P24").Value = e.UPC_TX Else cmdInsert.Parameters("@P24").Value = DBNull.Value
            If e.Color <> String.Empty Then cmdInsert.Parameters("@P25").Value = e.Color Else cmdInsert.Parameters("@P25").Value = DBNull.Value
            If e.ItemType <> String.Empty Then cmdInsert.Parameters("@P26").Value = e.ItemType Else cmdInsert.Parameters("@P26").Value = DBNull.Value
            If e.Dept <> String.Empty Then cmdInsert.Parameters("@P27").Value = e.Dept Else cmdInsert.Parameters("@P27").Value = DBNull.Value
            If e.Category <> String.Empty Then cmdInsert.Parameters("@P28").Value = e.Category Else cmdInsert.Parameters("@P28").Value = DBNull.Value
            If e.Sub_Category <> String.Empty Then cmdInsert.Parameters("@P29").Value = e.Sub_Category Else cmdInsert.Parameters("@P29").Value = DBNull.Value
            ' Numeric amounts such as prices are bound from the Nullable directly, with no
            ' rounding or formatting here. How the number is stored depends on the column and the
            ' SQLite provider.
            If e.Reg_Price_NR.HasValue Then cmdInsert.Parameters("@P30").Value = e.Reg_Price_NR Else cmdInsert.Parameters("@P30").Value = DBNull.Value
            If e.Amnt_NR.HasValue Then cmdInsert.Parameters("@P31").Value = e.Amnt_NR Else cmdInsert.Parameters("@P31").Value = DBNull.Value
            ' Date fields use the same HasValue test, so an item with no price change date writes
            ' NULL rather than a default date.
            If e.PriceChange_DT.HasValue Then cmdInsert.Parameters("@P32").Value = e.PriceChange_DT Else cmdInsert.Parameters("@P32").Value = DBNull.Value
            If e.PriceEnd_DT.HasValue Then cmdInsert.Parameters("@P33").Value = e.PriceEnd_DT Else cmdInsert.Parameters("@P33").Value = DBNull.Value
            If e.Mix_Name_TX <> String.Empty Then cmdInsert.Parameters("@P34").Value = e.Mix_Name_TX Else cmdInsert.Parameters("@P34").Value = DBNull.Value
            If e.UPC <> String.Empty Then cmdInsert.Parameters("@P35").Value = e.UPC Else cmdInsert.Parameters("@P35").Value = DBNull.Value
            If e.PLU <> String.Empty Then cmdInsert.Parameters("@P36").Value = e.PLU Else cmdInsert.Parameters("@P36").Value = DBNull.Value
            If e.AutoSku <> String.Empty Then cmdInsert.Parameters("@P37").Value = e.AutoSku Else cmdInsert.Parameters("@P37").Value = DBNull.Value
            If e.Ref_Custom_ID.HasValue Then cmdInsert.Parameters("@P38").Value = e.Ref_Custom_ID Else cmdInsert.Parameters("@P38").Value = DBNull.Value
            If e.Custom <> String.Empty Then cmdInsert.Parameters("@P39").Value = e.Custom Else cmdInsert.Parameters("@P39").Value = DBNull.Value
            If e.Unit_Name_TX <> String.Empty Then cmdInsert.Parameters("@P40").Value = e.Unit_Name_TX Else cmdInsert.Parameters("@P40").Value = DBNull.Value
            If e.Mfg_Type_Name_TX <> String.Empty Then cmdInsert.Parameters("@P41").Value = e.Mfg_Type_Name_TX Else cmdInsert.Parameters("@P41").Value = DBNull.Value
            If e.Mfg_Type_CD <> String.Empty Then cmdInsert.Parameters("@P42").Value = e.Mfg_Type_CD Else cmdInsert.Parameters("@P42").Value = DBNull.Value
            If e.Deposit_Item_ID.HasValue Then cmdInsert.Parameters("@P43").Value = e.Deposit_Item_ID Else cmdInsert.Parameters("@P43").Value = DBNull.Value
            If e.Tax1_ID.HasValue Then cmdInsert.Parameters("@P44").Value = e.Tax1_ID Else cmdInsert.Parameters("@P44").Value = DBNull.Value
            If e.Tax2_ID.HasValue Then cmdInsert.Parameters("@P45").Value = e.Tax2_ID Else cmdInsert.Parameters("@P45").Value = DBNull.Value
            ' The wrapped tare weight is nullable and tested with HasValue, unlike the unwrapped
            ' tare on the next line.
            If e.Tax3_ID.HasValue Then cmdInsert.Parameters("@P46").Value = e.Tax3_ID Else cmdInsert.Parameters("@P46").Value = DBNull.Value
            If e.Deposit_Item_Name_TX <> String.Empty Then cmdInsert.Parameters("@P47").Value = e.Deposit_Item_Name_TX Else cmdInsert.Parameters("@P47").Value = DBNull.Value
            If e.Inventory_Qty_NR.HasValue Then cmdInsert.Parameters("@P48").Value = e.Inventory_Qty_NR Else cmdInsert.Parameters("@P48").Value = DBNull.Value
            If e.Average_Margin_Cost_NR.HasValue Then cmdInsert.Parameters("@P49").Value = e.Average_Margin_Cost_NR Else cmdInsert.Parameters("@P49").Value = DBNull.Value
            If e.Catalog_Margin_Cost_NR.HasValue Then cmdInsert.Parameters("@P50").Value = e.Catalog_Margin_Cost_NR Else cmdInsert.Parameters("@P50").Value = DBNull.Value
            If e.Discontinued_YN <> String.Empty Then cmdInsert.Parameters("@P51").Value = e.Discontinued_YN Else cmdInsert.Parameters("@P51").Value = DBNull.Value
            If e.TransmitToScale_YN <> String.Empty Then cmdInsert.Parameters("@P52").Value = e.TransmitToScale_YN Else cmdInsert.Parameters("@P52").Value = DBNull.Value
            If e.CalculateQtyFromPrice_YN <> String.Empty Then cmdInsert.Parameters("@P53").Value = e.CalculateQtyFromPrice_YN Else cmdInsert.Parameters("@P53").Value = DBNull.Value
            If e.SendSpecialPrices_YN <> String.Empty Then cmdInsert.Parameters("@P54").Value = e.SendSpecialPrices_YN Else cmdInsert.Parameters("@P54").Value = DBNull.Value
            If e.PLU_TX <> String.Empty Then cmdInsert.Parameters("@P55").Value = e.PLU_TX Else cmdInsert.Parameters("@P55").Value = DBNull.Value
            If e.Override_Desc_YN <> String.Empty Then cmdInsert.Parameters("@P56").Value = e.Override_Desc_YN Else cmdInsert.Parameters("@P56").Value = DBNull.Value
            If e.Scale_Desc_TX <> String.Empty Then cmdInsert.Parameters("@P57").Value = e.Scale_Desc_TX Else cmdInsert.Parameters("@P57").Value = DBNull.Value
            If e.Wrapped_Tare_Wght_NR.HasValue Then cmdInsert.Parameters("@P58").Value = e.Wrapped_Tare_Wght_NR Else cmdInsert.Parameters("@P58").Value = DBNull.Value
            ' This value is tested against String.Empty, so it is handled as text: an empty
            ' string, not a missing number, is what produces NULL in @P59.
            If e.Unwrapped_Tare_Wght_NR <> String.Empty Then cmdInsert.Parameters("@P59").Value = e.Unwrapped_Tare_Wght_NR Else cmdInsert.Parameters("@P59").Value = DBNull.Value
            If e.Ingredients_TX <> String.Empty Then cmdInsert.Parameters("@P60").Value = e.Ingredients_TX Else cmdInsert.Parameters("@P60").Value = DBNull.Value
            If e.Ingredients_ID.HasValue Then cmdInsert.Parameters("@P61").Value = e.Ingredients_ID Else cmdInsert.Parameters("@P61").Value = DBNull.Value
            If e.Shelf_Life_TX <> String.Empty Then cmdInsert.Parameters("@P62").Value = e.Shelf_Life_TX Else cmdInsert.Parameters("@P62").Value = DBNull.Value
            If e.Product_Life_TX <> String.Empty Then cmdInsert.Parameters("@P63").Value = e.Product_Life_TX Else cmdInsert.Parameters("@P63").Value = DBNull.Value
            If e.Dept_Num_ID.HasValue Then cmdInsert.Parameters("@P64").Value = e.Dept_Num_ID Else cmdInsert.Parameters("@P64").Value = DBNull.Value
            ' Numeric margin and cost values follow the nullable pattern, so a margin of 0 is
            ' stored as 0, and only a missing margin becomes NULL.
            If e.Target_Margin_NR.HasValue Then cmdInsert.Parameters("@P65").Value = e.Target_Margin_NR Else cmdInsert.Parameters("@P65").Value = DBNull.Value
            If e.Store_Ingredients_TX <> String.Empty Then cmdInsert.Parameters("@P66").Value = e.Store_Ingredients_TX Else cmdInsert.Parameters("@P66").Value = DBNull.Value
            If e.Store_Name_TX <> String.Empty Then cmdInsert.Parameters("@P67").Value = e.Store_Name_TX Else cmdInsert.Parameters("@P67").Value = DBNull.Value
            If e.No_Name_Overwrite_YN <> String.Empty Then cmdInsert.Parameters("@P68").Value = e.No_Name_Overwrite_YN Else cmdInsert.Parameters("@P68").Value = DBNull.Value
            If e.No_Ingredients_Overwrite_YN <> String.Empty Then cmdInsert.Parameters("@P69").Value = e.No_Ingredients_Overwrite_YN Else cmdInsert.Parameters("@P69").Value = DBNull.Value
            If e.Label_Format_TX <> String.Empty Then cmdInsert.Parameters("@P70").Value = e.Label_Format_TX Else cmdInsert.Parameters("@P70").Value = DBNull.Value
            If e.Force_Tare_YN <> String.Empty Then cmdInsert.Parameters("@P71").Value = e.Force_Tare_YN Else cmdInsert.Parameters("@P71").Value = DBNull.Value
            If e.Product_Group_TX <> String.Empty Then cmdInsert.Parameters("@P72").Value = e.Product_Group_TX Else cmdInsert.Parameters("@P72").Value = DBNull.Value
            If e.Update_Base_Case_Costs_YN <> String.Empty Then cmdInsert.Parameters("@P73").Value = e.Update_Base_Case_Costs_YN Else cmdInsert.Parameters("@P73").Value = DBNull.Value
            If e.Auto_Update_Cost_YN <> String.Empty Then cmdInsert.Parameters("@P74").Value = e.Auto_Update_Cost_YN Else cmdInsert.Parameters("@P74").Value = DBNull.Value
            If e.Web_Item_YN <> String.Empty Then cmdInsert.Parameters("@P75").Value = e.Web_Item_YN Else cmdInsert.Parameters("@P75").Value = DBNull.Value
            If e.Ref_Web_Category_ID.HasValue Then cmdInsert.Parameters("@P76").Value = e.Ref_Web_Category_ID Else cmdInsert.Parameters("@P76").Value = DBNull.Value
            ' This is the last parameter. Any column added to the insert needs a new @P78 binding
            ' here, and its name must match the name used in cmdInsert's text, or the command will
            ' not receive the value.
            If e.Prompt_For_Description_YN <> String.Empty Then cmdInsert.Parameters("@P77").Value = e.Prompt_For_Description_YN Else cmdInsert.Parameters("@P77").Value = DBNull.Value

            ' Runs the insert with the values just bound for this item. The connection stays open
            ' between iterations, because closing happens only in the Finally block after the
            ' loop.
            executeCRUD(cmdInsert, Me.dl)
        Next

        Finally
            ' Closed after the last item, or when an insert fails, so the whole batch runs on the
            ' connection that was opened before the loop.
            CloseConn(Me.dl)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row from the Item table, with no filter. Together with ForceInsert, this lets
    ''' the table be emptied and then refilled. Each method opens and closes the connection on its
    ''' own, so the two calls are not joined into one unit of work here.
    ''' </summary>
    Public Sub DeleteAll()
        ' Unlike cmdInsert, this command is built for each call, and the Using block disposes it
        ' when the method exits, whether it exits normally or through an exception.
        Using cmdDelAll As SQLiteCommand = New SQLiteCommand()

        cmdDelAll.CommandText = "delete from [Item]"
        ' The command is attached to the connection from Me.dl.GetConn() before that connection is
        ' opened on the next line, so it runs on the same connection that OpenConn prepares.
        cmdDelAll.Connection = Me.dl.GetConn()

        ' Opening happens outside the Try, so a failure to open skips CloseConn, while a failure
        ' in the delete itself still closes the connection.
        OpenConn(Me.dl)
        Try
            ' The delete runs through the same executeCRUD helper as the inserts. On an empty
            ' table it simply removes nothing.
            executeCRUD(cmdDelAll, Me.dl)
        Finally
            CloseConn(Me.dl)
        End Try
        End Using
    End Sub


End Class
