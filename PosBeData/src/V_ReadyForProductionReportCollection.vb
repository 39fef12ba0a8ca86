' Holds a bindable list of V_ReadyForProductionReport objects that is loaded through a query and
' saved in batches. Unlike the sibling collections, it always talks to the PosBeServiceClient from
' the DataManager and has no detail load. Update collects changed, inserted and deleted items,
' sends them in one call, and merges the reply by DtoGUID.
Imports System
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

Public Class V_ReadyForProductionReportCollection
  Inherits BindingListView(Of V_ReadyForProductionReport)

  Private m_QueryHelper As New V_ReadyForProductionReportQueryHelper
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
    Return NewV_ReadyForProductionReport()
  End Function

  Public Function NewV_ReadyForProductionReport() As V_ReadyForProductionReport
    Return NewV_ReadyForProductionReport(True)
  End Function

  Public Function NewV_ReadyForProductionReport(ByVal LoadDefaults As Boolean) As V_ReadyForProductionReport
    Dim s As New V_ReadyForProductionReport
    ' The item is linked to this list before defaults load, in case defaults need the parent.
    s.ParentList = Me
    If LoadDefaults Then
      s.DtoGUID = Guid.NewGuid
      s.LoadDefaults()
    End If

    Me.Add(s)
    Return s
  End Function

  Public ReadOnly Property Query() As V_ReadyForProductionReportQueryHelper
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
    ' The client is closed in Finally, so it is closed even if enumerating the results fails.
    Dim svc As PosBeServiceClient = m_DataManager.DataService
    Try
        For Each s In svc.GetV_ReadyForProductionReports(Query.DataQuery, m_DataManager.UserAuth)
          NewV_ReadyForProductionReport(False).LoadDataFromDto(s)
        Next
    Finally
        svc.Close()
    End Try
  End Sub

  Public Overrides Sub Update()
    Dim dtos As New List(Of dtoV_ReadyForProductionReport)
    dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
    dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))
    Dim svc As PosBeServiceClient = m_DataManager.DataService
    ' This starts as Nothing because the assignment sits inside Try. If the call throws, MergeDtos
    ' is never reached.
    Dim dtoArray As dtoV_ReadyForProductionReport() = Nothing
    Try
        dtoArray = svc.UpdateV_ReadyForProductionReports(dtos.ToArray(), m_DataManager.UserAuth)
    Finally
        svc.Close()
    End Try
    ' Merging replaces local items with the service's versions, such as values the service
    ' assigned, matched by DtoGUID.
    MergeDtos(dtoArray)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As dtoV_ReadyForProductionReport())
    For Each s In dtoList
      Dim dto As dtoV_ReadyForProductionReport = s
      If dto.IsDeleted Then
        RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
      Else
        GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(s)
      End If
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ReadyForProductionReport
    Dim s As V_ReadyForProductionReport = Nothing
    Dim tmp = From m In Me Where m.DtoGUID = g Select m
    ' The query is evaluated by Count and again by the index. If no item matches, a new empty item
    ' is created and appended.
    If Not tmp Is Nothing AndAlso tmp.Count > 0 Then
      s = (tmp)(0)
    Else
      s = NewV_ReadyForProductionReport(False)
    End If
    Return s
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Only DeletedItems are searched; items still in the list are untouched by a deleted DTO.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  Public Function GetClone() As V_ReadyForProductionReportCollection
    ' The copy shares the DataManager and holds per-item clones, so edits to the copy's items do
    ' not reach this list's items.
    Dim result As New V_ReadyForProductionReportCollection(m_DataManager)
    For Each item As V_ReadyForProductionReport In Me
      result.Add(item.GetClone())
    Next
    Return result
  End Function

End Class
