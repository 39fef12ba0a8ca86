''' <summary>
''' Keeps a bindable list of RefWebTags items and moves it to and from a data service through the
''' DataManager. Loads clear the list and rebuild it from fetched DTOs. Update sends one batch of
''' pending inserts, edits and deletions and merges the returned DTOs back by DtoGUID. Each service
''' call goes to EmitterDataService when the DataManager has one, and otherwise to DataService,
''' which is closed afterwards even on error.
''' </summary>
Public Class RefWebTagsCollection
  Inherits GalriVik.BindingListView(Of RefWebTags)

  ''' <summary>
  ''' Callers set filters on this single helper before calling LoadDataUsingQuery, which sends its
  ''' DataQuery.
  ''' </summary>
  Private m_QueryHelper As New PosCommon.RefWebTagsQueryHelper
  ''' <summary>
  ''' Unlike the category collection, this starts out as an empty string.
  ''' </summary>
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  Public Sub New(dm As DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' Without a DataManager, any later load or update fails when it reads m_DataManager.
  ''' </summary>
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Used by the binding list's AddNew, so new rows go through the defaulting path below.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewRefWebTags()
  End Function

  Public Function NewRefWebTags() As RefWebTags
    Return Me.NewRefWebTags(True)
  End Function

  ''' <summary>
  ''' Passing True gives the item a new DtoGUID and its defaults. DTO-driven callers pass False and
  ''' let LoadDataFromDto fill the item. The item is always parented to and added to this list.
  ''' </summary>
  Public Function NewRefWebTags(LoadDefaults As Boolean) As RefWebTags
    Dim objRefWebTags = New RefWebTags()
    objRefWebTags.ParentList = Me
    If (LoadDefaults) Then
      objRefWebTags.DtoGUID = System.Guid.NewGuid
      objRefWebTags.LoadDefaults()
    End If

    Me.Add(objRefWebTags)
    Return objRefWebTags
  End Function

  Public ReadOnly Property Query As PosCommon.RefWebTagsQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField As String
    Get
      Return m_OrderByField
    End Get
    Set(ByVal value As String)
      m_OrderByField = value
    End Set
  End Property

  Public Sub LoadDataUsingQuery()
    ' Clearing first means a second load does not duplicate the rows.
    Me.ClearItems()

    Dim bdss As EmitterDataService = m_DataManager.EmitterDataService
    ' The emitter path has no Close; only DataService is closed after use.
    If bdss IsNot Nothing Then
      For Each dtoItem As PosCommon.dtoRefWebTags In bdss.GetRefWebTagss(Me.Query.DataQuery, m_DataManager.UserAuth)
        Me.NewRefWebTags(False).LoadDataFromDto(dtoItem)
      Next
    Else
      With m_DataManager.DataService
        Try
            For Each dtoItem As PosCommon.dtoRefWebTags In .GetRefWebTagss(Me.Query.DataQuery, m_DataManager.UserAuth)
              Me.NewRefWebTags(False).LoadDataFromDto(dtoItem)
            Next
        Finally
            .Close()
        End Try
      End With
    End If

  End Sub

  ''' <summary>
  ''' Uses the same source choice and full replacement as LoadDataUsingQuery, but fetches by Id
  ''' instead of the query filter.
  ''' </summary>
  Public Overrides Sub LoadDataWithDetails(Id As Decimal)
    Me.ClearItems()

    Dim bdss As EmitterDataService = m_DataManager.EmitterDataService
    If bdss IsNot Nothing Then
      For Each dtoItem As PosCommon.dtoRefWebTags In bdss.GetRefWebTagsWithDetails(Id, m_DataManager.UserAuth)
        Me.NewRefWebTags(False).LoadDataFromDto(dtoItem)
      Next
    Else
      With m_DataManager.DataService
        Try
            For Each dtoItem As PosCommon.dtoRefWebTags In .GetRefWebTagsWithDetails(Id, m_DataManager.UserAuth)
              Me.NewRefWebTags(False).LoadDataFromDto(dtoItem)
            Next
        Finally
            .Close()
        End Try
      End With
    End If

  End Sub

  Public Overrides Sub Update()
    Dim dtoUpdateList As New List(Of PosCommon.dtoRefWebTags)
    dtoUpdateList.AddRange((From s In Me Where (s.HasChanges = True Or s.IsInserted = True) Select s.GetDto))
    ' Removed items are sent after the changed ones so the service sees the deletions in the same
    ' call.
    dtoUpdateList.AddRange((From dBo In DeletedItems Select dBo.GetDto))

    Dim bdss As EmitterDataService = m_DataManager.EmitterDataService

    Dim dtoResultList As PosCommon.dtoRefWebTags()
    If bdss IsNot Nothing Then
      dtoResultList = bdss.UpdateRefWebTagss(dtoUpdateList.ToArray(), m_DataManager.UserAuth).ToArray
    Else
      With m_DataManager.DataService
        Try
            dtoResultList = .UpdateRefWebTagss(dtoUpdateList.ToArray(), m_DataManager.UserAuth)
        Finally
            ' Closed in Finally, so a failed update still releases the data service.
            .Close()
        End Try
      End With
    End If

    Me.MergeDtos(dtoResultList)

  End Sub

  ''' <summary>
  ''' A deleted result only drops the matching DeletedItems entry. Any other result reloads the item
  ''' with the same GUID, or a newly added one if none matches.
  ''' </summary>
  Public Sub MergeDtos(dtoList As PosCommon.dtoRefWebTags())
    For Each dtoItem As PosCommon.dtoRefWebTags In dtoList
      With dtoItem
        If .IsDeleted = True Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dtoItem)
        End If
      End With
    Next
  End Sub

  ''' <summary>
  ''' Returns the first item whose DtoGUID equals g. Otherwise it appends a blank item, which
  ''' MergeDtos then fills from the DTO.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As RefWebTags
    Dim res As RefWebTags = Nothing
    Dim t As IEnumerable(Of RefWebTags) = (From s In Me Where s.DtoGUID = g Select s)
    If t IsNot Nothing AndAlso t.Count > 0 Then
      res = t(0)
    Else
      res = NewRefWebTags(False)
    End If
    Return res
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
    ' Walks backward and stops after the first hit, so at most one entry is removed per call.
    For i As Integer = DeletedItems.Count - 1 To 0 Step -1
      If DeletedItems(i).DtoGUID = g Then
        DeletedItems.RemoveAt(i)
        Return
      End If
    Next
  End Sub

  Public Function GetClone() As RefWebTagsCollection
    ' Items are copied through their own GetClone into a list that shares this DataManager but not
    ' this query helper.
    Dim res As New RefWebTagsCollection(m_DataManager)
    For Each sa As RefWebTags In Me
      res.Add(sa.GetClone())
    Next
    Return res
  End Function

End Class
