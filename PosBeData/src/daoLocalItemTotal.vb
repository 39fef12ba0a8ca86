''' <summary>
''' Maps rows of the SQLite table Item_Total to LocalItemTotal objects and writes a
''' LocalItemTotalCollection's changes back. The constructor prepares reusable parameterised
''' commands once. Loading runs a generated select, and LoadObjectData copies each column into a new
''' or existing object. ReReadRow refreshes one object by Item_ID after a write when
''' UpdateRowWithDBValuesAfterInsertOrUpdate is set. Update sends inserts and changed rows first,
''' then deletes from DeletedItems, and its update and delete statements only match a row whose
''' columns still hold the object's original values. ForceUpdateOrInsert, ForceInsert and DeleteAll
''' skip that check and write by key alone or across the whole table.
''' </summary>
Class daoLocalItemTotal
Inherits GalriVik.BaseQuery

    ''' <summary>
    ''' Connection source given to the constructor. Every prepared command takes its connection from
    ''' it, and the inherited OpenConn/CloseConn calls receive it around each write batch.
    ''' </summary>
    Dim dl As GalriVik.IDBConn

    Dim cmdSelect As New SQLite.SQLiteCommand
    ''' <summary>
    ''' These commands are built once and reused for every row. Each write method fills in all of a
    ''' command's parameters before running it, because a parameter left unset would still hold the
    ''' previous row's value.
    ''' </summary>
    Dim cmdInsert As New SQLite.SQLiteCommand
    Dim cmdUpdate As New SQLite.SQLiteCommand
    Dim cmdDelete As New SQLite.SQLiteCommand
    Dim cmdForceUpdate As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Fetches a single row by Item_ID for ReReadRow.
    ''' </summary>
    Dim cmdReReadRow As New SQLite.SQLiteCommand
    Public Sub New(ByVal cDl As GalriVik.IDBConn)
        dl = cDl
        ' SelectStr is inherited. It is both the default select for LoadLocalItemTotals and the
        ' prefix of cmdReReadRow below, so changing it changes both.
        SelectStr = "Select * from [Item_Total]"
        ' The insert writes all seven columns, Item_ID included, with @P1..@P7 in the listed
        ' column order.
        cmdInsert.CommandText = " insert into [Item_Total](ITEM_ID,LAST_ORDERED_QTY_NR,ACTIV_YN,MOD_DT,PO_DT,SALES_HISTORY_NR,HISTORY_DAYS_SETTING_NR) values (@P1,@P2,@P3,@P4,@P5,@P6,@P7)"
        ' This is an optimistic check. AND binds tighter than OR, so each pair reads (flag = 1 AND
        ' col IS NULL) OR col = original. Example: an original LAST_ORDERED_QTY_NR of 5 gives @P8
        ' = 0 and @P9 = 5, so the row matches only if the column still holds 5. An original of
        ' Nothing gives @P8 = 1 and @P9 = NULL, and because col = NULL is never true, the row
        ' matches only if the column is still null. Item_ID is only the key and is never itself
        ' updated.
        cmdUpdate.CommandText = "update [Item_Total] set LAST_ORDERED_QTY_NR = @P1, ACTIV_YN = @P2, MOD_DT = @P3, PO_DT = @P4, SALES_HISTORY_NR = @P5, HISTORY_DAYS_SETTING_NR = @P6 where Item_ID = @P7 And (@P8 = 1 And LAST_ORDERED_QTY_NR is null or LAST_ORDERED_QTY_NR=@P9) And (@P10 = 1 And ACTIV_YN is null or ACTIV_YN=@P11) And (@P12 = 1 And MOD_DT is null or MOD_DT=@P13) And (@P14 = 1 And PO_DT is null or PO_DT=@P15) And (@P16 = 1 And SALES_HISTORY_NR is null or SALES_HISTORY_NR=@P17) And (@P18 = 1 And HISTORY_DAYS_SETTING_NR is null or HISTORY_DAYS_SETTING_NR=@P19)"
        ' Uses the same SET list as cmdUpdate but is keyed on Item_ID alone, so it overwrites
        ' whatever the row currently holds.
        cmdForceUpdate.CommandText = "update [Item_Total] set LAST_ORDERED_QTY_NR = @P1, ACTIV_YN = @P2, MOD_DT = @P3, PO_DT = @P4, SALES_HISTORY_NR = @P5, HISTORY_DAYS_SETTING_NR = @P6 where Item_ID = @P7"
        ' Uses the same flag/original pairs as cmdUpdate, numbered one lower because @P1 is the
        ' key, so a row changed since it was loaded is not deleted.
        cmdDelete.CommandText = "delete from [Item_Total] where Item_ID = @P1 And (@P2 = 1 And LAST_ORDERED_QTY_NR is null or LAST_ORDERED_QTY_NR=@P3) And (@P4 = 1 And ACTIV_YN is null or ACTIV_YN=@P5) And (@P6 = 1 And MOD_DT is null or MOD_DT=@P7) And (@P8 = 1 And PO_DT is null or PO_DT=@P9) And (@P10 = 1 And SALES_HISTORY_NR is null or SALES_HISTORY_NR=@P11) And (@P12 = 1 And HISTORY_DAYS_SETTING_NR is null or HISTORY_DAYS_SETTING_NR=@P13)"
        ' Reuses the inherited select text with a key filter, so ReReadRow reads the same columns
        ' a default full load does.
        cmdReReadRow.CommandText = SelectStr & " where [Item_Total].Item_ID = @P1"

        ' Each placeholder in the command text gets one named parameter here. The write methods
        ' fill in the values per row.
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P3"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P4"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P5"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P6"))
        cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P7"))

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

        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P3"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P4"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P5"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P6"))
        cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P7"))

        cmdReReadRow.Parameters.Add(New SQLite.SQLiteParameter("@P1"))

        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P3"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P4"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P5"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P6"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P7"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P8"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P9"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P10"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P11"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P12"))
        cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P13"))


        ' Connections are attached once here. The write methods only open and close through dl and
        ' never reassign Connection on these commands.
        cmdSelect.Connection = cDl.GetConn
        cmdInsert.Connection = cDl.GetConn
        cmdUpdate.Connection = cDl.GetConn
        cmdDelete.Connection = cDl.GetConn
        cmdForceUpdate.Connection = cDl.GetConn
        cmdReReadRow.Connection = cDl.GetConn

    End Sub
    ''' <summary>
    ''' Fills the collection using the collection's own query object. This class's select and
    ''' group-by text are supplied only where that query leaves them empty.
    ''' </summary>
    Public Sub LoadLocalItemTotals(ByVal c As LocalItemTotalCollection)
        Dim myQueryGenerator As New GalriVik.SqliteQueryGenerator
        ' A query that carries its own SelectStr keeps it, so it may select fewer columns.
        ' LoadObjectData then sets the missing fields to Nothing.
        If c.Query.DataQuery.SelectStr = String.Empty Then
            c.Query.DataQuery.SelectStr = SelectStr
        End If
        ' GroupBy is copied only when the query has none and this class has one, so an empty
        ' default never overwrites anything.
        If c.Query.DataQuery.GroupBy = String.Empty And GroupBy <> String.Empty Then
            c.Query.DataQuery.GroupBy = GroupBy
        End If
        ' The generator turns the query description into a command. That command is not one of the
        ' prepared ones, so it is given a connection from dl on the next line.
        Dim sqlComm As Data.Common.DbCommand = myQueryGenerator.GetCommand(c.Query.DataQuery)
        sqlComm.Connection = dl.GetConn()
        Dim sqlDR As Data.Common.DbDataReader = getDataReader(sqlComm, dl)
        Try
        ' Column names are collected upper-cased from the reader's schema, because List.Contains
        ' is case-sensitive and LoadObjectData tests for each column by its upper-case name.
        Dim schemaTable As Data.DataTable = sqlDR.GetSchemaTable()
        Dim cols As New List(Of String)
        For Each myrow As Data.DataRow In schemaTable.Rows
            cols.Add(myrow("ColumnName").ToUpper)
        Next
        Do While sqlDR.Read()
            ' Each result row gets its own object through the collection's NewLocalItemTotal,
            ' which LoadObjectData then fills.
            Dim v As LocalItemTotal = c.NewLocalItemTotal(False)

            LoadObjectData(sqlDR, v, cols)

        Loop
        Finally
            ' Runs whether reading succeeds or throws, handing the reader and the generated
            ' command to the inherited cleanup.
            DataReaderComplete(sqlDR, sqlComm)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads one object from the row matching its current Item_ID and overwrites its fields. If
    ''' no row matches, the loop never runs and the object keeps its values.
    ''' </summary>
    Public Sub ReReadRow(v As LocalItemTotal)
        ' The key comes from the object's current Item_ID, so it must already hold the value that
        ' was written.
        cmdReReadRow.Parameters("@P1").Value = v.Item_ID
        Dim sqlDR As Data.Common.DbDataReader = getDataReader(cmdReReadRow, dl)
        Try
        Dim schemaTable As Data.DataTable = sqlDR.GetSchemaTable()
        Dim cols As New List(Of String)
        For Each myrow As Data.DataRow In schemaTable.Rows
            cols.Add(myrow("ColumnName").ToUpper)
        Next
        ' If several rows came back, each would be loaded into the same object in turn and the
        ' last one would win.
        Do While sqlDR.Read()
            LoadObjectData(sqlDR, v, cols)
        Loop
        Finally
            DataReaderComplete(sqlDR, cmdReReadRow)
        End Try
    End Sub
    ''' <summary>
    ''' Copies one reader row into v between StartDataLoad and EndDataLoad, then calls AcceptChanges
    ''' last, after every field is set. Every field is assigned on each call: a column absent from
    ''' cols or holding DBNull becomes Nothing, so a partial select clears the fields it did not
    ''' read.
    ''' </summary>
    Private Sub LoadObjectData(dr As Data.Common.DbDataReader, ByVal v As LocalItemTotal, ByVal cols As List(Of String))
        v.StartDataLoad()
        Dim schemaTable As Data.DataTable = dr.GetSchemaTable()

        ' cols.Contains is tested first so a column missing from the result is never indexed on
        ' the reader. AndAlso keeps the DBNull test from running in that case.
        If cols.Contains("ITEM_ID") AndAlso dr("ITEM_ID") IsNot DBNull.Value Then
            v.Item_ID = CDec(dr("ITEM_ID"))
        Else
            v.Item_ID = Nothing
        End If
        If cols.Contains("LAST_ORDERED_QTY_NR") AndAlso dr("LAST_ORDERED_QTY_NR") IsNot DBNull.Value Then
            v.Last_Ordered_Qty_NR = CDec(dr("LAST_ORDERED_QTY_NR"))
        Else
            v.Last_Ordered_Qty_NR = Nothing
        End If
        If cols.Contains("ACTIV_YN") AndAlso dr("ACTIV_YN") IsNot DBNull.Value Then
            ' ACTIV_YN is read through CStr, while the _NR and _DT columns go through CDec and
            ' CDate. A stored value that cannot convert throws and stops the whole load.
            v.Activ_YN = CStr(dr("ACTIV_YN"))
        Else
            v.Activ_YN = Nothing
        End If
        If cols.Contains("MOD_DT") AndAlso dr("MOD_DT") IsNot DBNull.Value Then
            v.Mod_DT = CDate(dr("MOD_DT"))
        Else
            v.Mod_DT = Nothing
        End If
        If cols.Contains("PO_DT") AndAlso dr("PO_DT") IsNot DBNull.Value Then
            v.PO_DT = CDate(dr("PO_DT"))
        Else
            v.PO_DT = Nothing
        End If
        If cols.Contains("SALES_HISTORY_NR") AndAlso dr("SALES_HISTORY_NR") IsNot DBNull.Value Then
            v.Sales_History_NR = CDec(dr("SALES_HISTORY_NR"))
        Else
            v.Sales_History_NR = Nothing
        End If
        If cols.Contains("HISTORY_DAYS_SETTING_NR") AndAlso dr("HISTORY_DAYS_SETTING_NR") IsNot DBNull.Value Then
            ' HISTORY_DAYS_SETTING_NR is read with CStr, unlike the other _NR columns. The object
            ' therefore holds it as text, and the write methods compare it with String.Empty
            ' rather than Nothing.
            v.History_Days_Setting_NR = CStr(dr("HISTORY_DAYS_SETTING_NR"))
        Else
            v.History_Days_Setting_NR = Nothing
        End If
        v.EndDataLoad()
        v.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Writes the whole collection within one open/close. Inserts and changed rows go first in
    ''' collection order, then deletes run, then DeletedItems is cleared. CloseConn in Finally runs
    ''' even when there were no changes and nothing was opened.
    ''' </summary>
    Public Sub Update(ByVal c As LocalItemTotalCollection)

        Try
        ' Nothing is written unless the collection reports changes. Pending DeletedItems are also
        ' processed only inside this check.
        If c.HasChanges Then
            OpenConn(dl)
            For Each v As LocalItemTotal In c
                ' IsInserted is tested before HasChanges, so a new row is always inserted and
                ' never sent through the concurrency-checked update.
                If v.IsInserted Then
                    If v.Item_ID IsNot Nothing Then
                        cmdInsert.Parameters("@P1").Value = v.Item_ID
                    Else
                        cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If
                    If v.Last_Ordered_Qty_NR IsNot Nothing Then
                        cmdInsert.Parameters("@P2").Value = v.Last_Ordered_Qty_NR
                    Else
                        cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If
                    ' In VB a Nothing string compares equal to String.Empty, so both Nothing and
                    ' "" are stored as NULL. The same holds for every string field below.
                    If v.Activ_YN <> String.Empty Then
                        cmdInsert.Parameters("@P3").Value = v.Activ_YN
                    Else
                        cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.Mod_DT IsNot Nothing Then
                        cmdInsert.Parameters("@P4").Value = v.Mod_DT
                    Else
                        cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.PO_DT IsNot Nothing Then
                        cmdInsert.Parameters("@P5").Value = v.PO_DT
                    Else
                        cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.Sales_History_NR IsNot Nothing Then
                        cmdInsert.Parameters("@P6").Value = v.Sales_History_NR
                    Else
                        cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If
                    If v.History_Days_Setting_NR <> String.Empty Then
                        cmdInsert.Parameters("@P7").Value = v.History_Days_Setting_NR
                    Else
                        cmdInsert.Parameters("@P7").Value = DBNull.Value
                    End If
                    executeCRUD(cmdInsert, dl)
                    ' UpdateRowWithDBValuesAfterInsertOrUpdate is inherited. When it is set, the
                    ' row is read back so the object reflects what the table now stores.
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                        ReReadRow(v)
                    End If
                ElseIf v.HasChanges Then
                    If v.Last_Ordered_Qty_NR IsNot Nothing Then
                        cmdUpdate.Parameters("@P1").Value = v.Last_Ordered_Qty_NR
                    Else
                        cmdUpdate.Parameters("@P1").Value = DBNull.Value
                    End If
                    If v.Activ_YN <> String.Empty Then
                        cmdUpdate.Parameters("@P2").Value = v.Activ_YN
                    Else
                        cmdUpdate.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Mod_DT IsNot Nothing Then
                        cmdUpdate.Parameters("@P3").Value = v.Mod_DT
                    Else
                        cmdUpdate.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.PO_DT IsNot Nothing Then
                        cmdUpdate.Parameters("@P4").Value = v.PO_DT
                    Else
                        cmdUpdate.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.Sales_History_NR IsNot Nothing Then
                        cmdUpdate.Parameters("@P5").Value = v.Sales_History_NR
                    Else
                        cmdUpdate.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.History_Days_Setting_NR <> String.Empty Then
                        cmdUpdate.Parameters("@P6").Value = v.History_Days_Setting_NR
                    Else
                        cmdUpdate.Parameters("@P6").Value = DBNull.Value
                    End If
                    ' The key is the current Item_ID. If that value changed after loading, the
                    ' update would target a different row.
                    cmdUpdate.Parameters("@P7").Value = v.Item_ID
                    ' Each column gets a flag/value pair for the WHERE clause. When the original
                    ' was Nothing, the pair is flag 1 with NULL; otherwise it is flag 0 with the
                    ' original value.
                    If v.OriginalLast_Ordered_Qty_NR Is Nothing Then
                        cmdUpdate.Parameters("@P8").Value = 1
                    Else
                        cmdUpdate.Parameters("@P8").Value = 0
                    End If
                    If v.OriginalLast_Ordered_Qty_NR IsNot Nothing Then
                        cmdUpdate.Parameters("@P9").Value = v.OriginalLast_Ordered_Qty_NR
                    Else
                        cmdUpdate.Parameters("@P9").Value = DBNull.Value
                    End If
                    ' String originals are tested with IsNullOrEmpty, so an original of "" is
                    ' treated like Nothing: flag 1 and NULL, which matches only a null column.
                    If String.IsNullOrEmpty(v.OriginalActiv_YN) Then
                        cmdUpdate.Parameters("@P10").Value = 1
                    Else
                        cmdUpdate.Parameters("@P10").Value = 0
                    End If
                    If v.OriginalActiv_YN <> String.Empty Then
                        cmdUpdate.Parameters("@P11").Value = v.OriginalActiv_YN
                    Else
                        cmdUpdate.Parameters("@P11").Value = DBNull.Value
                    End If
                    If v.OriginalMod_DT Is Nothing Then
                        cmdUpdate.Parameters("@P12").Value = 1
                    Else
                        cmdUpdate.Parameters("@P12").Value = 0
                    End If
                    If v.OriginalMod_DT IsNot Nothing Then
                        cmdUpdate.Parameters("@P13").Value = v.OriginalMod_DT
                    Else
                        cmdUpdate.Parameters("@P13").Value = DBNull.Value
                    End If
                    If v.OriginalPO_DT Is Nothing Then
                        cmdUpdate.Parameters("@P14").Value = 1
                    Else
                        cmdUpdate.Parameters("@P14").Value = 0
                    End If
                    If v.OriginalPO_DT IsNot Nothing Then
                        cmdUpdate.Parameters("@P15").Value = v.OriginalPO_DT
                    Else
                        cmdUpdate.Parameters("@P15").Value = DBNull.Value
                    End If
                    If v.OriginalSales_History_NR Is Nothing Then
                        cmdUpdate.Parameters("@P16").Value = 1
                    Else
                        cmdUpdate.Parameters("@P16").Value = 0
                    End If
                    If v.OriginalSales_History_NR IsNot Nothing Then
                        cmdUpdate.Parameters("@P17").Value = v.OriginalSales_History_NR
                    Else
                        cmdUpdate.Parameters("@P17").Value = DBNull.Value
                    End If
                    If String.IsNullOrEmpty(v.OriginalHistory_Days_Setting_NR) Then
                        cmdUpdate.Parameters("@P18").Value = 1
                    Else
                        cmdUpdate.Parameters("@P18").Value = 0
                    End If
                    If v.OriginalHistory_Days_Setting_NR <> String.Empty Then
                        cmdUpdate.Parameters("@P19").Value = v.OriginalHistory_Days_Setting_NR
                    Else
                        cmdUpdate.Parameters("@P19").Value = DBNull.Value
                    End If
                    ' If another writer changed any of the six columns since this object was
                    ' loaded, the WHERE clause matches no row and the table is left unchanged.
                    executeCRUD(cmdUpdate, dl)
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                        ReReadRow(v)
                    End If
                End If
            Next
            ' Deletes run only after all inserts and updates. They use each removed object's
            ' original values, so a row changed since loading is left in place.
            For Each v As LocalItemTotal In c.DeletedItems
                cmdDelete.Parameters("@P1").Value = v.Item_ID
                If v.OriginalLast_Ordered_Qty_NR Is Nothing Then
                    cmdDelete.Parameters("@P2").Value = 1
                Else
                    cmdDelete.Parameters("@P2").Value = 0
                End If
                If v.OriginalLast_Ordered_Qty_NR IsNot Nothing Then
                    cmdDelete.Parameters("@P3").Value = v.OriginalLast_Ordered_Qty_NR
                Else
                    cmdDelete.Parameters("@P3").Value = DBNull.Value
                End If
                If String.IsNullOrEmpty(v.OriginalActiv_YN) Then
                    cmdDelete.Parameters("@P4").Value = 1
                Else
                    cmdDelete.Parameters("@P4").Value = 0
                End If
                If v.OriginalActiv_YN <> String.Empty Then
                    cmdDelete.Parameters("@P5").Value = v.OriginalActiv_YN
                Else
                    cmdDelete.Parameters("@P5").Value = DBNull.Value
                End If
                If v.OriginalMod_DT Is Nothing Then
                    cmdDelete.Parameters("@P6").Value = 1
                Else
                    cmdDelete.Parameters("@P6").Value = 0
                End If
                If v.OriginalMod_DT IsNot Nothing Then
                    cmdDelete.Parameters("@P7").Value = v.OriginalMod_DT
                Else
                    cmdDelete.Parameters("@P7").Value = DBNull.Value
                End If
                If v.OriginalPO_DT Is Nothing Then
                    cmdDelete.Parameters("@P8").Value = 1
                Else
                    cmdDelete.Parameters("@P8").Value = 0
                End If
                If v.OriginalPO_DT IsNot Nothing Then
                    cmdDelete.Parameters("@P9").Value = v.OriginalPO_DT
                Else
                    cmdDelete.Parameters("@P9").Value = DBNull.Value
                End If
                If v.OriginalSales_History_NR Is Nothing Then
                    cmdDelete.Parameters("@P10").Value = 1
                Else
                    cmdDelete.Parameters("@P10").Value = 0
                End If
                If v.OriginalSales_History_NR IsNot Nothing Then
                    cmdDelete.Parameters("@P11").Value = v.OriginalSales_History_NR
                Else
                    cmdDelete.Parameters("@P11").Value = DBNull.Value
                End If
                If String.IsNullOrEmpty(v.OriginalHistory_Days_Setting_NR) Then
                    cmdDelete.Parameters("@P12").Value = 1
                Else
                    cmdDelete.Parameters("@P12").Value = 0
                End If
                If v.OriginalHistory_Days_Setting_NR <> String.Empty Then
                    cmdDelete.Parameters("@P13").Value = v.OriginalHistory_Days_Setting_NR
                Else
                    cmdDelete.Parameters("@P13").Value = DBNull.Value
                End If
                ' There is no ReReadRow here, because the row is expected to be gone.
                executeCRUD(cmdDelete, dl)
            Next
            ' DeletedItems is cleared only after every delete has run. An exception earlier leaves
            ' the list intact, so a later call would send those deletes again.
            c.DeletedItems.Clear()
        End If
        Finally
            CloseConn(dl)
        End Try

    End Sub

    ''' <summary>
    ''' An upsert with no concurrency check. Each changed object is first updated by Item_ID alone
    ''' and is inserted only if that update raises DBConcurrencyException. Unlike Update, it ignores
    ''' DeletedItems and never tests IsInserted, so new rows also try the update first.
    ''' </summary>
    Public Sub ForceUpdateOrInsert(ByVal c As LocalItemTotalCollection)
        If c.HasChanges Then
            ' OpenConn sits inside the HasChanges check, and the matching CloseConn runs only on
            ' that path.
            OpenConn(dl)
            Try
            For Each v As LocalItemTotal In c
                If v.HasChanges Then
                    Try
                        If v.Last_Ordered_Qty_NR IsNot Nothing Then
                            cmdForceUpdate.Parameters("@P1").Value = v.Last_Ordered_Qty_NR
                        Else
                            cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
                        End If
                        If v.Activ_YN <> String.Empty Then
                            cmdForceUpdate.Parameters("@P2").Value = v.Activ_YN
                        Else
                            cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
                        End If
                        If v.Mod_DT IsNot Nothing Then
                            cmdForceUpdate.Parameters("@P3").Value = v.Mod_DT
                        Else
                            cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
                        End If
                        If v.PO_DT IsNot Nothing Then
                            cmdForceUpdate.Parameters("@P4").Value = v.PO_DT
                        Else
                            cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
                        End If
                        If v.Sales_History_NR IsNot Nothing Then
                            cmdForceUpdate.Parameters("@P5").Value = v.Sales_History_NR
                        Else
                            cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
                        End If
                        If v.History_Days_Setting_NR <> String.Empty Then
                            cmdForceUpdate.Parameters("@P6").Value = v.History_Days_Setting_NR
                        Else
                            cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
                        End If
                        cmdForceUpdate.Parameters("@P7").Value = v.Item_ID
                        executeCRUD(cmdForceUpdate, dl)
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                            ReReadRow(v)
                        End If
                    Catch dbcx As DBConcurrencyException
                        If v.Item_ID IsNot Nothing Then
                            cmdInsert.Parameters("@P1").Value = v.Item_ID
                        Else
                            cmdInsert.Parameters("@P1").Value = DBNull.Value
                        End If
                        If v.Last_Ordered_Qty_NR IsNot Nothing Then
                            cmdInsert.Parameters("@P2").Value = v.Last_Ordered_Qty_NR
                        Else
                            cmdInsert.Parameters("@P2").Value = DBNull.Value
                        End If
                        If v.Activ_YN <> String.Empty Then
                            cmdInsert.Parameters("@P3").Value = v.Activ_YN
                        Else
                            cmdInsert.Parameters("@P3").Value = DBNull.Value
                        End If
                        If v.Mod_DT IsNot Nothing Then
                            cmdInsert.Parameters("@P4").Value = v.Mod_DT
                        Else
                            cmdInsert.Parameters("@P4").Value = DBNull.Value
                        End If
                        If v.PO_DT IsNot Nothing Then
                            cmdInsert.Parameters("@P5").Value = v.PO_DT
                        Else
                            cmdInsert.Parameters("@P5").Value = DBNull.Value
                        End If
                        If v.Sales_History_NR IsNot Nothing Then
                            cmdInsert.Parameters("@P6").Value = v.Sales_History_NR
                        Else
                            cmdInsert.Parameters("@P6").Value = DBNull.Value
                        End If
                        If v.History_Days_Setting_NR <> String.Empty Then
                            cmdInsert.Parameters("@P7").Value = v.History_Days_Setting_NR
                        Else
                            cmdInsert.Parameters("@P7").Value = DBNull.Value
                        End If
                        ' The fallback insert writes all seven columns, Item_ID included, from the
                        ' object's current values.
                        executeCRUD(cmdInsert, dl)
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                            ReReadRow(v)
                        End If
                    End Try
                End If
            Next
            Finally
                CloseConn(dl)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts every object in the collection regardless of its inserted or changed state. It runs
    ''' no concurrency check and no read-back, and it leaves DeletedItems untouched.
    ''' </summary>
    Public Sub ForceInsert(ByVal c As LocalItemTotalCollection)
        OpenConn(dl)
        Try
        For Each v As LocalItemTotal In c
            If v.Item_ID IsNot Nothing Then
                cmdInsert.Parameters("@P1").Value = v.Item_ID
            Else
                cmdInsert.Parameters("@P1").Value = DBNull.Value
            End If
            If v.Last_Ordered_Qty_NR IsNot Nothing Then
                cmdInsert.Parameters("@P2").Value = v.Last_Ordered_Qty_NR
            Else
                cmdInsert.Parameters("@P2").Value = DBNull.Value
            End If
            If v.Activ_YN <> String.Empty Then
                cmdInsert.Parameters("@P3").Value = v.Activ_YN
            Else
                cmdInsert.Parameters("@P3").Value = DBNull.Value
            End If
            If v.Mod_DT IsNot Nothing Then
                cmdInsert.Parameters("@P4").Value = v.Mod_DT
            Else
                cmdInsert.Parameters("@P4").Value = DBNull.Value
            End If
            If v.PO_DT IsNot Nothing Then
                cmdInsert.Parameters("@P5").Value = v.PO_DT
            Else
                cmdInsert.Parameters("@P5").Value = DBNull.Value
            End If
            If v.Sales_History_NR IsNot Nothing Then
                cmdInsert.Parameters("@P6").Value = v.Sales_History_NR
            Else
                cmdInsert.Parameters("@P6").Value = DBNull.Value
            End If
            If v.History_Days_Setting_NR <> String.Empty Then
                cmdInsert.Parameters("@P7").Value = v.History_Days_Setting_NR
            Else
                cmdInsert.Parameters("@P7").Value = DBNull.Value
            End If

            ' Runs one insert per object. An exception stops the loop at that object, and Finally
            ' still closes the connection.
            executeCRUD(cmdInsert, dl)
        Next

        Finally
            CloseConn(dl)
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row of Item_Total, bypassing the collection and its concurrency checks.
    ''' </summary>
    Public Sub DeleteAll()
        ' This command is built and given its connection on each call, because none of the
        ' prepared commands covers a table-wide delete.
        Dim newCmd As New SQLite.SQLiteCommand
        newCmd.CommandText = "delete from [Item_Total]"
        newCmd.Connection = dl.GetConn
        OpenConn(dl)
        Try
        executeCRUD(newCmd, dl)
        Finally
            CloseConn(dl)
        End Try
    End Sub

End Class
