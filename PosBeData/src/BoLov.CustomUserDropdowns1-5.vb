' Keeps in-memory lookup lists for five custom user dropdowns, each holding only rows whose
' Activ_YN is "Y", sorted by Name_TX when loaded. Each list is loaded on first request from
' m_Datamanager and is guarded by its own lock object. Getters hand out a copy from GetClone,
' sometimes with an "All" or "None" placeholder at position 0. For lists 2 to 5, a Reload method
' merges in rows changed since m_CacheUpdateTime, then swaps the merged copy in under that list's
' lock.
Imports GalriVik

Partial Public Class BoLov

#Region "LoV Caches"

#Region "RefCustomUserDropdown1"

    'Get/Load
    Private Sub LoadrefCustomUserDropdown1s()
        ' Builds a new collection rather than refilling the cached one, so readers never see a
        ' half-filled list; the field is only assigned after loading finishes.
        Dim tmp As New refCustomUserDropdown1Collection(m_Datamanager)
        ' Only active rows are cached here, so inactive codes are never offered by the getters
        ' until reactivated and reloaded.
        tmp.Query.SetWhere_Activ_YN_Equals("Y")
        tmp.Query.DataQuery.OrderBy = "Name_TX"
        ' Precondition: the caller holds m_LockrefCustomUserDropdown1s, because this method takes
        ' no lock itself while it writes the shared field.
        tmp.LoadDataUsingQuery()

        'save ref to list
        Me.m_refCustomUserDropdown1s = tmp

    End Sub

    ''' <summary>
    ''' Lazily loads on first call, so the first caller pays for the query and later callers reuse
    ''' the cached list until something replaces it.
    ''' </summary>
    Public Function GetrefCustomUserDropdown1sNoAll() As refCustomUserDropdown1Collection
        SyncLock Me.m_LockrefCustomUserDropdown1s
            ' The null check and the load happen inside the same lock, so two threads arriving
            ' together cause only one load.
            If Me.m_refCustomUserDropdown1s Is Nothing Then
                Me.LoadrefCustomUserDropdown1s()
            End If
            ' Returns a copy, so a caller that changes its collection does not change what other
            ' callers get later.
            GetrefCustomUserDropdown1sNoAll = Me.m_refCustomUserDropdown1s.GetClone
        End SyncLock
    End Function

    ''' <summary>
    ''' Same as the NoAll getter, but it also puts a placeholder "All" entry at index 0, for filters
    ''' where no single value is chosen.
    ''' </summary>
    Public Function GetRefCustomUserDropdown1sWithAll() As refCustomUserDropdown1Collection
        SyncLock Me.m_LockrefCustomUserDropdown1s
            If Me.m_refCustomUserDropdown1s Is Nothing Then
                Me.LoadrefCustomUserDropdown1s()
            End If
            Dim tmp As refCustomUserDropdown1Collection
            tmp = Me.m_refCustomUserDropdown1s.GetClone()
            ' The placeholder uses code 0 and exists only in this copy. A selected code of 0
            ' therefore means "All", unless a stored row also has code 0.
            Dim AllItem As New refCustomUserDropdown1()
            AllItem.Ref_Custom_User_Dropdown_1_CD = 0
            AllItem.Name_TX = "All"
            AllItem.ValidateAll()
            ' Inserting at index 0 puts "All" first and shifts the real rows down by one. For
            ' example, cached [Blue, Red] becomes [All, Blue, Red], while the cache stays at two
            ' items.
            tmp.Insert(0, AllItem)
            GetRefCustomUserDropdown1sWithAll = tmp
        End SyncLock
    End Function

    ''' <summary>
    ''' Like the WithAll getter, but the code-0 entry at index 0 is labelled "None", for fields
    ''' where leaving the value empty is allowed.
    ''' </summary>
    Public Function GetRefCustomUserDropdown1sNone() As refCustomUserDropdown1Collection
        SyncLock Me.m_LockrefCustomUserDropdown1s
            If Me.m_refCustomUserDropdown1s Is Nothing Then
                Me.LoadrefCustomUserDropdown1s()
            End If
            Dim tmp As RefCustomUserDropdown1Collection
            tmp = Me.m_refCustomUserDropdown1s.GetClone()
            Dim NoneItem As New RefCustomUserDropdown1()
            NoneItem.Ref_Custom_User_Dropdown_1_CD = 0
            NoneItem.Name_TX = "None"
            NoneItem.ValidateAll()
            tmp.Insert(0, NoneItem)
            GetRefCustomUserDropdown1sNone = tmp
        End SyncLock
    End Function

