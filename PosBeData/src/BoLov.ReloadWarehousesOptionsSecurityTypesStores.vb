' Keeps the in-memory lookup caches of BoLov up to date and builds store and security-type lists
' for pick lists. Each Reload method copies its cache with GetClone, queries rows modified after
' m_CacheUpdateTime, merges them into the copy, and then swaps the field under that cache's own
' lock object. If the cache is still Nothing, the method runs the full loader under the lock
' instead. Stores are loaded lazily once under m_LockStores, filtered by the user's AppSecurity
' permissions, and handed out as GetClone copies, some with a pseudo row put first. Security-type
' lists are queried fresh on every call and are never cached.
Imports GalriVik
Imports GoodsDatamanager
Imports PosCommon

Partial Public Class BoLov


#Region "Ref Prices"

    ''' <summary>
    ''' Merges changed ref-price rows into a copy of m_RefPrices and publishes the copy. Example:
    ''' the cache is [A,B,C] and the changes, in order, are B inactive, D new and C edited and
    ''' active. B is removed at index 1, giving [A,C]. D is appended, giving [A,C,D]. C is found at
    ''' index 1, removed and re-inserted there, giving [A,C',D]. Because indexes are taken after
    ''' each earlier step, the result depends on the order of the change rows.
    ''' </summary>
    Public Sub ReloadRefPrices()

        ' A Nothing cache has nothing to merge into, so the Else branch does a full load instead
        ' of an incremental one.
        If m_RefPrices IsNot Nothing Then
            'update items that are active
            'deactivate items that are not active
            'add new items
            Dim refPriceCollectionNew = m_RefPrices.GetClone
            Dim refPriceCollectionMods = New RefPriceCollection(m_Datamanager)
            ' Picks only rows whose Mod_DT is strictly later than m_CacheUpdateTime; this method
            ' reads that field but never changes it.
            refPriceCollectionMods.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            refPriceCollectionMods.LoadDataUsingQuery()
            If refPriceCollectionMods.Count > 0 Then
                ' Unlike the other reloads here, a price that is not yet cached is appended even
                ' when its Activ_YN is not "Y".
                For Each RefPrice As RefPrice In refPriceCollectionMods
                    ' The Where clause captures webCat, a local for this iteration, rather than
                    ' the loop variable itself.
                    Dim webCat = RefPrice
                    Dim webCatInDictionary As RefPrice = Nothing
                    ' Only the first row with this Ref_Price_CD is replaced. A second cached row
                    ' with the same ID stays.
                    Dim webCatSearch = From s As RefPrice In refPriceCollectionNew
                                      Where s.Ref_Price_CD = webCat.Ref_Price_CD
                                      Select s
                    ' The query is deferred, so Count and the (0) lookup each rescan the clone;
                    ' both run before RemoveAt changes it. A match is removed and re-inserted at
                    ' the same index only if it is still active, so edited rows keep their place
                    ' and deactivated rows drop out.
                    If webCatSearch IsNot Nothing AndAlso webCatSearch.Count > 0 Then
                        webCatInDictionary = webCatSearch(0)
                        Dim iRow As Integer = 0
                        iRow = refPriceCollectionNew.IndexOf(webCatInDictionary)
                        refPriceCollectionNew.RemoveAt(iRow)

                        If webCat.Activ_YN = "Y" Then
                            refPriceCollectionNew.Insert(iRow, webCat)
                        End If
                    Else
                        'I would think adding the entire web category would suffice here also
                        refPriceCollectionNew.Insert(refPriceCollectionNew.Count, webCat)
                    End If
                Next
            End If
            ' Only the reference swap is locked, because the merge works on a private copy.
            ' Readers that take m_LockRefPrices therefore see either the old collection or the
            ' complete new one, never a half-merged one.
            SyncLock m_LockRefPrices
                m_RefPrices = refPriceCollectionNew
            End SyncLock
        Else
            SyncLock m_LockRefPrices
                ' The full loader runs inside the lock, so a reader holding m_LockRefPrices cannot
                ' see the field while it is being filled.
                LoadRefPrices()
            End SyncLock
        End If
    End Sub

#End Region

#Region "Web Categories"

    ''' <summary>
    ''' Uses the same clone, fetch, merge and swap as ReloadRefPrices, keyed on Ref_Web_Category_ID.
    ''' A category not yet in the cache is appended only when Activ_YN is "Y", so inactive rows
    ''' never enter the cache.
    ''' </summary>
    Public Sub ReloadRefWebCategories()

        If m_WebCategories IsNot Nothing Then
            'update items that are active
            'deactivate items that are not active
            'add new items
            Dim refWebCollectionNew = m_WebCategories.GetClone
            Dim refWebCollectionMods = New RefWebCategoryCollection(m_Datamanager)
            refWebCollectionMods.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            refWebCollectionMods.LoadDataUsingQuery()
            If refWebCollectionMods.Count > 0 Then
                For Each RefWebCategory As RefWebCategory In refWebCollectionMods
                    Dim webCat = RefWebCategory
                    Dim webCatInDictionary As RefWebCategory = Nothing
                    Dim webCatSearch = From s As RefWebCategory In refWebCollectionNew
                                      Where s.Ref_Web_Category_ID = webCat.Ref_Web_Category_ID
                                      Select s
                    If webCatSearch IsNot Nothing AndAlso webCatSearch.Count > 0 Then
                        webCatInDictionary = webCatSearch(0)
                        Dim iRow As Integer = 0
                        iRow = refWebCollectionNew.IndexOf(webCatInDictionary)
                        refWebCollectionNew.RemoveAt(iRow)

                        If webCat.Activ_YN = "Y" Then
                            refWebCollectionNew.Insert(iRow, webCat)
                        End If
                    Else
                        'I would think adding the entire web category would suffice here also
                        If webCat.Activ_YN = "Y" Then
                            refWebCollectionNew.Insert(refWebCollectionNew.Count, webCat)
                        End If
                    End If
                Next
            End If
            ' The merged copy replaces m_WebCategories in one assignment under
            ' m_LockWebCategories.
            SyncLock m_LockWebCategories
                m_WebCategories = refWebCollectionNew
            End SyncLock
        Else
            SyncLock m_LockWebCategories
                ' LoadWebCategories assigns m_WebCategories without taking any lock itself, so
                ' this call supplies the locking.
                LoadWebCategories()
            End SyncLock
        End If
    End Sub


