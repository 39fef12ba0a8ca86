' Keeps a bindable list of V_CustomLabelName items in step with the back end. Loading clears the
' list and rebuilds it from dtos, and Update sends changed, inserted and deleted items, then
' merges the reply back by DtoGUID. Every server call goes to the EmitterDataService when
' DataManager supplies one. Otherwise it goes to a PosBeServiceClient, which is closed in a
' Finally block even if the call throws. Items made here get a ParentList that points at this
' collection.
Imports GalriVik

Public Class V_CustomLabelNameCollection
  Inherits BindingListView(Of V_CustomLabelName)

  Private m_QueryHelper As New PosCommon.V_CustomLabelNameQueryHelper
  Private m_OrderByField As String = ""

  ''' <summary>
  ''' Source of the service, the client and UserAuth. The parameterless constructor leaves it
  ''' Nothing, and then loading or updating throws NullReferenceException.
  ''' </summary>
  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  Public Sub New()
    'for Serialization
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property
  ''' <summary>
  ''' Runs when a bound control or caller uses AddNew. The item returned already has a fresh GUID
  ''' and defaults and is already in the list.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_CustomLabelName()
  End Function

  Public Function NewV_CustomLabelName() As V_CustomLabelName
    Return NewV_CustomLabelName(True)
  End Function

  ''' <summary>
  ''' True is for user-created items, which get a new DtoGUID and defaults. Loaders pass False
  ''' because LoadDataFromDto fills the item right after.
  ''' </summary>
  Public Function NewV_CustomLabelName(ByVal LoadDefaults As Boolean) As V_CustomLabelName
    Dim NewV_CustomLabelNameO As New V_CustomLabelName
    NewV_CustomLabelNameO.ParentList = Me
    If LoadDefaults Then
      NewV_CustomLabelNameO.DtoGUID = System.Guid.NewGuid()
      NewV_CustomLabelNameO.LoadDefaults()
    End If
    Me.Add(NewV_CustomLabelNameO)
    Return NewV_CustomLabelNameO
  End Function

  Public ReadOnly Property Query As PosCommon.V_CustomLabelNameQueryHelper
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
    Me.ClearItems()
    Dim dtoList As PosCommon.dtoV_CustomLabelName()
    Dim client As PosBeServiceClient

    Dim service As EmitterDataService = m_DataManager.EmitterDataService()
    If service IsNot Nothing Then
      dtoList = service.GetV_CustomLabelNames(Query.DataQuery, m_DataManager.UserAuth).ToArray
    Else
      client = m_DataManager.DataService()
      Try
          dtoList = client.GetV_CustomLabelNames(Query.DataQuery, m_DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If

    For Each dto As PosCommon.dtoV_CustomLabelName In dtoList
      Me.NewV_CustomLabelName(False).LoadDataFromDto(dto)
    Next
  End Sub
  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
    Me.ClearItems()
    Dim dtoList As PosCommon.dtoV_CustomLabelName()
    Dim client As PosBeServiceClient

    Dim service As EmitterDataService = m_DataManager.EmitterDataService()
    If service IsNot Nothing Then
      dtoList = service.GetV_CustomLabelNameWithDetails(Id, m_DataManager.UserAuth).ToArray
    Else
      client = m_DataManager.DataService()
      Try
          ' Only this path narrows Id with CInt, which rounds fractions to even (2.5 becomes 2)
          ' and throws OverflowException outside the Integer range.
          dtoList = client.GetV_CustomLabelNameWithDetails(CInt(Id), m_DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If

    For Each dto As PosCommon.dtoV_CustomLabelName In dtoList
      Me.NewV_CustomLabelName(False).LoadDataFromDto(dto)
    Next
  End Sub
  ''' <summary>
  ''' Sends one batch of every item with HasChanges or IsInserted plus every entry in DeletedItems,
  ''' even when that batch is empty, and then merges the reply by DtoGUID.
  ''' </summary>
  Public Overrides Sub Update()
    Dim UpdateList As New List(Of PosCommon.dtoV_CustomLabelName)
    'first add all the changed items 
    UpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
    'now add the deleted ones
    UpdateList.AddRange(From dBo In DeletedItems Select dBo.GetDto)
    'send the updates to the server. 
    Dim dl() As PosCommon.dtoV_CustomLabelName
    Dim client As PosBeServiceClient
    Dim service As EmitterDataService = m_DataManager.EmitterDataService()
    If service IsNot Nothing Then
      dl = service.UpdateV_CustomLabelNames(UpdateList.ToArray, m_DataManager.UserAuth).ToArray
    Else
      client = m_DataManager.DataService()
      Try
          dl = client.UpdateV_CustomLabelNames(UpdateList.ToArray, m_DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If
    MergeDtos(dl)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_CustomLabelName())
    'Call this method with updated data objects returned from the server. 
    'It will sync the new data with the objects in this collection

    For Each dto As PosCommon.dtoV_CustomLabelName In dtoList
      With dto
        ' A deleted dto only clears its pending entry from DeletedItems, so a later Update does
        ' not resend it.
        If .IsDeleted Then
          'if this one is marked as deleted then Get rid of it in the collection
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Dim obj As V_CustomLabelName
          ' A GUID that is not yet in the list gets a new member appended.
          obj = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
          obj.LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_CustomLabelName
    Dim ReturnMember As V_CustomLabelName = Nothing
    Dim ExistingMember = From s In Me Where s.DtoGUID = g Select s
    If ExistingMember IsNot Nothing AndAlso ExistingMember.Count > 0 Then
      ReturnMember = ExistingMember(0)
    Else
      ReturnMember = Me.NewV_CustomLabelName(False)
    End If
    Return ReturnMember
  End Function
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    'When we try and update the server with deleted items we don't want to try again later when there are no changes. 
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  ''' <summary>
  ''' The clone shares m_DataManager and holds a clone of each item. Its query helper and
  ''' OrderbyField start new and empty rather than copied.
  ''' </summary>
  Public Function GetClone() As V_CustomLabelNameCollection
    Dim ReturnList As New V_CustomLabelNameCollection(m_DataManager)
    For Each iObj As V_CustomLabelName In Me
      ReturnList.Add(iObj.GetClone)
    Next
    Return ReturnList
  End Function

End Class