#End Region

#Region "RefCustomUserDropdown2"

    ''' <summary>
    ''' Refreshes the cache by merging rows changed since m_CacheUpdateTime into a copy of the
    ''' current list, instead of reloading everything. If nothing has been cached yet, it loads the
    ''' full list.
    ''' </summary>
    Public Sub ReloadRefCustomUserDropdown2s()
        Dim RefCustomUserDropdown2s As RefCustomUserDropdown2Collection
        Dim NewRefCustomUserDropdown2s As RefCustomUserDropdown2Collection
        ' This null check and the clone are done outside the lock. Only the final assignment of
        ' the merged list is locked.
        If Not m_RefCustomUserDropdown2s Is Nothing Then
            'Update existing list
            RefCustomUserDropdown2s = m_RefCustomUserDropdown2s.GetClone
            NewRefCustomUserDropdown2s = New RefCustomUserDropdown2Collection(m_Datamanager)
            ' The delta query has no Activ_YN filter, so deactivated rows come back too and can be
            ' taken out of the list below.
            NewRefCustomUserDropdown2s.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            NewRefCustomUserDropdown2s.LoadDataUsingQuery()
            ' If no rows changed, the unchanged copy is still stored back into the field below.
            If NewRefCustomUserDropdown2s.Count > 0 Then
                For Each RefCustomUserDropdown2 In NewRefCustomUserDropdown2s
                    'if activ_YN then replace in list Else remove from List
                    Dim s1 As RefCustomUserDropdown2 = Nothing
                    Dim index As Integer = 0
                    ' Matches a changed row to its cached row by code. Only the first match is
                    ' used, so a code is expected at most once in the cache.
                    Dim results = From s In RefCustomUserDropdown2s Where s.Ref_Custom_User_Dropdown_2_CD = RefCustomUserDropdown2.Ref_Custom_User_Dropdown_2_CD Select s
                    If Not results Is Nothing AndAlso results.Count > 0 Then
                        s1 = results(0)
                        ' The old position is kept so that an updated row goes back in the same
                        ' place. For example, [A, B, C] with B edited becomes [A, B', C], and it
                        ' is not resorted by Name_TX.
                        index = RefCustomUserDropdown2s.IndexOf(s1)
                        RefCustomUserDropdown2s.RemoveAt(index)
                        ' Trace: cache [A(1), B(2), C(3)], changes B inactive, C renamed, D(4) new
                        ' and active. B is removed, giving [A, C]. C is replaced at index 1,
                        ' giving [A, C']. D is appended, giving [A, C', D].
                        If RefCustomUserDropdown2.Activ_YN = "Y" Then
                            'Place activ items back in the list
                            RefCustomUserDropdown2s.Insert(index, RefCustomUserDropdown2)
                        End If
                    ElseIf RefCustomUserDropdown2.Activ_YN = "Y" Then
                        'Put new items at the end of the list
                        RefCustomUserDropdown2s.Insert(RefCustomUserDropdown2s.Count, RefCustomUserDropdown2)
                    End If
                Next
            End If
            ' The merged list replaces the cached reference under the same lock the getters use,
            ' so a getter sees either the whole old list or the whole new one.
            SyncLock Me.m_LockRefCustomUserDropdown2s
                Me.m_RefCustomUserDropdown2s = RefCustomUserDropdown2s
            End SyncLock
        Else
            'Load full List
            SyncLock Me.m_LockRefCustomUserDropdown2s
                ' The full load runs under the lock, which meets the precondition of
                ' LoadRefCustomUserDropdown2s.
                Me.LoadRefCustomUserDropdown2s()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Assigns the shared field without locking, so every caller must already hold
    ''' m_LockRefCustomUserDropdown2s. Both the getters and the Reload method do.
    ''' </summary>
    Private Sub LoadRefCustomUserDropdown2s()

        Dim tmp As New RefCustomUserDropdown2Collection(m_Datamanager)
        tmp.Query.SetWhere_Activ_YN_Equals("Y")
        tmp.Query.DataQuery.OrderBy = "Name_TX"
        tmp.LoadDataUsingQuery()

        'save ref to list
        Me.m_RefCustomUserDropdown2s = tmp
    End Sub

    ''' <summary>
    ''' Returns a copy of the cached active dropdown-2 rows, loading them under the lock on first
    ''' use.
    ''' </summary>
    Public Function GetRefCustomUserDropdown2sNoAll() As refCustomUserDropdown2Collection
        SyncLock Me.m_LockRefCustomUserDropdown2s
            If Me.m_RefCustomUserDropdown2s Is Nothing Then
                Me.LoadRefCustomUserDropdown2s()
            End If
            GetRefCustomUserDropdown2sNoAll = Me.m_RefCustomUserDropdown2s.GetClone
        End SyncLock
    End Function

    ''' <summary>
    ''' Adds an "All" entry with code 0 at index 0 of a copy. The cached dropdown-2 list keeps only
    ''' real rows.
    ''' </summary>
    Public Function GetRefCustomUserDropdown2sWithAll() As RefCustomUserDropdown2Collection
        SyncLock Me.m_LockRefCustomUserDropdown2s
            If Me.m_RefCustomUserDropdown2s Is Nothing Then
                Me.LoadRefCustomUserDropdown2s()
            End If
            Dim tmp As RefCustomUserDropdown2Collection
            tmp = Me.m_RefCustomUserDropdown2s.GetClone()
            Dim AllItem As New RefCustomUserDropdown2()
            AllItem.Ref_Custom_User_Dropdown_2_CD = 0
            AllItem.Name_TX = "All"
            AllItem.ValidateAll()
            tmp.Insert(0, AllItem)
            GetRefCustomUserDropdown2sWithAll = tmp
        End SyncLock
    End Function

    ''' <summary>
    ''' Adds a "None" entry with code 0 at index 0 of a copy, so a caller can offer an empty choice
    ''' without changing the cache.
    ''' </summary>
    Public Function GetRefCustomUserDropdown2sNone() As refCustomUserDropdown2Collection
        SyncLock Me.m_LockRefCustomUserDropdown2s
            If Me.m_RefCustomUserDropdown2s Is Nothing Then
                Me.LoadRefCustomUserDropdown2s()
            End If
            Dim tmp As RefCustomUserDropdown2Collection
            tmp = Me.m_RefCustomUserDropdown2s.GetClone()
            Dim NoneItem As New RefCustomUserDropdown2()
            NoneItem.Ref_Custom_User_Dropdown_2_CD = 0
            NoneItem.Name_TX = "None"
            NoneItem.ValidateAll()
            tmp.Insert(0, NoneItem)
            GetRefCustomUserDropdown2sNone = tmp
        End SyncLock
    End Function

#End Region

#Region "RefCustomUserDropdown3"

    ''' <summary>
    ''' Does the same incremental merge as the dropdown-2 reload, for dropdown 3. Changed active
    ''' rows keep their position, deactivated rows are dropped, and new active rows go at the end.
    ''' </summary>
    Public Sub ReloadRefCustomUserDropdown3s()
        Dim RefCustomUserDropdown3s As RefCustomUserDropdown3Collection
        Dim NewRefCustomUserDropdown3s As RefCustomUserDropdown3Collection
        ' On the first call nothing is cached, so control goes to the full load in the Else branch
        ' instead of a delta merge.
        If Not m_RefCustomUserDropdown3s Is Nothing Then
            'Update existing list
            RefCustomUserDropdown3s = m_RefCustomUserDropdown3s.GetClone
            NewRefCustomUserDropdown3s = New RefCustomUserDropdown3Collection(m_Datamanager)
            ' Picks only rows with Mod_DT later than m_CacheUpdateTime. Rows changed at exactly
            ' that time are not included.
            NewRefCustomUserDropdown3s.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            NewRefCustomUserDropdown3s.LoadDataUsingQuery()
            If NewRefCustomUserDropdown3s.Count > 0 Then
                For Each RefCustomUserDropdown3 In NewRefCustomUserDropdown3s
                    'if activ_YN then replace in list Else remove from List
                    Dim s1 As RefCustomUserDropdown3 = Nothing
                    Dim index As Integer = 0
                    ' A changed row with no cached match that is inactive matches neither branch
                    ' below, so it is ignored.
                    Dim results = From s In RefCustomUserDropdown3s Where s.Ref_Custom_User_Dropdown_3_CD = RefCustomUserDropdown3.Ref_Custom_User_Dropdown_3_CD Select s
                    If Not results Is Nothing AndAlso results.Count > 0 Then
                        s1 = results(0)
                        index = RefCustomUserDropdown3s.IndexOf(s1)
                        RefCustomUserDropdown3s.RemoveAt(index)
                        If RefCustomUserDropdown3.Activ_YN = "Y" Then
                            'Place activ items back in the list
                            RefCustomUserDropdown3s.Insert(index, RefCustomUserDropdown3)
                        End If
                    ElseIf RefCustomUserDropdown3.Activ_YN = "Y" Then
                        'Put new items at the end of the list
                        RefCustomUserDropdown3s.Insert(RefCustomUserDropdown3s.Count, RefCustomUserDropdown3)
                    End If
                Next
            End If
            ' Swaps in the merged copy atomically with respect to the dropdown-3 getters, which
            ' lock the same object.
            SyncLock Me.m_LockRefCustomUserDropdown3s
                Me.m_RefCustomUserDropdown3s = RefCustomUserDropdown3s
            End SyncLock
        Else
            'Load full List
            SyncLock Me.m_LockRefCustomUserDropdown3s
                ' A full load already returns only active rows in Name_TX order, so no merge is
                ' needed on this path.
                Me.LoadRefCustomUserDropdown3s()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Caller must hold m_LockRefCustomUserDropdown3s, because the new collection is assigned to
    ''' the shared field without a lock here.
    ''' </summary>
    Private Sub LoadRefCustomUserDropdown3s()

        Dim tmp As New RefCustomUserDropdown3Collection(m_Datamanager)
        tmp.Query.SetWhere_Activ_YN_Equals("Y")
        tmp.Query.DataQuery.OrderBy = "Name_TX"
        tmp.LoadDataUsingQuery()

        'save ref to list
        Me.m_RefCustomUserDropdown3s = tmp
    End Sub

    ''' <summary>
    ''' Loads on first use and then returns a copy of the cached active dropdown-3 rows.
    ''' </summary>
    Public Function GetRefCustomUserDropdown3sNoAll() As refCustomUserDropdown3Collection
        SyncLock Me.m_LockRefCustomUserDropdown3s
            If Me.m_RefCustomUserDropdown3s Is Nothing Then
                Me.LoadRefCustomUserDropdown3s()
            End If
            GetRefCustomUserDropdown3sNoAll = Me.m_RefCustomUserDropdown3s.GetClone
        End SyncLock
    End Function

    ''' <summary>
    ''' Returns a copy headed by an "All" entry with code 0. For example, three cached rows give a
    ''' four-item result.
    ''' </summary>
    Public Function GetRefCustomUserDropdown3sWithAll() As refCustomUserDropdown3Collection
        SyncLock Me.m_LockRefCustomUserDropdown3s
            If Me.m_RefCustomUserDropdown3s Is Nothing Then
                Me.LoadRefCustomUserDropdown3s()
            End If
            Dim tmp As refCustomUserDropdown3Collection
            tmp = Me.m_RefCustomUserDropdown3s.GetClone()
            Dim AllItem As New refCustomUserDropdown3()
            AllItem.Ref_Custom_User_Dropdown_3_CD = 0
            AllItem.Name_TX = "All"
            AllItem.ValidateAll()
            tmp.Insert(0, AllItem)
            GetRefCustomUserDropdown3sWithAll = tmp
        End SyncLock
    End Function

    ''' <summary>
    ''' Returns a copy headed by a "None" entry with code 0, leaving the cached list unchanged.
    ''' </summary>
    Public Function GetRefCustomUserDropdown3sNone() As refCustomUserDropdown3Collection
        SyncLock Me.m_LockRefCustomUserDropdown3s
            If Me.m_RefCustomUserDropdown3s Is Nothing Then
                Me.LoadRefCustomUserDropdown3s()
            End If
            Dim tmp As refCustomUserDropdown3Collection
            tmp = Me.m_RefCustomUserDropdown3s.GetClone()
            Dim NoneItem As New refCustomUserDropdown3()
            NoneItem.Ref_Custom_User_Dropdown_3_CD = 0
            NoneItem.Name_TX = "None"
            NoneItem.ValidateAll()
            tmp.Insert(0, NoneItem)
            GetRefCustomUserDropdown3sNone = tmp
        End SyncLock
    End Function

#End Region

#Region "RefCustomUserDropdown4"

    ''' <summary>
    ''' Does the incremental refresh for dropdown 4, merging rows changed since m_CacheUpdateTime
    ''' into a clone and then publishing it.
    ''' </summary>
    Public Sub ReloadRefCustomUserDropdown4s()
        Dim RefCustomUserDropdown4s As RefCustomUserDropdown4Collection
        Dim NewRefCustomUserDropdown4s As RefCustomUserDropdown4Collection
        ' The dropdown-4 field is read here without the lock. The lock is taken only to publish or
        ' to load.
        If Not m_RefCustomUserDropdown4s Is Nothing Then
            'Update existing list
            RefCustomUserDropdown4s = m_RefCustomUserDropdown4s.GetClone
            NewRefCustomUserDropdown4s = New RefCustomUserDropdown4Collection(m_Datamanager)
            ' Takes both active and inactive changed rows, so deactivations can remove entries
            ' from the cached list.
            NewRefCustomUserDropdown4s.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            NewRefCustomUserDropdown4s.LoadDataUsingQuery()
            If NewRefCustomUserDropdown4s.Count > 0 Then
                For Each RefCustomUserDropdown4 In NewRefCustomUserDropdown4s
                    'if activ_YN then replace in list Else remove from List
                    Dim s1 As RefCustomUserDropdown4 = Nothing
                    Dim index As Integer = 0
                    ' Finds the cached row with the same code. If one is found, it is removed and,
                    ' when still active, put back at the same index.
                    Dim results = From s In RefCustomUserDropdown4s Where s.Ref_Custom_User_Dropdown_4_CD = RefCustomUserDropdown4.Ref_Custom_User_Dropdown_4_CD Select s
                    If Not results Is Nothing AndAlso results.Count > 0 Then
                        s1 = results(0)
                        index = RefCustomUserDropdown4s.IndexOf(s1)
                        RefCustomUserDropdown4s.RemoveAt(index)
                        If RefCustomUserDropdown4.Activ_YN = "Y" Then
                            'Place activ items back in the list
                            RefCustomUserDropdown4s.Insert(index, RefCustomUserDropdown4)
                        End If
                    ElseIf RefCustomUserDropdown4.Activ_YN = "Y" Then
                        'Put new items at the end of the list
                        RefCustomUserDropdown4s.Insert(RefCustomUserDropdown4s.Count, RefCustomUserDropdown4)
                    End If
                Next
            End If
            ' Publishes the merged list. Getters that copied the old list keep their own copies.
            SyncLock Me.m_LockRefCustomUserDropdown4s
                Me.m_RefCustomUserDropdown4s = RefCustomUserDropdown4s
            End SyncLock
        Else
            'Load full List
            SyncLock Me.m_LockRefCustomUserDropdown4s
                ' No cache exists yet, so the full active list is loaded while holding the
                ' dropdown-4 lock.
                Me.LoadRefCustomUserDropdown4s()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Must be called with m_LockRefCustomUserDropdown4s held. It queries active rows ordered by
    ''' Name_TX and replaces the field.
    ''' </summary>
    Private Sub LoadRefCustomUserDropdown4s()

        Dim tmp As New RefCustomUserDropdown4Collection(m_Datamanager)
        tmp.Query.SetWhere_Activ_YN_Equals("Y")
        tmp.Query.DataQuery.OrderBy = "Name_TX"
        tmp.LoadDataUsingQuery()

        'save ref to list
        Me.m_RefCustomUserDropdown4s = tmp
    End Sub

    ''' <summary>
    ''' Returns a copy of the dropdown-4 cache, loading it under the lock if it is still empty.
    ''' </summary>
    Public Function GetRefCustomUserDropdown4sNoAll() As refCustomUserDropdown4Collection
        SyncLock Me.m_LockRefCustomUserDropdown4s
            If Me.m_RefCustomUserDropdown4s Is Nothing Then
                Me.LoadRefCustomUserDropdown4s()
            End If
            GetRefCustomUserDropdown4sNoAll = Me.m_RefCustomUserDropdown4s.GetClone
        End SyncLock
    End Function

    ''' <summary>
    ''' Same lazy load, then an "All" entry with code 0 goes in front of the copied rows.
    ''' </summary>
    Public Function GetRefCustomUserDropdown4sWithAll() As refCustomUserDropdown4Collection
        SyncLock Me.m_LockRefCustomUserDropdown4s
            If Me.m_RefCustomUserDropdown4s Is Nothing Then
                Me.LoadRefCustomUserDropdown4s()
            End If
            Dim tmp As refCustomUserDropdown4Collection
            tmp = Me.m_RefCustomUserDropdown4s.GetClone()
            Dim AllItem As New refCustomUserDropdown4()
            AllItem.Ref_Custom_User_Dropdown_4_CD = 0
            AllItem.Name_TX = "All"
            AllItem.ValidateAll()
            tmp.Insert(0, AllItem)
            GetRefCustomUserDropdown4sWithAll = tmp
        End SyncLock
    End Function

    ''' <summary>
    ''' Same lazy load, then a "None" entry with code 0 goes in front of the copied rows.
    ''' </summary>
    Public Function GetRefCustomUserDropdown4sNone() As refCustomUserDropdown4Collection
        SyncLock Me.m_LockRefCustomUserDropdown4s
            If Me.m_RefCustomUserDropdown4s Is Nothing Then
                Me.LoadRefCustomUserDropdown4s()
            End If
            Dim tmp As refCustomUserDropdown4Collection
            tmp = Me.m_RefCustomUserDropdown4s.GetClone()
            Dim NoneItem As New refCustomUserDropdown4()
            NoneItem.Ref_Custom_User_Dropdown_4_CD = 0
            NoneItem.Name_TX = "None"
            NoneItem.ValidateAll()
            tmp.Insert(0, NoneItem)
            GetRefCustomUserDropdown4sNone = tmp
        End SyncLock
    End Function

