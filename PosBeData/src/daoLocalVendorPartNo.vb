' Maps rows of the SQLite VendorPartNo table to and from LocalVendorPartNo objects held in a
' LocalVendorPartNoCollection. The constructor builds reusable parameterised commands once. The
' collection load and the single-row re-read both pass each reader row to LoadObjectData, which
' copies only the columns the query returned. Update writes new items, then changed items guarded
' by their Mod_DT, then the collection's deleted items; ForceUpdateOrInsert updates by Part_ID
' alone and falls back to an insert on a concurrency exception. ForceInsert and DeleteAll write
' without change tracking, and the write paths close the connection in a Finally block.
Imports GalriVik

''' <summary>
''' The command objects are created once per instance and reused for every row and every call. Their
''' parameter values therefore stay set between executions and are overwritten field by field before
''' each executeCRUD.
''' </summary>
Friend Class daoLocalVendorPartNo
    Inherits GalriVik.BaseQuery
    ''' <summary>
    ''' Set from the constructor argument and passed to getDataReader, openConn, closeConn and
    ''' executeCRUD. GetConn is also called on it when LoadLocalVendorPartNos and DeleteAll build
    ''' their commands.
    ''' </summary>
    Private dl As GalriVik.IDBConn
    Private cmdSelect As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Insert command with 19 parameters, shared by Update, the fallback branch of
    ''' ForceUpdateOrInsert and ForceInsert. CREAT_DT and MOD_DT are filled by SQLite itself, not by
    ''' parameters.
    ''' </summary>
    Private cmdInsert As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Guarded update that matches on both Part_ID and the Mod_DT the object last held, so a row
    ''' whose Mod_DT has moved on since it was loaded is left unchanged.
    ''' </summary>
    Private cmdUpdate As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Delete that uses the same Part_ID plus Mod_DT guard as cmdUpdate.
    ''' </summary>
    Private cmdDelete As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Same column list as cmdUpdate but matched on Part_ID only, so it overwrites the row whatever
    ''' its current Mod_DT is.
    ''' </summary>
    Private cmdForceUpdate As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Single-row select that ReReadRow uses to refresh one object after a write.
    ''' </summary>
    Private cmdReReadRow As New SQLite.SQLiteCommand

    ''' <summary>
    ''' Builds the command texts, adds each command's placeholders, and binds each command to a
    ''' connection from GetConn. No SQL is executed here.
    ''' </summary>
    Public Sub New(cDl As GalriVik.IDBConn)
        dl = cDl
        ' SelectStr is both the default select for collection queries in LoadLocalVendorPartNos
        ' and the prefix of cmdReReadRow's text, so changing it here changes both. It selects
        ' every column, and LoadObjectData then filters them by name.
        SelectStr = "Select * from [VendorPartNo]"
        ' Parameter numbers skip the two timestamp columns. PART_ID through ORDER_QTY_NR are @P1
        ' to @P6, and CREAT_DT takes DATETIME('now', 'localtime'). CREAT_BY is @P7, MOD_DT again
        ' takes the current local time, and ACTIV_YN through CASE_COST_NR are @P8 to @P19. Adding
        ' a column means renumbering every later placeholder and every Parameters lookup in the
        ' insert blocks.
        cmdInsert.CommandText = " insert into [VendorPartNo](PART_ID,VENDORPARTNO,ITEM_ID,VENDOR_ID,MIN_QTY_NR,ORDER_QTY_NR,CREAT_DT,CREAT_BY,MOD_DT,ACTIV_YN,ORDER_YN,VENDOR_NAME_TX,COST_NR,ORDER_ITEM_ID,EXTRA_COST_NR,FREIGHT_COST_NR,COST_DISCOUNT_NR,SUGG_PRICE_NR,SUGG_MARGIN_NR,DEFAULT_VENDOR_YN,CASE_COST_NR) values (@P1,@P2,@P3,@P4,@P5,@P6,DATETIME('now', 'localtime'),@P7,DATETIME('now', 'localtime'),@P8,@P9,@P10,@P11,@P12,@P13,@P14,@P15,@P16,@P17,@P18,@P19)"
        ' The twenty SET values are @P1 to @P20, and SQLite resets Mod_DT to the current local
        ' time. @P21 and @P22 carry the key and the Mod_DT the object holds. Because a successful
        ' update moves Mod_DT, the object's old Mod_DT can stop matching the row, so a later
        ' guarded update or delete of that object may find nothing until the object is re-read.
        cmdUpdate.CommandText = "update [VendorPartNo] set VENDORPARTNO = @P1, ITEM_ID = @P2, VENDOR_ID = @P3, MIN_QTY_NR = @P4, ORDER_QTY_NR = @P5, CREAT_DT = @P6, CREAT_BY = @P7, MOD_BY = @P8, ACTIV_YN = @P9, ORDER_YN = @P10, VENDOR_NAME_TX = @P11, COST_NR = @P12, ORDER_ITEM_ID = @P13, EXTRA_COST_NR = @P14, FREIGHT_COST_NR = @P15, COST_DISCOUNT_NR = @P16, SUGG_PRICE_NR = @P17, SUGG_MARGIN_NR = @P18, DEFAULT_VENDOR_YN = @P19, CASE_COST_NR = @P20, Mod_DT = DATETIME('now', 'localtime') where Part_ID = @P21 And Mod_DT = @P22"
        ' Same SET list and numbering as cmdUpdate, but the WHERE uses only @P21 for Part_ID. It
        ' therefore has one parameter fewer and no Mod_DT check.
        cmdForceUpdate.CommandText = "update [VendorPartNo] set VENDORPARTNO = @P1, ITEM_ID = @P2, VENDOR_ID = @P3, MIN_QTY_NR = @P4, ORDER_QTY_NR = @P5, CREAT_DT = @P6, CREAT_BY = @P7, MOD_BY = @P8, ACTIV_YN = @P9, ORDER_YN = @P10, VENDOR_NAME_TX = @P11, COST_NR = @P12, ORDER_ITEM_ID = @P13, EXTRA_COST_NR = @P14, FREIGHT_COST_NR = @P15, COST_DISCOUNT_NR = @P16, SUGG_PRICE_NR = @P17, SUGG_MARGIN_NR = @P18, DEFAULT_VENDOR_YN = @P19, CASE_COST_NR = @P20, Mod_DT = DATETIME('now', 'localtime') where Part_ID = @P21"
        ' @P1 is the Part_ID and @P2 the Mod_DT the object holds, so a row changed since it was
        ' read is not deleted.
        cmdDelete.CommandText = "delete from [VendorPartNo] where Part_ID = @P1 And Mod_DT = @P2"
        ' Reuses SelectStr with a Part_ID filter, which hands every column of the matching row to
        ' LoadObjectData.
        cmdReReadRow.CommandText = SelectStr + " where [VendorPartNo].Part_ID = @P1"
        ' Values are later set by parameter name, but each command needs one entry per placeholder
        ' in its text: 19 for the insert, 22 for the update, 21 for the forced update, 1 for the
        ' re-read and 2 for the delete.
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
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
        ' The update drops PART_ID from the values but adds CREAT_DT and MOD_BY plus the two WHERE
        ' parameters, so 19 - 1 + 2 + 2 = 22 entries.
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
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
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P21"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P22"))
        ' 21 entries, one fewer than cmdUpdate because this command has no Mod_DT guard.
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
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
        ' Only the Part_ID key is bound for the re-read.
        cmdReReadRow.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
        ' Each prepared command keeps the connection GetConn returned at construction. The
        ' commands built later in LoadLocalVendorPartNos and DeleteAll call GetConn again when
        ' they run.
        cmdSelect.Connection = cDl.GetConn()
        cmdInsert.Connection = cDl.GetConn()
        cmdUpdate.Connection = cDl.GetConn()
        cmdDelete.Connection = cDl.GetConn()
        cmdForceUpdate.Connection = cDl.GetConn()
        cmdReReadRow.Connection = cDl.GetConn()
    End Sub

    ''' <summary>
    ''' Fills the collection from a query the collection itself carries. Any blank select or
    ''' group-by is filled from this class's defaults, SqliteQueryGenerator turns the query into a
    ''' command, and each reader row becomes a new object via NewLocalVendorPartNo.
    ''' </summary>
    Public Sub LoadLocalVendorPartNos(ByVal c As LocalVendorPartNoCollection)
        Dim sqg As New GalriVik.SqliteQueryGenerator
        ' Writes the default back into the collection's query object, so the collection keeps
        ' SelectStr as its select text after this call.
        If c.Query.DataQuery.SelectStr = String.Empty Then
            c.Query.DataQuery.SelectStr = SelectStr
        End If
        ' The class GroupBy is copied only when the collection's is blank and the class's is not.
        ' For example, a blank collection value with a class value of VENDOR_ID becomes VENDOR_ID,
        ' while a collection value of ITEM_ID stays ITEM_ID.
        If c.Query.DataQuery.GroupBy = String.Empty And GroupBy <> String.Empty Then
            c.Query.DataQuery.GroupBy = GroupBy
        End If
        Dim cmd As System.Data.Common.DbCommand = sqg.GetCommand(c.Query.DataQuery)
        cmd.Connection = dl.GetConn()
        ' Only the code after this line is inside the Try. DataReaderComplete runs if a row fails
        ' to convert, but not if getDataReader itself throws.
        Dim dr = getDataReader(cmd, dl)
        Try

        ' Column names are collected once per result set and upper-cased, so LoadObjectData can
        ' test which columns a custom select returned. For example, a select of Part_Id and
        ' Cost_NR gives PART_ID and COST_NR, and every other property of each new object keeps the
        ' value it was created with.
        Dim schema As DataTable = dr.GetSchemaTable()
        Dim cols As New List(Of String)
        For Each row As DataRow In schema.Rows
            cols.Add(row("ColumnName").ToUpper())
        Next
        ' One new object is created per row, so a query that matches nothing adds no objects to
        ' the collection.
        While dr.Read()
            ' The object comes from the collection's own factory call with False, and its fields
            ' are set afterwards by LoadObjectData.
            Dim v As LocalVendorPartNo = c.NewLocalVendorPartNo(False)
            LoadObjectData(dr, v, cols)
        End While
        Finally
        ' Runs whether the loop finished or threw, and hands both the reader and the generated
        ' command to DataReaderComplete.
        DataReaderComplete(dr, cmd)
        End Try
    End Sub


    ''' <summary>
    ''' Refreshes one object in place from its database row, keyed on its current Part_ID. The write
    ''' methods call it when UpdateRowWithDBValuesAfterInsertOrUpdate is set, so the object picks up
    ''' the CREAT_DT and MOD_DT values SQLite assigned. If no row matches, the object is untouched;
    ''' if several rows were returned, each pass overwrites the same object and the last one wins.
    ''' </summary>
    Public Sub ReReadRow(v As LocalVendorPartNo)
        ' The shared cmdReReadRow is reused, so only its single parameter changes between calls.
        cmdReReadRow.Parameters("@P1").Value = v.Part_ID
        Dim dr = getDataReader(cmdReReadRow, dl)
        Try
        ' Same shape as LoadLocalVendorPartNos: the schema is read once, then the rows, with
        ' DataReaderComplete in the Finally.
        Dim schema As DataTable = dr.GetSchemaTable()
        Dim cols As New List(Of String)
        For Each row As DataRow In schema.Rows
            cols.Add(row("ColumnName").ToUpper())
        Next
        Do While dr.Read()
            LoadObjectData(dr, v, cols)
        Loop
        Finally
        DataReaderComplete(dr, cmdReReadRow)
        End Try
    End Sub

    ''' <summary>
    ''' Copies one reader row into an object, column by column. Each block runs only if its column
    ''' is in cols, so columns a query left out keep their current values, while a present column
    ''' holding NULL sets the property to Nothing. IDs are converted with CDec, the two dates with
    ''' CDate, and every other column with CStr, so the _NR quantities, costs and prices are held as
    ''' text.
    ''' </summary>
    Private Sub LoadObjectData(dr As System.Data.Common.DbDataReader, v As LocalVendorPartNo, cols As List(Of String))
        ' StartDataLoad and EndDataLoad bracket every assignment below, and AcceptChanges follows
        ' them. The same sequence serves both the bulk load and the re-read after a write.
        v.StartDataLoad()

        Dim schema As DataTable = dr.GetSchemaTable()
        ' For a row where PART_ID is 17, this sets Part_ID to 17D. For NULL it sets Nothing, which
        ' leaves the nullable without a value, so the HasValue tests in the write methods then
        ' send DBNull.
        If cols.Contains("PART_ID") Then
            If dr("PART_ID") IsNot DBNull.Value Then
                v.Part_ID = CDec(dr("PART_ID"))
            Else
                v.Part_ID = Nothing
            End If
        End If
        If cols.Contains("VENDORPARTNO") Then
            If dr("VENDORPARTNO") IsNot DBNull.Value Then
                v.VendorPartNo = CStr(dr("VENDORPARTNO"))
            Else
                v.VendorPartNo = Nothing
            End If
        End If
        If cols.Contains("ITEM_ID") Then
            If dr("ITEM_ID") IsNot DBNull.Value Then
                v.Item_ID = CDec(dr("ITEM_ID"))
            Else
                v.Item_ID = Nothing
            End If
        End If
        If cols.Contains("VENDOR_ID") Then
            If dr("VENDOR_ID") IsNot DBNull.Value Then
                v.Vendor_ID = CDec(dr("VENDOR_ID"))
            Else
                v.Vendor_ID = Nothing
            End If
        End If
        If cols.Contains("MIN_QTY_NR") Then
            If dr("MIN_QTY_NR") IsNot DBNull.Value Then
                ' Values come back through CStr, so a numeric 5 in MIN_QTY_NR becomes the string
                ' "5". The write methods send that string back as it is.
                v.Min_Qty_NR = CStr(dr("MIN_QTY_NR"))
            Else
                v.Min_Qty_NR = Nothing
            End If
        End If
        If cols.Contains("ORDER_QTY_NR") Then
            If dr("ORDER_QTY_NR") IsNot DBNull.Value Then
                v.Order_Qty_NR = CStr(dr("ORDER_QTY_NR"))
            Else
                v.Order_Qty_NR = Nothing
            End If
        End If
        If cols.Contains("CREAT_DT") Then
            If dr("CREAT_DT") IsNot DBNull.Value Then
                ' CDate passes a DateTime through and parses a date string. Anything else throws
                ' InvalidCastException, which ends the caller's read loop and reaches its Finally.
                v.Creat_DT = CDate(dr("CREAT_DT"))
            Else
                v.Creat_DT = Nothing
            End If
        End If
        If cols.Contains("CREAT_BY") Then
            If dr("CREAT_BY") IsNot DBNull.Value Then
                v.Creat_BY = CStr(dr("CREAT_BY"))
            Else
                v.Creat_BY = Nothing
            End If
        End If
        If cols.Contains("MOD_DT") Then
            If dr("MOD_DT") IsNot DBNull.Value Then
                ' The MOD_DT read here is the value that Update's guard and the delete later match
                ' against.
                v.Mod_DT = CDate(dr("MOD_DT"))
            Else
                v.Mod_DT = Nothing
            End If
        End If
        If cols.Contains("MOD_BY") Then
            If dr("MOD_BY") IsNot DBNull.Value Then
                v.Mod_BY = CStr(dr("MOD_BY"))
            Else
                v.Mod_BY = Nothing
            End If
        End If
        If cols.Contains("ACTIV_YN") Then
            If dr("ACTIV_YN") IsNot DBNull.Value Then
                v.Activ_YN = CStr(dr("ACTIV_YN"))
            Else
                v.Activ_YN = Nothing
            End If
        End If
        If cols.Contains("ORDER_YN") Then
            If dr("ORDER_YN") IsNot DBNull.Value Then
                v.Order_YN = CStr(dr("ORDER_YN"))
            Else
                v.Order_YN = Nothing
            End If
        End If
        If cols.Contains("VENDOR_NAME_TX") Then
            If dr("VENDOR_NAME_TX") IsNot DBNull.Value Then
                v.Vendor_Name_TX = CStr(dr("VENDOR_NAME_TX"))
            Else
                v.Vendor_Name_TX = Nothing
            End If
        End If
        If cols.Contains("COST_NR") Then
            If dr("COST_NR") IsNot DBNull.Value Then
                v.Cost_NR = CStr(dr("COST_NR"))
            Else
                v.Cost_NR = Nothing
            End If
        End If
        If cols.Contains("ORDER_ITEM_ID") Then
            If dr("ORDER_ITEM_ID") IsNot DBNull.Value Then
                v.Order_Item_ID = CDec(dr("ORDER_ITEM_ID"))
            Else
                v.Order_Item_ID = Nothing
            End If
        End If
        If cols.Contains("EXTRA_COST_NR") Then
            If dr("EXTRA_COST_NR") IsNot DBNull.Value Then
                v.Extra_Cost_NR = CStr(dr("EXTRA_COST_NR"))
            Else
                v.Extra_Cost_NR = Nothing
            End If
        End If
        If cols.Contains("FREIGHT_COST_NR") Then
            If dr("FREIGHT_COST_NR") IsNot DBNull.Value Then
                v.Freight_Cost_NR = CStr(dr("FREIGHT_COST_NR"))
            Else
                v.Freight_Cost_NR = Nothing
            End If
        End If
        If cols.Contains("COST_DISCOUNT_NR") Then
            If dr("COST_DISCOUNT_NR") IsNot DBNull.Value Then
                v.Cost_Discount_NR = CStr(dr("COST_DISCOUNT_NR"))
            Else
                v.Cost_Discount_NR = Nothing
            End If
        End If
        If cols.Contains("SUGG_PRICE_NR") Then
            If dr("SUGG_PRICE_NR") IsNot DBNull.Value Then
                v.Sugg_Price_NR = CStr(dr("SUGG_PRICE_NR"))
            Else
                v.Sugg_Price_NR = Nothing
            End If
        End If
        If cols.Contains("SUGG_MARGIN_NR") Then
            If dr("SUGG_MARGIN_NR") IsNot DBNull.Value Then
                v.Sugg_Margin_NR = CStr(dr("SUGG_MARGIN_NR"))
            Else
                v.Sugg_Margin_NR = Nothing
            End If
        End If
        If cols.Contains("DEFAULT_VENDOR_YN") Then
            If dr("DEFAULT_VENDOR_YN") IsNot DBNull.Value Then
                ' The _YN flags are copied as text, with no check of their content here or in the
                ' write methods.
                v.Default_Vendor_YN = CStr(dr("DEFAULT_VENDOR_YN"))
            Else
                v.Default_Vendor_YN = Nothing
            End If
        End If
        If cols.Contains("CASE_COST_NR") Then
            If dr("CASE_COST_NR") IsNot DBNull.Value Then
                v.Case_Cost_NR = CStr(dr("CASE_COST_NR"))
            Else
                v.Case_Cost_NR = Nothing
            End If
        End If
        v.EndDataLoad()
        ' This is the only AcceptChanges call in the class, so objects written by the methods
        ' below reach it only through ReReadRow.
        v.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Saves a collection's pending changes in two passes: one over the live items, inserting new
    ''' ones and updating changed ones, then one over DeletedItems. When the collection reports no
    ''' changes, only the Finally's closeConn runs. IsInserted is tested before HasChanges, so a new
    ''' item is inserted rather than updated even if it was edited after being added.
    ''' </summary>
    Public Sub Update(ByVal c As LocalVendorPartNoCollection)
        Try
        If c.HasChanges Then
            ' Opened once for the whole batch. Every executeCRUD and ReReadRow in the loop below
            ' runs before closeConn in the Finally.
            openConn(dl)
            ' Walks the live collection through its enumerator; deleted items are handled
            ' afterwards from DeletedItems.
            Using v As System.Collections.Generic.IEnumerator(Of LocalVendorPartNo) = c.GetEnumerator
                Do While v.MoveNext()
                    Dim dm As LocalVendorPartNo = v.Current
                    If dm.IsInserted Then
                        ' Nullable fields go in as their value or as DBNull.Value, so an item
                        ' without a Part_ID is inserted with NULL for PART_ID.
                        If dm.Part_ID.HasValue Then
                            cmdInsert.Parameters("@P1").Value = dm.Part_ID
                        Else
                            cmdInsert.Parameters("@P1").Value = DBNull.Value
                        End If
                        ' For strings, VB's <> treats Nothing as equal to String.Empty, so a
                        ' Nothing and an empty value are both written as NULL. For example, ""
                        ' becomes DBNull and "A-12" stays "A-12". The same rule applies to every
                        ' string field below.
                        If dm.VendorPartNo <> String.Empty Then
                            cmdInsert.Parameters("@P2").Value = dm.VendorPartNo
                        Else
                            cmdInsert.Parameters("@P2").Value = DBNull.Value
                        End If
                        If dm.Item_ID.HasValue Then
                            cmdInsert.Parameters("@P3").Value = dm.Item_ID
                        Else
                            cmdInsert.Parameters("@P3").Value = DBNull.Value
                        End If
                        If dm.Vendor_ID.HasValue Then
                            cmdInsert.Parameters("@P4").Value = dm.Vendor_ID
                        Else
                            cmdInsert.Parameters("@P4").Value = DBNull.Value
                        End If
                        If dm.Min_Qty_NR <> String.Empty Then
                            cmdInsert.Parameters("@P5").Value = dm.Min_Qty_NR
                        Else
                            cmdInsert.Parameters("@P5").Value = DBNull.Value
                        End If
                        If dm.Order_Qty_NR <> String.Empty Then
                            cmdInsert.Parameters("@P6").Value = dm.Order_Qty_NR
                        Else
                            cmdInsert.Parameters("@P6").Value = DBNull.Value
                        End If
                        ' @P7 is CREAT_BY, not CREAT_DT. The insert takes both timestamps from
                        ' SQLite's clock, so the object's Creat_DT, Mod_DT and Mod_BY are not
                        ' sent.
                        If dm.Creat_BY <> String.Empty Then
                            cmdInsert.Parameters("@P7").Value = dm.Creat_BY
                        Else
                            cmdInsert.Parameters("@P7").Value = DBNull.Value
                        End If
                        If dm.Activ_YN <> String.Empty Then
                            cmdInsert.Parameters("@P8").Value = dm.Activ_YN
                        Else
                            cmdInsert.Parameters("@P8").Value = DBNull.Value
                        End If
                        If dm.Order_YN <> String.Empty Then
                            cmdInsert.Parameters("@P9").Value = dm.Order_YN
                        Else
                            cmdInsert.Parameters("@P9").Value = DBNull.Value
                        End If
                        If dm.Vendor_Name_TX <> String.Empty Then
                            cmdInsert.Parameters("@P10").Value = dm.Vendor_Name_TX
                        Else
                            cmdInsert.Parameters("@P10").Value = DBNull.Value
                        End If
                        If dm.Cost_NR <> String.Empty Then
                            cmdInsert.Parameters("@P11").Value = dm.Cost_NR
                        Else
                            cmdInsert.Parameters("@P11").Value = DBNull.Value
                        End If
                        If dm.Order_Item_ID.HasValue Then
                            cmdInsert.Parameters("@P12").Value = dm.Order_Item_ID
                        Else
                            cmdInsert.Parameters("@P12").Value = DBNull.Value
                        End If
                        If dm.Extra_Cost_NR <> String.Empty Then
                            cmdInsert.Parameters("@P13").Value = dm.Extra_Cost_NR
                        Else
                            cmdInsert.Parameters("@P13").Value = DBNull.Value
                        End If
                        If dm.Freight_Cost_NR <> String.Empty Then
                            cmdInsert.Parameters("@P14").Value = dm.Freight_Cost_NR
                        Else
                            cmdInsert.Parameters("@P14").Value = DBNull.Value
                        End If
                        If dm.Cost_Discount_NR <> String.Empty Then
                            cmdInsert.Parameters("@P15").Value = dm.Cost_Discount_NR
                        Else
                            cmdInsert.Parameters("@P15").Value = DBNull.Value
                        End If
                        If dm.Sugg_Price_NR <> String.Empty Then
                            cmdInsert.Parameters("@P16").Value = dm.Sugg_Price_NR
                        Else
                            cmdInsert.Parameters("@P16").Value = DBNull.Value
                        End If
                        If dm.Sugg_Margin_NR <> String.Empty Then
                            cmdInsert.Parameters("@P17").Value = dm.Sugg_Margin_NR
                        Else
                            cmdInsert.Parameters("@P17").Value = DBNull.Value
                        End If
                        If dm.Default_Vendor_YN <> String.Empty Then
                            cmdInsert.Parameters("@P18").Value = dm.Default_Vendor_YN
                        Else
                            cmdInsert.Parameters("@P18").Value = DBNull.Value
                        End If
                        If dm.Case_Cost_NR <> String.Empty Then
                            cmdInsert.Parameters("@P19").Value = dm.Case_Cost_NR
                        Else
                            cmdInsert.Parameters("@P19").Value = DBNull.Value
                        End If
                        ' If this throws, the loop ends and control goes to the Finally, so later
                        ' items and all deletes are not written and DeletedItems is not cleared.
                        executeCRUD(cmdInsert, dl)
                        ' Re-reading copies the timestamps SQLite just assigned back into the
                        ' object.
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                            ReReadRow(dm)
                        End If
                    ElseIf dm.HasChanges Then
                        If dm.VendorPartNo <> String.Empty Then
                            cmdUpdate.Parameters("@P1").Value = dm.VendorPartNo
                        Else
                            cmdUpdate.Parameters("@P1").Value = DBNull.Value
                        End If
                        If dm.Item_ID.HasValue Then
                            cmdUpdate.Parameters("@P2").Value = dm.Item_ID
                        Else
                            cmdUpdate.Parameters("@P2").Value = DBNull.Value
                        End If
                        If dm.Vendor_ID.HasValue Then
                            cmdUpdate.Parameters("@P3").Value = dm.Vendor_ID
                        Else
                            cmdUpdate.Parameters("@P3").Value = DBNull.Value
                        End If
                        If dm.Min_Qty_NR <> String.Empty Then
                            cmdUpdate.Parameters("@P4").Value = dm.Min_Qty_NR
                        Else
                            cmdUpdate.Parameters("@P4").Value = DBNull.Value
                        End If
                        If dm.Order_Qty_NR <> String.Empty Then
                            cmdUpdate.Parameters("@P5").Value = dm.Order_Qty_NR
                        Else
                            cmdUpdate.Parameters("@P5").Value = DBNull.Value
                        End If
                        ' Unlike the insert, the update sends Creat_DT and Mod_BY from the object,
                        ' in @P6 and @P8.
                        If dm.Creat_DT.HasValue Then
                            cmdUpdate.Parameters("@P6").Value = dm.Creat_DT
                        Else
                            cmdUpdate.Parameters("@P6").Value = DBNull.Value
                        End If
                        If dm.Creat_BY <> String.Empty Then
                            cmdUpdate.Parameters("@P7").Value = dm.Creat_BY
                        Else
                            cmdUpdate.Parameters("@P7").Value = DBNull.Value
                        End If
                        If dm.Mod_BY <> String.Empty Then
                            cmdUpdate.Parameters("@P8").Value = dm.Mod_BY
                        Else
                            cmdUpdate.Parameters("@P8").Value = DBNull.Value
                        End If
                        If dm.Activ_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P9").Value = dm.Activ_YN
                        Else
                            cmdUpdate.Parameters("@P9").Value = DBNull.Value
                        End If
                        If dm.Order_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P10").Value = dm.Order_YN
                        Else
                            cmdUpdate.Parameters("@P10").Value = DBNull.Value
                        End If
                        If dm.Vendor_Name_TX <> String.Empty Then
                            cmdUpdate.Parameters("@P11").Value = dm.Vendor_Name_TX
                        Else
                            cmdUpdate.Parameters("@P11").Value = DBNull.Value
                        End If
                        If dm.Cost_NR <> String.Empty Then
                            cmdUpdate.Parameters("@P12").Value = dm.Cost_NR
                        Else
                            cmdUpdate.Parameters("@P12").Value = DBNull.Value
                        End If
                        If dm.Order_Item_ID.HasValue Then
                            cmdUpdate.Parameters("@P13").Value = dm.Order_Item_ID
                        Else
                            cmdUpdate.Parameters("@P13").Value = DBNull.Value
                        End If
                        If dm.Extra_Cost_NR <> String.Empty Then
                            cmdUpdate.Parameters("@P14").Value = dm.Extra_Cost_NR
                        Else
                            cmdUpdate.Parameters("@P14").Value = DBNull.Value
                        End If
                        If dm.Freight_Cost_NR <> String.Empty Then
                            cmdUpdate.Parameters("@P15").Value = dm.Freight_Cost_NR
                        Else
                            cmdUpdate.Parameters("@P15").Value = DBNull.Value
                        End If
                        If dm.Cost_Discount_NR <> String.Empty Then
                            cmdUpdate.Parameters("@P16").Value = dm.Cost_Discount_NR
                        Else
                            cmdUpdate.Parameters("@P16").Value = DBNull.Value
                        End If
                        If dm.Sugg_Price_NR <> String.Empty Then
                            cmdUpdate.Parameters("@P17").Value = dm.Sugg_Price_NR
                        Else
                            cmdUpdate.Parameters("@P17").Value = DBNull.Value
                        End If
                        If dm.Sugg_Margin_NR <> String.Empty Then
                            cmdUpdate.Parameters("@P18").Value = dm.Sugg_Margin_NR
                        Else
                            cmdUpdate.Parameters("@P18").Value = DBNull.Value
                        End If
                        If dm.Default_Vendor_YN <> String.Empty Then
                            cmdUpdate.Parameters("@P19").Value = dm.Default_Vendor_YN
                        Else
                            cmdUpdate.Parameters("@P19").Value = DBNull.Value
                        End If
                        If dm.Case_Cost_NR <> String.Empty Then
                            cmdUpdate.Parameters("@P20").Value = dm.Case_Cost_NR
                        Else
                            cmdUpdate.Parameters("@P20").Value = DBNull.Value
                        End If
                        cmdUpdate.Parameters("@P21").Value = dm.Part_ID
                        ' For example, an object loaded with Mod_DT value T1 whose row has since
                        ' been written with Mod_DT T2 makes the WHERE clause match nothing, so the
                        ' row keeps its T2 contents.
                        cmdUpdate.Parameters("@P22").Value = dm.Mod_DT

                        ' ForceUpdateOrInsert's Catch shows executeCRUD can raise
                        ' DBConcurrencyException. Nothing in this method catches it, so here it
                        ' ends the batch.
                        executeCRUD(cmdUpdate, dl)
                        ' Refreshing copies the new Mod_DT back into the object, so a later
                        ' guarded update or delete of it can match again.
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                            ReReadRow(dm)
                        End If
                    End If
                Loop
            End Using

            ' Deletes run after all inserts and updates. Each is guarded by Part_ID and by the
            ' Mod_DT held by the deleted object.
            For Each dm As LocalVendorPartNo In c.DeletedItems
                cmdDelete.Parameters("@P1").Value = dm.Part_ID
                cmdDelete.Parameters("@P2").Value = dm.Mod_DT
                executeCRUD(cmdDelete, dl)
            Next
            ' Cleared only after every delete ran without an exception. If one throws, the list
            ' keeps all its items, including those already deleted.
            c.DeletedItems.Clear()
        End If
        Finally
        ' Runs even when HasChanges was false and openConn was not called in this method.
        closeConn(dl)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every changed item by Part_ID alone, ignoring Mod_DT, and inserts it instead when the
    ''' update raises DBConcurrencyException. Unlike Update, it does not test IsInserted and does
    ''' not process DeletedItems. For example, an item with Part_ID 17 overwrites row 17; if the
    ''' update raises the exception, a new row with PART_ID 17 is inserted.
    ''' </summary>
    Public Sub ForceUpdateOrInsert(ByVal c As LocalVendorPartNoCollection)
        ' When nothing changed, returns without opening or closing the connection.
        If c.HasChanges Then
            openConn(dl)
            Try
            Using v As System.Collections.Generic.IEnumerator(Of LocalVendorPartNo) = c.GetEnumerator
                Do While v.MoveNext()
                    Dim dm As LocalVendorPartNo = v.Current
                    If dm.HasChanges Then
                    ' The inner Try covers one item, so a concurrency failure on that item turns
                    ' into an insert for it and the loop then moves on.
                    Try
                        If dm.VendorPartNo <> String.Empty Then
                            cmdForceUpdate.Parameters("@P1").Value = dm.VendorPartNo
                        Else
                            cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
                        End If
                        If dm.Item_ID.HasValue Then
                            cmdForceUpdate.Parameters("@P2").Value = dm.Item_ID
                        Else
                            cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
                        End If
                        If dm.Vendor_ID.HasValue Then
                            cmdForceUpdate.Parameters("@P3").Value = dm.Vendor_ID
                        Else
                            cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
                        End If
                        If dm.Min_Qty_NR <> String.Empty Then
                            cmdForceUpdate.Parameters("@P4").Value = dm.Min_Qty_NR
                        Else
                            cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
                        End If
                        If dm.Order_Qty_NR <> String.Empty Then
                            cmdForceUpdate.Parameters("@P5").Value = dm.Order_Qty_NR
                        Else
                            cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
                        End If
                        ' Creat_DT is sent from the object as in Update, with DBNull when it has
                        ' no value.
                        If dm.Creat_DT.HasValue Then
                            cmdForceUpdate.Parameters("@P6").Value = dm.Creat_DT
                        Else
                            cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
                        End If
                        If dm.Creat_BY <> String.Empty Then
                            cmdForceUpdate.Parameters("@P7").Value = dm.Creat_BY
                        Else
                            cmdForceUpdate.Parameters("@P7").Value = DBNull.Value
                        End If
                        If dm.Mod_BY <> String.Empty Then
                            cmdForceUpdate.Parameters("@P8").Value = dm.Mod_BY
                        Else
                            cmdForceUpdate.Parameters("@P8").Value = DBNull.Value
                        End If
                        If dm.Activ_YN <> String.Empty Then
                            cmdForceUpdate.Parameters("@P9").Value = dm.Activ_YN
                        Else
                            cmdForceUpdate.Parameters("@P9").Value = DBNull.Value
                        End If
                        If dm.Order_YN <> String.Empty Then
                            cmdForceUpdate.Parameters("@P10").Value = dm.Order_YN
                        Else
                            cmdForceUpdate.Parameters("@P10").Value = DBNull.Value
                        End If
                        If dm.Vendor_Name_TX <> String.Empty Then
                            cmdForceUpdate.Parameters("@P11").Value = dm.Vendor_Name_TX
                        Else
                            cmdForceUpdate.Parameters("@P11").Value = DBNull.Value
                        End If
                        If dm.Cost_NR <> String.Empty Then
                            cmdForceUpdate.Parameters("@P12").Value = dm.Cost_NR
                        Else
                            cmdForceUpdate.Parameters("@P12").Value = DBNull.Value
                        End If
                        If dm.Order_Item_ID.HasValue Then
                            cmdForceUpdate.Parameters("@P13").Value = dm.Order_Item_ID
                        Else
                            cmdForceUpdate.Parameters("@P13").Value = DBNull.Value
                        End If
                        If dm.Extra_Cost_NR <> String.Empty Then
                            cmdForceUpdate.Parameters("@P14").Value = dm.Extra_Cost_NR
                        Else
                            cmdForceUpdate.Parameters("@P14").Value = DBNull.Value
                        End If
                        If dm.Freight_Cost_NR <> String.Empty Then
                            cmdForceUpdate.Parameters("@P15").Value = dm.Freight_Cost_NR
                        Else
                            cmdForceUpdate.Parameters("@P15").Value = DBNull.Value
                        End If
                        If dm.Cost_Discount_NR <> String.Empty Then
                            cmdForceUpdate.Parameters("@P16").Value = dm.Cost_Discount_NR
                        Else
                            cmdForceUpdate.Parameters("@P16").Value = DBNull.Value
                        End If
                        If dm.Sugg_Price_NR <> String.Empty Then
                            cmdForceUpdate.Parameters("@P17").Value = dm.Sugg_Price_NR
                        Else
                            cmdForceUpdate.Parameters("@P17").Value = DBNull.Value
                        End If
                        If dm.Sugg_Margin_NR <> String.Empty Then
                            cmdForceUpdate.Parameters("@P18").Value = dm.Sugg_Margin_NR
                        Else
                            cmdForceUpdate.Parameters("@P18").Value = DBNull.Value
                        End If
                        If dm.Default_Vendor_YN <> String.Empty Then
                            cmdForceUpdate.Parameters("@P19").Value = dm.Default_Vendor_YN
                        Else
                            cmdForceUpdate.Parameters("@P19").Value = DBNull.Value
                        End If
                        If dm.Case_Cost_NR <> String.Empty Then
                            cmdForceUpdate.Parameters("@P20").Value = dm.Case_Cost_NR
                        Else
                            cmdForceUpdate.Parameters("@P20").Value = DBNull.Value
                        End If
                        ' @P21 is the only WHERE value; this command has no @P22.
                        cmdForceUpdate.Parameters("@P21").Value = dm.Part_ID

                        ' A DBConcurrencyException from here, or from the ReReadRow after it,
                        ' moves control to the insert below. Other exceptions leave the loop and
                        ' reach the outer Finally.
                        executeCRUD(cmdForceUpdate, dl)
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                            ReReadRow(dm)
                        End If
                    Catch dbex As System.Data.DBConcurrencyException
                        ' The fallback builds the full insert from the same object, including its
                        ' Part_ID, so the new row keeps the key the update targeted. If this
                        ' insert also throws, the exception leaves the Catch and ends the loop.
                        If dm.Part_ID.HasValue Then
                            cmdInsert.Parameters("@P1").Value = dm.Part_ID
                        Else
                            cmdInsert.Parameters("@P1").Value = DBNull.Value
                        End If
                        If dm.VendorPartNo <> String.Empty Then
                            cmdInsert.Parameters("@P2").Value = dm.VendorPartNo
                        Else
                            cmdInsert.Parameters("@P2").Value = DBNull.Value
                        End If
                        If dm.Item_ID.HasValue Then
                            cmdInsert.Parameters("@P3").Value = dm.Item_ID
                        Else
                            cmdInsert.Parameters("@P3").Value = DBNull.Value
                        End If
                        If dm.Vendor_ID.HasValue Then
                            cmdInsert.Parameters("@P4").Value = dm.Vendor_ID
                        Else
                            cmdInsert.Parameters("@P4").Value = DBNull.Value
                        End If
                        If dm.Min_Qty_NR <> String.Empty Then
                            cmdInsert.Parameters("@P5").Value = dm.Min_Qty_NR
                        Else
                            cmdInsert.Parameters("@P5").Value = DBNull.Value
                        End If
                        If dm.Order_Qty_NR <> String.Empty Then
                            cmdInsert.Parameters("@P6").Value = dm.Order_Qty_NR
                        Else
                            cmdInsert.Parameters("@P6").Value = DBNull.Value
                        End If
                        If dm.Creat_BY <> String.Empty Then
                            cmdInsert.Parameters("@P7").Value = dm.Creat_BY
                        Else
                            cmdInsert.Parameters("@P7").Value = DBNull.Value
                        End If
                        If dm.Activ_YN <> String.Empty Then
                            cmdInsert.Parameters("@P8").Value = dm.Activ_YN
                        Else
                            cmdInsert.Parameters("@P8").Value = DBNull.Value
                        End If
                        If dm.Order_YN <> String.Empty Then
                            cmdInsert.Parameters("@P9").Value = dm.Order_YN
                        Else
                            cmdInsert.Parameters("@P9").Value = DBNull.Value
                        End If
                        If dm.Vendor_Name_TX <> String.Empty Then
                            cmdInsert.Parameters("@P10").Value = dm.Vendor_Name_TX
                        Else
                            cmdInsert.Parameters("@P10").Value = DBNull.Value
                        End If
                        If dm.Cost_NR <> String.Empty Then
                            cmdInsert.Parameters("@P11").Value = dm.Cost_NR
                        Else
                            cmdInsert.Parameters("@P11").Value = DBNull.Value
                        End If
                        If dm.Order_Item_ID.HasValue Then
                            cmdInsert.Parameters("@P12").Value = dm.Order_Item_ID
                        Else
                            cmdInsert.Parameters("@P12").Value = DBNull.Value
                        End If
                        If dm.Extra_Cost_NR <> String.Empty Then
                            cmdInsert.Parameters("@P13").Value = dm.Extra_Cost_NR
                        Else
                            cmdInsert.Parameters("@P13").Value = DBNull.Value
                        End If
                        If dm.Freight_Cost_NR <> String.Empty Then
                            cmdInsert.Parameters("@P14").Value = dm.Freight_Cost_NR
                        Else
                            cmdInsert.Parameters("@P14").Value = DBNull.Value
                        End If
                        If dm.Cost_Discount_NR <> String.Empty Then
                            cmdInsert.Parameters("@P15").Value = dm.Cost_Discount_NR
                        Else
                            cmdInsert.Parameters("@P15").Value = DBNull.Value
                        End If
                        If dm.Sugg_Price_NR <> String.Empty Then
                            cmdInsert.Parameters("@P16").Value = dm.Sugg_Price_NR
                        Else
                            cmdInsert.Parameters("@P16").Value = DBNull.Value
                        End If
                        If dm.Sugg_Margin_NR <> String.Empty Then
                            cmdInsert.Parameters("@P17").Value = dm.Sugg_Margin_NR
                        Else
                            cmdInsert.Parameters("@P17").Value = DBNull.Value
                        End If
                        If dm.Default_Vendor_YN <> String.Empty Then
                            cmdInsert.Parameters("@P18").Value = dm.Default_Vendor_YN
                        Else
                            cmdInsert.Parameters("@P18").Value = DBNull.Value
                        End If
                        If dm.Case_Cost_NR <> String.Empty Then
                            cmdInsert.Parameters("@P19").Value = dm.Case_Cost_NR
                        Else
                            cmdInsert.Parameters("@P19").Value = DBNull.Value
                        End If
                        ' The new row gets CREAT_DT and MOD_DT from SQLite's clock rather than the
                        ' Creat_DT the update would have sent.
                        executeCRUD(cmdInsert, dl)
                        ' This re-read picks up those database-assigned timestamps.
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                            ReReadRow(dm)
                        End If
                    End Try
                    End If
                Loop
            End Using
            Finally
            ' Closes the connection even when an exception escapes, but only on the path where the
            ' collection had changes, matching the openConn above.
            closeConn(dl)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts every item in the collection with no test of HasChanges or IsInserted, no re-read
    ''' and no DeletedItems handling. Items already in the table are sent as inserts too, and what
    ''' happens to a repeated PART_ID depends on the table's constraints.
    ''' </summary>
    Public Sub ForceInsert(ByVal c As LocalVendorPartNoCollection)
        ' Opened before the Try, so an exception while opening skips closeConn.
        openConn(dl)
        Try
        Using v As System.Collections.Generic.IEnumerator(Of LocalVendorPartNo) = c.GetEnumerator
            Do While v.MoveNext()
                Dim dm As LocalVendorPartNo = v.Current
                ' Same parameter mapping as the insert branch of Update: @P1 to @P6, then @P7 for
                ' CREAT_BY, then ACTIV_YN onward from @P8.
                If dm.Part_ID.HasValue Then
                    cmdInsert.Parameters("@P1").Value = dm.Part_ID
                Else
                    cmdInsert.Parameters("@P1").Value = DBNull.Value
                End If
                If dm.VendorPartNo <> String.Empty Then
                    cmdInsert.Parameters("@P2").Value = dm.VendorPartNo
                Else
                    cmdInsert.Parameters("@P2").Value = DBNull.Value
                End If
                If dm.Item_ID.HasValue Then
                    cmdInsert.Parameters("@P3").Value = dm.Item_ID
                Else
                    cmdInsert.Parameters("@P3").Value = DBNull.Value
                End If
                If dm.Vendor_ID.HasValue Then
                    cmdInsert.Parameters("@P4").Value = dm.Vendor_ID
                Else
                    cmdInsert.Parameters("@P4").Value = DBNull.Value
                End If
                If dm.Min_Qty_NR <> String.Empty Then
                    cmdInsert.Parameters("@P5").Value = dm.Min_Qty_NR
                Else
                    cmdInsert.Parameters("@P5").Value = DBNull.Value
                End If
                If dm.Order_Qty_NR <> String.Empty Then
                    cmdInsert.Parameters("@P6").Value = dm.Order_Qty_NR
                Else
                    cmdInsert.Parameters("@P6").Value = DBNull.Value
                End If
                If dm.Creat_BY <> String.Empty Then
                    cmdInsert.Parameters("@P7").Value = dm.Creat_BY
                Else
                    cmdInsert.Parameters("@P7").Value = DBNull.Value
                End If
                If dm.Activ_YN <> String.Empty Then
                    cmdInsert.Parameters("@P8").Value = dm.Activ_YN
                Else
                    cmdInsert.Parameters("@P8").Value = DBNull.Value
                End If
                If dm.Order_YN <> String.Empty Then
                    cmdInsert.Parameters("@P9").Value = dm.Order_YN
                Else
                    cmdInsert.Parameters("@P9").Value = DBNull.Value
                End If
                If dm.Vendor_Name_TX <> String.Empty Then
                    cmdInsert.Parameters("@P10").Value = dm.Vendor_Name_TX
                Else
                    cmdInsert.Parameters("@P10").Value = DBNull.Value
                End If
                If dm.Cost_NR <> String.Empty Then
                    cmdInsert.Parameters("@P11").Value = dm.Cost_NR
                Else
                    cmdInsert.Parameters("@P11").Value = DBNull.Value
                End If
                If dm.Order_Item_ID.HasValue Then
                    cmdInsert.Parameters("@P12").Value = dm.Order_Item_ID
                Else
                    cmdInsert.Parameters("@P12").Value = DBNull.Value
                End If
                If dm.Extra_Cost_NR <> String.Empty Then
                    cmdInsert.Parameters("@P13").Value = dm.Extra_Cost_NR
                Else
                    cmdInsert.Parameters("@P13").Value = DBNull.Value
                End If
                If dm.Freight_Cost_NR <> String.Empty Then
                    cmdInsert.Parameters("@P14").Value = dm.Freight_Cost_NR
                Else
                    cmdInsert.Parameters("@P14").Value = DBNull.Value
                End If
                If dm.Cost_Discount_NR <> String.Empty Then
                    cmdInsert.Parameters("@P15").Value = dm.Cost_Discount_NR
                Else
                    cmdInsert.Parameters("@P15").Value = DBNull.Value
                End If
                If dm.Sugg_Price_NR <> String.Empty Then
                    cmdInsert.Parameters("@P16").Value = dm.Sugg_Price_NR
                Else
                    cmdInsert.Parameters("@P16").Value = DBNull.Value
                End If
                If dm.Sugg_Margin_NR <> String.Empty Then
                    cmdInsert.Parameters("@P17").Value = dm.Sugg_Margin_NR
                Else
                    cmdInsert.Parameters("@P17").Value = DBNull.Value
                End If
                If dm.Default_Vendor_YN <> String.Empty Then
                    cmdInsert.Parameters("@P18").Value = dm.Default_Vendor_YN
                Else
                    cmdInsert.Parameters("@P18").Value = DBNull.Value
                End If
                If dm.Case_Cost_NR <> String.Empty Then
                    cmdInsert.Parameters("@P19").Value = dm.Case_Cost_NR
                Else
                    cmdInsert.Parameters("@P19").Value = DBNull.Value
                End If
                ' An exception here ends the loop, so items after the failing one are not sent.
                executeCRUD(cmdInsert, dl)
            Loop
        End Using
        Finally
        closeConn(dl)
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row from VendorPartNo with one unfiltered delete; no collection or object is
    ''' touched.
    ''' </summary>
    Public Sub DeleteAll()
        ' Built fresh on each call with no parameters, and attached to the connection GetConn
        ' returns at that moment.
        Dim cmd As New SQLite.SQLiteCommand
        cmd.CommandText = "delete from [VendorPartNo]"
        cmd.Connection = dl.GetConn()
        ' openConn runs before the Try; closeConn in the Finally runs whether the delete succeeds
        ' or throws.
        openConn(dl)
        Try
        executeCRUD(cmd, dl)
        Finally
        closeConn(dl)
        End Try
    End Sub


End Class
