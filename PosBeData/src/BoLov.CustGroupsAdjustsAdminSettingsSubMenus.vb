' Keeps four in-memory lookup caches on BoLov (customer groups, adjustment reasons, POS admin
' settings and sub menu headers), each guarded by its own lock object. A private Load method fills
' a cache with active rows ordered by Name_TX. Public Get methods load on first use and always
' return a clone, sometimes with a key-0 placeholder row at the top. Reload methods merge rows
' changed since m_CacheUpdateTime into a clone of the cache and then swap the field reference
' under the lock. The four sections follow the same pattern and differ only in key field, labels
' and a few filtering details.
Imports GalriVik

Partial Public Class BoLov

#Region " Local Cache Cust Group Selectoin "

    ''' <summary>
    ''' Refreshes the customer group cache by merging only changed rows, not by reloading
    ''' everything. The merge works on a clone outside the lock, so readers in the Get methods keep
    ''' seeing the old collection until the single reference swap below. If nothing is cached yet,
    ''' it does a full load instead.
    ''' </summary>
    Public Sub ReloadCustGroups()

        If m_CustGroups IsNot Nothing Then

            ' Edits go to this copy so the shared collection is never changed in place while other
            ' threads may be cloning or enumerating it.
            Dim _CustGroupsClone As CustGroupCollection = m_CustGroups.GetClone
            Dim _ReloadedData As New CustGroupCollection(m_Datamanager)
            ' No Activ_YN filter here, so rows deactivated since the last update also come back
            ' and can remove their cached entry.
            _ReloadedData.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            _ReloadedData.LoadDataUsingQuery()


            If _ReloadedData.Count > 0 Then
                For Each _CustGroup As CustGroup In _ReloadedData
                    Dim _NewCustGroup As CustGroup = _CustGroup

                    Dim _SelAll As CustGroup = Nothing
                    ' Matches by Cust_Group_ID against the working clone. Only the first match is
                    ' replaced, so each changed row affects at most one cached entry.
                    Dim _NonAll As IEnumerable(Of CustGroup) = (From _CustGroup_ As CustGroup In _CustGroupsClone Where _CustGroup_.Cust_Group_ID = _NewCustGroup.Cust_Group_ID).Select(Function(s) s)
                    If _NonAll IsNot Nothing AndAlso _NonAll.Count > 0 Then
                        _SelAll = _NonAll.ElementAtOrDefault(0)
                        Dim _Index As Integer = 0
                        ' The row is replaced at its old position to keep order. For example, with
                        ' cached [A(1), B(2), C(3)] and a changed B at index 1: B is removed, and
                        ' if B is active the new B goes back in at index 1, giving [A, B', C]. If
                        ' B is inactive the result is [A, C].
                        _Index = _CustGroupsClone.IndexOf(_SelAll)
                        _CustGroupsClone.RemoveAt(_Index)
                        If _NewCustGroup.Activ_YN = "Y" Then
                            _CustGroupsClone.Insert(_Index, _NewCustGroup)
                        End If
                    Else
                        ' Active rows not yet cached go to the end, so the list stays unsorted by
                        ' Name_TX until a full load.
                        If _NewCustGroup.Activ_YN = "Y" Then
                            _CustGroupsClone.Insert(_CustGroupsClone.Count, _NewCustGroup)
                        End If
                    End If
                Next
            End If
            ' Only the reference assignment is locked, so a Get call sees either the whole old
            ' cache or the whole merged one.
            SyncLock (m_LockCustGroups)
                m_CustGroups = _CustGroupsClone
            End SyncLock
        Else
            ' The first reload with no cache falls back to a full load of active rows while
            ' holding the lock.
            SyncLock (m_LockCustGroups)
                LoadCustGroups()
            End SyncLock
        End If

    End Sub

    ''' <summary>
    ''' Replaces the cache with all active rows sorted by Name_TX. It takes no lock itself, so every
    ''' caller in this file calls it while holding m_LockCustGroups.
    ''' </summary>
    Private Sub LoadCustGroups()
        Dim _CustGroups As New CustGroupCollection(m_Datamanager)

        With _CustGroups

            .Query.SetWhere_Activ_YN_Equals("Y")
            .Query.DataQuery.OrderBy = "Name_TX"
            .LoadDataUsingQuery()

            m_CustGroups = _CustGroups

        End With
    End Sub

    ''' <summary>
    ''' Returns a clone so the caller can add or remove items without changing the shared cache.
    ''' </summary>
    Public Function GetCustGroupsNoAll() As CustGroupCollection

        SyncLock (m_LockCustGroups)
            If m_CustGroups Is Nothing Then
                LoadCustGroups()
            End If
            Return m_CustGroups.GetClone
        End SyncLock

    End Function
    ''' <summary>
    ''' Adds an "All Groups" entry with ID 0 at index 0 of a clone for selection lists. The
    ''' placeholder never enters the cache, so later merges and other Get calls do not see it.
    ''' </summary>
    Public Function GetCustGroupsWithAll() As CustGroupCollection

        SyncLock (m_LockCustGroups)
            If m_CustGroups Is Nothing Then
                LoadCustGroups()
            End If

            Dim _CustGroupsClone As CustGroupCollection = m_CustGroups.GetClone

            ' Insert all Cust groups at item 0 in the collection
            Dim _SelAll As New CustGroup
            _SelAll.Cust_Group_ID = 0
            _SelAll.Name_TX = "All Groups"
            _SelAll.ValidateAll()
            _CustGroupsClone.Insert(0, _SelAll)

            Return _CustGroupsClone
        End SyncLock

    End Function

    ''' <summary>
    ''' Same as the "All" variant but labels the ID 0 entry "None", for lists where choosing no
    ''' group is allowed.
    ''' </summary>
    Public Function GetCustGroupsNone() As CustGroupCollection

        SyncLock (m_LockCustGroups)
            If m_CustGroups Is Nothing Then
                LoadCustGroups()
            End If

            Dim _CustGroupsClone As CustGroupCollection = m_CustGroups.GetClone

            Dim _Dimension1 As New CustGroup
            _Dimension1.Cust_Group_ID = 0
            _Dimension1.Name_TX = "None"
            _Dimension1.ValidateAll()
            _CustGroupsClone.Insert(0, _Dimension1)

            Return _CustGroupsClone
        End SyncLock

    End Function

    ''' <summary>
    ''' Filters the cached groups by Cust_ID without cloning them. The new collection holds the same
    ''' objects as the cache. An empty cache returns an empty collection at once, and an ID with no
    ''' matches also gives an empty collection.
    ''' </summary>
    Public Function GetCustGroupsByCustomer(ByVal custId As Integer) As CustGroupCollection
        SyncLock (m_LockCustGroups)
            If m_CustGroups Is Nothing Then LoadCustGroups()

            Dim _temp As New CustGroupCollection(m_Datamanager)
            If m_CustGroups.Count = 0 Then Return _temp

            For Each _CustGroup As CustGroup In m_CustGroups
                If _CustGroup.Cust_ID = custId Then
                    _temp.Add(_CustGroup)
                End If
            Next
            Return _temp

        End SyncLock
    End Function
