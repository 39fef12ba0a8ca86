' Loads LocalItem objects from query results read through a DbDataReader. LoadLocalItems fills a
' LocalItemCollection with one new item per row, using the collection's own query and filling in
' this class's select list and grouping only where the query has none. ReReadRow refreshes a
' single existing item by running the reusable cmdReReadRow command keyed on its Item_ID. Both
' methods read the result's column names from the reader's schema once per query, then pass them
' to LoadObjectData, which copies each recognised column into a property or sets that property to
' Nothing. In both, DataReaderComplete receives the reader and command from a Finally block.
Imports GalriVik
Imports System.Data.Common
Imports System.Data.SQLite

Partial Friend Class daoLocalItem
    Inherits BaseQuery

    ''' <summary>
    ''' Fills the collection from its own query. Any defaults copied in below are written back into
    ''' c.Query.DataQuery and stay there, so a later call on the same collection sees them as the
    ''' caller's own values.
    ''' </summary>
    Public Sub LoadLocalItems(ByVal c As LocalItemCollection)
        Dim g As New SqliteQueryGenerator
        ' Only an empty select list is replaced. A caller's own list is kept as given, which is
        ' why LoadObjectData checks for every column before reading it.
        If c.Query.DataQuery.SelectStr = String.Empty Then
            c.Query.DataQuery.SelectStr = Me.SelectStr
        End If
        ' The default grouping is copied only when the query has none and this class has one. If
        ' both are empty, the query keeps its empty GroupBy and the generated SQL has no grouping.
        If c.Query.DataQuery.GroupBy = String.Empty And Me.GroupBy <> String.Empty Then
            c.Query.DataQuery.GroupBy = Me.GroupBy
        End If
        ' The command is generated only after the defaults are written back, so the SQL includes
        ' them.
        Dim cmd As DbCommand = g.GetCommand(c.Query.DataQuery)
        cmd.Connection = dl.GetConn()
        ' The reader is opened before the Try, so the Finally below covers reading the schema and
        ' the rows, not the opening itself.
        Dim dr As DbDataReader = getDataReader(cmd, dl)
        Try
        ' The schema table holds one row per result column. Its ColumnName values are upper-cased
        ' and matched against the upper-case names in LoadObjectData; for example, a column
        ' returned as "Name_Tx" is stored as "NAME_TX" and is then found.
        Dim tbl As DataTable = dr.GetSchemaTable()
        Dim cols As New List(Of String)
        For Each row As DataRow In tbl.Rows
            cols.Add(row("ColumnName").ToUpper)
        Next
        ' When the query returns no rows, no item is created and the collection gets nothing from
        ' this call.
        Do While dr.Read
            ' Each row gets its own new item from the collection, filled in place by
            ' LoadObjectData.
            Dim v As LocalItem = c.NewLocalItem(False)
            LoadObjectData(dr, v, cols)
        Loop
        Finally
        ' Runs once after the last row, or when a row fails, for the reader and the command that were opened above.
        DataReaderComplete(dr, cmd)
        End Try
    End Sub
    Public Sub ReReadRow(ByVal v As LocalItem)
        ' The item's current Item_ID is the only key sent, so it must already be set to the row
        ' being refreshed.
        cmdReReadRow.Parameters("@P1").Value = v.Item_ID
        Dim dr As DbDataReader = getDataReader(cmdReReadRow, dl)
        Try
        ' The column list is built from this command's result, so it can differ from the list a
        ' collection query produced.
        Dim tbl As DataTable = dr.GetSchemaTable()
        Dim cols As New List(Of String)
        For Each row As DataRow In tbl.Rows
            cols.Add(row("ColumnName").ToUpper)
        Next
        ' Every matching row is loaded into the same item, so if several rows match, the last
        ' one's values remain. If no row matches, the item is left exactly as it was, with no
        ' StartDataLoad or AcceptChanges call.
        Do While dr.Read
            LoadObjectData(dr, v, cols)
        Loop
        Finally
        ' This runs even if the schema read or a row load throws, so the reusable command is
        ' always passed back with its reader.
        DataReaderComplete(dr, cmdReReadRow)
        End Try
    End Sub
    ''' <summary>
    ''' Copies one reader row into an item. A property is set from its column only when the column
    ''' is in cols and the value is not DBNull. Otherwise it is set to Nothing, so a narrower select
    ''' list clears the properties it omits instead of keeping earlier values. This matters when
    ''' ReReadRow overwrites an item. Numbers go through CDec, flags and text through CStr, and
    ''' timestamps through CDate.
    ''' </summary>
    Private Sub LoadObjectData(ByVal dr As DbDataReader, ByVal v As LocalItem, ByVal cols As List(Of String))
        ' All the assignments fall between StartDataLoad and EndDataLoad, and AcceptChanges comes
        ' last, once the item holds every value from the row.
        v.StartDataLoad()
        Dim schemaTable As DataTable = dr.GetSchemaTable()
        ' AndAlso stops before dr("ITEM_ID") is read when the column is absent, so a select list
        ' without this column never looks it up in the reader. Assigning Nothing gives the
        ' property type's default, such as 0 for a plain Decimal or no value for a nullable one.
        If cols.Contains("ITEM_ID") AndAlso dr("ITEM_ID") IsNot DBNull.Value Then
            v.Item_ID = CDec(dr("ITEM_ID"))
        Else
            v.Item_ID = Nothing
        End If
        ' Text columns go through CStr, so a non-text value stored in the column is converted to
        ' its string form rather than rejected.
        If cols.Contains("NAME_TX") AndAlso dr("NAME_TX") IsNot DBNull.Value Then
            v.Name_TX = CStr(dr("NAME_TX"))
        Else
            v.Name_TX = Nothing
        End If
        If cols.Contains("DESC_TX") AndAlso dr("DESC_TX") IsNot DBNull.Value Then
            v.Desc_TX = CStr(dr("DESC_TX"))
        Else
            v.Desc_TX = Nothing
        End If
        ' The department, category and sub-category IDs here are separate from the DEPT, CATEGORY
        ' and SUB_CATEGORY text columns further down. A query can supply either kind, both or
        ' neither, and each maps to its own property.
        If cols.Contains("DEPT_ID") AndAlso dr("DEPT_ID") IsNot DBNull.Value Then
            v.Dept_ID = CDec(dr("DEPT_ID"))
        Else
            v.Dept_ID = Nothing
        End If
        If cols.Contains("CATEGORY_ID") AndAlso dr("CATEGORY_ID") IsNot DBNull.Value Then
            v.Category_ID = CDec(dr("CATEGORY_ID"))
        Else
            v.Category_ID = Nothing
        End If
        If cols.Contains("SUB_CATEGORY_ID") AndAlso dr("SUB_CATEGORY_ID") IsNot DBNull.Value Then
            v.Sub_Category_ID = CDec(dr("SUB_CATEGORY_ID"))
        Else
            v.Sub_Category_ID = Nothing
        End If
        If cols.Contains("STYLE_TX") AndAlso dr("STYLE_TX") IsNot DBNull.Value Then
            v.Style_TX = CStr(dr("STYLE_TX"))
        Else
            v.Style_TX = Nothing
        End If
        If cols.Contains("SIZE_TX") AndAlso dr("SIZE_TX") IsNot DBNull.Value Then
            v.Size_TX = CStr(dr("SIZE_TX"))
        Else
            v.Size_TX = Nothing
        End If
        If cols.Contains("REF_UNIT_CD") AndAlso dr("REF_UNIT_CD") IsNot DBNull.Value Then
            v.Ref_Unit_CD = CStr(dr("REF_UNIT_CD"))
        Else
            v.Ref_Unit_CD = Nothing
        End If
        If cols.Contains("COLOR_ID") AndAlso dr("COLOR_ID") IsNot DBNull.Value Then
            v.Color_ID = CDec(dr("COLOR_ID"))
        Else
            v.Color_ID = Nothing
        End If
        If cols.Contains("MFG_ID") AndAlso dr("MFG_ID") IsNot DBNull.Value Then
            v.Mfg_ID = CDec(dr("MFG_ID"))
        Else
            v.Mfg_ID = Nothing
        End If
        If cols.Contains("VENDOR_NAME_TX") AndAlso dr("VENDOR_NAME_TX") IsNot DBNull.Value Then
            v.Vendor_Name_TX = CStr(dr("VENDOR_NAME_TX"))
        Else
            v.Vendor_Name_TX = Nothing
        End If
        If cols.Contains("REF_ITEM_CD") AndAlso dr("REF_ITEM_CD") IsNot DBNull.Value Then
            v.Ref_Item_CD = CStr(dr("REF_ITEM_CD"))
        Else
            v.Ref_Item_CD = Nothing
        End If
        If cols.Contains("IMAGE_URL_TX") AndAlso dr("IMAGE_URL_TX") IsNot DBNull.Value Then
            v.Image_Url_TX = CStr(dr("IMAGE_URL_TX"))
        Else
            v.Image_Url_TX = Nothing
        End If
        ' The _YN columns are read as strings and stored unchanged. No value is checked or
        ' normalised here, so whatever text the column holds reaches the property.
        If cols.Contains("TAX_YN") AndAlso dr("TAX_YN") IsNot DBNull.Value Then
            v.Tax_YN = CStr(dr("TAX_YN"))
        Else
            v.Tax_YN = Nothing
        End If
        If cols.Contains("FRACT_YN") AndAlso dr("FRACT_YN") IsNot DBNull.Value Then
            v.Fract_YN = CStr(dr("FRACT_YN"))
        Else
            v.Fract_YN = Nothing
        End If
        If cols.Contains("PROMPT_FOR_PRICE_YN") AndAlso dr("PROMPT_FOR_PRICE_YN") IsNot DBNull.Value Then
            v.Prompt_For_Price_YN = CStr(dr("PROMPT_FOR_PRICE_YN"))
        Else
            v.Prompt_For_Price_YN = Nothing
        End If
        If cols.Contains("POS_DISCOUNTABLE_YN") AndAlso dr("POS_DISCOUNTABLE_YN") IsNot DBNull.Value Then
            v.POS_Discountable_YN = CStr(dr("POS_DISCOUNTABLE_YN"))
        Else
            v.POS_Discountable_YN = Nothing
        End If
        If cols.Contains("VARIABLE_WEIGHT_YN") AndAlso dr("VARIABLE_WEIGHT_YN") IsNot DBNull.Value Then
            v.Variable_Weight_YN = CStr(dr("VARIABLE_WEIGHT_YN"))
        Else
            v.Variable_Weight_YN = Nothing
        End If
        If cols.Contains("FOOD_STAMPS_YN") AndAlso dr("FOOD_STAMPS_YN") IsNot DBNull.Value Then
            v.Food_Stamps_YN = CStr(dr("FOOD_STAMPS_YN"))
        Else
            v.Food_Stamps_YN = Nothing
        End If
        If cols.Contains("RAIN_CHECK_YN") AndAlso dr("RAIN_CHECK_YN") IsNot DBNull.Value Then
            v.Rain_Check_YN = CStr(dr("RAIN_CHECK_YN"))
        Else
            v.Rain_Check_YN = Nothing
        End If
        If cols.Contains("CREAT_BY") AndAlso dr("CREAT_BY") IsNot DBNull.Value Then
            v.Creat_BY = CStr(dr("CREAT_BY"))
        Else
            v.Creat_BY = Nothing
        End If
        ' CDate accepts a date value from the reader or a string it can parse in the current
        ' culture. A string it cannot parse throws, and that exception propagates out of
        ' LoadLocalItems or ReReadRow after the Finally block there has run.
        If cols.Contains("CREAT_DT") AndAlso dr("CREAT_DT") IsNot DBNull.Value Then
            v.Creat_DT = CDate(dr("CREAT_DT"))
        Else
            v.Creat_DT = Nothing
        End If
        If cols.Contains("MOD_BY") AndAlso dr("MOD_BY") IsNot DBNull.Value Then
            v.Mod_BY = CStr(dr("MOD_BY"))
        Else
            v.Mod_BY = Nothing
        End If
        If cols.Contains("MOD_DT") AndAlso dr("MOD_DT") IsNot DBNull.Value Then
            v.Mod_DT = CDate(dr("MOD_DT"))
        Else
            v.Mod_DT = Nothing
        End If
        If cols.Contains("ACTIV_YN") AndAlso dr("ACTIV_YN") IsNot DBNull.Value Then
            v.Activ_YN = CStr(dr("ACTIV_YN"))
        Else
            v.Activ_YN = Nothing
        End If
        If cols.Contains("UPC_TX") AndAlso dr("UPC_TX") IsNot DBNull.Value Then
            v.UPC_TX = CStr(dr("UPC_TX"))
        Else
            v.UPC_TX = Nothing
        End If
        ' COLOR and COLOR_ID are different result columns. This text value does not depend on
        ' Color_ID being present.
        If cols.Contains("COLOR") AndAlso dr("COLOR") IsNot DBNull.Value Then
            v.Color = CStr(dr("COLOR"))
        Else
            v.Color = Nothing
        End If
        If cols.Contains("ITEMTYPE") AndAlso dr("ITEMTYPE") IsNot DBNull.Value Then
            v.ItemType = CStr(dr("ITEMTYPE"))
        Else
            v.ItemType = Nothing
        End If
        If cols.Contains("DEPT") AndAlso dr("DEPT") IsNot DBNull.Value Then
            v.Dept = CStr(dr("DEPT"))
        Else
            v.Dept = Nothing
        End If
        If cols.Contains("CATEGORY") AndAlso dr("CATEGORY") IsNot DBNull.Value Then
            v.Category = CStr(dr("CATEGORY"))
        Else
            v.Category = Nothing
        End If
        If cols.Contains("SUB_CATEGORY") AndAlso dr("SUB_CATEGORY") IsNot DBNull.Value Then
            v.Sub_Category = CStr(dr("SUB_CATEGORY"))
        Else
            v.Sub_Category = Nothing
        End If
        ' The price and amount columns go through CDec, so a numeric value of another type, or a
        ' numeric string, is converted to Decimal. A value it cannot convert throws.
        If cols.Contains("REG_PRICE_NR") AndAlso dr("REG_PRICE_NR") IsNot DBNull.Value Then
            v.Reg_Price_NR = CDec(dr("REG_PRICE_NR"))
        Else
            v.Reg_Price_NR = Nothing
        End If
        If cols.Contains("AMNT_NR") AndAlso dr("AMNT_NR") IsNot DBNull.Value Then
            v.Amnt_NR = CDec(dr("AMNT_NR"))
        Else
            v.Amnt_NR = Nothing
        End If
        If cols.Contains("PRICECHANGE_DT") AndAlso dr("PRICECHANGE_DT") IsNot DBNull.Value Then
            v.PriceChange_DT = CDate(dr("PRICECHANGE_DT"))
        Else
            v.PriceChange_DT = Nothing
        End If
        If cols.Contains("PRICEEND_DT") AndAlso dr("PRICEEND_DT") IsNot DBNull.Value Then
            v.PriceEnd_DT = CDate(dr("PRICEEND_DT"))
        Else
            v.PriceEnd_DT = Nothing
        End If
        If cols.Contains("MIX_NAME_TX") AndAlso dr("MIX_NAME_TX") IsNot DBNull.Value Then
            v.Mix_Name_TX = CStr(dr("MIX_NAME_TX"))
        Else
            v.Mix_Name_TX = Nothing
        End If
        ' UPC and PLU are looked up separately from UPC_TX and PLU_TX. Each column name fills its
        ' own property, so a query returning only one of each pair leaves the other property as
        ' Nothing.
        If cols.Contains("UPC") AndAlso dr("UPC") IsNot DBNull.Value Then
            v.UPC = CStr(dr("UPC"))
        Else
            v.UPC = Nothing
        End If
        If cols.Contains("PLU") AndAlso dr("PLU") IsNot DBNull.Value Then
            v.PLU = CStr(dr("PLU"))
        Else
            v.PLU = Nothing
        End If
        If cols.Contains("AUTOSKU") AndAlso dr("AUTOSKU") IsNot DBNull.Value Then
            v.AutoSku = CStr(dr("AUTOSKU"))
        Else
            v.AutoSku = Nothing
        End If
        ' The custom reference ID and the CUSTOM text are independent columns, and either may be
        ' absent without affecting the other.
        If cols.Contains("REF_CUSTOM_ID") AndAlso dr("REF_CUSTOM_ID") IsNot DBNull.Value Then
            v.Ref_Custom_ID = CDec(dr("REF_CUSTOM_ID"))
        Else
            v.Ref_Custom_ID = Nothing
        End If
        If cols.Contains("CUSTOM") AndAlso dr("CUSTOM") IsNot DBNull.Value Then
            v.Custom = CStr(dr("CUSTOM"))
        Else
            v.Custom = Nothing
        End If
        If cols.Contains("UNIT_NAME_TX") AndAlso dr("UNIT_NAME_TX") IsNot DBNull.Value Then
            v.Unit_Name_TX = CStr(dr("UNIT_NAME_TX"))
        Else
            v.Unit_Name_TX = Nothing
        End If
        If cols.Contains("MFG_TYPE_NAME_TX") AndAlso dr("MFG_TYPE_NAME_TX") IsNot DBNull.Value Then
            v.Mfg_Type_Name_TX = CStr(dr("MFG_TYPE_NAME_TX"))
        Else
            v.Mfg_Type_Name_TX = Nothing
        End If
        If cols.Contains("MFG_TYPE_CD") AndAlso dr("MFG_TYPE_CD") IsNot DBNull.Value Then
            v.Mfg_Type_CD = CStr(dr("MFG_TYPE_CD"))
        Else
            v.Mfg_Type_CD = Nothing
        End If
        If cols.Contains("DEPOSIT_ITEM_ID") AndAlso dr("DEPOSIT_ITEM_ID") IsNot DBNull.Value Then
            v.Deposit_Item_ID = CDec(dr("DEPOSIT_ITEM_ID"))
        Else
            v.Deposit_Item_ID = Nothing
        End If
        ' Each of the three tax IDs is loaded on its own. A row can carry any subset of them, and
        ' the missing ones become Nothing.
        If cols.Contains("TAX1_ID") AndAlso dr("TAX1_ID") IsNot DBNull.Value Then
            v.Tax1_ID = CDec(dr("TAX1_ID"))
        Else
            v.Tax1_ID = Nothing
        End If
        If cols.Contains("TAX2_ID") AndAlso dr("TAX2_ID") IsNot DBNull.Value Then
            v.Tax2_ID = CDec(dr("TAX2_ID"))
        Else
            v.Tax2_ID = Nothing
        End If
        If cols.Contains("TAX3_ID") AndAlso dr("TAX3_ID") IsNot DBNull.Value Then
            v.Tax3_ID = CDec(dr("TAX3_ID"))
        Else
            v.Tax3_ID = Nothing
        End If
        If cols.Contains("DEPOSIT_ITEM_NAME_TX") AndAlso dr("DEPOSIT_ITEM_NAME_TX") IsNot DBNull.Value Then
            v.Deposit_Item_Name_TX = CStr(dr("DEPOSIT_ITEM_NAME_TX"))
        Else
            v.Deposit_Item_Name_TX = Nothing
        End If
        ' Inventory and cost figures are taken as stored. An absent or NULL value becomes Nothing
        ' rather than being calculated.
        If cols.Contains("INVENTORY_QTY_NR") AndAlso dr("INVENTORY_QTY_NR") IsNot DBNull.Value Then
            v.Inventory_Qty_NR = CDec(dr("INVENTORY_QTY_NR"))
        Else
            v.Inventory_Qty_NR = Nothing
        End If
        If cols.Contains("AVERAGE_MARGIN_COST_NR") AndAlso dr("AVERAGE_MARGIN_COST_NR") IsNot DBNull.Value Then
            v.Average_Margin_Cost_NR = CDec(dr("AVERAGE_MARGIN_COST_NR"))
        Else
            v.Average_Margin_Cost_NR = Nothing
        End If
        If cols.Contains("CATALOG_MARGIN_COST_NR") AndAlso dr("CATALOG_MARGIN_COST_NR") IsNot DBNull.Value Then
            v.Catalog_Margin_Cost_NR = CDec(dr("CATALOG_MARGIN_COST_NR"))
        Else
            v.Catalog_Margin_Cost_NR = Nothing
        End If
        If cols.Contains("DISCONTINUED_YN") AndAlso dr("DISCONTINUED_YN") IsNot DBNull.Value Then
            v.Discontinued_YN = CStr(dr("DISCONTINUED_YN"))
        Else
            v.Discontinued_YN = Nothing
        End If
        If cols.Contains("TRANSMITTOSCALE_YN") AndAlso dr("TRANSMITTOSCALE_YN") IsNot DBNull.Value Then
            v.TransmitToScale_YN = CStr(dr("TRANSMITTOSCALE_YN"))
        Else
            v.TransmitToScale_YN = Nothing
        End If
        If cols.Contains("CALCULATEQTYFROMPRICE_YN") AndAlso dr("CALCULATEQTYFROMPRICE_YN") IsNot DBNull.Value Then
            v.CalculateQtyFromPrice_YN = CStr(dr("CALCULATEQTYFROMPRICE_YN"))
        Else
            v.CalculateQtyFromPrice_YN = Nothing
        End If
        If cols.Contains("SENDSPECIALPRICES_YN") AndAlso dr("SENDSPECIALPRICES_YN") IsNot DBNull.Value Then
            v.SendSpecialPrices_YN = CStr(dr("SENDSPECIALPRICES_YN"))
        Else
            v.SendSpecialPrices_YN = Nothing
        End If
        If cols.Contains("PLU_TX") AndAlso dr("PLU_TX") IsNot DBNull.Value Then
            v.PLU_TX = CStr(dr("PLU_TX"))
        Else
            v.PLU_TX = Nothing
        End If
        If cols.Contains("OVERRIDE_DESC_YN") AndAlso dr("OVERRIDE_DESC_YN") IsNot DBNull.Value Then
            v.Override_Desc_YN = CStr(dr("OVERRIDE_DESC_YN"))
        Else
            v.Override_Desc_YN = Nothing
        End If
        If cols.Contains("SCALE_DESC_TX") AndAlso dr("SCALE_DESC_TX") IsNot DBNull.Value Then
            v.Scale_Desc_TX = CStr(dr("SCALE_DESC_TX"))
        Else
            v.Scale_Desc_TX = Nothing
        End If
        If cols.Contains("WRAPPED_TARE_WGHT_NR") AndAlso dr("WRAPPED_TARE_WGHT_NR") IsNot DBNull.Value Then
            v.Wrapped_Tare_Wght_NR = CDec(dr("WRAPPED_TARE_WGHT_NR"))
        Else
            v.Wrapped_Tare_Wght_NR = Nothing
        End If
        If cols.Contains("UNWRAPPED_TARE_WGHT_NR") AndAlso dr("UNWRAPPED_TARE_WGHT_NR") IsNot DBNull.Value Then
            v.Unwrapped_Tare_Wght_NR = CStr(dr("UNWRAPPED_TARE_WGHT_NR"))
        Else
            v.Unwrapped_Tare_Wght_NR = Nothing
        End If
        If cols.Contains("INGREDIENTS_TX") AndAlso dr("INGREDIENTS_TX") IsNot DBNull.Value Then
            v.Ingredients_TX = CStr(dr("INGREDIENTS_TX"))
        Else
            v.Ingredients_TX = Nothing
        End If
        If cols.Contains("INGREDIENTS_ID") AndAlso dr("INGREDIENTS_ID") IsNot DBNull.Value Then
            v.Ingredients_ID = CDec(dr("INGREDIENTS_ID"))
        Else
            v.Ingredients_ID = Nothing
        End If
        If cols.Contains("SHELF_LIFE_TX") AndAlso dr("SHELF_LIFE_TX") IsNot DBNull.Value Then
            v.Shelf_Life_TX = CStr(dr("SHELF_LIFE_TX"))
        Else
            v.Shelf_Life_TX = Nothing
        End If
        If cols.Contains("PRODUCT_LIFE_TX") AndAlso dr("PRODUCT_LIFE_TX") IsNot DBNull.Value Then
            v.Product_Life_TX = CStr(dr("PRODUCT_LIFE_TX"))
        Else
            v.Product_Life_TX = Nothing
        End If
        ' DEPT_NUM_ID is a different column from DEPT_ID and fills a different property.
        If cols.Contains("DEPT_NUM_ID") AndAlso dr("DEPT_NUM_ID") IsNot DBNull.Value Then
            v.Dept_Num_ID = CDec(dr("DEPT_NUM_ID"))
        Else
            v.Dept_Num_ID = Nothing
        End If
        If cols.Contains("TARGET_MARGIN_NR") AndAlso dr("TARGET_MARGIN_NR") IsNot DBNull.Value Then
            v.Target_Margin_NR = CDec(dr("TARGET_MARGIN_NR"))
        Else
            v.Target_Margin_NR = Nothing
        End If
        If cols.Contains("STORE_INGREDIENTS_TX") AndAlso dr("STORE_INGREDIENTS_TX") IsNot DBNull.Value Then
            v.Store_Ingredients_TX = CStr(dr("STORE_INGREDIENTS_TX"))
        Else
            v.Store_Ingredients_TX = Nothing
        End If
        If cols.Contains("STORE_NAME_TX") AndAlso dr("STORE_NAME_TX") IsNot DBNull.Value Then
            v.Store_Name_TX = CStr(dr("STORE_NAME_TX"))
        Else
            v.Store_Name_TX = Nothing
        End If
        ' The overwrite flags are loaded like the other _YN columns. Nothing here acts on their
        ' values.
        If cols.Contains("NO_NAME_OVERWRITE_YN") AndAlso dr("NO_NAME_OVERWRITE_YN") IsNot DBNull.Value Then
            v.No_Name_Overwrite_YN = CStr(dr("NO_NAME_OVERWRITE_YN"))
        Else
            v.No_Name_Overwrite_YN = Nothing
        End If
        If cols.Contains("NO_INGREDIENTS_OVERWRITE_YN") AndAlso dr("NO_INGREDIENTS_OVERWRITE_YN") IsNot DBNull.Value Then
            v.No_Ingredients_Overwrite_YN = CStr(dr("NO_INGREDIENTS_OVERWRITE_YN"))
        Else
            v.No_Ingredients_Overwrite_YN = Nothing
        End If
        If cols.Contains("LABEL_FORMAT_TX") AndAlso dr("LABEL_FORMAT_TX") IsNot DBNull.Value Then
            v.Label_Format_TX = CStr(dr("LABEL_FORMAT_TX"))
        Else
            v.Label_Format_TX = Nothing
        End If
        If cols.Contains("FORCE_TARE_YN") AndAlso dr("FORCE_TARE_YN") IsNot DBNull.Value Then
            v.Force_Tare_YN = CStr(dr("FORCE_TARE_YN"))
        Else
            v.Force_Tare_YN = Nothing
        End If
        If cols.Contains("PRODUCT_GROUP_TX") AndAlso dr("PRODUCT_GROUP_TX") IsNot DBNull.Value Then
            v.Product_Group_TX = CStr(dr("PRODUCT_GROUP_TX"))
        Else
            v.Product_Group_TX = Nothing
        End If
        If cols.Contains("UPDATE_BASE_CASE_COSTS_YN") AndAlso dr("UPDATE_BASE_CASE_COSTS_YN") IsNot DBNull.Value Then
            v.Update_Base_Case_Costs_YN = CStr(dr("UPDATE_BASE_CASE_COSTS_YN"))
        Else
            v.Update_Base_Case_Costs_YN = Nothing
        End If
        If cols.Contains("AUTO_UPDATE_COST_YN") AndAlso dr("AUTO_UPDATE_COST_YN") IsNot DBNull.Value Then
            v.Auto_Update_Cost_YN = CStr(dr("AUTO_UPDATE_COST_YN"))
        Else
            v.Auto_Update_Cost_YN = Nothing
        End If
        If cols.Contains("WEB_ITEM_YN") AndAlso dr("WEB_ITEM_YN") IsNot DBNull.Value Then
            v.Web_Item_YN = CStr(dr("WEB_ITEM_YN"))
        Else
            v.Web_Item_YN = Nothing
        End If
        ' The web category ID follows the same rule as the other numeric IDs: present and non-NULL
        ' gives a Decimal, and anything else gives Nothing.
        If cols.Contains("REF_WEB_CATEGORY_ID") AndAlso dr("REF_WEB_CATEGORY_ID") IsNot DBNull.Value Then
            v.Ref_Web_Category_ID = CDec(dr("REF_WEB_CATEGORY_ID"))
        Else
            v.Ref_Web_Category_ID = Nothing
        End If
        ' This is the last column mapped. A result column with a name not listed in this method is
        ' ignored.
        If cols.Contains("PROMPT_FOR_DESCRIPTION_YN") AndAlso dr("PROMPT_FOR_DESCRIPTION_YN") IsNot DBNull.Value Then
            v.Prompt_For_Description_YN = CStr(dr("PROMPT_FOR_DESCRIPTION_YN"))
        Else
            v.Prompt_For_Description_YN = Nothing
        End If
        ' EndDataLoad runs only after every property has been assigned. If a conversion above
        ' throws, neither it nor AcceptChanges is reached for this item.
        v.EndDataLoad()
        v.AcceptChanges()
    End Sub
End Class