#End Region

#Region "Warehouses"

    ''' <summary>
    ''' Uses the same merge keyed on Warehouse_Id. A warehouse missing from the cache is appended
    ''' only if active, and one found is re-inserted at its old index only if still active.
    ''' </summary>
    Public Sub ReloadWarehouses()
        If m_Warehouses IsNot Nothing Then
            'update items that are active
            'deactivate items that are not active
            'add new items
            Dim WarehouseCollectionNew = m_Warehouses.GetClone
            Dim WarehouseCollectionMods = New WarehouseCollection(m_Datamanager)
            WarehouseCollectionMods.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            WarehouseCollectionMods.LoadDataUsingQuery()
            If WarehouseCollectionMods.Count > 0 Then
                For Each Warehouse As Warehouse In WarehouseCollectionMods
                    ' wh and the loop variable Warehouse hold the same row, so the activity test
                    ' in the not-found branch gives the same answer for either.
                    Dim wh = Warehouse
                    Dim whInDictionary As Warehouse = Nothing
                    Dim whSearch = From s As Warehouse In WarehouseCollectionNew
                                      Where s.Warehouse_Id = wh.Warehouse_Id
                                      Select s
                    If whSearch IsNot Nothing AndAlso whSearch.Count > 0 Then
                        whInDictionary = whSearch(0)
                        Dim iRow As Integer = 0
                        iRow = WarehouseCollectionNew.IndexOf(whInDictionary)
                        WarehouseCollectionNew.RemoveAt(iRow)

                        If wh.Activ_YN = "Y" Then
                            WarehouseCollectionNew.Insert(iRow, wh)
                        End If
                    Else
                        'I would think adding the entire warehouse would suffice here also
                        If Warehouse.Activ_YN = "Y" Then
                            WarehouseCollectionNew.Insert(WarehouseCollectionNew.Count, wh)
                        End If
                    End If
                Next
            End If
            SyncLock m_LockWarehouses
                m_Warehouses = WarehouseCollectionNew
            End SyncLock
        Else
            SyncLock m_LockWarehouses
                LoadWarehouses()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Merges rows from the V_WarehouseLocation view keyed on Warehouse_Location_Id. The ElseIf
    ''' appends a location not yet cached only when it is active.
    ''' </summary>
    Public Sub ReloadWarehouseLocations()
        If m_WarehouseLocations IsNot Nothing Then
            'update items that are active
            'deactivate items that are not active
            'add new items
            Dim WarehouseLocationCollectionNew = m_WarehouseLocations.GetClone
            Dim WarehouseLocationCollectionMods = New V_WarehouseLocationCollection(m_Datamanager)
            WarehouseLocationCollectionMods.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            WarehouseLocationCollectionMods.LoadDataUsingQuery()
            If WarehouseLocationCollectionMods.Count > 0 Then
                For Each WarehouseLocation As V_WarehouseLocation In WarehouseLocationCollectionMods
                    Dim whl = WarehouseLocation
                    Dim whlInDictionary As V_WarehouseLocation = Nothing
                    Dim whlSearch = From s As V_WarehouseLocation In WarehouseLocationCollectionNew
                                      Where s.Warehouse_Location_Id = whl.Warehouse_Location_Id
                                      Select s
                    If whlSearch IsNot Nothing AndAlso whlSearch.Count > 0 Then
                        whlInDictionary = whlSearch(0)
                        Dim iRow As Integer = 0
                        iRow = WarehouseLocationCollectionNew.IndexOf(whlInDictionary)
                        WarehouseLocationCollectionNew.RemoveAt(iRow)

                        If whl.Activ_YN = "Y" Then
                            WarehouseLocationCollectionNew.Insert(iRow, whl)
                        End If
                    ElseIf whl.Activ_YN = "Y" Then
                        'I would think adding the entire warehouse would suffice here also
                        WarehouseLocationCollectionNew.Insert(WarehouseLocationCollectionNew.Count, whl)
                    End If
                Next
            End If
            ' Swaps in the merged list under m_LockWarehouseLocations; the merge itself runs
            ' unlocked on the clone.
            SyncLock m_LockWarehouseLocations
                m_WarehouseLocations = WarehouseLocationCollectionNew
            End SyncLock
        Else
            SyncLock m_LockWarehouseLocations
                LoadWarehouseLocations()
            End SyncLock
        End If
    End Sub

