' Keeps lazily loaded, lock-guarded caches of active rows for four custom user dropdown lists,
' with each region repeating one pattern for its own field, lock object and collection type. When
' a getter finds its field Nothing, it fills the field with every active row ordered by Name_TX
' and then returns a clone, sometimes led by an "All" or "None" placeholder row. The Reload
' methods apply only rows modified after m_CacheUpdateTime to a copy of the cache and then swap
' the copy in. If nothing is cached yet, they do a full load instead. Every query goes through the
' shared m_Datamanager, and m_CacheUpdateTime is only read here.
Imports GalriVik

Partial Public Class BoLov


#Region "RefCustomUserDropdown14"
    Public Sub ReloadRefCustomUserDropdown14s()
        ' A Nothing cache means no getter has run yet, so there is nothing to patch and the else
        ' branch does a full load instead.
        If Not m_RefCustomUserDropdown14s Is Nothing Then
            ' Edits go to a clone, so readers keep seeing the old list until the finished copy is
            ' assigned below. The patching itself runs outside the lock.
            Dim tempRefCustomUserDropdown14s As refCustomUserDropdown14Collection = m_RefCustomUserDropdown14s.GetClone
            Dim oRefCustomUserDropdown14UpdateList As New refCustomUserDropdown14Collection(m_Datamanager)
            ' The filter has no Activ_YN condition, so rows switched off since the cutoff come
            ' back too and are used to drop their cached entries.
            oRefCustomUserDropdown14UpdateList.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oRefCustomUserDropdown14UpdateList.LoadDataUsingQuery()

            If oRefCustomUserDropdown14UpdateList.Count > 0 Then

                For Each adtlRefCustomUserDropdown14 In oRefCustomUserDropdown14UpdateList

                    Dim existingItem As RefCustomUserDropdown14 = Nothing
                    ' Matches on the code alone; if several cached rows shared a code, only the
                    ' first one found is replaced.
                    Dim oItems = From s In tempRefCustomUserDropdown14s Where s.Ref_Custom_User_Dropdown_14_CD = adtlRefCustomUserDropdown14.Ref_Custom_User_Dropdown_14_CD Select s
                    If Not oItems Is Nothing AndAlso oItems.Count > 0 Then

                        existingItem = oItems(0)

                        Dim index As Int32 = 0
                        ' Example: cached [A, B, C] with an updated B found at index 1. B is
                        ' removed and, if it is still active, the new B goes back at index 1, so
                        ' its place holds even if its Name_TX changed.
                        index = tempRefCustomUserDropdown14s.IndexOf(existingItem)

                        tempRefCustomUserDropdown14s.RemoveAt(index)

                        ' An inactive update leaves the row removed, so cached [A, B, C] with B
                        ' deactivated becomes [A, C].
                        If adtlRefCustomUserDropdown14.Activ_YN = "Y" Then
                            tempRefCustomUserDropdown14s.Insert(index, adtlRefCustomUserDropdown14)
                        End If

                    Else

                        ' An active code not yet cached is appended after all existing rows, not
                        ' placed by Name_TX.
                        Dim index As Int32 = tempRefCustomUserDropdown14s.Count

                        ' An inactive row that was never cached is skipped, and the list is
                        ' unchanged.
                        If adtlRefCustomUserDropdown14.Activ_YN = "Y" Then
                            tempRefCustomUserDropdown14s.Insert(index, adtlRefCustomUserDropdown14)
                        End If

                    End If

                Next

            End If

            ' Only the reference swap is locked, so getters clone either the whole old list or the
            ' whole new one, never a half-edited one.
            SyncLock m_LockRefCustomUserDropdown14s
                m_RefCustomUserDropdown14s = tempRefCustomUserDropdown14s
            End SyncLock
        Else
            ' The full load runs under the same lock the getters use, so none of them reads the
            ' field while it is being set.
            SyncLock m_LockRefCustomUserDropdown14s
                LoadRefCustomUserDropdown14s()
            End SyncLock
        End If

    End Sub

    ''' <summary>
    ''' Callers must hold m_LockRefCustomUserDropdown14s, because this writes the shared field with
    ''' no lock of its own.
    ''' </summary>
    Private Sub LoadRefCustomUserDropdown14s()

        ' Builds the full cache from active rows only, sorted by Name_TX, so inactive rows never
        ' enter it this way.
        Dim oRefCustomUserDropdown14List As New refCustomUserDropdown14Collection(m_Datamanager)
        oRefCustomUserDropdown14List.Query.SetWhere_Activ_YN_Equals("Y")
        oRefCustomUserDropdown14List.Query.DataQuery.OrderBy = "Name_TX"
        oRefCustomUserDropdown14List.LoadDataUsingQuery()

        ' Assigned even when the query returns no rows, so an empty list stays cached and the
        ' getters don't query again on every call.
        m_RefCustomUserDropdown14s = oRefCustomUserDropdown14List

    End Sub

    ''' <summary>
    ''' The first load happens under the lock, so two first callers cause one query, not two.
    ''' </summary>
    Public Function GetRefCustomUserDropdown14sNoAll() As refCustomUserDropdown14Collection

        SyncLock m_LockRefCustomUserDropdown14s
            If m_RefCustomUserDropdown14s Is Nothing Then
                LoadRefCustomUserDropdown14s()
            End If

            ' Returning a clone lets callers add or remove rows without touching the cache.
            Return m_RefCustomUserDropdown14s.GetClone
        End SyncLock

    End Function

    Public Function GetRefCustomUserDropdown14sWithAll() As refCustomUserDropdown14Collection

        SyncLock m_LockRefCustomUserDropdown14s
            If m_RefCustomUserDropdown14s Is Nothing Then
                LoadRefCustomUserDropdown14s()
            End If
            ' The placeholder is added only to this clone, so the cached list never holds it and
            ' the plain getter stays free of it.
            Dim oList As refCustomUserDropdown14Collection = m_RefCustomUserDropdown14s.GetClone
            Dim oAllCustomUserDropdown14 As New RefCustomUserDropdown14
            ' CStr(0) gives the placeholder the code "0", the same code the "None" getter uses.
            oAllCustomUserDropdown14.Ref_Custom_User_Dropdown_14_CD = CStr(0)
            oAllCustomUserDropdown14.Name_TX = "All"
            oAllCustomUserDropdown14.ValidateAll()
            ' Example: a cache of [A, C, D] returns ["All", A, C, D]. ValidateAll has already run
            ' on the placeholder before this insert.
            oList.Insert(0, oAllCustomUserDropdown14)
            Return oList
        End SyncLock

    End Function

    ''' <summary>
    ''' Same as the "All" getter, except the leading row is named "None".
    ''' </summary>
    Public Function GetRefCustomUserDropdown14sNone() As refCustomUserDropdown14Collection

        SyncLock m_LockRefCustomUserDropdown14s
            If m_RefCustomUserDropdown14s Is Nothing Then
                LoadRefCustomUserDropdown14s()
            End If
            Dim oList As refCustomUserDropdown14Collection = m_RefCustomUserDropdown14s.GetClone
            Dim oNoneCustomUserDropdown14 As New RefCustomUserDropdown14
            oNoneCustomUserDropdown14.Ref_Custom_User_Dropdown_14_CD = CStr(0)
            oNoneCustomUserDropdown14.Name_TX = "None"
            oNoneCustomUserDropdown14.ValidateAll()
            ' Example: a cache of [A, C] returns ["None", A, C], and the cache stays [A, C].
            oList.Insert(0, oNoneCustomUserDropdown14)
            Return oList
        End SyncLock

    End Function

