' Holds V_Customer_Contact items, either for one parent V_Customer or for a standalone query, and
' keeps them in step with the back end. Loading clears and rebuilds the list from dtos, and Update
' sends changed, inserted and deleted items and merges the reply by DtoGUID. Calls use the
' EmitterDataService when one is supplied, else a PosBeServiceClient closed in Finally. All calls
' read the DataManager property rather than the field, so a list built from a parent V_Customer
' borrows the DataManager of that customer's ParentList.
Imports GalriVik

Public Class V_Customer_ContactCollection
  Inherits BindingListView(Of V_Customer_Contact)

  Private m_QueryHelper As New PosCommon.V_Customer_ContactQueryHelper
  Private m_OrderByField As String = ""

  Private m_DataManager As DataManager
  ''' <summary>
  ''' Set only by the parent constructor and copied by GetClone. It lets the DataManager property
  ''' work when m_DataManager is Nothing.
  ''' </summary>
  Private m_ParentV_Customer As V_Customer

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  Public Sub New(ByVal parentO As V_Customer)
    m_ParentV_Customer = parentO
  End Sub

  Public Sub New()
    'for Serialization
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      ' Falls back to the parent's list. With neither field set, as after the parameterless
      ' constructor, this throws NullReferenceException.
      If m_DataManager Is Nothing Then
        Return m_ParentV_Customer.ParentList.DataManager
      Else
        Return m_DataManager
      End If
    End Get
  End Property
  Protected Overrides Function AddNewCore() As Object
    Return NewV_Customer_Contact()
  End Function

  Public Function NewV_Customer_Contact() As V_Customer_Contact
    Return NewV_Customer_Contact(True)
  End Function

  ''' <summary>
  ''' True gives user-created items a new DtoGUID and defaults. False is for items that
  ''' LoadDataFromDto fills next.
  ''' </summary>
  Public Function NewV_Customer_Contact(ByVal LoadDefaults As Boolean) As V_Customer_Contact
    Dim NewV_Customer_ContactO As New V_Customer_Contact
    NewV_Customer_ContactO.ParentList = Me
    If LoadDefaults Then
      NewV_Customer_ContactO.DtoGUID = System.Guid.NewGuid()
      NewV_Customer_ContactO.LoadDefaults()
    End If
    Me.Add(NewV_Customer_ContactO)
    Return NewV_Customer_ContactO
  End Function

  Public ReadOnly Property Query As PosCommon.V_Customer_ContactQueryHelper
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
    Dim dtoList As PosCommon.dtoV_Customer_Contact()
    Dim client As PosBeServiceClient

    Dim service As EmitterDataService = DataManager.EmitterDataService()
    If service IsNot Nothing Then
      dtoList = service.GetV_Customer_Contacts(Query.DataQuery, DataManager.UserAuth).ToArray
    Else
      client = DataManager.DataService()
      Try
          dtoList = client.GetV_Customer_Contacts(Query.DataQuery, DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If

    For Each dto As PosCommon.dtoV_Customer_Contact In dtoList
      Me.NewV_Customer_Contact(False).LoadDataFromDto(dto)
    Next
  End Sub
  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
    Me.ClearItems()
    Dim dtoList As PosCommon.dtoV_Customer_Contact()
    Dim client As PosBeServiceClient

    Dim service As EmitterDataService = DataManager.EmitterDataService()
    If service IsNot Nothing Then
      dtoList = service.GetV_Customer_ContactWithDetails(Id, DataManager.UserAuth).ToArray
    Else
      client = DataManager.DataService()
      Try
          ' The client path narrows Id with CInt, rounding fractions to even (3.5 becomes 4) and
          ' throwing OverflowException outside the Integer range. The service path keeps the
          ' Decimal.
          dtoList = client.GetV_Customer_ContactWithDetails(CInt(Id), DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If

    For Each dto As PosCommon.dtoV_Customer_Contact In dtoList
      Me.NewV_Customer_Contact(False).LoadDataFromDto(dto)
    Next
  End Sub
  ''' <summary>
  ''' Builds one batch from items with HasChanges or IsInserted plus all DeletedItems. The batch is
  ''' sent even when empty, and the returned dtos are merged by DtoGUID.
  ''' </summary>
  Public Overrides Sub Update()
    Dim UpdateList As New List(Of PosCommon.dtoV_Customer_Contact)
    'first add all the changed items 
    UpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
    'now add the deleted ones
    UpdateList.AddRange(From dBo In DeletedItems Select dBo.GetDto)
    'send the updates to the server. 
    Dim dl() As PosCommon.dtoV_Customer_Contact
    Dim client As PosBeServiceClient
    Dim service As EmitterDataService = DataManager.EmitterDataService()
    If service IsNot Nothing Then
      dl = service.UpdateV_Customer_Contacts(UpdateList.ToArray, DataManager.UserAuth).ToArray
    Else
      client = DataManager.DataService()
      Try
          dl = client.UpdateV_Customer_Contacts(UpdateList.ToArray, DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If
    MergeDtos(dl)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_Customer_Contact())
    'Call this method with updated data objects returned from the server. 
    'It will sync the new data with the objects in this collection

    For Each dto As PosCommon.dtoV_Customer_Contact In dtoList
      With dto
        ' Deleted replies only drop their pending entry from DeletedItems, so a later Update does
        ' not resend them. Other replies refresh the matching item or append a new one.
        If .IsDeleted Then
          'if this one is marked as deleted then Get rid of it in the collection
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Dim obj As V_Customer_Contact
          obj = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
          obj.LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Customer_Contact
    Dim ReturnMember As V_Customer_Contact = Nothing
    Dim ExistingMember = From s In Me Where s.DtoGUID = g Select s
    ' The query is never Nothing. Count enumerates it, and ExistingMember(0) enumerates it again
    ' to take the first match in list order.
    If ExistingMember IsNot Nothing AndAlso ExistingMember.Count > 0 Then
      ReturnMember = ExistingMember(0)
    Else
      ReturnMember = Me.NewV_Customer_Contact(False)
    End If
    Return ReturnMember
  End Function
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    'When we try and update the server with deleted items we don't want to try again later when there are no changes. 
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      ' The scan runs backwards and stops at the first hit, so among duplicate GUIDs only the
      ' entry with the highest index is removed.
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  Public Function GetClone() As V_Customer_ContactCollection
    ' m_DataManager may be Nothing here, and copying the parent reference keeps the clone's
    ' DataManager fallback working. Only the items are cloned, while the query helper and
    ' OrderbyField start fresh.
    Dim ReturnList As New V_Customer_ContactCollection(m_DataManager)
    ReturnList.m_ParentV_Customer = m_ParentV_Customer
    For Each iObj As V_Customer_Contact In Me
      ReturnList.Add(iObj.GetClone)
    Next
    Return ReturnList
  End Function

End Class
