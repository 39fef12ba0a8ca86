' Pulls catalog items from one of two vendor exchange clients, chosen once in the constructor, and
' turns them into vendor catalog rows for a given vendor. GetItems reads the last sync time and
' fetches items changed since then. It merges items already in the catalog through
' FindandMergeItems, remaps six-digit PLUs into a range kept clear of existing store PLUs, then
' builds and saves new catalog rows before recording the new sync time. GetLastSyncDate must run
' before UpdateSyncDate, because it caches the sync row in m_Sync for UpdateSyncDate to reuse.
' Progress and log events from both clients are passed on through WriteLogMessage and the logging
' service.
Imports GalriVik
Imports StoreLiveXChange

Public Class WalnutCreekHelper
    ''' <summary>
    ''' Both clients are created up front. Only the one picked by m_UseV2 is called, but events from
    ''' either are handled below.
    ''' </summary>
    Dim WithEvents WCXChange As New WalnutCreekXChange

    Dim WithEvents WCXChange2 As New WalnutCreekXChange2

    ''' <summary>
    ''' Holds the sync rows loaded by GetLastSyncDate. It stays Nothing when no row exists, and
    ''' UpdateSyncDate then searches again or creates a row.
    ''' </summary>
    Dim m_Sync As SyncCollection

    ''' <summary>
    ''' Set at the start of GetItems. LogMessage drops messages until then.
    ''' </summary>
    Private m_Datamanager As DataManager

    Dim m_UseV2 As Boolean = False


#Region "Events"


    Public Event WriteLogMessage(ByVal msg As String)

#End Region

    ''' <summary>
    ''' Any version other than 2 keeps the first client and its sync key.
    ''' </summary>
    Public Sub New(version As Integer)
        If version = 2 Then
            m_UseV2 = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the saved new catalog rows built from the feed, or Nothing when the feed's first
    ''' item is named ERROR. Feed items already in the catalog for Vendor_ID are updated in place
    ''' and left out of the result.
    ''' </summary>
    Public Function GetItems(CustAccount As String, VendorName As String, Vendor_ID As Integer, dm As DataManager) As V_VendorCatalogCollection
        m_Datamanager = dm


        ' Taken before fetching and stored only after the new rows are saved, so the next run asks
        ' for changes from 15 minutes before this run began.
        Dim thisSyncDate As Date = Now.AddMinutes(-15)
        Dim lastSyncDate As Date = GetLastSyncDate(dm)
        Dim XChangeItems As List(Of XChangeItem)
        If m_UseV2 Then
            ' Version 2 takes its connection settings from the data manager's settings object. The
            ' secret is read from the WFCClientSecret property.
            Dim wcfsettings = New WCFSettings
            wcfsettings.WCFLoginURL = m_Datamanager.Settings.WCFLoginURL
            wcfsettings.WCFURLENV = m_Datamanager.Settings.WCFURLENV
            wcfsettings.WCFURLBase = m_Datamanager.Settings.WCFURLBase
            wcfsettings.WCFClientID = m_Datamanager.Settings.WCFClientID
            wcfsettings.WCFClientSecret = m_Datamanager.Settings.WFCClientSecret
            XChangeItems = WCXChange2.GetItems(CustAccount, lastSyncDate, wcfsettings)
        Else
            XChangeItems = WCXChange.GetItems(CustAccount, lastSyncDate)
        End If

        ' Looked up by vendor category name below. A category that is not a key here gives
        ' Category_ID 0.
        Dim CategoryDictionary As New Dictionary(Of String, String)
        Dim dc As New DeptCollection(dm)
        ' Finds the active Bulk Foods department and retries with the singular name. When neither
        ' exists, it creates the department.
        dc.Query.SetWhere_Name_TX_EqualsNoCase("Bulk Foods")
        dc.Query.SetWhere_Activ_YN_Equals("Y")
        dc.LoadDataUsingQuery()
        If dc.Count = 0 Then
            dc.Query.Clear()
            dc.Query.SetWhere_Name_TX_EqualsNoCase("Bulk Food")
            dc.Query.SetWhere_Activ_YN_Equals("Y")
            dc.LoadDataUsingQuery()
        End If
        Dim nID As Integer
        If dc.Count > 0 Then
            nID = Convert.ToInt32(dc(0).Dept_ID.Value)
        Else
            ' After Update saves the new department, dc holds only that row, so dc(0) is read for
            ' its ID.
            Dim dpt = dc.NewDept
            dpt.Name_TX = "Bulk Foods"
            dpt.Activ_YN = "Y"
            dc.Update()
            nID = Convert.ToInt32(dc(0).Dept_ID.Value)
        End If

        Dim VendorCatCol As New V_VendorCatalogCollection(dm)

        ' All units are loaded once and matched against each item's unit of measure below.
        Dim ServingCollection As New RefUnitCollection(dm)
        ServingCollection.LoadDataUsingQuery()

        If XChangeItems.Count > 0 Then
            WriteMessage("Checking for Duplicates...")
            Try
                ' Only active catalog rows of this vendor count as existing items.
                Dim prevItems As New V_VendorCatalogCollection(dm)
                prevItems.Query.SetWhere_Vendor_ID_Equals(Vendor_ID)
                prevItems.Query.SetWhere_Activ_YN_Equals("Y")
                prevItems.LoadDataUsingQuery()
                If prevItems.Count > 0 Then
                    ' Matched feed items are removed, so only new ones become rows. The changes
                    ' merged into existing rows are saved by the Update that follows.
                    Dim ItemsToRemove As List(Of XChangeItem) = FindandMergeItems(XChangeItems, prevItems)

                    For Each xci As XChangeItem In ItemsToRemove
                        XChangeItems.Remove(xci)
                    Next
                    prevItems.Update()
                End If
            Catch ex As Exception
                ' A failure here is logged, and the run continues with the feed list as it stands.
                Logging.WriteException("Problem Removing Duplicate Items.", ex, m_Datamanager)
            End Try

            WriteMessage("Checking PLUs...")
            Try
                ' Holds the distinct integer PLUs of all active items, so remapped PLUs can avoid
                ' them.
                Dim PluList As New List(Of Integer)
                Dim ICol As New ItemCollection(m_Datamanager)
                ICol.Query.SetWhere_PLU_TX_IsNotNull()
                ICol.Query.SetWhere_Activ_YN_Equals("Y")
                ICol.LoadDataUsingQuery()
                For Each istem In ICol
                    If istem.PLU_TX IsNot Nothing Then
                        ' A numeric PLU that Convert.ToInt32 cannot take, such as one with a
                        ' decimal point or beyond Int32 range, is logged and skipped.
                        If IsNumeric(istem.PLU_TX) Then
                            Try
                                Dim num As Integer = Convert.ToInt32(istem.PLU_TX)
                                If Not PluList.Contains(num) Then PluList.Add(num)
                            Catch ex As Exception
                                Logging.WriteException("Error Adding PLUs to List ", ex, m_Datamanager)
                            End Try

                        End If
                    End If
                Next
                For Each xitem In XChangeItems
                    ' Only six-digit numeric PLUs from 100000 up are remapped; any other PLU is
                    ' kept exactly as the feed sent it.
                    If xitem.PLU IsNot Nothing AndAlso xitem.PLU.Length = 6 AndAlso IsNumeric(xitem.PLU) AndAlso CDec(xitem.PLU) >= 100000 Then
                        Try
                            Dim oldPlu As Decimal = Convert.ToDecimal(xitem.PLU)
                            ' A six-digit code from 100000 to 999999 maps into 40000–49000 by
                            ' round(10000 * (1 - 100000 / old) + 40000), e.g. 200000 gives 10000 *
                            ' 0.5 + 40000 = 45000 and 999999 gives 49000.
                            Dim scaledPlu = 1 - (100000 / oldPlu)
                            Dim avoidValue = 10000 * scaledPlu
                            Dim newPlu = Math.Round(avoidValue + 40000, 0, MidpointRounding.AwayFromZero)

                            ' Sorted again on each pass, because Add appends at the end and the
                            ' downward walk below needs ascending order.
                            PluList.Sort()
                            Dim Index = PluList.IndexOf(Convert.ToInt32(newPlu))
                            If Index >= 0 Then
                                ' Steps down past a run of taken values. With 44999 and 45000 in
                                ' the list and a candidate of 45000, it moves to 44999, finds that
                                ' taken too, and ends at 44998.
                                For i = Index To 0 Step -1
                                    If PluList(i) <> Convert.ToInt32(newPlu) Then Exit For
                                    newPlu -= 1
                                Next
                            End If
                            ' The chosen PLU is recorded, so later feed items in this run cannot
                            ' be given it.
                            PluList.Add(Convert.ToInt32(newPlu))
                            xitem.PLU = newPlu.ToString
                        Catch ex As OverflowException
                            Logging.WriteException(String.Format("Overflow error for PLU: {0}", xitem.PLU), ex, m_Datamanager)
                        Catch ex As Exception
                            Logging.WriteException("Error Processing PLU ", ex, m_Datamanager)
                        End Try
                    End If
                Next
            Catch ex As Exception
                Logging.WriteException("Error Making PLUs. ", ex, m_Datamanager)
            End Try

        End If

        If XChangeItems.Count > 0 Then
            Dim count = 1
            ' A feed whose first item is named ERROR counts as a failed fetch. Nothing is added,
            ' the sync time is not advanced, and Nothing is returned.
            If XChangeItems IsNot Nothing AndAlso XChangeItems(0).ItemName <> "ERROR" Then
                For Each item In XChangeItems
                    WriteMessage(String.Format("Adding Item {0} of {1} to Vendor Catalog.", count, XChangeItems.Count))
                    Try
                        ' Items with an empty category code get no catalog row.
                        If item.CategoryCode <> String.Empty Then
                            Dim newItem As V_VendorCatalog = VendorCatCol.NewV_VendorCatalog
                            newItem.Activ_YN = "Y"
                            newItem.Name_TX = item.ItemName
                            newItem.Ingredients_TX = item.Ingredients
                            newItem.Vendor_Num_TX = item.ItemNum
                            newItem.Size_TX = item.ItemSize
                            newItem.Last_Puchase_DT = item.Last_PurchaseDate
                            newItem.Vendor_Category_Name_TX = item.CategoryCode
                            newItem.Image_Url_TX = item.ImageURL
                            newItem.Creat_DT = Now
                            newItem.Mod_DT = Now
                            newItem.Vendor_ID = Vendor_ID
                            newItem.Mfg_TX = VendorName
                            ' Price_NR prefers a nonzero unit price over the extended price. For
                            ' example, Unit_Price 2.50 with Price 25 gives 2.50, while Unit_Price
                            ' 0 gives 25. Cost_NR follows the same rule below.
                            If item.Unit_Price IsNot Nothing AndAlso item.Unit_Price <> 0 Then
                                newItem.Price_NR = item.Unit_Price
                            Else
                                newItem.Price_NR = item.Price
                            End If

                            newItem.Unit_Price_NR = item.Unit_Price
                            newItem.ActualExtended = item.Price
                            If item.Unit_Cost IsNot Nothing AndAlso item.Unit_Cost <> 0 Then
                                newItem.Cost_NR = item.Unit_Cost
                            Else
                                newItem.Cost_NR = item.Cost
                            End If


                            newItem.Unit_Cost_NR = item.Unit_Cost
                            newItem.ActualUnitCost = item.Unit_Cost.GetValueOrDefault()

                            ' UPC and PLU are cut to 450 characters. An empty UPC falls back to
                            ' the item's PLU, which may have been remapped above, and an empty PLU
                            ' falls back to whatever UPC_TX now holds.
                            If item.UPC <> String.Empty Then
                                If item.UPC.Length > 450 Then
                                    newItem.UPC_TX = item.UPC.Substring(0, 450)
                                Else
                                    newItem.UPC_TX = item.UPC
                                End If
                            Else
                                newItem.UPC_TX = item.PLU
                            End If

                            If item.PLU <> String.Empty Then
                                If item.PLU.Length > 450 Then
                                    newItem.PLU_TX = item.PLU.Substring(0, 450)
                                Else
                                    newItem.PLU_TX = item.PLU
                                End If

                            Else
                                newItem.PLU_TX = newItem.UPC_TX
                            End If

                            If item.CaseUPC.Length > 450 Then
                                newItem.CaseUPC = item.CaseUPC.Substring(0, 450)
                            Else
                                newItem.CaseUPC = item.CaseUPC
                            End If


                            ' Takes the first unit that matches the item's unit of measure. A
                            ' match is either name containing the other, ignoring case (for
                            ' example LB and LBS), or one of the CT/COUNT, QUART/QT and GAL/GALLON
                            ' pairings; the pairings also strip the unit word from the size.
                            For Each ru In ServingCollection
                                Try
                                    If Not String.IsNullOrEmpty(ru.Unit_Name_TX) Then
                                        If Not String.IsNullOrEmpty(item.UnitOfMeasure) Then
                                            Dim cs As String = ru.Unit_Name_TX.ToUpper
                                            Dim ss As String = item.UnitOfMeasure.ToUpper
                                            If cs.Contains(ss) OrElse ss.Contains(cs) Then
                                                newItem.Unit_Name_TX = ru.Unit_Name_TX
                                            ElseIf ss.Contains("CT") AndAlso cs = "COUNT" Then
                                                newItem.Unit_Name_TX = ru.Unit_Name_TX
                                                If newItem.Size_TX IsNot Nothing Then
                                                    If newItem.Size_TX.ToUpper.Contains("CT") Then
                                                        ' Cuts the size at the first "C" and drops the spaces
                                                        ' before it, e.g. "12 ct" and "12ct" become "12".
                                                        newItem.Size_TX = newItem.Size_TX.Remove(newItem.Size_TX.ToUpper.IndexOf("C")).TrimEnd()
                                                    End If
                                                End If
                                            ElseIf ss.Contains("QUART") AndAlso cs.Contains("QT") Then
                                                newItem.Unit_Name_TX = ru.Unit_Name_TX
                                                If newItem.Size_TX IsNot Nothing Then
                                                    If newItem.Size_TX.ToUpper.Contains("QUART") Then
                                                        ' Cuts the size at the first "Q", so "2 Quarts"
                                                        ' becomes "2".
                                                        newItem.Size_TX = newItem.Size_TX.Remove(newItem.Size_TX.ToUpper.IndexOf("Q")).TrimEnd()
                                                    End If
                                                End If
                                            ElseIf ss.Contains("GAL") AndAlso cs.Contains("GALLON") Then
                                                newItem.Unit_Name_TX = ru.Unit_Name_TX
                                                If newItem.Size_TX IsNot Nothing Then
                                                    If newItem.Size_TX.ToUpper.Contains("GAL") Then
                                                        ' Cuts the size at the first "G", so "1 gal" becomes
                                                        ' "1".
                                                        newItem.Size_TX = newItem.Size_TX.Remove(newItem.Size_TX.ToUpper.IndexOf("G")).TrimEnd()
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Catch ex As Exception
                                    ' A failure on one unit is logged, and the search goes on to
                                    ' the next unit.
                                    Logging.WriteException("Setting Walnut Creek Item Unit:", ex, m_Datamanager)
                                End Try


                                ' Stops at the first unit that set a name, so units earlier in the
                                ' collection win when several would match.
                                If newItem.Unit_Name_TX IsNot Nothing AndAlso newItem.Unit_Name_TX <> String.Empty Then
                                    newItem.Ref_Unit_CD = ru.Unit_ID
                                    Exit For
                                End If

                            Next


                            If newItem.Vendor_Category_Name_TX IsNot Nothing Then
                                If Not CategoryDictionary.ContainsKey(newItem.Vendor_Category_Name_TX) Then
                                    newItem.Category_ID = 0
                                Else
                                    ' Takes the value of the matching key, converted to a number.
                                    For Each pair As KeyValuePair(Of String, String) In CategoryDictionary
                                        If pair.Key = newItem.Vendor_Category_Name_TX Then
                                            newItem.Category_ID = CDec(pair.Value)
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        Logging.WriteException("Error Adding New Walnut Creek Item. ", ex, m_Datamanager)
                    End Try

                    ' The counter only feeds the progress message. It also advances for skipped
                    ' and failed items.
                    count += 1
                Next
                ' All new rows are saved in one call. Only after that is the sync time advanced,
                ' under the key of the client in use.
                VendorCatCol.Update()
                If m_UseV2 Then
                    UpdateSyncDate(thisSyncDate, "WalnutCreek2", dm)
                Else
                    UpdateSyncDate(thisSyncDate, "WalnutCreek", dm)
                End If

            ElseIf XChangeItems(0).ItemName = "ERROR" Then
                Return Nothing
            End If
        End If

        Return VendorCatCol
    End Function

    ''' <summary>
    ''' Updates each catalog row whose Vendor_Num_TX equals a feed item's ItemNum with the feed's
    ''' values, and returns the matched feed items. A feed item that matches several rows is
    ''' returned once per match.
    ''' </summary>
    Private Function FindandMergeItems(ItemList As List(Of XChangeItem), VendorCatalogCol As V_VendorCatalogCollection) As List(Of XChangeItem)

        Dim returnList As New List(Of XChangeItem)
        If VendorCatalogCol.Count > 0 Then
            For Each xci As XChangeItem In ItemList
                For Each vi In VendorCatalogCol
                    If xci.ItemNum = vi.Vendor_Num_TX Then ' Match Found
                        If vi.Name_TX <> xci.ItemName Then
                            vi.Name_TX = xci.ItemName
                        End If
                        If vi.Ingredients_TX <> xci.Ingredients Then vi.Ingredients_TX = xci.Ingredients

                        ' Uses the same rule as new rows: a nonzero unit cost wins over the
                        ' extended cost.
                        Dim tempCost1 As Decimal = 0
                        If xci.Unit_Cost IsNot Nothing AndAlso xci.Unit_Cost <> 0 Then
                            tempCost1 = xci.Unit_Cost
                        Else
                            tempCost1 = xci.Cost
                        End If

                        ' Cost, unit cost, price and unit price are replaced only when the stored
                        ' value is not null, so a null stays null. ActualUnitCost is compared and
                        ' copied whether or not it is set.
                        If vi.Cost_NR IsNot Nothing AndAlso vi.Cost_NR <> tempCost1 Then
                            vi.Cost_NR = tempCost1
                        End If

                        If vi.ActualUnitCost <> xci.Unit_Cost Then
                            vi.ActualUnitCost = xci.Unit_Cost
                        End If

                        If vi.Unit_Cost_NR IsNot Nothing AndAlso vi.Unit_Cost_NR <> xci.Unit_Cost Then
                            vi.Unit_Cost_NR = xci.Unit_Cost
                        End If
                        If vi.Size_TX <> xci.ItemSize Then vi.Size_TX = xci.ItemSize
                        ' Existing rows take the manufacturer from the feed item, while new rows
                        ' in GetItems use the vendor name passed in.
                        If vi.Mfg_TX <> xci.Mfg Then vi.Mfg_TX = xci.Mfg
                        If vi.Image_Url_TX <> xci.ImageURL Then vi.Image_Url_TX = xci.ImageURL

                        ' As for new rows, an empty or missing UPC makes the PLU the stored UPC.
                        If Not String.IsNullOrEmpty(xci.UPC) Then
                            If vi.UPC_TX <> xci.UPC Then vi.UPC_TX = xci.UPC
                        ElseIf vi.UPC_TX <> xci.PLU Then
                            vi.UPC_TX = xci.PLU
                        End If
                        If vi.CaseUPC <> xci.CaseUPC Then vi.CaseUPC = xci.CaseUPC
                        If vi.Last_Puchase_DT <> xci.Last_PurchaseDate Then vi.Last_Puchase_DT = xci.Last_PurchaseDate
                        If vi.Vendor_Category_Name_TX <> xci.CategoryCode Then vi.Vendor_Category_Name_TX = xci.CategoryCode


                        ' Price follows the same rule as cost above: a nonzero unit price wins
                        ' over the extended price.
                        Dim tempCost As Decimal = Nothing
                        If xci.Unit_Price IsNot Nothing AndAlso xci.Unit_Price <> 0 Then
                            tempCost = xci.Unit_Price
                        Else
                            tempCost = xci.Price
                        End If

                        If vi.Price_NR IsNot Nothing AndAlso vi.Price_NR <> tempCost Then
                            vi.Price_NR = tempCost
                        End If

                        If vi.Unit_Price_NR IsNot Nothing AndAlso vi.Unit_Price_NR <> xci.Unit_Price Then
                            vi.Unit_Price_NR = xci.Unit_Price
                        End If
                        returnList.Add(xci)
                    End If
                Next
            Next
        End If

        Return returnList
    End Function
    ''' <summary>
    ''' Returns the stored time for the version's sync key, or 1/1/1980 when no row exists, so the
    ''' first run asks for everything. It also keeps the loaded collection in m_Sync for
    ''' UpdateSyncDate.
    ''' </summary>
    Private Function GetLastSyncDate(dm As DataManager)
        Dim logDate As Date = "1/1/1980"
        Dim scol As New SyncCollection(dm)
        If m_UseV2 Then
            scol.Query.SetWhere_SyncTable_TX_Equals("WalnutCreek2")
        Else
            scol.Query.SetWhere_SyncTable_TX_Equals("WalnutCreek")
        End If
        scol.LoadDataUsingQuery()

        If scol.Count > 0 Then
            m_Sync = scol
            logDate = scol(0).LastUpdate_DT.Value
        End If

        scol.Update()
        Return logDate
    End Function
    ''' <summary>
    ''' Writes the time into the cached sync row when GetLastSyncDate found one. Otherwise it looks
    ''' the key up again and updates that row, or creates one with Last_Request_ID 0.
    ''' </summary>
    Private Sub UpdateSyncDate(newsyncdate As Date, syncTable As String, dm As DataManager)
        If m_Sync IsNot Nothing Then
            m_Sync(0).LastUpdate_DT = newsyncdate
            m_Sync.Update()
        Else
            Dim Sc As New SyncCollection(dm)
            Sc.Query.SetWhere_SyncTable_TX_Equals(syncTable)
            Sc.LoadDataUsingQuery()
            If Sc.Count > 0 Then
                Sc(0).LastUpdate_DT = newsyncdate
                Sc.Update()
            Else
                Dim newsync = Sc.NewSync
                newsync.SyncTable_TX = syncTable
                newsync.LastUpdate_DT = newsyncdate

                newsync.Last_Request_ID = 0
                Sc.Update()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Forwards progress messages from both clients, and from GetItems itself, to listeners of
    ''' WriteLogMessage.
    ''' </summary>
    Private Sub WriteMessage(ByVal msg As String) Handles WCXChange.WriteMessage, WCXChange2.WriteMessage
        RaiseEvent WriteLogMessage(msg)

    End Sub
    Private Sub LogMessage(msg As String) Handles WCXChange2.LogMessage, WCXChange.LogMessage

        ' Messages raised before GetItems has set the data manager are dropped.
        If m_Datamanager IsNot Nothing Then
            Logging.WriteMessage(msg, m_Datamanager)
        End If
    End Sub
End Class
