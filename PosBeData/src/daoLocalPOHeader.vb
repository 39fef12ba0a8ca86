' Reads and writes rows of the SQLite table PO_Header for LocalPOHeader objects held in a
' LocalPOHeaderCollection. The constructor prepares reusable parameterised commands once.
' LoadLocalPOHeaders and ReReadRow pull rows through LoadObjectData into objects. The write
' methods copy object properties into those commands and run them through the inherited
' executeCRUD between OpenConn and CloseConn. Update keys its UPDATE and DELETE on both
' Local_PO_ID and MOD_DT, so an object must carry the MOD_DT it was loaded with.
' ForceUpdateOrInsert drops the MOD_DT check and inserts instead when the update raises
' DBConcurrencyException, and every insert path takes Local_PO_ID from the inherited GetKey.
Imports System.Data.SQLite

''' <summary>
''' Data access class for PO_Header built on GalriVik.BaseQuery. It uses SelectStr, GroupBy, GetKey,
''' OpenConn, CloseConn, getDataReader, DataReaderComplete, executeCRUD and
''' UpdateRowWithDBValuesAfterInsertOrUpdate from that base without declaring them here. The command
''' fields are created once per instance and their parameter values are overwritten for each row, so
''' one row's bindings must be executed before the next row's are written.
''' </summary>
Friend Class daoLocalPOHeader
    Inherits GalriVik.BaseQuery
    ''' <summary>
    ''' Connection source passed to the constructor. Every stored command takes its Connection from
    ''' GetConn, and the same object is handed to the inherited open, close, read and execute
    ''' helpers, so all of them work against this one source.
    ''' </summary>
    Dim dl As GalriVik.IDBConn
    Dim cmdSelect As New SQLiteCommand
    Dim cmdInsert As New SQLiteCommand
    Dim cmdUpdate As New SQLiteCommand
    ''' <summary>
    ''' DELETE with the same key-plus-MOD_DT condition as cmdUpdate. It is used only for the
    ''' collection's DeletedItems at the end of Update.
    ''' </summary>
    Dim cmdDelete As New SQLiteCommand
    ''' <summary>
    ''' Same SET list as cmdUpdate but matched on Local_PO_ID alone, so it overwrites the row
    ''' whatever its MOD_DT. ForceUpdateOrInsert edits its CommandText at run time in the same way
    ''' Update edits cmdUpdate, but the two commands keep separate state.
    ''' </summary>
    Dim cmdForceUpdate As New SQLiteCommand
    ''' <summary>
    ''' Single-row SELECT by Local_PO_ID. ReReadRow uses it to refresh an object after a write so
    ''' that database-generated values reach the object.
    ''' </summary>
    Dim cmdReReadRow as New SQLiteCommand
    Public Sub New(ByVal cDl As GalriVik.IDBConn)
        dl = cDl
        ' Sets the inherited default SELECT. cmdReReadRow below and LoadLocalPOHeaders, when the
        ' collection's query has no SelectStr of its own, both build on it, so changing it changes
        ' which columns those methods return.
        SelectStr = "Select * from [PO_Header]"
        ' Column-to-placeholder map: @P1 through @P18 follow the columns up to PAY_TO_ADDRESS_ID.
        ' CREAT_DT is DATETIME('now','localtime'), @P19 is CREAT_BY, and MOD_DT is again the
        ' current local time. Then come @P20 ACTIV_YN, @P21 OWN_BY, @P22 VENDOR_ORDER_NO_TX, @P23
        ' VENDOR_ACCOUNT_TX, @P24 UPDATED_YN, @P25 LOCAL_PO_ID, and @P26 through @P40 for the
        ' vendor, ship-to and pay-to address blocks. MOD_BY is not part of the insert.
        cmdInsert.CommandText = " insert into [PO_Header](PO_ID,PO_NO_TX,VENDOR_ID,VENDOR_NAME_TX,VENDOR_ADDRESS_ID,REF_PO_STS_CD,PO_DT,SHIP_DT,CANCEL_DT,SHIP_TYPE_CD,NOTES_TX,SHIP_TO_WAREHOUSE_ID,SHIP_TO_NAME_TX,SHIP_TO_ADDRESS_ID,REF_TERMS_ID,PAY_TO_VENDOR_ID,PAY_TO_NAME_TX,PAY_TO_ADDRESS_ID,CREAT_DT,CREAT_BY,MOD_DT,ACTIV_YN,OWN_BY,VENDOR_ORDER_NO_TX,VENDOR_ACCOUNT_TX,UPDATED_YN,LOCAL_PO_ID,VENDOR_ADDRESS_TX,VENDOR_ADDRESS_CITY_TX,VENDOR_ADDRESS_STATE_TX,VENDOR_ADDRESS_ZIP_TX,VENDOR_ADDRESS_COUNTRY_TX,SHIP_TO_ADDRESS_TX,SHIP_TO_ADDRESS_CITY_TX,SHIP_TO_ADDRESS_STATE_TX,SHIP_TO_ADDRESS_ZIP_TX,SHIP_TO_ADDRESS_COUNTRY,PAY_TO_ADDRESS_TX,PAY_TO_ADDRESS_CITY_TX,PAY_TO_ADDRESS_STATE_TX,PAY_TO_ADDRESS_ZIP_TX,PAY_TO_ADDRESS_COUNTRY) values (@P1,@P2,@P3,@P4,@P5,@P6,@P7,@P8,@P9,@P10,@P11,@P12,@P13,@P14,@P15,@P16,@P17,@P18,DATETIME('now', 'localtime'),@P19,DATETIME('now', 'localtime'),@P20,@P21,@P22,@P23,@P24,@P25,@P26,@P27,@P28,@P29,@P30,@P31,@P32,@P33,@P34,@P35,@P36,@P37,@P38,@P39,@P40)"
        ' Every column except LOCAL_PO_ID is rewritten, including CREAT_DT from @P19 and MOD_BY
        ' from @P21, and SQLite resets MOD_DT to the current local time. Because MOD_DT changes on
        ' each successful update, an object that still holds the old value matches no row on its
        ' next Update unless ReReadRow has refreshed it. DATETIME gives whole seconds, so two
        ' writes within one second store the same MOD_DT text.
        cmdUpdate.CommandText = "update [PO_Header] set PO_ID = @P1, PO_NO_TX = @P2, VENDOR_ID = @P3, VENDOR_NAME_TX = @P4, VENDOR_ADDRESS_ID = @P5, REF_PO_STS_CD = @P6, PO_DT = @P7, SHIP_DT = @P8, CANCEL_DT = @P9, SHIP_TYPE_CD = @P10, NOTES_TX = @P11, SHIP_TO_WAREHOUSE_ID = @P12, SHIP_TO_NAME_TX = @P13, SHIP_TO_ADDRESS_ID = @P14, REF_TERMS_ID = @P15, PAY_TO_VENDOR_ID = @P16, PAY_TO_NAME_TX = @P17, PAY_TO_ADDRESS_ID = @P18, CREAT_DT = @P19, CREAT_BY = @P20, MOD_BY = @P21, ACTIV_YN = @P22, OWN_BY = @P23, VENDOR_ORDER_NO_TX = @P24, VENDOR_ACCOUNT_TX = @P25, UPDATED_YN = @P26, VENDOR_ADDRESS_TX = @P27, VENDOR_ADDRESS_CITY_TX = @P28, VENDOR_ADDRESS_STATE_TX = @P29, VENDOR_ADDRESS_ZIP_TX = @P30, VENDOR_ADDRESS_COUNTRY_TX = @P31, SHIP_TO_ADDRESS_TX = @P32, SHIP_TO_ADDRESS_CITY_TX = @P33, SHIP_TO_ADDRESS_STATE_TX = @P34, SHIP_TO_ADDRESS_ZIP_TX = @P35, SHIP_TO_ADDRESS_COUNTRY = @P36, PAY_TO_ADDRESS_TX = @P37, PAY_TO_ADDRESS_CITY_TX = @P38, PAY_TO_ADDRESS_STATE_TX = @P39, PAY_TO_ADDRESS_ZIP_TX = @P40, PAY_TO_ADDRESS_COUNTRY = @P41, MOD_DT = DATETIME('now', 'localtime') where Local_PO_ID = @P42 And MOD_DT = @P43"
        ' Differs from cmdUpdate only in its WHERE clause, which has no MOD_DT term. @P42 is
        ' therefore the last placeholder, and a stale MOD_DT on the object does not block the
        ' write.
        cmdForceUpdate.CommandText = "update [PO_Header] set PO_ID = @P1, PO_NO_TX = @P2, VENDOR_ID = @P3, VENDOR_NAME_TX = @P4, VENDOR_ADDRESS_ID = @P5, REF_PO_STS_CD = @P6, PO_DT = @P7, SHIP_DT = @P8, CANCEL_DT = @P9, SHIP_TYPE_CD = @P10, NOTES_TX = @P11, SHIP_TO_WAREHOUSE_ID = @P12, SHIP_TO_NAME_TX = @P13, SHIP_TO_ADDRESS_ID = @P14, REF_TERMS_ID = @P15, PAY_TO_VENDOR_ID = @P16, PAY_TO_NAME_TX = @P17, PAY_TO_ADDRESS_ID = @P18, CREAT_DT = @P19, CREAT_BY = @P20, MOD_BY = @P21, ACTIV_YN = @P22, OWN_BY = @P23, VENDOR_ORDER_NO_TX = @P24, VENDOR_ACCOUNT_TX = @P25, UPDATED_YN = @P26, VENDOR_ADDRESS_TX = @P27, VENDOR_ADDRESS_CITY_TX = @P28, VENDOR_ADDRESS_STATE_TX = @P29, VENDOR_ADDRESS_ZIP_TX = @P30, VENDOR_ADDRESS_COUNTRY_TX = @P31, SHIP_TO_ADDRESS_TX = @P32, SHIP_TO_ADDRESS_CITY_TX = @P33, SHIP_TO_ADDRESS_STATE_TX = @P34, SHIP_TO_ADDRESS_ZIP_TX = @P35, SHIP_TO_ADDRESS_COUNTRY = @P36, PAY_TO_ADDRESS_TX = @P37, PAY_TO_ADDRESS_CITY_TX = @P38, PAY_TO_ADDRESS_STATE_TX = @P39, PAY_TO_ADDRESS_ZIP_TX = @P40, PAY_TO_ADDRESS_COUNTRY = @P41, MOD_DT = DATETIME('now', 'localtime') where Local_PO_ID = @P42"
        ' Deletes only when both the key and MOD_DT still match, so a row modified since it was
        ' loaded is left in place.
        cmdDelete.CommandText = "delete from [PO_Header] where Local_PO_ID = @P1 And MOD_DT = @P2"
        ' Built from the SelectStr set above at construction time; later assignments to SelectStr
        ' do not reach this command.
        cmdReReadRow.CommandText = SelectStr & " where [PO_Header].Local_PO_ID = @P1"
                ' Insert placeholders @P1 through @P40. The write methods look each one up by its
                ' name, so every name registered here has to appear in the insert text.
                cmdInsert.Parameters.Add(New SQLiteParameter("@P1"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P2"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P3"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P4"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P5"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P6"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P7"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P8"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P9"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P10"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P11"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P12"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P13"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P14"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P15"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P16"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P17"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P18"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P19"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P20"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P21"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P22"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P23"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P24"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P25"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P26"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P27"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P28"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P29"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P30"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P31"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P32"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P33"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P34"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P35"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P36"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P37"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P38"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P39"))
                cmdInsert.Parameters.Add(New SQLiteParameter("@P40"))
                ' Forty-three update placeholders: the 41 SET values, then @P42 for Local_PO_ID
                ' and @P43 for the expected MOD_DT. @P1 stays registered even when Update strips
                ' PO_ID from the SET list.
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P1"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P2"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P3"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P4"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P5"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P6"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P7"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P8"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P9"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P10"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P11"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P12"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P13"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P14"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P15"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P16"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P17"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P18"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P19"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P20"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P21"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P22"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P23"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P24"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P25"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P26"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P27"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P28"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P29"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P30"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P31"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P32"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P33"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P34"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P35"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P36"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P37"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P38"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P39"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P40"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P41"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P42"))
                cmdUpdate.Parameters.Add(New SQLiteParameter("@P43"))
                ' Forty-two placeholders for the forced update: the same 41 SET values plus @P42
                ' for the key, with no MOD_DT placeholder.
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P1"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P2"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P3"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P4"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P5"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P6"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P7"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P8"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P9"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P10"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P11"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P12"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P13"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P14"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P15"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P16"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P17"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P18"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P19"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P20"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P21"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P22"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P23"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P24"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P25"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P26"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P27"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P28"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P29"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P30"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P31"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P32"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P33"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P34"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P35"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P36"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P37"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P38"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P39"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P40"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P41"))
                cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P42"))
        ' The only reread parameter, the Local_PO_ID of the row to fetch.
        cmdReReadRow.Parameters.Add(New SQLiteParameter("@P1"))
                ' Delete key and expected MOD_DT, in the order of the WHERE clause.
                cmdDelete.Parameters.Add(New SQLiteParameter("@P1"))
                cmdDelete.Parameters.Add(New SQLiteParameter("@P2"))
        ' Connections are fixed here for the stored commands. LoadLocalPOHeaders, DeleteAll and
        ' CancelHasChanges instead attach dl.GetConn to commands they create on each call.
        cmdSelect.Connection = cDl.GetConn()
        cmdInsert.Connection = cDl.GetConn()
        cmdUpdate.Connection = cDl.GetConn()
        cmdDelete.Connection = cDl.GetConn()
        cmdForceUpdate.Connection = cDl.GetConn()
        cmdReReadRow.Connection = cDl.GetConn()
    End Sub
    ''' <summary>
    ''' Fills the collection with one new LocalPOHeader per row returned by the collection's own
    ''' query. Empty SelectStr and GroupBy on that query fall back to this class's defaults, and
    ''' GalriVik.SqliteQueryGenerator builds the command. LoadObjectData copies each row using the
    ''' reader's actual column list, so a narrower SELECT leaves the unselected properties as
    ''' Nothing.
    ''' </summary>
    Public Sub LoadLocalPOHeaders(ByVal c As LocalPOHeaderCollection)
        Dim sg As New GalriVik.SqliteQueryGenerator
        ' Writes the default back into the caller's query object, so the collection keeps this
        ' SelectStr for later loads as well.
        If c.Query.DataQuery.SelectStr = String.Empty Then
            c.Query.DataQuery.SelectStr = SelectStr
        End If
        ' Copies a GroupBy only when this class actually has one; when both are empty the query is
        ' left untouched. VB's And evaluates both comparisons, which has no effect here because
        ' neither has side effects.
        If c.Query.DataQuery.GroupBy = String.Empty And Not GroupBy = String.Empty Then
            c.Query.DataQuery.GroupBy = GroupBy
        End If
        ' The generator returns a general DbCommand with no connection, so the connection is
        ' attached on the next line rather than in the constructor.
        Dim cmd As System.Data.Common.DbCommand = sg.GetCommand(c.Query.DataQuery)
        cmd.Connection = dl.GetConn
        ' getDataReader runs before the Try, so DataReaderComplete below runs only after a reader
        ' has been obtained.
        Dim ds As System.Data.Common.DbDataReader = getDataReader(cmd, dl)
        Try
        Dim schema As DataTable = ds.GetSchemaTable
        Dim cols As New List(Of String)
        ' Column names are upper-cased once per query so LoadObjectData can test membership
        ' against fixed upper-case names. For example, a column reported as po_id still counts as
        ' PO_ID.
        For Each drow As DataRow In schema.Rows
            cols.Add(drow("ColumnName").ToUpper)
        Next
        ' Each row read gets a fresh object from the collection's NewLocalPOHeader. When the query
        ' returns no rows, NewLocalPOHeader is never called and LoadObjectData never runs.
        Do While ds.Read
            Dim v As LocalPOHeader = c.NewLocalPOHeader(False)
            LoadObjectData(ds, v, cols)
        Loop
        Finally
        ' Runs even when loading a row throws, so the reader and command go through the inherited
        ' cleanup on every path once the reader has been opened.
        DataReaderComplete(ds, cmd)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads v in place from the stored row with the same Local_PO_ID and replaces every property
    ''' with the stored values, including the MOD_DT that SQLite set during the write. Update and
    ''' ForceUpdateOrInsert call it after each write when UpdateRowWithDBValuesAfterInsertOrUpdate
    ''' is set, which keeps the object's Mod_DT usable for the next optimistic Update.
    ''' </summary>
    Public Sub ReReadRow(ByVal v As LocalPOHeader)
        ' Local_PO_ID must already be set. Inside the write methods it is the key that was just
        ' bound to the insert or update.
        cmdReReadRow.Parameters("@P1").Value = v.Local_PO_ID
        Dim ds As System.Data.Common.DbDataReader = getDataReader(cmdReReadRow, dl)
        Try
        Dim schema As DataTable = ds.GetSchemaTable
        Dim cols As New List(Of String)
        For Each drow As DataRow In schema.Rows
            cols.Add(drow("ColumnName").ToUpper)
        Next
        ' If no row matches, v keeps its current values because LoadObjectData is never called. If
        ' several rows match, the last one read wins.
        Do While ds.Read
            LoadObjectData(ds, v, cols)
        Loop
        Finally
        ' Cleanup of the reader happens even if loading fails, because the same cmdReReadRow is
        ' reused by the next call.
        DataReaderComplete(ds, cmdReReadRow)
        End Try
    End Sub
    ''' <summary>
    ''' Copies one reader row into v, one property per PO_Header column. A value is taken only if
    ''' its column is in cols and is not DBNull; otherwise the property is reset to Nothing, so
    ''' values from an earlier load do not carry over. All assignments sit between StartDataLoad and
    ''' EndDataLoad, and AcceptChanges runs last, after the whole row is in.
    ''' </summary>
    Private Sub LoadObjectData(ByVal dr As System.Data.Common.DbDataReader, ByVal v As LocalPOHeader, ByVal cols As List(Of String))
        v.StartDataLoad()
        Dim schema As DataTable = dr.GetSchemaTable
        
        ' Example: for a query such as Select PO_ID, PO_NO_TX from [PO_Header], cols holds only
        ' PO_ID and PO_NO_TX. Those two are copied and every other property below is set to
        ' Nothing. The cols test comes first with AndAlso, so dr is never indexed by a column the
        ' reader does not return.
        If cols.Contains("PO_ID") AndAlso dr("PO_ID") IsNot DBNull.Value Then
            v.PO_ID = dr("PO_ID")
        Else
            v.PO_ID = Nothing
        End If
        If cols.Contains("PO_NO_TX") AndAlso dr("PO_NO_TX") IsNot DBNull.Value Then
            v.PO_No_TX = dr("PO_NO_TX")
        Else
            v.PO_No_TX = Nothing
        End If
        If cols.Contains("VENDOR_ID") AndAlso dr("VENDOR_ID") IsNot DBNull.Value Then
            v.Vendor_ID = dr("VENDOR_ID")
        Else
            v.Vendor_ID = Nothing
        End If
        If cols.Contains("VENDOR_NAME_TX") AndAlso dr("VENDOR_NAME_TX") IsNot DBNull.Value Then
            v.Vendor_Name_TX = dr("VENDOR_NAME_TX")
        Else
            v.Vendor_Name_TX = Nothing
        End If
        If cols.Contains("VENDOR_ADDRESS_ID") AndAlso dr("VENDOR_ADDRESS_ID") IsNot DBNull.Value Then
            v.Vendor_Address_ID = dr("VENDOR_ADDRESS_ID")
        Else
            v.Vendor_Address_ID = Nothing
        End If
        If cols.Contains("REF_PO_STS_CD") AndAlso dr("REF_PO_STS_CD") IsNot DBNull.Value Then
            v.Ref_PO_Sts_CD = dr("REF_PO_STS_CD")
        Else
            v.Ref_PO_Sts_CD = Nothing
        End If
        ' Dates are assigned through VB's implicit conversion from whatever the reader returns; no
        ' explicit parsing is done here.
        If cols.Contains("PO_DT") AndAlso dr("PO_DT") IsNot DBNull.Value Then
            v.PO_DT = dr("PO_DT")
        Else
            v.PO_DT = Nothing
        End If
        If cols.Contains("SHIP_DT") AndAlso dr("SHIP_DT") IsNot DBNull.Value Then
            v.Ship_DT = dr("SHIP_DT")
        Else
            v.Ship_DT = Nothing
        End If
        If cols.Contains("CANCEL_DT") AndAlso dr("CANCEL_DT") IsNot DBNull.Value Then
            v.Cancel_DT = dr("CANCEL_DT")
        Else
            v.Cancel_DT = Nothing
        End If
        If cols.Contains("SHIP_TYPE_CD") AndAlso dr("SHIP_TYPE_CD") IsNot DBNull.Value Then
            v.Ship_Type_CD = dr("SHIP_TYPE_CD")
        Else
            v.Ship_Type_CD = Nothing
        End If
        If cols.Contains("NOTES_TX") AndAlso dr("NOTES_TX") IsNot DBNull.Value Then
            v.Notes_TX = dr("NOTES_TX")
        Else
            v.Notes_TX = Nothing
        End If
        If cols.Contains("SHIP_TO_WAREHOUSE_ID") AndAlso dr("SHIP_TO_WAREHOUSE_ID") IsNot DBNull.Value Then
            v.Ship_To_Warehouse_ID = dr("SHIP_TO_WAREHOUSE_ID")
        Else
            v.Ship_To_Warehouse_ID = Nothing
        End If
        If cols.Contains("SHIP_TO_NAME_TX") AndAlso dr("SHIP_TO_NAME_TX") IsNot DBNull.Value Then
            v.Ship_To_Name_TX = dr("SHIP_TO_NAME_TX")
        Else
            v.Ship_To_Name_TX = Nothing
        End If
        If cols.Contains("SHIP_TO_ADDRESS_ID") AndAlso dr("SHIP_TO_ADDRESS_ID") IsNot DBNull.Value Then
            v.Ship_To_Address_ID = dr("SHIP_TO_ADDRESS_ID")
        Else
            v.Ship_To_Address_ID = Nothing
        End If
        If cols.Contains("REF_TERMS_ID") AndAlso dr("REF_TERMS_ID") IsNot DBNull.Value Then
            v.Ref_Terms_ID = dr("REF_TERMS_ID")
        Else
            v.Ref_Terms_ID = Nothing
        End If
        If cols.Contains("PAY_TO_VENDOR_ID") AndAlso dr("PAY_TO_VENDOR_ID") IsNot DBNull.Value Then
            v.Pay_To_Vendor_ID = dr("PAY_TO_VENDOR_ID")
        Else
            v.Pay_To_Vendor_ID = Nothing
        End If
        If cols.Contains("PAY_TO_NAME_TX") AndAlso dr("PAY_TO_NAME_TX") IsNot DBNull.Value Then
            v.Pay_To_Name_TX = dr("PAY_TO_NAME_TX")
        Else
            v.Pay_To_Name_TX = Nothing
        End If
        If cols.Contains("PAY_TO_ADDRESS_ID") AndAlso dr("PAY_TO_ADDRESS_ID") IsNot DBNull.Value Then
            v.Pay_To_Address_ID = dr("PAY_TO_ADDRESS_ID")
        Else
            v.Pay_To_Address_ID = Nothing
        End If
        ' CREAT_DT is loaded so that Update and ForceUpdateOrInsert can write it back through
        ' @P19; an object without it clears the stored value on its next update.
        If cols.Contains("CREAT_DT") AndAlso dr("CREAT_DT") IsNot DBNull.Value Then
            v.Creat_DT = dr("CREAT_DT")
        Else
            v.Creat_DT = Nothing
        End If
        If cols.Contains("CREAT_BY") AndAlso dr("CREAT_BY") IsNot DBNull.Value Then
            v.Creat_BY = dr("CREAT_BY")
        Else
            v.Creat_BY = Nothing
        End If
        ' MOD_DT is the value cmdUpdate and cmdDelete compare against in their WHERE clauses.
        ' Optimistic updates and deletes therefore need this column selected and loaded.
        If cols.Contains("MOD_DT") AndAlso dr("MOD_DT") IsNot DBNull.Value Then
            v.Mod_DT = dr("MOD_DT")
        Else
            v.Mod_DT = Nothing
        End If
        If cols.Contains("MOD_BY") AndAlso dr("MOD_BY") IsNot DBNull.Value Then
            v.Mod_BY = dr("MOD_BY")
        Else
            v.Mod_BY = Nothing
        End If
        If cols.Contains("ACTIV_YN") AndAlso dr("ACTIV_YN") IsNot DBNull.Value Then
            v.Activ_YN = dr("ACTIV_YN")
        Else
            v.Activ_YN = Nothing
        End If
        If cols.Contains("OWN_BY") AndAlso dr("OWN_BY") IsNot DBNull.Value Then
            v.Own_BY = dr("OWN_BY")
        Else
            v.Own_BY = Nothing
        End If
        If cols.Contains("VENDOR_ORDER_NO_TX") AndAlso dr("VENDOR_ORDER_NO_TX") IsNot DBNull.Value Then
            v.Vendor_Order_No_TX = dr("VENDOR_ORDER_NO_TX")
        Else
            v.Vendor_Order_No_TX = Nothing
        End If
        If cols.Contains("VENDOR_ACCOUNT_TX") AndAlso dr("VENDOR_ACCOUNT_TX") IsNot DBNull.Value Then
            v.Vendor_Account_TX = dr("VENDOR_ACCOUNT_TX")
        Else
            v.Vendor_Account_TX = Nothing
        End If
        If cols.Contains("UPDATED_YN") AndAlso dr("UPDATED_YN") IsNot DBNull.Value Then
            v.Updated_YN = dr("UPDATED_YN")
        Else
            v.Updated_YN = Nothing
        End If
        ' LOCAL_PO_ID is the key that every UPDATE, DELETE and reread matches on, so existing rows
        ' need it loaded before they can be written back.
        If cols.Contains("LOCAL_PO_ID") AndAlso dr("LOCAL_PO_ID") IsNot DBNull.Value Then
            v.Local_PO_ID = dr("LOCAL_PO_ID")
        Else
            v.Local_PO_ID = Nothing
        End If
        If cols.Contains("VENDOR_ADDRESS_TX") AndAlso dr("VENDOR_ADDRESS_TX") IsNot DBNull.Value Then
            v.Vendor_Address_TX = dr("VENDOR_ADDRESS_TX")
        Else
            v.Vendor_Address_TX = Nothing
        End If
        If cols.Contains("VENDOR_ADDRESS_CITY_TX") AndAlso dr("VENDOR_ADDRESS_CITY_TX") IsNot DBNull.Value Then
            v.Vendor_Address_City_TX = dr("VENDOR_ADDRESS_CITY_TX")
        Else
            v.Vendor_Address_City_TX = Nothing
        End If
        If cols.Contains("VENDOR_ADDRESS_STATE_TX") AndAlso dr("VENDOR_ADDRESS_STATE_TX") IsNot DBNull.Value Then
            v.Vendor_Address_State_TX = dr("VENDOR_ADDRESS_STATE_TX")
        Else
            v.Vendor_Address_State_TX = Nothing
        End If
        If cols.Contains("VENDOR_ADDRESS_ZIP_TX") AndAlso dr("VENDOR_ADDRESS_ZIP_TX") IsNot DBNull.Value Then
            v.Vendor_Address_Zip_TX = dr("VENDOR_ADDRESS_ZIP_TX")
        Else
            v.Vendor_Address_Zip_TX = Nothing
        End If
        If cols.Contains("VENDOR_ADDRESS_COUNTRY_TX") AndAlso dr("VENDOR_ADDRESS_COUNTRY_TX") IsNot DBNull.Value Then
            v.Vendor_Address_Country_TX = dr("VENDOR_ADDRESS_COUNTRY_TX")
        Else
            v.Vendor_Address_Country_TX = Nothing
        End If
        If cols.Contains("SHIP_TO_ADDRESS_TX") AndAlso dr("SHIP_TO_ADDRESS_TX") IsNot DBNull.Value Then
            v.Ship_To_Address_TX = dr("SHIP_TO_ADDRESS_TX")
        Else
            v.Ship_To_Address_TX = Nothing
        End If
        If cols.Contains("SHIP_TO_ADDRESS_CITY_TX") AndAlso dr("SHIP_TO_ADDRESS_CITY_TX") IsNot DBNull.Value Then
            v.Ship_To_Address_City_TX = dr("SHIP_TO_ADDRESS_CITY_TX")
        Else
            v.Ship_To_Address_City_TX = Nothing
        End If
        If cols.Contains("SHIP_TO_ADDRESS_STATE_TX") AndAlso dr("SHIP_TO_ADDRESS_STATE_TX") IsNot DBNull.Value Then
            v.Ship_To_Address_State_TX = dr("SHIP_TO_ADDRESS_STATE_TX")
        Else
            v.Ship_To_Address_State_TX = Nothing
        End If
        If cols.Contains("SHIP_TO_ADDRESS_ZIP_TX") AndAlso dr("SHIP_TO_ADDRESS_ZIP_TX") IsNot DBNull.Value Then
            v.Ship_To_Address_Zip_TX = dr("SHIP_TO_ADDRESS_ZIP_TX")
        Else
            v.Ship_To_Address_Zip_TX = Nothing
        End If
        If cols.Contains("SHIP_TO_ADDRESS_COUNTRY") AndAlso dr("SHIP_TO_ADDRESS_COUNTRY") IsNot DBNull.Value Then
            v.Ship_To_Address_Country = dr("SHIP_TO_ADDRESS_COUNTRY")
        Else
            v.Ship_To_Address_Country = Nothing
        End If
        If cols.Contains("PAY_TO_ADDRESS_TX") AndAlso dr("PAY_TO_ADDRESS_TX") IsNot DBNull.Value Then
            v.Pay_To_Address_TX = dr("PAY_TO_ADDRESS_TX")
        Else
            v.Pay_To_Address_TX = Nothing
        End If
        If cols.Contains("PAY_TO_ADDRESS_CITY_TX") AndAlso dr("PAY_TO_ADDRESS_CITY_TX") IsNot DBNull.Value Then
            v.Pay_To_Address_City_TX = dr("PAY_TO_ADDRESS_CITY_TX")
        Else
            v.Pay_To_Address_City_TX = Nothing
        End If
        If cols.Contains("PAY_TO_ADDRESS_STATE_TX") AndAlso dr("PAY_TO_ADDRESS_STATE_TX") IsNot DBNull.Value Then
            v.Pay_To_Address_State_TX = dr("PAY_TO_ADDRESS_STATE_TX")
        Else
            v.Pay_To_Address_State_TX = Nothing
        End If
        If cols.Contains("PAY_TO_ADDRESS_ZIP_TX") AndAlso dr("PAY_TO_ADDRESS_ZIP_TX") IsNot DBNull.Value Then
            v.Pay_To_Address_Zip_TX = dr("PAY_TO_ADDRESS_ZIP_TX")
        Else
            v.Pay_To_Address_Zip_TX = Nothing
        End If
        If cols.Contains("PAY_TO_ADDRESS_COUNTRY") AndAlso dr("PAY_TO_ADDRESS_COUNTRY") IsNot DBNull.Value Then
            v.Pay_To_Address_Country = dr("PAY_TO_ADDRESS_COUNTRY")
        Else
            v.Pay_To_Address_Country = Nothing
        End If
        v.EndDataLoad()
        v.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Same as Update(c, False). PO_ID is taken out of the SET list for existing rows, so they keep
    ''' their stored PO_ID, while inserted rows still write it.
    ''' </summary>
    Public Sub Update(ByVal c As LocalPOHeaderCollection)
        Update(c, False)
    End Sub
    ''' <summary>
    ''' Writes the collection back in one pass. Inserted objects get a new key and are inserted;
    ''' other changed objects are updated only if their MOD_DT still matches the row; DeletedItems
    ''' are deleted under the same MOD_DT check and then cleared. UpdateSyncColumn decides whether
    ''' existing rows get PO_ID written. An exception from any write leaves the loop at once,
    ''' skipping later rows and the delete pass and keeping DeletedItems, while Finally still closes
    ''' the connection.
    ''' </summary>
    Public Sub Update(ByVal c As LocalPOHeaderCollection, ByVal UpdateSyncColumn As Boolean)
        Try
        ' Without pending changes nothing is opened or executed, though the Finally below still
        ' calls CloseConn.
        If c.HasChanges Then
        OpenConn(dl)
        For Each v As LocalPOHeader In c
            ' Inserted objects go through cmdInsert whatever their other state; the Else branch
            ' handles only objects that already have a row.
            If v.IsInserted Then
                ' The key comes from the inherited GetKey and is stored on the object before
                ' binding, so @P25 and any later ReReadRow use the same value.
                v.Local_PO_ID = GetKey()
                ' Nullable properties follow one rule throughout: HasValue binds the value, and
                ' otherwise DBNull is bound so the column is stored as NULL.
                If v.PO_ID.HasValue Then
                    cmdInsert.Parameters("@P1").Value = v.PO_ID
                Else
                    cmdInsert.Parameters("@P1").Value = DBNull.Value
                End If
                ' Text properties follow a second rule. VB's string <> treats Nothing and the
                ' empty string alike, so both bind DBNull. Example: a Vendor_Name_TX of Nothing or
                ' "" stores NULL, while a single space is stored as a space.
                If v.PO_No_TX <> String.Empty Then
                    cmdInsert.Parameters("@P2").Value = v.PO_No_TX
                Else
                    cmdInsert.Parameters("@P2").Value = DBNull.Value
                End If
                If v.Vendor_ID.HasValue Then
                    cmdInsert.Parameters("@P3").Value = v.Vendor_ID
                Else
                    cmdInsert.Parameters("@P3").Value = DBNull.Value
                End If
                If v.Vendor_Name_TX <> String.Empty Then
                    cmdInsert.Parameters("@P4").Value = v.Vendor_Name_TX
                Else
                    cmdInsert.Parameters("@P4").Value = DBNull.Value
                End If
                If v.Vendor_Address_ID.HasValue Then
                    cmdInsert.Parameters("@P5").Value = v.Vendor_Address_ID
                Else
                    cmdInsert.Parameters("@P5").Value = DBNull.Value
                End If
                If v.Ref_PO_Sts_CD <> String.Empty Then
                    cmdInsert.Parameters("@P6").Value = v.Ref_PO_Sts_CD
                Else
                    cmdInsert.Parameters("@P6").Value = DBNull.Value
                End If
                If v.PO_DT.HasValue Then
                    cmdInsert.Parameters("@P7").Value = v.PO_DT
                Else
                    cmdInsert.Parameters("@P7").Value = DBNull.Value
                End If
                If v.Ship_DT.HasValue Then
                    cmdInsert.Parameters("@P8").Value = v.Ship_DT
                Else
                    cmdInsert.Parameters("@P8").Value = DBNull.Value
                End If
                If v.Cancel_DT.HasValue Then
                    cmdInsert.Parameters("@P9").Value = v.Cancel_DT
                Else
                    cmdInsert.Parameters("@P9").Value = DBNull.Value
                End If
                If v.Ship_Type_CD <> String.Empty Then
                    cmdInsert.Parameters("@P10").Value = v.Ship_Type_CD
                Else
                    cmdInsert.Parameters("@P10").Value = DBNull.Value
                End If
                If v.Notes_TX <> String.Empty Then
                    cmdInsert.Parameters("@P11").Value = v.Notes_TX
                Else
                    cmdInsert.Parameters("@P11").Value = DBNull.Value
                End If
                If v.Ship_To_Warehouse_ID.HasValue Then
                    cmdInsert.Parameters("@P12").Value = v.Ship_To_Warehouse_ID
                Else
                    cmdInsert.Parameters("@P12").Value = DBNull.Value
                End If
                If v.Ship_To_Name_TX <> String.Empty Then
                    cmdInsert.Parameters("@P13").Value = v.Ship_To_Name_TX
                Else
                    cmdInsert.Parameters("@P13").Value = DBNull.Value
                End If
                If v.Ship_To_Address_ID.HasValue Then
                    cmdInsert.Parameters("@P14").Value = v.Ship_To_Address_ID
                Else
                    cmdInsert.Parameters("@P14").Value = DBNull.Value
                End If
                If v.Ref_Terms_ID.HasValue Then
                    cmdInsert.Parameters("@P15").Value = v.Ref_Terms_ID
                Else
                    cmdInsert.Parameters("@P15").Value = DBNull.Value
                End If
                If v.Pay_To_Vendor_ID.HasValue Then
                    cmdInsert.Parameters("@P16").Value = v.Pay_To_Vendor_ID
                Else
                    cmdInsert.Parameters("@P16").Value = DBNull.Value
                End If
                If v.Pay_To_Name_TX <> String.Empty Then
                    cmdInsert.Parameters("@P17").Value = v.Pay_To_Name_TX
                Else
                    cmdInsert.Parameters("@P17").Value = DBNull.Value
                End If
                If v.Pay_To_Address_ID.HasValue Then
                    cmdInsert.Parameters("@P18").Value = v.Pay_To_Address_ID
                Else
                    cmdInsert.Parameters("@P18").Value = DBNull.Value
                End If
                ' @P19 here is CREAT_BY, not CREAT_DT. The insert leaves CREAT_DT to SQLite, so
                ' Creat_DT on the object is ignored for new rows.
                If v.Creat_BY <> String.Empty Then
                    cmdInsert.Parameters("@P19").Value = v.Creat_BY
                Else
                    cmdInsert.Parameters("@P19").Value = DBNull.Value
                End If
                If v.Activ_YN <> String.Empty Then
                    cmdInsert.Parameters("@P20").Value = v.Activ_YN
                Else
                    cmdInsert.Parameters("@P20").Value = DBNull.Value
                End If
                If v.Own_BY.HasValue Then
                    cmdInsert.Parameters("@P21").Value = v.Own_BY
                Else
                    cmdInsert.Parameters("@P21").Value = DBNull.Value
                End If
                If v.Vendor_Order_No_TX <> String.Empty Then
                    cmdInsert.Parameters("@P22").Value = v.Vendor_Order_No_TX
                Else
                    cmdInsert.Parameters("@P22").Value = DBNull.Value
                End If
                If v.Vendor_Account_TX <> String.Empty Then
                    cmdInsert.Parameters("@P23").Value = v.Vendor_Account_TX
                Else
                    cmdInsert.Parameters("@P23").Value = DBNull.Value
                End If
                ' UPDATED_YN is forced to Y for every inserted row, regardless of the object's
                ' Updated_YN. CancelHasChanges is the method that sets it back to N.
                cmdInsert.Parameters("@P24").Value = "Y"
                ' Follows the same empty-to-NULL rule as the other text fields; the value bound is
                ' the key GetKey just supplied.
                If v.Local_PO_ID <> String.Empty Then
                    cmdInsert.Parameters("@P25").Value = v.Local_PO_ID
                Else
                    cmdInsert.Parameters("@P25").Value = DBNull.Value
                End If
                If v.Vendor_Address_TX <> String.Empty Then
                    cmdInsert.Parameters("@P26").Value = v.Vendor_Address_TX
                Else
                    cmdInsert.Parameters("@P26").Value = DBNull.Value
                End If
                If v.Vendor_Address_City_TX <> String.Empty Then
                    cmdInsert.Parameters("@P27").Value = v.Vendor_Address_City_TX
                Else
                    cmdInsert.Parameters("@P27").Value = DBNull.Value
                End If
                If v.Vendor_Address_State_TX <> String.Empty Then
                    cmdInsert.Parameters("@P28").Value = v.Vendor_Address_State_TX
                Else
                    cmdInsert.Parameters("@P28").Value = DBNull.Value
                End If
                If v.Vendor_Address_Zip_TX <> String.Empty Then
                    cmdInsert.Parameters("@P29").Value = v.Vendor_Address_Zip_TX
                Else
                    cmdInsert.Parameters("@P29").Value = DBNull.Value
                End If
                If v.Vendor_Address_Country_TX <> String.Empty Then
                    cmdInsert.Parameters("@P30").Value = v.Vendor_Address_Country_TX
                Else
                    cmdInsert.Parameters("@P30").Value = DBNull.Value
                End If
                If v.Ship_To_Address_TX <> String.Empty Then
                    cmdInsert.Parameters("@P31").Value = v.Ship_To_Address_TX
                Else
                    cmdInsert.Parameters("@P31").Value = DBNull.Value
                End If
                If v.Ship_To_Address_City_TX <> String.Empty Then
                    cmdInsert.Parameters("@P32").Value = v.Ship_To_Address_City_TX
               Else
                    cmdInsert.Parameters("@P32").Value = DBNull.Value
                End If
                If v.Ship_To_Address_State_TX <> String.Empty Then
                    cmdInsert.Parameters("@P33").Value = v.Ship_To_Address_State_TX
               Else
                    cmdInsert.Parameters("@P33").Value = DBNull.Value
                End If
                If v.Ship_To_Address_Zip_TX <> String.Empty Then
                    cmdInsert.Parameters("@P34").Value = v.Ship_To_Address_Zip_TX
               Else
                    cmdInsert.Parameters("@P34").Value = DBNull.Value
                End If
                If v.Ship_To_Address_Country <> String.Empty Then
                    cmdInsert.Parameters("@P35").Value = v.Ship_To_Address_Country
               Else
                    cmdInsert.Parameters("@P35").Value = DBNull.Value
                End If
                If v.Pay_To_Address_TX <> String.Empty Then
                    cmdInsert.Parameters("@P36").Value = v.Pay_To_Address_TX
               Else
                    cmdInsert.Parameters("@P36").Value = DBNull.Value
                End If
                If v.Pay_To_Address_City_TX <> String.Empty Then
                    cmdInsert.Parameters("@P37").Value = v.Pay_To_Address_City_TX
               Else
                    cmdInsert.Parameters("@P37").Value = DBNull.Value
                End If
                If v.Pay_To_Address_State_TX <> String.Empty Then
                    cmdInsert.Parameters("@P38").Value = v.Pay_To_Address_State_TX
               Else
                    cmdInsert.Parameters("@P38").Value = DBNull.Value
                End If
                If v.Pay_To_Address_Zip_TX <> String.Empty Then
                    cmdInsert.Parameters("@P39").Value = v.Pay_To_Address_Zip_TX
               Else
                    cmdInsert.Parameters("@P39").Value = DBNull.Value
                End If
                If v.Pay_To_Address_Country <> String.Empty Then
                    cmdInsert.Parameters("@P40").Value = v.Pay_To_Address_Country
               Else
                    cmdInsert.Parameters("@P40").Value = DBNull.Value
                End If
                ' Runs the insert with the bindings above. Nothing is caught here, so a failing
                ' insert ends the whole Update.
                executeCRUD(cmdInsert, dl)
                ' Rereading pulls back the CREAT_DT and MOD_DT that SQLite generated, which the
                ' object does not otherwise receive. Without it, the object's Mod_DT is not the
                ' stored value that a later optimistic Update compares against.
                If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                    ReReadRow(v)
                End If
            Else
                ' Existing objects without changes are skipped entirely, and no statement is sent
                ' for them.
                If v.HasChanges Then
                    ' @P1 is bound even when the step below removes PO_ID from the SQL text.
                    If v.PO_ID.HasValue Then
                        cmdUpdate.Parameters("@P1").Value = v.PO_ID
                    Else
                        cmdUpdate.Parameters("@P1").Value = DBNull.Value
                    End If
                    ' The shared CommandText is edited and the edit persists. False strips " PO_ID
                    ' = @P1," so the SET list starts at PO_NO_TX; True puts it back by matching
                    ' "set PO_NO_TX = @P2". Each replacement does nothing when the text is already
                    ' in the wanted form, so repeating it per row stays consistent. Example: after
                    ' Update(c) the SQL reads "update [PO_Header] set PO_NO_TX = @P2, ...", and a
                    ' later Update(c, True) restores "set PO_ID = @P1, PO_NO_TX = @P2, ...".
                    If UpdateSyncColumn = False Then
                        cmdUpdate.CommandText = cmdUpdate.CommandText.Replace(" PO_ID = @P1,", "")
                    Else
                        cmdUpdate.CommandText = cmdUpdate.CommandText.Replace("set PO_NO_TX = @P2", "set PO_ID = @P1, PO_NO_TX = @P2")
                    End If
                    If v.PO_No_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P2").Value = v.PO_No_TX
                    Else
                        cmdUpdate.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Vendor_ID.HasValue Then
                        cmdUpdate.Parameters("@P3").Value = v.Vendor_ID
                    Else
                        cmdUpdate.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.Vendor_Name_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P4").Value = v.Vendor_Name_TX
                    Else
                        cmdUpdate.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_ID.HasValue Then
                        cmdUpdate.Parameters("@P5").Value = v.Vendor_Address_ID
                    Else
                        cmdUpdate.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.Ref_PO_Sts_CD <> String.Empty Then
                        cmdUpdate.Parameters("@P6").Value = v.Ref_PO_Sts_CD
                    Else
                        cmdUpdate.Parameters("@P6").Value = DBNull.Value
                    End If
                    If v.PO_DT.HasValue Then
                        cmdUpdate.Parameters("@P7").Value = v.PO_DT
                    Else
                        cmdUpdate.Parameters("@P7").Value = DBNull.Value
                    End If
                    If v.Ship_DT.HasValue Then
                        cmdUpdate.Parameters("@P8").Value = v.Ship_DT
                    Else
                        cmdUpdate.Parameters("@P8").Value = DBNull.Value
                    End If
                    If v.Cancel_DT.HasValue Then
                        cmdUpdate.Parameters("@P9").Value = v.Cancel_DT
                    Else
                        cmdUpdate.Parameters("@P9").Value = DBNull.Value
                    End If
                    If v.Ship_Type_CD <> String.Empty Then
                        cmdUpdate.Parameters("@P10").Value = v.Ship_Type_CD
                    Else
                        cmdUpdate.Parameters("@P10").Value = DBNull.Value
                    End If
                    If v.Notes_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P11").Value = v.Notes_TX
                    Else
                        cmdUpdate.Parameters("@P11").Value = DBNull.Value
                    End If
                    If v.Ship_To_Warehouse_ID.HasValue Then
                        cmdUpdate.Parameters("@P12").Value = v.Ship_To_Warehouse_ID
                    Else
                        cmdUpdate.Parameters("@P12").Value = DBNull.Value
                    End If
                    If v.Ship_To_Name_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P13").Value = v.Ship_To_Name_TX
                    Else
                        cmdUpdate.Parameters("@P13").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_ID.HasValue Then
                        cmdUpdate.Parameters("@P14").Value = v.Ship_To_Address_ID
                    Else
                        cmdUpdate.Parameters("@P14").Value = DBNull.Value
                    End If
                    If v.Ref_Terms_ID.HasValue Then
                        cmdUpdate.Parameters("@P15").Value = v.Ref_Terms_ID
                    Else
                        cmdUpdate.Parameters("@P15").Value = DBNull.Value
                    End If
                    If v.Pay_To_Vendor_ID.HasValue Then
                        cmdUpdate.Parameters("@P16").Value = v.Pay_To_Vendor_ID
                    Else
                        cmdUpdate.Parameters("@P16").Value = DBNull.Value
                    End If
                    If v.Pay_To_Name_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P17").Value = v.Pay_To_Name_TX
                    Else
                        cmdUpdate.Parameters("@P17").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_ID.HasValue Then
                        cmdUpdate.Parameters("@P18").Value = v.Pay_To_Address_ID
                    Else
                        cmdUpdate.Parameters("@P18").Value = DBNull.Value
                    End If
                    ' Unlike the insert, the update writes CREAT_DT from the object, so the loaded
                    ' value is kept. An object without Creat_DT sets the column to NULL.
                    If v.Creat_DT.HasValue Then
                        cmdUpdate.Parameters("@P19").Value = v.Creat_DT
                    Else
                        cmdUpdate.Parameters("@P19").Value = DBNull.Value
                    End If
                    If v.Creat_BY <> String.Empty Then
                        cmdUpdate.Parameters("@P20").Value = v.Creat_BY
                    Else
                        cmdUpdate.Parameters("@P20").Value = DBNull.Value
                    End If
                    ' MOD_BY is written only by the two update statements; the insert has no
                    ' column for it.
                    If v.Mod_BY <> String.Empty Then
                        cmdUpdate.Parameters("@P21").Value = v.Mod_BY
                    Else
                        cmdUpdate.Parameters("@P21").Value = DBNull.Value
                    End If
                    If v.Activ_YN <> String.Empty Then
                        cmdUpdate.Parameters("@P22").Value = v.Activ_YN
                    Else
                        cmdUpdate.Parameters("@P22").Value = DBNull.Value
                    End If
                    If v.Own_BY.HasValue Then
                        cmdUpdate.Parameters("@P23").Value = v.Own_BY
                    Else
                        cmdUpdate.Parameters("@P23").Value = DBNull.Value
                    End If
                    If v.Vendor_Order_No_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P24").Value = v.Vendor_Order_No_TX
                    Else
                        cmdUpdate.Parameters("@P24").Value = DBNull.Value
                    End If
                    If v.Vendor_Account_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P25").Value = v.Vendor_Account_TX
                    Else
                        cmdUpdate.Parameters("@P25").Value = DBNull.Value
                    End If
                    ' UPDATED_YN is set to Y on every update as well, whatever Updated_YN holds on
                    ' the object.
                    cmdUpdate.Parameters("@P26").Value = "Y"
                    If v.Vendor_Address_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P27").Value = v.Vendor_Address_TX
                    Else
                        cmdUpdate.Parameters("@P27").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_City_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P28").Value = v.Vendor_Address_City_TX
                    Else
                        cmdUpdate.Parameters("@P28").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_State_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P29").Value = v.Vendor_Address_State_TX
                    Else
                        cmdUpdate.Parameters("@P29").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_Zip_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P30").Value = v.Vendor_Address_Zip_TX
                    Else
                        cmdUpdate.Parameters("@P30").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_Country_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P31").Value = v.Vendor_Address_Country_TX
                    Else
                        cmdUpdate.Parameters("@P31").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P32").Value = v.Ship_To_Address_TX
                   Else
                        cmdUpdate.Parameters("@P32").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_City_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P33").Value = v.Ship_To_Address_City_TX
                   Else
                        cmdUpdate.Parameters("@P33").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_State_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P34").Value = v.Ship_To_Address_State_TX
                   Else
                        cmdUpdate.Parameters("@P34").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_Zip_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P35").Value = v.Ship_To_Address_Zip_TX
                   Else
                        cmdUpdate.Parameters("@P35").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_Country <> String.Empty Then
                        cmdUpdate.Parameters("@P36").Value = v.Ship_To_Address_Country
                   Else
                        cmdUpdate.Parameters("@P36").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P37").Value = v.Pay_To_Address_TX
                   Else
                        cmdUpdate.Parameters("@P37").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_City_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P38").Value = v.Pay_To_Address_City_TX
                   Else
                        cmdUpdate.Parameters("@P38").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_State_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P39").Value = v.Pay_To_Address_State_TX
                   Else
                        cmdUpdate.Parameters("@P39").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_Zip_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P40").Value = v.Pay_To_Address_Zip_TX
                   Else
                        cmdUpdate.Parameters("@P40").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_Country <> String.Empty Then
                        cmdUpdate.Parameters("@P41").Value = v.Pay_To_Address_Country
                   Else
                        cmdUpdate.Parameters("@P41").Value = DBNull.Value
                    End If
                    ' Local_PO_ID selects the row. It is not in the SET list, so an update never
                    ' changes a row's key.
                    cmdUpdate.Parameters("@P42").Value = v.Local_PO_ID
                    ' The MOD_DT loaded with the object is the concurrency check. If the row was
                    ' written since, its MOD_DT differs and the UPDATE matches no row.
                    cmdUpdate.Parameters("@P43").Value = v.Mod_DT
                    executeCRUD(cmdUpdate, dl)
                    ' The reread brings back the new MOD_DT set by SQLite, so the same object can
                    ' pass the MOD_DT check on a later Update.
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                        ReReadRow(v)
                    End If
                End If
            End If
        Next
        ' Deletes run after all inserts and updates and use the key and MOD_DT each deleted object
        ' still holds. This pass runs only if the loop above completed.
        For Each v As LocalPOHeader In c.DeletedItems
            cmdDelete.Parameters("@P1").Value = v.Local_PO_ID
            cmdDelete.Parameters("@P2").Value = v.Mod_DT
            executeCRUD(cmdDelete, dl)
        Next
        ' Cleared only after every delete has executed. A failure part way through keeps all
        ' deleted objects queued, including those whose rows were already removed.
        c.DeletedItems.Clear()
        End If
        Finally
        ' Runs after success or failure, so the connection opened by OpenConn(dl) is released even
        ' when a write throws.
        CloseConn(dl)
        End Try
    End Sub
    ''' <summary>
    ''' Same as ForceUpdateOrInsert(c, False), which leaves PO_ID out of the forced UPDATE for
    ''' existing rows.
    ''' </summary>
    Public Sub ForceUpdateOrInsert(ByVal c As LocalPOHeaderCollection)
        ForceUpdateOrInsert(c, False)
    End Sub
    ''' <summary>
    ''' Writes each changed object without the MOD_DT check. It tries a forced UPDATE by Local_PO_ID
    ''' first; if executeCRUD raises DBConcurrencyException, it inserts the same object under a
    ''' fresh key instead. Objects without changes are skipped and DeletedItems are not touched. Any
    ''' other exception stops the loop, and Finally closes the connection.
    ''' </summary>
    Public Sub ForceUpdateOrInsert(ByVal c As LocalPOHeaderCollection, ByVal UpdateSyncColumn As Boolean)
        ' Returns before opening anything when the collection reports no changes, so this path
        ' makes no CloseConn call.
        If c.HasChanges = False Then
            Exit Sub
        End If
        ' Opened before the Try, so a failure to open is not followed by CloseConn.
        OpenConn(dl)
        Try
        For Each v As LocalPOHeader In c
            ' HasChanges is the only filter. IsInserted is not consulted, so inserted objects that
            ' report changes also try the forced UPDATE first.
            If v.HasChanges Then
                ' Only DBConcurrencyException is caught per object. After the fallback insert, the
                ' loop continues with the next object.
                Try
                    If v.PO_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P1").Value = v.PO_ID
                    Else
                        cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
                    End If
                    ' Same persistent CommandText toggle as in Update, applied to cmdForceUpdate.
                    ' The two commands keep their own text, so Update(c, True) does not restore
                    ' PO_ID here.
                    If UpdateSyncColumn = False Then
                        cmdForceUpdate.CommandText = cmdForceUpdate.CommandText.Replace(" PO_ID = @P1,", "")
                    Else
                        cmdForceUpdate.CommandText = cmdForceUpdate.CommandText.Replace("set PO_NO_TX = @P2", "set PO_ID = @P1, PO_NO_TX = @P2")
                    End If
                    If v.PO_No_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P2").Value = v.PO_No_TX
                    Else
                        cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Vendor_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P3").Value = v.Vendor_ID
                    Else
                        cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.Vendor_Name_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P4").Value = v.Vendor_Name_TX
                    Else
                        cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P5").Value = v.Vendor_Address_ID
                    Else
                        cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.Ref_PO_Sts_CD <> String.Empty Then
                        cmdForceUpdate.Parameters("@P6").Value = v.Ref_PO_Sts_CD
                    Else
                        cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
                    End If
                    If v.PO_DT.HasValue Then
                        cmdForceUpdate.Parameters("@P7").Value = v.PO_DT
                    Else
                        cmdForceUpdate.Parameters("@P7").Value = DBNull.Value
                    End If
                    If v.Ship_DT.HasValue Then
                        cmdForceUpdate.Parameters("@P8").Value = v.Ship_DT
                    Else
                        cmdForceUpdate.Parameters("@P8").Value = DBNull.Value
                    End If
                    If v.Cancel_DT.HasValue Then
                        cmdForceUpdate.Parameters("@P9").Value = v.Cancel_DT
                    Else
                        cmdForceUpdate.Parameters("@P9").Value = DBNull.Value
                    End If
                    If v.Ship_Type_CD <> String.Empty Then
                        cmdForceUpdate.Parameters("@P10").Value = v.Ship_Type_CD
                    Else
                        cmdForceUpdate.Parameters("@P10").Value = DBNull.Value
                    End If
                    If v.Notes_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P11").Value = v.Notes_TX
                    Else
                        cmdForceUpdate.Parameters("@P11").Value = DBNull.Value
                    End If
                    If v.Ship_To_Warehouse_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P12").Value = v.Ship_To_Warehouse_ID
                    Else
                        cmdForceUpdate.Parameters("@P12").Value = DBNull.Value
                    End If
                    If v.Ship_To_Name_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P13").Value = v.Ship_To_Name_TX
                    Else
                        cmdForceUpdate.Parameters("@P13").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P14").Value = v.Ship_To_Address_ID
                    Else
                        cmdForceUpdate.Parameters("@P14").Value = DBNull.Value
                    End If
                    If v.Ref_Terms_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P15").Value = v.Ref_Terms_ID
                    Else
                        cmdForceUpdate.Parameters("@P15").Value = DBNull.Value
                    End If
                    If v.Pay_To_Vendor_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P16").Value = v.Pay_To_Vendor_ID
                    Else
                        cmdForceUpdate.Parameters("@P16").Value = DBNull.Value
                    End If
                    If v.Pay_To_Name_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P17").Value = v.Pay_To_Name_TX
                    Else
                        cmdForceUpdate.Parameters("@P17").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P18").Value = v.Pay_To_Address_ID
                    Else
                        cmdForceUpdate.Parameters("@P18").Value = DBNull.Value
                    End If
                    If v.Creat_DT.HasValue Then
                        cmdForceUpdate.Parameters("@P19").Value = v.Creat_DT
                    Else
                        cmdForceUpdate.Parameters("@P19").Value = DBNull.Value
                    End If
                    If v.Creat_BY <> String.Empty Then
                        cmdForceUpdate.Parameters("@P20").Value = v.Creat_BY
                    Else
                        cmdForceUpdate.Parameters("@P20").Value = DBNull.Value
                    End If
                    If v.Mod_BY <> String.Empty Then
                        cmdForceUpdate.Parameters("@P21").Value = v.Mod_BY
                    Else
                        cmdForceUpdate.Parameters("@P21").Value = DBNull.Value
                    End If
                    If v.Activ_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P22").Value = v.Activ_YN
                    Else
                        cmdForceUpdate.Parameters("@P22").Value = DBNull.Value
                    End If
                    If v.Own_BY.HasValue Then
                        cmdForceUpdate.Parameters("@P23").Value = v.Own_BY
                    Else
                        cmdForceUpdate.Parameters("@P23").Value = DBNull.Value
                    End If
                    If v.Vendor_Order_No_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P24").Value = v.Vendor_Order_No_TX
                    Else
                        cmdForceUpdate.Parameters("@P24").Value = DBNull.Value
                    End If
                    If v.Vendor_Account_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P25").Value = v.Vendor_Account_TX
                    Else
                        cmdForceUpdate.Parameters("@P25").Value = DBNull.Value
                    End If
                    ' Forced updates also set UPDATED_YN to Y.
                    cmdForceUpdate.Parameters("@P26").Value = "Y"
                    If v.Vendor_Address_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P27").Value = v.Vendor_Address_TX
                    Else
                        cmdForceUpdate.Parameters("@P27").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_City_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P28").Value = v.Vendor_Address_City_TX
                    Else
                        cmdForceUpdate.Parameters("@P28").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_State_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P29").Value = v.Vendor_Address_State_TX
                    Else
                        cmdForceUpdate.Parameters("@P29").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_Zip_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P30").Value = v.Vendor_Address_Zip_TX
                    Else
                        cmdForceUpdate.Parameters("@P30").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_Country_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P31").Value = v.Vendor_Address_Country_TX
                    Else
                        cmdForceUpdate.Parameters("@P31").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P32").Value = v.Ship_To_Address_TX
                   Else
                        cmdForceUpdate.Parameters("@P32").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_City_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P33").Value = v.Ship_To_Address_City_TX
                   Else
                        cmdForceUpdate.Parameters("@P33").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_State_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P34").Value = v.Ship_To_Address_State_TX
                   Else
                        cmdForceUpdate.Parameters("@P34").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_Zip_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P35").Value = v.Ship_To_Address_Zip_TX
                   Else
                        cmdForceUpdate.Parameters("@P35").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_Country <> String.Empty Then
                        cmdForceUpdate.Parameters("@P36").Value = v.Ship_To_Address_Country
                   Else
                        cmdForceUpdate.Parameters("@P36").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P37").Value = v.Pay_To_Address_TX
                   Else
                        cmdForceUpdate.Parameters("@P37").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_City_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P38").Value = v.Pay_To_Address_City_TX
                   Else
                        cmdForceUpdate.Parameters("@P38").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_State_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P39").Value = v.Pay_To_Address_State_TX
                   Else
                        cmdForceUpdate.Parameters("@P39").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_Zip_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P40").Value = v.Pay_To_Address_Zip_TX
                   Else
                        cmdForceUpdate.Parameters("@P40").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_Country <> String.Empty Then
                        cmdForceUpdate.Parameters("@P41").Value = v.Pay_To_Address_Country
                   Else
                        cmdForceUpdate.Parameters("@P41").Value = DBNull.Value
                    End If
                    ' Key-only match: with no MOD_DT term, the values bound here replace whatever
                    ' the row holds.
                    cmdForceUpdate.Parameters("@P42").Value = v.Local_PO_ID
                    ' A DBConcurrencyException raised here sends control to the Catch below. The
                    ' reread that follows is then skipped, and the Catch does its own reread after
                    ' the insert.
                    executeCRUD(cmdForceUpdate, dl)
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                        ReReadRow(v)
                    End If
                Catch ex As System.Data.DBConcurrencyException
                    ' The object's old Local_PO_ID is overwritten with a new key before inserting,
                    ' so the row written here is not keyed by the id the UPDATE looked for.
                    ' Example: an object holding key K whose update raised DBConcurrencyException
                    ' ends up stored under the GetKey value, and K is gone from the object.
                    v.Local_PO_ID = GetKey()
                    ' The fallback insert rebinds all 40 insert parameters from the object, using
                    ' the same mapping as the insert branch of Update.
                    If v.PO_ID.HasValue Then
                        cmdInsert.Parameters("@P1").Value = v.PO_ID
                    Else
                        cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If
                    If v.PO_No_TX <> String.Empty Then
                        cmdInsert.Parameters("@P2").Value = v.PO_No_TX
                    Else
                        cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Vendor_ID.HasValue Then
                        cmdInsert.Parameters("@P3").Value = v.Vendor_ID
                    Else
                        cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.Vendor_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P4").Value = v.Vendor_Name_TX
                    Else
                        cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_ID.HasValue Then
                        cmdInsert.Parameters("@P5").Value = v.Vendor_Address_ID
                    Else
                        cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.Ref_PO_Sts_CD <> String.Empty Then
                        cmdInsert.Parameters("@P6").Value = v.Ref_PO_Sts_CD
                    Else
                        cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If
                    If v.PO_DT.HasValue Then
                        cmdInsert.Parameters("@P7").Value = v.PO_DT
                    Else
                        cmdInsert.Parameters("@P7").Value = DBNull.Value
                    End If
                    If v.Ship_DT.HasValue Then
                        cmdInsert.Parameters("@P8").Value = v.Ship_DT
                    Else
                        cmdInsert.Parameters("@P8").Value = DBNull.Value
                    End If
                    If v.Cancel_DT.HasValue Then
                        cmdInsert.Parameters("@P9").Value = v.Cancel_DT
                    Else
                        cmdInsert.Parameters("@P9").Value = DBNull.Value
                    End If
                    If v.Ship_Type_CD <> String.Empty Then
                        cmdInsert.Parameters("@P10").Value = v.Ship_Type_CD
                    Else
                        cmdInsert.Parameters("@P10").Value = DBNull.Value
                    End If
                    If v.Notes_TX <> String.Empty Then
                        cmdInsert.Parameters("@P11").Value = v.Notes_TX
                    Else
                        cmdInsert.Parameters("@P11").Value = DBNull.Value
                    End If
                    If v.Ship_To_Warehouse_ID.HasValue Then
                        cmdInsert.Parameters("@P12").Value = v.Ship_To_Warehouse_ID
                    Else
                        cmdInsert.Parameters("@P12").Value = DBNull.Value
                    End If
                    If v.Ship_To_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P13").Value = v.Ship_To_Name_TX
                    Else
                        cmdInsert.Parameters("@P13").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_ID.HasValue Then
                        cmdInsert.Parameters("@P14").Value = v.Ship_To_Address_ID
                    Else
                        cmdInsert.Parameters("@P14").Value = DBNull.Value
                    End If
                    If v.Ref_Terms_ID.HasValue Then
                        cmdInsert.Parameters("@P15").Value = v.Ref_Terms_ID
                    Else
                        cmdInsert.Parameters("@P15").Value = DBNull.Value
                    End If
                    If v.Pay_To_Vendor_ID.HasValue Then
                        cmdInsert.Parameters("@P16").Value = v.Pay_To_Vendor_ID
                    Else
                        cmdInsert.Parameters("@P16").Value = DBNull.Value
                    End If
                    If v.Pay_To_Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P17").Value = v.Pay_To_Name_TX
                    Else
                        cmdInsert.Parameters("@P17").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_ID.HasValue Then
                        cmdInsert.Parameters("@P18").Value = v.Pay_To_Address_ID
                    Else
                        cmdInsert.Parameters("@P18").Value = DBNull.Value
                    End If
                    If v.Creat_BY <> String.Empty Then
                        cmdInsert.Parameters("@P19").Value = v.Creat_BY
                    Else
                        cmdInsert.Parameters("@P19").Value = DBNull.Value
                    End If
                    If v.Activ_YN <> String.Empty Then
                        cmdInsert.Parameters("@P20").Value = v.Activ_YN
                    Else
                        cmdInsert.Parameters("@P20").Value = DBNull.Value
                    End If
                    If v.Own_BY.HasValue Then
                        cmdInsert.Parameters("@P21").Value = v.Own_BY
                    Else
                        cmdInsert.Parameters("@P21").Value = DBNull.Value
                    End If
                    If v.Vendor_Order_No_TX <> String.Empty Then
                        cmdInsert.Parameters("@P22").Value = v.Vendor_Order_No_TX
                    Else
                        cmdInsert.Parameters("@P22").Value = DBNull.Value
                    End If
                    If v.Vendor_Account_TX <> String.Empty Then
                        cmdInsert.Parameters("@P23").Value = v.Vendor_Account_TX
                    Else
                        cmdInsert.Parameters("@P23").Value = DBNull.Value
                    End If
                    ' The fallback insert marks UPDATED_YN as Y, like the insert in Update.
                    cmdInsert.Parameters("@P24").Value = "Y"
                    If v.Local_PO_ID <> String.Empty Then
                        cmdInsert.Parameters("@P25").Value = v.Local_PO_ID
                    Else
                        cmdInsert.Parameters("@P25").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_TX <> String.Empty Then
                        cmdInsert.Parameters("@P26").Value = v.Vendor_Address_TX
                    Else
                        cmdInsert.Parameters("@P26").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_City_TX <> String.Empty Then
                        cmdInsert.Parameters("@P27").Value = v.Vendor_Address_City_TX
                    Else
                        cmdInsert.Parameters("@P27").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_State_TX <> String.Empty Then
                        cmdInsert.Parameters("@P28").Value = v.Vendor_Address_State_TX
                    Else
                        cmdInsert.Parameters("@P28").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_Zip_TX <> String.Empty Then
                        cmdInsert.Parameters("@P29").Value = v.Vendor_Address_Zip_TX
                    Else
                        cmdInsert.Parameters("@P29").Value = DBNull.Value
                    End If
                    If v.Vendor_Address_Country_TX <> String.Empty Then
                        cmdInsert.Parameters("@P30").Value = v.Vendor_Address_Country_TX
                    Else
                        cmdInsert.Parameters("@P30").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_TX <> String.Empty Then
                        cmdInsert.Parameters("@P31").Value = v.Ship_To_Address_TX
                   Else
                        cmdInsert.Parameters("@P31").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_City_TX <> String.Empty Then
                        cmdInsert.Parameters("@P32").Value = v.Ship_To_Address_City_TX
                   Else
                        cmdInsert.Parameters("@P32").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_State_TX <> String.Empty Then
                        cmdInsert.Parameters("@P33").Value = v.Ship_To_Address_State_TX
                   Else
                        cmdInsert.Parameters("@P33").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_Zip_TX <> String.Empty Then
                        cmdInsert.Parameters("@P34").Value = v.Ship_To_Address_Zip_TX
                   Else
                        cmdInsert.Parameters("@P34").Value = DBNull.Value
                    End If
                    If v.Ship_To_Address_Country <> String.Empty Then
                        cmdInsert.Parameters("@P35").Value = v.Ship_To_Address_Country
                   Else
                        cmdInsert.Parameters("@P35").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_TX <> String.Empty Then
                        cmdInsert.Parameters("@P36").Value = v.Pay_To_Address_TX
                   Else
                        cmdInsert.Parameters("@P36").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_City_TX <> String.Empty Then
                        cmdInsert.Parameters("@P37").Value = v.Pay_To_Address_City_TX
                   Else
                        cmdInsert.Parameters("@P37").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_State_TX <> String.Empty Then
                        cmdInsert.Parameters("@P38").Value = v.Pay_To_Address_State_TX
                   Else
                        cmdInsert.Parameters("@P38").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_Zip_TX <> String.Empty Then
                        cmdInsert.Parameters("@P39").Value = v.Pay_To_Address_Zip_TX
                   Else
                        cmdInsert.Parameters("@P39").Value = DBNull.Value
                    End If
                    If v.Pay_To_Address_Country <> String.Empty Then
                        cmdInsert.Parameters("@P40").Value = v.Pay_To_Address_Country
                   Else
                        cmdInsert.Parameters("@P40").Value = DBNull.Value
                    End If
                    ' This call is not wrapped in its own Try, so a failing fallback insert
                    ' propagates out of the Catch and ends the loop.
                    executeCRUD(cmdInsert, dl)
                    ' The reread looks the row up by the new key assigned at the top of this
                    ' Catch.
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                        ReReadRow(v)
                    End If
                End Try
            End If
        Next
        Finally
        CloseConn(dl)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts every object in the collection as a new row, each under a fresh key from GetKey,
    ''' with no HasChanges, IsInserted or DeletedItems check. Unlike the other paths, it stores the
    ''' object's own Updated_YN rather than Y and never rereads the row. The CREAT_DT and MOD_DT
    ''' that SQLite sets therefore exist only in the table. An empty collection still opens and
    ''' closes the connection.
    ''' </summary>
    Public Sub ForceInsert(ByVal c As LocalPOHeaderCollection)
        OpenConn(dl)
        Try
        For Each v As LocalPOHeader In c
            ' Any Local_PO_ID the object already had is replaced by the GetKey value before
            ' binding.
            v.Local_PO_ID = GetKey()
            ' Binding mirrors the insert branch of Update, except for @P24 below.
            If v.PO_ID.HasValue Then
                cmdInsert.Parameters("@P1").Value = v.PO_ID
            Else
                cmdInsert.Parameters("@P1").Value = DBNull.Value
            End If
            If v.PO_No_TX <> String.Empty Then
                cmdInsert.Parameters("@P2").Value = v.PO_No_TX
            Else
                cmdInsert.Parameters("@P2").Value = DBNull.Value
            End If
            If v.Vendor_ID.HasValue Then
                cmdInsert.Parameters("@P3").Value = v.Vendor_ID
            Else
                cmdInsert.Parameters("@P3").Value = DBNull.Value
            End If
            If v.Vendor_Name_TX <> String.Empty Then
                cmdInsert.Parameters("@P4").Value = v.Vendor_Name_TX
            Else
                cmdInsert.Parameters("@P4").Value = DBNull.Value
            End If
            If v.Vendor_Address_ID.HasValue Then
                cmdInsert.Parameters("@P5").Value = v.Vendor_Address_ID
            Else
                cmdInsert.Parameters("@P5").Value = DBNull.Value
            End If
            If v.Ref_PO_Sts_CD <> String.Empty Then
                cmdInsert.Parameters("@P6").Value = v.Ref_PO_Sts_CD
            Else
                cmdInsert.Parameters("@P6").Value = DBNull.Value
            End If
            If v.PO_DT.HasValue Then
                cmdInsert.Parameters("@P7").Value = v.PO_DT
            Else
                cmdInsert.Parameters("@P7").Value = DBNull.Value
            End If
            If v.Ship_DT.HasValue Then
                cmdInsert.Parameters("@P8").Value = v.Ship_DT
            Else
                cmdInsert.Parameters("@P8").Value = DBNull.Value
            End If
            If v.Cancel_DT.HasValue Then
                cmdInsert.Parameters("@P9").Value = v.Cancel_DT
            Else
                cmdInsert.Parameters("@P9").Value = DBNull.Value
            End If
            If v.Ship_Type_CD <> String.Empty Then
                cmdInsert.Parameters("@P10").Value = v.Ship_Type_CD
            Else
                cmdInsert.Parameters("@P10").Value = DBNull.Value
            End If
            If v.Notes_TX <> String.Empty Then
                cmdInsert.Parameters("@P11").Value = v.Notes_TX
            Else
                cmdInsert.Parameters("@P11").Value = DBNull.Value
            End If
            If v.Ship_To_Warehouse_ID.HasValue Then
                cmdInsert.Parameters("@P12").Value = v.Ship_To_Warehouse_ID
            Else
                cmdInsert.Parameters("@P12").Value = DBNull.Value
            End If
            If v.Ship_To_Name_TX <> String.Empty Then
                cmdInsert.Parameters("@P13").Value = v.Ship_To_Name_TX
            Else
                cmdInsert.Parameters("@P13").Value = DBNull.Value
            End If
            If v.Ship_To_Address_ID.HasValue Then
                cmdInsert.Parameters("@P14").Value = v.Ship_To_Address_ID
            Else
                cmdInsert.Parameters("@P14").Value = DBNull.Value
            End If
            If v.Ref_Terms_ID.HasValue Then
                cmdInsert.Parameters("@P15").Value = v.Ref_Terms_ID
            Else
                cmdInsert.Parameters("@P15").Value = DBNull.Value
            End If
            If v.Pay_To_Vendor_ID.HasValue Then
                cmdInsert.Parameters("@P16").Value = v.Pay_To_Vendor_ID
            Else
                cmdInsert.Parameters("@P16").Value = DBNull.Value
            End If
            If v.Pay_To_Name_TX <> String.Empty Then
                cmdInsert.Parameters("@P17").Value = v.Pay_To_Name_TX
            Else
                cmdInsert.Parameters("@P17").Value = DBNull.Value
            End If
            If v.Pay_To_Address_ID.HasValue Then
                cmdInsert.Parameters("@P18").Value = v.Pay_To_Address_ID
            Else
                cmdInsert.Parameters("@P18").Value = DBNull.Value
            End If
            If v.Creat_BY <> String.Empty Then
                cmdInsert.Parameters("@P19").Value = v.Creat_BY
            Else
                cmdInsert.Parameters("@P19").Value = DBNull.Value
            End If
            If v.Activ_YN <> String.Empty Then
                cmdInsert.Parameters("@P20").Value = v.Activ_YN
            Else
                cmdInsert.Parameters("@P20").Value = DBNull.Value
            End If
            If v.Own_BY.HasValue Then
                cmdInsert.Parameters("@P21").Value = v.Own_BY
            Else
                cmdInsert.Parameters("@P21").Value = DBNull.Value
            End If
            If v.Vendor_Order_No_TX <> String.Empty Then
                cmdInsert.Parameters("@P22").Value = v.Vendor_Order_No_TX
            Else
                cmdInsert.Parameters("@P22").Value = DBNull.Value
            End If
            If v.Vendor_Account_TX <> String.Empty Then
                cmdInsert.Parameters("@P23").Value = v.Vendor_Account_TX
            Else
                cmdInsert.Parameters("@P23").Value = DBNull.Value
            End If
            ' Here UPDATED_YN comes from the object: Y, N or any other text is copied as is, and
            ' Nothing or "" stores NULL.
            If v.Updated_YN <> String.Empty Then
                cmdInsert.Parameters("@P24").Value = v.Updated_YN
            Else
                cmdInsert.Parameters("@P24").Value = DBNull.Value
            End If
            If v.Local_PO_ID <> String.Empty Then
                cmdInsert.Parameters("@P25").Value = v.Local_PO_ID
            Else
                cmdInsert.Parameters("@P25").Value = DBNull.Value
            End If
            If v.Vendor_Address_TX <> String.Empty Then
                cmdInsert.Parameters("@P26").Value = v.Vendor_Address_TX
            Else
                cmdInsert.Parameters("@P26").Value = DBNull.Value
            End If
            If v.Vendor_Address_City_TX <> String.Empty Then
                cmdInsert.Parameters("@P27").Value = v.Vendor_Address_City_TX
            Else
                cmdInsert.Parameters("@P27").Value = DBNull.Value
            End If
            If v.Vendor_Address_State_TX <> String.Empty Then
                cmdInsert.Parameters("@P28").Value = v.Vendor_Address_State_TX
            Else
                cmdInsert.Parameters("@P28").Value = DBNull.Value
            End If
            If v.Vendor_Address_Zip_TX <> String.Empty Then
                cmdInsert.Parameters("@P29").Value = v.Vendor_Address_Zip_TX
            Else
                cmdInsert.Parameters("@P29").Value = DBNull.Value
            End If
            If v.Vendor_Address_Country_TX <> String.Empty Then
                cmdInsert.Parameters("@P30").Value = v.Vendor_Address_Country_TX
            Else
                cmdInsert.Parameters("@P30").Value = DBNull.Value
            End If
            If v.Ship_To_Address_TX <> String.Empty Then
                cmdInsert.Parameters("@P31").Value = v.Ship_To_Address_TX
            Else
                cmdInsert.Parameters("@P31").Value = DBNull.Value
            End If
            If v.Ship_To_Address_City_TX <> String.Empty Then
                cmdInsert.Parameters("@P32").Value = v.Ship_To_Address_City_TX
            Else
                cmdInsert.Parameters("@P32").Value = DBNull.Value
            End If
            If v.Ship_To_Address_State_TX <> String.Empty Then
                cmdInsert.Parameters("@P33").Value = v.Ship_To_Address_State_TX
            Else
                cmdInsert.Parameters("@P33").Value = DBNull.Value
            End If
            If v.Ship_To_Address_Zip_TX <> String.Empty Then
                cmdInsert.Parameters("@P34").Value = v.Ship_To_Address_Zip_TX
            Else
                cmdInsert.Parameters("@P34").Value = DBNull.Value
            End If
            If v.Ship_To_Address_Country <> String.Empty Then
                cmdInsert.Parameters("@P35").Value = v.Ship_To_Address_Country
            Else
                cmdInsert.Parameters("@P35").Value = DBNull.Value
            End If
            If v.Pay_To_Address_TX <> String.Empty Then
                cmdInsert.Parameters("@P36").Value = v.Pay_To_Address_TX
            Else
                cmdInsert.Parameters("@P36").Value = DBNull.Value
            End If
            If v.Pay_To_Address_City_TX <> String.Empty Then
                cmdInsert.Parameters("@P37").Value = v.Pay_To_Address_City_TX
            Else
                cmdInsert.Parameters("@P37").Value = DBNull.Value
            End If
            If v.Pay_To_Address_State_TX <> String.Empty Then
                cmdInsert.Parameters("@P38").Value = v.Pay_To_Address_State_TX
            Else
                cmdInsert.Parameters("@P38").Value = DBNull.Value
            End If
            If v.Pay_To_Address_Zip_TX <> String.Empty Then
                cmdInsert.Parameters("@P39").Value = v.Pay_To_Address_Zip_TX
            Else
                cmdInsert.Parameters("@P39").Value = DBNull.Value
            End If
            If v.Pay_To_Address_Country <> String.Empty Then
                cmdInsert.Parameters("@P40").Value = v.Pay_To_Address_Country
            Else
                cmdInsert.Parameters("@P40").Value = DBNull.Value
            End If
            ' No reread follows, so the objects keep whatever Mod_DT they had before the insert.
            executeCRUD(cmdInsert, dl)
        Next
        Finally
        CloseConn(dl)
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row of PO_Header with an unfiltered DELETE on a command built for this call.
    ''' The objects in any collection are not touched.
    ''' </summary>
    Public Sub DeleteAll()
        Dim cmd As New SQLiteCommand
        cmd.CommandText = "delete from [PO_Header]"
        cmd.Connection = dl.GetConn
        OpenConn(dl)
        Try
        executeCRUD(cmd, dl)
        Finally
        CloseConn(dl)
        End Try
    End Sub
    ''' <summary>
    ''' Sets UPDATED_YN to N for the row with the given Local_PO_ID; of all the write paths, this is
    ''' the only one that writes N into that column. MOD_DT is not changed, so objects loaded
    ''' earlier can still pass the optimistic check in Update.
    ''' </summary>
    Public Sub CancelHasChanges(ByVal id As String)
        Dim cmd As New SQLiteCommand
        ' Only UPDATED_YN changes, and the literal N is part of the SQL rather than a parameter.
        cmd.CommandText = "update [PO_Header] set UPDATED_YN = 'N' where Local_PO_ID = @P1"
        ' A Nothing id is bound as an empty string instead of a null parameter. Only rows whose
        ' key equals the bound value are changed, and an id with no matching row updates nothing.
        cmd.Parameters.Add(New SQLiteParameter("@P1", If(id, String.Empty)))
        cmd.Connection = dl.GetConn
        OpenConn(dl)
        Try
        executeCRUD(cmd, dl)
        Finally
        CloseConn(dl)
        End Try
    End Sub
End Class
