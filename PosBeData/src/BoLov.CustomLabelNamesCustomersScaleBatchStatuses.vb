Option Explicit On

Imports GalriVik

Partial Public Class BoLov

  ' Note: This object is fully reload/cache safe... if they ever add a reload all
  ' be careful to add handling for anything added as a member here...

  ''' <summary>
  ''' Builds the merged list on a private clone outside the lock, so readers keep getting the old
  ''' list until the single reference swap at the end. A list that was never loaded gets a full
  ''' active-only load instead.
  ''' </summary>
  Public Sub ReloadRefCustomLabelNames()
    If m_RefCustomLabelNames IsNot Nothing Then
      ' If it is loaded, then do the reload
      Dim cloneCollection As RefCustomLabelNameCollection = m_RefCustomLabelNames.GetClone
      Dim refreshCollection As New RefCustomLabelNameCollection(m_Datamanager)
      ' Only rows whose Mod_DT is later than m_CacheUpdateTime come back, so the merge can only
      ' be as complete as that timestamp is current.
      refreshCollection.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
      refreshCollection.LoadDataUsingQuery()
      ' With no changed rows the clone is still swapped in. It holds the same rows, so nothing
      ' changes for readers.
      If refreshCollection.Count > 0 Then
        ' Do db refresh and merge into cache
        For Each item As RefCustomLabelName In refreshCollection
          ' Look in the current cache for the pkid
          Dim foundItem As RefCustomLabelName = Nothing
          ' Lets look to see if we already have it
          Dim query = From s In cloneCollection _
          Where s.Ref_Label_Name_CD = item.Ref_Label_Name_CD _
          Select s
          ' Only the first match is replaced. This assumes the code is unique in the cache.
          If query IsNot Nothing AndAlso query.Count > 0 Then
            foundItem = query(0)
            ' Ok remove it from the clone
            Dim index As Integer = 0
            ' foundItem came from cloneCollection itself, so IndexOf finds it and RemoveAt gets
            ' a valid index.
            index = cloneCollection.IndexOf(foundItem)
            ' The matched row is always removed, and is put back only if it is still active. For
            ' example, with a cache of A, B, C and a refresh of B (active), C (inactive) and D
            ' (new), the result is A, B-new, D.
            cloneCollection.RemoveAt(index)
            ' Check this row... if marked for insert/update to add otherwise ignore... the delete will handle the rest
            If item.Activ_YN = "Y" Then
              ' The refreshed row goes back at the slot of the old one, so rows that already
              ' existed keep their original order.
              cloneCollection.Insert(index, item)
            End If
          Else
            ' A code not already in the cache is appended at the end only if it is active,
            ' so it sits outside the ordering a full load would give until the list is loaded
            ' again.
            If item.Activ_YN = "Y" Then
              cloneCollection.Insert(cloneCollection.Count, item)
            End If
          End If
        Next
      End If
      ' Now we switch the pointer
      SyncLock m_LockRefCustomLabelNames
        ' A single reference assignment under the same lock the getters use, so a getter sees
        ' either the whole old list or the whole merged one.
        m_RefCustomLabelNames = cloneCollection
      End SyncLock
    Else
      ' Loads while holding the lock so that a getter cannot start a lazy load of its own at the
      ' same time.
      SyncLock m_LockRefCustomLabelNames
        ' I don't expect this situation to happen very often... but there is the real possibility
        ' that we are about ready to store a fresh clean cache and that is 
        ' more up to date and a complete cache in that case
        LoadRefCustomLabelNames()
      End SyncLock
    End If
  End Sub

  ''' <summary>
  ''' The caller must hold m_LockRefCustomLabelNames, because this overwrites the cached reference
  ''' without locking.
  ''' </summary>
  Private Sub LoadRefCustomLabelNames()
    ' We are either already in SyncLock or the code that needs to sync
    ' calls us to sync
    Dim lov As New RefCustomLabelNameCollection(m_Datamanager)
    ' The cache holds only active rows. Reload depends on this when it drops rows that are no
    ' longer active.
    lov.Query.SetWhere_Activ_YN_Equals("Y")
    lov.Query.DataQuery.OrderBy = "Name_TX"
    lov.LoadDataUsingQuery()
    m_RefCustomLabelNames = lov
  End Sub

  ''' <summary>
  ''' Loads the list on first use and returns a copy without any extra entry in front.
  ''' </summary>
  Public Function GetRefCustomLabelNamesNoAll() As RefCustomLabelNameCollection
    SyncLock m_LockRefCustomLabelNames
      If m_RefCustomLabelNames Is Nothing Then
        LoadRefCustomLabelNames()
      End If
      ' Callers get a clone, so adding or removing items in the result never changes the cache.
      Return m_RefCustomLabelNames.GetClone()
    End SyncLock
  End Function

  Public Sub ReloadCustomLabelNames()
    If m_CustomLabelNames IsNot Nothing Then
      ' If it is loaded, then do the reload
      Dim cloneCollection As CustomLabelNameCollection = m_CustomLabelNames.GetClone
      Dim refreshCollection As New CustomLabelNameCollection(m_Datamanager)
      refreshCollection.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
      refreshCollection.LoadDataUsingQuery()
      If refreshCollection.Count > 0 Then
        ' Do db refresh and merge into cache
        For Each item As CustomLabelName In refreshCollection
          ' Look in the current cache for the pkid
          Dim foundItem As CustomLabelName = Nothing
          ' Lets look to see if we already have it
          Dim query = From s In cloneCollection _
          Where s.Label_Name_ID = item.Label_Name_ID _
          Select s
          If query IsNot Nothing AndAlso query.Count > 0 Then
            foundItem = query(0)
            ' Ok remove it from the clone
            Dim index As Integer = 0
            index = cloneCollection.IndexOf(foundItem)
            cloneCollection.RemoveAt(index)
            ' Check this row... if marked for insert/update to add otherwise ignore... the delete will handle the rest
            If item.Activ_YN = "Y" Then
              cloneCollection.Insert(index, item)
            End If
          Else
            cloneCollection.Insert(cloneCollection.Count, item)
          End If
        Next
      End If
      ' Now we switch the pointer
      SyncLock m_LockCustomLabelNames
        m_CustomLabelNames = cloneCollection
      End SyncLock
    Else
      SyncLock m_LockCustomLabelNames
        ' I don't expect this situation to happen very often... but there is the real possibility
        ' that we are about ready to store a fresh clean cache and that is 
        ' more up to date and a complete cache in that case
        LoadCustomLabelNames()
      End SyncLock
    End If
  End Sub

  Private Sub LoadCustomLabelNames()
    ' We are either already in SyncLock or the code that needs to sync
    ' calls us to sync
    Dim lov As New CustomLabelNameCollection(m_Datamanager)
    lov.Query.SetWhere_Activ_YN_Equals("Y")
    ' Unlike the other lists, custom labels are ordered by their reference code and not by name.
    lov.Query.DataQuery.OrderBy = "Ref_Label_Name_CD"
    lov.LoadDataUsingQuery()
    m_CustomLabelNames = lov
  End Sub

  Public Function GetCustomLabelNamesNoAll() As CustomLabelNameCollection
    SyncLock m_LockCustomLabelNames
      If m_CustomLabelNames Is Nothing Then
        LoadCustomLabelNames()
      End If
      Return m_CustomLabelNames.GetClone()
    End SyncLock
  End Function

  ''' <summary>
  ''' Filters a clone to rows with Visible_YN = "Y" and returns a new collection. The items in it
  ''' come from that clone.
  ''' </summary>
  Public Function GetCustomLabelNameNoAllVisible() As CustomLabelNameCollection
    SyncLock m_LockCustomLabelNames
      If m_CustomLabelNames Is Nothing Then
        LoadCustomLabelNames()
      End If
      Dim clmsAll As CustomLabelNameCollection = m_CustomLabelNames.GetClone
      Dim clmsVisible As New CustomLabelNameCollection(m_Datamanager)
      For Each clm As CustomLabelName In clmsAll
        If clm.Visible_YN = "Y" Then clmsVisible.Add(clm)
      Next
      Return clmsVisible
    End SyncLock
  End Function

  ''' <summary>
  ''' Loads on first use. The "All" entry is added only to the returned copy, never to the cache.
  ''' </summary>
  Public Function GetCustomLabelNamesWithAll() As CustomLabelNameCollection
    SyncLock m_LockCustomLabelNames
      If m_CustomLabelNames Is Nothing Then
        LoadCustomLabelNames()
      End If
      Dim dc As CustomLabelNameCollection = m_CustomLabelNames.GetClone
      Dim l As New CustomLabelName
      ' ID 0 marks the "All" entry. Code that reads the selection must treat 0 as "no filter"
      ' and not as a real row.
      l.Label_Name_ID = 0
      l.Value_TX = "All Custom Labels"
      l.ValidateAll()
      ' The "All" entry is always at index 0, ahead of the loaded rows.
      dc.Insert(0, l)
      Return dc
    End SyncLock
  End Function

  Public Function GetCustomLabelNamesNone() As CustomLabelNameCollection
    SyncLock m_LockCustomLabelNames
      If m_CustomLabelNames Is Nothing Then
        LoadCustomLabelNames()
      End If
      Dim dc As CustomLabelNameCollection = m_CustomLabelNames.GetClone
      Dim l As New CustomLabelName
      ' The "None" entry uses the same ID 0 as the "All" entry. Only the text differs.
      l.Label_Name_ID = 0
      l.Value_TX = "None"
      l.ValidateAll()
      dc.Insert(0, l)
      Return dc
    End SyncLock
  End Function

  ''' <summary>
  ''' Same merge and pointer swap as the custom label reload, keyed on Ref_Customer_CD.
  ''' </summary>
  Public Sub ReloadRefCustomers()
    If m_RefCustomers IsNot Nothing Then
      ' If it is loaded, then do the reload
      Dim cloneCollection As RefCustomerCollection = m_RefCustomers.GetClone
      Dim refreshCollection As New RefCustomerCollection(m_Datamanager)
      refreshCollection.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
      refreshCollection.LoadDataUsingQuery()
      If refreshCollection.Count > 0 Then
        ' Do db refresh and merge into cache
        For Each item As RefCustomer In refreshCollection
          ' Look in the current cache for the pkid
          Dim foundItem As RefCustomer = Nothing
          ' Lets look to see if we already have it
          Dim query = From s In cloneCollection _
          Where s.Ref_Customer_CD = item.Ref_Customer_CD _
          Select s
          If query IsNot Nothing AndAlso query.Count > 0 Then
            foundItem = query(0)
            ' Ok remove it from the clone
            Dim index As Integer = 0
            index = cloneCollection.IndexOf(foundItem)
            cloneCollection.RemoveAt(index)
            ' Check this row... if marked for insert/update to add otherwise ignore... the delete will handle the rest
            If item.Activ_YN = "Y" Then
              cloneCollection.Insert(index, item)
            End If
          Else
            cloneCollection.Insert(cloneCollection.Count, item)
          End If
        Next
      End If
      ' Now we switch the pointer
      SyncLock m_LockRefCustomers
        m_RefCustomers = cloneCollection
      End SyncLock
    Else
      SyncLock m_LockRefCustomers
        ' I don't expect this situation to happen very often... but there is the real possibility
        ' that we are about ready to store a fresh clean cache and that is 
        ' more up to date and a complete cache in that case
        LoadRefCustomers()
      End SyncLock
    End If
  End Sub

  ''' <summary>
  ''' The caller must hold m_LockRefCustomers. Only active rows are loaded, ordered by Name_TX.
  ''' </summary>
  Private Sub LoadRefCustomers()
    ' We are either already in SyncLock or the code that needs to sync
    ' calls us to sync
    Dim lov As New RefCustomerCollection(m_Datamanager)
    lov.Query.SetWhere_Activ_YN_Equals("Y")
    lov.Query.DataQuery.OrderBy = "Name_TX"
    lov.LoadDataUsingQuery()
    m_RefCustomers = lov
  End Sub

  Public Function GetRefCustomersNoAll() As RefCustomerCollection
    SyncLock m_LockRefCustomers
      If m_RefCustomers Is Nothing Then
        LoadRefCustomers()
      End If
      Return m_RefCustomers.GetClone()
    End SyncLock
  End Function

  Public Function GetRefCustomersWithAll() As RefCustomerCollection
    SyncLock m_LockRefCustomers
      If m_RefCustomers Is Nothing Then
        LoadRefCustomers()
      End If
      Dim dc As RefCustomerCollection = m_RefCustomers.GetClone
      Dim l As New RefCustomer
      ' The code 0 must not collide with a real customer type code, or the selection would be
      ' ambiguous.
      l.Ref_Customer_CD = 0 ' 0 is for all customers.
      l.Name_TX = "All Customer Types"
      l.ValidateAll()
      dc.Insert(0, l)
      Return dc
    End SyncLock
  End Function

  Public Function GetRefCustomersNone() As RefCustomerCollection
    SyncLock m_LockRefCustomers
      If m_RefCustomers Is Nothing Then
        LoadRefCustomers()
      End If
      Dim dc As RefCustomerCollection = m_RefCustomers.GetClone
      Dim l As New RefCustomer
      l.Ref_Customer_CD = 0 ' 0 is for all customers.
      l.Name_TX = "None"
      l.ValidateAll()
      dc.Insert(0, l)
      Return dc
    End SyncLock
  End Function

  ''' <summary>
  ''' Same merge and pointer swap, keyed on Ref_Batch_Status_CD.
  ''' </summary>
  Public Sub ReloadRefScaleBatchStatuss()
    If m_RefScaleBatchStatuss IsNot Nothing Then
      ' If it is loaded, then do the reload
      Dim cloneCollection As RefScaleBatchStatusCollection = m_RefScaleBatchStatuss.GetClone
      Dim refreshCollection As New RefScaleBatchStatusCollection(m_Datamanager)
      refreshCollection.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
      refreshCollection.LoadDataUsingQuery()
      If refreshCollection.Count > 0 Then
        ' Do db refresh and merge into cache
        For Each item As RefScaleBatchStatus In refreshCollection
          ' Look in the current cache for the pkid
          Dim foundItem As RefScaleBatchStatus = Nothing
          ' Lets look to see if we already have it
          Dim query = From s In cloneCollection _
          Where s.Ref_Batch_Status_CD = item.Ref_Batch_Status_CD _
          Select s
          If query IsNot Nothing AndAlso query.Count > 0 Then
            foundItem = query(0)
            ' Ok remove it from the clone
            Dim index As Integer = 0
            index = cloneCollection.IndexOf(foundItem)
            cloneCollection.RemoveAt(index)
            ' Check this row... if marked for insert/update to add otherwise ignore... the delete will handle the rest
            If item.Activ_YN = "Y" Then
              cloneCollection.Insert(index, item)
            End If
          Else
            cloneCollection.Insert(cloneCollection.Count, item)
          End If
        Next
      End If
      ' Now we switch the pointer
      SyncLock m_LockRefScaleBatchStatuss
        m_RefScaleBatchStatuss = cloneCollection
      End SyncLock
    Else
      SyncLock m_LockRefScaleBatchStatuss
        ' I don't expect this situation to happen very often... but there is the real possibility
        ' that we are about ready to store a fresh clean cache and that is 
        ' more up to date and a complete cache in that case
        LoadRefScaleBatchStatuss()
      End SyncLock
    End If
  End Sub

  ''' <summary>
  ''' The caller must hold m_LockRefScaleBatchStatuss. Only active rows are loaded, ordered by
  ''' Name_TX.
  ''' </summary>
  Private Sub LoadRefScaleBatchStatuss()
    ' We are either already in SyncLock or the code that needs to sync
    ' calls us to sync
    Dim lov As New RefScaleBatchStatusCollection(m_Datamanager)
    lov.Query.SetWhere_Activ_YN_Equals("Y")
    lov.Query.DataQuery.OrderBy = "Name_TX"
    lov.LoadDataUsingQuery()
    m_RefScaleBatchStatuss = lov
  End Sub

  Public Function GetRefScaleBatchStatussNoAll() As RefScaleBatchStatusCollection
    SyncLock m_LockRefScaleBatchStatuss
      If m_RefScaleBatchStatuss Is Nothing Then
        LoadRefScaleBatchStatuss()
      End If
      Return m_RefScaleBatchStatuss.GetClone()
    End SyncLock
  End Function

  Public Function GetRefScaleBatchStatussWithAll() As RefScaleBatchStatusCollection
    SyncLock m_LockRefScaleBatchStatuss
      If m_RefScaleBatchStatuss Is Nothing Then
        LoadRefScaleBatchStatuss()
      End If
      Dim dc As RefScaleBatchStatusCollection = m_RefScaleBatchStatuss.GetClone
      Dim l As New RefScaleBatchStatus
      l.Ref_Batch_Status_CD = 0 ' 0 is for all RefScaleBatchStatuss.
      l.Name_TX = "All Scale Batch Statuses"
      l.ValidateAll()
      dc.Insert(0, l)
      Return dc
    End SyncLock
  End Function

  ''' <summary>
  ''' Returns the active statuses with two extra entries in front: an "All" entry at index 0 and
  ''' an "Open and Error" entry at index 1.
  ''' </summary>
  Public Function GetRefScaleBatchStatussWithAllAndOpenError(Optional ByVal ScaleOrStore As String = "Scale") As RefScaleBatchStatusCollection
    SyncLock m_LockRefScaleBatchStatuss
      If m_RefScaleBatchStatuss Is Nothing Then
        LoadRefScaleBatchStatuss()
      End If
      Dim dc As RefScaleBatchStatusCollection = m_RefScaleBatchStatuss.GetClone
      Dim l As New RefScaleBatchStatus
      l.Ref_Batch_Status_CD = 0 ' 0 is for all RefScaleBatchStatuss.
      ' Any ScaleOrStore value other than "Scale" or "Store" leaves Name_TX unset on the "All"
      ' entry.
      If (ScaleOrStore = "Scale") Then
        l.Name_TX = "All Scale Batch Statuses"
      Else
        If (ScaleOrStore = "Store") Then
          l.Name_TX = "All Store Batch Statuses"
        End If
      End If

      l.ValidateAll()
      dc.Insert(0, l)

      Dim l2 As New RefScaleBatchStatus
      ' OPENANDERROR is not a row in the table. Code that reads this selection must recognise
      ' this code itself.
      l2.Ref_Batch_Status_CD = "OPENANDERROR"
      l2.Name_TX = "Open and Error"
      l2.ValidateAll()
      ' Inserted after the "All" entry, so it always sits second.
      dc.Insert(1, l2)
      Return dc
    End SyncLock
  End Function

  Public Function GetRefScaleBatchStatussNone() As RefScaleBatchStatusCollection
    SyncLock m_LockRefScaleBatchStatuss
      If m_RefScaleBatchStatuss Is Nothing Then
        LoadRefScaleBatchStatuss()
      End If
      Dim dc As RefScaleBatchStatusCollection = m_RefScaleBatchStatuss.GetClone
      Dim l As New RefScaleBatchStatus
      l.Ref_Batch_Status_CD = 0 ' 0 is for all RefScaleBatchStatuss.
      l.Name_TX = "None"
      l.ValidateAll()
      dc.Insert(0, l)
      Return dc
    End SyncLock
  End Function
  ''' <summary>
  ''' Same merge and pointer swap, keyed on Scale_Location_Type_CD.
  ''' </summary>
  Public Sub ReloadRefScaleLocationTypes()
    If m_RefScaleLocationTypes IsNot Nothing Then
      ' If it is loaded, then do the reload
      Dim cloneCollection As RefScaleLocationTypeCollection = m_RefScaleLocationTypes.GetClone
      Dim refreshCollection As New RefScaleLocationTypeCollection(m_Datamanager)
      refreshCollection.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
      refreshCollection.LoadDataUsingQuery()
      If refreshCollection.Count > 0 Then
        ' Do db refresh and merge into cache
        For Each item As RefScaleLocationType In refreshCollection
          ' Look in the current cache for the pkid
          Dim foundItem As RefScaleLocationType = Nothing
          ' Lets look to see if we already have it
          Dim query = From s In cloneCollection _
          Where s.Scale_Location_Type_CD = item.Scale_Location_Type_CD _
          Select s
          If query IsNot Nothing AndAlso query.Count > 0 Then
            foundItem = query(0)
            ' Ok remove it from the clone
            Dim index As Integer = 0
            index = cloneCollection.IndexOf(foundItem)
            cloneCollection.RemoveAt(index)
            ' Check this row... if marked for insert/update to add otherwise ignore... the delete will handle the rest
            If item.Activ_YN = "Y" Then
              cloneCollection.Insert(index, item)
            End If
          Else
            cloneCollection.Insert(cloneCollection.Count, item)
          End If
        Next
      End If
      ' Now we switch the pointer
      SyncLock m_LockRefScaleLocationTypes
        m_RefScaleLocationTypes = cloneCollection
      End SyncLock
    Else
      SyncLock m_LockRefScaleLocationTypes
        ' I don't expect this situation to happen very often... but there is the real possibility
        ' that we are about ready to store a fresh clean cache and that is 
        ' more up to date and a complete cache in that case
        LoadRefScaleLocationTypes()
      End SyncLock
    End If
  End Sub

  ''' <summary>
  ''' The caller must hold m_LockRefScaleLocationTypes. Only active rows are loaded, ordered by
  ''' Name_TX.
  ''' </summary>
  Private Sub LoadRefScaleLocationTypes()
    ' We are either already in SyncLock or the code that needs to sync
    ' calls us to sync
    Dim lov As New RefScaleLocationTypeCollection(m_Datamanager)
    lov.Query.SetWhere_Activ_YN_Equals("Y")
    lov.Query.DataQuery.OrderBy = "Name_TX"
    lov.LoadDataUsingQuery()
    m_RefScaleLocationTypes = lov
  End Sub

  Public Function GetRefScaleLocationTypesNoAll() As RefScaleLocationTypeCollection
    SyncLock m_LockRefScaleLocationTypes
      If m_RefScaleLocationTypes Is Nothing Then
        LoadRefScaleLocationTypes()
      End If
      Return m_RefScaleLocationTypes.GetClone()
    End SyncLock
  End Function

End Class
