Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' A bindable list of RefScaleBatchStatus members kept in step with the data tier: loads rebuild
''' the list from DTOs, and Update sends pending changes and merges the service's answer back by
''' DtoGUID.
''' </summary>
Public Class RefScaleBatchStatusCollection
  Inherits BindingListView(Of RefScaleBatchStatus)

  ''' <summary>
  ''' Holds the DataQuery that LoadDataUsingQuery sends; a clone gets a new helper rather than this
  ''' one.
  ''' </summary>
  Private m_QueryHelper As New PosCommon.RefScaleBatchStatusQueryHelper
  Private m_OrderByField As String = ""
  ''' <summary>
  ''' Only the DataManager constructor sets this, and every load and update fails without it when it
  ''' reads the services.
  ''' </summary>
  Private m_DataManager As DataManager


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
  ''' Rows created by binding get a new GUID and defaults, the same as rows created in code.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewRefScaleBatchStatus()
  End Function

  Public Function NewRefScaleBatchStatus() As RefScaleBatchStatus
    Return NewRefScaleBatchStatus(True)
  End Function

  ''' <summary>
  ''' Each member points back at this list through ParentList; only with LoadDefaults True does it
  ''' get a new GUID and defaults.
  ''' </summary>
  Public Function NewRefScaleBatchStatus(LoadDefaults As Boolean) As RefScaleBatchStatus
    Dim lnRefScaleBatchStatus As New RefScaleBatchStatus()
    lnRefScaleBatchStatus.ParentList = Me
    If LoadDefaults = True Then
      lnRefScaleBatchStatus.DtoGUID = Guid.NewGuid
      lnRefScaleBatchStatus.LoadDefaults()
    End If
    Me.Add(lnRefScaleBatchStatus)
    Return lnRefScaleBatchStatus
  End Function


  Public ReadOnly Property Query As PosCommon.RefScaleBatchStatusQueryHelper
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

  ''' <summary>
  ''' Makes a call to the Data Tier to Load a Collection of Objects.
  ''' </summary>
  Public Sub LoadDataUsingQuery()
    ' Clearing first means a failing fetch leaves no stale rows, and no rows at all.
    Me.ClearItems()
    Dim eds As EmitterDataService = m_DataManager.EmitterDataService
    Dim dtos() As dtoRefScaleBatchStatus
    ' With an emitter service its result is copied to an array; otherwise the data service's array
    ' is used and the service is closed in Finally.
    If eds IsNot Nothing Then
      dtos = eds.GetRefScaleBatchStatuss(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray()
    Else
      With m_DataManager.DataService
        Try
            dtos = .GetRefScaleBatchStatuss(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    ' Load the Data Objects from the Data Transfer Objects.
    For Each lnDto As dtoRefScaleBatchStatus In dtos
      Me.NewRefScaleBatchStatus(False).LoadDataFromDto(lnDto)
    Next
  End Sub

  Public Overrides Sub LoadDataWithDetails(Id As String)
    Me.ClearItems()
    Dim dtos() As dtoRefScaleBatchStatus
    With m_DataManager.DataService
      Try
          ' Only the data service is used here, after CInt turns the Id text into an Int32;
          ' non-numeric text throws before the call, and Finally still closes the service.
          dtos = .GetRefScaleBatchStatusWithDetails(CInt(Id), Me.m_DataManager.UserAuth)
      Finally
          .Close()
      End Try
    End With

    ' Load the Data Objects from the Data Transfer Objects.
    For Each lnDto As dtoRefScaleBatchStatus In dtos
      Me.NewRefScaleBatchStatus(False).LoadDataFromDto(lnDto)
    Next
  End Sub


  Public Overrides Sub Update()
    ' Create a list of just those who have Changes, including both updates and deletes.
    Dim lnChangeList As New List(Of dtoRefScaleBatchStatus)
    ' Edited or inserted members and the deleted items go out together; the returned DTOs then
    ' drive MergeDtos.
    lnChangeList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
    lnChangeList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

    Dim updatedTickets() As dtoRefScaleBatchStatus
    Dim eds As EmitterDataService = m_DataManager.EmitterDataService
    If eds IsNot Nothing Then
      updatedTickets = eds.UpdateRefScaleBatchStatuss(lnChangeList.ToArray, Me.m_DataManager.UserAuth).ToArray()
    Else
      With m_DataManager.DataService
        Try
            updatedTickets = .UpdateRefScaleBatchStatuss(lnChangeList.ToArray, Me.m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    ' Update and remove any deleted members.
    MergeDtos(updatedTickets)
  End Sub

  Public Sub MergeDtos(dtoList() As dtoRefScaleBatchStatus)
    For Each lnTktDto As dtoRefScaleBatchStatus In dtoList
      With lnTktDto
        ' Results marked deleted clear their entry from DeletedItems; other results update the
        ' member with their GUID, and a GUID not found becomes a new member without defaults.
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(lnTktDto)
        End If
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefScaleBatchStatus
    Dim lnMbr As RefScaleBatchStatus = Nothing
    Dim un = (From s In Me Where s.DtoGUID = g Select s)
    ' un is never Nothing; a GUID with no member yields a new member appended to the list.
    If un IsNot Nothing AndAlso un.Count > 0 Then
      lnMbr = un.ElementAtOrDefault(0)
    Else
      lnMbr = Me.NewRefScaleBatchStatus(False)
    End If
    Return lnMbr
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
    ' Working from the end, only the last entry with the GUID is removed before the loop exits.
    For i = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  Public Function GetClone() As RefScaleBatchStatusCollection
    ' The clone shares the DataManager, and its members come from each member's GetClone via Add,
    ' so this code does not set their ParentList.
    Dim lnCollection As New RefScaleBatchStatusCollection(m_DataManager)
    For Each mbr As RefScaleBatchStatus In Me
      lnCollection.Add(mbr.GetClone)
    Next
    Return lnCollection
  End Function

End Class
