' Builds the lookup lists that selection controls bind to: unit types, manufacturing types, lots,
' customers, terms, document statuses, import layouts and types, address types, account sets and
' accounting items. Unit types, manufacturing types, terms and invoice statuses come from shared
' cached collections, each guarded by its own lock object, loaded on first use and handed out as
' clones. Every other list is queried again on each call through a collection bound to
' m_DataManager and sorted by name. A plain getter puts an "All ..." row at index 0, a "None"
' getter puts a "None" row there, and a "NoAll" getter returns only the loaded rows, sometimes
' trimmed by an IncludeClose flag.
Imports GalriVik
Imports PosCommon
Imports GoodsCommon

Partial Public Class BoLov

#Region "Unit Types"

    ''' <summary>
    ''' Returns the cached unit types with no added row. The lock covers both the lazy load and the
    ''' clone, so two first callers cannot both load. Because the clone is returned, callers cannot
    ''' change the shared m_UnitTypes.
    ''' </summary>
    Public Function GetUnitTypesNoAll() As RefUnitCollection
        SyncLock (m_LockUnitTypes)
            If (m_UnitTypes Is Nothing) Then
                LoadUnitTypes()
            End If
            Return m_UnitTypes.GetClone()
        End SyncLock
    End Function
    ''' <summary>
    ''' Keeps only units that have an Invatron_Code_TX and then puts a "None" row with Unit_ID 0
    ''' first. For example, a cache holding Each (code "EA") and Case (no code) yields None, Each.
    ''' </summary>
    Public Function GetUnitTypesForScaleItemsNone() As RefUnitCollection
        SyncLock (m_LockUnitTypes)
            If (m_UnitTypes Is Nothing) Then
                LoadUnitTypes()
            End If
            Dim templ As RefUnitCollection = m_UnitTypes.GetClone()
            Dim templ2 As New RefUnitCollection()
            For Each rut As RefUnit In templ
                ' A Nothing code and an empty code are both dropped, so only units that carry a
                ' code reach the result.
                If rut.Invatron_Code_TX IsNot Nothing AndAlso rut.Invatron_Code_TX <> String.Empty Then
                    templ2.Add(rut)
                End If
            Next

            Dim bao As New RefUnit()
            bao.Unit_ID = 0
            bao.Unit_Name_TX = "None"
            ' The sentinel is inserted after filtering, so the code filter cannot remove it and it
            ' always lands at index 0.
            templ2.Insert(0, bao)

            Return templ2
        End SyncLock
    End Function
    ''' <summary>
    ''' Applies the same code filter as GetUnitTypesForScaleItemsNone but adds no sentinel, so the
    ''' list can be empty if no unit has a code.
    ''' </summary>
    Public Function GetUnitTypesForScaleItemsNoAll() As RefUnitCollection
        SyncLock (m_LockUnitTypes)
            If (m_UnitTypes Is Nothing) Then
                LoadUnitTypes()
            End If
            Dim templ As RefUnitCollection = m_UnitTypes.GetClone()
            Dim templ2 As New RefUnitCollection()
            For Each rut As RefUnit In templ
                If rut.Invatron_Code_TX IsNot Nothing AndAlso rut.Invatron_Code_TX <> String.Empty Then
                    templ2.Add(rut)
                End If
            Next

            Return templ2
        End SyncLock
    End Function

#End Region

#Region "MfgTypes"

    ''' <summary>
    ''' Loads every manufacturing type ordered by name, with no active filter, into the shared
    ''' cache. The only shown callers run it while holding m_LockMfgTypes.
    ''' </summary>
    Private Sub LoadMfgTypes()
        Dim qof As New RefMfgTypeCollection(Me.m_Datamanager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.LoadDataUsingQuery()
        ' The cache is assigned only after the load returns. If LoadDataUsingQuery throws,
        ' m_MfgTypes stays Nothing and the next caller tries again.
        m_MfgTypes = qof
    End Sub
    Public Function GetMfgTypes() As RefMfgTypeCollection
        SyncLock (m_LockMfgTypes)
            If (m_MfgTypes Is Nothing) Then
                LoadMfgTypes()
            End If
            ' Cloning first means the "All" row is added to the copy only. Inserting into
            ' m_MfgTypes itself would add another "All Mfg Types" row to the shared list on every
            ' call.
            Dim templ As RefMfgTypeCollection = m_MfgTypes.GetClone()
            Dim bao As New RefMfgType()
            ' The all row carries ID 0, which is the value a caller gets back when that row is
            ' chosen.
            bao.Mfg_Type_ID = 0
            bao.Name_TX = "All Mfg Types"
            bao.ValidateAll()
            templ.Insert(0, bao)

            Return templ
        End SyncLock
    End Function
    Public Function GetMfgTypesNoAll() As RefMfgTypeCollection
        SyncLock (m_LockMfgTypes)
            If (m_MfgTypes Is Nothing) Then
                LoadMfgTypes()
            End If
            Return m_MfgTypes.GetClone()
        End SyncLock
    End Function

#End Region

#Region "Lots"

    ''' <summary>
    ''' Not cached: each call runs a fresh query for active lots only and then puts an "All Lots"
    ''' row with Lot_ID 0 first.
    ''' </summary>
    Public Function GetLots() As V_LotCollection
        Dim rwc As New V_LotCollection(Me.m_DataManager)
        rwc.Query.DataQuery.OrderBy = "Lot_Name_TX"
        rwc.Query.SetWhere_Activ_YN_Equals("Y")
        rwc.LoadDataUsingQuery()

        Dim bao3 As New V_Lot()
        bao3.Lot_ID = 0
        bao3.Lot_Name_TX = "All Lots"
        bao3.ValidateAll()
        rwc.Insert(0, bao3)

        Return rwc

    End Function
    ''' <summary>
    ''' Same query as GetLots with no sentinel, so the result is empty when no active lot exists.
    ''' </summary>
    Public Function GetLotsNoAll() As V_LotCollection
        Dim rwc As New V_LotCollection(Me.m_DataManager)
        rwc.Query.DataQuery.OrderBy = "Lot_Name_TX"
        rwc.Query.SetWhere_Activ_YN_Equals("Y")
        rwc.LoadDataUsingQuery()

        Return rwc

    End Function
