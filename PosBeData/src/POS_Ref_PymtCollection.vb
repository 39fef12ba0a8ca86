' Holds a bindable list of POS_Ref_Pymt items whose load methods clear it and refill it from DTOs
' fetched through the DataManager's service client. Update gathers changed, inserted and deleted
' items into one call and merges the DTOs that come back, matching them to items by DtoGUID. Each
' service call closes its client in a Finally block.
Imports PosCommon
Imports GalriVik
Imports System.Linq


Public Class POS_Ref_PymtCollection
  Inherits BindingListView(Of POS_Ref_Pymt)

  Private m_QueryHelper As New POS_Ref_PymtQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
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
  ''' Called by the binding list's AddNew; the returned item is already in the list with a new GUID
  ''' and its defaults loaded.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewPOS_Ref_Pymt()
  End Function

  Public Function NewPOS_Ref_Pymt() As POS_Ref_Pymt
    Return NewPOS_Ref_Pymt(True)
  End Function

  ''' <summary>
  ''' Every new item is linked through ParentList and added before it is returned; only LoadDefaults
  ''' True assigns a GUID and defaults.
  ''' </summary>
  Public Function NewPOS_Ref_Pymt(ByVal LoadDefaults As Boolean) As POS_Ref_Pymt
    Dim item As New POS_Ref_Pymt
    item.ParentList = Me
    If LoadDefaults Then
      item.DtoGUID = Guid.NewGuid
      item.LoadDefaults()
    End If
    Me.Add(item)
    Return item
  End Function


  Public ReadOnly Property Query As POS_Ref_PymtQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField() As String
    Get
      Return m_OrderByField
    End Get
    Set(ByVal value As String)
      m_OrderByField = value
    End Set
  End Property

  Public Sub LoadDataUsingQuery()
    Me.ClearItems()
    Dim client As PosBeServiceClient = m_DataManager.DataService
    Dim coll As dtoPOS_Ref_Pymt() = Nothing
    ' Close runs whether or not the call throws; a thrown exception still propagates afterwards
    ' and the loop below is skipped.
    Try
        coll = client.GetPOS_Ref_Pymts(Me.Query.DataQuery, m_DataManager.UserAuth)
    Finally
        client.Close()
    End Try
    For Each dto As dtoPOS_Ref_Pymt In coll
      Me.NewPOS_Ref_Pymt(False).LoadDataFromDto(dto)
    Next
  End Sub

  ''' <summary>
  ''' Id is a String key passed straight to the service; the result replaces the whole list, not
  ''' just one entry.
  ''' </summary>
  Public Overloads Overrides Sub LoadDataWithDetails(ByVal Id As String)
    Me.ClearItems()
    Dim client As PosBeServiceClient = m_DataManager.DataService
    Dim coll As dtoPOS_Ref_Pymt() = Nothing
    Try
        coll = client.GetPOS_Ref_PymtWithDetails(Id, m_DataManager.UserAuth)
    Finally
        client.Close()
    End Try
    For Each dto As dtoPOS_Ref_Pymt In coll
      Me.NewPOS_Ref_Pymt(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub Update()
    Dim dtoList As New List(Of dtoPOS_Ref_Pymt)
    ' Only items reporting HasChanges or IsInserted are sent, followed by every entry in
    ' DeletedItems.
    dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
    dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
    Dim client As PosBeServiceClient = m_DataManager.DataService
    Dim rDtoList As dtoPOS_Ref_Pymt() = Nothing
    Try
        rDtoList = client.UpdatePOS_Ref_Pymts(dtoList.ToArray, m_DataManager.UserAuth)
    Finally
        client.Close()
    End Try
    ' Merging after the call carries the values in the returned DTOs onto the local items with
    ' matching GUIDs.
    MergeDtos(rDtoList)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As dtoPOS_Ref_Pymt())
    For Each itemDto In dtoList
      With itemDto
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(itemDto)
        End If
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As POS_Ref_Pymt
    Dim item As POS_Ref_Pymt = Nothing
    Dim items = (From s As POS_Ref_Pymt In Me Where s.DtoGUID = g Select s)
    ' Example: with no item holding g, a blank item without defaults is appended and returned for
    ' the caller to load.
    If items IsNot Nothing AndAlso items.Count > 0 Then
      item = items(0)
    Else
      item = Me.NewPOS_Ref_Pymt(False)
    End If
    Return item
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Walks backward and stops at the first hit, removing at most one DeletedItems entry per GUID.
    For i As Int32 = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Return
      End If
    Next
  End Sub

  Public Function GetClone() As POS_Ref_PymtCollection
    ' Only live items are cloned; DeletedItems, the query helper and OrderbyField are not copied.
    Dim coll As New POS_Ref_PymtCollection(m_DataManager)
    For Each item As POS_Ref_Pymt In Me
      coll.Add(item.GetClone)
    Next
    Return coll
  End Function


End Class