#End Region

#Region " Local Cache Ref Adjusts Selection "

    ''' <summary>
    ''' Same merge-on-clone pattern as the customer groups, keyed on Ref_Adjust_CD and guarded by
    ''' m_LockRefAdjusts.
    ''' </summary>
    Public Sub ReloadRefAdjusts()

        If m_RefAdjusts IsNot Nothing Then

            Dim _RefAdjustsClone As RefAdjustCollection = m_RefAdjusts.GetClone
            Dim _ReloadedData As New RefAdjustCollection(m_Datamanager)
            _ReloadedData.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            _ReloadedData.LoadDataUsingQuery()


            If _ReloadedData.Count > 0 Then
                For Each _RefAdjust As RefAdjust In _ReloadedData
                    Dim _NewRefAdjust As RefAdjust = _RefAdjust

                    Dim _SelAll As RefAdjust = Nothing
                    ' Matches cached reasons by Ref_Adjust_CD, and only the first match is
                    ' replaced in place.
                    Dim _NonAll As IEnumerable(Of RefAdjust) = (From _RefAdjust_ As RefAdjust In _RefAdjustsClone Where _RefAdjust_.Ref_Adjust_CD = _NewRefAdjust.Ref_Adjust_CD).Select(Function(s) s)
                    If _NonAll IsNot Nothing AndAlso _NonAll.Count > 0 Then
                        _SelAll = _NonAll.ElementAtOrDefault(0)
                        Dim _Index As Integer = 0
                        _Index = _RefAdjustsClone.IndexOf(_SelAll)
                        _RefAdjustsClone.RemoveAt(_Index)
                        If _NewRefAdjust.Activ_YN = "Y" Then
                            _RefAdjustsClone.Insert(_Index, _NewRefAdjust)
                        End If
                    Else
                        ' Unlike the customer group merge, unmatched rows are appended without
                        ' checking Activ_YN. The cache can therefore hold inactive reasons until
                        ' the next full load.
                        _RefAdjustsClone.Insert(_RefAdjustsClone.Count, _NewRefAdjust)
                    End If
                Next
            End If
            SyncLock (m_LockRefAdjusts)
                m_RefAdjusts = _RefAdjustsClone
            End SyncLock
        Else
            SyncLock (m_LockRefAdjusts)
                LoadRefAdjusts()
            End SyncLock
        End If

    End Sub

    ''' <summary>
    ''' Full load of active adjustment reasons ordered by Name_TX. Callers hold m_LockRefAdjusts.
    ''' </summary>
    Private Sub LoadRefAdjusts()
        Dim _RefAdjusts As New RefAdjustCollection(m_Datamanager)

        With _RefAdjusts

            .Query.SetWhere_Activ_YN_Equals("Y")
            .Query.DataQuery.OrderBy = "Name_TX"
            .LoadDataUsingQuery()

            m_RefAdjusts = _RefAdjusts

        End With
    End Sub

    Public Function GetRefAdjustsNoAll() As RefAdjustCollection

        SyncLock (m_LockRefAdjusts)
            If m_RefAdjusts Is Nothing Then
                LoadRefAdjusts()
            End If
            Return m_RefAdjusts.GetClone
        End SyncLock

    End Function
    ''' <summary>
    ''' Puts "All Adjustment Reasons" with code 0 at the top of a clone, leaving the cache
    ''' unchanged.
    ''' </summary>
    Public Function GetRefAdjustsWithAll() As RefAdjustCollection

        SyncLock (m_LockRefAdjusts)
            If m_RefAdjusts Is Nothing Then
                LoadRefAdjusts()
            End If

            Dim _RefAdjustsClone As RefAdjustCollection = m_RefAdjusts.GetClone

            Dim _SelAll As New RefAdjust
            _SelAll.Ref_Adjust_CD = 0
            _SelAll.Name_TX = "All Adjustment Reasons"
            _SelAll.ValidateAll()
            _RefAdjustsClone.Insert(0, _SelAll)

            Return _RefAdjustsClone
        End SyncLock

    End Function

    ''' <summary>
    ''' Puts a "None" entry with code 0 at the top of a clone, for optional selections.
    ''' </summary>
    Public Function GetRefAdjustsNone() As RefAdjustCollection

        SyncLock (m_LockRefAdjusts)
            If m_RefAdjusts Is Nothing Then
                LoadRefAdjusts()
            End If

            Dim _RefAdjustsClone As RefAdjustCollection = m_RefAdjusts.GetClone

            Dim _Dimension1 As New RefAdjust
            _Dimension1.Ref_Adjust_CD = 0
            _Dimension1.Name_TX = "None"
            _Dimension1.ValidateAll()
            _RefAdjustsClone.Insert(0, _Dimension1)

            Return _RefAdjustsClone
        End SyncLock

    End Function

