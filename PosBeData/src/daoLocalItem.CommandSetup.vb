Imports GalriVik
Imports System.Data.SQLite

Partial Friend Class daoLocalItem
    Inherits BaseQuery

#Region "Queries Setup"

    ''' <summary>
    ''' This prepares all commands for the Item table once, bound to the connection source passed
    ''' in. Callers only fill parameters and execute.
    ''' </summary>
    Public Sub New(ByVal cDl As IDBConn)
        ' The base constructor runs before any command object exists. Nothing in this constructor
        ' executes a command, so the database is touched only when a caller later runs one of the
        ' six commands built below.
        MyBase.New()
        ' Unlike the other five commands, cmdSelect gets neither command text nor parameters in
        ' this constructor; it only receives a connection at the end, while SelectStr is kept as a
        ' separate string.
        cmdSelect = New SQLite.SQLiteCommand()
        cmdInsert = New SQLite.SQLiteCommand()
        cmdUpdate = New SQLite.SQLiteCommand()
        cmdDelete = New SQLite.SQLiteCommand()
        ' Each command is its own object with its own parameter collection. Values filled into
        ' cmdUpdate are not seen by cmdForceUpdate, so the caller must fill whichever of the two
        ' it actually executes, even though both use the same numbering.
        cmdForceUpdate = New SQLite.SQLiteCommand()
        ' The text of cmdReReadRow is built below by joining SelectStr once. A later change to
        ' SelectStr would not alter this command, so the re-read and the plain select return the
        ' same "*" columns only while SelectStr stays as assigned here.
        cmdReReadRow = New SQLite.SQLiteCommand()
        ' dl keeps the same source object that the six commands take their connections from at the
        ' end of this constructor. The commands themselves hold only those connections, not dl.
        dl = cDl

        ' The select uses "*", so the column order follows the table definition, not the insert or
        ' update lists. Anything reading by position depends on the schema.
        SelectStr = "Select * from [Item]"

        ' Parameter numbers here do not line up with the update commands. @P1 is ITEM_ID, so
        ' insert @Pn equals update @P(n-1) up to CREAT_BY (insert @P22, update @P21). CREAT_DT and
        ' MOD_DT take no parameter, and the update has MOD_BY at @P23, which the insert lacks.
        ' From ACTIV_YN onward, insert @Pn equals update @P(n+1), for example insert @P23 and
        ' update @P24 are both ACTIV_YN.
        cmdInsert.CommandText = " insert into [Item](ITEM_ID,NAME_TX,DESC_TX,DEPT_ID,CATEGORY_ID,SUB_CATEGORY_ID,STYLE_TX,SIZE_TX,REF_UNIT_CD,COLOR_ID,MFG_ID,VENDOR_NAME_TX,REF_ITEM_CD,IMAGE_URL_TX,TAX_YN,FRACT_YN,PROMPT_FOR_PRICE_YN,POS_DISCOUNTABLE_YN,VARIABLE_WEIGHT_YN,FOOD_STAMPS_YN,RAIN_CHECK_YN,CREAT_BY,CREAT_DT,MOD_DT,ACTIV_YN,UPC_TX,COLOR,ITEMTYPE,DEPT,CATEGORY,SUB_CATEGORY,REG_PRICE_NR,AMNT_NR,PRICECHANGE_DT,PRICEEND_DT,MIX_NAME_TX,UPC,PLU,AUTOSKU,REF_CUSTOM_ID,CUSTOM,UNIT_NAME_TX,MFG_TYPE_NAME_TX,MFG_TYPE_CD,DEPOSIT_ITEM_ID,TAX1_ID,TAX2_ID,TAX3_ID,DEPOSIT_ITEM_NAME_TX,INVENTORY_QTY_NR,AVERAGE_MARGIN_COST_NR,CATALOG_MARGIN_COST_NR,DISCONTINUED_YN,TRANSMITTOSCALE_YN,CALCULATEQTYFROMPRICE_YN,SENDSPECIALPRICES_YN,PLU_TX,OVERRIDE_DESC_YN,SCALE_DESC_TX,WRAPPED_TARE_WGHT_NR,UNWRAPPED_TARE_WGHT_NR,INGREDIENTS_TX,INGREDIENTS_ID,SHELF_LIFE_TX,PRODUCT_LIFE_TX,DEPT_NUM_ID,TARGET_MARGIN_NR,STORE_INGREDIENTS_TX,STORE_NAME_TX,NO_NAME_OVERWRITE_YN,NO_INGREDIENTS_OVERWRITE_YN,LABEL_FORMAT_TX,FORCE_TARE_YN,PRODUCT_GROUP_TX,UPDATE_BASE_CASE_COSTS_YN,AUTO_UPDATE_COST_YN,WEB_ITEM_YN,REF_WEB_CATEGORY_ID,PROMPT_FOR_DESCRIPTION_YN)" &
            " values (@P1,@P2,@P3,@P4,@P5,@P6,@P7,@P8,@P9,@P10,@P11,@P12,@P13,@P14,@P15,@P16,@P17,@P18,@P19,@P20,@P21,@P22,DATETIME('now', 'localtime'),DATETIME('now', 'localtime'),@P23,@P24,@P25,@P26,@P27,@P28,@P29,@P30,@P31,@P32,@P33,@P34,@P35,@P36,@P37,@P38,@P39,@P40,@P41,@P42,@P43,@P44,@P45,@P46,@P47,@P48,@P49,@P50,@P51,@P52,@P53,@P54,@P55,@P56,@P57,@P58,@P59,@P60,@P61,@P62,@P63,@P64,@P65,@P66,@P67,@P68,@P69,@P70,@P71,@P72,@P73,@P74,@P75,@P76,@P77)"
        ' Optimistic concurrency: the row changes only if Mod_DT still equals @P80. If another
        ' writer saved it first, no rows are affected and nothing is written, so callers must
        ' check the affected-row count. Mod_DT is compared as stored text, so @P80 should be the
        ' value read back from the row, passed unchanged.
        cmdUpdate.CommandText = "update [Item] set NAME_TX = @P1, DESC_TX = @P2, DEPT_ID = @P3, CATEGORY_ID = @P4, SUB_CATEGORY_ID = @P5, STYLE_TX = @P6, SIZE_TX = @P7, REF_UNIT_CD = @P8, COLOR_ID = @P9, MFG_ID = @P10, VENDOR_NAME_TX = @P11, REF_ITEM_CD = @P12, IMAGE_URL_TX = @P13, TAX_YN = @P14, FRACT_YN = @P15, PROMPT_FOR_PRICE_YN = @P16, POS_DISCOUNTABLE_YN = @P17, VARIABLE_WEIGHT_YN = @P18, FOOD_STAMPS_YN = @P19, RAIN_CHECK_YN = @P20, CREAT_BY = @P21, CREAT_DT = @P22, MOD_BY = @P23, ACTIV_YN = @P24, UPC_TX = @P25, COLOR = @P26, ITEMTYPE = @P27, DEPT = @P28, CATEGORY = @P29, SUB_CATEGORY = @P30, REG_PRICE_NR = @P31, AMNT_NR = @P32, PRICECHANGE_DT = @P33, PRICEEND_DT = @P34, MIX_NAME_TX = @P35, UPC = @P36, PLU = @P37, AUTOSKU = @P38, REF_CUSTOM_ID = @P39, CUSTOM = @P40, UNIT_NAME_TX = @P41, MFG_TYPE_NAME_TX = @P42, MFG_TYPE_CD = @P43, DEPOSIT_ITEM_ID = @P44, TAX1_ID = @P45, TAX2_ID = @P46, TAX3_ID = @P47, DEPOSIT_ITEM_NAME_TX = @P48, INVENTORY_QTY_NR = @P49, AVERAGE_MARGIN_COST_NR = @P50, CATALOG_MARGIN_COST_NR = @P51, DISCONTINUED_YN = @P52, TRANSMITTOSCALE_YN = @P53, CALCULATEQTYFROMPRICE_YN = @P54, SENDSPECIALPRICES_YN = @P55, PLU_TX = @P56, OVERRIDE_DESC_YN = @P57, SCALE_DESC_TX = @P58, WRAPPED_TARE_WGHT_NR = @P59, UNWRAPPED_TARE_WGHT_NR = @P60, INGREDIENTS_TX = @P61, INGREDIENTS_ID = @P62, SHELF_LIFE_TX = @P63, PRODUCT_LIFE_TX = @P64, DEPT_NUM_ID = @P65, TARGET_MARGIN_NR = @P66, STORE_INGREDIENTS_TX = @P67, STORE_NAME_TX = @P68, NO_NAME_OVERWRITE_YN = @P69, NO_INGREDIENTS_OVERWRITE_YN = @P70, LABEL_FORMAT_TX = @P71, FORCE_TARE_YN = @P72, PRODUCT_GROUP_TX = @P73, UPDATE_BASE_CASE_COSTS_YN = @P74, AUTO_UPDATE_COST_YN = @P75, WEB_ITEM_YN = @P76, REF_WEB_CATEGORY_ID = @P77, PROMPT_FOR_DESCRIPTION_YN = @P78, Mod_DT = DATETIME('now', 'localtime') where Item_ID = @P79 And Mod_DT = @P80"
        ' This has the same SET list and numbering as cmdUpdate, so the same filling code can
        ' serve both. It has no Mod_DT condition, so it overwrites the row even if someone else
        ' changed it since it was read, and it takes only 79 parameters. It still stamps a new
        ' Mod_DT, which makes any other reader's copy stale.
        cmdForceUpdate.CommandText = "update [Item] set NAME_TX = @P1, DESC_TX = @P2, DEPT_ID = @P3, CATEGORY_ID = @P4, SUB_CATEGORY_ID = @P5, STYLE_TX = @P6, SIZE_TX = @P7, REF_UNIT_CD = @P8, COLOR_ID = @P9, MFG_ID = @P10, VENDOR_NAME_TX = @P11, REF_ITEM_CD = @P12, IMAGE_URL_TX = @P13, TAX_YN = @P14, FRACT_YN = @P15, PROMPT_FOR_PRICE_YN = @P16, POS_DISCOUNTABLE_YN = @P17, VARIABLE_WEIGHT_YN = @P18, FOOD_STAMPS_YN = @P19, RAIN_CHECK_YN = @P20, CREAT_BY = @P21, CREAT_DT = @P22, MOD_BY = @P23, ACTIV_YN = @P24, UPC_TX = @P25, COLOR = @P26, ITEMTYPE = @P27, DEPT = @P28, CATEGORY = @P29, SUB_CATEGORY = @P30, REG_PRICE_NR = @P31, AMNT_NR = @P32, PRICECHANGE_DT = @P33, PRICEEND_DT = @P34, MIX_NAME_TX = @P35, UPC = @P36, PLU = @P37, AUTOSKU = @P38, REF_CUSTOM_ID = @P39, CUSTOM = @P40, UNIT_NAME_TX = @P41, MFG_TYPE_NAME_TX = @P42, MFG_TYPE_CD = @P43, DEPOSIT_ITEM_ID = @P44, TAX1_ID = @P45, TAX2_ID = @P46, TAX3_ID = @P47, DEPOSIT_ITEM_NAME_TX = @P48, INVENTORY_QTY_NR = @P49, AVERAGE_MARGIN_COST_NR = @P50, CATALOG_MARGIN_COST_NR = @P51, DISCONTINUED_YN = @P52, TRANSMITTOSCALE_YN = @P53, CALCULATEQTYFROMPRICE_YN = @P54, SENDSPECIALPRICES_YN = @P55, PLU_TX = @P56, OVERRIDE_DESC_YN = @P57, SCALE_DESC_TX = @P58, WRAPPED_TARE_WGHT_NR = @P59, UNWRAPPED_TARE_WGHT_NR = @P60, INGREDIENTS_TX = @P61, INGREDIENTS_ID = @P62, SHELF_LIFE_TX = @P63, PRODUCT_LIFE_TX = @P64, DEPT_NUM_ID = @P65, TARGET_MARGIN_NR = @P66, STORE_INGREDIENTS_TX = @P67, STORE_NAME_TX = @P68, NO_NAME_OVERWRITE_YN = @P69, NO_INGREDIENTS_OVERWRITE_YN = @P70, LABEL_FORMAT_TX = @P71, FORCE_TARE_YN = @P72, PRODUCT_GROUP_TX = @P73, UPDATE_BASE_CASE_COSTS_YN = @P74, AUTO_UPDATE_COST_YN = @P75, WEB_ITEM_YN = @P76, REF_WEB_CATEGORY_ID = @P77, PROMPT_FOR_DESCRIPTION_YN = @P78, Mod_DT = DATETIME('now', 'localtime') where Item_ID = @P79"
        ' The delete is guarded like the update: it removes the row only if Mod_DT still matches
        ' @P2. A row changed since it was read is left in place and zero rows are reported.
        cmdDelete.CommandText = "delete from [Item] where Item_ID = @P1 And Mod_DT = @P2"
        ' This reads one row by key, which is how a caller gets the current Mod_DT and values
        ' after a concurrency miss, or after its own save changed Mod_DT. It returns no row if the
        ' item was deleted meanwhile.
        cmdReReadRow.CommandText = SelectStr & " where [Item].Item_ID = @P1"

        ' Parameters are created with a name only, with no type or value, until a caller fills
        ' them. The names must match the placeholders in the command text. Each list is added in
        ' numeric order, so Parameters(i) holds @P(i+1) for index-based access.
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        ' @P1, added just before, is ITEM_ID, so the insert writes a key that the caller chooses
        ' rather than one the statement produces. @P2 here is NAME_TX, which is @P1 in both update
        ' commands because their SET lists begin at NAME_TX.
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P3"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P4"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P5"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P6"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P7"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P8"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P9"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P10"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P11"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P12"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P13"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P14"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P15"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P16"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P17"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P18"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P19"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P20"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P21"))
        ' @P22 is CREAT_BY, the last insert value before the gap. In the column list, CREAT_DT and
        ' MOD_DT follow it and are filled by SQLite's DATETIME('now', 'localtime'). That gives
        ' local time as text to whole seconds, in YYYY-MM-DD HH:MM:SS form.
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P22"))
        ' Because the insert stamps MOD_DT itself, a caller that has just inserted a row does not
        ' hold that row's Mod_DT. It needs the stored value, for example from cmdReReadRow, before
        ' the guarded update or delete can match the row.
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P23"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P24"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P25"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P26"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P27"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P28"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P29"))
        ' Worked example of the offset from ACTIV_YN onward: insert Parameters(29) is @P30,
        ' REG_PRICE_NR, and the same column is @P31, at Parameters(30), in both update commands.
        ' Code that copies values between the lists by index must shift by one here.
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P30"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P31"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P32"))
        ' @P32 and @P33 are PRICECHANGE_DT and PRICEEND_DT. Unlike CREAT_DT and MOD_DT, SQLite
        ' does not stamp these dates; they come only from the values the caller binds, in whatever
        ' form the caller supplies.
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P33"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P34"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P35"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P36"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P37"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P38"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P39"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P40"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P41"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P42"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P43"))
        ' @P44 to @P46 are TAX1_ID, TAX2_ID and TAX3_ID, three separate columns filled in that
        ' order. In the update commands they sit at @P45 to @P47.
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P44"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P45"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P46"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P47"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P48"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P49"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P50"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P51"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P52"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P53"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P54"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P55"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P56"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P57"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P58"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P59"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P60"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P61"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P62"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P63"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P64"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P65"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P66"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P67"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P68"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P69"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P70"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P71"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P72"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P73"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P74"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P75"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P76"))
        ' @P77, PROMPT_FOR_DESCRIPTION_YN, is the last insert parameter. Its 77 parameters plus
        ' the two DATETIME expressions fill all 79 listed columns. In the update commands this
        ' column is @P78.
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P77"))
        ' There are 80 parameters here: 78 SET values, then the key at @P79 and the expected
        ' Mod_DT at @P80.
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        ' @P2 here is DESC_TX, which is @P3 in the insert. ITEM_ID is absent from the SET clause,
        ' so every column up to CREAT_BY sits one number lower than in the insert, and the key
        ' moves to @P79.
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P3"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P4"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P5"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P6"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P7"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P8"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P9"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P10"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P11"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P12"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P13"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P14"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P15"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P16"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P17"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P18"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P19"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P20"))
        ' @P21 is CREAT_BY, the last column that is one number below its insert position (insert
        ' @P22).
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P21"))
        ' @P22 is CREAT_DT. The insert stamps this column with DATETIME, but both update commands
        ' write it from this parameter. The caller must pass the row's stored creation date to
        ' keep it, because whatever is passed replaces it.
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P22"))
        ' @P23 is MOD_BY, which has no insert parameter. Together with @P22, it explains the jump
        ' from one below to one above the insert numbering: two update parameters here have no
        ' insert counterpart, so insert @P22 is followed by update @P24, not @P23.
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P23"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P24"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P25"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P26"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P27"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P28"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P29"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P30"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P31"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P32"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P33"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P34"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P35"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P36"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P37"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P38"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P39"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P40"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P41"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P42"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P43"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P44"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P45"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P46"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P47"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P48"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P49"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P50"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P51"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P52"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P53"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P54"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P55"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P56"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P57"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P58"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P59"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P60"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P61"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P62"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P63"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P64"))
        ' As a mid-list check, @P65 here is DEPT_NUM_ID and @P66 is TARGET_MARGIN_NR, which the
        ' insert binds as @P64 and @P65.
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P65"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P66"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P67"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P68"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P69"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P70"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P71"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P72"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P73"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P74"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P75"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P76"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P77"))
        ' @P78, PROMPT_FOR_DESCRIPTION_YN, closes the SET list. Its 78 parameters plus the Mod_DT
        ' stamp make 79 assignments.
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P78"))
        ' @P79 is the Item_ID in the WHERE clause. An ID with no row and an ID whose Mod_DT no
        ' longer matches both give zero affected rows. The count alone cannot tell these apart,
        ' but a re-read by the same key can.
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P79"))
        ' @P80 is compared with SQL "=". If the stored Mod_DT or the value passed is NULL, the
        ' comparison is never true and the guarded update changes nothing. Such a row can be
        ' changed only through cmdForceUpdate.
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P80"))
        ' There are 79 parameters here: the same 78 SET values and the key at @P79, with no Mod_DT
        ' to compare.
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        ' Indexes 0 to 78 of this list hold the same names as indexes 0 to 78 of cmdUpdate, so
        ' values can be copied across by index. cmdUpdate's index 79, @P80, has no counterpart
        ' here.
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P3"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P4"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P5"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P6"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P7"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P8"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P9"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P10"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P11"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P12"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P13"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P14"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P15"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P16"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P17"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P18"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P19"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P20"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P21"))
        ' @P22 is CREAT_DT here too, so a forced update also overwrites the creation date with the
        ' value passed.
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P22"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P23"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P24"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P25"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P26"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P27"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P28"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P29"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P30"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P31"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P32"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P33"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P34"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P35"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P36"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P37"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P38"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P39"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P40"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P41"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P42"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P43"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P44"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P45"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P46"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P47"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P48"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P49"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P50"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P51"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P52"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P53"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P54"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P55"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P56"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P57"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P58"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P59"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P60"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P61"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P62"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P63"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P64"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P65"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P66"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P67"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P68"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P69"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P70"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P71"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P72"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P73"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P74"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P75"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P76"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P77"))
        ' @P78 is the last SET value and the same column, PROMPT_FOR_DESCRIPTION_YN, as
        ' cmdUpdate's @P78.
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P78"))
        ' @P79 is the only condition. Zero affected rows here means only that no row has this
        ' Item_ID. A row with any Mod_DT, NULL included, is overwritten.
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P79"))
        ' This takes one parameter, the Item_ID of the row to fetch.
        cmdReReadRow.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        ' @P1 is the Item_ID and @P2 is the Mod_DT last read for it.
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        ' @P2 is compared with SQL "=", like the update's @P80. A NULL on either side never
        ' matches, and the row stays in place with zero rows reported.
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P2"))

        ' Every command gets its connection from cDl.GetConn, once per command. The connection is
        ' attached only after the text and parameters are in place.
        cmdSelect.Connection = cDl.GetConn
        ' Each command keeps the reference that GetConn returns at this moment. Nothing here
        ' assigns Connection again, so later changes to what cDl hands out do not reach commands
        ' already built. A command left with no connection fails when executed.
        cmdInsert.Connection = cDl.GetConn
        cmdUpdate.Connection = cDl.GetConn
        cmdDelete.Connection = cDl.GetConn
        cmdForceUpdate.Connection = cDl.GetConn
        cmdReReadRow.Connection = cDl.GetConn
    End Sub

#End Region
End Class
