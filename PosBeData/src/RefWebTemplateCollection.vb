''' <summary>
''' Holds RefWebTemplate items for binding and keeps them in sync with a data service reached
''' through the DataManager. LoadDataUsingQuery and LoadDataWithDetails rebuild the list from
''' fetched DTOs. Update posts pending changes and deletions and merges the answer through
''' MergeDtos, which pairs DTOs with items by DtoGUID. EmitterDataService is used whenever the
''' DataManager has one, and DataService otherwise, closed after each call.
''' </summary>
Public Class RefWebTemplateCollection
  Inherits GalriVik.BindingListView(Of RefWebTemplate)

  ''' <summary>
  ''' The same helper is returned by Query on every access, so a filter set there applies to each
  ''' later LoadDataUsingQuery.
  ''' </summary>
  Private m_QueryHelper As New PosCommon.RefWebTemplateQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  Public Sub New(dm As DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' m_DataManager stays Nothing here, so the load and update methods cannot be called on such an
  ''' instance.
  ''' </summary>
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Runs when the binding list's AddNew is used, giving a bound new row a GUID and defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewRefWebTemplate()
  End Function

  Public Function NewRefWebTemplate() As RefWebTemplate
    Return Me.NewRefWebTemplate(True)
  End Function

  ''' <summary>
  ''' True assigns a fresh DtoGUID, which lets MergeDtos find this item when its DTO comes back, and
  ''' loads defaults. False skips both because LoadDataFromDto is expected to follow. The item is
  ''' added to this list either way.
  ''' </summary>
  Public Function NewRefWebTemplate(LoadDefaults As Boolean) As RefWebTemplate
    Dim objRefWebTemplate = New RefWebTemplate()
    objRefWebTemplate.ParentList = Me
    If (LoadDefaults) Then
      objRefWebTemplate.DtoGUID = System.Guid.NewGuid
      objRefWebTemplate.LoadDefaults()
    End If

    Me.Add(objRefWebTemplate)
    Return objRefWebTemplate
  End Function

  Public ReadOnly Property Query As PosCommon.RefWebTemplateQueryHelper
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
    ' Existing rows are dropped so the result holds only what this fetch returns.
    Me.ClearItems()

    Dim bdss As EmitterDataService = m_DataManager.EmitterDataService
    If bdss IsNot Nothing Then
      For Each dtoItem As PosCommon.dtoRefWebTemplate In bdss.GetRefWebTemplates(Me.Query.DataQuery, m_DataManager.UserAuth)
        Me.NewRefWebTemplate(False).LoadDataFromDto(dtoItem)
      Next
    Else
      With m_DataManager.DataService
        Try
            For Each dtoItem As PosCommon.dtoRefWebTemplate In .GetRefWebTemplates(Me.Query.DataQuery, m_DataManager.UserAuth)
              Me.NewRefWebTemplate(False).LoadDataFromDto(dtoItem)
            Next
        Finally
            ' The Finally block closes the data service even if enumeration of the results throws
            ' part way through.
            .Close()
        End Try
      End With
    End If

  End Sub

  ''' <summary>
  ''' Fetches by Id rather than by the query helper, and replaces the list just as
  ''' LoadDataUsingQuery does.
  ''' </summary>
  Public Overrides Sub LoadDataWithDetails(Id As Decimal)
    Me.ClearItems()

    Dim bdss As EmitterDataService = m_DataManager.EmitterDataService
    If bdss IsNot Nothing Then
      For Each dtoItem As PosCommon.dtoRefWebTemplate In bdss.GetRefWebTemplateWithDetails(Id, m_DataManager.UserAuth)
        Me.NewRefWebTemplate(False).LoadDataFromDto(dtoItem)
      Next
    Else
      With m_DataManager.DataService
        Try
            For Each dtoItem As PosCommon.dtoRefWebTemplate In .GetRefWebTemplateWithDetails(Id, m_DataManager.UserAuth)
              Me.NewRefWebTemplate(False).LoadDataFromDto(dtoItem)
            Next
        Finally
            .Close()
        End Try
      End With
    End If

  End Sub

  Public Overrides Sub Update()
    Dim dtoUpdateList As New List(Of PosCommon.dtoRefWebTemplate)
    ' Only items flagged as changed or inserted are sent. With three items of which one is new,
    ' the batch starts with one DTO before any deletions are added.
    dtoUpdateList.AddRange((From s In Me Where (s.HasChanges = True Or s.IsInserted = True) Select s.GetDto))
    dtoUpdateList.AddRange((From dBo In DeletedItems Select dBo.GetDto))

    Dim bdss As EmitterDataService = m_DataManager.EmitterDataService

    Dim dtoResultList As PosCommon.dtoRefWebTemplate()
    If bdss IsNot Nothing Then
      ' ToArray turns the emitter's sequence into the array type MergeDtos expects.
      dtoResultList = bdss.UpdateRefWebTemplates(dtoUpdateList.ToArray(), m_DataManager.UserAuth).ToArray
    Else
      With m_DataManager.DataService
        Try
            dtoResultList = .UpdateRefWebTemplates(dtoUpdateList.ToArray(), m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    ' Returned DTOs are applied in order. Deletions clear DeletedItems entries, and the rest
    ' refresh or add items.
    Me.MergeDtos(dtoResultList)

  End Sub

  Public Sub MergeDtos(dtoList As PosCommon.dtoRefWebTemplate())
    For Each dtoItem As PosCommon.dtoRefWebTemplate In dtoList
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
  ''' The first item with a matching DtoGUID is reused. With no match, a defaults-free item is
  ''' appended, so a DTO for an unknown GUID becomes a new row.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As RefWebTemplate
    Dim res As RefWebTemplate = Nothing
    Dim t As IEnumerable(Of RefWebTemplate) = (From s In Me Where s.DtoGUID = g Select s)
    If t IsNot Nothing AndAlso t.Count > 0 Then
      res = t(0)
    Else
      res = NewRefWebTemplate(False)
    End If
    Return res
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
    ' Iterating from the end and returning at once removes a single entry per GUID. A GUID that is
    ' absent does nothing.
    For i As Integer = DeletedItems.Count - 1 To 0 Step -1
      If DeletedItems(i).DtoGUID = g Then
        DeletedItems.RemoveAt(i)
        Return
      End If
    Next
  End Sub

  Public Function GetClone() As RefWebTemplateCollection
    ' Copies each live item through its GetClone into a new collection with the same DataManager.
    Dim res As New RefWebTemplateCollection(m_DataManager)
    For Each sa As RefWebTemplate In Me
      res.Add(sa.GetClone())
    Next
    Return res
  End Function

End Class
