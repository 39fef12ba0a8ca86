' Manages a bindable list of V_TabletItemTotal items loaded from and saved to the back-end
' service. LoadDataUsingQuery refills it from the query built through Query, using the
' DataManager's emitter service when set and a PosBeServiceClient otherwise. Update posts the
' changed, inserted and deleted items and then merges the returned dtos, matching them to items by
' DtoGUID.
Imports PosCommon
Imports GalriVik
Imports System
Imports System.Data

Public Class V_TabletItemTotalCollection
  Inherits BindingListView(Of V_TabletItemTotal)
  
  ''' <summary>
  ''' Each collection owns its own helper, and its DataQuery is what LoadDataUsingQuery sends, so
  ''' filters must be set on Query before loading.
  ''' </summary>
  Private m_QueryHelper As New V_TabletItemTotalQueryHelper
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
  Protected Overrides Function AddNewCore() As Object
    Return NewV_TabletItemTotal()
  End Function
  
  Public Function NewV_TabletItemTotal() As V_TabletItemTotal
    Return NewV_TabletItemTotal(True)
  End Function
  
  ''' <summary>
  ''' Only the True path assigns a new DtoGUID; items built with False depend on LoadDataFromDto for
  ''' theirs.
  ''' </summary>
  Public Function NewV_TabletItemTotal(LoadDefaults As Boolean) As V_TabletItemTotal
    Dim newItem As New V_TabletItemTotal
    newItem.ParentList = Me
    If LoadDefaults Then
      newItem.DtoGUID = Guid.NewGuid
      newItem.LoadDefaults()
    End If
    Me.Add(newItem)
    Return newItem
  End Function
  
		
  Public ReadOnly Property Query As V_TabletItemTotalQueryHelper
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
    ' Old items are discarded before fetching, so the list holds only the current query's results.
    Me.ClearItems()
    If DataManager.EmitterDataService IsNot Nothing Then
    
    
      For Each dto As dtoV_TabletItemTotal In DataManager.EmitterDataService.GetV_TabletItemTotals(Query.DataQuery, DataManager.UserAuth)
        Me.NewV_TabletItemTotal(false).LoadDataFromDto(dto)
      Next
    Else
      Using dbl As PosBeServiceClient = DataManager.DataService
      
    
        For Each dto As dtoV_TabletItemTotal In dbl.GetV_TabletItemTotals(Query.DataQuery, DataManager.UserAuth)
          Me.NewV_TabletItemTotal(false).LoadDataFromDto(dto)
        Next
      End Using
    End If
    
  End Sub
  
  Public Overrides Sub Update()
    Dim revisedList As New List(Of dtoV_TabletItemTotal)
    ' An item is sent when it has changes or is inserted; deleted items come from DeletedItems
    ' rather than from the list itself.
    revisedList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
    revisedList.AddRange(Me.DeletedItems.Select(Function(dbo) dbo.GetDto))
    Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
    Dim updatedDtos As dtoV_TabletItemTotal()
    If emitterService IsNot Nothing Then
      ' The emitter result is converted with ToArray so both branches hand MergeDtos the same
      ' array type.
      updatedDtos = emitterService.UpdateV_TabletItemTotals(revisedList.ToArray(), m_DataManager.UserAuth).ToArray()
    Else
      Dim dbl As PosBeServiceClient = m_DataManager.DataService
      Try
          updatedDtos = dbl.UpdateV_TabletItemTotals(revisedList.ToArray(), m_DataManager.UserAuth)
      Finally
          dbl.Close()
      End Try
    End If
    MergeDtos(updatedDtos)
  End Sub
  
  Public Sub MergeDtos(dtoList As dtoV_TabletItemTotal())
    For Each dto As dtoV_TabletItemTotal In dtoList
      With dto
        If .IsDeleted Then
          ' A deleted dto only removes the pending entry from DeletedItems; the list itself is not
          ' touched.
          RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
        Else
          GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub
  
  Function GetMatchingOrNewMemberByGUID(g As Guid) As V_TabletItemTotal
    Dim matchingItem As V_TabletItemTotal = Nothing
    With Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
      If .Count > 0 Then
        matchingItem = .ElementAt(0)
      Else
        matchingItem = NewV_TabletItemTotal(False)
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
  
  ''' <summary>
  ''' The clone holds copies made by each item's GetClone and shares this DataManager; query
  ''' settings are not copied.
  ''' </summary>
  Public Function GetClone() As V_TabletItemTotalCollection
    Dim newV_TabletItemTotalCollection As V_TabletItemTotalCollection = New V_TabletItemTotalCollection(m_DataManager)
    
    For Each obj As V_TabletItemTotal In Me
      newV_TabletItemTotalCollection.Add(obj.GetClone)
    Next
    
    Return newV_TabletItemTotalCollection
  End Function
  
End Class
