''' <summary>
''' Keeps a bindable list of RefWebType items in step with the data service, which exchanges them as
''' dtoRefWebType arrays. Both load methods clear the list and refill it from dtos fetched either
''' with the query helper's criteria or by id. Update sends every changed, inserted and deleted item
''' in one call and merges the returned dtos back by DtoGUID. Each service call is followed by Close
''' in a Finally block.
''' </summary>
Public Class RefWebTypeCollection
  Inherits GalriVik.BindingListView(Of RefWebType)


  Private m_QueryHelper As New PosCommon.RefWebTypeQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager
  ''' <summary>
  ''' Load and update read DataService and UserAuth from this manager, so they need this constructor
  ''' rather than the empty one.
  ''' </summary>
  Public Sub New(dm As DataManager)
    m_DataManager = dm
  End Sub
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Create a new RefWebType object and add it to the collection.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewRefWebType()
  End Function

  ''' <summary>
  ''' Create a new RefWebType object and add it to the collection.
  ''' </summary>
  Public Function NewRefWebType() As RefWebType
    Return Me.NewRefWebType(True)
  End Function

  ''' <summary>
  ''' Create a new RefWebType object and add it to the collection.
  ''' </summary>
  ''' <param name="LoadDefaults">Determines whether to call LoadDefaults</param>
  Public Function NewRefWebType(ByVal LoadDefaults As Boolean) As RefWebType

    Dim r As RefWebType = New RefWebType()
    r.ParentList = Me

    ' Items built from dtos pass False, so LoadDataFromDto, not a new GUID and defaults, supplies
    ' their state.
    If LoadDefaults Then
      'Set guid here as used in reference type load
      r.DtoGUID = Guid.NewGuid
      r.LoadDefaults()
    End If
    Me.Add(r)

    Return r

  End Function

  ''' <summary>
  ''' Returns the same helper on every call; set its criteria before LoadDataUsingQuery, which sends
  ''' Query.DataQuery.
  ''' </summary>
  Public ReadOnly Property Query() As PosCommon.RefWebTypeQueryHelper
    Get
      Return Me.m_QueryHelper
    End Get
  End Property
  Public Property OrderbyField() As String
    Get
      Return Me.m_OrderByField
    End Get
    Set(ByVal value As String)
      Me.m_OrderByField = value
    End Set
  End Property

  Public Overloads Sub LoadDataUsingQuery()
    Me.ClearItems()
    Dim Service = Me.m_DataManager.DataService
    Dim dtoList As PosCommon.dtoRefWebType() = Nothing
    ' If the call throws, Close still runs and the exception leaves before refilling, so the list
    ' stays empty after ClearItems.
    Try
        dtoList = Service.GetRefWebTypes(Query.DataQuery, m_DataManager.UserAuth)
    Finally
        Service.Close()
    End Try
    For Each dto In dtoList
      Me.NewRefWebType(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub LoadDataWithDetails(Id As String)
    Me.ClearItems()
    Dim Service = Me.m_DataManager.DataService
    Dim dtoList As PosCommon.dtoRefWebType() = Nothing
    Try
        ' CInt throws when Id is not numeric text, such as "abc".
        dtoList = Service.GetRefWebTypeWithDetails(CInt(Id), m_DataManager.UserAuth)
    Finally
        Service.Close()
    End Try
    For Each dto In dtoList
      Me.NewRefWebType(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub Update()

    Dim UpdateList As New List(Of PosCommon.dtoRefWebType)
    ' Everything goes in one batch: two edited items, one new item and one deleted item send four
    ' dtos in a single UpdateRefWebTypes call.
    UpdateList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
    UpdateList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
    Dim Service = Me.m_DataManager.DataService
    Dim updatedDtos As PosCommon.dtoRefWebType() = Nothing
    Try
        updatedDtos = Service.UpdateRefWebTypes(UpdateList.ToArray, m_DataManager.UserAuth)
    Finally
        Service.Close()
    End Try
    Me.MergeDtos(updatedDtos)
  End Sub
  Public Sub MergeDtos(dtoList As PosCommon.dtoRefWebType())

    ' A dto flagged IsDeleted drops the pending entry from DeletedItems; any other dto refreshes
    ' the member with the same DtoGUID or appends a new one.
    For Each dto In dtoList
      With dto
        If .IsDeleted = True Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub
  Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefWebType

    Dim r As RefWebType = Nothing
    Dim q = From s In Me Where s.DtoGUID = g Select s
    ' Only the first member with a matching GUID is refreshed; with no match, a member is appended
    ' without defaults.
    If q IsNot Nothing AndAlso q.Count > 0 Then
      r = q(0)
    Else
      r = Me.NewRefWebType(False)
    End If
    Return r
  End Function
  Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)

    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next

  End Sub

  Public Function GetClone() As RefWebTypeCollection

    ' The copy shares the DataManager and clones each item, but gets a fresh query helper and
    ' order field and no deleted items.
    Dim r As New RefWebTypeCollection(m_DataManager)
    For Each dbo In Me
      r.Add(dbo.GetClone)
    Next
    Return r
  End Function

End Class