#End Region

#Region "RefCustomUserDropdown5"

    ''' <summary>
    ''' Does the incremental refresh for dropdown 5. Updated active rows keep their index,
    ''' deactivated rows are removed, and newly added active rows go at the end unsorted.
    ''' </summary>
    Public Sub ReloadRefCustomUserDropdown5s()
        Dim RefCustomUserDropdown5s As RefCustomUserDropdown5Collection
        Dim NewRefCustomUserDropdown5s As RefCustomUserDropdown5Collection
        ' If no list has been loaded yet, there is nothing to merge into, so the full load below
        ' runs instead.
        If Not m_RefCustomUserDropdown5s Is Nothing Then
            'Update existing list
            RefCustomUserDropdown5s = m_RefCustomUserDropdown5s.GetClone
            NewRefCustomUserDropdown5s = New RefCustomUserDropdown5Collection(m_Datamanager)
            ' The delta is limited to rows whose Mod_DT is later than m_CacheUpdateTime.
            NewRefCustomUserDropdown5s.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            NewRefCustomUserDropdown5s.LoadDataUsingQuery()
            If NewRefCustomUserDropdown5s.Count > 0 Then
                For Each RefCustomUserDropdown5 In NewRefCustomUserDropdown5s
                    'if activ_YN then replace in list Else remove from List
                    Dim s1 As RefCustomUserDropdown5 = Nothing
                    Dim index As Integer = 0
                    ' Matching is by the dropdown-5 code. For example, a changed row with code 7
                    ' replaces the cached row with code 7 at that row's index.
                    Dim results = From s In RefCustomUserDropdown5s Where s.Ref_Custom_User_Dropdown_5_CD = RefCustomUserDropdown5.Ref_Custom_User_Dropdown_5_CD Select s
                    If Not results Is Nothing AndAlso results.Count > 0 Then
                        s1 = results(0)
                        index = RefCustomUserDropdown5s.IndexOf(s1)
                        RefCustomUserDropdown5s.RemoveAt(index)
                        If RefCustomUserDropdown5.Activ_YN = "Y" Then
                            'Place activ items back in the list
                            RefCustomUserDropdown5s.Insert(index, RefCustomUserDropdown5)
                        End If
                    ElseIf RefCustomUserDropdown5.Activ_YN = "Y" Then
                        'Put new items at the end of the list
                        RefCustomUserDropdown5s.Insert(RefCustomUserDropdown5s.Count, RefCustomUserDropdown5)
                    End If
                Next
            End If
            ' The merged copy becomes the cache under the lock shared with the dropdown-5 getters.
            SyncLock Me.m_LockRefCustomUserDropdown5s
                Me.m_RefCustomUserDropdown5s = RefCustomUserDropdown5s
            End SyncLock
        Else
            'Load full List
            SyncLock Me.m_LockRefCustomUserDropdown5s
                ' Performs the first full load of dropdown 5 while holding its lock, as the Load
                ' method requires.
                Me.LoadRefCustomUserDropdown5s()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Caller must hold m_LockRefCustomUserDropdown5s. It loads active rows sorted by Name_TX into
    ''' a new collection, then stores it.
    ''' </summary>
    Private Sub LoadRefCustomUserDropdown5s()

        Dim tmp As New RefCustomUserDropdown5Collection(m_Datamanager)
        tmp.Query.SetWhere_Activ_YN_Equals("Y")
        tmp.Query.DataQuery.OrderBy = "Name_TX"
        tmp.LoadDataUsingQuery()

        'save ref to list
        Me.m_RefCustomUserDropdown5s = tmp
    End Sub

    ''' <summary>
    ''' Returns a copy of the dropdown-5 cache, loading it first if the field is Nothing.
    ''' </summary>
    Public Function GetRefCustomUserDropdown5sNoAll() As refCustomUserDropdown5Collection
        SyncLock Me.m_LockRefCustomUserDropdown5s
            If Me.m_RefCustomUserDropdown5s Is Nothing Then
                Me.LoadRefCustomUserDropdown5s()
            End If
            GetRefCustomUserDropdown5sNoAll = Me.m_RefCustomUserDropdown5s.GetClone
        End SyncLock
    End Function

    ''' <summary>
    ''' Returns a dropdown-5 copy with an "All" entry, code 0, inserted at index 0. The cached
    ''' collection is not changed.
    ''' </summary>
    Public Function GetRefCustomUserDropdown5sWithAll() As refCustomUserDropdown5Collection
        SyncLock Me.m_LockRefCustomUserDropdown5s
            If Me.m_RefCustomUserDropdown5s Is Nothing Then
                Me.LoadRefCustomUserDropdown5s()
            End If
            Dim tmp As refCustomUserDropdown5Collection
            tmp = Me.m_RefCustomUserDropdown5s.GetClone()
            Dim AllItem As New refCustomUserDropdown5()
            AllItem.Ref_Custom_User_Dropdown_5_CD = 0
            AllItem.Name_TX = "All"
            AllItem.ValidateAll()
            tmp.Insert(0, AllItem)
            GetRefCustomUserDropdown5sWithAll = tmp
        End SyncLock
    End Function

#End Region

#End Region

End Class