#End Region

#Region " Local Cache POS Admin Setting Selection "

    ''' <summary>
    ''' Merges POS admin settings changed since m_CacheUpdateTime into a clone, keyed on Setting_ID,
    ''' then swaps it in under m_LockPosAdminSettings. With no cache yet, it performs a full load.
    ''' </summary>
    Public Sub ReloadPosAdminSettings()

        If m_PosAdminSettings IsNot Nothing Then

            Dim _PosAdminSettingsClone As PosAdminSettingCollection = m_PosAdminSettings.GetClone
            Dim _ReloadedData As New PosAdminSettingCollection(m_Datamanager)
            _ReloadedData.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            _ReloadedData.LoadDataUsingQuery()


            If _ReloadedData.Count > 0 Then
                For Each _PosAdminSetting As PosAdminSetting In _ReloadedData
                    Dim _NewPosAdminSetting As PosAdminSetting = _PosAdminSetting

                    Dim _SelAll As PosAdminSetting = Nothing
                    ' Looks up the cached setting with the same Setting_ID. A match is replaced at
                    ' its index, or dropped if the changed row is inactive.
                    Dim _NonAll As IEnumerable(Of PosAdminSetting) = (From _PosAdminSetting_ As PosAdminSetting In _PosAdminSettingsClone Where _PosAdminSetting_.Setting_ID = _NewPosAdminSetting.Setting_ID).Select(Function(s) s)
                    If _NonAll IsNot Nothing AndAlso _NonAll.Count > 0 Then
                        _SelAll = _NonAll.ElementAtOrDefault(0)
                        Dim _Index As Integer = 0
                        _Index = _PosAdminSettingsClone.IndexOf(_SelAll)
                        _PosAdminSettingsClone.RemoveAt(_Index)
                        If _NewPosAdminSetting.Activ_YN = "Y" Then
                            _PosAdminSettingsClone.Insert(_Index, _NewPosAdminSetting)
                        End If
                    Else
                        ' New settings go to the end whatever their Activ_YN, so order by Name_TX
                        ' only holds after a full load.
                        _PosAdminSettingsClone.Insert(_PosAdminSettingsClone.Count, _NewPosAdminSetting)
                    End If
                Next
            End If
            SyncLock (m_LockPosAdminSettings)
                m_PosAdminSettings = _PosAdminSettingsClone
            End SyncLock
        Else
            SyncLock (m_LockPosAdminSettings)
                LoadPosAdminSettings()
            End SyncLock
        End If

    End Sub

    ''' <summary>
    ''' Full load of active settings ordered by Name_TX. Callers hold m_LockPosAdminSettings.
    ''' </summary>
    Private Sub LoadPosAdminSettings()
        Dim _PosAdminSettings As New PosAdminSettingCollection(m_Datamanager)

        With _PosAdminSettings

            .Query.SetWhere_Activ_YN_Equals("Y")
            .Query.DataQuery.OrderBy = "Name_TX"
            .LoadDataUsingQuery()

            m_PosAdminSettings = _PosAdminSettings

        End With
    End Sub

    ''' <summary>
    ''' Lazily loads the cache and returns a clone so callers cannot change the shared list.
    ''' </summary>
    Public Function GetPosAdminSettingsNoAll() As PosAdminSettingCollection

        SyncLock (m_LockPosAdminSettings)
            If m_PosAdminSettings Is Nothing Then
                LoadPosAdminSettings()
            End If
            Return m_PosAdminSettings.GetClone
        End SyncLock

    End Function
    ''' <summary>
    ''' Puts "All POS Settings" with Setting_ID 0 at the top of a clone.
    ''' </summary>
    Public Function GetPosAdminSettingsWithAll() As PosAdminSettingCollection

        SyncLock (m_LockPosAdminSettings)
            If m_PosAdminSettings Is Nothing Then
                LoadPosAdminSettings()
            End If

            Dim _PosAdminSettingsClone As PosAdminSettingCollection = m_PosAdminSettings.GetClone

            Dim _SelAll As New PosAdminSetting
            _SelAll.Setting_ID = 0
            _SelAll.Name_TX = "All POS Settings"
            _SelAll.ValidateAll()
            _PosAdminSettingsClone.Insert(0, _SelAll)

            Return _PosAdminSettingsClone
        End SyncLock

    End Function

    ''' <summary>
    ''' Puts a "None" entry with Setting_ID 0 at the top of a clone.
    ''' </summary>
    Public Function GetPosAdminSettingsNone() As PosAdminSettingCollection

        SyncLock (m_LockPosAdminSettings)
            If m_PosAdminSettings Is Nothing Then
                LoadPosAdminSettings()
            End If

            Dim _PosAdminSettingsClone As PosAdminSettingCollection = m_PosAdminSettings.GetClone

            Dim _Dimension1 As New PosAdminSetting
            _Dimension1.Setting_ID = 0
            _Dimension1.Name_TX = "None"
            _Dimension1.ValidateAll()
            _PosAdminSettingsClone.Insert(0, _Dimension1)

            Return _PosAdminSettingsClone
        End SyncLock

    End Function


