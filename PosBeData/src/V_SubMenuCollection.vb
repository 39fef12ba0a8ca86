' Keeps a bindable list of V_SubMenu items in step with the back-end service. Loading clears the
' list and wraps each returned dto in a new item. It fetches through the DataManager's emitter
' service when one is set, and through a PosBeServiceClient otherwise. Update sends changed,
' inserted and deleted items in one batch and merges the returned dtos back by DtoGUID, which is
' what ties each local item to its dto.
Imports PosCommon
Imports GalriVik
Imports System
Imports System.Data

Public Class V_SubMenuCollection
  Inherits BindingListView(Of V_SubMenu)
  
  Private m_QueryHelper As New V_SubMenuQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager
  Public Sub New(dm As DataManager)
    MyBase.New()
    m_DataManager = dm
  End Sub
  Public Sub New()
    MyBase.New()
  End Sub
  Public ReadOnly Property DataManager() As DataManager
    Get
      Return m_DataManager
    End Get
  End Property
  ''' <summary>
  ''' Items created through the binding list's AddNew therefore get a fresh DtoGUID and default
  ''' values via NewV_SubMenu(True).
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_SubMenu()
  End Function
  
  Public Function NewV_SubMenu() As V_SubMenu
    Return NewV_SubMenu(True)
  End Function
  
  ''' <summary>
  ''' With LoadDefaults True the item gets a new DtoGUID and its defaults; with False both are left
  ''' for a following LoadDataFromDto, as the load and merge paths do. Either way it is linked to
  ''' this list and appended.
  ''' </summary>
  Public Function NewV_SubMenu(LoadDefaults As Boolean) As V_SubMenu
    Dim newItem As New V_SubMenu
    newItem.ParentList = Me
    If LoadDefaults Then
      newItem.DtoGUID = Guid.NewGuid
      newItem.LoadDefaults()
    End If
    Me.Add(newItem)
    Return newItem
  End Function
  
		
  Public ReadOnly Property Query As V_SubMenuQueryHelper
    Get
      Return m_QueryHelper 
    End Get
  End Property
  
  
  Public Property OrderbyField() As String
    Get
      Return m_OrderByField
    End Get
    Set(value As String)
      m_OrderByField = value
    End Set
  End Property
		
  Public Sub LoadDataUsingQuery()
    ' Clearing first makes each call replace the contents instead of adding to them, so calling it
    ' twice with the same query does not duplicate rows.
    Me.ClearItems()
    If DataManager.EmitterDataService IsNot Nothing Then
    
    
      For Each dto As dtoV_SubMenu In DataManager.EmitterDataService.GetV_SubMenus(Query.DataQuery, DataManager.UserAuth)
        Me.NewV_SubMenu(false).LoadDataFromDto(dto)
      Next
    Else
      Using dbl As PosBeServiceClient = DataManager.DataService
      
    
        For Each dto As dtoV_SubMenu In dbl.GetV_SubMenus(Query.DataQuery, DataManager.UserAuth)
          Me.NewV_SubMenu(false).LoadDataFromDto(dto)
        Next
      End Using
    End If
    
  End Sub
  
  Public Overrides Sub LoadDataWithDetails(Id As Decimal) 
    Me.ClearItems()
    If DataManager.EmitterDataService IsNot Nothing Then
    
    
    
      
      For Each dto As dtoV_SubMenu In DataManager.EmitterDataService.GetV_SubMenuWithDetails(Id, DataManager.UserAuth)
        Me.NewV_SubMenu(false).LoadDataFromDto(dto)
      Next
    
    Else
      Using  dbl As PosBeServiceClient = DataManager.DataService
      
      
      
        
        For Each dto As dtoV_SubMenu In dbl.GetV_SubMenuWithDetails(Id, DataManager.UserAuth)
          Me.NewV_SubMenu(false).LoadDataFromDto(dto)
        Next
      End Using
    End If
    
  End Sub
  
  Public Overrides Sub Update()
    Dim revisedList As New List(Of dtoV_SubMenu)
    ' Unchanged items are left out; the batch holds only edited or inserted items plus those
    ' waiting in DeletedItems.
    revisedList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
    revisedList.AddRange(Me.DeletedItems.Select(Function(dbo) dbo.GetDto))
    Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
    Dim updatedDtos As dtoV_SubMenu()
    If emitterService IsNot Nothing Then
      updatedDtos = emitterService.UpdateV_SubMenus(revisedList.ToArray(), m_DataManager.UserAuth).ToArray()
    Else
      Dim dbl As PosBeServiceClient = m_DataManager.DataService
      Try
          updatedDtos = dbl.UpdateV_SubMenus(revisedList.ToArray(), m_DataManager.UserAuth)
      Finally
          dbl.Close()
      End Try
    End If
    MergeDtos(updatedDtos)
  End Sub
  
  ''' <summary>
  ''' A returned dto flagged deleted clears its matching entry from DeletedItems. Any other dto
  ''' overwrites the item with the same DtoGUID, so a GUID not yet in the list adds one item.
  ''' </summary>
  Public Sub MergeDtos(dtoList As dtoV_SubMenu())
    For Each dto As dtoV_SubMenu In dtoList
      With dto
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
        Else
          GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub
  
  ''' <summary>
  ''' Picks the first item whose DtoGUID equals g. A miss calls NewV_SubMenu(False), which already
  ''' adds the empty item to the list, so the caller only has to load it.
  ''' </summary>
  Function GetMatchingOrNewMemberByGUID(g As Guid) As V_SubMenu
    Dim matchingItem As V_SubMenu = Nothing
    With Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
      If .Count > 0 Then
        matchingItem = .ElementAt(0)
      Else
        matchingItem = NewV_SubMenu(False)
      End If
    End With
    Return matchingItem
  End Function
  
  Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub
  
  Public Function GetClone() As V_SubMenuCollection
    Dim newV_SubMenuCollection As V_SubMenuCollection = New V_SubMenuCollection(m_DataManager)
    
    For Each obj As V_SubMenu In Me
      newV_SubMenuCollection.Add(obj.GetClone)
    Next
    
    Return newV_SubMenuCollection
  End Function
  
End Class
