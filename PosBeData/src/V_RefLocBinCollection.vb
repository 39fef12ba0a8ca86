' Maintains a bindable list of V_RefLocBin objects with three service operations: a query load, a
' detail load by Id, and a batch update. Each operation first checks the DataManager's
' EmitterDataService and falls back to a PosBeServiceClient that is always closed. Loaded DTOs
' become items created without defaults. After an update, returned DTOs are matched to items by
' DtoGUID, so every item must keep the GUID the service knows.
Imports System
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

Public Class V_RefLocBinCollection
  Inherits BindingListView(Of V_RefLocBin)

  Private m_QueryHelper As New V_RefLocBinQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager() As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  Protected Overrides Function AddNewCore() As Object
    Return NewV_RefLocBin()
  End Function

  Public Function NewV_RefLocBin() As V_RefLocBin
    Return NewV_RefLocBin(True)
  End Function

  Public Function NewV_RefLocBin(ByVal LoadDefaults As Boolean) As V_RefLocBin
    Dim s As New V_RefLocBin
    ' ParentList is set on every item, whether it is created with defaults or loaded from a DTO.
    s.ParentList = Me
    If LoadDefaults Then
      s.DtoGUID = Guid.NewGuid
      s.LoadDefaults()
    End If

    Me.Add(s)
    Return s
  End Function

  Public ReadOnly Property Query() As V_RefLocBinQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField() As String
    Get
      Return m_OrderByField
    End Get
    Set
      m_OrderByField = Value
    End Set
  End Property

  Public Sub LoadDataUsingQuery()
    Me.ClearItems()

    Dim m_DataService As EmitterDataService = m_DataManager.EmitterDataService
    If Not m_DataService Is Nothing Then
      ' ToArray materialises the emitter's result before items are built from it.
      For Each s In m_DataService.GetV_RefLocBins(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        NewV_RefLocBin(False).LoadDataFromDto(s)
      Next
    Else
      Dim svc As PosBeServiceClient = m_DataManager.DataService
      Try
          For Each s In svc.GetV_RefLocBins(Query.DataQuery, m_DataManager.UserAuth)
            NewV_RefLocBin(False).LoadDataFromDto(s)
          Next
      Finally
          svc.Close()
      End Try
    End If

  End Sub

  ''' <summary>
  ''' ClearItems runs first, so the list ends up holding only the rows returned for this Id. If the
  ''' service returns nothing, the list is left empty.
  ''' </summary>
  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
    Me.ClearItems()
    Dim m_DataService As EmitterDataService = m_DataManager.EmitterDataService
    If Not m_DataService Is Nothing Then
      For Each s In m_DataService.GetV_RefLocBinWithDetails(Id, m_DataManager.UserAuth).ToArray
        NewV_RefLocBin(False).LoadDataFromDto(s)
      Next
    Else
      Dim svc As PosBeServiceClient = m_DataManager.DataService
      Try
          For Each s In svc.GetV_RefLocBinWithDetails(Id, m_DataManager.UserAuth)
            NewV_RefLocBin(False).LoadDataFromDto(s)
          Next
      Finally
          svc.Close()
      End Try
    End If
  End Sub

  Public Overrides Sub Update()
    Dim dtos As New List(Of dtoV_RefLocBin)
    dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
    ' Deleted items are still in DeletedItems here. They leave it only when the reply marks them
    ' IsDeleted in MergeDtos.
    dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))
    Dim dtoArray As dtoV_RefLocBin()

    Dim m_DataService As EmitterDataService = m_DataManager.EmitterDataService
    If Not m_DataService Is Nothing Then
      ' Both branches hand MergeDtos an array of the DTOs the service sent back.
      dtoArray = m_DataService.UpdateV_RefLocBins(dtos.ToArray(), m_DataManager.UserAuth).ToArray()
    Else
      Dim svc As PosBeServiceClient = m_DataManager.DataService
      Try
          dtoArray = svc.UpdateV_RefLocBins(dtos.ToArray(), m_DataManager.UserAuth)
      Finally
          svc.Close()
      End Try
    End If
    MergeDtos(dtoArray)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As dtoV_RefLocBin())
    For Each s In dtoList
      Dim dto As dtoV_RefLocBin = s
      If dto.IsDeleted Then
        RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
      Else
        GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(s)
      End If
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_RefLocBin
    Dim s As V_RefLocBin = Nothing
    ' When duplicates share a GUID, the first in list order is used. When none match, a new item
    ' is appended and returned for the caller to fill.
    Dim tmp = From m In Me Where m.DtoGUID = g Select m
    If Not tmp Is Nothing AndAlso tmp.Count > 0 Then
      s = (tmp)(0)
    Else
      s = NewV_RefLocBin(False)
    End If
    Return s
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' The reverse index loop keeps the remaining indexes valid while removing.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  Public Function GetClone() As V_RefLocBinCollection
    ' The clone reuses the same DataManager, so it loads and saves through the same services.
    Dim result As New V_RefLocBinCollection(m_DataManager)
    For Each item As V_RefLocBin In Me
      result.Add(item.GetClone())
    Next
    Return result
  End Function

End Class