#End Region

#Region " Local Cache Sub Menu Header Selection "

    ''' <summary>
    ''' Merges sub menu headers changed since m_CacheUpdateTime, keyed on Sub_Menu_Header_ID, into a
    ''' clone and swaps it in under m_LockSubMenuHeaders. With no cache yet, it performs a full
    ''' load.
    ''' </summary>
    Public Sub ReloadSubMenuHeaders()

        If m_SubMenuHeaders IsNot Nothing Then

            Dim _SubMenuHeadersClone As SubMenuHeaderCollection = m_SubMenuHeaders.GetClone
            Dim _ReloadedData As New SubMenuHeaderCollection(m_Datamanager)
            _ReloadedData.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            _ReloadedData.LoadDataUsingQuery()


            If _ReloadedData.Count > 0 Then
                For Each _SubMenuHeader As SubMenuHeader In _ReloadedData
                    Dim _NewSubMenuHeader As SubMenuHeader = _SubMenuHeader

                    Dim _SelAll As SubMenuHeader = Nothing
                    Dim _NonAll As IEnumerable(Of SubMenuHeader) = (From _SubMenuHeader_ As SubMenuHeader In _SubMenuHeadersClone Where _SubMenuHeader_.Sub_Menu_Header_ID = _NewSubMenuHeader.Sub_Menu_Header_ID).Select(Function(s) s)
                    If _NonAll IsNot Nothing AndAlso _NonAll.Count > 0 Then
                        _SelAll = _NonAll.ElementAtOrDefault(0)
                        Dim _Index As Integer = 0
                        _Index = _SubMenuHeadersClone.IndexOf(_SelAll)
                        _SubMenuHeadersClone.RemoveAt(_Index)
                        If _NewSubMenuHeader.Activ_YN = "Y" Then
                            _SubMenuHeadersClone.Insert(_Index, _NewSubMenuHeader)
                        End If
                    Else
                        ' As in the other non-customer sections, unmatched rows are appended even
                        ' when inactive. This is why the by-store lookup below checks Activ_YN
                        ' again.
                        _SubMenuHeadersClone.Insert(_SubMenuHeadersClone.Count, _NewSubMenuHeader)
                    End If
                Next
            End If
            SyncLock (m_LockSubMenuHeaders)
                m_SubMenuHeaders = _SubMenuHeadersClone
            End SyncLock
        Else
            SyncLock (m_LockSubMenuHeaders)
                LoadSubMenuHeaders()
            End SyncLock
        End If

    End Sub

    ''' <summary>
    ''' Full load of active headers ordered by Name_TX. Callers hold m_LockSubMenuHeaders.
    ''' </summary>
    Private Sub LoadSubMenuHeaders()
        Dim _SubMenuHeaders As New SubMenuHeaderCollection(m_Datamanager)

        With _SubMenuHeaders

            .Query.SetWhere_Activ_YN_Equals("Y")
            .Query.DataQuery.OrderBy = "Name_TX"
            .LoadDataUsingQuery()

            m_SubMenuHeaders = _SubMenuHeaders

        End With
    End Sub

    Public Function GetSubMenuHeadersNoAll() As SubMenuHeaderCollection

        SyncLock (m_LockSubMenuHeaders)
            If m_SubMenuHeaders Is Nothing Then
                LoadSubMenuHeaders()
            End If
            Return m_SubMenuHeaders.GetClone
        End SyncLock

    End Function

    ''' <summary>
    ''' Returns active headers for one store from a clone of the cache. The Activ_YN test is needed
    ''' because merged rows may be inactive. For example, with cached headers for stores 1, 2 and 1
    ''' where the last is inactive, storeID 1 returns only the first.
    ''' </summary>
    Public Function GetSubMenuHeadersNoAllByStore(ByVal storeID As Integer) As SubMenuHeaderCollection
        SyncLock (m_LockSubMenuHeaders)
            If m_SubMenuHeaders Is Nothing Then LoadSubMenuHeaders()

            Dim _Clone As SubMenuHeaderCollection = m_SubMenuHeaders.GetClone
            Dim _temp As New SubMenuHeaderCollection(m_Datamanager)
            For Each core As SubMenuHeader In _Clone
                If core.Activ_YN = "Y" Then
                    If core.Store_ID = storeID Then
                        _temp.Add(core)
                    End If
                End If
            Next
            Return _temp
        End SyncLock
    End Function

    ''' <summary>
    ''' Puts "All Sub Menu Headers" with ID 0 at the top of a clone.
    ''' </summary>
    Public Function GetSubMenuHeadersWithAll() As SubMenuHeaderCollection

        SyncLock (m_LockSubMenuHeaders)
            If m_SubMenuHeaders Is Nothing Then
                LoadSubMenuHeaders()
            End If

            Dim _SubMenuHeadersClone As SubMenuHeaderCollection = m_SubMenuHeaders.GetClone

            Dim _SelAll As New SubMenuHeader
            _SelAll.Sub_Menu_Header_ID = 0
            _SelAll.Name_TX = "All Sub Menu Headers"
            _SelAll.ValidateAll()
            _SubMenuHeadersClone.Insert(0, _SelAll)

            Return _SubMenuHeadersClone
        End SyncLock

    End Function

    ''' <summary>
    ''' Puts a "None" entry with ID 0 at the top of a clone, for lists where no header may be
    ''' chosen.
    ''' </summary>
    Public Function GetSubMenuHeadersNone() As SubMenuHeaderCollection

        SyncLock (m_LockSubMenuHeaders)
            If m_SubMenuHeaders Is Nothing Then
                LoadSubMenuHeaders()
            End If

            Dim _SubMenuHeadersClone As SubMenuHeaderCollection = m_SubMenuHeaders.GetClone

            Dim _Dimension1 As New SubMenuHeader
            _Dimension1.Sub_Menu_Header_ID = 0
            _Dimension1.Name_TX = "None"
            _Dimension1.ValidateAll()
            _SubMenuHeadersClone.Insert(0, _Dimension1)

            Return _SubMenuHeadersClone
        End SyncLock

    End Function


#End Region


End Class