#End Region

#Region "RefCustomUserDropdown17"
    ''' <summary>
    ''' Same incremental reload as dropdown 14: rows changed after m_CacheUpdateTime replace their
    ''' cached row in place, deactivated rows are dropped, and new active codes are appended. The edited
    ''' copy is then swapped in under the lock.
    ''' </summary>
    Public Sub ReloadRefCustomUserDropdown17s()
        If Not m_RefCustomUserDropdown17s Is Nothing Then
            ' The clone is the working copy; the live list is untouched until the assignment under
            ' the lock.
            Dim tempRefCustomUserDropdown17s As refCustomUserDropdown17Collection = m_RefCustomUserDropdown17s.GetClone
            Dim oRefCustomUserDropdown17UpdateList As New refCustomUserDropdown17Collection(m_Datamanager)
            ' Fetches changed rows whether active or not, since deactivations must reach the cache
            ' too.
            oRefCustomUserDropdown17UpdateList.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oRefCustomUserDropdown17UpdateList.LoadDataUsingQuery()

            If oRefCustomUserDropdown17UpdateList.Count > 0 Then

                For Each adtlRefCustomUserDropdown17 In oRefCustomUserDropdown17UpdateList

                    Dim existingItem As RefCustomUserDropdown17 = Nothing
                    ' Looks for the cached row with the same code and takes the first match only.
                    Dim oItems = From s In tempRefCustomUserDropdown17s Where s.Ref_Custom_User_Dropdown_17_CD = adtlRefCustomUserDropdown17.Ref_Custom_User_Dropdown_17_CD Select s
                    If Not oItems Is Nothing AndAlso oItems.Count > 0 Then

                        existingItem = oItems(0)

                        Dim index As Int32 = 0
                        index = tempRefCustomUserDropdown17s.IndexOf(existingItem)

                        ' Removal comes first, so a deactivated row simply stays out and the rows
                        ' after it shift down one place.
                        tempRefCustomUserDropdown17s.RemoveAt(index)

                        If adtlRefCustomUserDropdown17.Activ_YN = "Y" Then
                            tempRefCustomUserDropdown17s.Insert(index, adtlRefCustomUserDropdown17)
                        End If

                    Else

                        ' New active codes go at the end, not into Name_TX order.
                        Dim index As Int32 = tempRefCustomUserDropdown17s.Count

                        ' An inactive row with no cached match changes nothing.
                        If adtlRefCustomUserDropdown17.Activ_YN = "Y" Then
                            tempRefCustomUserDropdown17s.Insert(index, adtlRefCustomUserDropdown17)
                        End If

                    End If

                Next

            End If

            SyncLock m_LockRefCustomUserDropdown17s
                ' Readers that cloned before this line keep their own copies of the old list.
                m_RefCustomUserDropdown17s = tempRefCustomUserDropdown17s
            End SyncLock
        Else
            ' With no cache yet, the whole active list is read instead of a delta.
            SyncLock m_LockRefCustomUserDropdown17s
                LoadRefCustomUserDropdown17s()
            End SyncLock
        End If

    End Sub

    ''' <summary>
    ''' Writes the field without locking; every caller shown takes m_LockRefCustomUserDropdown17s
    ''' first.
    ''' </summary>
    Private Sub LoadRefCustomUserDropdown17s()

        Dim oRefCustomUserDropdown17List As New refCustomUserDropdown17Collection(m_Datamanager)
        oRefCustomUserDropdown17List.Query.SetWhere_Activ_YN_Equals("Y")
        oRefCustomUserDropdown17List.Query.DataQuery.OrderBy = "Name_TX"
        oRefCustomUserDropdown17List.LoadDataUsingQuery()

        m_RefCustomUserDropdown17s = oRefCustomUserDropdown17List

    End Sub

    ''' <summary>
    ''' Loads on first call, then returns a clone of the cache.
    ''' </summary>
    Public Function GetRefCustomUserDropdown17sNoAll() As refCustomUserDropdown17Collection

        SyncLock m_LockRefCustomUserDropdown17s
            If m_RefCustomUserDropdown17s Is Nothing Then
                LoadRefCustomUserDropdown17s()
            End If

            Return m_RefCustomUserDropdown17s.GetClone
        End SyncLock

    End Function

    Public Function GetRefCustomUserDropdown17sWithAll() As refCustomUserDropdown17Collection

        SyncLock m_LockRefCustomUserDropdown17s
            If m_RefCustomUserDropdown17s Is Nothing Then
                LoadRefCustomUserDropdown17s()
            End If
            ' Copies first, so the "All" row never enters the cache.
            Dim oList As refCustomUserDropdown17Collection = m_RefCustomUserDropdown17s.GetClone
            Dim oAllCustomUserDropdown17 As New RefCustomUserDropdown17
            oAllCustomUserDropdown17.Ref_Custom_User_Dropdown_17_CD = CStr(0)
            oAllCustomUserDropdown17.Name_TX = "All"
            oAllCustomUserDropdown17.ValidateAll()
            ' Index 0 puts "All" ahead of the Name_TX-sorted rows.
            oList.Insert(0, oAllCustomUserDropdown17)
            Return oList
        End SyncLock

    End Function

    Public Function GetRefCustomUserDropdown17sNone() As refCustomUserDropdown17Collection

        SyncLock m_LockRefCustomUserDropdown17s
            If m_RefCustomUserDropdown17s Is Nothing Then
                LoadRefCustomUserDropdown17s()
            End If
            Dim oList As refCustomUserDropdown17Collection = m_RefCustomUserDropdown17s.GetClone
            Dim oNoneCustomUserDropdown17 As New RefCustomUserDropdown17
            oNoneCustomUserDropdown17.Ref_Custom_User_Dropdown_17_CD = CStr(0)
            oNoneCustomUserDropdown17.Name_TX = "None"
            oNoneCustomUserDropdown17.ValidateAll()
            ' Index 0 puts "None" ahead of the Name_TX-sorted rows, in this copy only.
            oList.Insert(0, oNoneCustomUserDropdown17)
            Return oList
        End SyncLock

    End Function

