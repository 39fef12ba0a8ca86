''' <summary>
''' Keeps a bindable list of RefWebCategory items in step with a data service held by the
''' DataManager. The two load methods replace the list with DTOs fetched from the DataManager's
''' EmitterDataService when it exists, or else from its DataService, which is closed after each
''' call. Update sends added, edited and deleted items as one batch. MergeDtos then matches the
''' returned DTOs back to items by DtoGUID. The load and update methods read m_DataManager, so the
''' collection must be built with the constructor that takes one.
''' </summary>
Public Class RefWebCategoryCollection
  Inherits GalriVik.BindingListView(Of RefWebCategory)

  ''' <summary>
  ''' One helper instance lasts as long as the collection, so filters set on Query stay in place
  ''' until LoadDataUsingQuery sends its DataQuery.
  ''' </summary>
  Private m_QueryHelper As New PosCommon.RefWebCategoryQueryHelper
  Private m_OrderByField As String = "Ref_Web_Category_ID"
  Private m_DataManager As DataManager

  Public Sub New(dm As DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' Leaves m_DataManager as Nothing, so the load and update methods, which read it, need the other
  ''' constructor.
  ''' </summary>
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Runs when the binding list's AddNew is used, so a row added from a bound grid gets a fresh
  ''' GUID and default values.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewRefWebCategory()
  End Function

  Public Function NewRefWebCategory() As RefWebCategory
    Return Me.NewRefWebCategory(True)
  End Function

  ''' <summary>
  ''' With LoadDefaults True the item gets a new DtoGUID, which MergeDtos later matches returned
  ''' DTOs against, plus its defaults. Loading paths pass False because the DTO fills the item. In
  ''' both cases the item is parented to this list and added to it.
  ''' </summary>
  Public Function NewRefWebCategory(LoadDefaults As Boolean) As RefWebCategory
    Dim objRefWebCategory = New RefWebCategory()
    objRefWebCategory.ParentList = Me
    If (LoadDefaults) Then
      objRefWebCategory.DtoGUID = System.Guid.NewGuid
      objRefWebCategory.LoadDefaults()
    End If

    Me.Add(objRefWebCategory)
    Return objRefWebCategory
  End Function

  Public ReadOnly Property Query As PosCommon.RefWebCategoryQueryHelper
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
    ' Current items are discarded first, so each load replaces the list rather than appending to
    ' it.
    Me.ClearItems()

    Dim bdss As EmitterDataService = m_DataManager.EmitterDataService
    ' When present, the emitter service takes priority and is not closed here.
    If bdss IsNot Nothing Then
      For Each dtoItem As PosCommon.dtoRefWebCategory In bdss.GetRefWebCategorys(Me.Query.DataQuery, m_DataManager.UserAuth)
        Me.NewRefWebCategory(False).LoadDataFromDto(dtoItem)
      Next
    Else
      With m_DataManager.DataService
        Try
            For Each dtoItem As PosCommon.dtoRefWebCategory In .GetRefWebCategorys(Me.Query.DataQuery, m_DataManager.UserAuth)
              Me.NewRefWebCategory(False).LoadDataFromDto(dtoItem)
            Next
        Finally
            ' Runs even when the fetch throws, so the data service is closed on failure too.
            .Close()
        End Try
      End With
    End If

  End Sub

  Public Overrides Sub LoadDataWithDetails(Id As Decimal)
    Me.ClearItems()

    Dim bdss As EmitterDataService = m_DataManager.EmitterDataService
    If bdss IsNot Nothing Then
      For Each dtoItem As PosCommon.dtoRefWebCategory In bdss.GetRefWebCategoryWithDetails(Id, m_DataManager.UserAuth)
        Me.NewRefWebCategory(False).LoadDataFromDto(dtoItem)
      Next
    Else
      With m_DataManager.DataService
        Try
            For Each dtoItem As PosCommon.dtoRefWebCategory In .GetRefWebCategoryWithDetails(Id, m_DataManager.UserAuth)
              Me.NewRefWebCategory(False).LoadDataFromDto(dtoItem)
            Next
        Finally
            .Close()
        End Try
      End With
    End If

  End Sub

  Public Overrides Sub Update()
    Dim dtoUpdateList As New List(Of PosCommon.dtoRefWebCategory)
    ' Unchanged items are left out. With A edited, B untouched and C removed, the batch holds A
    ' and then C.
    dtoUpdateList.AddRange((From s In Me Where (s.HasChanges = True Or s.IsInserted = True) Select s.GetDto))
    dtoUpdateList.AddRange((From dBo In DeletedItems Select dBo.GetDto))

    Dim bdss As EmitterDataService = m_DataManager.EmitterDataService

    Dim dtoResultList As PosCommon.dtoRefWebCategory()
    If bdss IsNot Nothing Then
      ' The emitter returns a sequence, which is turned into the array that MergeDtos takes.
      dtoResultList = bdss.UpdateRefWebCategorys(dtoUpdateList.ToArray(), m_DataManager.UserAuth).ToArray
    Else
      With m_DataManager.DataService
        Try
            dtoResultList = .UpdateRefWebCategorys(dtoUpdateList.ToArray(), m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    ' A DTO the service does not return leaves its item, or its DeletedItems entry, as it was.
    Me.MergeDtos(dtoResultList)

  End Sub

  Public Sub MergeDtos(dtoList As PosCommon.dtoRefWebCategory())
    For Each dtoItem As PosCommon.dtoRefWebCategory In dtoList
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
  ''' Items are matched on DtoGUID. With no match, a new item without defaults is added; with
  ''' several matches, the first one wins. The query is enumerated once for Count and again for the
  ''' index.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As RefWebCategory
    Dim res As RefWebCategory = Nothing
    Dim t As IEnumerable(Of RefWebCategory) = (From s In Me Where s.DtoGUID = g Select s)
    If t IsNot Nothing AndAlso t.Count > 0 Then
      res = t(0)
    Else
      res = NewRefWebCategory(False)
    End If
    Return res
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
    ' Scanning from the end, only the last entry with this GUID is removed, and then the method
    ' returns. If nothing matches, nothing changes.
    For i As Integer = DeletedItems.Count - 1 To 0 Step -1
      If DeletedItems(i).DtoGUID = g Then
        DeletedItems.RemoveAt(i)
        Return
      End If
    Next
  End Sub

  Public Function GetClone() As RefWebCategoryCollection
    ' The clone shares this DataManager but gets its own query helper and order field. Only live
    ' items are copied, each through its own GetClone.
    Dim res As New RefWebCategoryCollection(m_DataManager)
    For Each sa As RefWebCategory In Me
      res.Add(sa.GetClone())
    Next
    Return res
  End Function

End Class
