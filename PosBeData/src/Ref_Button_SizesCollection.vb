' Manages a bindable list of Ref_Button_Sizes items backed by the service behind the DataManager.
' LoadDataUsingQuery and LoadDataWithDetails discard current items and append one item per
' returned DTO. Update sends pending inserts, edits and deletions together and reconciles the list
' with the DTO array the service answers with. Reconciliation pairs DTOs with items by DtoGUID,
' and removed items stay in DeletedItems until a returned DTO flagged deleted with the same GUID
' clears them.
Imports PosCommon
Imports GalriVik
Imports System.Linq


Public Class Ref_Button_SizesCollection
  Inherits BindingListView(Of Ref_Button_Sizes)

  Private m_QueryHelper As New Ref_Button_SizesQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' Leaves m_DataManager Nothing; the load methods and Update read it, so call them only on
  ''' collections built with a DataManager.
  ''' </summary>
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  Protected Overrides Function AddNewCore() As Object
    Return NewRef_Button_Sizes()
  End Function

  Public Function NewRef_Button_Sizes() As Ref_Button_Sizes
    Return NewRef_Button_Sizes(True)
  End Function

  ''' <summary>
  ''' Every item is linked to this list through ParentList and added before it is returned; only
  ''' LoadDefaults True also assigns a new GUID and loads defaults.
  ''' </summary>
  Public Function NewRef_Button_Sizes(ByVal LoadDefaults As Boolean) As Ref_Button_Sizes
    Dim item As New Ref_Button_Sizes
    item.ParentList = Me
    If LoadDefaults Then
      item.DtoGUID = Guid.NewGuid
      item.LoadDefaults()
    End If
    Me.Add(item)
    Return item
  End Function


  Public ReadOnly Property Query As Ref_Button_SizesQueryHelper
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
    ' Clearing first means a reload replaces the list, e.g. ten items before and three DTOs
    ' returned leaves three items.
    Me.ClearItems()
    Dim client As PosBeServiceClient = m_DataManager.DataService
    Dim coll As dtoRef_Button_Sizes() = Nothing
    Try
        ' The Finally closes the client even on failure, and the exception then leaves the method
        ' before coll is read.
        coll = client.GetRef_Button_Sizess(Me.Query.DataQuery, m_DataManager.UserAuth)
    Finally
        client.Close()
    End Try
    For Each dto As dtoRef_Button_Sizes In coll
      Me.NewRef_Button_Sizes(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overloads Overrides Sub LoadDataWithDetails(ByVal Id As String)
    Me.ClearItems()
    Dim client As PosBeServiceClient = m_DataManager.DataService
    Dim coll As dtoRef_Button_Sizes() = Nothing
    Try
        coll = client.GetRef_Button_SizesWithDetails(Id, m_DataManager.UserAuth)
    Finally
        client.Close()
    End Try
    For Each dto As dtoRef_Button_Sizes In coll
      Me.NewRef_Button_Sizes(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub Update()
    Dim dtoList As New List(Of dtoRef_Button_Sizes)
    ' Items that are neither changed nor inserted are left out; DeletedItems are sent after them
    ' in the same array.
    dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
    dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
    Dim client As PosBeServiceClient = m_DataManager.DataService
    Dim rDtoList As dtoRef_Button_Sizes() = Nothing
    Try
        rDtoList = client.UpdateRef_Button_Sizess(dtoList.ToArray, m_DataManager.UserAuth)
    Finally
        client.Close()
    End Try
    MergeDtos(rDtoList)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As dtoRef_Button_Sizes())
    For Each itemDto In dtoList
      With itemDto
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          ' Non-deleted DTOs update the item with the same GUID, or fill a new one appended when
          ' no item matches.
          GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(itemDto)
        End If
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As Ref_Button_Sizes
    Dim item As Ref_Button_Sizes = Nothing
    Dim items = (From s As Ref_Button_Sizes In Me Where s.DtoGUID = g Select s)
    If items IsNot Nothing AndAlso items.Count > 0 Then
      item = items(0)
    Else
      item = Me.NewRef_Button_Sizes(False)
    End If
    Return item
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Going from the last index down, the first matching entry is removed and the scan ends.
    For i As Int32 = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Return
      End If
    Next
  End Sub

  Public Function GetClone() As Ref_Button_SizesCollection
    ' The copy keeps the same DataManager but holds clones of the current items only, with a fresh
    ' query helper.
    Dim coll As New Ref_Button_SizesCollection(m_DataManager)
    For Each item As Ref_Button_Sizes In Me
      coll.Add(item.GetClone)
    Next
    Return coll
  End Function


End Class
