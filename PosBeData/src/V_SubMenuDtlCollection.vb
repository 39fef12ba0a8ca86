' Holds V_SubMenuDtl items for binding and keeps them in step with the back end. Each load empties
' the list, then asks the emitter service if the DataManager has one, or else a
' PosBeServiceClient. Every returned dto becomes an item created without defaults. Saving collects
' edited, inserted and deleted items into one batch, and the dtos sent back are merged into the
' list by DtoGUID.
Imports PosCommon
Imports GalriVik
Imports System
Imports System.Data

Public Class V_SubMenuDtlCollection
  Inherits BindingListView(Of V_SubMenuDtl)
  
  Private m_QueryHelper As New V_SubMenuDtlQueryHelper
  Private m_OrderByField As String = ""
  ''' <summary>
  ''' Assigned only by the constructor that takes a DataManager; the parameterless constructor
  ''' leaves it Nothing, and the load, update and clone methods all read it.
  ''' </summary>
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
    Return NewV_SubMenuDtl()
  End Function
  
  Public Function NewV_SubMenuDtl() As V_SubMenuDtl
    Return NewV_SubMenuDtl(True)
  End Function
  
  Public Function NewV_SubMenuDtl(LoadDefaults As Boolean) As V_SubMenuDtl
    Dim newItem As New V_SubMenuDtl
    newItem.ParentList = Me
    If LoadDefaults Then
      newItem.DtoGUID = Guid.NewGuid
      newItem.LoadDefaults()
    End If
    Me.Add(newItem)
    Return newItem
  End Function
  
		
  Public ReadOnly Property Query As V_SubMenuDtlQueryHelper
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
    Me.ClearItems()
    If DataManager.EmitterDataService IsNot Nothing Then
    
    
      For Each dto As dtoV_SubMenuDtl In DataManager.EmitterDataService.GetV_SubMenuDtls(Query.DataQuery, DataManager.UserAuth)
        Me.NewV_SubMenuDtl(false).LoadDataFromDto(dto)
      Next
    Else
      Using dbl As PosBeServiceClient = DataManager.DataService
      
    
        For Each dto As dtoV_SubMenuDtl In dbl.GetV_SubMenuDtls(Query.DataQuery, DataManager.UserAuth)
          Me.NewV_SubMenuDtl(false).LoadDataFromDto(dto)
        Next
      End Using
    End If
    
  End Sub
  
  ''' <summary>
  ''' Replaces the list with whatever the service returns for Id; the items start without defaults,
  ''' so the dto supplies their DtoGUID and values.
  ''' </summary>
  Public Overrides Sub LoadDataWithDetails(Id As Decimal) 
    Me.ClearItems()
    If DataManager.EmitterDataService IsNot Nothing Then
    
    
    
      
      For Each dto As dtoV_SubMenuDtl In DataManager.EmitterDataService.GetV_SubMenuDtlWithDetails(Id, DataManager.UserAuth)
        Me.NewV_SubMenuDtl(false).LoadDataFromDto(dto)
      Next
    
    Else
      Using  dbl As PosBeServiceClient = DataManager.DataService
      
      
      
        
        For Each dto As dtoV_SubMenuDtl In dbl.GetV_SubMenuDtlWithDetails(Id, DataManager.UserAuth)
          Me.NewV_SubMenuDtl(false).LoadDataFromDto(dto)
        Next
      End Using
    End If
    
  End Sub
  
  Public Overrides Sub Update()
    Dim revisedList As New List(Of dtoV_SubMenuDtl)
    revisedList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
    revisedList.AddRange(Me.DeletedItems.Select(Function(dbo) dbo.GetDto))
    Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
    Dim updatedDtos As dtoV_SubMenuDtl()
    If emitterService IsNot Nothing Then
      updatedDtos = emitterService.UpdateV_SubMenuDtls(revisedList.ToArray(), m_DataManager.UserAuth).ToArray()
    Else
      Dim dbl As PosBeServiceClient = m_DataManager.DataService
      Try
          updatedDtos = dbl.UpdateV_SubMenuDtls(revisedList.ToArray(), m_DataManager.UserAuth)
      Finally
          ' The client is closed in Finally, so it is released even when the update call throws
          ' and updatedDtos is never merged.
          dbl.Close()
      End Try
    End If
    MergeDtos(updatedDtos)
  End Sub
  
  Public Sub MergeDtos(dtoList As dtoV_SubMenuDtl())
    For Each dto As dtoV_SubMenuDtl In dtoList
      With dto
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
        Else
          ' An item whose DtoGUID is absent from the list is created here, so no returned
          ' non-deleted dto goes unapplied.
          GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub
  
  ''' <summary>
  ''' If several items share g, only the first in list order is returned and updated.
  ''' </summary>
  Function GetMatchingOrNewMemberByGUID(g As Guid) As V_SubMenuDtl
    Dim matchingItem As V_SubMenuDtl = Nothing
    With Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
      If .Count > 0 Then
        matchingItem = .ElementAt(0)
      Else
        matchingItem = NewV_SubMenuDtl(False)
      End If
    End With
    Return matchingItem
  End Function
  
  Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
    ' Walking from the end and exiting on the first hit removes at most one entry per GUID; a GUID
    ' with no entry is ignored.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub
  
  ''' <summary>
  ''' Items are cloned one by one into a collection on the same DataManager. The query helper and
  ''' order field are not carried over, so the copy starts with a new helper and an empty field.
  ''' </summary>
  Public Function GetClone() As V_SubMenuDtlCollection
    Dim newV_SubMenuDtlCollection As V_SubMenuDtlCollection = New V_SubMenuDtlCollection(m_DataManager)
    
    For Each obj As V_SubMenuDtl In Me
      newV_SubMenuDtlCollection.Add(obj.GetClone)
    Next
    
    Return newV_SubMenuDtlCollection
  End Function
  
End Class
