' Keeps a local SQLite copy of purchase orders and their details, inventory counts and their
' details, items, prices, UPCs, vendor part numbers, vendors, addresses, warehouses and item
' totals in step with the server collections reached through DataManager. Each table has a public
' pair of entry points: an Update method reads the table's last sync time from
' daoLocalSyncSettings and pulls rows changed since then, and an InitialLoad method empties the
' local table and reloads the active rows. For the two header and two detail tables, local rows
' flagged UPDATED_YN = Y are first pushed to the server, and server changes are pulled down
' afterwards; the other tables only pull. Pulls run in pages ordered by ID, gather new local rows
' in a collection that is inserted in one transaction per page, and store a new sync time only
' after the last page. Detail uploads take their parent's server ID from the local header row,
' which the header upload writes back, so headers are synced before their details.
Imports GalriVik
Imports PosCommon

''' <summary>
''' Holds no state of its own apart from the DataManager; every sync method builds its own
''' collections, DAOs and connections on each call, and the only state carried between calls is the
''' sync time kept through daoLocalSyncSettings and the UPDATED_YN flags on local rows.
''' </summary>
Public Class DataUpdater
    ''' <summary>
    ''' Source of everything the sync methods need: new SQLite connections for the local side, the
    ''' context that the server collections are built with, the DBExclusiveStop flag checked before
    ''' every row, and the target passed to Logging.
    ''' </summary>
    Private m_DataManager As DataManager = Nothing

    ''' <summary>
    ''' Stores the manager without checking it, so a Nothing passed here only shows up when a sync
    ''' method first uses it.
    ''' </summary>
    Sub New(dm As DataManager)
        m_DataManager = dm

    End Sub

    ''' <summary>
    ''' Returns its argument unchanged, so a Nothing on the source stays Nothing on the destination;
    ''' the mappers use it for IDs, dates and amounts, where a missing value is kept as null.
    ''' </summary>
    Private Function CheckVar(Source As Object) As Object
        If Not Source Is Nothing Then
            Return Source
        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' Converts a value with CDec for destinations that take a nullable Decimal; for example a
    ''' boxed 7 gives 7D, and Nothing gives a Nullable(Of Decimal) with no value.
    ''' </summary>
    Private Function CheckVarDec(Source As Object) As Nullable(Of Decimal)
        If Not Source Is Nothing Then
            Return CDec(Source)
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Turns Nothing into String.Empty so text columns receive an empty string instead of null; the
    ''' result is typed Object, so each assignment converts it to the destination property's type.
    ''' </summary>
    Private Function CheckVarStr(Source As Object) As Object
        If Not Source Is Nothing Then
            Return Source
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Incremental sync of PO headers: reads the stored POHEADER sync time and passes it as the
    ''' cutoff for server changes; a non-blank Local_PO_ID limits the upload to that one local
    ''' header.
    ''' </summary>
    Public Sub UpdatePOHeader(IgnoreExclusiveStop As Boolean, Local_PO_ID As String)
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.POHEADER)
        LoadOrUpdatePOHeader(UpdateDate, False, IgnoreExclusiveStop, Local_PO_ID)
    End Sub
    ''' <summary>
    ''' Full reload of PO headers: Now only fills the date parameter, which initial-load mode never
    ''' uses, the upload phase is skipped, and a DBExclusiveStop still ends the load because
    ''' IgnoreExclusiveStop is False.
    ''' </summary>
    Public Sub InitialLoadPOHeader()
        LoadOrUpdatePOHeader(Now, True, False, String.Empty)
    End Sub


    ''' <summary>
    ''' Copies the descriptive header columns from a local row onto a server row; keys are not
    ''' copied here, since the caller writes Local_PO_ID and reads PO_ID back itself. Text columns
    ''' pass through CheckVarStr, so a null becomes an empty string, while IDs and dates pass
    ''' through CheckVar and stay null.
    ''' </summary>
    Private Sub ObjectUpdatePOHeader(ByRef Source As LocalPOHeader, Dest As TabletPurchaseOrder)
        Dest.PO_No_TX = CheckVarStr(Source.PO_No_TX)
        Dest.Vendor_ID = CheckVar(Source.Vendor_ID)
        Dest.Vendor_Name_TX = CheckVarStr(Source.Vendor_Name_TX)
        Dest.Vendor_Address_ID = CheckVar(Source.Vendor_Address_ID)
        Dest.Ref_PO_Sts_CD = CheckVarStr(Source.Ref_PO_Sts_CD)
        Dest.PO_DT = CheckVar(Source.PO_DT)
        Dest.Ship_DT = CheckVar(Source.Ship_DT)
        Dest.Cancel_DT = CheckVar(Source.Cancel_DT)
        Dest.Ship_To_Warehouse_ID = CheckVar(Source.Ship_To_Warehouse_ID)
        Dest.Ship_To_Name_TX = CheckVarStr(Source.Ship_To_Name_TX)
        Dest.Ship_To_Address_ID = CheckVar(Source.Ship_To_Address_ID)
        Dest.Ref_Terms_ID = CheckVar(Source.Ref_Terms_ID)
        Dest.Pay_To_Vendor_ID = CheckVar(Source.Pay_To_Vendor_ID)
        Dest.Pay_To_Name_TX = CheckVarStr(Source.Pay_To_Name_TX)
        Dest.Pay_To_Address_ID = CheckVar(Source.Pay_To_Address_ID)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Ship_Type_CD = CheckVarStr(Source.Ship_Type_CD)
        Dest.Notes_TX = CheckVarStr(Source.Notes_TX)
        Dest.Own_BY = CheckVar(Source.Own_BY)
        Dest.Vendor_Order_No_TX = CheckVarStr(Source.Vendor_Order_No_TX)
        Dest.Vendor_Account_TX = CheckVarStr(Source.Vendor_Account_TX)
        Dest.Vendor_Address_TX = CheckVarStr(Source.Vendor_Address_TX)
        Dest.Vendor_Address_City_TX = CheckVarStr(Source.Vendor_Address_City_TX)
        Dest.Vendor_Address_State_TX = CheckVarStr(Source.Vendor_Address_State_TX)
        Dest.Vendor_Address_Zip_TX = CheckVarStr(Source.Vendor_Address_Zip_TX)
        Dest.Vendor_Address_Country_TX = CheckVarStr(Source.Vendor_Address_Country_TX)
        Dest.Ship_To_Address_TX = CheckVarStr(Source.Ship_To_Address_TX)
        Dest.Ship_To_Address_City_TX = CheckVarStr(Source.Ship_To_Address_City_TX)
        Dest.Ship_To_Address_State_TX = CheckVarStr(Source.Ship_To_Address_State_TX)
        Dest.Ship_To_Address_Zip_TX = CheckVarStr(Source.Ship_To_Address_Zip_TX)
        Dest.Ship_To_Address_Country = CheckVarStr(Source.Ship_To_Address_Country)
        Dest.Pay_To_Address_TX = CheckVarStr(Source.Pay_To_Address_TX)
        Dest.Pay_To_Address_City_TX = CheckVarStr(Source.Pay_To_Address_City_TX)
        Dest.Pay_To_Address_State_TX = CheckVarStr(Source.Pay_To_Address_State_TX)
        Dest.Pay_To_Address_Zip_TX = CheckVarStr(Source.Pay_To_Address_Zip_TX)
        Dest.Pay_To_Address_Country = CheckVarStr(Source.Pay_To_Address_Country)

    End Sub
    ''' <summary>
    ''' Mirror of the mapper above, from a server row onto a local row, with the same columns in the
    ''' same order; a column present in only one of the two would be pushed without coming back, or
    ''' pulled without ever being pushed.
    ''' </summary>
    Private Sub ObjectUpdatePOHeader(ByRef Source As TabletPurchaseOrder, Dest As LocalPOHeader)
        Dest.PO_No_TX = CheckVarStr(Source.PO_No_TX)
        Dest.Vendor_ID = CheckVar(Source.Vendor_ID)
        Dest.Vendor_Name_TX = CheckVarStr(Source.Vendor_Name_TX)
        Dest.Vendor_Address_ID = CheckVar(Source.Vendor_Address_ID)
        Dest.Ref_PO_Sts_CD = CheckVarStr(Source.Ref_PO_Sts_CD)
        Dest.PO_DT = CheckVar(Source.PO_DT)
        Dest.Ship_DT = CheckVar(Source.Ship_DT)
        Dest.Cancel_DT = CheckVar(Source.Cancel_DT)
        Dest.Ship_To_Warehouse_ID = CheckVar(Source.Ship_To_Warehouse_ID)
        Dest.Ship_To_Name_TX = CheckVarStr(Source.Ship_To_Name_TX)
        Dest.Ship_To_Address_ID = CheckVar(Source.Ship_To_Address_ID)
        Dest.Ref_Terms_ID = CheckVar(Source.Ref_Terms_ID)
        Dest.Pay_To_Vendor_ID = CheckVar(Source.Pay_To_Vendor_ID)
        Dest.Pay_To_Name_TX = CheckVarStr(Source.Pay_To_Name_TX)
        Dest.Pay_To_Address_ID = CheckVar(Source.Pay_To_Address_ID)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Ship_Type_CD = CheckVarStr(Source.Ship_Type_CD)
        Dest.Notes_TX = CheckVarStr(Source.Notes_TX)
        Dest.Own_BY = CheckVar(Source.Own_BY)
        Dest.Vendor_Order_No_TX = CheckVarStr(Source.Vendor_Order_No_TX)
        Dest.Vendor_Account_TX = CheckVarStr(Source.Vendor_Account_TX)
        Dest.Vendor_Address_TX = CheckVarStr(Source.Vendor_Address_TX)
        Dest.Vendor_Address_City_TX = CheckVarStr(Source.Vendor_Address_City_TX)
        Dest.Vendor_Address_State_TX = CheckVarStr(Source.Vendor_Address_State_TX)
        Dest.Vendor_Address_Zip_TX = CheckVarStr(Source.Vendor_Address_Zip_TX)
        Dest.Vendor_Address_Country_TX = CheckVarStr(Source.Vendor_Address_Country_TX)
        Dest.Ship_To_Address_TX = CheckVarStr(Source.Ship_To_Address_TX)
        Dest.Ship_To_Address_City_TX = CheckVarStr(Source.Ship_To_Address_City_TX)
        Dest.Ship_To_Address_State_TX = CheckVarStr(Source.Ship_To_Address_State_TX)
        Dest.Ship_To_Address_Zip_TX = CheckVarStr(Source.Ship_To_Address_Zip_TX)
        Dest.Ship_To_Address_Country = CheckVarStr(Source.Ship_To_Address_Country)
        Dest.Pay_To_Address_TX = CheckVarStr(Source.Pay_To_Address_TX)
        Dest.Pay_To_Address_City_TX = CheckVarStr(Source.Pay_To_Address_City_TX)
        Dest.Pay_To_Address_State_TX = CheckVarStr(Source.Pay_To_Address_State_TX)
        Dest.Pay_To_Address_Zip_TX = CheckVarStr(Source.Pay_To_Address_Zip_TX)
        Dest.Pay_To_Address_Country = CheckVarStr(Source.Pay_To_Address_Country)

    End Sub

    ''' <summary>
    ''' Two phases in separate Try blocks: a failed upload is logged and the download still runs.
    ''' Any Return on DBExclusiveStop leaves the whole method, so the download phase and the
    ''' SetSyncTime call at the end are both skipped and the next incremental run starts again from
    ''' the old stamp.
    ''' </summary>
    Private Sub LoadOrUpdatePOHeader(d As Date, InitialLoad As Boolean, IgnoreExclusiveStop As Boolean, Local_PO_ID As String)
        'Upload To Server
        Try

            ' Upload happens only in incremental mode; in initial-load mode the local table is
            ' emptied below, so rows still flagged UPDATED_YN = Y at that point are deleted
            ' without being sent.
            If Not InitialLoad Then

                Dim LocalPOHeaders As New LocalPOHeaderCollection(m_DataManager.GetNewSqliteConn())
                ' A named header is sent whatever its flag; otherwise every header with UPDATED_YN
                ' = Y is sent, which is how local edits queue up between runs.
                If Not String.IsNullOrWhiteSpace(Local_PO_ID) Then
                    LocalPOHeaders.Query.SetWhere_Local_PO_ID_Equals(Local_PO_ID)
                Else
                    LocalPOHeaders.Query.DataQuery.AddCriteria("UPDATED_YN", DB_YN.Y, DataqueryOps._Equals)
                End If
                ' Loaded through a new SQLite connection; each LocalPOHeader in this collection
                ' receives its server PO_ID further down and is written back by ForceUpdate.
                LocalPOHeaders.LoadDataUsingQuery()
                If LocalPOHeaders.Count > 0 Then

                    ' DAO used only to clear the pending flag of each header after it has been
                    ' sent.
                    Dim LocalPOHeaderDao As New daoLocalPOHeader(m_DataManager.GetNewSqliteConn())
                    For Each LocalPOHeader As LocalPOHeader In LocalPOHeaders
                        ' Checked before each header so a stop request takes effect between rows;
                        ' a caller passing IgnoreExclusiveStop True keeps the loop going until
                        ' every header has been sent.
                        If m_DataManager.DBExclusiveStop Then
                            If Not IgnoreExclusiveStop Then
                                Return
                            End If
                        End If

                        'Find the record.
                        Dim TabletPurchaseOrders1 As New TabletPurchaseOrderCollection(m_DataManager)
                        ' First match is on Local_PO_ID, which this method writes onto the server
                        ' row the first time a header is sent, so a header already uploaded from
                        ' this device is found by its local key.
                        TabletPurchaseOrders1.Query.SetWhere_Local_PO_ID_Equals(LocalPOHeader.Local_PO_ID)
                        TabletPurchaseOrders1.LoadDataUsingQuery()
                        ' Fallback for a header the server knows only by PO number, for example
                        ' one created on the server and edited here; a header with no PO number
                        ' and no local-key match is treated as new.
                        If TabletPurchaseOrders1.Count = 0 Then
                            If Not LocalPOHeader.PO_No_TX Is Nothing Then
                                ' Clearing drops the Local_PO_ID criterion, so the second search
                                ' matches on PO number alone instead of both keys.
                                TabletPurchaseOrders1.Query.DataQuery.Criteria.Clear()
                                TabletPurchaseOrders1.Query.SetWhere_PO_No_TX_Equals(LocalPOHeader.PO_No_TX)
                                TabletPurchaseOrders1.LoadDataUsingQuery()
                            End If
                        End If

                        ' Exactly one of the two branches saves the header through
                        ' TabletPurchaseOrders1.Update, either the matched row or a newly added
                        ' one.
                        If TabletPurchaseOrders1.Count > 0 Then
                            'Update Existing
                            ObjectUpdatePOHeader(LocalPOHeader, TabletPurchaseOrders1(0))
                            ' Writing the local key onto the server row means the next upload of
                            ' this header is found by the first search and no longer depends on
                            ' the PO number.
                            TabletPurchaseOrders1(0).Local_PO_ID = LocalPOHeader.Local_PO_ID
                            Logging.WriteMessage("Update POHeader PO: " & TabletPurchaseOrders1(0).PO_No_TX & ", " & TabletPurchaseOrders1(0).Local_PO_ID & ", " & CStr(TabletPurchaseOrders1(0).PO_ID), m_DataManager)
                            TabletPurchaseOrders1.Update()
                            ' The server PO_ID is copied back so the detail upload can resolve
                            ' this header as the parent of its lines.
                            LocalPOHeader.PO_ID = TabletPurchaseOrders1(0).PO_ID
                        Else
                            'Add
                            Dim HeaderNew As TabletPurchaseOrder = TabletPurchaseOrders1.NewTabletPurchaseOrder
                            ' The new server row carries the local key, so the download phase
                            ' below can match it back to this local header instead of adding a
                            ' second copy.
                            HeaderNew.Local_PO_ID = LocalPOHeader.Local_PO_ID
                            ObjectUpdatePOHeader(LocalPOHeader, HeaderNew)
                            Logging.WriteMessage("Insert New POHeader PO: " & HeaderNew.PO_No_TX & ", " & HeaderNew.Local_PO_ID, m_DataManager)
                            ' PO_ID is read only after Update, so the value copied back to the
                            ' local header is the one the save produced.
                            TabletPurchaseOrders1.Update()
                            LocalPOHeader.PO_ID = HeaderNew.PO_ID
                        End If

                        ' Persists the PO_ID copied back above; the collection is written as a
                        ' whole on every pass of the loop.
                        LocalPOHeaders.ForceUpdate(True)
                        ' Clearing the flag after the write stops this header from being sent
                        ' again on the next run, while headers left flagged after a failure are
                        ' retried.
                        LocalPOHeaderDao.CancelHasChanges(LocalPOHeader.Local_PO_ID) 'Set Updated_YN back to N


                    Next
                End If

            End If

        Catch ex As Exception
            ' Headers not reached before an exception keep UPDATED_YN = Y and are picked up by the
            ' next incremental run.
            Logging.WriteException("POHeader Upload Failed", ex, m_DataManager)
        End Try

        'Upload to Local
        Try
            ' Page cursor: "-1" marks the first page, "0" ends the loop, and any other value is
            ' the ID of the last row of a full page, which the next page starts from.
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' The local table is emptied only before the first page, so later pages add to it;
                ' a failed delete is logged and the load goes on over whatever rows remain.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalPOHeader(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All Local POHeader Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletPurchaseOrders As New TabletPurchaseOrderCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, with a stored sync time of 10:00 the first page asks for
                    ' headers whose Mod_DT is later than 09:55.
                    TabletPurchaseOrders.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    ' Initial load keeps only active headers, with criteria added to leave out the
                    ' COMPLETED and CANCELLED statuses.
                    TabletPurchaseOrders.Query.DataQuery.AddCriteria("Ref_PO_Sts_CD", "COMPLETED", DataqueryOps.NotEqual)
                    TabletPurchaseOrders.Query.DataQuery.AddCriteria("Ref_PO_Sts_CD", "CANCELLED", DataqueryOps.NotEqual)
                    TabletPurchaseOrders.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start at the last ID of the previous full page; with OrderBy on
                    ' PO_ID below, the pages walk upward through the IDs.
                    TabletPurchaseOrders.Query.DataQuery.AddCriteria("PO_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                ' A named PO shrinks each page to 1000 rows but does not filter by that PO; since
                ' the full-page test below compares with 50000, a 1000-row page never sets LastId
                ' and the loop ends after one page.
                If Local_PO_ID <> String.Empty Then
                    TabletPurchaseOrders.Query.DataQuery.MaxRecords = 1000
                Else
                    TabletPurchaseOrders.Query.DataQuery.MaxRecords = 50000
                End If
                ' Ordering by PO_ID makes the last row of a page the highest ID, which is what the
                ' next page's lower bound relies on.
                TabletPurchaseOrders.Query.DataQuery.OrderBy = "PO_ID"
                TabletPurchaseOrders.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                ' LastId was just set to "0", so the loop ends unless this page is full and the
                ' block below sets it to the last ID.
                If TabletPurchaseOrders.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletPurchaseOrders.Count) & " POHeader Records", m_DataManager)
                    ' Connection used only for the transaction that inserts this page's new rows.
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    ' Collects only rows to be inserted; matched existing rows are written
                    ' straight away through their own collection.
                    Dim LocalPOHeaders As New LocalPOHeaderCollection(m_DataManager.GetNewSqliteConn())

                    ' DAO used to clear the pending flag of each local header overwritten by
                    ' server data.
                    Dim LocalPOHeaderDao As New daoLocalPOHeader(m_DataManager.GetNewSqliteConn())
                    For Each Header As TabletPurchaseOrder In TabletPurchaseOrders
                        ' An exclusive stop ends the method before the page's new rows are
                        ' inserted and before the sync time is stored.
                        If m_DataManager.DBExclusiveStop Then
                            If Not IgnoreExclusiveStop Then
                                Return
                            End If
                        End If

                        ' Incremental mode matches each server header to a local row; in
                        ' initial-load mode the table was emptied, so every row is added.
                        If Not InitialLoad Then

                            'Find the record
                            Dim LocalPOHeaders1 As New LocalPOHeaderCollection(m_DataManager.GetNewSqliteConn())
                            ' A server row carrying a Local_PO_ID came from a device, so it is
                            ' matched on that key; one without is matched on PO number.
                            If Not Header.Local_PO_ID Is Nothing Then
                                LocalPOHeaders1.Query.SetWhere_Local_PO_ID_Equals(Header.Local_PO_ID)
                            Else
                                LocalPOHeaders1.Query.SetWhere_PO_No_TX_Equals(Header.PO_No_TX)
                            End If
                            LocalPOHeaders1.LoadDataUsingQuery()

                            ' Second attempt by PO number when the first search found nothing;
                            ' clearing the criteria leaves only the PO number condition.
                            If LocalPOHeaders1.Count = 0 Then
                                If Not Header.PO_No_TX Is Nothing Then
                                    LocalPOHeaders1.Query.DataQuery.Criteria.Clear()
                                    LocalPOHeaders1.Query.SetWhere_PO_No_TX_Equals(Header.PO_No_TX)
                                    LocalPOHeaders1.LoadDataUsingQuery()
                                End If

                            End If

                            If LocalPOHeaders1.Count > 0 Then
                                'Update Existing
                                LocalPOHeaders1(0).PO_ID = Header.PO_ID
                                ' PO_ID is set before mapping, so a local header found only by its
                                ' local key picks up the server's ID here.
                                ObjectUpdatePOHeader(Header, LocalPOHeaders1(0))
                                ' The write runs in a transaction on the collection's own
                                ' connection; Updated_YN = N marks the row as matching the server,
                                ' so it is not pushed back on the next run.
                                LocalPOHeaders1.DBConn.BeginTransaction()
                                LocalPOHeaders1(0).Updated_YN = DB_YN.N
                                LocalPOHeaders1.ForceUpdate(True)
                                LocalPOHeaders1.DBConn.CommitTransaction()
                                ' Clears the pending flag through the DAO after the write, so the
                                ' row ends the run as not pending.
                                LocalPOHeaderDao.CancelHasChanges(LocalPOHeaders1(0).Local_PO_ID)
                            Else
                                'Add
                                Dim NewLocalPOHeader As LocalPOHeader = LocalPOHeaders.NewLocalPOHeader
                                ' A new local header takes the server PO_ID and starts with
                                ' Updated_YN = N; it is saved later by the batch insert for this
                                ' page.
                                NewLocalPOHeader.PO_ID = Header.PO_ID
                                ObjectUpdatePOHeader(Header, NewLocalPOHeader)
                                NewLocalPOHeader.Updated_YN = DB_YN.N

                            End If
                        Else
                            ' Initial-load path: every server header becomes a new local row with
                            ' its server ID and no pending flag.
                            Dim NewLocalPOHeader As LocalPOHeader = LocalPOHeaders.NewLocalPOHeader
                            NewLocalPOHeader.PO_ID = Header.PO_ID
                            ObjectUpdatePOHeader(Header, NewLocalPOHeader)
                            NewLocalPOHeader.Updated_YN = DB_YN.N
                        End If
                    Next

                    ' All new rows of the page go in with one ForceInsert inside one transaction;
                    ' an exception before the commit is caught by the outer Try, and the sync time
                    ' is not advanced.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalPOHeader(local)
                    d2.ForceInsert(LocalPOHeaders)
                    local.CommitTransaction()

                    If Not (TabletPurchaseOrders Is Nothing) AndAlso
                    TabletPurchaseOrders.Count > 0 Then
                        ' Only a full 50000-row page means more rows may follow; for example, if
                        ' the last row has PO_ID 73120, the next page asks for PO_ID >= 73120.
                        If TabletPurchaseOrders.Count = 50000 Then
                            LastId = TabletPurchaseOrders(TabletPurchaseOrders.Count - 1).PO_ID
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    ' Logged only when another page is coming, so the log shows where each
                    ' continuation page starts.
                    Logging.WriteMessage("POHeader Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' The new sync time is stored only after every page has been handled, so the next
            ' incremental run looks back from this moment minus five minutes.
            dso.SetSyncTime(SyncTables.POHEADER, Now())
        Catch ex As Exception
            Logging.WriteException("POHeader Update Failed", ex, m_DataManager)
        End Try
    End Sub

    ''' <summary>
    ''' Incremental sync of PO details: reads the stored PODTL sync time; a non-blank Local_PO_ID
    ''' limits the upload to the details of that local PO.
    ''' </summary>
    Public Sub UpdatePODtl(IgnoreExclusiveStop As Boolean, Local_PO_ID As String)
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.PODTL)
        LoadOrUpdatePODtl(UpdateDate, False, IgnoreExclusiveStop, Local_PO_ID)
    End Sub
    ''' <summary>
    ''' Full reload of PO details that still stops on DBExclusiveStop.
    ''' </summary>
    Public Sub InitialLoadPODtl()
        LoadOrUpdatePODtl(Now, True, False, String.Empty)
    End Sub
    ''' <summary>
    ''' Full reload of PO details that runs to the end even when DBExclusiveStop is set.
    ''' </summary>
    Public Sub InitialLoadPODtlIgnoreExclusiveStop()
        LoadOrUpdatePODtl(Now, True, True, String.Empty)
    End Sub

    ''' <summary>
    ''' Copies the line columns from a local detail onto a server detail; keys and the parent PO_ID
    ''' are set by the caller, not here.
    ''' </summary>
    Private Sub ObjectUpdatePODtl(ByRef Source As LocalPODtl, Dest As TabletPurchaseOrderDtl)

        Dest.Item_ID = CheckVar(Source.Item_ID)
        Dest.Vendor_PartNo_TX = CheckVarStr(Source.Vendor_PartNo_TX)
        Dest.Item_Desc_TX = CheckVarStr(Source.Item_Desc_TX)
        Dest.Warehouse_ID = CheckVar(Source.Warehouse_ID)
        Dest.Qty_NR = CheckVar(Source.Qty_NR)
        Dest.Cost_NR = CheckVar(Source.Cost_NR)

        ' POs don't accept comments over 5000 characters
        If (Source IsNot Nothing) AndAlso (Source.Comments_TX IsNot Nothing) AndAlso (Source.Comments_TX.Length >= 5000) Then
            ' Comments of 5000 characters or more are cut to their first 4999; for example a
            ' 5200-character comment arrives with 4999, while one of 4999 characters goes through
            ' whole.
            Dest.Comments_TX = CheckVarStr(Source.Comments_TX.Substring(0, 4999))
        Else
            Dest.Comments_TX = CheckVarStr(Source.Comments_TX)
        End If

        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Case_Cost_NR = CheckVar(Source.Case_Cost_NR)
        Dest.Case_Qty_NR = CheckVar(Source.Case_Qty_NR)
        Dest.Case_NR = CheckVar(Source.Case_NR)
        ' From here on the columns go through CheckVar even where they hold text, so a null
        ' Style_TX or Vendor_Name_TX stays null instead of becoming an empty string.
        Dest.Discontinued_YN = CheckVar(Source.Discontinued_YN)
        Dest.Ref_Item_CD = CheckVar(Source.Ref_Item_CD)
        Dest.Category_Name_Tx = CheckVar(Source.Category_Name_Tx)
        Dest.Dept_Name_Tx = CheckVar(Source.Dept_Name_Tx)
        Dest.Color_Name_TX = CheckVar(Source.Color_Name_TX)
        Dest.ItemNum = CheckVar(Source.ItemNum)
        Dest.Style_TX = CheckVar(Source.Style_TX)
        Dest.Size_TX = CheckVar(Source.Size_TX)
        Dest.Vendor_Name_TX = CheckVar(Source.Vendor_Name_TX)
        Dest.Mfg_ID = CheckVar(Source.Mfg_ID)


    End Sub

    ''' <summary>
    ''' Mirror of the mapper above for server-to-local copies, with the same 4999-character cut on
    ''' comments so both sides hold the same text.
    ''' </summary>
    Private Sub ObjectUpdatePODtl(ByRef Source As TabletPurchaseOrderDtl, Dest As LocalPODtl)

        Dest.Item_ID = CheckVar(Source.Item_ID)
        Dest.Vendor_PartNo_TX = CheckVarStr(Source.Vendor_PartNo_TX)
        Dest.Item_Desc_TX = CheckVarStr(Source.Item_Desc_TX)
        Dest.Warehouse_ID = CheckVar(Source.Warehouse_ID)
        Dest.Qty_NR = CheckVar(Source.Qty_NR)
        Dest.Cost_NR = CheckVar(Source.Cost_NR)

        ' POs don't accept comments over 5000 characters
        If (Source IsNot Nothing) AndAlso (Source.Comments_TX IsNot Nothing) AndAlso (Source.Comments_TX.Length >= 5000) Then
            ' For example, a 6000-character server comment is stored locally with its first 4999
            ' characters.
            Dest.Comments_TX = CheckVarStr(Source.Comments_TX.Substring(0, 4999))
        Else
            Dest.Comments_TX = CheckVarStr(Source.Comments_TX)
        End If

        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Case_Cost_NR = CheckVar(Source.Case_Cost_NR)
        Dest.Case_Qty_NR = CheckVar(Source.Case_Qty_NR)
        Dest.Case_NR = CheckVar(Source.Case_NR)
        Dest.Discontinued_YN = CheckVar(Source.Discontinued_YN)
        Dest.Ref_Item_CD = CheckVar(Source.Ref_Item_CD)
        Dest.Category_Name_Tx = CheckVar(Source.Category_Name_Tx)
        Dest.Dept_Name_Tx = CheckVar(Source.Dept_Name_Tx)
        Dest.Color_Name_TX = CheckVar(Source.Color_Name_TX)
        Dest.ItemNum = CheckVar(Source.ItemNum)
        Dest.Style_TX = CheckVar(Source.Style_TX)
        Dest.Size_TX = CheckVar(Source.Size_TX)
        Dest.Vendor_Name_TX = CheckVar(Source.Vendor_Name_TX)
        Dest.Mfg_ID = CheckVar(Source.Mfg_ID)


    End Sub
    ''' <summary>
    ''' Same two-phase shape as the header sync, but each detail needs its parent's server PO_ID
    ''' before it can be sent, and the download links new local details to their local header
    ''' through a per-page cache.
    ''' </summary>
    Private Sub LoadOrUpdatePODtl(d As Date, InitialLoad As Boolean, IgnoreExclusiveStop As Boolean, Local_PO_ID As String)
        'Upload to Server
        Try

            If Not InitialLoad Then


                Dim LocalPODtls As New LocalPODtlCollection(m_DataManager.GetNewSqliteConn())
                ' A named PO sends all of its details whatever their flag; otherwise only details
                ' with UPDATED_YN = Y are sent.
                If Not String.IsNullOrWhiteSpace(Local_PO_ID) Then
                    LocalPODtls.Query.SetWhere_Local_PO_ID_Equals(Local_PO_ID)
                Else
                    LocalPODtls.Query.DataQuery.AddCriteria("UPDATED_YN", DB_YN.Y, DataqueryOps._Equals)
                End If

                LocalPODtls.LoadDataUsingQuery()
                If LocalPODtls.Count > 0 Then
                    ' Logs the number of details about to be sent before the loop starts.
                    Logging.WriteMessage("Uploading to server " & LocalPODtls.Count & " Po Details", m_DataManager)
                    Dim LocalPODtlDao As New daoLocalPODtl(m_DataManager.GetNewSqliteConn())
                    For Each LocalPODtl As LocalPODtl In LocalPODtls

                        ' A stop here skips the download phase and leaves the sync time unchanged.
                        If m_DataManager.DBExclusiveStop Then
                            If Not IgnoreExclusiveStop Then
                                Return
                            End If
                        End If

                        'Find the parent header.
                        If LocalPODtl.PO_ID Is Nothing AndAlso LocalPODtl.Local_PO_ID <> String.Empty Then
                            ' A detail created offline has no PO_ID until its header has been
                            ' sent; the local header holds the server PO_ID once the header upload
                            ' has written it back.
                            Dim LocalPOHeaders As New LocalPOHeaderCollection(m_DataManager.GetNewSqliteConn())
                            LocalPOHeaders.Query.SetWhere_Local_PO_ID_Equals(LocalPODtl.Local_PO_ID)
                            LocalPOHeaders.LoadDataUsingQuery()
                            If LocalPOHeaders.Count > 0 Then
                                LocalPODtl.PO_ID = LocalPOHeaders(0).PO_ID
                            End If
                        End If

                        ' A detail whose parent still has no server ID fails this test, is not
                        ' sent and keeps its pending flag, so it goes out on a later run after its
                        ' header has been uploaded.
                        If LocalPODtl.PO_ID > 0 Then
                            'Find the record.
                            Dim TabletPODtl1 As New TabletPurchaseOrderDtlCollection(m_DataManager)
                            ' First match on the local detail key, which is written onto the
                            ' server detail when it is first sent.
                            TabletPODtl1.Query.SetWhere_Local_PO_Dtl_ID_Equals(LocalPODtl.Local_PO_Dtl_ID)
                            TabletPODtl1.LoadDataUsingQuery()
                            ' Falls back to the server detail ID the local row got from an earlier
                            ' sync; clearing the criteria leaves that condition on its own.
                            If TabletPODtl1.Count = 0 Then
                                If Not LocalPODtl.PO_Dtl_ID Is Nothing Then
                                    TabletPODtl1.Query.DataQuery.Criteria.Clear()
                                    TabletPODtl1.Query.SetWhere_PO_Detail_ID_Equals(LocalPODtl.PO_Dtl_ID)
                                    TabletPODtl1.LoadDataUsingQuery()
                                End If
                            End If

                            If TabletPODtl1.Count > 0 Then
                                'Update Existing
                                TabletPODtl1(0).Local_PO_Dtl_ID = LocalPODtl.Local_PO_Dtl_ID
                                ' PO_ID is reassigned on update too, so the server detail always
                                ' points at the parent resolved above.
                                TabletPODtl1(0).PO_ID = LocalPODtl.PO_ID
                                ObjectUpdatePODtl(LocalPODtl, TabletPODtl1(0))

                            Else
                                'Add
                                Dim HeaderNew As TabletPurchaseOrderDtl = TabletPODtl1.NewTabletPurchaseOrderDtl
                                ' A new server detail carries the local key and parent ID so the
                                ' download phase can match it back to this row.
                                HeaderNew.Local_PO_Dtl_ID = LocalPODtl.Local_PO_Dtl_ID
                                HeaderNew.PO_ID = LocalPODtl.PO_ID
                                ObjectUpdatePODtl(LocalPODtl, HeaderNew)
                            End If
                            ' Saves whichever row the branch above set up, the matched detail or
                            ' the new one.
                            TabletPODtl1.Update()
                            ' A detail that was new on the server gets its server ID recorded
                            ' locally; in the add branch the collection was empty before, so index
                            ' 0 is the row just saved.
                            If LocalPODtl.PO_Dtl_ID Is Nothing Then
                                LocalPODtl.PO_Dtl_ID = TabletPODtl1(0).PO_Detail_ID
                            End If
                            ' Writes the server IDs back to the local detail, then clears its
                            ' pending flag so it is not sent again.
                            LocalPODtls.ForceUpdate(True)
                            LocalPODtlDao.CancelHasChanges(LocalPODtl.Local_PO_Dtl_ID)
                        End If
                    Next
                End If

            End If

        Catch ex As Exception
            ' Details not reached keep their flag and are retried on the next incremental run.
            Logging.WriteException("PODtl Upload Failed", ex, m_DataManager)
        End Try

        'Upload to Local
        Try
            ' Same page cursor as the header sync, keyed on PO_Detail_ID.
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Runs only before the first page of an initial load; a failed delete is logged
                ' and the load goes on.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalPODtl(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All Local POHeader Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletPODtls As New TabletPurchaseOrderDtlCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored PODTL time of 14:30 makes the first page ask for
                    ' details modified after 14:25.
                    TabletPODtls.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    ' Initial-load criterion obtained from the query: PO_ID must be among the IDs
                    ' returned by a subquery on PO_Header.
                    Dim DQParent As GalriVik.DataQueryCriteria = TabletPODtls.Query.DataQuery.NewQueryCriteria
                    DQParent.colname = "PO_ID"
                    DQParent.op = GalriVik.DataqueryOps.InQuery
                    DQParent.NamedSubQuery = "Select PO_ID from PO_Header"
                    ' Sub-criteria joined with _And keep the subquery to headers whose status is
                    ' neither COMPLETED nor CANCELLED, the same statuses the header initial load
                    ' leaves out.
                    Dim DQCompleted As New GalriVik.DataQueryCriteria()
                    DQCompleted.colname = "Ref_PO_Sts_CD"
                    DQCompleted.op = GalriVik.DataqueryOps.NotEqual
                    DQCompleted.value = "COMPLETED"
                    DQCompleted.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
                    DQParent.NameSubQueryCriteria.Add(DQCompleted)
                    Dim DQCancelled As New GalriVik.DataQueryCriteria()
                    DQCancelled.colname = "Ref_PO_Sts_CD"
                    DQCancelled.op = GalriVik.DataqueryOps.NotEqual
                    DQCancelled.value = "CANCELLED"
                    DQCancelled.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
                    DQParent.NameSubQueryCriteria.Add(DQCancelled)

                    ' Only active detail rows are loaded, on top of the parent-header condition.
                    TabletPODtls.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start from the last detail ID of the previous full page.
                    TabletPODtls.Query.DataQuery.AddCriteria("PO_Detail_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                ' Page size 1000 when a PO is named; the 50000 full-page test below then ends the
                ' loop after the first page.
                If Local_PO_ID <> String.Empty Then
                    TabletPODtls.Query.DataQuery.MaxRecords = 1000
                Else
                    TabletPODtls.Query.DataQuery.MaxRecords = 50000
                End If

                ' Ordering by detail ID makes the last row the page's highest ID, which sets the
                ' next page's lower bound.
                TabletPODtls.Query.DataQuery.OrderBy = "PO_Detail_ID"
                TabletPODtls.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                If TabletPODtls.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletPODtls.Count) & " PODtl Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    ' Container for new rows only; it is given no connection because the rows are
                    ' inserted later through the DAO on the local connection.
                    Dim LocalPODtls As New LocalPODtlCollection()
                    ' Caches server PO_ID to local PO key for this page, so each local header is
                    ' looked up once however many of its details arrive.
                    Dim LocalPOHeaderDict As New Dictionary(Of Integer, String)

                    Dim LocalPODtlDao As New daoLocalPODtl(m_DataManager.GetNewSqliteConn())
                    For Each TabletDtl As TabletPurchaseOrderDtl In TabletPODtls

                        If m_DataManager.DBExclusiveStop Then
                            If Not IgnoreExclusiveStop Then
                                Return
                            End If
                        End If
                        'See if we have a header on this machine.
                        Dim LocalPOId As String = String.Empty

                        ' Scans the cached entries, comparing each key as a Decimal with the
                        ' detail's PO_ID.
                        For Each k As KeyValuePair(Of Integer, String) In LocalPOHeaderDict
                            Dim PoKey As Decimal = k.Key
                            If PoKey = TabletDtl.PO_ID Then
                                LocalPOId = k.Value
                                Exit For
                            End If
                        Next
                        ' Cache miss: look the header up locally by its server PO_ID; a detail
                        ' with no PO_ID is not looked up.
                        If LocalPOId = String.Empty Then
                            'SearchLocal
                            Dim LocalHeaders As New LocalPOHeaderCollection(m_DataManager.GetNewSqliteConn())
                            If TabletDtl.PO_ID IsNot Nothing Then
                                LocalHeaders.Query.SetWhere_PO_ID_Equals(TabletDtl.PO_ID)
                                LocalHeaders.LoadDataUsingQuery()
                                If LocalHeaders.Count > 0 Then
                                    ' Only hits are cached, and only after the scan above found no
                                    ' entry for this PO_ID, so Add never meets a duplicate key; a
                                    ' header missing locally is searched again for each of its
                                    ' details.
                                    LocalPOHeaderDict.Add(TabletDtl.PO_ID, LocalHeaders(0).Local_PO_ID)
                                    LocalPOId = LocalHeaders(0).Local_PO_ID
                                End If
                            End If
                        End If

                        ' Incremental mode matches each server detail to a local row; initial load
                        ' adds every row to the emptied table.
                        If Not InitialLoad Then


                            'Find the dtl
                            Dim LocalPODtls1 As New LocalPODtlCollection(m_DataManager.GetNewSqliteConn())
                            ' Server rows carrying a local detail key are matched on it; others
                            ' are matched on the server detail ID.
                            If TabletDtl.Local_PO_Dtl_ID IsNot Nothing Then
                                LocalPODtls1.Query.SetWhere_Local_PO_Dtl_ID_Equals(TabletDtl.Local_PO_Dtl_ID)
                            Else
                                LocalPODtls1.Query.SetWhere_PO_Dtl_ID_Equals(TabletDtl.PO_Detail_ID)
                            End If
                            LocalPODtls1.LoadDataUsingQuery()


                            ' Second attempt by server detail ID when the first search found
                            ' nothing.
                            If LocalPODtls1.Count = 0 Then
                                If Not TabletDtl.PO_Detail_ID Is Nothing Then
                                    LocalPODtls1.Query.DataQuery.Criteria.Clear()
                                    LocalPODtls1.Query.SetWhere_PO_Dtl_ID_Equals(TabletDtl.PO_Detail_ID)
                                    LocalPODtls1.LoadDataUsingQuery()
                                End If

                            End If
                            If LocalPODtls1.Count > 0 Then
                                'Update Existing
                                LocalPODtls1(0).PO_Dtl_ID = TabletDtl.PO_Detail_ID
                                ' Server IDs are written onto the matched local row, so a detail
                                ' first known only by its local key is tied to the server row from
                                ' now on.
                                LocalPODtls1(0).PO_ID = TabletDtl.PO_ID
                                ObjectUpdatePODtl(TabletDtl, LocalPODtls1(0))
                                ' Updated_YN = N marks the row as matching the server, so the next
                                ' upload does not send it back; the flag is then also cleared
                                ' through the DAO.
                                LocalPODtls1(0).Updated_YN = DB_YN.N
                                LocalPODtls1.ForceUpdate()
                                LocalPODtlDao.CancelHasChanges(LocalPODtls1(0).Local_PO_Dtl_ID)
                            Else
                                'Add
                                Dim NewLocalPODtl As LocalPODtl = LocalPODtls.NewLocalPODtl
                                ' The local header key is filled only when the header exists on
                                ' this machine; otherwise the detail is linked by server PO_ID
                                ' alone.
                                If LocalPOId <> String.Empty Then
                                    NewLocalPODtl.Local_PO_ID = LocalPOId
                                End If
                                NewLocalPODtl.PO_ID = TabletDtl.PO_ID
                                NewLocalPODtl.PO_Dtl_ID = TabletDtl.PO_Detail_ID
                                ObjectUpdatePODtl(TabletDtl, NewLocalPODtl)
                                NewLocalPODtl.Updated_YN = DB_YN.N
                            End If
                        Else
                            ' Initial-load path: every server detail becomes a new local row,
                            ' linked to its local header when the cache lookup found one.
                            Dim NewLocalPODtl As LocalPODtl = LocalPODtls.NewLocalPODtl
                            If LocalPOId <> String.Empty Then
                                NewLocalPODtl.Local_PO_ID = LocalPOId
                            End If
                            NewLocalPODtl.PO_ID = TabletDtl.PO_ID
                            NewLocalPODtl.PO_Dtl_ID = TabletDtl.PO_Detail_ID
                            ObjectUpdatePODtl(TabletDtl, NewLocalPODtl)
                            NewLocalPODtl.Updated_YN = DB_YN.N
                        End If
                    Next

                    ' All new details of the page are inserted in one transaction on the local
                    ' connection.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalPODtl(local)
                    d2.ForceInsert(LocalPODtls)
                    local.CommitTransaction()

                    If Not (TabletPODtls Is Nothing) AndAlso
                    TabletPODtls.Count > 0 Then
                        ' For example, a full page whose last row has PO_Detail_ID 91004 makes the
                        ' next page start at 91004.
                        If TabletPODtls.Count = 50000 Then
                            LastId = TabletPODtls(TabletPODtls.Count - 1).PO_Detail_ID
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("PODtl Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Stored only after the last page, so a failure or stop partway through leaves the
            ' previous time in place.
            dso.SetSyncTime(SyncTables.PODTL, Now())
        Catch ex As Exception
            Logging.WriteException("PODtl Update Failed", ex, m_DataManager)
        End Try
    End Sub

    ''' <summary>
    ''' Incremental item sync from the stored ITEM time; items are only pulled, never pushed.
    ''' </summary>
    Public Sub UpdateItem()
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.ITEM)
        LoadOrUpdateItem(UpdateDate, False)
    End Sub

    ''' <summary>
    ''' Full reload of active items into an emptied local table.
    ''' </summary>
    Public Sub InitialLoadItem()
        LoadOrUpdateItem(Now, True)
    End Sub

    ''' <summary>
    ''' Copies every item column from a server item onto a local one; Item_ID is set by the caller.
    ''' Text and Y/N columns go through CheckVarStr, IDs, dates and amounts through CheckVar.
    ''' </summary>
    Private Sub ObjectUpdateItem(ByRef Source As TabletItem, Dest As LocalItem)
        Dest.Name_TX = CheckVarStr(Source.Name_TX)
        Dest.Desc_TX = CheckVarStr(Source.Desc_TX)
        Dest.Dept_ID = CheckVar(Source.Dept_ID)
        Dest.Category_ID = CheckVar(Source.Category_ID)
        Dest.Sub_Category_ID = CheckVar(Source.Sub_Category_ID)
        Dest.Style_TX = CheckVarStr(Source.Style_TX)
        Dest.Size_TX = CheckVarStr(Source.Size_TX)
        Dest.Ref_Unit_CD = CheckVarStr(Source.Ref_Unit_CD)
        Dest.Color_ID = CheckVar(Source.Color_ID)
        Dest.Mfg_ID = CheckVar(Source.Mfg_ID)
        Dest.Vendor_Name_TX = CheckVarStr(Source.Vendor_Name_TX)
        Dest.Ref_Item_CD = CheckVarStr(Source.Ref_Item_CD)
        Dest.Image_Url_TX = CheckVarStr(Source.Image_Url_TX)
        Dest.Tax_YN = CheckVarStr(Source.Tax_YN)
        Dest.Fract_YN = CheckVarStr(Source.Fract_YN)
        Dest.Prompt_For_Price_YN = CheckVarStr(Source.Prompt_For_Price_YN)
        Dest.POS_Discountable_YN = CheckVarStr(Source.POS_Discountable_YN)
        Dest.Variable_Weight_YN = CheckVarStr(Source.Variable_Weight_YN)
        Dest.Food_Stamps_YN = CheckVarStr(Source.Food_Stamps_YN)
        Dest.Rain_Check_YN = CheckVarStr(Source.Rain_Check_YN)
        Dest.Creat_BY = CheckVarStr(Source.Creat_BY)
        Dest.Creat_DT = CheckVar(Source.Creat_DT)
        Dest.Mod_BY = CheckVarStr(Source.Mod_BY)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.UPC_TX = CheckVarStr(Source.UPC_TX)
        Dest.Color = CheckVarStr(Source.Color)
        Dest.ItemType = CheckVarStr(Source.ItemType)
        Dest.Dept = CheckVarStr(Source.Dept)
        Dest.Category = CheckVarStr(Source.Category)
        Dest.Sub_Category = CheckVarStr(Source.Sub_Category)
        Dest.Reg_Price_NR = CheckVar(Source.Reg_Price_NR)
        Dest.Amnt_NR = CheckVar(Source.Amnt_NR)
        Dest.PriceChange_DT = CheckVar(Source.PriceChange_DT)
        Dest.PriceEnd_DT = CheckVar(Source.PriceEnd_DT)
        Dest.Mix_Name_TX = CheckVarStr(Source.Mix_Name_TX)
        Dest.UPC = CheckVarStr(Source.UPC)
        Dest.PLU = CheckVarStr(Source.PLU)
        Dest.AutoSku = CheckVarStr(Source.AutoSku)
        Dest.Ref_Custom_ID = CheckVar(Source.Ref_Custom_ID)
        Dest.Custom = CheckVarStr(Source.Custom)
        Dest.Unit_Name_TX = CheckVarStr(Source.Unit_Name_TX)
        Dest.Mfg_Type_Name_TX = CheckVarStr(Source.Mfg_Type_Name_TX)
        Dest.Mfg_Type_CD = CheckVarStr(Source.Mfg_Type_CD)
        Dest.Deposit_Item_ID = CheckVar(Source.Deposit_Item_ID)
        Dest.Tax1_ID = CheckVar(Source.Tax1_ID)
        Dest.Tax2_ID = CheckVar(Source.Tax2_ID)
        Dest.Tax3_ID = CheckVar(Source.Tax3_ID)
        Dest.Deposit_Item_Name_TX = CheckVarStr(Source.Deposit_Item_Name_TX)
        Dest.Inventory_Qty_NR = CheckVar(Source.Inventory_Qty_NR)
        Dest.Average_Margin_Cost_NR = CheckVar(Source.Average_Margin_Cost_NR)
        Dest.Catalog_Margin_Cost_NR = CheckVar(Source.Catalog_Margin_Cost_NR)
        Dest.Discontinued_YN = CheckVarStr(Source.Discontinued_YN)
        Dest.TransmitToScale_YN = CheckVarStr(Source.TransmitToScale_YN)
        Dest.CalculateQtyFromPrice_YN = CheckVarStr(Source.CalculateQtyFromPrice_YN)
        Dest.SendSpecialPrices_YN = CheckVarStr(Source.SendSpecialPrices_YN)
        Dest.PLU_TX = CheckVarStr(Source.PLU_TX)
        Dest.Override_Desc_YN = CheckVarStr(Source.Override_Desc_YN)
        Dest.Scale_Desc_TX = CheckVarStr(Source.Scale_Desc_TX)
        Dest.Wrapped_Tare_Wght_NR = CheckVar(Source.Wrapped_Tare_Wght_NR)
        Dest.Unwrapped_Tare_Wght_NR = CheckVar(Source.Unwrapped_Tare_Wght_NR)
        Dest.Ingredients_TX = CheckVarStr(Source.Ingredients_TX)
        Dest.Ingredients_ID = CheckVar(Source.Ingredients_ID)
        Dest.Shelf_Life_TX = CheckVarStr(Source.Shelf_Life_TX)
        Dest.Product_Life_TX = CheckVarStr(Source.Product_Life_TX)
        Dest.Dept_Num_ID = CheckVar(Source.Dept_Num_ID)
        Dest.Target_Margin_NR = CheckVar(Source.Target_Margin_NR)
        Dest.Store_Ingredients_TX = CheckVarStr(Source.Store_Ingredients_TX)
        Dest.Store_Name_TX = CheckVarStr(Source.Store_Name_TX)
        Dest.No_Name_Overwrite_YN = CheckVarStr(Source.No_Name_Overwrite_YN)
        Dest.No_Ingredients_Overwrite_YN = CheckVarStr(Source.No_Ingredients_Overwrite_YN)
        Dest.Label_Format_TX = CheckVarStr(Source.Label_Format_TX)
        Dest.Force_Tare_YN = CheckVarStr(Source.Force_Tare_YN)
        Dest.Product_Group_TX = CheckVarStr(Source.Product_Group_TX)
        Dest.Update_Base_Case_Costs_YN = CheckVarStr(Source.Update_Base_Case_Costs_YN)
        Dest.Auto_Update_Cost_YN = CheckVarStr(Source.Auto_Update_Cost_YN)
        Dest.Web_Item_YN = CheckVarStr(Source.Web_Item_YN)
        Dest.Ref_Web_Category_ID = CheckVar(Source.Ref_Web_Category_ID)
        Dest.Prompt_For_Description_YN = CheckVarStr(Source.Prompt_For_Description_YN)

    End Sub

    ''' <summary>
    ''' Pull-only sync; unlike the PO methods it has no IgnoreExclusiveStop parameter, so a
    ''' DBExclusiveStop always ends it early, and its pages hold 15000 rows instead of 50000.
    ''' </summary>
    Private Sub LoadOrUpdateItem(d As Date, InitialLoad As Boolean)
        'Upload to Local
        Try
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Clears the local item table once, before the first page of an initial load.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalItem(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All LocalItem Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletItems As New TabletItemCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored ITEM time of 08:00 asks for items modified after
                    ' 07:55.
                    TabletItems.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    TabletItems.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Continuation pages start at the last Item_ID of the previous full page.
                    TabletItems.Query.DataQuery.AddCriteria("Item_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                ' The page size must match the 15000 used in the full-page test below, or paging
                ' stops after the first page or keeps asking for more.
                TabletItems.Query.DataQuery.MaxRecords = 15000
                TabletItems.Query.DataQuery.OrderBy = "Item_ID"
                TabletItems.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                ' Pages with no rows leave LastId at "0" and end the loop.
                If TabletItems.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletItems.Count) & " Item Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    ' Holds only items new to this machine; it is inserted in one batch at the end
                    ' of the page.
                    Dim LocalItems As New LocalItemCollection()

                    For Each TabletItem As TabletItem In TabletItems
                        ' Ends the whole sync, so this page's new items are not inserted and the
                        ' sync time stays as it was.
                        If m_DataManager.DBExclusiveStop Then
                            Return
                        End If
                        If Not InitialLoad Then


                            'Find the record.

                            Dim LocalItems1 As New LocalItemCollection(m_DataManager.GetNewSqliteConn())
                            ' Items are matched on Item_ID alone, since they are only ever created
                            ' on the server.
                            LocalItems1.Query.SetWhere_Item_ID_Equals(TabletItem.Item_ID)
                            LocalItems1.LoadDataUsingQuery()


                            ' Existing items are saved at once through their own collection; new
                            ' items wait for the batch insert below.
                            If LocalItems1.Count > 0 Then
                                'Update Existing
                                ObjectUpdateItem(TabletItem, LocalItems1(0))
                                LocalItems1.Update()
                            Else
                                'Add
                                Dim NewLocalItem As LocalItem = LocalItems.NewLocalItem
                                NewLocalItem.Item_ID = TabletItem.Item_ID
                                ObjectUpdateItem(TabletItem, NewLocalItem)

                            End If
                        Else
                            Dim NewLocalItem As LocalItem = LocalItems.NewLocalItem
                            NewLocalItem.Item_ID = TabletItem.Item_ID
                            ObjectUpdateItem(TabletItem, NewLocalItem)
                        End If
                    Next

                    ' One transaction covers all of this page's new items.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalItem(local)
                    d2.ForceInsert(LocalItems)
                    local.CommitTransaction()

                    If Not (TabletItems Is Nothing) AndAlso
                    TabletItems.Count > 0 Then
                        If TabletItems.Count = 15000 Then
                            ' The last Item_ID becomes the next lower bound; for example, 48211
                            ' gives LastId "48211" and the next page asks for Item_ID >= 48211.
                            LastId = TabletItems(TabletItems.Count - 1).Item_ID.Value
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("Item Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Advanced only after every page has been processed without an exception or stop.
            dso.SetSyncTime(SyncTables.ITEM, Now())
        Catch ex As Exception
            Logging.WriteException("Item Update Failed", ex, m_DataManager)
        End Try
    End Sub

    ''' <summary>
    ''' Incremental price sync from the stored PRICE time; pull only.
    ''' </summary>
    Public Sub UpdatePrice()
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.PRICE)
        LoadOrUpdatePrice(UpdateDate, False)
    End Sub

    ''' <summary>
    ''' Full reload of active prices into an emptied local table.
    ''' </summary>
    Public Sub InitialLoadPrice()
        LoadOrUpdatePrice(Now, True)
    End Sub

    ''' <summary>
    ''' Copies the price columns; Price_ID is assigned by the caller before mapping new rows.
    ''' </summary>
    Private Sub ObjectUpdatePrice(ByRef Source As TabletPrice, Dest As LocalPrice)
        Dest.Amnt_NR = CheckVar(Source.Amnt_NR)
        Dest.Ref_Price_CD = CheckVarStr(Source.Ref_Price_CD)
        Dest.Start_Time_DT = CheckVar(Source.Start_Time_DT)
        Dest.End_Time_DT = CheckVar(Source.End_Time_DT)
        Dest.Item_ID = CheckVar(Source.Item_ID)
        Dest.Store_ID = CheckVar(Source.Store_ID)
        Dest.Mix_Match_ID = CheckVar(Source.Mix_Match_ID)
        Dest.Promo_ID = CheckVar(Source.Promo_ID)
        Dest.Creat_DT = CheckVar(Source.Creat_DT)
        Dest.Creat_BY = CheckVarStr(Source.Creat_BY)
        Dest.Mod_BY = CheckVarStr(Source.Mod_BY)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Part_ID = CheckVar(Source.Part_ID)
        Dest.Ref_Discount_CD = CheckVarStr(Source.Ref_Discount_CD)
        Dest.Max_Discount_NR = CheckVar(Source.Max_Discount_NR)
    End Sub

    ''' <summary>
    ''' Pull-only price sync in 50000-row pages keyed on Price_ID, stopping unconditionally on
    ''' DBExclusiveStop.
    ''' </summary>
    Private Sub LoadOrUpdatePrice(d As Date, InitialLoad As Boolean)
        'Upload to Local
        Try
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Clears local prices once, before the first page of an initial load.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalPrice(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All LocalPrice Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletPrices As New TabletPriceCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored PRICE time of 12:10 asks for prices modified after
                    ' 12:05.
                    TabletPrices.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    TabletPrices.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start at the last Price_ID of the previous full page.
                    TabletPrices.Query.DataQuery.AddCriteria("Price_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                ' Must equal the 50000 in the full-page test below for paging to continue.
                TabletPrices.Query.DataQuery.MaxRecords = 50000
                TabletPrices.Query.DataQuery.OrderBy = "Price_ID"
                TabletPrices.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                If TabletPrices.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletPrices.Count) & " Price Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    Dim LocalPrices As New LocalPriceCollection()
                    For Each TabletPrice As TabletPrice In TabletPrices
                        If m_DataManager.DBExclusiveStop Then
                            Return
                        End If
                        If Not InitialLoad Then


                            'Find the record.
                            Dim LocalPrices1 As New LocalPriceCollection(m_DataManager.GetNewSqliteConn())
                            ' Prices are matched on Price_ID only.
                            LocalPrices1.Query.SetWhere_Price_ID_Equals(TabletPrice.Price_ID)
                            LocalPrices1.LoadDataUsingQuery()

                            If LocalPrices1.Count > 0 Then
                                'Update Existing
                                ObjectUpdatePrice(TabletPrice, LocalPrices1(0))
                            Else
                                'Add
                                Dim NewLocalPrice As LocalPrice = LocalPrices.NewLocalPrice
                                NewLocalPrice.Price_ID = TabletPrice.Price_ID
                                ObjectUpdatePrice(TabletPrice, NewLocalPrice)

                            End If
                            ' Runs for both branches, but in the add branch the new row lives in
                            ' LocalPrices rather than here, so this saves only a matched existing
                            ' price.
                            LocalPrices1.Update()
                        Else
                            Dim NewLocalPrice As LocalPrice = LocalPrices.NewLocalPrice
                            NewLocalPrice.Price_ID = TabletPrice.Price_ID
                            ObjectUpdatePrice(TabletPrice, NewLocalPrice)
                        End If
                    Next

                    ' New prices of the page are inserted together in one transaction.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalPrice(local)
                    d2.ForceInsert(LocalPrices)
                    local.CommitTransaction()

                    If Not (TabletPrices Is Nothing) AndAlso
                    TabletPrices.Count > 0 Then
                        If TabletPrices.Count = 50000 Then
                            ' For example, a full page ending at Price_ID 200500 makes the next
                            ' page start at 200500.
                            LastId = TabletPrices(TabletPrices.Count - 1).Price_ID.Value
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("Price Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Stored after the last page, so the next run looks back from here minus five minutes.
            dso.SetSyncTime(SyncTables.PRICE, Now())
        Catch ex As Exception
            Logging.WriteException("Price Update Failed", ex, m_DataManager)
        End Try
    End Sub

    ''' <summary>
    ''' Incremental UPC sync from the stored UPC time; pull only.
    ''' </summary>
    Public Sub UpdateUPC()
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.UPC)
        LoadOrUpdateUPC(UpdateDate, False)
    End Sub

    ''' <summary>
    ''' Full reload of active UPCs into an emptied local table.
    ''' </summary>
    Public Sub InitialLoadUPC()
        LoadOrUpdateUPC(Now, True)
    End Sub

    ''' <summary>
    ''' Copies the UPC columns; UPC_ID is assigned by the caller, and Item_ID stays null when the
    ''' server has none.
    ''' </summary>
    Private Sub ObjectUpdateUPC(ByRef Source As TabletUPC, Dest As LocalUPC)
        Dest.UPC_TX = CheckVarStr(Source.UPC_TX)
        Dest.Item_ID = CheckVar(Source.Item_ID)
        Dest.Primary_YN = CheckVarStr(Source.Primary_YN)
        Dest.Ref_UPC_CD = CheckVarStr(Source.Ref_UPC_CD)
        Dest.Creat_DT = CheckVar(Source.Creat_DT)
        Dest.Creat_BY = CheckVarStr(Source.Creat_BY)
        Dest.Mod_BY = CheckVarStr(Source.Mod_BY)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
    End Sub

    ''' <summary>
    ''' Pull-only UPC sync in 50000-row pages keyed on UPC_ID; a DBExclusiveStop always ends it
    ''' before the sync time is stored.
    ''' </summary>
    Private Sub LoadOrUpdateUPC(d As Date, InitialLoad As Boolean)
        'Upload to Local
        Try
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Clears local UPCs once, before the first page of an initial load.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalUPC(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All LocalUPC Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletUPCs As New TabletUPCCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored UPC time of 16:45 asks for UPCs modified after 16:40.
                    TabletUPCs.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    TabletUPCs.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start at the last UPC_ID of the previous full page.
                    TabletUPCs.Query.DataQuery.AddCriteria("UPC_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                TabletUPCs.Query.DataQuery.MaxRecords = 50000
                TabletUPCs.Query.DataQuery.OrderBy = "UPC_ID"
                TabletUPCs.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                If TabletUPCs.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletUPCs.Count) & " UPC Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    Dim LocalUPCs As New LocalUPCCollection()
                    For Each TabletUPC As TabletUPC In TabletUPCs
                        If m_DataManager.DBExclusiveStop Then
                            Return
                        End If
                        If Not InitialLoad Then


                            'Find the record.
                            Dim LocalUPCs1 As New LocalUPCCollection(m_DataManager.GetNewSqliteConn())
                            ' UPCs are matched on UPC_ID only.
                            LocalUPCs1.Query.SetWhere_UPC_ID_Equals(TabletUPC.UPC_ID)
                            LocalUPCs1.LoadDataUsingQuery()

                            If LocalUPCs1.Count > 0 Then
                                'Update Existing
                                ObjectUpdateUPC(TabletUPC, LocalUPCs1(0))
                            Else
                                'Add
                                Dim NewLocalUPC As LocalUPC = LocalUPCs.NewLocalUPC
                                NewLocalUPC.UPC_ID = TabletUPC.UPC_ID
                                ObjectUpdateUPC(TabletUPC, NewLocalUPC)

                            End If
                            ' Saves a matched UPC at once; new UPCs are in LocalUPCs and wait for
                            ' the batch insert.
                            LocalUPCs1.Update()
                        Else
                            Dim NewLocalUPC As LocalUPC = LocalUPCs.NewLocalUPC
                            NewLocalUPC.UPC_ID = TabletUPC.UPC_ID
                            ObjectUpdateUPC(TabletUPC, NewLocalUPC)
                        End If
                    Next

                    ' One transaction covers all of the page's new UPCs.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalUPC(local)
                    d2.ForceInsert(LocalUPCs)
                    local.CommitTransaction()

                    If Not (TabletUPCs Is Nothing) AndAlso
                    TabletUPCs.Count > 0 Then
                        If TabletUPCs.Count = 50000 Then
                            ' A full 50000-row page sets the next lower bound to its last UPC_ID.
                            LastId = TabletUPCs(TabletUPCs.Count - 1).UPC_ID.Value
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("UPC Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Stored only once every page is done.
            dso.SetSyncTime(SyncTables.UPC, Now())
        Catch ex As Exception
            Logging.WriteException("UPC Update Failed", ex, m_DataManager)
        End Try
    End Sub

    ''' <summary>
    ''' Incremental vendor part number sync from the stored VENDORPARTNO time; pull only.
    ''' </summary>
    Public Sub UpdateVendorPartNo()
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.VENDORPARTNO)
        LoadOrUpdateVendorPartNo(UpdateDate, False)
    End Sub

    ''' <summary>
    ''' Full reload of active vendor part numbers into an emptied local table.
    ''' </summary>
    Public Sub InitialLoadVendorPartNo()
        LoadOrUpdateVendorPartNo(Now, True)
    End Sub

    ''' <summary>
    ''' Only the ID columns and Creat_DT keep Nothing; every other column, including the _NR
    ''' amounts, receives String.Empty when the server value is Nothing. Part_ID is set by the
    ''' caller.
    ''' </summary>
    Private Sub ObjectUpdateVendorPartNo(ByRef Source As TabletVendorPartNo, Dest As LocalVendorPartNo)
        Dest.VendorPartNo = CheckVarStr(Source.VendorPartNo)
        Dest.Item_ID = CheckVar(Source.Item_ID)
        Dest.Vendor_ID = CheckVar(Source.Vendor_ID)
        Dest.Min_Qty_NR = CheckVarStr(Source.Min_Qty_NR)
        Dest.Order_Qty_NR = CheckVarStr(Source.Order_Qty_NR)
        Dest.Creat_DT = CheckVar(Source.Creat_DT)
        Dest.Creat_BY = CheckVarStr(Source.Creat_BY)
        Dest.Mod_BY = CheckVarStr(Source.Mod_BY)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Order_YN = CheckVarStr(Source.Order_YN)
        Dest.Vendor_Name_TX = CheckVarStr(Source.Vendor_Name_TX)
        Dest.Cost_NR = CheckVarStr(Source.Cost_NR)
        Dest.Order_Item_ID = CheckVar(Source.Order_Item_ID)
        Dest.Extra_Cost_NR = CheckVarStr(Source.Extra_Cost_NR)
        Dest.Freight_Cost_NR = CheckVarStr(Source.Freight_Cost_NR)
        Dest.Cost_Discount_NR = CheckVarStr(Source.Cost_Discount_NR)
        Dest.Sugg_Price_NR = CheckVarStr(Source.Sugg_Price_NR)
        Dest.Sugg_Margin_NR = CheckVarStr(Source.Sugg_Margin_NR)
        Dest.Default_Vendor_YN = CheckVarStr(Source.Default_Vendor_YN)
        Dest.Case_Cost_NR = CheckVarStr(Source.Case_Cost_NR)
    End Sub

    ''' <summary>
    ''' Pull-only sync in 50000-row pages keyed on Part_ID; a DBExclusiveStop always ends it before
    ''' the sync time is stored.
    ''' </summary>
    Private Sub LoadOrUpdateVendorPartNo(d As Date, InitialLoad As Boolean)
        'Upload to Local
        Try
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Clears the local table once, before the first page of an initial load.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalVendorPartNo(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All LocalVendorPartNo Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletVendorPartNos As New TabletVendorPartNoCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored time of 09:20 asks for rows modified after 09:15.
                    TabletVendorPartNos.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    TabletVendorPartNos.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start at the last Part_ID of the previous full page.
                    TabletVendorPartNos.Query.DataQuery.AddCriteria("Part_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                TabletVendorPartNos.Query.DataQuery.MaxRecords = 50000
                TabletVendorPartNos.Query.DataQuery.OrderBy = "Part_ID"
                TabletVendorPartNos.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                If TabletVendorPartNos.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletVendorPartNos.Count) & " VendorPartNo Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    Dim LocalVendorPartNos As New LocalVendorPartNoCollection()
                    For Each TabletVendorPartNo As TabletVendorPartNo In TabletVendorPartNos
                        If m_DataManager.DBExclusiveStop Then
                            Return
                        End If
                        If Not InitialLoad Then


                            'Find the record.
                            Dim LocalVendorPartNos1 As New LocalVendorPartNoCollection(m_DataManager.GetNewSqliteConn())
                            ' Rows are matched on Part_ID only.
                            LocalVendorPartNos1.Query.SetWhere_Part_ID_Equals(TabletVendorPartNo.Part_ID)
                            LocalVendorPartNos1.LoadDataUsingQuery()

                            If LocalVendorPartNos1.Count > 0 Then
                                'Update Existing
                                ObjectUpdateVendorPartNo(TabletVendorPartNo, LocalVendorPartNos1(0))
                            Else
                                'Add
                                Dim NewLocalVendorPartNo As LocalVendorPartNo = LocalVendorPartNos.NewLocalVendorPartNo
                                NewLocalVendorPartNo.Part_ID = TabletVendorPartNo.Part_ID
                                ObjectUpdateVendorPartNo(TabletVendorPartNo, NewLocalVendorPartNo)

                            End If
                            ' Saves a matched row at once; new rows wait in LocalVendorPartNos for
                            ' the batch insert.
                            LocalVendorPartNos1.Update()
                        Else
                            Dim NewLocalVendorPartNo As LocalVendorPartNo = LocalVendorPartNos.NewLocalVendorPartNo
                            NewLocalVendorPartNo.Part_ID = TabletVendorPartNo.Part_ID
                            ObjectUpdateVendorPartNo(TabletVendorPartNo, NewLocalVendorPartNo)
                        End If
                    Next

                    ' New rows of the page are inserted in one transaction.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalVendorPartNo(local)
                    d2.ForceInsert(LocalVendorPartNos)
                    local.CommitTransaction()

                    If Not (TabletVendorPartNos Is Nothing) AndAlso
                    TabletVendorPartNos.Count > 0 Then
                        If TabletVendorPartNos.Count = 50000 Then
                            ' A full page sets the next lower bound to its last Part_ID.
                            LastId = TabletVendorPartNos(TabletVendorPartNos.Count - 1).Part_ID.Value
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("VendorPartNo Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Advanced only after every page has been handled.
            dso.SetSyncTime(SyncTables.VENDORPARTNO, Now())
        Catch ex As Exception
            Logging.WriteException("VendorPartNo Update Failed", ex, m_DataManager)
        End Try
    End Sub

    ''' <summary>
    ''' Incremental vendor sync from the stored VENDORS time; pull only.
    ''' </summary>
    Public Sub UpdateVendors()
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.VENDORS)
        LoadOrUpdateVendors(UpdateDate, False)
    End Sub

    ''' <summary>
    ''' Full reload of active vendors into an emptied local table.
    ''' </summary>
    Public Sub InitialLoadVendors()
        LoadOrUpdateVendors(Now, True)
    End Sub

    ''' <summary>
    ''' Copies the vendor and contact columns; Vendor_ID is set by the caller, and the ID and date
    ''' columns stay null when the server has none.
    ''' </summary>
    Private Sub ObjectUpdateVendors(ByRef Source As TabletVendors, Dest As LocalVendors)
        Dest.Vendor_Name_TX = CheckVarStr(Source.Vendor_Name_TX)
        Dest.Vendor_YN = CheckVarStr(Source.Vendor_YN)
        Dest.Mfg_YN = CheckVarStr(Source.Mfg_YN)
        Dest.Notes_TX = CheckVarStr(Source.Notes_TX)
        Dest.Creat_DT = CheckVar(Source.Creat_DT)
        Dest.Creat_BY = CheckVarStr(Source.Creat_BY)
        Dest.Mod_BY = CheckVarStr(Source.Mod_BY)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Address_TX = CheckVarStr(Source.Address_TX)
        Dest.City_TX = CheckVarStr(Source.City_TX)
        Dest.State_TX = CheckVarStr(Source.State_TX)
        Dest.Zip_TX = CheckVarStr(Source.Zip_TX)
        Dest.Country_TX = CheckVarStr(Source.Country_TX)
        Dest.Ref_Address_CD = CheckVarStr(Source.Ref_Address_CD)
        Dest.Home_Phone = CheckVarStr(Source.Home_Phone)
        Dest.Cell_Phone = CheckVarStr(Source.Cell_Phone)
        Dest.Fax_Phone = CheckVarStr(Source.Fax_Phone)
        Dest.Email_TX = CheckVarStr(Source.Email_TX)
        Dest.Web_TX = CheckVarStr(Source.Web_TX)
        Dest.Mfg_Type_CD = CheckVarStr(Source.Mfg_Type_CD)
        Dest.Name_TX = CheckVarStr(Source.Name_TX)
        Dest.Default_Terms_ID = CheckVar(Source.Default_Terms_ID)
        Dest.Address_ID = CheckVar(Source.Address_ID)
        Dest.Vendor_Account_TX = CheckVarStr(Source.Vendor_Account_TX)
        Dest.Accounting_Link_ID = CheckVarStr(Source.Accounting_Link_ID)
        Dest.Last_Sync_DT = CheckVar(Source.Last_Sync_DT)
        Dest.Import_Username_TX = CheckVarStr(Source.Import_Username_TX)
        Dest.Import_Password_TX = CheckVarStr(Source.Import_Password_TX)
        Dest.Import_Code_TX = CheckVarStr(Source.Import_Code_TX)
        Dest.Default_PayTo_Vendor_ID = CheckVar(Source.Default_PayTo_Vendor_ID)
    End Sub

    ''' <summary>
    ''' Pull-only vendor sync in 50000-row pages keyed on Vendor_ID; a DBExclusiveStop always ends
    ''' it before the sync time is stored.
    ''' </summary>
    Private Sub LoadOrUpdateVendors(d As Date, InitialLoad As Boolean)
        'Upload to Local
        Try
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Clears local vendors once, before the first page of an initial load.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalVendors(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All LocalVendors Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletVendors2 As New TabletVendorsCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored VENDORS time of 07:30 asks for vendors modified after
                    ' 07:25.
                    TabletVendors2.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    TabletVendors2.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start at the last Vendor_ID of the previous full page.
                    TabletVendors2.Query.DataQuery.AddCriteria("Vendor_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                TabletVendors2.Query.DataQuery.MaxRecords = 50000
                TabletVendors2.Query.DataQuery.OrderBy = "Vendor_ID"
                TabletVendors2.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                If TabletVendors2.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletVendors2.Count) & " Vendor Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    Dim LocalVendors As New LocalVendorsCollection()
                    For Each TabletVendor As TabletVendors In TabletVendors2
                        If m_DataManager.DBExclusiveStop Then
                            Return
                        End If
                        If Not InitialLoad Then


                            'Find the record.
                            Dim LocalVendors1 As New LocalVendorsCollection(m_DataManager.GetNewSqliteConn())
                            ' Vendors are matched on Vendor_ID only.
                            LocalVendors1.Query.SetWhere_Vendor_ID_Equals(TabletVendor.Vendor_ID)
                            LocalVendors1.LoadDataUsingQuery()

                            If LocalVendors1.Count > 0 Then
                                'Update Existing
                                ObjectUpdateVendors(TabletVendor, LocalVendors1(0))
                            Else
                                'Add
                                Dim NewLocalVendor As LocalVendors = LocalVendors.NewLocalVendors
                                NewLocalVendor.Vendor_ID = TabletVendor.Vendor_ID
                                ObjectUpdateVendors(TabletVendor, NewLocalVendor)

                            End If
                            ' Saves a matched vendor at once; new vendors wait in LocalVendors for
                            ' the batch insert.
                            LocalVendors1.Update()
                        Else
                            Dim NewLocalVendor As LocalVendors = LocalVendors.NewLocalVendors
                            NewLocalVendor.Vendor_ID = TabletVendor.Vendor_ID
                            ObjectUpdateVendors(TabletVendor, NewLocalVendor)
                        End If
                    Next

                    ' New vendors of the page are inserted in one transaction.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalVendors(local)
                    d2.ForceInsert(LocalVendors)
                    local.CommitTransaction()

                    If Not (TabletVendors2 Is Nothing) AndAlso
                    TabletVendors2.Count > 0 Then
                        If TabletVendors2.Count = 50000 Then
                            ' A full page sets the next lower bound to its last Vendor_ID.
                            LastId = TabletVendors2(TabletVendors2.Count - 1).Vendor_ID.Value
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("Vendors Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Stored only once every page is done.
            dso.SetSyncTime(SyncTables.VENDORS, Now())
        Catch ex As Exception
            Logging.WriteException("Vendors Update Failed", ex, m_DataManager)
        End Try
    End Sub


    ''' <summary>
    ''' Incremental address sync from the stored ADDRESS time; pull only.
    ''' </summary>
    Public Sub UpdateAddress()
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.ADDRESS)
        LoadOrUpdateAddress(UpdateDate, False)
    End Sub

    ''' <summary>
    ''' Full reload of active addresses into an emptied local table.
    ''' </summary>
    Public Sub InitialLoadAddress()
        LoadOrUpdateAddress(Now, True)
    End Sub

    ''' <summary>
    ''' Copies address columns; Cust_ID, User_ID and Vendor_ID are kept as given, so at most the
    ''' owners the server filled in are set. Address_ID comes from the caller.
    ''' </summary>
    Private Sub ObjectUpdateAddress(ByRef Source As TabletAddress, Dest As LocalAddress)
        Dest.Cust_ID = CheckVar(Source.Cust_ID)
        Dest.User_ID = CheckVar(Source.User_ID)
        Dest.Address_TX = CheckVarStr(Source.Address_TX)
        Dest.City_TX = CheckVarStr(Source.City_TX)
        Dest.State_TX = CheckVarStr(Source.State_TX)
        Dest.Zip_TX = CheckVarStr(Source.Zip_TX)
        Dest.Country_TX = CheckVarStr(Source.Country_TX)
        Dest.Creat_DT = CheckVar(Source.Creat_DT)
        Dest.Creat_BY = CheckVarStr(Source.Creat_BY)
        Dest.Mod_BY = CheckVarStr(Source.Mod_BY)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Ref_Address_CD = CheckVarStr(Source.Ref_Address_CD)
        Dest.Vendor_ID = CheckVar(Source.Vendor_ID)
        Dest.Default_YN = CheckVarStr(Source.Default_YN)
    End Sub

    ''' <summary>
    ''' Pull-only address sync in 50000-row pages keyed on Address_ID; a DBExclusiveStop always ends
    ''' it before the sync time is stored.
    ''' </summary>
    Private Sub LoadOrUpdateAddress(d As Date, InitialLoad As Boolean)
        'Upload to Local
        Try
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Clears local addresses once, before the first page of an initial load.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalAddress(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All LocalAddress Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletAddresses2 As New TabletAddressCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored ADDRESS time of 11:00 asks for addresses modified
                    ' after 10:55.
                    TabletAddresses2.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    TabletAddresses2.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start at the last Address_ID of the previous full page.
                    TabletAddresses2.Query.DataQuery.AddCriteria("Address_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                TabletAddresses2.Query.DataQuery.MaxRecords = 50000
                TabletAddresses2.Query.DataQuery.OrderBy = "Address_ID"
                TabletAddresses2.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                If TabletAddresses2.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletAddresses2.Count) & " Address Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    Dim LocalAddresses As New LocalAddressCollection()
                    For Each TabletAddress As TabletAddress In TabletAddresses2
                        If m_DataManager.DBExclusiveStop Then
                            Return
                        End If
                        If Not InitialLoad Then


                            'Find the record.
                            Dim LocalAddresses1 As New LocalAddressCollection(m_DataManager.GetNewSqliteConn())
                            ' Addresses are matched on Address_ID only.
                            LocalAddresses1.Query.SetWhere_Address_ID_Equals(TabletAddress.Address_ID)
                            LocalAddresses1.LoadDataUsingQuery()

                            If LocalAddresses1.Count > 0 Then
                                'Update Existing
                                ObjectUpdateAddress(TabletAddress, LocalAddresses1(0))
                            Else
                                'Add
                                Dim NewLocalAddress As LocalAddress = LocalAddresses.NewLocalAddress
                                NewLocalAddress.Address_ID = TabletAddress.Address_ID
                                ObjectUpdateAddress(TabletAddress, NewLocalAddress)

                            End If
                            ' Saves a matched address at once; new ones wait in LocalAddresses for
                            ' the batch insert.
                            LocalAddresses1.Update()
                        Else
                            Dim NewLocalAddress As LocalAddress = LocalAddresses.NewLocalAddress
                            NewLocalAddress.Address_ID = TabletAddress.Address_ID
                            ObjectUpdateAddress(TabletAddress, NewLocalAddress)
                        End If
                    Next

                    ' New addresses of the page are inserted in one transaction.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalAddress(local)
                    d2.ForceInsert(LocalAddresses)
                    local.CommitTransaction()

                    If Not (TabletAddresses2 Is Nothing) AndAlso
                    TabletAddresses2.Count > 0 Then
                        If TabletAddresses2.Count = 50000 Then
                            ' A full page sets the next lower bound to its last Address_ID.
                            LastId = TabletAddresses2(TabletAddresses2.Count - 1).Address_ID.Value
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("Address Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Stored only once every page is done.
            dso.SetSyncTime(SyncTables.ADDRESS, Now())
        Catch ex As Exception
            Logging.WriteException("Address Update Failed", ex, m_DataManager)
        End Try
    End Sub


    ''' <summary>
    ''' Incremental warehouse sync from the stored WAREHOUSE time; pull only.
    ''' </summary>
    Public Sub UpdateWarehouse()
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.WAREHOUSE)
        LoadOrUpdateWarehouse(UpdateDate, False)
    End Sub

    ''' <summary>
    ''' Full reload of active warehouses into an emptied local table.
    ''' </summary>
    Public Sub InitialLoadWarehouse()
        LoadOrUpdateWarehouse(Now, True)
    End Sub

    ''' <summary>
    ''' Copies warehouse columns, including the address and phone text alongside their IDs;
    ''' Warehouse_ID is set by the caller.
    ''' </summary>
    Private Sub ObjectUpdateWarehouse(ByRef Source As TabletWarehouse, Dest As LocalWarehouse)
        Dest.Warehouse_Name_TX = CheckVarStr(Source.Warehouse_Name_TX)
        Dest.Warehouse_Address_ID = CheckVar(Source.Warehouse_Address_ID)
        Dest.Warehouse_Phone_ID = CheckVar(Source.Warehouse_Phone_ID)
        Dest.Warehouse_Fax_ID = CheckVar(Source.Warehouse_Fax_ID)
        Dest.Directions_TX = CheckVarStr(Source.Directions_TX)
        Dest.Notes_TX = CheckVarStr(Source.Notes_TX)
        Dest.Creat_DT = CheckVar(Source.Creat_DT)
        Dest.Creat_BY = CheckVarStr(Source.Creat_BY)
        Dest.Mod_BY = CheckVarStr(Source.Mod_BY)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Address_TX = CheckVarStr(Source.Address_TX)
        Dest.City_TX = CheckVarStr(Source.City_TX)
        Dest.State_TX = CheckVarStr(Source.State_TX)
        Dest.Zip_TX = CheckVarStr(Source.Zip_TX)
        Dest.Country_TX = CheckVarStr(Source.Country_TX)
        Dest.Phone_TX = CheckVarStr(Source.Phone_TX)
        Dest.Fax = CheckVarStr(Source.Fax)
        Dest.Default_Warehouse_Location_ID = CheckVar(Source.Default_Warehouse_Location_ID)
        Dest.Accounting_Dept_ID = CheckVar(Source.Accounting_Dept_ID)
        Dest.Account_Set_ID = CheckVar(Source.Account_Set_ID)
        Dest.Warehouse_Mailing_Name_TX = CheckVarStr(Source.Warehouse_Mailing_Name_TX)
    End Sub

    ''' <summary>
    ''' Pull-only warehouse sync in 50000-row pages keyed on Warehouse_ID; a DBExclusiveStop always
    ''' ends it before the sync time is stored.
    ''' </summary>
    Private Sub LoadOrUpdateWarehouse(d As Date, InitialLoad As Boolean)
        'Upload to Local
        Try
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Clears local warehouses once, before the first page of an initial load.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalWarehouse(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All LocalWarehouse Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletWarehouses As New TabletWarehouseCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored WAREHOUSE time of 13:15 asks for warehouses modified
                    ' after 13:10.
                    TabletWarehouses.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    TabletWarehouses.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start at the last Warehouse_ID of the previous full page.
                    TabletWarehouses.Query.DataQuery.AddCriteria("Warehouse_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                TabletWarehouses.Query.DataQuery.MaxRecords = 50000
                TabletWarehouses.Query.DataQuery.OrderBy = "Warehouse_ID"
                TabletWarehouses.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                If TabletWarehouses.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletWarehouses.Count) & " Warehouse Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    Dim LocalWarehouses As New LocalWarehouseCollection()
                    For Each TabletWarehouse As TabletWarehouse In TabletWarehouses
                        If m_DataManager.DBExclusiveStop Then
                            Return
                        End If
                        If Not InitialLoad Then


                            'Find the record.
                            Dim LocalWarehouses1 As New LocalWarehouseCollection(m_DataManager.GetNewSqliteConn())
                            ' Warehouses are matched on Warehouse_ID only.
                            LocalWarehouses1.Query.SetWhere_Warehouse_ID_Equals(TabletWarehouse.Warehouse_ID)
                            LocalWarehouses1.LoadDataUsingQuery()

                            If LocalWarehouses1.Count > 0 Then
                                'Update Existing
                                ObjectUpdateWarehouse(TabletWarehouse, LocalWarehouses1(0))
                            Else
                                'Add
                                Dim NewLocalWarehouse As LocalWarehouse = LocalWarehouses.NewLocalWarehouse
                                NewLocalWarehouse.Warehouse_ID = TabletWarehouse.Warehouse_ID
                                ObjectUpdateWarehouse(TabletWarehouse, NewLocalWarehouse)

                            End If
                            ' Saves a matched warehouse at once; new ones wait in LocalWarehouses
                            ' for the batch insert.
                            LocalWarehouses1.Update()
                        Else
                            Dim NewLocalWarehouse As LocalWarehouse = LocalWarehouses.NewLocalWarehouse
                            NewLocalWarehouse.Warehouse_ID = TabletWarehouse.Warehouse_ID
                            ObjectUpdateWarehouse(TabletWarehouse, NewLocalWarehouse)
                        End If
                    Next

                    ' New warehouses of the page are inserted in one transaction.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalWarehouse(local)
                    d2.ForceInsert(LocalWarehouses)
                    local.CommitTransaction()

                    If Not (TabletWarehouses Is Nothing) AndAlso
                    TabletWarehouses.Count > 0 Then
                        If TabletWarehouses.Count = 50000 Then
                            ' A full page sets the next lower bound to its last Warehouse_ID.
                            LastId = TabletWarehouses(TabletWarehouses.Count - 1).Warehouse_ID.Value
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("Warehouse Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Stored only once every page is done.
            dso.SetSyncTime(SyncTables.WAREHOUSE, Now())
        Catch ex As Exception
            Logging.WriteException("Warehouse Update Failed", ex, m_DataManager)
        End Try
    End Sub


    ''' <summary>
    ''' Incremental item-total sync from the stored ITEMTOTAL time; pull only.
    ''' </summary>
    Public Sub UpdateItemTotal()
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.ITEMTOTAL)
        LoadOrUpdateItemTotal(UpdateDate, False)
    End Sub

    ''' <summary>
    ''' Full reload of active item totals into an emptied local table.
    ''' </summary>
    Public Sub InitialLoadItemTotal()
        LoadOrUpdateItemTotal(Now, True)
    End Sub

    ''' <summary>
    ''' Copies ordering and sales figures per item from V_TabletItemTotal; History_Days_Setting_NR
    ''' goes through CheckVarStr, so a missing setting is stored as an empty string.
    ''' </summary>
    Private Sub ObjectUpdateItemTotal(ByRef Source As V_TabletItemTotal, Dest As LocalItemTotal)

        Dest.Item_ID = CheckVar(Source.Item_ID)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Last_Ordered_Qty_NR = CheckVar(Source.Last_Ordered_Qty_NR)
        Dest.PO_DT = CheckVar(Source.PO_DT)
        Dest.Sales_History_NR = CheckVar(Source.Sales_History_NR)
        Dest.History_Days_Setting_NR = CheckVarStr(Source.Histrory_Days_Setting_NR)


    End Sub

    ''' <summary>
    ''' Pull-only sync keyed on Item_ID with the smallest page size in this class, 1000 rows; a
    ''' DBExclusiveStop always ends it before the sync time is stored.
    ''' </summary>
    Private Sub LoadOrUpdateItemTotal(d As Date, InitialLoad As Boolean)
        'Upload to Local
        Try
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Clears local item totals once, before the first page of an initial load.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalItemTotal(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All Local ItemTotal Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletItemTotals As New V_TabletItemTotalCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored ITEMTOTAL time of 06:00 asks for totals modified after
                    ' 05:55.
                    TabletItemTotals.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    TabletItemTotals.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start at the last Item_ID of the previous full page.
                    TabletItemTotals.Query.DataQuery.AddCriteria("Item_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                ' Must match the 1000 in the full-page test below, which is what lets paging go
                ' past the first page.
                TabletItemTotals.Query.DataQuery.MaxRecords = 1000
                TabletItemTotals.Query.DataQuery.OrderBy = "Item_ID"
                TabletItemTotals.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                If TabletItemTotals.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletItemTotals.Count) & " Item Total Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    Dim LocalItemTotals As New LocalItemTotalCollection()
                    For Each TabletItemTotal As V_TabletItemTotal In TabletItemTotals
                        If m_DataManager.DBExclusiveStop Then
                            Return
                        End If
                        If Not InitialLoad Then


                            'Find the record.
                            Dim LocalItemTotals1 As New LocalItemTotalCollection(m_DataManager.GetNewSqliteConn())
                            ' Totals are matched on Item_ID, one local total per item.
                            LocalItemTotals1.Query.SetWhere_Item_ID_Equals(TabletItemTotal.Item_ID)
                            LocalItemTotals1.LoadDataUsingQuery()

                            If LocalItemTotals1.Count > 0 Then
                                'Update Existing
                                ObjectUpdateItemTotal(TabletItemTotal, LocalItemTotals1(0))
                            Else
                                'Add
                                Dim NewLocalItemTotal As LocalItemTotal = LocalItemTotals.NewLocalItemTotal
                                NewLocalItemTotal.Item_ID = TabletItemTotal.Item_ID
                                ObjectUpdateItemTotal(TabletItemTotal, NewLocalItemTotal)

                            End If
                            ' Saves a matched total at once; new ones wait in LocalItemTotals for
                            ' the batch insert.
                            LocalItemTotals1.Update()
                        Else
                            Dim NewLocalItemTotal As LocalItemTotal = LocalItemTotals.NewLocalItemTotal
                            NewLocalItemTotal.Item_ID = TabletItemTotal.Item_ID
                            ObjectUpdateItemTotal(TabletItemTotal, NewLocalItemTotal)
                        End If
                    Next

                    ' New totals of the page are inserted in one transaction.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalItemTotal(local)
                    d2.ForceInsert(LocalItemTotals)
                    local.CommitTransaction()

                    If Not (TabletItemTotals Is Nothing) AndAlso
                    TabletItemTotals.Count > 0 Then
                        If TabletItemTotals.Count = 1000 Then
                            ' For example, a full page of 1000 ending at Item_ID 5120 makes the
                            ' next page start at 5120.
                            LastId = TabletItemTotals(TabletItemTotals.Count - 1).Item_ID.Value
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("Item Total Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Stored only once every page is done.
            dso.SetSyncTime(SyncTables.ITEMTOTAL, Now())
        Catch ex As Exception
            Logging.WriteException("Item Total Update Failed", ex, m_DataManager)
        End Try
    End Sub


    ''' <summary>
    ''' Incremental inventory count detail sync from the stored INVENTORYCOUNTDTL time, pushing
    ''' flagged local details first.
    ''' </summary>
    Public Sub UpdateInventoryCountDtl()
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.INVENTORYCOUNTDTL)
        LoadOrUpdateInventoryCountDtl(UpdateDate, False)
    End Sub

    ''' <summary>
    ''' Full reload of active count details into an emptied local table, without pushing pending
    ''' local changes.
    ''' </summary>
    Public Sub InitialLoadInventoryCountDtl()
        LoadOrUpdateInventoryCountDtl(Now, True)
    End Sub

    ''' <summary>
    ''' Server-to-local copy of a count line; Color_ID passes through CheckVarStr, so a missing
    ''' color is stored locally as an empty string. Keys are set by the caller.
    ''' </summary>
    Private Sub ObjectUpdateInventoryCountDtl(ByRef Source As TabletInventoryCountDtl, Dest As LocalInventoryCountDtl)
        Dest.Item_ID = CheckVar(Source.Item_ID)
        Dest.Qty_NR = CheckVar(Source.Qty_NR)
        Dest.Cost_NR = CheckVar(Source.Cost_NR)
        Dest.Location_ID = CheckVar(Source.Location_ID)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Style_TX = CheckVarStr(Source.Style_TX)
        Dest.Size_TX = CheckVarStr(Source.Size_TX)
        Dest.Mfg_ID = CheckVar(Source.Mfg_ID)
        Dest.Color_ID = CheckVarStr(Source.Color_ID)
        Dest.Vendor_Name_TX = CheckVarStr(Source.Vendor_Name_TX)
        Dest.Color_Name_TX = CheckVarStr(Source.Color_Name_TX)
        Dest.ItemNum = CheckVarStr(Source.ItemNum)
        Dest.Ref_Unit_CD = CheckVar(Source.Ref_Unit_CD)
        Dest.Name_TX = CheckVarStr(Source.Name_TX)
        Dest.Current_Inventory_NR = CheckVar(Source.Current_Inventory_NR)
        Dest.Current_Inventory_DT = CheckVar(Source.Current_Inventory_DT)
    End Sub
    ''' <summary>
    ''' Local-to-server copy; Color_ID goes through CheckVarDec to become a nullable Decimal on the
    ''' server row, while the other columns mirror the mapper above.
    ''' </summary>
    Private Sub ObjectUpdateInventoryCountDtl(ByRef Source As LocalInventoryCountDtl, Dest As TabletInventoryCountDtl)
        Dest.Item_ID = CheckVar(Source.Item_ID)
        Dest.Qty_NR = CheckVar(Source.Qty_NR)
        Dest.Cost_NR = CheckVar(Source.Cost_NR)
        Dest.Location_ID = CheckVar(Source.Location_ID)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
        Dest.Style_TX = CheckVarStr(Source.Style_TX)
        Dest.Size_TX = CheckVarStr(Source.Size_TX)
        Dest.Mfg_ID = CheckVar(Source.Mfg_ID)
        Dest.Color_ID = CheckVarDec(Source.Color_ID)
        Dest.Vendor_Name_TX = CheckVarStr(Source.Vendor_Name_TX)
        Dest.Color_Name_TX = CheckVarStr(Source.Color_Name_TX)
        Dest.ItemNum = CheckVarStr(Source.ItemNum)
        Dest.Ref_Unit_CD = CheckVar(Source.Ref_Unit_CD)
        Dest.Name_TX = CheckVarStr(Source.Name_TX)
        Dest.Current_Inventory_NR = CheckVar(Source.Current_Inventory_NR)
        Dest.Current_Inventory_DT = CheckVar(Source.Current_Inventory_DT)

    End Sub
    ''' <summary>
    ''' Like the PO detail sync, but a detail is sent only while its local count is OPEN, and there
    ''' is no IgnoreExclusiveStop or single-record option: a DBExclusiveStop always ends it.
    ''' </summary>
    Private Sub LoadOrUpdateInventoryCountDtl(d As Date, InitialLoad As Boolean)
        'Update to The Server
        Try

            ' Upload is skipped on initial load; otherwise every local detail with UPDATED_YN = Y
            ' is sent.
            If Not InitialLoad Then
                Dim LocalInventoryCountDtls As New LocalInventoryCountDtlCollection(m_DataManager.GetNewSqliteConn())
                LocalInventoryCountDtls.Query.DataQuery.AddCriteria("UPDATED_YN", DB_YN.Y, DataqueryOps._Equals)
                LocalInventoryCountDtls.LoadDataUsingQuery()
                If LocalInventoryCountDtls.Count > 0 Then
                    Logging.WriteMessage("Uploading to server " & LocalInventoryCountDtls.Count & " InventoryCountDtls", m_DataManager)
                    Dim LocalInventoryCountDetailDao As New daoLocalInventoryCountDtl(m_DataManager.GetNewSqliteConn())
                    For Each LocalInventoryCountDtl As LocalInventoryCountDtl In LocalInventoryCountDtls
                        If m_DataManager.DBExclusiveStop Then
                            ' Leaves the method, so the download phase is skipped and the sync
                            ' time is not advanced.
                            Return
                        End If
                        'See if the Parent is uploaded...
                        If LocalInventoryCountDtl.Inventory_Count_ID Is Nothing _
                        AndAlso LocalInventoryCountDtl.Local_Inventory_Count_ID <> String.Empty Then
                            ' A detail created offline gets its count's server ID from the local
                            ' count row, which the count upload fills in.
                            Dim LocalInventoryCounts As New LocalInventoryCountCollection(m_DataManager.GetNewSqliteConn())
                            LocalInventoryCounts.Query.SetWhere_Local_Inventory_Count_ID_Equals(LocalInventoryCountDtl.Local_Inventory_Count_ID)
                            LocalInventoryCounts.LoadDataUsingQuery()
                            If LocalInventoryCounts.Count > 0 Then
                                LocalInventoryCountDtl.Inventory_Count_ID = LocalInventoryCounts(0).Inventory_Count_ID
                            End If
                        End If

                        ' Details whose count has no server ID yet fail this test, keep their
                        ' pending flag and are retried on a later run.
                        If LocalInventoryCountDtl.Inventory_Count_ID > 0 Then
                            Dim LocalInventoryCounts As New LocalInventoryCountCollection(m_DataManager.GetNewSqliteConn())
                            LocalInventoryCounts.Query.SetWhere_Local_Inventory_Count_ID_Equals(LocalInventoryCountDtl.Local_Inventory_Count_ID)
                            LocalInventoryCounts.LoadDataUsingQuery()
                            If LocalInventoryCounts.Count > 0 Then
                                ' The local count is read again to check its status; only details
                                ' of an OPEN count are sent to the server.
                                If LocalInventoryCounts(0).Ref_Count_Sts_CD = "OPEN" Then
                                    'Find the latest
                                    Dim TabletHeaders As New TabletInventoryCountDtlCollection(m_DataManager)
                                    ' Matched first on the local detail key written to the server
                                    ' row when the detail was first sent.
                                    TabletHeaders.Query.SetWhere_Local_Inventory_Count_Dtl_ID_Equals(LocalInventoryCountDtl.Local_Inventory_Count_Dtl_ID)
                                    TabletHeaders.LoadDataUsingQuery()
                                    If TabletHeaders.Count = 0 Then
                                        If Not LocalInventoryCountDtl.Inventory_Count_Dtl_ID Is Nothing Then
                                            ' Fallback on the server detail ID from an earlier
                                            ' sync; clearing the criteria leaves that condition on
                                            ' its own.
                                            TabletHeaders.Query.DataQuery.Criteria.Clear()
                                            TabletHeaders.Query.SetWhere_Inventory_Count_Dtl_ID_Equals(LocalInventoryCountDtl.Inventory_Count_Dtl_ID)
                                            TabletHeaders.LoadDataUsingQuery()
                                        End If
                                    End If

                                    If TabletHeaders.Count > 0 Then
                                        'Update Existing
                                        TabletHeaders(0).Local_Inventory_Count_Dtl_ID = LocalInventoryCountDtl.Local_Inventory_Count_Dtl_ID
                                        ' The parent ID is reassigned on update so the server row
                                        ' follows the count resolved above.
                                        TabletHeaders(0).Inventory_Count_ID = LocalInventoryCountDtl.Inventory_Count_ID
                                        ObjectUpdateInventoryCountDtl(LocalInventoryCountDtl, TabletHeaders(0))
                                    Else
                                        'Add
                                        Dim newTabletHeader As TabletInventoryCountDtl = TabletHeaders.NewTabletInventoryCountDtl
                                        ' A new server detail carries the local key and parent ID
                                        ' so the download phase can match it back.
                                        newTabletHeader.Local_Inventory_Count_Dtl_ID = LocalInventoryCountDtl.Local_Inventory_Count_Dtl_ID
                                        newTabletHeader.Inventory_Count_ID = LocalInventoryCountDtl.Inventory_Count_ID
                                        ObjectUpdateInventoryCountDtl(LocalInventoryCountDtl, newTabletHeader)
                                    End If
                                    ' Saves the matched or new detail; a new one's server ID is
                                    ' copied back locally just below if the local row had none.
                                    TabletHeaders.Update()
                                    If LocalInventoryCountDtl.Inventory_Count_Dtl_ID Is Nothing Then
                                        LocalInventoryCountDtl.Inventory_Count_Dtl_ID = TabletHeaders(0).Inventory_Count_Dtl_ID
                                    End If
                                End If
                            End If
                            ' Runs whenever the count has a server ID, whatever its status, so a
                            ' detail of a count that is not OPEN has its flag cleared without
                            ' being sent.
                            LocalInventoryCountDtls.ForceUpdate()
                            LocalInventoryCountDetailDao.CancelHasChanges(LocalInventoryCountDtl.Local_Inventory_Count_Dtl_ID)
                        End If

                    Next
                End If
            End If

        Catch ex As Exception
            ' Details not reached keep their flag and are retried on the next incremental run.
            Logging.WriteException("InventoryCountDtl Upload Failed", ex, m_DataManager)
        End Try

        'Upload to Local
        Try
            ' Same page cursor as the other pulls, keyed on Inventory_Count_Dtl_ID.
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Clears local count details once, before the first page of an initial load.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalInventoryCountDtl(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All Local InventoryCountDtl Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletInventoryCountDtls As New TabletInventoryCountDtlCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored time of 17:00 asks for details modified after 16:55.
                    TabletInventoryCountDtls.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    TabletInventoryCountDtls.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start at the last detail ID of the previous full page.
                    TabletInventoryCountDtls.Query.DataQuery.AddCriteria("Inventory_Count_Dtl_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If
                TabletInventoryCountDtls.Query.DataQuery.MaxRecords = 50000
                TabletInventoryCountDtls.Query.DataQuery.OrderBy = "Inventory_Count_Dtl_ID"
                TabletInventoryCountDtls.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                If TabletInventoryCountDtls.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletInventoryCountDtls.Count) & " Inventory Count Dtl Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    Dim LocalInventoryCountDtls As New LocalInventoryCountDtlCollection()
                    ' Caches server count ID to local count key for this page, so each local count
                    ' is looked up once.
                    Dim LocalInventoryCountDict As New Dictionary(Of Integer, String)
                    Dim InventoryCountDtlDao As New daoLocalInventoryCountDtl(m_DataManager.GetNewSqliteConn())
                    For Each TabletInventoryCountDtl As TabletInventoryCountDtl In TabletInventoryCountDtls
                        If m_DataManager.DBExclusiveStop Then
                            Return
                        End If
                        'See if we have a header on this machine.
                        Dim LocalInventoryCountId As String = String.Empty
                        ' Scans the cached entries, comparing each key as a Decimal with the
                        ' detail's count ID.
                        For Each k As KeyValuePair(Of Integer, String) In LocalInventoryCountDict
                            Dim Key As Decimal = k.Key
                            If Key = TabletInventoryCountDtl.Inventory_Count_ID Then
                                LocalInventoryCountId = k.Value
                                Exit For
                            End If
                        Next
                        ' Cache miss: look the count up locally by its server ID; only hits are
                        ' cached, so Add never meets a duplicate key.
                        If LocalInventoryCountId = String.Empty Then
                            'SearchLocal
                            Dim LocalHeaders As New LocalInventoryCountCollection(m_DataManager.GetNewSqliteConn())
                            If TabletInventoryCountDtl.Inventory_Count_ID IsNot Nothing Then
                                LocalHeaders.Query.SetWhere_Inventory_Count_ID_Equals(TabletInventoryCountDtl.Inventory_Count_ID)
                                LocalHeaders.LoadDataUsingQuery()
                                If LocalHeaders.Count > 0 Then
                                    LocalInventoryCountDict.Add(TabletInventoryCountDtl.Inventory_Count_ID, LocalHeaders(0).Local_Inventory_Count_ID)
                                    LocalInventoryCountId = LocalHeaders(0).Local_Inventory_Count_ID
                                End If
                            End If

                        End If
                        ' Incremental mode matches each server detail to a local row; initial load
                        ' adds every row.
                        If Not InitialLoad Then
                            'Find the record.
                            Dim LocalInventoryCountDtls1 As New LocalInventoryCountDtlCollection(m_DataManager.GetNewSqliteConn())
                            ' Server rows carrying a local detail key are matched on it; others on
                            ' the server detail ID.
                            If TabletInventoryCountDtl.Local_Inventory_Count_Dtl_ID IsNot Nothing Then
                                LocalInventoryCountDtls1.Query.SetWhere_Local_Inventory_Count_Dtl_ID_Equals(TabletInventoryCountDtl.Local_Inventory_Count_Dtl_ID)
                            Else
                                LocalInventoryCountDtls1.Query.SetWhere_Inventory_Count_Dtl_ID_Equals(TabletInventoryCountDtl.Inventory_Count_Dtl_ID)
                            End If
                            LocalInventoryCountDtls1.LoadDataUsingQuery()

                            ' Second attempt by server detail ID when the first search found
                            ' nothing.
                            If LocalInventoryCountDtls1.Count = 0 Then
                                If Not TabletInventoryCountDtl.Inventory_Count_Dtl_ID Is Nothing Then
                                    LocalInventoryCountDtls1.Query.DataQuery.Criteria.Clear()
                                    LocalInventoryCountDtls1.Query.SetWhere_Inventory_Count_Dtl_ID_Equals(TabletInventoryCountDtl.Inventory_Count_Dtl_ID)
                                    LocalInventoryCountDtls1.LoadDataUsingQuery()
                                End If

                            End If
                            If LocalInventoryCountDtls1.Count > 0 Then
                                'Update Existing


                                LocalInventoryCountDtls1(0).Inventory_Count_Dtl_ID = TabletInventoryCountDtl.Inventory_Count_Dtl_ID
                                ' Server IDs are written onto the matched row, tying a detail
                                ' known only by its local key to its server row.
                                LocalInventoryCountDtls1(0).Inventory_Count_ID = TabletInventoryCountDtl.Inventory_Count_ID

                                ObjectUpdateInventoryCountDtl(TabletInventoryCountDtl, LocalInventoryCountDtls1(0))
                                ' Marks the row as matching the server so it is not pushed back,
                                ' then clears the flag through the DAO.
                                LocalInventoryCountDtls1(0).Updated_YN = DB_YN.N
                                LocalInventoryCountDtls1.ForceUpdate()
                                InventoryCountDtlDao.CancelHasChanges(LocalInventoryCountDtls1(0).Local_Inventory_Count_Dtl_ID)
                            Else
                                'Add
                                Dim NewLocalInventoryCountDtl As LocalInventoryCountDtl = LocalInventoryCountDtls.NewLocalInventoryCountDtl
                                ' The local count key is filled only when the count exists on this
                                ' machine; otherwise only the server count ID links the detail.
                                If LocalInventoryCountId <> String.Empty Then
                                    NewLocalInventoryCountDtl.Local_Inventory_Count_ID = LocalInventoryCountId
                                End If
                                NewLocalInventoryCountDtl.Inventory_Count_ID = TabletInventoryCountDtl.Inventory_Count_ID
                                NewLocalInventoryCountDtl.Inventory_Count_Dtl_ID = TabletInventoryCountDtl.Inventory_Count_Dtl_ID
                                ObjectUpdateInventoryCountDtl(TabletInventoryCountDtl, NewLocalInventoryCountDtl)
                                NewLocalInventoryCountDtl.Updated_YN = DB_YN.N
                            End If

                        Else


                            ' Initial-load path: every server detail becomes a new local row,
                            ' linked to its local count when the cache lookup found one.
                            Dim NewLocalInventoryCountDtl As LocalInventoryCountDtl = LocalInventoryCountDtls.NewLocalInventoryCountDtl
                            If LocalInventoryCountId <> String.Empty Then
                                NewLocalInventoryCountDtl.Local_Inventory_Count_ID = LocalInventoryCountId
                            End If
                            NewLocalInventoryCountDtl.Inventory_Count_ID = TabletInventoryCountDtl.Inventory_Count_ID
                            NewLocalInventoryCountDtl.Inventory_Count_Dtl_ID = TabletInventoryCountDtl.Inventory_Count_Dtl_ID
                            ObjectUpdateInventoryCountDtl(TabletInventoryCountDtl, NewLocalInventoryCountDtl)
                            NewLocalInventoryCountDtl.Updated_YN = DB_YN.N
                        End If
                    Next

                    ' New details of the page are inserted in one transaction.
                    local.BeginTransaction()
                    Dim d2 As New daoLocalInventoryCountDtl(local)
                    d2.ForceInsert(LocalInventoryCountDtls)
                    local.CommitTransaction()

                    If Not (TabletInventoryCountDtls Is Nothing) AndAlso
                    TabletInventoryCountDtls.Count > 0 Then
                        If TabletInventoryCountDtls.Count = 50000 Then
                            ' A full 50000-row page sets the next lower bound to its last detail
                            ' ID.
                            LastId = TabletInventoryCountDtls(TabletInventoryCountDtls.Count - 1).Inventory_Count_Dtl_ID.Value
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("Inventory Count Dtl Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Stored only after every page has been handled.
            dso.SetSyncTime(SyncTables.INVENTORYCOUNTDTL, Now())
        Catch ex As Exception
            Logging.WriteException("Inventory Count Dtl Update Failed", ex, m_DataManager)
        End Try
    End Sub


    ''' <summary>
    ''' Incremental inventory count header sync from the stored INVENTORYCOUNT time, pushing flagged
    ''' local counts first.
    ''' </summary>
    Public Sub UpdateInventoryCount()
        Dim dso As New daoLocalSyncSettings(m_DataManager)
        Dim UpdateDate As Date = dso.GetSyncTime(SyncTables.INVENTORYCOUNT)
        LoadOrUpdateInventoryCount(UpdateDate, False)
    End Sub

    ''' <summary>
    ''' Full reload of active counts into an emptied local table, without pushing pending local
    ''' changes.
    ''' </summary>
    Public Sub InitialLoadInventoryCount()
        LoadOrUpdateInventoryCount(Now, True)
    End Sub

    ''' <summary>
    ''' Copies the four count columns from server to local; Inventory_Count_ID is set by the caller.
    ''' </summary>
    Private Sub ObjectUpdateInventoryCount(ByRef Source As TabletInventoryCount, Dest As LocalInventoryCount)
        Dest.Name_TX = CheckVarStr(Source.Name_TX)
        Dest.Ref_Count_Sts_CD = CheckVarStr(Source.Ref_Count_Sts_CD)
        Dest.Inventory_Count_DT = CheckVar(Source.Inventory_Count_DT)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
    End Sub
    ''' <summary>
    ''' Copies the same four columns from local to server; the local key is set by the caller.
    ''' </summary>
    Private Sub ObjectUpdateInventoryCount(ByRef Source As LocalInventoryCount, Dest As TabletInventoryCount)
        Dest.Name_TX = CheckVarStr(Source.Name_TX)
        Dest.Ref_Count_Sts_CD = CheckVarStr(Source.Ref_Count_Sts_CD)
        Dest.Inventory_Count_DT = CheckVar(Source.Inventory_Count_DT)
        Dest.Activ_YN = CheckVarStr(Source.Activ_YN)
    End Sub
    ''' <summary>
    ''' Pushes flagged local counts, then pulls server changes in 50000-row pages keyed on
    ''' Inventory_Count_ID; a DBExclusiveStop always ends it before the sync time is stored.
    ''' </summary>
    Private Sub LoadOrUpdateInventoryCount(d As Date, InitialLoad As Boolean)
        'Update to The Server
        Try

            ' Only incremental runs push, and then every local count with UPDATED_YN = Y.
            If Not InitialLoad Then
                Dim LocalInventoryCount As New LocalInventoryCountCollection(m_DataManager.GetNewSqliteConn())
                LocalInventoryCount.Query.DataQuery.AddCriteria("UPDATED_YN", DB_YN.Y, DataqueryOps._Equals)
                LocalInventoryCount.LoadDataUsingQuery()
                If LocalInventoryCount.Count > 0 Then

                    Dim LocalInventoryCountDao As New daoLocalInventoryCount(m_DataManager.GetNewSqliteConn())
                    For Each LocalInventoryCountHdr As LocalInventoryCount In LocalInventoryCount
                        If m_DataManager.DBExclusiveStop Then
                            ' Leaves the method, skipping the download phase and the sync time.
                            Return
                        End If
                        'Find the record.
                        Dim HH1 As New TabletInventoryCountCollection(m_DataManager)
                        ' Matched first on the local key written to the server row when the count
                        ' was first sent.
                        HH1.Query.SetWhere_Local_Inventory_Count_ID_Equals(LocalInventoryCountHdr.Local_Inventory_Count_ID)
                        HH1.LoadDataUsingQuery()
                        ' Fallback on the server count ID from an earlier sync; clearing the
                        ' criteria leaves that condition alone.
                        If HH1.Count = 0 Then
                            If Not LocalInventoryCountHdr.Inventory_Count_ID Is Nothing Then
                                HH1.Query.DataQuery.Criteria.Clear()
                                HH1.Query.SetWhere_Inventory_Count_ID_Equals(LocalInventoryCountHdr.Inventory_Count_ID)
                                HH1.LoadDataUsingQuery()
                            End If

                        End If
                        If HH1.Count > 0 Then
                            'Update Existing
                            If HH1(0).Ref_Count_Sts_CD = "OPEN" Then
                                ' A server count is changed only while its server status is OPEN;
                                ' otherwise local edits are not sent, though the local flag is
                                ' still cleared below.
                                ObjectUpdateInventoryCount(LocalInventoryCountHdr, HH1(0))
                                HH1(0).Local_Inventory_Count_ID = LocalInventoryCountHdr.Local_Inventory_Count_ID
                                ' A local count found only by its local key picks up the server ID
                                ' here, which its details need before they can be sent.
                                If LocalInventoryCountHdr.Inventory_Count_ID Is Nothing Then
                                    LocalInventoryCountHdr.Inventory_Count_ID = HH1(0).Inventory_Count_ID
                                End If
                                HH1.Update()
                            End If
                        Else
                            'Add
                            Dim HeaderNew As TabletInventoryCount = HH1.NewTabletInventoryCount
                            ' A new server count carries the local key so the download phase can
                            ' match it back to this row.
                            HeaderNew.Local_Inventory_Count_ID = LocalInventoryCountHdr.Local_Inventory_Count_ID
                            ObjectUpdateInventoryCount(LocalInventoryCountHdr, HeaderNew)
                            Logging.WriteMessage("Insert New Inventory Count Header: " & HeaderNew.Local_Inventory_Count_ID, m_DataManager)
                            HH1.Update()
                            ' Read after Update, so the local count gets the ID the save produced
                            ' and its details can resolve it.
                            LocalInventoryCountHdr.Inventory_Count_ID = HeaderNew.Inventory_Count_ID
                        End If
                        ' Writes the server ID back to the local count before its pending flag is
                        ' cleared.
                        LocalInventoryCount.ForceUpdate()
                        LocalInventoryCountDao.CancelHasChanges(LocalInventoryCountHdr.Local_Inventory_Count_ID) 'Set Updated_YN back to N
                    Next
                End If

            End If

        Catch ex As Exception
            ' Counts not reached keep their flag and are retried on the next incremental run.
            Logging.WriteException("Inventory Count Upload Failed", ex, m_DataManager)
        End Try

        'Upload to Local
        Try
            ' Same page cursor as the other pulls, keyed on Inventory_Count_ID.
            Dim LastId As String = "-1"
            While LastId <> "0"
                ' Clears local counts once, before the first page of an initial load.
                If InitialLoad And LastId = "-1" Then
                    Try
                        Dim syncDao As New daoLocalInventoryCount(m_DataManager.GetNewSqliteConn())
                        syncDao.DeleteAll()
                    Catch ex As Exception
                        Logging.WriteException("Delete All Local InventoryCount Failed", ex, m_DataManager)
                    End Try
                End If

                Dim TabletInventoryCountHeaders As New TabletInventoryCountCollection(m_DataManager)
                If Not InitialLoad Then
                    'subtract 5 minutes - to pick up anything updated while updater is running.
                    d = d.AddMinutes(-5)
                    ' For example, a stored INVENTORYCOUNT time of 18:20 asks for counts modified
                    ' after 18:15.
                    TabletInventoryCountHeaders.Query.SetWhere_Mod_DT_GreaterThan(d)
                Else
                    TabletInventoryCountHeaders.Query.SetWhere_Activ_YN_Equals("Y")
                End If
                If LastId <> "-1" Then
                    ' Later pages start at the last Inventory_Count_ID of the previous full page.
                    TabletInventoryCountHeaders.Query.DataQuery.AddCriteria("Inventory_Count_ID", LastId, DataqueryOps.GreaterThanOrEqualTo)
                End If

                TabletInventoryCountHeaders.Query.DataQuery.MaxRecords = 50000
                TabletInventoryCountHeaders.Query.DataQuery.OrderBy = "Inventory_Count_ID"
                TabletInventoryCountHeaders.LoadDataUsingQuery()

                'End Of While, Check
                LastId = "0"
                If TabletInventoryCountHeaders.Count > 0 Then
                    'Handle Updates
                    Logging.WriteMessage("Updated " & CStr(TabletInventoryCountHeaders.Count) & " Inventory Count Records", m_DataManager)
                    Dim local As GalriVik.IDBConn = m_DataManager.GetNewSqliteConn()
                    Dim LocalInventoryCountsHdr As New LocalInventoryCountCollection()

                    Dim LocalInvoiceCountDao As New daoLocalInventoryCount(m_DataManager.GetNewSqliteConn())
                    For Each Header As TabletInventoryCount In TabletInventoryCountHeaders
                        If m_DataManager.DBExclusiveStop Then
                            Return
                        End If
                        If Not InitialLoad Then


                            'Find the record.
                            Dim LocalInventoryCountHdr1 As New LocalInventoryCountCollection(m_DataManager.GetNewSqliteConn())
                            ' Server counts carrying a local key are matched on it; others on the
                            ' server count ID.
                            If Not Header.Local_Inventory_Count_ID Is Nothing Then
                                LocalInventoryCountHdr1.Query.SetWhere_Local_Inventory_Count_ID_Equals(Header.Local_Inventory_Count_ID)
                            Else
                                LocalInventoryCountHdr1.Query.SetWhere_Inventory_Count_ID_Equals(Header.Inventory_Count_ID)
                            End If
                            LocalInventoryCountHdr1.LoadDataUsingQuery()
                            ' Second attempt by server count ID when the first search found
                            ' nothing.
                            If LocalInventoryCountHdr1.Count = 0 Then
                                If Not Header.Inventory_Count_ID Is Nothing Then
                                    LocalInventoryCountHdr1.Query.DataQuery.Criteria.Clear()
                                    LocalInventoryCountHdr1.Query.SetWhere_Inventory_Count_ID_Equals(Header.Inventory_Count_ID)
                                    LocalInventoryCountHdr1.LoadDataUsingQuery()
                                End If

                            End If
                            If LocalInventoryCountHdr1.Count > 0 Then
                                'Update Existing
                                LocalInventoryCountHdr1(0).Inventory_Count_ID = Header.Inventory_Count_ID
                                ' The server ID is set before mapping so a count known only by its
                                ' local key is tied to its server row.
                                ObjectUpdateInventoryCount(Header, LocalInventoryCountHdr1(0))
                                ' The write runs in a transaction on the collection's connection,
                                ' with Updated_YN = N so the server copy is not pushed back next
                                ' run.
                                LocalInventoryCountHdr1.DBConn.BeginTransaction()
                                LocalInventoryCountHdr1(0).Updated_YN = DB_YN.N
                                LocalInventoryCountHdr1.ForceUpdate()
                                LocalInventoryCountHdr1.DBConn.CommitTransaction()
                                LocalInvoiceCountDao.CancelHasChanges(LocalInventoryCountHdr1(0).Local_Inventory_Count_ID) 'Set Updated_YN back to N
                            Else
                                'Add
                                Dim NewLocalInventoryCountHdr As LocalInventoryCount = LocalInventoryCountsHdr.NewLocalInventoryCount
                                ' A new local count takes the server ID, starts with no pending
                                ' flag and waits for the batch insert.
                                NewLocalInventoryCountHdr.Inventory_Count_ID = Header.Inventory_Count_ID
                                ObjectUpdateInventoryCount(Header, NewLocalInventoryCountHdr)
                                NewLocalInventoryCountHdr.Updated_YN = DB_YN.N
                            End If

                        Else
                            ' Initial-load path: every server count becomes a new local row with
                            ' its server ID.
                            Dim NewLocalInventoryCountHdr As LocalInventoryCount = LocalInventoryCountsHdr.NewLocalInventoryCount
                            NewLocalInventoryCountHdr.Inventory_Count_ID = Header.Inventory_Count_ID
                            ObjectUpdateInventoryCount(Header, NewLocalInventoryCountHdr)
                            NewLocalInventoryCountHdr.Updated_YN = DB_YN.N
                        End If
                    Next

                    ' New counts of the page are inserted in one transaction.
                    local.BeginTransaction()
                    Dim D2 As New daoLocalInventoryCount(local)
                    D2.ForceInsert(LocalInventoryCountsHdr)
                    local.CommitTransaction()

                    If Not (TabletInventoryCountHeaders Is Nothing) AndAlso
                    TabletInventoryCountHeaders.Count > 0 Then
                        If TabletInventoryCountHeaders.Count = 50000 Then
                            ' A full 50000-row page sets the next lower bound to its last count
                            ' ID.
                            LastId = TabletInventoryCountHeaders(TabletInventoryCountHeaders.Count - 1).Inventory_Count_ID.Value
                        End If
                    End If
                End If
                If LastId <> "0" Then
                    Logging.WriteMessage("Inventory Count Last Id was " & LastId, m_DataManager)
                End If

            End While
            Dim dso As New daoLocalSyncSettings(m_DataManager)

            ' Stored only after every page has been handled, so details synced afterwards can find
            ' their counts locally.
            dso.SetSyncTime(SyncTables.INVENTORYCOUNT, Now())
        Catch ex As Exception
            Logging.WriteException("Inventory Count Update Failed", ex, m_DataManager)
        End Try
    End Sub

End Class