#End Region

    ''' <summary>
    ''' Returns active customers ordered by FullName, with no sentinel row and no caching.
    ''' </summary>
    Public Function GetCustomersNoAll() As V_CustomerCollection
        Dim rwc As New V_CustomerCollection(Me.m_DataManager)
        rwc.Query.DataQuery.OrderBy = "FullName"
        rwc.Query.SetWhere_Activ_YN_Equals("Y")
        rwc.LoadDataUsingQuery()
        Return rwc
    End Function

#Region "Ref_Terms"

    ''' <summary>
    ''' Uses the terms cache under m_LockRefTerms. The "None" row has Terms_ID set to Nothing and
    ''' zero term days, and it goes into a clone so the cache never holds it.
    ''' </summary>
    Public Function GetRefTermsNone() As RefTermCollection
        SyncLock (m_LockRefTerms)
            If (m_RefTerms Is Nothing) Then
                LoadRefTerms()
            End If
            Dim templ As RefTermCollection = m_RefTerms.GetClone()
            Dim bao As New RefTerm()
            bao.Terms_ID = Nothing
            bao.Name_TX = "None"
            bao.Term_Days_NR = 0
            bao.ValidateAll()
            templ.Insert(0, bao)

            Return templ
        End SyncLock
    End Function

#End Region

#Region "PO Statuses"

    ''' <summary>
    ''' The status lists are keyed by a string code rather than a numeric ID, so the all row is
    ''' marked by the code "None" instead of 0.
    ''' </summary>
    Public Function GetRefPOStatuses() As RefPOStsCollection
        Dim qof As New RefPOStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefPOSts()
        bao.Ref_PO_Sts_CD = "None"
        bao.Name_TX = "All Statuses"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    ''' <summary>
    ''' The NoAll status getters run the same active, name-ordered query as their plain counterparts
    ''' and add nothing to the result.
    ''' </summary>
    Public Function GetRefPOStatusesNoAll() As RefPOStsCollection
        Dim qof As New RefPOStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()

        Return qof
    End Function
    Public Function GetRefReceiveStatuses() As RefReceiveStsCollection
        Dim qof As New RefReceiveStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefReceiveSts()
        bao.Ref_Receive_Sts_CD = "None"
        bao.Name_TX = "All Receive Statuses"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    ''' <summary>
    ''' Adds two sentinels: "All Receive Statuses" at index 0, then "Open and Processing" with code
    ''' OPENANDPROCESSING at index 1. The list therefore reads All, Open and Processing, and then
    ''' the real statuses by name.
    ''' </summary>
    Public Function GetRefReceiveStatusesWithOpenAndProcessing() As RefReceiveStsCollection
        Dim qof As New RefReceiveStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefReceiveSts()
        bao.Ref_Receive_Sts_CD = "None"
        bao.Name_TX = "All Receive Statuses"
        bao.ValidateAll()
        qof.Insert(0, bao)
        Dim baoop As New RefReceiveSts()
        baoop.Ref_Receive_Sts_CD = "OPENANDPROCESSING"
        baoop.Name_TX = "Open and Processing"
        baoop.ValidateAll()
        ' This runs after the index 0 insert, so index 1 places the combined entry directly below
        ' the all row.
        qof.Insert(1, baoop)

        Return qof
    End Function
    Public Function GetRefReceiveStatusesNoAll() As RefReceiveStsCollection
        Dim qof As New RefReceiveStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()

        Return qof
    End Function
    Public Function GetRefTransferStatuses() As RefTransferStsCollection
        Dim qof As New RefTransferStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefTransferSts()
        bao.Ref_Transfer_Sts_CD = "None"
        bao.Name_TX = "All Transfer Statuses"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    ''' <summary>
    ''' When IncludeClose is False, a NotEqual criterion on CLOSED is added. The criterion must be
    ''' in place before LoadDataUsingQuery, because that call runs the query.
    ''' </summary>
    Public Function GetRefTransferStatusesNoAll(ByVal IncludeClose As Boolean) As RefTransferStsCollection
        Dim qof As New RefTransferStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        If IncludeClose = False Then
            qof.Query.DataQuery.AddCriteria("Ref_Transfer_Sts_CD", "CLOSED", GalriVik.DataqueryOps.NotEqual)
        End If
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()

        Return qof
    End Function


    Public Function GetRefMfgWorkOrderStatuses() As RefMfgOrderStsCollection
        Dim qof As New RefMfgOrderStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefMfgOrderSts()
        bao.Ref_Mfg_Order_Sts_CD = "None"
        bao.Name_TX = "All Work Order Statuses"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    ''' <summary>
    ''' Same as the overload below when it is called with IncludeClose True.
    ''' </summary>
    Public Function GetRefMfgWorkOrderStatusesNoAll() As RefMfgOrderStsCollection
        Dim qof As New RefMfgOrderStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Return qof
    End Function
    ''' <summary>
    ''' The order of the active filter and the CLOSED criterion does not matter, because both are
    ''' only added to the query before it is loaded.
    ''' </summary>
    Public Function GetRefMfgWorkOrderStatusesNoAll(ByVal IncludeClose As Boolean) As RefMfgOrderStsCollection
        Dim qof As New RefMfgOrderStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        If IncludeClose = False Then
            qof.Query.DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", "CLOSED", GalriVik.DataqueryOps.NotEqual)
        End If
        qof.LoadDataUsingQuery()
        Return qof
    End Function

    ''' <summary>
    ''' Adjustment statuses with an "All Adjustment Statuses" row carrying code "None".
    ''' </summary>
    Public Function GetRefAdjustStatuses() As RefAdjustStsCollection
        Dim qof As New RefAdjustStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefAdjustSts()
        bao.Ref_Adjust_Sts_CD = "None"
        bao.Name_TX = "All Adjustment Statuses"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    ''' <summary>
    ''' Leaves out the CLOSED code at the query level unless IncludeClose is True.
    ''' </summary>
    Public Function GetRefAdjustStatusesNoAll(ByVal IncludeClose As Boolean) As RefAdjustStsCollection
        Dim qof As New RefAdjustStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        If IncludeClose = False Then
            qof.Query.DataQuery.AddCriteria("Ref_Adjust_Sts_CD", "CLOSED", GalriVik.DataqueryOps.NotEqual)
        End If
        qof.LoadDataUsingQuery()
        Return qof
    End Function

    ''' <summary>
    ''' Inventory count statuses with a leading all row whose code is "None".
    ''' </summary>
    Public Function GetRefCountStatuses() As RefCountStsCollection
        Dim qof As New RefCountStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefCountSts()
        bao.Ref_Count_Sts_CD = "None"
        bao.Name_TX = "All Inventory Count Statuses"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    Public Function GetRefCountStatusesNoAll(ByVal IncludeClose As Boolean) As RefCountStsCollection
        Dim qof As New RefCountStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        If IncludeClose = False Then
            qof.Query.DataQuery.AddCriteria("Ref_Count_Sts_CD", "CLOSED", GalriVik.DataqueryOps.NotEqual)
        End If
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Return qof
    End Function


    ''' <summary>
    ''' Both sentinels are inserted at index 0, so the second pushes the first down. The result is
    ''' "All Open Invoice Statuses" (ALLOPEN), then "All Invoice Statuses" (None), then the cached
    ''' statuses.
    ''' </summary>
    Public Function GetRefInvoiceStatuses() As RefInvoiceStsCollection
        SyncLock (m_LockRefInvoiceStatuses)
            If (m_RefInvoiceStatuses Is Nothing) Then
                LoadRefInvoiceSts()
            End If

            Dim b As RefInvoiceStsCollection = m_RefInvoiceStatuses.GetClone()
            Dim t As New RefInvoiceStsCollection()

            Dim bao As New RefInvoiceSts()
            bao.Ref_Invoice_Sts_CD = "None"
            bao.Name_TX = "All Invoice Statuses"
            bao.ValidateAll()
            b.Insert(0, bao)

            Dim bao2 As New RefInvoiceSts()
            bao2.Ref_Invoice_Sts_CD = "ALLOPEN"
            bao2.Name_TX = "All Open Invoice Statuses"
            bao2.ValidateAll()
            b.Insert(0, bao2)

            Return b

        End SyncLock
    End Function
    ''' <summary>
    ''' Filters the cached clone in memory instead of querying again. With IncludeClose False it
    ''' drops both CLOSED and RESUMEATPOS, so it removes more than the other NoAll variants. With
    ''' True it returns the full clone.
    ''' </summary>
    Public Function GetRefInvoiceStatusesNoAll(ByVal IncludeClose As Boolean) As RefInvoiceStsCollection
        SyncLock (m_LockRefInvoiceStatuses)
            If (m_RefInvoiceStatuses Is Nothing) Then
                LoadRefInvoiceSts()
            End If


            Dim b As RefInvoiceStsCollection = m_RefInvoiceStatuses.GetClone()

            ' A new collection bound to the data manager receives the rows that pass the filter.
            ' The cached collection is never filtered in place.
            Dim bNew As New RefInvoiceStsCollection(Me.m_Datamanager)

            If IncludeClose = False Then

                For Each invb As RefInvoiceSts In b
                    If invb.Ref_Invoice_Sts_CD <> "CLOSED" AndAlso invb.Ref_Invoice_Sts_CD <> "RESUMEATPOS" Then
                        bNew.Add(invb)
                    End If
                Next
                Return bNew

            Else
                Return b
            End If


        End SyncLock
    End Function
    ''' <summary>
    ''' Adds the "None" all row to the clone and then copies every row except CLOSED into t. The
    ''' sentinel passes because its code is "None". RESUMEATPOS rows are kept here, unlike in
    ''' GetRefInvoiceStatusesNoAll(False).
    ''' </summary>
    Public Function GetRefInvoiceStatusesNoClosed() As RefInvoiceStsCollection
        SyncLock (m_LockRefInvoiceStatuses)
            If (m_RefInvoiceStatuses Is Nothing) Then
                LoadRefInvoiceSts()
            End If

            Dim b As RefInvoiceStsCollection = m_RefInvoiceStatuses.GetClone()
            Dim t As New RefInvoiceStsCollection()

            Dim bao As New RefInvoiceSts()
            bao.Ref_Invoice_Sts_CD = "None"
            bao.Name_TX = "All Invoice Statuses"
            bao.ValidateAll()
            b.Insert(0, bao)

            ' The sentinel is already at index 0 of b, so it keeps first place in t because Add
            ' preserves the order in which rows are visited.
            For Each item As RefInvoiceSts In b
                If item.Ref_Invoice_Sts_CD <> "CLOSED" Then
                    t.Add(item)
                End If
            Next

            Return t

        End SyncLock
    End Function

    ''' <summary>
    ''' Active lot statuses by name. The CLOSED criterion is added only when IncludeClose is False.
    ''' </summary>
    Public Function GetRefLotStatusesNoAll(ByVal IncludeClose As Boolean) As RefLotStsCollection
        Dim qof As New RefLotStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")

        If IncludeClose = False Then
            qof.Query.DataQuery.AddCriteria("Ref_Lot_Sts_CD", "CLOSED", GalriVik.DataqueryOps.NotEqual)
        End If
        qof.LoadDataUsingQuery()
        Return qof
    End Function

    ''' <summary>
    ''' Vendor invoice statuses with a leading all row, code "None".
    ''' </summary>
    Public Function GetRefVendorInvoiceStatuses() As RefVendorInvoiceStsCollection
        Dim qof As New RefVendorInvoiceStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefVendorInvoiceSts()
        bao.Ref_Vendor_Invoice_Sts_CD = "None"
        bao.Name_TX = "All Invoice Statuses"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    ''' <summary>
    ''' Same CLOSED exclusion rule as the other status NoAll getters, applied in the query.
    ''' </summary>
    Public Function GetRefVendorInvoiceStatusesNoAll(ByVal IncludeClose As Boolean) As RefVendorInvoiceStsCollection
        Dim qof As New RefVendorInvoiceStsCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        If IncludeClose = False Then
            qof.Query.DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", "CLOSED", GalriVik.DataqueryOps.NotEqual)
        End If
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Return qof
    End Function

    ''' <summary>
    ''' Active vendor invoice expense codes with an "All Vendor Invoice Expenses" row whose code is
    ''' "None".
    ''' </summary>
    Public Function GetRefVendorInvoiceExpenses() As RefVendorInvoiceExpenseCollection
        Dim qof As New RefVendorInvoiceExpenseCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefVendorInvoiceExpense()
        bao.Ref_Vendor_Invoice_Expense_CD = "None"
        bao.Name_TX = "All Vendor Invoice Expenses"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    ''' <summary>
    ''' Same query as GetRefVendorInvoiceExpenses without the sentinel.
    ''' </summary>
    Public Function GetRefVendorInvoiceExpensesNoAll() As RefVendorInvoiceExpenseCollection
        Dim qof As New RefVendorInvoiceExpenseCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Return qof
    End Function
#End Region

    ''' <summary>
    ''' For Item_ID of 0 or less, no query runs and the result holds only the "This Item" row.
    ''' Otherwise it holds that row followed by the active kit rows for that kit item, ordered by
    ''' item name.
    ''' </summary>
    Public Function GetOrderItems(ByVal Item_ID As Integer) As OrderKitCollection
        Dim qof As New OrderKitCollection(Me.m_DataManager)
        If Item_ID > 0 Then
            qof.Query.DataQuery.OrderBy = "Item_Name_TX"
            qof.Query.SetWhere_Activ_YN_Equals("Y")
            ' The kit item ID is passed to the query setter as a string through CStr, for example
            ' 42 becomes "42".
            qof.Query.SetWhere_Kit_Item_ID_Equals(CStr(Item_ID))
            qof.LoadDataUsingQuery()
        End If
        Dim bao As New OrderKit()
        ' The sentinel uses Item_ID 0, which cannot collide with a loaded row, because loading
        ' happens only for positive IDs.
        bao.Item_ID = 0
        bao.Item_Name_TX = "This Item"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function


    ''' <summary>
    ''' Active import layouts with an "All Import Layouts" row whose Import_ID is 0.
    ''' </summary>
    Public Function GetImportLayouts() As ImportCollection

        Dim qi As New ImportCollection(Me.m_DataManager)
        qi.Query.DataQuery.OrderBy = "Name_TX"
        qi.Query.SetWhere_Activ_YN_Equals("Y")
        qi.LoadDataUsingQuery()

        Dim i As New Import()
        i.Import_ID = 0
        i.Name_TX = "All Import Layouts"
        i.ValidateAll()
        qi.Insert(0, i)

        Return qi
    End Function
    ''' <summary>
    ''' Same query as GetImportLayouts, but the first row is "None" with Import_ID set to Nothing
    ''' rather than 0. The two sentinels differ in their ID as well as their label.
    ''' </summary>
    Public Function GetImportLayoutsNone() As ImportCollection

        Dim qi As New ImportCollection(Me.m_DataManager)
        qi.Query.DataQuery.OrderBy = "Name_TX"
        qi.Query.SetWhere_Activ_YN_Equals("Y")
        qi.LoadDataUsingQuery()

        Dim i As New Import()
        i.Import_ID = Nothing
        i.Name_TX = "None"
        i.ValidateAll()
        qi.Insert(0, i)

        Return qi
    End Function
    Public Function GetImportLayoutsNoAll() As ImportCollection
        Dim qi As New ImportCollection(Me.m_DataManager)
        qi.Query.DataQuery.OrderBy = "Name_TX"
        qi.Query.SetWhere_Activ_YN_Equals("Y")
        qi.LoadDataUsingQuery()

        Return qi
    End Function
    ''' <summary>
    ''' Import types keyed by code, with an all row whose code is "None".
    ''' </summary>
    Public Function GetRefImportTypes() As RefImportTypeCollection

        Dim qof As New RefImportTypeCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefImportType()
        bao.Ref_Import_Type_CD = "None"
        bao.Name_TX = "All Import Types"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    Public Function GetRefImportTypesNoAll() As RefImportTypeCollection
        Dim qof As New RefImportTypeCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Return qof
    End Function


    ''' <summary>
    ''' Address types with an all row whose code is "None". Unlike GetRefAddressTypesNoAll, PRIMARY
    ''' is not excluded here.
    ''' </summary>
    Public Function GetRefAddressTypes() As RefAddressCollection

        Dim qof As New RefAddressCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New RefAddress()
        bao.Ref_Address_CD = "None"
        bao.Name_TX = "All Address Types"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    ''' <summary>
    ''' Always leaves out the PRIMARY address code. Vendor True loads only address types flagged Y
    ''' as vendor types, and False loads only those flagged N, so the two calls return disjoint
    ''' sets.
    ''' </summary>
    Public Function GetRefAddressTypesNoAll(ByVal Vendor As Boolean) As RefAddressCollection
        Dim qof As New RefAddressCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.DataQuery.AddCriteria("Ref_Address_CD", "PRIMARY", GalriVik.DataqueryOps.NotEqual)
        If Vendor = True Then
            qof.Query.SetWhere_Vendor_Address_Type_YN_Equals("Y")
        Else
            qof.Query.SetWhere_Vendor_Address_Type_YN_Equals("N")
        End If

        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Return qof
    End Function


    ''' <summary>
    ''' Active account sets with an "All Account Sets" row whose Account_Set_ID is Nothing.
    ''' </summary>
    Public Function GetAccountSets() As AccountSetCollection

        Dim qof As New AccountSetCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New AccountSet()
        bao.Account_Set_ID = Nothing
        bao.Name_TX = "All Account Sets"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    Public Function GetAccountSetsNoAll() As AccountSetCollection
        Dim qof As New AccountSetCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Return qof
    End Function


    ''' <summary>
    ''' Active accounting items with an "All Accounting Items" row whose Accounting_Item_ID is
    ''' Nothing.
    ''' </summary>
    Public Function GetAccountItems() As AccountingItemCollection

        Dim qof As New AccountingItemCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New AccountingItem()
        bao.Accounting_Item_ID = Nothing
        bao.Name_TX = "All Accounting Items"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function
    ''' <summary>
    ''' Identical to GetAccountItems except for the label "No Accounting Items". Both sentinels
    ''' carry a Nothing ID, so a caller can tell them apart only by Name_TX.
    ''' </summary>
    Public Function GetAccountItemsNone() As AccountingItemCollection

        Dim qof As New AccountingItemCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Dim bao As New AccountingItem()
        bao.Accounting_Item_ID = Nothing
        bao.Name_TX = "No Accounting Items"
        bao.ValidateAll()
        qof.Insert(0, bao)

        Return qof
    End Function

    ''' <summary>
    ''' Same active, name-ordered query with no sentinel row.
    ''' </summary>
    Public Function GetAccountItemsNoAll() As AccountingItemCollection
        Dim qof As New AccountingItemCollection(Me.m_DataManager)
        qof.Query.DataQuery.OrderBy = "Name_TX"
        qof.Query.SetWhere_Activ_YN_Equals("Y")
        qof.LoadDataUsingQuery()
        Return qof
    End Function

End Class