#End Region

#Region "RefCustomUserDropdown27"
    Public Sub ReloadRefCustomUserDropdown27s()
        If Not m_RefCustomUserDropdown27s Is Nothing Then
            ' Edits stay on this copy until the locked assignment further down.
            Dim tempRefCustomUserDropdown27s As refCustomUserDropdown27Collection = m_RefCustomUserDropdown27s.GetClone
            Dim oRefCustomUserDropdown27UpdateList As New refCustomUserDropdown27Collection(m_Datamanager)
            ' If no rows changed, the loop is skipped and a clone identical to the cache is still
            ' swapped in.
            oRefCustomUserDropdown27UpdateList.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oRefCustomUserDropdown27UpdateList.LoadDataUsingQuery()

            If oRefCustomUserDropdown27UpdateList.Count > 0 Then

                For Each adtlRefCustomUserDropdown27 In oRefCustomUserDropdown27UpdateList

                    Dim existingItem As RefCustomUserDropdown27 = Nothing
                    Dim oItems = From s In tempRefCustomUserDropdown27s Where s.Ref_Custom_User_Dropdown_27_CD = adtlRefCustomUserDropdown27.Ref_Custom_User_Dropdown_27_CD Select s
                    If Not oItems Is Nothing AndAlso oItems.Count > 0 Then

                        existingItem = oItems(0)

                        Dim index As Int32 = 0
                        ' IndexOf gives the slot to reuse, so an updated row keeps its place
                        ' rather than being re-sorted.
                        index = tempRefCustomUserDropdown27s.IndexOf(existingItem)

                        tempRefCustomUserDropdown27s.RemoveAt(index)

                        If adtlRefCustomUserDropdown27.Activ_YN = "Y" Then
                            ' Only rows still marked "Y" go back; anything else is dropped from
                            ' the cache.
                            tempRefCustomUserDropdown27s.Insert(index, adtlRefCustomUserDropdown27)
                        End If

                    Else

                        ' New active codes go at the end, not into Name_TX order.
                        Dim index As Int32 = tempRefCustomUserDropdown27s.Count

                        ' Appended at Count, so a new active code lands after every existing row.
                        If adtlRefCustomUserDropdown27.Activ_YN = "Y" Then
                            tempRefCustomUserDropdown27s.Insert(index, adtlRefCustomUserDropdown27)
                        End If

                    End If

                Next

            End If

            SyncLock m_LockRefCustomUserDropdown27s
                ' Swaps in the patched copy under the lock the getters use.
                m_RefCustomUserDropdown27s = tempRefCustomUserDropdown27s
            End SyncLock
        Else
            SyncLock m_LockRefCustomUserDropdown27s
                ' Full load under the lock, because the load method itself does not lock.
                LoadRefCustomUserDropdown27s()
            End SyncLock
        End If

    End Sub

    Private Sub LoadRefCustomUserDropdown27s()

        ' Filters on Activ_YN "Y" and orders by Name_TX, which sets the starting order that later
        ' reloads keep.
        Dim oRefCustomUserDropdown27List As New refCustomUserDropdown27Collection(m_Datamanager)
        oRefCustomUserDropdown27List.Query.SetWhere_Activ_YN_Equals("Y")
        oRefCustomUserDropdown27List.Query.DataQuery.OrderBy = "Name_TX"
        oRefCustomUserDropdown27List.LoadDataUsingQuery()

        m_RefCustomUserDropdown27s = oRefCustomUserDropdown27List

    End Sub

    Public Function GetRefCustomUserDropdown27sNoAll() As refCustomUserDropdown27Collection

        SyncLock m_LockRefCustomUserDropdown27s
            ' A cache that is still Nothing is filled here before it is cloned.
            If m_RefCustomUserDropdown27s Is Nothing Then
                LoadRefCustomUserDropdown27s()
            End If

            ' Returning a clone keeps callers' edits out of the shared list.
            Return m_RefCustomUserDropdown27s.GetClone
        End SyncLock

    End Function

    Public Function GetRefCustomUserDropdown27sWithAll() As refCustomUserDropdown27Collection

        SyncLock m_LockRefCustomUserDropdown27s
            If m_RefCustomUserDropdown27s Is Nothing Then
                LoadRefCustomUserDropdown27s()
            End If
            Dim oList As refCustomUserDropdown27Collection = m_RefCustomUserDropdown27s.GetClone
            Dim oAllCustomUserDropdown27 As New RefCustomUserDropdown27
            ' Code "0" marks the placeholder row.
            oAllCustomUserDropdown27.Ref_Custom_User_Dropdown_27_CD = CStr(0)
            oAllCustomUserDropdown27.Name_TX = "All"
            oAllCustomUserDropdown27.ValidateAll()
            ' Example: a cache of [B] returns ["All", B].
            oList.Insert(0, oAllCustomUserDropdown27)
            Return oList
        End SyncLock

    End Function

    Public Function GetRefCustomUserDropdown27sNone() As refCustomUserDropdown27Collection

        SyncLock m_LockRefCustomUserDropdown27s
            If m_RefCustomUserDropdown27s Is Nothing Then
                LoadRefCustomUserDropdown27s()
            End If
            Dim oList As refCustomUserDropdown27Collection = m_RefCustomUserDropdown27s.GetClone
            Dim oNoneCustomUserDropdown27 As New RefCustomUserDropdown27
            ' Same code "0" as the "All" placeholder; only Name_TX tells them apart.
            oNoneCustomUserDropdown27.Ref_Custom_User_Dropdown_27_CD = CStr(0)
            oNoneCustomUserDropdown27.Name_TX = "None"
            oNoneCustomUserDropdown27.ValidateAll()
            ' The "None" row lives only in this returned copy.
            oList.Insert(0, oNoneCustomUserDropdown27)
            Return oList
        End SyncLock

    End Function

