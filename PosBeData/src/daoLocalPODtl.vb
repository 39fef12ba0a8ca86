' Reads and writes rows of the SQLite table PO_Dtl for LocalPODtl objects held in a
' LocalPODtlCollection. The constructor prepares reusable parameterized commands once: insert,
' guarded update, forced update, delete and re-read. Loading builds its query through
' SqliteQueryGenerator and copies each row into a new collection item through LoadObjectData;
' ReReadRow uses the same routine to refresh one object after a write. Update sends inserts and
' changed rows, with updates matched on the row key plus the loaded Mod_Dt, and then runs deletes.
' ForceUpdateOrInsert drops the Mod_Dt match and inserts under a fresh key when its update raises
' DBConcurrencyException. Every write path opens the connection through the base class, runs its
' commands through executeCRUD and closes the connection in a Finally block.
Imports GalriVik

''' <summary>
''' Relies on BaseQuery for SelectStr, GroupBy, the reader and CRUD helpers, GetKey and the
''' UpdateRowWithDBValuesAfterInsertOrUpdate switch. The prepared commands below are instance state,
''' so their parameter values and command text carry over from one call to the next.
''' </summary>
Friend Class daoLocalPODtl : Inherits BaseQuery

    ''' <summary>
    ''' Connection source given to the constructor. Every command here is bound to the connection it
    ''' returns, and each write method calls OpenConn and CloseConn with it.
    ''' </summary>
    Dim dl As IDBConn
    Dim cmdSelect As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Inserts all 29 columns, but only 27 values are passed because SQLite fills CREAT_DT and
    ''' MOD_DT itself.
    ''' </summary>
    Dim cmdInsert As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Optimistic update: it matches only when both the key and the Mod_Dt read earlier still agree
    ''' with the stored row.
    ''' </summary>
    Dim cmdUpdate As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Deletes with the same key plus Mod_Dt condition as cmdUpdate.
    ''' </summary>
    Dim cmdDelete As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Same assignments as cmdUpdate, but matched on the key alone, so it overwrites whatever the
    ''' row currently holds.
    ''' </summary>
    Dim cmdForceUpdate As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Reloads a single row by Local_PO_Dtl_ID after a write, so the object picks up values the
    ''' database set, such as Mod_Dt.
    ''' </summary>
    Dim cmdReReadRow As New SQLite.SQLiteCommand
    Public Sub New(cDl As IDBConn)
        dl = cDl
        ' Default query text. LoadLocalPODtls falls back to it, and cmdReReadRow adds a key filter
        ' to it.
        SelectStr = "Select * from [PO_Dtl]"
        ' Placeholders shift against the column list because CREAT_DT and MOD_DT take
        ' DATETIME('now', 'localtime') inline. As a result @P10 is CREAT_BY, @P11 is ACTIV_YN,
        ' @P15 is LOCAL_PO_DTL_ID and @P27 is LOCAL_PO_ID. MOD_BY is not in the list, so a new row
        ' leaves it unset.
        cmdInsert.CommandText = " insert into [PO_Dtl](PO_DTL_ID,PO_ID,ITEM_ID,VENDOR_PARTNO_TX,ITEM_DESC_TX,WAREHOUSE_ID," +
            "QTY_NR,COST_NR,COMMENTS_TX,CREAT_DT,CREAT_BY,MOD_DT,ACTIV_YN,CASE_QTY_NR,CASE_COST_NR,CASE_NR,LOCAL_PO_DTL_ID," +
            "UPDATED_YN,DISCONTINUED_YN,REF_ITEM_CD,CATEGORY_NAME_TX,DEPT_NAME_TX,COLOR_NAME_TX,ITEMNUM,STYLE_TX,SIZE_TX,VENDOR_NAME_TX,MFG_ID,LOCAL_PO_ID) values (@P1,@P2," +
            "@P3,@P4,@P5,@P6,@P7,@P8,@P9,DATETIME('now', 'localtime'),@P10,DATETIME('now', 'localtime')," +
            "@P11,@P12,@P13,@P14,@P15,@P16,@P17,@P18,@P19,@P20,@P21,@P22,@P23,@P24,@P25,@P26,@P27)"

        ' @P1 to @P28 set the columns in order, and @P29 and @P30 form the where clause. Mod_Dt is
        ' reset to the current local time on success. Example: an object is loaded with Mod_Dt T1,
        ' another writer saves the row so it becomes T2, and this update then compares Mod_Dt = T1
        ' and changes no row.
        cmdUpdate.CommandText = "update [PO_Dtl] set PO_DTL_ID = @P1, PO_ID = @P2, ITEM_ID = @P3, VENDOR_PARTNO_TX = @P4," +
            " ITEM_DESC_TX = @P5, WAREHOUSE_ID = @P6, QTY_NR = @P7, COST_NR = @P8, COMMENTS_TX = @P9, CREAT_DT = @P10," +
            " CREAT_BY = @P11, MOD_BY = @P12, ACTIV_YN = @P13, CASE_QTY_NR = @P14, CASE_COST_NR = @P15, CASE_NR = @P16," +
            " UPDATED_YN = @P17, DISCONTINUED_YN = @P18, REF_ITEM_CD = @P19, CATEGORY_NAME_TX = @P20," +
            " DEPT_NAME_TX = @P21, COLOR_NAME_TX = @P22, ITEMNUM = @P23, STYLE_TX = @P24, SIZE_TX = @P25, VENDOR_NAME_TX = @P26, MFG_ID = @P27," +
            " LOCAL_PO_ID = @P28, Mod_Dt = DATETIME('now', 'localtime') where Local_PO_Dtl_ID = @P29 And Mod_Dt = @P30"

        ' Uses the same set list as cmdUpdate, with @P29 as the only condition. Keep the two texts
        ' in step, because the PO_DTL_ID edits in the update methods search both for the same
        ' substrings.
        cmdForceUpdate.CommandText = "update [PO_Dtl] set PO_DTL_ID = @P1, PO_ID = @P2, ITEM_ID = @P3, VENDOR_PARTNO_TX = @P4," +
        " ITEM_DESC_TX = @P5, WAREHOUSE_ID = @P6, QTY_NR = @P7, COST_NR = @P8, COMMENTS_TX = @P9, CREAT_DT = @P10," +
        " CREAT_BY = @P11, MOD_BY = @P12, ACTIV_YN = @P13, CASE_QTY_NR = @P14, CASE_COST_NR = @P15, CASE_NR = @P16," +
        " UPDATED_YN = @P17, DISCONTINUED_YN = @P18, REF_ITEM_CD = @P19, CATEGORY_NAME_TX = @P20," +
        " DEPT_NAME_TX = @P21, COLOR_NAME_TX = @P22, ITEMNUM = @P23, STYLE_TX = @P24, SIZE_TX = @P25, VENDOR_NAME_TX = @P26, MFG_ID = @P27," +
        " LOCAL_PO_ID = @P28, Mod_Dt = DATETIME('now', 'localtime') where Local_PO_Dtl_ID = @P29"

        ' Both the key and the Mod_Dt the object holds must match, so a row changed since it was
        ' read stays in place.
        cmdDelete.CommandText = "delete from [PO_Dtl] where Local_PO_Dtl_ID = @P1 And Mod_Dt = @P2"

        ' The filter is appended to the plain select text, so the result has the same columns that
        ' LoadObjectData expects.
        cmdReReadRow.CommandText = SelectStr + " where [PO_Dtl].Local_PO_Dtl_ID = @P1"

        ' Parameters are created without values. Each write fills all of them before running the
        ' command, because values from the previous item otherwise remain on the reused
        ' parameters.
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
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P20"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P21"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P22"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P23"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P24"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P25"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P26"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P27"))

        ' @P29 is the key and @P30 is the loaded Mod_Dt. @P1 stays registered even when the
        ' PO_DTL_ID assignment is cut from the text.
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
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P23"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P24"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P25"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P26"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P27"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P28"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P29"))
        cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P30"))

        ' One fewer parameter than cmdUpdate, because the forced form has no Mod_Dt condition.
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
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P22"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P23"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P24"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P25"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P26"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P27"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P28"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P29"))

        ' Only the key is needed to reload a row.
        cmdReReadRow.Parameters.Add(New SQLite.SQLiteParameter("@P1"))

        ' Key first, then Mod_Dt, matching the delete text.
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P2"))

        ' All commands share whatever connection dl returns, so OpenConn(dl) in the write methods
        ' must run before any of them executes.
        cmdSelect.Connection = cDl.GetConn()
        cmdInsert.Connection = cDl.GetConn()
        cmdUpdate.Connection = cDl.GetConn()
        cmdDelete.Connection = cDl.GetConn()
        cmdForceUpdate.Connection = cDl.GetConn()
        cmdReReadRow.Connection = cDl.GetConn()
    End Sub

    ''' <summary>
    ''' Fills the collection using the query the collection carries, adding one new item for each
    ''' row read.
    ''' </summary>
    Public Sub LoadLocalPODtls(c As LocalPODtlCollection)
        Dim sg As New SqliteQueryGenerator()
        ' An empty select text on the collection's query is replaced by this class's default, so a
        ' caller may set only filters.
        If c.Query.DataQuery.SelectStr = String.Empty Then
            c.Query.DataQuery.SelectStr = SelectStr
        End If
        ' GroupBy is copied only when the query has none and the base class defines one, so a
        ' query's own GroupBy is never overridden.
        If c.Query.DataQuery.GroupBy = String.Empty And GroupBy <> String.Empty Then
            c.Query.DataQuery.GroupBy = GroupBy
        End If
        ' The generator turns the query description into a command, and its connection is set here
        ' from dl.
        Dim cmd = sg.GetCommand(c.Query.DataQuery)
        cmd.Connection = dl.GetConn()
        ' Everything after the reader is obtained sits inside Try, so DataReaderComplete releases
        ' the reader and command even when a row fails to convert.
        Dim dr = getDataReader(cmd, dl)
        Try

        'Get the list of columns

        Dim dt = dr.GetSchemaTable()
        ' Column names are upper-cased so LoadObjectData can test fixed upper-case names whatever
        ' case the query returns. A select that leaves out columns still loads, with those fields
        ' set to Nothing.
        Dim colList As New List(Of String)
        For Each r As DataRow In dt.Rows
            colList.Add(r("ColumnName").ToUpper)
        Next
        ' Each row read produces a new item through NewLocalPODtl(False), filled in place. An
        ' empty result adds nothing.
        While dr.Read
            Dim o As LocalPODtl = c.NewLocalPODtl(False)
            LoadObjectData(dr, o, colList)
        End While
        Finally
        DataReaderComplete(dr, cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes one object in place from the row whose Local_PO_Dtl_ID matches it. The write paths
    ''' call it when UpdateRowWithDBValuesAfterInsertOrUpdate is set.
    ''' </summary>
    Public Sub ReReadRow(v As LocalPODtl)
        ' The key must already be on the object. For inserts, GetKey assigns it before the insert
        ' runs.
        cmdReReadRow.Parameters("@P1").Value = v.Local_PO_Dtl_ID
        Dim dr = getDataReader(cmdReReadRow, dl)
        Try

        'Get the list of columns

        Dim dt = dr.GetSchemaTable()
        Dim colList As New List(Of String)
        For Each r As DataRow In dt.Rows
            colList.Add(r("ColumnName").ToUpper)
        Next

        ' If no row matches, the object keeps its current values. If more than one matches, the
        ' last row read wins.
        While dr.Read
            LoadObjectData(dr, v, colList)
        End While
        Finally
        ' Runs even if loading throws, releasing the reader opened on the shared cmdReReadRow.
        DataReaderComplete(dr, cmdReReadRow)
        End Try
    End Sub
    ''' <summary>
    ''' Copies one reader row into v field by field. The order is StartDataLoad, the assignments,
    ''' EndDataLoad, then AcceptChanges.
    ''' </summary>
    Private Sub LoadObjectData(dr As Data.Common.DbDataReader, v As LocalPODtl, cols As List(Of String))
        v.StartDataLoad()
        Dim sct As DataTable = dr.GetSchemaTable()
        ' Each field is read only if its column is in cols and the value is not DBNull; otherwise
        ' the property is set to Nothing. A column missing from the query therefore clears that
        ' property instead of keeping its old value. Numbers go through CDec, dates through CDate
        ' and text through CStr.
        If cols.Contains("PO_DTL_ID") AndAlso dr("PO_DTL_ID") IsNot DBNull.Value Then v.PO_Dtl_ID = CDec(dr("PO_DTL_ID")) Else v.PO_Dtl_ID = Nothing
        If cols.Contains("PO_ID") AndAlso dr("PO_ID") IsNot DBNull.Value Then v.PO_ID = CDec(dr("PO_ID")) Else v.PO_ID = Nothing
        If cols.Contains("ITEM_ID") AndAlso dr("ITEM_ID") IsNot DBNull.Value Then v.Item_ID = CDec(dr("ITEM_ID")) Else v.Item_ID = Nothing
        If cols.Contains("VENDOR_PARTNO_TX") AndAlso dr("VENDOR_PARTNO_TX") IsNot DBNull.Value Then v.Vendor_PartNo_TX = CStr(dr("VENDOR_PARTNO_TX")) Else v.Vendor_PartNo_TX = Nothing
        If cols.Contains("ITEM_DESC_TX") AndAlso dr("ITEM_DESC_TX") IsNot DBNull.Value Then v.Item_Desc_TX = CStr(dr("ITEM_DESC_TX")) Else v.Item_Desc_TX = Nothing
        If cols.Contains("WAREHOUSE_ID") AndAlso dr("WAREHOUSE_ID") IsNot DBNull.Value Then v.Warehouse_ID = CDec(dr("WAREHOUSE_ID")) Else v.Warehouse_ID = Nothing
        If cols.Contains("QTY_NR") AndAlso dr("QTY_NR") IsNot DBNull.Value Then v.Qty_NR = CDec(dr("QTY_NR")) Else v.Qty_NR = Nothing
        If cols.Contains("COST_NR") AndAlso dr("COST_NR") IsNot DBNull.Value Then v.Cost_NR = CDec(dr("COST_NR")) Else v.Cost_NR = Nothing
        If cols.Contains("COMMENTS_TX") AndAlso dr("COMMENTS_TX") IsNot DBNull.Value Then v.Comments_TX = CStr(dr("COMMENTS_TX")) Else v.Comments_TX = Nothing
        If cols.Contains("CREAT_DT") AndAlso dr("CREAT_DT") IsNot DBNull.Value Then v.Creat_DT = CDate(dr("CREAT_DT")) Else v.Creat_DT = Nothing
        If cols.Contains("CREAT_BY") AndAlso dr("CREAT_BY") IsNot DBNull.Value Then v.Creat_BY = CStr(dr("CREAT_BY")) Else v.Creat_BY = Nothing
        ' Mod_DT read here is later sent back as @P30 in updates and as @P2 in deletes, so it must
        ' equal the stored Mod_Dt for those commands to match.
        If cols.Contains("MOD_DT") AndAlso dr("MOD_DT") IsNot DBNull.Value Then v.Mod_DT = CDate(dr("MOD_DT")) Else v.Mod_DT = Nothing
        If cols.Contains("MOD_BY") AndAlso dr("MOD_BY") IsNot DBNull.Value Then v.Mod_BY = CStr(dr("MOD_BY")) Else v.Mod_BY = Nothing
        If cols.Contains("ACTIV_YN") AndAlso dr("ACTIV_YN") IsNot DBNull.Value Then v.Activ_YN = CStr(dr("ACTIV_YN")) Else v.Activ_YN = Nothing
        If cols.Contains("CASE_QTY_NR") AndAlso dr("CASE_QTY_NR") IsNot DBNull.Value Then v.Case_Qty_NR = CDec(dr("CASE_QTY_NR")) Else v.Case_Qty_NR = Nothing
        If cols.Contains("CASE_COST_NR") AndAlso dr("CASE_COST_NR") IsNot DBNull.Value Then v.Case_Cost_NR = CDec(dr("CASE_COST_NR")) Else v.Case_Cost_NR = Nothing
        If cols.Contains("CASE_NR") AndAlso dr("CASE_NR") IsNot DBNull.Value Then v.Case_NR = CDec(dr("CASE_NR")) Else v.Case_NR = Nothing
        ' Local_PO_Dtl_ID is text, and it is the key that every write, the re-read and
        ' CancelHasChanges match on.
        If cols.Contains("LOCAL_PO_DTL_ID") AndAlso dr("LOCAL_PO_DTL_ID") IsNot DBNull.Value Then v.Local_PO_Dtl_ID = CStr(dr("LOCAL_PO_DTL_ID")) Else v.Local_PO_Dtl_ID = Nothing
        If cols.Contains("UPDATED_YN") AndAlso dr("UPDATED_YN") IsNot DBNull.Value Then v.Updated_YN = CStr(dr("UPDATED_YN")) Else v.Updated_YN = Nothing
        If cols.Contains("DISCONTINUED_YN") AndAlso dr("DISCONTINUED_YN") IsNot DBNull.Value Then v.Discontinued_YN = CStr(dr("DISCONTINUED_YN")) Else v.Discontinued_YN = Nothing
        If cols.Contains("REF_ITEM_CD") AndAlso dr("REF_ITEM_CD") IsNot DBNull.Value Then v.Ref_Item_CD = CStr(dr("REF_ITEM_CD")) Else v.Ref_Item_CD = Nothing
        If cols.Contains("CATEGORY_NAME_TX") AndAlso dr("CATEGORY_NAME_TX") IsNot DBNull.Value Then v.Category_Name_Tx = CStr(dr("CATEGORY_NAME_TX")) Else v.Category_Name_Tx = Nothing
        If cols.Contains("DEPT_NAME_TX") AndAlso dr("DEPT_NAME_TX") IsNot DBNull.Value Then v.Dept_Name_Tx = CStr(dr("DEPT_NAME_TX")) Else v.Dept_Name_Tx = Nothing
        If cols.Contains("COLOR_NAME_TX") AndAlso dr("COLOR_NAME_TX") IsNot DBNull.Value Then v.Color_Name_TX = CStr(dr("COLOR_NAME_TX")) Else v.Color_Name_TX = Nothing
        If cols.Contains("ITEMNUM") AndAlso dr("ITEMNUM") IsNot DBNull.Value Then v.ItemNum = CStr(dr("ITEMNUM")) Else v.ItemNum = Nothing
        If cols.Contains("STYLE_TX") AndAlso dr("STYLE_TX") IsNot DBNull.Value Then v.Style_TX = CStr(dr("STYLE_TX")) Else v.Style_TX = Nothing
        If cols.Contains("SIZE_TX") AndAlso dr("SIZE_TX") IsNot DBNull.Value Then v.Size_TX = CStr(dr("SIZE_TX")) Else v.Size_TX = Nothing
        If cols.Contains("VENDOR_NAME_TX") AndAlso dr("VENDOR_NAME_TX") IsNot DBNull.Value Then v.Vendor_Name_TX = CStr(dr("VENDOR_NAME_TX")) Else v.Vendor_Name_TX = Nothing
        If cols.Contains("MFG_ID") AndAlso dr("MFG_ID") IsNot DBNull.Value Then v.Mfg_ID = CDec(dr("MFG_ID")) Else v.Mfg_ID = Nothing
        If cols.Contains("LOCAL_PO_ID") AndAlso dr("LOCAL_PO_ID") IsNot DBNull.Value Then v.Local_PO_ID = CStr(dr("LOCAL_PO_ID")) Else v.Local_PO_ID = Nothing

        ' Ending the load and accepting changes come last, after every property has been assigned.
        v.EndDataLoad()
        v.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Same as Update(c, False), so PO_DTL_ID is left out of the update's set list.
    ''' </summary>
    Public Sub Update(c As LocalPODtlCollection)
        Update(c, False)
    End Sub
    ''' <summary>
    ''' Saves the collection in one pass: new items are inserted, other changed items are updated
    ''' under the Mod_Dt condition, then DeletedItems are deleted. UpdateSyncColumn decides whether
    ''' updates write PO_DTL_ID; inserts always write it.
    ''' </summary>
    Public Sub Update(c As LocalPODtlCollection, UpdateSyncColumn As Boolean)
        Try
        ' When nothing has changed, no command is sent.
        If c.HasChanges Then
            ' The connection is opened once for the whole batch and closed in Finally, even if a
            ' command throws part way through.
            OpenConn(dl)
            For Each v As LocalPODtl In c
                ' Inserted items take the insert path. Only items that are not inserted and have
                ' changes are updated.
                If v.IsInserted Then
                    ' A new key from GetKey replaces any Local_PO_Dtl_ID on the object before
                    ' values are bound. @P15 therefore carries the new key, and ReReadRow can find
                    ' the row.
                    v.Local_PO_Dtl_ID = GetKey()
                    ' Values that are Nothing are bound as DBNull, so the column becomes NULL.
                    If v.PO_Dtl_ID IsNot Nothing Then cmdInsert.Parameters("@P1").Value = v.PO_Dtl_ID Else cmdInsert.Parameters("@P1").Value = DBNull.Value
                    If v.PO_ID IsNot Nothing Then cmdInsert.Parameters("@P2").Value = v.PO_ID Else cmdInsert.Parameters("@P2").Value = DBNull.Value
                    If v.Item_ID IsNot Nothing Then cmdInsert.Parameters("@P3").Value = v.Item_ID Else cmdInsert.Parameters("@P3").Value = DBNull.Value
                    ' In Visual Basic a Nothing string compares equal to String.Empty, so both
                    ' empty and unset text are stored as NULL and an empty string is never
                    ' written.
                    If v.Vendor_PartNo_TX <> String.Empty Then cmdInsert.Parameters("@P4").Value = v.Vendor_PartNo_TX Else cmdInsert.Parameters("@P4").Value = DBNull.Value
                    If v.Item_Desc_TX <> String.Empty Then cmdInsert.Parameters("@P5").Value = v.Item_Desc_TX Else cmdInsert.Parameters("@P5").Value = DBNull.Value
                    If v.Warehouse_ID IsNot Nothing Then cmdInsert.Parameters("@P6").Value = v.Warehouse_ID Else cmdInsert.Parameters("@P6").Value = DBNull.Value
                    If v.Qty_NR IsNot Nothing Then cmdInsert.Parameters("@P7").Value = v.Qty_NR Else cmdInsert.Parameters("@P7").Value = DBNull.Value
                    If v.Cost_NR IsNot Nothing Then cmdInsert.Parameters("@P8").Value = v.Cost_NR Else cmdInsert.Parameters("@P8").Value = DBNull.Value
                    If v.Comments_TX <> String.Empty Then cmdInsert.Parameters("@P9").Value = v.Comments_TX Else cmdInsert.Parameters("@P9").Value = DBNull.Value
                    If v.Creat_BY <> String.Empty Then cmdInsert.Parameters("@P10").Value = v.Creat_BY Else cmdInsert.Parameters("@P10").Value = DBNull.Value
                    If v.Activ_YN <> String.Empty Then cmdInsert.Parameters("@P11").Value = v.Activ_YN Else cmdInsert.Parameters("@P11").Value = DBNull.Value
                    If v.Case_Qty_NR IsNot Nothing Then cmdInsert.Parameters("@P12").Value = v.Case_Qty_NR Else cmdInsert.Parameters("@P12").Value = DBNull.Value
                    If v.Case_Cost_NR IsNot Nothing Then cmdInsert.Parameters("@P13").Value = v.Case_Cost_NR Else cmdInsert.Parameters("@P13").Value = DBNull.Value
                    If v.Case_NR IsNot Nothing Then cmdInsert.Parameters("@P14").Value = v.Case_NR Else cmdInsert.Parameters("@P14").Value = DBNull.Value
                    If v.Local_PO_Dtl_ID <> String.Empty Then cmdInsert.Parameters("@P15").Value = v.Local_PO_Dtl_ID Else cmdInsert.Parameters("@P15").Value = DBNull.Value
                    ' UPDATED_YN is written as 'Y' on every insert here, whatever the object's
                    ' Updated_YN holds.
                    cmdInsert.Parameters("@P16").Value = "Y"
                    If v.Discontinued_YN <> String.Empty Then cmdInsert.Parameters("@P17").Value = v.Discontinued_YN Else cmdInsert.Parameters("@P17").Value = DBNull.Value
                    If v.Ref_Item_CD <> String.Empty Then cmdInsert.Parameters("@P18").Value = v.Ref_Item_CD Else cmdInsert.Parameters("@P18").Value = DBNull.Value
                    If v.Category_Name_Tx <> String.Empty Then cmdInsert.Parameters("@P19").Value = v.Category_Name_Tx Else cmdInsert.Parameters("@P19").Value = DBNull.Value
                    If v.Dept_Name_Tx <> String.Empty Then cmdInsert.Parameters("@P20").Value = v.Dept_Name_Tx Else cmdInsert.Parameters("@P20").Value = DBNull.Value
                    If v.Color_Name_TX <> String.Empty Then cmdInsert.Parameters("@P21").Value = v.Color_Name_TX Else cmdInsert.Parameters("@P21").Value = DBNull.Value
                    If v.ItemNum <> String.Empty Then cmdInsert.Parameters("@P22").Value = v.ItemNum Else cmdInsert.Parameters("@P22").Value = DBNull.Value
                    If v.Style_TX <> String.Empty Then cmdInsert.Parameters("@P23").Value = v.Style_TX Else cmdInsert.Parameters("@P23").Value = DBNull.Value
                    If v.Size_TX <> String.Empty Then cmdInsert.Parameters("@P24").Value = v.Size_TX Else cmdInsert.Parameters("@P24").Value = DBNull.Value
                    If v.Vendor_Name_TX <> String.Empty Then cmdInsert.Parameters("@P25").Value = v.Vendor_Name_TX Else cmdInsert.Parameters("@P25").Value = DBNull.Value
                    If v.Mfg_ID IsNot Nothing Then cmdInsert.Parameters("@P26").Value = v.Mfg_ID Else cmdInsert.Parameters("@P26").Value = DBNull.Value
                    If v.Local_PO_ID <> String.Empty Then cmdInsert.Parameters("@P27").Value = v.Local_PO_ID Else cmdInsert.Parameters("@P27").Value = DBNull.Value
                    ' Each item is sent at once. An exception here ends the loop, leaving later
                    ' items unsent and DeletedItems untouched.
                    executeCRUD(cmdInsert, dl)
                    ' Re-reading picks up the CREAT_DT and MOD_DT that SQLite filled in. The
                    ' object's later guarded update or delete matches only once Mod_DT holds the
                    ' stored value, which this re-read provides.
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                ElseIf v.HasChanges Then
                    ' @P1 is bound even when the PO_DTL_ID assignment is removed from the text
                    ' just below.
                    If v.PO_Dtl_ID IsNot Nothing Then cmdUpdate.Parameters("@P1").Value = v.PO_Dtl_ID Else cmdUpdate.Parameters("@P1").Value = DBNull.Value
                    ' The command text is a shared field, so this edit persists across calls. With
                    ' UpdateSyncColumn False, ' PO_DTL_ID = @P1,' is cut out, giving 'set PO_ID =
                    ' @P2, ...'. With True and the piece missing, it is put back in front of
                    ' PO_ID. Both replacements depend on those exact substrings.
                    If Not UpdateSyncColumn Then
                        cmdUpdate.CommandText = cmdUpdate.CommandText.Replace(" PO_DTL_ID = @P1,", "")
                    ElseIf Not cmdUpdate.CommandText.Contains(" PO_DTL_ID = @P1,") Then
                        cmdUpdate.CommandText = cmdUpdate.CommandText.Replace("set PO_ID = @P2,", "set PO_DTL_ID = @P1, PO_ID = @P2,")
                    End If
                    If v.PO_ID IsNot Nothing Then cmdUpdate.Parameters("@P2").Value = v.PO_ID Else cmdUpdate.Parameters("@P2").Value = DBNull.Value
                    If v.Item_ID IsNot Nothing Then cmdUpdate.Parameters("@P3").Value = v.Item_ID Else cmdUpdate.Parameters("@P3").Value = DBNull.Value
                    If v.Vendor_PartNo_TX <> String.Empty Then cmdUpdate.Parameters("@P4").Value = v.Vendor_PartNo_TX Else cmdUpdate.Parameters("@P4").Value = DBNull.Value
                    If v.Item_Desc_TX <> String.Empty Then cmdUpdate.Parameters("@P5").Value = v.Item_Desc_TX Else cmdUpdate.Parameters("@P5").Value = DBNull.Value
                    If v.Warehouse_ID IsNot Nothing Then cmdUpdate.Parameters("@P6").Value = v.Warehouse_ID Else cmdUpdate.Parameters("@P6").Value = DBNull.Value
                    If v.Qty_NR IsNot Nothing Then cmdUpdate.Parameters("@P7").Value = v.Qty_NR Else cmdUpdate.Parameters("@P7").Value = DBNull.Value
                    If v.Cost_NR IsNot Nothing Then cmdUpdate.Parameters("@P8").Value = v.Cost_NR Else cmdUpdate.Parameters("@P8").Value = DBNull.Value
                    If v.Comments_TX <> String.Empty Then cmdUpdate.Parameters("@P9").Value = v.Comments_TX Else cmdUpdate.Parameters("@P9").Value = DBNull.Value
                    ' Unlike the insert, the update writes CREAT_DT (@P10) and MOD_BY (@P12) from
                    ' the object, so a Nothing value there sets the stored column to NULL.
                    If v.Creat_DT IsNot Nothing Then cmdUpdate.Parameters("@P10").Value = v.Creat_DT Else cmdUpdate.Parameters("@P10").Value = DBNull.Value
                    If v.Creat_BY <> String.Empty Then cmdUpdate.Parameters("@P11").Value = v.Creat_BY Else cmdUpdate.Parameters("@P11").Value = DBNull.Value
                    If v.Mod_BY <> String.Empty Then cmdUpdate.Parameters("@P12").Value = v.Mod_BY Else cmdUpdate.Parameters("@P12").Value = DBNull.Value
                    If v.Activ_YN <> String.Empty Then cmdUpdate.Parameters("@P13").Value = v.Activ_YN Else cmdUpdate.Parameters("@P13").Value = DBNull.Value
                    If v.Case_Qty_NR IsNot Nothing Then cmdUpdate.Parameters("@P14").Value = v.Case_Qty_NR Else cmdUpdate.Parameters("@P14").Value = DBNull.Value
                    If v.Case_Cost_NR IsNot Nothing Then cmdUpdate.Parameters("@P15").Value = v.Case_Cost_NR Else cmdUpdate.Parameters("@P15").Value = DBNull.Value
                    If v.Case_NR IsNot Nothing Then cmdUpdate.Parameters("@P16").Value = v.Case_NR Else cmdUpdate.Parameters("@P16").Value = DBNull.Value
                    ' UPDATED_YN is forced to 'Y' on every update, as it is on inserts.
                    cmdUpdate.Parameters("@P17").Value = "Y"
                    If v.Discontinued_YN <> String.Empty Then cmdUpdate.Parameters("@P18").Value = v.Discontinued_YN Else cmdUpdate.Parameters("@P18").Value = DBNull.Value
                    If v.Ref_Item_CD <> String.Empty Then cmdUpdate.Parameters("@P19").Value = v.Ref_Item_CD Else cmdUpdate.Parameters("@P19").Value = DBNull.Value
                    If v.Category_Name_Tx <> String.Empty Then cmdUpdate.Parameters("@P20").Value = v.Category_Name_Tx Else cmdUpdate.Parameters("@P20").Value = DBNull.Value
                    If v.Dept_Name_Tx <> String.Empty Then cmdUpdate.Parameters("@P21").Value = v.Dept_Name_Tx Else cmdUpdate.Parameters("@P21").Value = DBNull.Value
                    If v.Color_Name_TX <> String.Empty Then cmdUpdate.Parameters("@P22").Value = v.Color_Name_TX Else cmdUpdate.Parameters("@P22").Value = DBNull.Value
                    If v.ItemNum <> String.Empty Then cmdUpdate.Parameters("@P23").Value = v.ItemNum Else cmdUpdate.Parameters("@P23").Value = DBNull.Value
                    If v.Style_TX <> String.Empty Then cmdUpdate.Parameters("@P24").Value = v.Style_TX Else cmdUpdate.Parameters("@P24").Value = DBNull.Value
                    If v.Size_TX <> String.Empty Then cmdUpdate.Parameters("@P25").Value = v.Size_TX Else cmdUpdate.Parameters("@P25").Value = DBNull.Value
                    If v.Vendor_Name_TX <> String.Empty Then cmdUpdate.Parameters("@P26").Value = v.Vendor_Name_TX Else cmdUpdate.Parameters("@P26").Value = DBNull.Value
                    If v.Mfg_ID IsNot Nothing Then cmdUpdate.Parameters("@P27").Value = v.Mfg_ID Else cmdUpdate.Parameters("@P27").Value = DBNull.Value
                    If v.Local_PO_ID <> String.Empty Then cmdUpdate.Parameters("@P28").Value = v.Local_PO_ID Else cmdUpdate.Parameters("@P28").Value = DBNull.Value
                    ' Binds the key and the Mod_DT held since the load or last re-read. If another
                    ' write changed Mod_Dt in between, no row matches.
                    cmdUpdate.Parameters("@P29").Value = v.Local_PO_Dtl_ID
                    cmdUpdate.Parameters("@P30").Value = v.Mod_DT
                    executeCRUD(cmdUpdate, dl)
                    ' Refreshes Mod_DT to the value just written. Without this re-read the object
                    ' keeps the old Mod_DT while the row has the new one, so its next guarded
                    ' update or delete matches nothing.
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                End If
            Next
            ' Deletes run after all inserts and updates, each matched on key and Mod_DT.
            For Each v As LocalPODtl In c.DeletedItems
                cmdDelete.Parameters("@P1").Value = v.Local_PO_Dtl_ID
                cmdDelete.Parameters("@P2").Value = v.Mod_DT
                executeCRUD(cmdDelete, dl)
            Next
            ' Cleared only after every delete ran without an exception. If one fails, the list
            ' still holds its items.
            c.DeletedItems.Clear()
        End If
        Finally
            ' Runs on every exit, including the no-change case and after an exception.
            CloseConn(dl)
        End Try
    End Sub
    ''' <summary>
    ''' Same as ForceUpdateOrInsert(c, False), which leaves PO_DTL_ID out of the set list.
    ''' </summary>
    Public Sub ForceUpdateOrInsert(c As LocalPODtlCollection)
        ForceUpdateOrInsert(c, False)
    End Sub
    ''' <summary>
    ''' Writes each changed item matched by key alone, ignoring Mod_Dt, and inserts it as a new row
    ''' when executeCRUD raises DBConcurrencyException. DeletedItems are not processed and
    ''' IsInserted is not checked, so new items also try the update first.
    ''' </summary>
    Public Sub ForceUpdateOrInsert(c As LocalPODtlCollection, UpdateSyncColumn As Boolean)
        ' Returns before opening the connection when nothing has changed. The connection is opened
        ' outside Try, so CloseConn runs only after it was opened.
        If Not c.HasChanges Then Exit Sub
        OpenConn(dl)
        Try
        For Each v As LocalPODtl In c
            ' Unchanged items are skipped.
            If v.HasChanges Then
                Try
                    If v.PO_Dtl_ID IsNot Nothing Then cmdForceUpdate.Parameters("@P1").Value = v.PO_Dtl_ID Else cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
                    ' Same persistent text edit as in Update, applied to cmdForceUpdate's own
                    ' text.
                    If Not UpdateSyncColumn Then
                        cmdForceUpdate.CommandText = cmdForceUpdate.CommandText.Replace(" PO_DTL_ID = @P1,", "")
                    ElseIf Not cmdForceUpdate.CommandText.Contains(" PO_DTL_ID = @P1,") Then
                        cmdForceUpdate.CommandText = cmdForceUpdate.CommandText.Replace("set PO_ID = @P2,", "set PO_DTL_ID = @P1, PO_ID = @P2,")
                    End If
                    If v.PO_ID IsNot Nothing Then cmdForceUpdate.Parameters("@P2").Value = v.PO_ID Else cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
                    If v.Item_ID IsNot Nothing Then cmdForceUpdate.Parameters("@P3").Value = v.Item_ID Else cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
                    If v.Vendor_PartNo_TX <> String.Empty Then cmdForceUpdate.Parameters("@P4").Value = v.Vendor_PartNo_TX Else cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
                    If v.Item_Desc_TX <> String.Empty Then cmdForceUpdate.Parameters("@P5").Value = v.Item_Desc_TX Else cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
                    If v.Warehouse_ID IsNot Nothing Then cmdForceUpdate.Parameters("@P6").Value = v.Warehouse_ID Else cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
                    If v.Qty_NR IsNot Nothing Then cmdForceUpdate.Parameters("@P7").Value = v.Qty_NR Else cmdForceUpdate.Parameters("@P7").Value = DBNull.Value
                    If v.Cost_NR IsNot Nothing Then cmdForceUpdate.Parameters("@P8").Value = v.Cost_NR Else cmdForceUpdate.Parameters("@P8").Value = DBNull.Value
                    If v.Comments_TX <> String.Empty Then cmdForceUpdate.Parameters("@P9").Value = v.Comments_TX Else cmdForceUpdate.Parameters("@P9").Value = DBNull.Value
                    If v.Creat_DT IsNot Nothing Then cmdForceUpdate.Parameters("@P10").Value = v.Creat_DT Else cmdForceUpdate.Parameters("@P10").Value = DBNull.Value
                    If v.Creat_BY <> String.Empty Then cmdForceUpdate.Parameters("@P11").Value = v.Creat_BY Else cmdForceUpdate.Parameters("@P11").Value = DBNull.Value
                    If v.Mod_BY <> String.Empty Then cmdForceUpdate.Parameters("@P12").Value = v.Mod_BY Else cmdForceUpdate.Parameters("@P12").Value = DBNull.Value
                    If v.Activ_YN <> String.Empty Then cmdForceUpdate.Parameters("@P13").Value = v.Activ_YN Else cmdForceUpdate.Parameters("@P13").Value = DBNull.Value
                    If v.Case_Qty_NR IsNot Nothing Then cmdForceUpdate.Parameters("@P14").Value = v.Case_Qty_NR Else cmdForceUpdate.Parameters("@P14").Value = DBNull.Value
                    If v.Case_Cost_NR IsNot Nothing Then cmdForceUpdate.Parameters("@P15").Value = v.Case_Cost_NR Else cmdForceUpdate.Parameters("@P15").Value = DBNull.Value
                    If v.Case_NR IsNot Nothing Then cmdForceUpdate.Parameters("@P16").Value = v.Case_NR Else cmdForceUpdate.Parameters("@P16").Value = DBNull.Value
                    cmdForceUpdate.Parameters("@P17").Value = "Y"
                    If v.Discontinued_YN <> String.Empty Then cmdForceUpdate.Parameters("@P18").Value = v.Discontinued_YN Else cmdForceUpdate.Parameters("@P18").Value = DBNull.Value
                    If v.Ref_Item_CD <> String.Empty Then cmdForceUpdate.Parameters("@P19").Value = v.Ref_Item_CD Else cmdForceUpdate.Parameters("@P19").Value = DBNull.Value
                    If v.Category_Name_Tx <> String.Empty Then cmdForceUpdate.Parameters("@P20").Value = v.Category_Name_Tx Else cmdForceUpdate.Parameters("@P20").Value = DBNull.Value
                    If v.Dept_Name_Tx <> String.Empty Then cmdForceUpdate.Parameters("@P21").Value = v.Dept_Name_Tx Else cmdForceUpdate.Parameters("@P21").Value = DBNull.Value
                    If v.Color_Name_TX <> String.Empty Then cmdForceUpdate.Parameters("@P22").Value = v.Color_Name_TX Else cmdForceUpdate.Parameters("@P22").Value = DBNull.Value
                    If v.ItemNum <> String.Empty Then cmdForceUpdate.Parameters("@P23").Value = v.ItemNum Else cmdForceUpdate.Parameters("@P23").Value = DBNull.Value
                    If v.Style_TX <> String.Empty Then cmdForceUpdate.Parameters("@P24").Value = v.Style_TX Else cmdForceUpdate.Parameters("@P24").Value = DBNull.Value
                    If v.Size_TX <> String.Empty Then cmdForceUpdate.Parameters("@P25").Value = v.Size_TX Else cmdForceUpdate.Parameters("@P25").Value = DBNull.Value
                    If v.Vendor_Name_TX <> String.Empty Then cmdForceUpdate.Parameters("@P26").Value = v.Vendor_Name_TX Else cmdForceUpdate.Parameters("@P26").Value = DBNull.Value
                    If v.Mfg_ID IsNot Nothing Then cmdForceUpdate.Parameters("@P27").Value = v.Mfg_ID Else cmdForceUpdate.Parameters("@P27").Value = DBNull.Value
                    If v.Local_PO_ID <> String.Empty Then cmdForceUpdate.Parameters("@P28").Value = v.Local_PO_ID Else cmdForceUpdate.Parameters("@P28").Value = DBNull.Value
                    ' Only the key is matched, so the row is overwritten whatever its Mod_Dt.
                    cmdForceUpdate.Parameters("@P29").Value = v.Local_PO_Dtl_ID
                    executeCRUD(cmdForceUpdate, dl)
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                Catch ex As DBConcurrencyException
                    ' The item gets a brand-new key, replacing the one the update used. The insert
                    ' then binds its values exactly as Update's insert path does, including
                    ' UPDATED_YN 'Y'.
                    v.Local_PO_Dtl_ID = GetKey()
                    If v.PO_Dtl_ID IsNot Nothing Then cmdInsert.Parameters("@P1").Value = v.PO_Dtl_ID Else cmdInsert.Parameters("@P1").Value = DBNull.Value
                    If v.PO_ID IsNot Nothing Then cmdInsert.Parameters("@P2").Value = v.PO_ID Else cmdInsert.Parameters("@P2").Value = DBNull.Value
                    If v.Item_ID IsNot Nothing Then cmdInsert.Parameters("@P3").Value = v.Item_ID Else cmdInsert.Parameters("@P3").Value = DBNull.Value
                    If v.Vendor_PartNo_TX <> String.Empty Then cmdInsert.Parameters("@P4").Value = v.Vendor_PartNo_TX Else cmdInsert.Parameters("@P4").Value = DBNull.Value
                    If v.Item_Desc_TX <> String.Empty Then cmdInsert.Parameters("@P5").Value = v.Item_Desc_TX Else cmdInsert.Parameters("@P5").Value = DBNull.Value
                    If v.Warehouse_ID IsNot Nothing Then cmdInsert.Parameters("@P6").Value = v.Warehouse_ID Else cmdInsert.Parameters("@P6").Value = DBNull.Value
                    If v.Qty_NR IsNot Nothing Then cmdInsert.Parameters("@P7").Value = v.Qty_NR Else cmdInsert.Parameters("@P7").Value = DBNull.Value
                    If v.Cost_NR IsNot Nothing Then cmdInsert.Parameters("@P8").Value = v.Cost_NR Else cmdInsert.Parameters("@P8").Value = DBNull.Value
                    If v.Comments_TX <> String.Empty Then cmdInsert.Parameters("@P9").Value = v.Comments_TX Else cmdInsert.Parameters("@P9").Value = DBNull.Value
                    If v.Creat_BY <> String.Empty Then cmdInsert.Parameters("@P10").Value = v.Creat_BY Else cmdInsert.Parameters("@P10").Value = DBNull.Value
                    If v.Activ_YN <> String.Empty Then cmdInsert.Parameters("@P11").Value = v.Activ_YN Else cmdInsert.Parameters("@P11").Value = DBNull.Value
                    If v.Case_Qty_NR IsNot Nothing Then cmdInsert.Parameters("@P12").Value = v.Case_Qty_NR Else cmdInsert.Parameters("@P12").Value = DBNull.Value
                    If v.Case_Cost_NR IsNot Nothing Then cmdInsert.Parameters("@P13").Value = v.Case_Cost_NR Else cmdInsert.Parameters("@P13").Value = DBNull.Value
                    If v.Case_NR IsNot Nothing Then cmdInsert.Parameters("@P14").Value = v.Case_NR Else cmdInsert.Parameters("@P14").Value = DBNull.Value
                    If v.Local_PO_Dtl_ID <> String.Empty Then cmdInsert.Parameters("@P15").Value = v.Local_PO_Dtl_ID Else cmdInsert.Parameters("@P15").Value = DBNull.Value
                    cmdInsert.Parameters("@P16").Value = "Y"
                    If v.Discontinued_YN <> String.Empty Then cmdInsert.Parameters("@P17").Value = v.Discontinued_YN Else cmdInsert.Parameters("@P17").Value = DBNull.Value
                    If v.Ref_Item_CD <> String.Empty Then cmdInsert.Parameters("@P18").Value = v.Ref_Item_CD Else cmdInsert.Parameters("@P18").Value = DBNull.Value
                    If v.Category_Name_Tx <> String.Empty Then cmdInsert.Parameters("@P19").Value = v.Category_Name_Tx Else cmdInsert.Parameters("@P19").Value = DBNull.Value
                    If v.Dept_Name_Tx <> String.Empty Then cmdInsert.Parameters("@P20").Value = v.Dept_Name_Tx Else cmdInsert.Parameters("@P20").Value = DBNull.Value
                    If v.Color_Name_TX <> String.Empty Then cmdInsert.Parameters("@P21").Value = v.Color_Name_TX Else cmdInsert.Parameters("@P21").Value = DBNull.Value
                    If v.ItemNum <> String.Empty Then cmdInsert.Parameters("@P22").Value = v.ItemNum Else cmdInsert.Parameters("@P22").Value = DBNull.Value
                    If v.Style_TX <> String.Empty Then cmdInsert.Parameters("@P23").Value = v.Style_TX Else cmdInsert.Parameters("@P23").Value = DBNull.Value
                    If v.Size_TX <> String.Empty Then cmdInsert.Parameters("@P24").Value = v.Size_TX Else cmdInsert.Parameters("@P24").Value = DBNull.Value
                    If v.Vendor_Name_TX <> String.Empty Then cmdInsert.Parameters("@P25").Value = v.Vendor_Name_TX Else cmdInsert.Parameters("@P25").Value = DBNull.Value
                    If v.Mfg_ID IsNot Nothing Then cmdInsert.Parameters("@P26").Value = v.Mfg_ID Else cmdInsert.Parameters("@P26").Value = DBNull.Value
                    If v.Local_PO_ID <> String.Empty Then cmdInsert.Parameters("@P27").Value = v.Local_PO_ID Else cmdInsert.Parameters("@P27").Value = DBNull.Value
                    executeCRUD(cmdInsert, dl)
                    ' Refreshes the object after the fallback insert, as after an update.
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                End Try
            End If
        Next
        Finally
        ' Closes the connection whether the loop finished or threw.
        CloseConn(dl)
        End Try
    End Sub

    Public Sub ForceInsert(c As LocalPODtlCollection)
        ' There is no HasChanges check, so an empty collection still opens and closes the
        ' connection.
        OpenConn(dl)
        Try
        For Each v As LocalPODtl In c
            ' Any existing Local_PO_Dtl_ID on the object is replaced before binding.
            v.Local_PO_Dtl_ID = GetKey()
            If v.PO_Dtl_ID IsNot Nothing Then cmdInsert.Parameters("@P1").Value = v.PO_Dtl_ID Else cmdInsert.Parameters("@P1").Value = DBNull.Value
            If v.PO_ID IsNot Nothing Then cmdInsert.Parameters("@P2").Value = v.PO_ID Else cmdInsert.Parameters("@P2").Value = DBNull.Value
            If v.Item_ID IsNot Nothing Then cmdInsert.Parameters("@P3").Value = v.Item_ID Else cmdInsert.Parameters("@P3").Value = DBNull.Value
            If v.Vendor_PartNo_TX <> String.Empty Then cmdInsert.Parameters("@P4").Value = v.Vendor_PartNo_TX Else cmdInsert.Parameters("@P4").Value = DBNull.Value
            If v.Item_Desc_TX <> String.Empty Then cmdInsert.Parameters("@P5").Value = v.Item_Desc_TX Else cmdInsert.Parameters("@P5").Value = DBNull.Value
            If v.Warehouse_ID IsNot Nothing Then cmdInsert.Parameters("@P6").Value = v.Warehouse_ID Else cmdInsert.Parameters("@P6").Value = DBNull.Value
            If v.Qty_NR IsNot Nothing Then cmdInsert.Parameters("@P7").Value = v.Qty_NR Else cmdInsert.Parameters("@P7").Value = DBNull.Value
            If v.Cost_NR IsNot Nothing Then cmdInsert.Parameters("@P8").Value = v.Cost_NR Else cmdInsert.Parameters("@P8").Value = DBNull.Value
            If v.Comments_TX <> String.Empty Then cmdInsert.Parameters("@P9").Value = v.Comments_TX Else cmdInsert.Parameters("@P9").Value = DBNull.Value
            If v.Creat_BY <> String.Empty Then cmdInsert.Parameters("@P10").Value = v.Creat_BY Else cmdInsert.Parameters("@P10").Value = DBNull.Value
            If v.Activ_YN <> String.Empty Then cmdInsert.Parameters("@P11").Value = v.Activ_YN Else cmdInsert.Parameters("@P11").Value = DBNull.Value
            If v.Case_Qty_NR IsNot Nothing Then cmdInsert.Parameters("@P12").Value = v.Case_Qty_NR Else cmdInsert.Parameters("@P12").Value = DBNull.Value
            If v.Case_Cost_NR IsNot Nothing Then cmdInsert.Parameters("@P13").Value = v.Case_Cost_NR Else cmdInsert.Parameters("@P13").Value = DBNull.Value
            If v.Case_NR IsNot Nothing Then cmdInsert.Parameters("@P14").Value = v.Case_NR Else cmdInsert.Parameters("@P14").Value = DBNull.Value
            If v.Local_PO_Dtl_ID <> String.Empty Then cmdInsert.Parameters("@P15").Value = v.Local_PO_Dtl_ID Else cmdInsert.Parameters("@P15").Value = DBNull.Value
            ' Here an empty or unset Updated_YN is stored as NULL instead of 'Y'.
            If v.Updated_YN <> String.Empty Then cmdInsert.Parameters("@P16").Value = v.Updated_YN Else cmdInsert.Parameters("@P16").Value = DBNull.Value
            If v.Discontinued_YN <> String.Empty Then cmdInsert.Parameters("@P17").Value = v.Discontinued_YN Else cmdInsert.Parameters("@P17").Value = DBNull.Value
            If v.Ref_Item_CD <> String.Empty Then cmdInsert.Parameters("@P18").Value = v.Ref_Item_CD Else cmdInsert.Parameters("@P18").Value = DBNull.Value
            If v.Category_Name_Tx <> String.Empty Then cmdInsert.Parameters("@P19").Value = v.Category_Name_Tx Else cmdInsert.Parameters("@P19").Value = DBNull.Value
            If v.Dept_Name_Tx <> String.Empty Then cmdInsert.Parameters("@P20").Value = v.Dept_Name_Tx Else cmdInsert.Parameters("@P20").Value = DBNull.Value
            If v.Color_Name_TX <> String.Empty Then cmdInsert.Parameters("@P21").Value = v.Color_Name_TX Else cmdInsert.Parameters("@P21").Value = DBNull.Value
            If v.ItemNum <> String.Empty Then cmdInsert.Parameters("@P22").Value = v.ItemNum Else cmdInsert.Parameters("@P22").Value = DBNull.Value
            If v.Style_TX <> String.Empty Then cmdInsert.Parameters("@P23").Value = v.Style_TX Else cmdInsert.Parameters("@P23").Value = DBNull.Value
            If v.Size_TX <> String.Empty Then cmdInsert.Parameters("@P24").Value = v.Size_TX Else cmdInsert.Parameters("@P24").Value = DBNull.Value
            If v.Vendor_Name_TX <> String.Empty Then cmdInsert.Parameters("@P25").Value = v.Vendor_Name_TX Else cmdInsert.Parameters("@P25").Value = DBNull.Value
            If v.Mfg_ID IsNot Nothing Then cmdInsert.Parameters("@P26").Value = v.Mfg_ID Else cmdInsert.Parameters("@P26").Value = DBNull.Value
            If v.Local_PO_ID <> String.Empty Then cmdInsert.Parameters("@P27").Value = v.Local_PO_ID Else cmdInsert.Parameters("@P27").Value = DBNull.Value
            ' A failure stops the loop after the items before it have already been sent.
            executeCRUD(cmdInsert, dl)
        Next
        Finally
        CloseConn(dl)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of PO_Dtl with a one-off command on the shared connection.
    ''' </summary>
    Public Sub DeleteAll()
        Dim cmd As New SQLite.SQLiteCommand
        cmd.CommandText = "delete from [PO_Dtl]"
        cmd.Connection = dl.GetConn()
        OpenConn(dl)
        Try
        executeCRUD(cmd, dl)
        Finally
        CloseConn(dl)
        End Try
    End Sub
    ''' <summary>
    ''' Sets UPDATED_YN to 'N' for the row with the given Local_PO_Dtl_ID. It is the only code here
    ''' that writes 'N'; inserts and updates through Update and ForceUpdateOrInsert write 'Y'.
    ''' </summary>
    Public Sub CancelHasChanges(id As String)
        Dim cmd = New SQLite.SQLiteCommand()
        cmd.CommandText = "update [PO_Dtl] set UPDATED_YN = 'N' where Local_PO_Dtl_ID = @P1"
        ' If() passes String.Empty in place of a Nothing id, so the parameter always holds a
        ' string.
        cmd.Parameters.Add(New SQLite.SQLiteParameter("@P1", If(id, String.Empty)))
        cmd.Connection = dl.GetConn
        OpenConn(dl)
        Try
        executeCRUD(cmd, dl)
        Finally
        CloseConn(dl)
        End Try
    End Sub
End Class
