' Keeps in-memory copies of many reference and lookup collections, loaded through a DataManager,
' and refreshes them in the background. For a local DataManager the constructor starts a timer
' whose Elapsed event calls LoadCache. Under a lock and a busy flag, LoadCache starts at most one
' background thread at a time running GetCacheData. The first pass reloads every collection. Later
' passes ask the data service which objects changed since shortly before the previous pass began,
' and reload only the collections whose names come back. The timer is stopped during each pass and
' restarted at its end unless StopRefresh was called.
Imports LorlaZa.CP.Emitter

Partial Public Class BoLov
    Private m_Datamanager As DataManager
    Private m_Dept As DeptCollection
    Private m_Categories As CategoryCollection
    Private m_SubCategories As SubCategoryCollection
    Private m_Stores As RefStoreCollection
    Private m_Mfgs As V_Mfg_LovCollection
    Private m_Vendors As V_Vendor_LOVCollection
    Private m_Colors As ColorCollection
    Private m_UnitTypes As RefUnitCollection
    Private m_Customs As RefCustomCollection
    Private m_MfgTypes As RefMfgTypeCollection
    Private m_ItemTypes As RefItemCollection
    Private m_RefNutritionFacts As RefNutritionFactsCollection
    Private m_ShelfLocations As WarehouseLocationCollection
    Private m_RefCustGroups As RefCustGroupCollection
    Private m_Warehouses As WarehouseCollection
    Private m_WarehouseLocations As V_WarehouseLocationCollection
    Private m_ItemOptionCategories As OptionsCategoryCollection
    Private m_ItemOptionValues As V_OptionValueCollection
    Private m_WebCategories As RefWebCategoryCollection
    Private m_RefScaleDepts As RefScaleDeptCollection
    Private m_TaxCodes As TaxCollection
    Private m_RefZones As RefZoneCollection
    Private m_RefUPCs As RefUPCCollection
    Private m_RefPrices As RefPriceCollection
    Private m_RefInvoiceStatuses As RefInvoiceStsCollection
    ''' <summary>
    ''' Elapsed is wired to the handler below through its Handles clause. The timer is stopped for
    ''' the length of each pass and restarted only when the pass ends. So the interval runs from the
    ''' end of one pass to the start of the next, not from start to start.
    ''' </summary>
    Private WithEvents m_RefreshCacheTimer As New System.Timers.Timer
    Private m_RefreshStopped As Boolean = False
    ''' <summary>
    ''' m_CacheUpdateTime is the base time for the change query, and m_NewCacheUpdateTime is when
    ''' the current pass began. LoadCache shifts the new time into the base before each pass. With
    ''' construction at T0 and passes starting at T1 and T2, the pass at T2 asks for changes
    ''' relative to T1.
    ''' </summary>
    Private m_CacheUpdateTime As Date = Now
    Private m_NewCacheUpdateTime As Date = Now
    ''' <summary>
    ''' Set and tested under m_LockCacheLoading in LoadCache, it marks a pass as running from that
    ''' point until the end of GetCacheData.
    ''' </summary>
    Private m_IsCacheLoadingData As Boolean = False
    Private m_LockCacheLoading As New Object

    Private m_LockDepts As New Object
    Private m_LockStores As New Object
    Private m_LockMfgs As New Object
    Private m_LockVendors As New Object
    Private m_LockColors As New Object
    Private m_LockUnitTypes As New Object
    Private m_LockCustoms As New Object
    Private m_LockMfgTypes As New Object
    Private m_LockItemTypes As New Object
    Private m_LockNutriFacts As New Object
    Private m_LockRefCustGroups As New Object
    Private m_LockItemReports As New Object
    Private m_LockWarehouses As New Object
    Private m_LockWarehouseLocations As New Object
    Private m_LockItemOptionCategories As New Object
    Private m_LockItemOptionValues As New Object
    Private m_LockWebCategories As New Object
    Private m_LockRefScaleDept As New Object
    Private m_LockTaxCodes As New Object
    Private m_LockRefZones As New Object
    Private m_LockRefUPCs As New Object
    Private m_LockRefPrices As New Object
    Private m_LockRefInvoiceStatuses As New Object
    Private m_LockOther As New Object

    Private m_AllowAllDepts As Boolean = False
    Private m_AllowAllStores As Boolean = False
    ''' <summary>
    ''' Stays True until the first pass ends. That pass skips the change query and reloads every
    ''' collection regardless of reported changes.
    ''' </summary>
    Private m_InitialLoad As Boolean = True

    Private m_RefShipTypes As RefShipTypeCollection
    Private m_LockRefShipTypes As New Object
    Private m_RefTerms As RefTermCollection
    Private m_LockRefTerms As New Object
    Private m_V_Users As V_UserCollection
    Private m_LockV_Users As New Object
    Private m_RefDiscountLevels As RefDiscountLevelCollection
    Private m_LockRefDiscountLevels As New Object
    Private m_ReportNames As ReportNameCollection
    Private m_LockReportNames As New Object
    Private m_V_CustomerLookups As V_CustomerLookupCollection
    Private m_LockV_CustomerLookups As New Object
    Private m_RefPunchTypes As RefPunchTypeCollection
    Private m_LockRefPunchTypes As New Object
    Private m_refCustomUserDropdown1s As RefCustomUserDropdown1Collection
    Private m_LockrefCustomUserDropdown1s As New Object
    Private m_RefCustomUserDropdown2s As RefCustomUserDropdown2Collection
    Private m_LockRefCustomUserDropdown2s As New Object
    Private m_RefCustomUserDropdown3s As RefCustomUserDropdown3Collection
    Private m_LockRefCustomUserDropdown3s As New Object
    Private m_RefCustomUserDropdown4s As RefCustomUserDropdown4Collection
    Private m_LockRefCustomUserDropdown4s As New Object
    Private m_RefCustomUserDropdown5s As RefCustomUserDropdown5Collection
    Private m_LockRefCustomUserDropdown5s As New Object
    Private m_RefCustomUserDropdown6s As RefCustomUserDropdown6Collection
    Private m_LockRefCustomUserDropdown6s As New Object
    Private m_RefCustomUserDropdown7s As RefCustomUserDropdown7Collection
    Private m_LockRefCustomUserDropdown7s As New Object
    Private m_RefCustomUserDropdown8s As RefCustomUserDropdown8Collection
    Private m_LockRefCustomUserDropdown8s As New Object
    Private m_RefCustomUserDropdown13s As refCustomUserDropdown13Collection
    Private m_LockRefCustomUserDropdown13s As New Object
    Private m_RefCustomUserDropdown14s As refCustomUserDropdown14Collection
    Private m_LockRefCustomUserDropdown14s As New Object
    Private m_RefCustomUserDropdown17s As refCustomUserDropdown17Collection
    Private m_LockRefCustomUserDropdown17s As New Object
    Private m_RefCustomUserDropdown27s As refCustomUserDropdown27Collection
    Private m_LockRefCustomUserDropdown27s As New Object
    Private m_RefCustomUserDropdown28s As refCustomUserDropdown28Collection
    Private m_LockRefCustomUserDropdown28s As New Object
    Private m_RefCustomLabelNames As RefCustomLabelNameCollection
    Private m_LockRefCustomLabelNames As New Object
    Private m_CustomLabelNames As CustomLabelNameCollection
    Private m_LockCustomLabelNames As New Object
    Private m_RefCustomers As RefCustomerCollection
    Private m_LockRefCustomers As New Object
    Private m_RefScaleBatchStatuss As RefScaleBatchStatusCollection
    Private m_LockRefScaleBatchStatuss As New Object
    Private m_RefScaleLocationTypes As RefScaleLocationTypeCollection
    Private m_LockRefScaleLocationTypes As New Object
    Private m_ScaleLocations As ScaleLocationCollection
    Private m_LockScaleLocations As New Object
    Private m_RefWebTemplates As RefWebTemplateCollection
    Private m_LockRefWebTemplates As New Object
    Private m_RefScales As RefScaleCollection
    Private m_LockRefScales As New Object
    Private m_Scales As ScaleCollection
    Private m_LockScales As New Object
    Private m_CustGroups As CustGroupCollection
    Private m_LockCustGroups As New Object
    Private m_RefAdjusts As RefAdjustCollection
    Private m_LockRefAdjusts As New Object
    Private m_PosAdminSettings As PosAdminSettingCollection
    Private m_LockPosAdminSettings As New Object
    Private m_SubMenuHeaders As SubMenuHeaderCollection
    Private m_LockSubMenuHeaders As New Object
    Private m_ScaleLabelMappings As ScaleLabelMappingCollection
    Private m_LockScaleLabelMappings As New Object

    Public ReadOnly Property AllowAllDepts() As Boolean
        Get
            Return m_AllowAllDepts
        End Get
    End Property

    ''' <summary>
    ''' When IsRemoteDataManager is true the timer is never started, so the cache fills only when
    ''' LoadCache is called directly. The RefreshCacheTime setting becomes the timer interval, which
    ''' System.Timers.Timer reads as milliseconds.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_Datamanager = dm
        If Not dm.IsRemoteDataManager Then
            m_RefreshCacheTimer.Interval = Convert.ToDouble(m_Datamanager.Settings.RefreshCacheTime)
            m_RefreshCacheTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Stops the cache refresh for good (DataManager.Dispose): a pass still running does not start
    ''' the timer again.
    ''' </summary>
    Public Sub StopRefresh()
        m_RefreshStopped = True
        m_RefreshCacheTimer.Stop()
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread. LoadCache decides whether a pass actually starts.
    ''' </summary>
    Private Sub m_RefreshCacheTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles m_RefreshCacheTimer.Elapsed
        LoadCache()
    End Sub

    ''' <summary>
    ''' A call made while a pass is already running returns without effect; it does not queue
    ''' another pass.
    ''' </summary>
    Public Sub LoadCache()
        SyncLock m_LockCacheLoading
            If Not m_IsCacheLoadingData Then
                m_IsCacheLoadingData = True
                ' Stopping the timer keeps Elapsed from firing during the pass. GetCacheData
                ' starts it again when it finishes.
                m_RefreshCacheTimer.Stop()
                Try
                    ' The pass runs on its own thread, so the caller (often the timer) returns at
                    ' once. Marking it as a background thread means it does not keep the process
                    ' alive at exit.
                    Dim t As New System.Threading.Thread(AddressOf GetCacheData)
                    t.Name = "GetCacheData"
                    t.IsBackground = True
                    ' Both times are shifted before the thread starts, so GetCacheData reads a
                    ' base time that stays fixed while it runs. Only its failure path touches the
                    ' new time, resetting it to the base.
                    m_CacheUpdateTime = m_NewCacheUpdateTime
                    m_NewCacheUpdateTime = Now()
                    t.Start()
                Catch ex As System.Exception
                End Try
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Body of one refresh pass, run on the thread started by LoadCache. Whatever the reloads do,
    ''' it clears the busy flag at the end so a later LoadCache can start again.
    ''' </summary>
    Private Sub GetCacheData()
        Dim objectsModified As New List(Of String)
        If Not m_InitialLoad Then
            Dim Objects As String
            Try
                Using svc As PosBeServiceClient = m_Datamanager.DataService
                    ' The query reaches back an extra timer interval plus 60 seconds before the
                    ' base time, so the windows of successive passes overlap. With a 300000 ms
                    ' interval and a base of 10:00:00, it asks for changes since 09:54:00. A
                    ' change seen by two passes only costs one extra reload.
                    Objects = svc.GetObjectsModified(m_CacheUpdateTime.AddMilliseconds(((m_RefreshCacheTimer.Interval + 60000) * -1)), m_Datamanager.UserAuth)
                End Using
                ' The reply is a comma-separated list of object names. A null reply makes Split
                ' throw, which ends in the Catch below like any other failed query.
                objectsModified.AddRange(Objects.Split(","c).ToList)
            Catch ex As Exception
                ' When the query gives no usable reply, nothing is reloaded and the next pass keeps
                ' the same base time, so no change is skipped.
                objectsModified.Clear()
                m_NewCacheUpdateTime = m_CacheUpdateTime
            End Try
            ' Names are normalized so the checks below can match exactly: " [ref_store] " becomes
            ' "REF_STORE". Empty entries, as from an empty reply or a trailing comma, stay empty
            ' and match no check.
            For i As Integer = 0 To objectsModified.Count - 1
                If objectsModified(i) = String.Empty Then
                Else
                    objectsModified(i) = objectsModified(i).Replace("[", "").Replace("]", "").ToUpper.Trim
                End If
            Next
        End If

        ' Each check is List.Contains, an exact string match, so "SCALE" does not fire for
        ' "SCALE_LOCATION". A newly cached collection needs its own line carrying the exact name
        ' the service reports. One name can drive more than one reload, as REF_CUSTOM_LABEL_NAME
        ' does here.
        Try
            If objectsModified.Contains("COLOR") OrElse m_InitialLoad Then ReloadColors()
            If objectsModified.Contains("V_CUST_GROUP") OrElse m_InitialLoad Then ReloadCustGroups()
            If objectsModified.Contains("REF_CUSTOM_LABEL_NAME") OrElse m_InitialLoad Then ReloadCustomLabelNames()
            If objectsModified.Contains("REF_CUSTOM") OrElse m_InitialLoad Then ReloadCustoms()
            If objectsModified.Contains("DEPT") OrElse m_InitialLoad Then ReloadDepts(False)
            If objectsModified.Contains("REF_ITEM") OrElse m_InitialLoad Then ReloadItemTypes()
            If objectsModified.Contains("V_MFG_LOV") OrElse m_InitialLoad Then ReloadMfgs()
            If objectsModified.Contains("REF_MFG_TYPE") OrElse m_InitialLoad Then ReloadRefMfgTypes()
            If objectsModified.Contains("OPTIONS_CATEGORY") OrElse m_InitialLoad Then ReloadOptionCategories()
            If objectsModified.Contains("V_OPTION_VALUES") OrElse m_InitialLoad Then ReloadOptionValues()
            If objectsModified.Contains("POSSETTINGS") OrElse m_InitialLoad Then ReloadPosAdminSettings()
            If objectsModified.Contains("REF_ADJUST") OrElse m_InitialLoad Then ReloadRefAdjusts()
            If objectsModified.Contains("REF_CUST_GROUP") OrElse m_InitialLoad Then ReloadRefCustGroups()
            If objectsModified.Contains("REF_CUSTOMER") OrElse m_InitialLoad Then ReloadRefCustomers()
            If objectsModified.Contains("REF_CUSTOM_LABEL_NAME") OrElse m_InitialLoad Then ReloadRefCustomLabelNames()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_1") OrElse m_InitialLoad Then ReloadrefCustomUserDropdown1s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_2") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown2s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_3") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown3s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_4") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown4s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_5") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown5s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_6") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown6s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_7") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown7s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_8") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown8s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_13") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown13s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_14") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown14s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_17") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown17s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_27") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown27s()
            If objectsModified.Contains("REF_CUSTOM_USER_DROPDOWN_28") OrElse m_InitialLoad Then ReloadRefCustomUserDropdown28s()
            If objectsModified.Contains("REF_DISCOUNT_LEVEL") OrElse m_InitialLoad Then ReloadRefDiscountLevels()
            If objectsModified.Contains("REF_INVOICE_STS") OrElse m_InitialLoad Then ReloadRefInvoiceStatuses()
            If objectsModified.Contains("REF_NUTRITION_FACTS") OrElse m_InitialLoad Then ReloadRefNutritionFacts()
            If objectsModified.Contains("REF_PRICE") OrElse m_InitialLoad Then ReloadRefPrices()
            If objectsModified.Contains("REF_PUNCH_TYPE") OrElse m_InitialLoad Then ReloadRefPunchTypes()
            If objectsModified.Contains("REF_SCALE_BATCH_STS") OrElse m_InitialLoad Then ReloadRefScaleBatchStatuss()
            If objectsModified.Contains("REF_SCALE_DEPT") OrElse m_InitialLoad Then ReloadRefScaleDepts()
            If objectsModified.Contains("REF_SCALE_LOCATION_TYPE") OrElse m_InitialLoad Then ReloadRefScaleLocationTypes()
            If objectsModified.Contains("REF_SCALE") OrElse m_InitialLoad Then ReloadRefScales()
            If objectsModified.Contains("REF_SHIP") OrElse m_InitialLoad Then ReloadRefShipTypes()
            If objectsModified.Contains("REF_TERMS") OrElse m_InitialLoad Then ReloadRefTerms()
            If objectsModified.Contains("REF_UPC") OrElse m_InitialLoad Then ReloadRefUPCs()
            If objectsModified.Contains("REF_WEB_TEMPLATE") OrElse m_InitialLoad Then ReloadRefWebTemplates()
            If objectsModified.Contains("REF_ZONE") OrElse m_InitialLoad Then ReloadRefZones()
            If objectsModified.Contains("V_REPORTS") OrElse m_InitialLoad Then ReloadReportNames()
            If objectsModified.Contains("SCALE_LOCATION") OrElse m_InitialLoad Then ReloadScaleLocations()
            If objectsModified.Contains("SCALE") OrElse m_InitialLoad Then ReloadScales()
            If objectsModified.Contains("REF_STORE") OrElse m_InitialLoad Then ReloadRefStores(False)
            If objectsModified.Contains("SUB_MENU_HEADER") OrElse m_InitialLoad Then ReloadSubMenuHeaders()
            If objectsModified.Contains("TAX") OrElse m_InitialLoad Then ReloadTaxes()
            If objectsModified.Contains("REF_UNITS") OrElse m_InitialLoad Then ReloadRefUnits()
            If objectsModified.Contains("V_CUSTOMER_LOOKUP") OrElse m_InitialLoad Then ReloadV_CustomerLookups()
            If objectsModified.Contains("V_USERS") OrElse m_InitialLoad Then ReloadV_Users()
            If objectsModified.Contains("V_VENDOR_LOV") OrElse m_InitialLoad Then ReloadVVendorLOVs()
            If objectsModified.Contains("V_WAREHOUSE_LOCATION") OrElse m_InitialLoad Then ReloadWarehouseLocations()
            If objectsModified.Contains("V_WAREHOUSE") OrElse m_InitialLoad Then ReloadWarehouses()
            If objectsModified.Contains("REF_WEB_CATEGORIES") OrElse m_InitialLoad Then ReloadRefWebCategories()
        Catch ex As Exception

        End Try
        ' An exception from any reload skips the reloads after it in this pass and is discarded.
        ' The flags are still reset, so the next pass is incremental and reloads only collections
        ' reported as changed.
        m_InitialLoad = False
        ' Clearing the busy flag before the timer restarts lets the next Elapsed start a fresh
        ' pass.
        m_IsCacheLoadingData = False
        If Not m_RefreshStopped Then m_RefreshCacheTimer.Start()
    End Sub


End Class