#End Region

#Region "RefCustomUserDropdown28"
    Public Sub ReloadRefCustomUserDropdown28s()
        ' Nothing cached means the else branch loads everything instead.
        If Not m_RefCustomUserDropdown28s Is Nothing Then
            Dim tempRefCustomUserDropdown28s As refCustomUserDropdown28Collection = m_RefCustomUserDropdown28s.GetClone
            Dim oRefCustomUserDropdown28UpdateList As New refCustomUserDropdown28Collection(m_Datamanager)
            oRefCustomUserDropdown28UpdateList.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            ' The query asks only for rows whose Mod_DT is later than m_CacheUpdateTime.
            oRefCustomUserDropdown28UpdateList.LoadDataUsingQuery()

            If oRefCustomUserDropdown28UpdateList.Count > 0 Then

                For Each adtlRefCustomUserDropdown28 In oRefCustomUserDropdown28UpdateList

                    Dim existingItem As RefCustomUserDropdown28 = Nothing
                    ' Compares Ref_Custom_User_Dropdown_28_CD values between the update and the
                    ' cached rows.
                    Dim oItems = From s In tempRefCustomUserDropdown28s Where s.Ref_Custom_User_Dropdown_28_CD = adtlRefCustomUserDropdown28.Ref_Custom_User_Dropdown_28_CD Select s
                    If Not oItems Is Nothing AndAlso oItems.Count > 0 Then

                        existingItem = oItems(0)

                        Dim index As Int32 = 0
                        index = tempRefCustomUserDropdown28s.IndexOf(existingItem)

                        ' Example: cached [A, B, C] and B matched at index 1; after removal the
                        ' list is [A, C], and an active B goes back to [A, B, C].
                        tempRefCustomUserDropdown28s.RemoveAt(index)

                        If adtlRefCustomUserDropdown28.Activ_YN = "Y" Then
                            tempRefCustomUserDropdown28s.Insert(index, adtlRefCustomUserDropdown28)
                        End If

                    Else

                        ' New active codes go at the end, not into Name_TX order.
                        Dim index As Int32 = tempRefCustomUserDropdown28s.Count

                        If adtlRefCustomUserDropdown28.Activ_YN = "Y" Then
                            ' An active code not yet cached is appended at the end.
                            tempRefCustomUserDropdown28s.Insert(index, adtlRefCustomUserDropdown28)
                        End If

                    End If

                Next

            End If

            SyncLock m_LockRefCustomUserDropdown28s
                ' Only this assignment is locked; the patching above ran without the lock.
                m_RefCustomUserDropdown28s = tempRefCustomUserDropdown28s
            End SyncLock
        Else
            SyncLock m_LockRefCustomUserDropdown28s
                ' Runs the full active-row load while holding the lock.
                LoadRefCustomUserDropdown28s()
            End SyncLock
        End If

    End Sub

    Private Sub LoadRefCustomUserDropdown28s()

        Dim oRefCustomUserDropdown28List As New refCustomUserDropdown28Collection(m_Datamanager)
        ' Only active rows, sorted by Name_TX, make up a fresh cache.
        oRefCustomUserDropdown28List.Query.SetWhere_Activ_YN_Equals("Y")
        oRefCustomUserDropdown28List.Query.DataQuery.OrderBy = "Name_TX"
        oRefCustomUserDropdown28List.LoadDataUsingQuery()

        ' Set even for an empty result, so the field is no longer Nothing.
        m_RefCustomUserDropdown28s = oRefCustomUserDropdown28List

    End Sub

    Public Function GetRefCustomUserDropdown28sNoAll() As refCustomUserDropdown28Collection

        SyncLock m_LockRefCustomUserDropdown28s
            ' The first caller pays for the query; later callers reuse the cache.
            If m_RefCustomUserDropdown28s Is Nothing Then
                LoadRefCustomUserDropdown28s()
            End If

            ' A clone, so changes made by the caller never reach the cache.
            Return m_RefCustomUserDropdown28s.GetClone
        End SyncLock

    End Function

    Public Function GetRefCustomUserDropdown28sWithAll() As refCustomUserDropdown28Collection

        SyncLock m_LockRefCustomUserDropdown28s
            If m_RefCustomUserDropdown28s Is Nothing Then
                LoadRefCustomUserDropdown28s()
            End If
            Dim oList As refCustomUserDropdown28Collection = m_RefCustomUserDropdown28s.GetClone
            Dim oAllCustomUserDropdown28 As New RefCustomUserDropdown28
            oAllCustomUserDropdown28.Ref_Custom_User_Dropdown_28_CD = CStr(0)
            oAllCustomUserDropdown28.Name_TX = "All"
            oAllCustomUserDropdown28.ValidateAll()
            ' The "All" row is inserted first, ahead of the cached rows.
            oList.Insert(0, oAllCustomUserDropdown28)
            Return oList
        End SyncLock

    End Function

    Public Function GetRefCustomUserDropdown28sNone() As refCustomUserDropdown28Collection

        SyncLock m_LockRefCustomUserDropdown28s
            If m_RefCustomUserDropdown28s Is Nothing Then
                LoadRefCustomUserDropdown28s()
            End If
            Dim oList As refCustomUserDropdown28Collection = m_RefCustomUserDropdown28s.GetClone
            Dim oNoneCustomUserDropdown28 As New RefCustomUserDropdown28
            oNoneCustomUserDropdown28.Ref_Custom_User_Dropdown_28_CD = CStr(0)
            oNoneCustomUserDropdown28.Name_TX = "None"
            oNoneCustomUserDropdown28.ValidateAll()
            ' Example: an empty cache returns just ["None"].
            oList.Insert(0, oNoneCustomUserDropdown28)
            Return oList
        End SyncLock

    End Function

#End Region


End Class