#End Region

#Region "OptionCategories"

    ''' <summary>
    ''' Same merge as ReloadRefPrices, keyed on Options_Category_ID.
    ''' </summary>
    Public Sub ReloadOptionCategories()
        ' Unlike ReloadRefPrices, the ElseIf here appends a category not yet cached only when its
        ' Activ_YN is "Y".
        Dim optionCategoryNew As OptionsCategoryCollection
        Dim optionCategoryMods As OptionsCategoryCollection
        If m_ItemOptionCategories IsNot Nothing Then
            'update items that are active
            'deactivate items that are not active
            'add new items
            optionCategoryNew = m_ItemOptionCategories.GetClone
            optionCategoryMods = New OptionsCategoryCollection(m_Datamanager)
            optionCategoryMods.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            optionCategoryMods.LoadDataUsingQuery()
            If optionCategoryMods.Count > 0 Then
                For Each OptionsCategory As OptionsCategory In optionCategoryMods
                    Dim o = OptionsCategory
                    Dim oInDictionary As OptionsCategory = Nothing
                    Dim oSearch = From s As OptionsCategory In optionCategoryNew
                                      Where s.Options_Category_ID = o.Options_Category_ID
                                      Select s
                    If oSearch IsNot Nothing AndAlso oSearch.Count > 0 Then
                        oInDictionary = oSearch(0)
                        Dim iRow As Integer = 0
                        iRow = optionCategoryNew.IndexOf(oInDictionary)
                        optionCategoryNew.RemoveAt(iRow)

                        If o.Activ_YN = "Y" Then
                            optionCategoryNew.Insert(iRow, o)
                        End If
                    ElseIf o.Activ_YN = "Y" Then
                        'I would think adding the entire option category would suffice here also
                        optionCategoryNew.Insert(optionCategoryNew.Count, o)
                    End If
                Next
            End If
            ' Publishes the merged copy under m_LockItemOptionCategories; the full-load branch
            ' below uses the same lock.
            SyncLock m_LockItemOptionCategories
                m_ItemOptionCategories = optionCategoryNew
            End SyncLock
        Else
            SyncLock m_LockItemOptionCategories
                LoadOptionCategories()
            End SyncLock
        End If
    End Sub

#End Region

#Region "OptionValue"

    ''' <summary>
    ''' Same merge as ReloadRefPrices, keyed on Options_Value_ID.
    ''' </summary>
    Public Sub ReloadOptionValues()
        ' As with option categories, a value not yet cached is appended only when its Activ_YN is
        ' "Y". A cached value that arrives inactive is removed outright.
        Dim optionValueNew As V_OptionValueCollection
        Dim optionValueMods As V_OptionValueCollection
        If m_ItemOptionValues IsNot Nothing Then
            'update items that are active
            'deactivate items that are not active
            'add new items
            optionValueNew = m_ItemOptionValues.GetClone
            optionValueMods = New V_OptionValueCollection(m_Datamanager)
            optionValueMods.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            optionValueMods.LoadDataUsingQuery()
            If optionValueMods.Count > 0 Then
                For Each OptionValue As V_OptionValue In optionValueMods
                    Dim o = OptionValue
                    Dim oInDictionary As V_OptionValue = Nothing
                    Dim oSearch = From s As V_OptionValue In optionValueNew
                                      Where s.Options_Value_ID = o.Options_Value_ID
                                      Select s
                    If oSearch IsNot Nothing AndAlso oSearch.Count > 0 Then
                        oInDictionary = oSearch(0)
                        Dim iRow As Integer = 0
                        iRow = optionValueNew.IndexOf(oInDictionary)
                        optionValueNew.RemoveAt(iRow)

                        If o.Activ_YN = "Y" Then
                            optionValueNew.Insert(iRow, o)
                        End If
                    ElseIf o.Activ_YN = "Y" Then
                        'I would think adding the entire option category would suffice here also
                        optionValueNew.Insert(optionValueNew.Count, o)
                    End If
                Next
            End If
            SyncLock m_LockItemOptionValues
                m_ItemOptionValues = optionValueNew
            End SyncLock
        Else
            SyncLock m_LockItemOptionValues
                LoadOptionValues()
            End SyncLock
        End If
    End Sub

