' Refreshes the cached list-of-value collections held by BoLov: departments, categories,
' subcategories, stores, manufacturers, vendors, colors and units. Each Reload method takes the
' cached collection's GetClone result and loads rows from the database, filtered to those modified
' after m_CacheUpdateTime unless forced. It then merges them by ID. A matched entry is replaced at
' its old index or dropped, and an unmatched active entry is appended. The merged list is assigned
' back to the field under that list's lock object. When a cache is still Nothing, the method runs
' the matching full Load method under the same lock instead of merging.
Imports GalriVik
Imports PosCommon

Partial Public Class BoLov

    ''' <summary>
    ''' Refreshes departments, then categories, then subcategories, one after another. Passing force
    ''' as True removes the modification-date filter, so every row is re-read and merged. Cached
    ''' entries with no matching row returned are still left in place.
    ''' </summary>
    Public Sub ReloadDepts(force As Boolean)
        If (Me.m_Dept IsNot Nothing) Then
            ' The merge works on dbList. m_Dept is only reassigned at the end under m_LockDepts,
            ' so the loop below runs without holding the lock.
            Dim dbList As DeptCollection = Me.m_Dept.GetClone
            Dim AppDepts As New DeptCollection(Me.m_Datamanager)
            ' Ordering by name only decides the order of newly appended departments. Updated ones
            ' keep their cached index. For example, with cache [A(1), B(2)] and changed rows B'(2)
            ' and C(3), the result is [A, B', C].
            AppDepts.Query.DataQuery.OrderBy = "Name_TX"

            If (Not force) Then
                ' In incremental mode only rows whose Mod_DT is later than m_CacheUpdateTime are
                ' loaded. m_CacheUpdateTime is not changed anywhere in this class part.
                AppDepts.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)
            End If

            AppDepts.LoadDataUsingQuery()

            If AppDepts.Count > 0 Then
                For Each dept As Dept In AppDepts
                    Dim tempDept As Dept = dept

                    Dim delList As Dept = Nothing
                    ' Matches by Dept_ID. If the cache held two entries with the same ID, only the
                    ' first would be replaced.
                    Dim existing As IEnumerable(Of Dept) = (From s As Dept In dbList _
                                                            Where s.Dept_ID = tempDept.Dept_ID Select s)
                    ' The query is evaluated against dbList here and at existing(0), both before
                    ' RemoveAt, so it still sees the old entry.
                    If existing IsNot Nothing AndAlso existing.Count > 0 Then

                        delList = existing(0)
                        Dim intdlist As Integer = 0

                        ' The old entry is removed first and the new one is reinserted at the same
                        ' index. An edited department therefore keeps its position, while one that
                        ' turned inactive or is no longer permitted simply disappears. For
                        ' example, [A, B, C] with B now inactive becomes [A, C].
                        intdlist = dbList.IndexOf(delList)
                        dbList.RemoveAt(intdlist)

                        If (tempDept.Activ_YN = "Y") Then
                            ' A department is shown only if the user has READ on the
                            ' per-department key "Dept" plus its current name and ID, or READ on
                            ' frmViewAllDept. Because the current name is used, a renamed
                            ' department is checked under its new name.
                            If Me.m_Datamanager.AppSecurity.IsUserValidForDept("Dept" & tempDept.Name_TX, DB_Ref_User_Action_CD.READ, tempDept.Dept_ID) = True OrElse Me.m_Datamanager.AppSecurity.IsUserValid("frmViewAllDept", DB_Ref_User_Action_CD.READ) = True Then
                                dbList.Insert(intdlist, tempDept)
                            End If
                        End If

                    Else
                        If (tempDept.Activ_YN = "Y") Then
                            If Me.m_Datamanager.AppSecurity.IsUserValidForDept("Dept" & tempDept.Name_TX, DB_Ref_User_Action_CD.READ, tempDept.Dept_ID) = True OrElse Me.m_Datamanager.AppSecurity.IsUserValid("frmViewAllDept", DB_Ref_User_Action_CD.READ) = True Then
                                ' Inserting at Count appends the new department after all cached
                                ' ones.
                                dbList.Insert(dbList.Count, tempDept)
                            End If
                        End If
                    End If
                Next
            End If

            ' Only the reference swap is locked. Readers see either the old list or the fully
            ' merged one.
            SyncLock Me.m_LockDepts
                Me.m_Dept = dbList
            End SyncLock

        Else
            ' No cache exists yet, so force makes no difference and the full department load runs
            ' while holding the lock.
            SyncLock Me.m_LockDepts
                LoadDepts()
            End SyncLock
        End If

        ' Categories use the same replace, drop or append merge as departments, but with no
        ' permission check; only the active flag decides.
        If (Me.m_Categories IsNot Nothing) Then
            Dim dbList As CategoryCollection = Me.m_Categories.GetClone
            Dim AppCategories As New CategoryCollection(Me.m_Datamanager)

            If (Not force) Then
                AppCategories.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)
            End If

            ' The filter is set before the order here, the reverse of departments. Both are query
            ' settings, so the sequence does not change the result.
            AppCategories.Query.DataQuery.OrderBy = "Name_TX"

            AppCategories.LoadDataUsingQuery()

            If AppCategories.Count > 0 Then
                For Each cat As Category In AppCategories
                    Dim tempCategory As Category = cat

                    Dim delList As Category = Nothing
                    Dim existing As IEnumerable(Of Category) = (From s As Category In dbList _
                                                            Where s.Category_ID = tempCategory.Category_ID Select s)
                    If existing IsNot Nothing AndAlso existing.Count > 0 Then

                        delList = existing(0)
                        Dim intdlist As Integer = 0

                        intdlist = dbList.IndexOf(delList)
                        ' Removing before reinserting keeps the index stable. An inactive category
                        ' is left out rather than kept in an old state.
                        dbList.RemoveAt(intdlist)

                        If (tempCategory.Activ_YN = "Y") Then
                            dbList.Insert(intdlist, tempCategory)
                        End If

                    Else
                        ' An active category not yet cached is appended at the end.
                        If (tempCategory.Activ_YN = "Y") Then
                            dbList.Insert(dbList.Count, tempCategory)
                        End If
                    End If
                Next
            End If

            ' Categories are published under m_LockDepts, the same lock object used for
            ' departments and subcategories.
            SyncLock Me.m_LockDepts
                Me.m_Categories = dbList
            End SyncLock

        Else
            SyncLock Me.m_LockDepts
                LoadCategories()
            End SyncLock
        End If

        If (Me.m_SubCategories IsNot Nothing) Then
            Dim dbList As SubCategoryCollection = Me.m_SubCategories.GetClone
            Dim AppSubCategories As New SubCategoryCollection(Me.m_Datamanager)

            If (Not force) Then
                AppSubCategories.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)
            End If

            ' Rows with a Sub_Category_ID of 0 are excluded from the query. They are never merged
            ' in, though this does not remove such an entry already in the cache.
            AppSubCategories.Query.DataQuery.AddCriteria("Sub_Category_ID", 0, DataqueryOps.NotEqual)

            AppSubCategories.Query.DataQuery.OrderBy = "Name_TX"

            AppSubCategories.LoadDataUsingQuery()

            If AppSubCategories.Count > 0 Then
                For Each subcat As SubCategory In AppSubCategories
                    Dim tempSubCategory As SubCategory = subcat

                    Dim delList As SubCategory = Nothing
                    Dim existing As IEnumerable(Of SubCategory) = (From s As SubCategory In dbList _
                                                            Where s.Sub_Category_ID = tempSubCategory.Sub_Category_ID Select s)
                    If existing IsNot Nothing AndAlso existing.Count > 0 Then

                        delList = existing(0)
                        Dim intdlist As Integer = 0

                        intdlist = dbList.IndexOf(delList)
                        dbList.RemoveAt(intdlist)

                        If (tempSubCategory.Activ_YN = "Y") Then
                            ' The replacement takes the removed entry's index, so the subcategory
                            ' order in the cache stays as it was apart from drops and appends.
                            dbList.Insert(intdlist, tempSubCategory)
                        End If

                    Else
                        If (tempSubCategory.Activ_YN = "Y") Then
                            dbList.Insert(dbList.Count, tempSubCategory)
                        End If
                    End If
                Next
            End If

            SyncLock Me.m_LockDepts
                Me.m_SubCategories = dbList
            End SyncLock

        Else
            SyncLock Me.m_LockDepts
                LoadSubCategories()
            End SyncLock
        End If


    End Sub

    ''' <summary>
    ''' Merges changed store rows into m_Stores. force skips the modification-date filter as in
    ''' ReloadDepts.
    ''' </summary>
    Public Sub ReloadRefStores(force As Boolean)
        If (Me.m_Stores IsNot Nothing) Then
            Dim dbList As RefStoreCollection = Me.m_Stores.GetClone
            Dim AppStores As New RefStoreCollection(Me.m_Datamanager)

            If (Not force) Then
                AppStores.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)
            End If

            ' No OrderBy is set, so new stores are appended in whatever order the query returns
            ' them.
            AppStores.LoadDataUsingQuery()

            If AppStores.Count > 0 Then
                ' Computed once per reload because it does not depend on the individual store. It
                ' grants visibility of every active store to users allowed to create stores.
                Dim canCreateStores As Boolean = Me.m_Datamanager.AppSecurity.IsUserValid("frmCreateStore", DB_Ref_User_Action_CD.WRITE)

                For Each dbStr As RefStore In AppStores
                    Dim tempstr As RefStore = dbStr

                    ' Activity is read through DbYnHelper.FromYN here rather than the literal "Y"
                    ' comparison used for the other lists.
                    Dim activeStr As Boolean = DbYnHelper.FromYN(tempstr.Activ_YN)
                    ' Per-store visibility uses READ on the key "Store" plus the store's current
                    ' name.
                    Dim canViewStore As Boolean = Me.m_Datamanager.AppSecurity.IsUserValid("Store" & tempstr.Name_TX, DB_Ref_User_Action_CD.READ)

                    Dim existing As IEnumerable(Of RefStore) = (From s As RefStore In dbList _
                                                            Where s.Store_ID = tempstr.Store_ID Select s)
                    If existing IsNot Nothing AndAlso existing.Count > 0 Then
                        Dim delList As RefStore = existing(0)
                        Dim intdlist As Integer = 0

                        intdlist = dbList.IndexOf(delList)
                        dbList.RemoveAt(intdlist)
                        ' The store is reinserted only when it is active and the user can either
                        ' view it or create stores. Otherwise it drops out of the cache.
                        If canViewStore OrElse canCreateStores Then
                            If activeStr Then
                                dbList.Insert(intdlist, tempstr)
                            End If
                        End If
                    Else
                        If canViewStore OrElse canCreateStores Then
                            If activeStr Then
                                dbList.Insert(dbList.Count, tempstr)
                            End If
                        End If
                    End If
                Next
            End If

            SyncLock Me.m_LockStores
                Me.m_Stores = dbList
            End SyncLock
        Else
            SyncLock Me.m_LockStores
                LoadStores()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Manufacturers have no force option, so only rows modified after m_CacheUpdateTime are
    ''' merged.
    ''' </summary>
    Public Sub ReloadMfgs()
        If (Me.m_Mfgs IsNot Nothing) Then
            Dim dbList As V_Mfg_LovCollection = Me.m_Mfgs.GetClone
            Dim AppMfgs As New V_Mfg_LovCollection(Me.m_Datamanager)

            AppMfgs.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)

            AppMfgs.LoadDataUsingQuery()

            If AppMfgs.Count > 0 Then
                For Each mfg As V_Mfg_Lov In AppMfgs
                    Dim tempmfg As V_Mfg_Lov = mfg

                    Dim delList As V_Mfg_Lov = Nothing
                    ' Manufacturer entries are matched on Vendor_ID, so that field acts as their
                    ' key in this cache.
                    Dim existing As IEnumerable(Of V_Mfg_Lov) = (From s As V_Mfg_Lov In dbList _
                                                            Where s.Vendor_ID = tempmfg.Vendor_ID Select s)
                    If existing IsNot Nothing AndAlso existing.Count > 0 Then

                        delList = existing(0)
                        Dim intdlist As Integer = 0

                        intdlist = dbList.IndexOf(delList)
                        dbList.RemoveAt(intdlist)

                        If (tempmfg.Activ_YN = "Y") Then
                            ' A changed active manufacturer takes its predecessor's index. An
                            ' inactive one is removed and not re-added.
                            dbList.Insert(intdlist, tempmfg)
                        End If

                    ElseIf tempmfg.Activ_YN = "Y" Then
                        ' An active manufacturer not yet cached is appended at the end.
                        dbList.Insert(dbList.Count, tempmfg)
                    End If
                Next
            End If
            ' Manufacturers have their own lock object, m_LockMfgs, separate from the vendor lock.
            SyncLock Me.m_LockMfgs
                Me.m_Mfgs = dbList
            End SyncLock
        Else
            SyncLock Me.m_LockMfgs
                LoadMfgs()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Vendors follow the manufacturer pattern, with an incremental load only and entries matched
    ''' on Vendor_ID.
    ''' </summary>
    Public Sub ReloadVVendorLOVs()
        If (Me.m_Vendors IsNot Nothing) Then
            Dim dbList As V_Vendor_LOVCollection = Me.m_Vendors.GetClone
            Dim AppVendors As New V_Vendor_LOVCollection(Me.m_Datamanager)

            AppVendors.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)

            AppVendors.LoadDataUsingQuery()

            If AppVendors.Count > 0 Then
                For Each vendor As V_Vendor_LOV In AppVendors
                    Dim tempvendor As V_Vendor_LOV = vendor

                    Dim delList As V_Vendor_LOV = Nothing
                    Dim existing As IEnumerable(Of V_Vendor_LOV) = (From s As V_Vendor_LOV In dbList _
                                                            Where s.Vendor_ID = tempvendor.Vendor_ID Select s)
                    If existing IsNot Nothing AndAlso existing.Count > 0 Then

                        delList = existing(0)
                        Dim intdlist As Integer = 0

                        intdlist = dbList.IndexOf(delList)
                        dbList.RemoveAt(intdlist)

                        If (tempvendor.Activ_YN = "Y") Then
                            ' A changed active vendor replaces the old entry in place, keeping the
                            ' list order.
                            dbList.Insert(intdlist, tempvendor)
                        End If

                    ElseIf tempvendor.Activ_YN = "Y" Then
                        ' An active vendor not yet cached is appended at the end.
                        dbList.Insert(dbList.Count, tempvendor)
                    End If
                Next
            End If

            ' The merged vendor list is published under m_LockVendors.
            SyncLock Me.m_LockVendors
                Me.m_Vendors = dbList
            End SyncLock
        Else
            SyncLock Me.m_LockVendors
                LoadVendors()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Colors are merged incrementally by Color_ID, with the active flag as the only filter.
    ''' </summary>
    Public Sub ReloadColors()
        If (Me.m_Colors IsNot Nothing) Then
            Dim dbList As ColorCollection = Me.m_Colors.GetClone
            Dim Appcolors As New ColorCollection(Me.m_Datamanager)

            Appcolors.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)

            Appcolors.LoadDataUsingQuery()

            If Appcolors.Count > 0 Then
                For Each lov As Color In Appcolors
                    Dim templovColors As Color = lov

                    Dim delList As Color = Nothing
                    Dim existing As IEnumerable(Of Color) = (From s As Color In dbList _
                                                            Where s.Color_ID = templovColors.Color_ID Select s)
                    If existing IsNot Nothing AndAlso existing.Count > 0 Then

                        delList = existing(0)
                        Dim intdlist As Integer = 0

                        intdlist = dbList.IndexOf(delList)
                        dbList.RemoveAt(intdlist)

                        If (templovColors.Activ_YN = "Y") Then
                            ' A changed active color replaces the old entry at its index. An
                            ' inactive one is removed.
                            dbList.Insert(intdlist, templovColors)
                        End If

                    ElseIf templovColors.Activ_YN = "Y" Then
                        ' An active colour not yet cached is appended at the end.
                        dbList.Insert(dbList.Count, templovColors)
                    End If
                Next
            End If

            ' The merged color list is published under m_LockColors.
            SyncLock Me.m_LockColors
                Me.m_Colors = dbList
            End SyncLock
        Else
            SyncLock Me.m_LockColors
                LoadColors()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Units are merged by Unit_ID into m_UnitTypes, using the same incremental merge.
    ''' </summary>
    Public Sub ReloadRefUnits()
        If (Me.m_UnitTypes IsNot Nothing) Then
            Dim dbList As RefUnitCollection = Me.m_UnitTypes.GetClone
            Dim AppUnittypes As New RefUnitCollection(Me.m_Datamanager)

            AppUnittypes.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)

            AppUnittypes.LoadDataUsingQuery()

            If AppUnittypes.Count > 0 Then
                For Each lglovUnittypes As RefUnit In AppUnittypes
                    Dim templglovUnittypes As RefUnit = lglovUnittypes

                    Dim delList As RefUnit = Nothing
                    Dim existing As IEnumerable(Of RefUnit) = (From s As RefUnit In dbList _
                                                            Where s.Unit_ID = templglovUnittypes.Unit_ID Select s)
                    If existing IsNot Nothing AndAlso existing.Count > 0 Then

                        delList = existing(0)
                        Dim intdlist As Integer = 0

                        intdlist = dbList.IndexOf(delList)
                        dbList.RemoveAt(intdlist)

                        If (templglovUnittypes.Activ_YN = "Y") Then
                            ' A changed active unit replaces the old entry at its index. An
                            ' inactive one is removed.
                            dbList.Insert(intdlist, templglovUnittypes)
                        End If

                    ElseIf templglovUnittypes.Activ_YN = "Y" Then
                        ' An active unit not yet cached is appended at the end.
                        dbList.Insert(dbList.Count, templglovUnittypes)
                    End If
                Next
            End If
            ' The merged units are published under m_LockUnitTypes.
            SyncLock Me.m_LockUnitTypes
                Me.m_UnitTypes = dbList
            End SyncLock
        Else
            ' With no unit cache yet, the full LoadUnitTypes runs while holding the lock.
            SyncLock Me.m_LockUnitTypes
                LoadUnitTypes()
            End SyncLock
        End If
    End Sub
End Class