#End Region

#Region "Invoice Statuses"

    ''' <summary>
    ''' Same merge as ReloadRefPrices, keyed on Ref_Invoice_Sts_CD.
    ''' </summary>
    Public Sub ReloadRefInvoiceStatuses()
        ' An invoice status not yet cached is added only when active. A cached status that arrives
        ' with Activ_YN other than "Y" is dropped from the published list.
        Dim refInvoiceStatusNew As RefInvoiceStsCollection
        Dim refInvoiceStatusMods As RefInvoiceStsCollection
        If m_RefInvoiceStatuses IsNot Nothing Then
            'update items that are active
            'deactivate items that are not active
            'add new items
            refInvoiceStatusNew = m_RefInvoiceStatuses.GetClone
            refInvoiceStatusMods = New RefInvoiceStsCollection(m_Datamanager)
            refInvoiceStatusMods.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            refInvoiceStatusMods.LoadDataUsingQuery()
            If refInvoiceStatusMods.Count > 0 Then
                For Each RefInvoiceSts As RefInvoiceSts In refInvoiceStatusMods
                    Dim r = RefInvoiceSts
                    Dim rInDictionary As RefInvoiceSts = Nothing
                    Dim rSearch = From s As RefInvoiceSts In refInvoiceStatusNew
                                      Where s.Ref_Invoice_Sts_CD = r.Ref_Invoice_Sts_CD
                                      Select s
                    If rSearch IsNot Nothing AndAlso rSearch.Count > 0 Then
                        rInDictionary = rSearch(0)
                        Dim iRow As Integer = 0
                        iRow = refInvoiceStatusNew.IndexOf(rInDictionary)
                        refInvoiceStatusNew.RemoveAt(iRow)

                        If r.Activ_YN = "Y" Then
                            refInvoiceStatusNew.Insert(iRow, r)
                        End If
                    ElseIf r.Activ_YN = "Y" Then
                        'I would think adding the entire option category would suffice here also
                        refInvoiceStatusNew.Insert(refInvoiceStatusNew.Count, r)
                    End If
                Next
            End If
            SyncLock m_LockRefInvoiceStatuses
                m_RefInvoiceStatuses = refInvoiceStatusNew
            End SyncLock
        Else
            SyncLock m_LockRefInvoiceStatuses
                ' The full load runs under m_LockRefInvoiceStatuses because the cache was Nothing
                ' and has nothing to merge into.
                LoadRefInvoiceSts()
            End SyncLock
        End If
    End Sub

#End Region

#Region "Security Types"

    ''' <summary>
    ''' Runs a new query on every call and returns all security types sorted by NAME_TX, with no
    ''' pseudo row; nothing is cached or locked.
    ''' </summary>
    Public Function GetRefSecurityTypesNoAll() As RefSecurityTypeCollection
        Dim theRefSecurityTypes As New RefSecurityTypeCollection(m_Datamanager)
        theRefSecurityTypes.Query.DataQuery.OrderBy = "NAME_TX"
        theRefSecurityTypes.LoadDataUsingQuery()

        Return theRefSecurityTypes
    End Function

    ''' <summary>
    ''' Runs the same query as GetRefSecurityTypesNoAll, then puts a synthetic "All Security Types"
    ''' row with Security_ID Nothing at index 0. The list then has one more entry than the table
    ''' rows.
    ''' </summary>
    Public Function GetRefSecurityTypes() As RefSecurityTypeCollection
        Dim theRefSecurityTypes As New RefSecurityTypeCollection(m_Datamanager)
        theRefSecurityTypes.Query.DataQuery.OrderBy = "NAME_TX"
        theRefSecurityTypes.LoadDataUsingQuery()

        Dim currentRefSecurityType As New RefSecurityType
        currentRefSecurityType.Name_TX = "All Security Types"
        currentRefSecurityType.Security_ID = Nothing
        currentRefSecurityType.ValidateAll()

        ' Index 0 places the pseudo row ahead of the NAME_TX-sorted rows, whatever its name would
        ' sort as.
        theRefSecurityTypes.Insert(0, currentRefSecurityType)

        Return theRefSecurityTypes
    End Function

    ''' <summary>
    ''' Produces the same list as GetRefSecurityTypesNoAll; no "None" row is added.
    ''' </summary>
    Public Function GetRefSecurityTypesNone() As RefSecurityTypeCollection

        Dim theRefSecurityTypes As New RefSecurityTypeCollection(m_Datamanager)
        theRefSecurityTypes.Query.DataQuery.OrderBy = "NAME_TX"
        theRefSecurityTypes.LoadDataUsingQuery()

        Return theRefSecurityTypes
    End Function

    ''' <summary>
    ''' Copies the loaded types into a new collection and prepends one synthetic "No Access" row. A
    ''' row is skipped when its Security_ID equals 4 or its name, uppercased, equals "NO ACCESS".
    ''' Example: rows "A", "no access" and "B", none with id 4, give ["No Access" pseudo row, "A",
    ''' "B"].
    ''' </summary>
    Public Function GetRefSecurityTypesNoneRemoveNoAccess() As RefSecurityTypeCollection

        Dim theRefSecurityTypes As New RefSecurityTypeCollection(m_Datamanager)
        theRefSecurityTypes.Query.DataQuery.OrderBy = "NAME_TX"
        theRefSecurityTypes.LoadDataUsingQuery()

        Dim theRefSecurityTypeNoAccess As New RefSecurityTypeCollection(m_Datamanager)

        Dim temResult As Boolean?

        For Each ListItem As RefSecurityType In theRefSecurityTypes
            temResult = ListItem.Security_ID <> 4
            ' Uppercasing makes the name test case-insensitive, so any stored spelling of "No
            ' Access" is dropped and cannot appear twice beside the synthetic row.
            If temResult = True AndAlso ListItem.Name_TX.ToUpper <> "NO ACCESS" Then

                theRefSecurityTypeNoAccess.Add(ListItem)
            End If
        Next

        Dim currentRefSecurityType As New RefSecurityType
        currentRefSecurityType.Name_TX = "No Access"
        currentRefSecurityType.Security_ID = Nothing
        currentRefSecurityType.ValidateAll()

        ' The synthetic row always goes first, even when every loaded row was filtered out.
        theRefSecurityTypeNoAccess.Insert(0, currentRefSecurityType)

        Return theRefSecurityTypeNoAccess
    End Function

#End Region

#Region "Stores"

    ''' <summary>
    ''' Fills m_Stores with the active stores, sorted by NAME_TX, that the current user may see, and
    ''' sets m_AllowAllStores. It takes no lock itself; each shown caller runs it inside SyncLock
    ''' m_LockStores.
    ''' </summary>
    Private Sub LoadStores()

        Dim refStoreDictionary As New RefStoreCollection(m_Datamanager)
        Dim theRefStores As New RefStoreCollection(m_Datamanager)
        theRefStores.Query.SetWhere_Activ_YN_Equals("Y")
        theRefStores.Query.DataQuery.OrderBy = "NAME_TX"
        theRefStores.LoadDataUsingQuery()

        Dim IsAllowedAllStores As Boolean = True

        ' WRITE permission on frmCreateStore overrides the per-store checks. Every active store is
        ' then included and m_AllowAllStores ends True.
        Dim allowCreateStore As Boolean = m_Datamanager.AppSecurity.IsUserValid("frmCreateStore", DB_Ref_User_Action_CD.WRITE)
        For Each aStore As RefStore In theRefStores
            ' The per-store permission name is "Store" followed by the store's Name_TX, checked
            ' for READ. Example: with 3 active stores, no create permission and READ on 2,
            ' m_Stores gets those 2 and m_AllowAllStores ends False.
            If m_Datamanager.AppSecurity.IsUserValid("Store" + aStore.Name_TX, DB_Ref_User_Action_CD.READ) OrElse allowCreateStore Then
                refStoreDictionary.Add(aStore)
            Else
                IsAllowedAllStores = False 'we found one store that is not good to give all store status!
            End If
        Next

        If allowCreateStore Then
            'create store, whether allow to all.
            m_AllowAllStores = True
        Else
            m_AllowAllStores = IsAllowedAllStores
        End If


        ' m_Stores is assigned only after the filtered list is complete, so it is either Nothing
        ' or fully built.
        m_Stores = refStoreDictionary

    End Sub

    ''' <summary>
    ''' Loads the store cache on first use and returns a GetClone copy of it. When m_AllowAllStores
    ''' is True, an "All Stores" row with Store_ID 0 and Store_Number_TX "0" is put first. The row
    ''' goes into the copy, not into m_Stores.
    ''' </summary>
    Public Function GetRefStores() As RefStoreCollection

        SyncLock m_LockStores
            ' Only a Nothing cache triggers LoadStores; once loaded, the list and m_AllowAllStores
            ' are reused as they are on later calls.
            If m_Stores Is Nothing Then
                LoadStores()
            End If
            Dim coll = m_Stores.GetClone
            If m_AllowAllStores Then
                Dim currentRefStore As New RefStore
                currentRefStore.Name_TX = "All Stores"
                currentRefStore.Store_ID = CDec("0")
                currentRefStore.Store_Number_TX = "0"
                currentRefStore.ValidateAll()

                coll.Insert(0, currentRefStore)
            End If
            Return coll
        End SyncLock
    End Function

    ''' <summary>
    ''' Returns the permitted stores with no pseudo row, loading them under the lock on first use.
    ''' </summary>
    Public Function GetRefStoresNoAll() As RefStoreCollection

        SyncLock m_LockStores
            If m_Stores Is Nothing Then
                LoadStores()
            End If
            Return m_Stores.GetClone
        End SyncLock
    End Function

    ''' <summary>
    ''' Always prepends a "None" row with Store_ID Nothing and Store_Number_TX "0", whatever the
    ''' value of m_AllowAllStores. The row is inserted into the clone, not into m_Stores.
    ''' </summary>
    Public Function GetRefStoresNone() As RefStoreCollection
        SyncLock m_LockStores
            If m_Stores Is Nothing Then
                LoadStores()
            End If

            Dim coll = m_Stores.GetClone

            Dim currentRefStore As New RefStore
            currentRefStore.Name_TX = "None"
            currentRefStore.Store_ID = Nothing
            currentRefStore.Store_Number_TX = "0"
            currentRefStore.ValidateAll()

            coll.Insert(0, currentRefStore)
            Return coll
        End SyncLock
    End Function


#End Region

#Region "Web Categories"

    ''' <summary>
    ''' Does the full load of active web categories into m_WebCategories. ReloadRefWebCategories
    ''' calls it only when that field is Nothing, and inside m_LockWebCategories.
    ''' </summary>
    Private Sub LoadWebCategories()
        Dim theRefWebCategories As New RefWebCategoryCollection(m_Datamanager)
        theRefWebCategories.Query.DataQuery.OrderBy = "Ref_Web_Category_ID"
        theRefWebCategories.Query.SetWhere_Activ_YN_Equals("Y")
        theRefWebCategories.Query.OrderBy = "NAME_TX"
        ' This second assignment replaces the earlier Ref_Web_Category_ID ordering, so the load is
        ' sorted by NAME_TX.
        theRefWebCategories.Query.DataQuery.OrderBy = "NAME_TX"

        theRefWebCategories.LoadDataUsingQuery()

        ' The field is set directly, with no lock here; the caller's SyncLock provides the
        ' locking.
        m_WebCategories = theRefWebCategories

    End Sub


#End Region


End Class
