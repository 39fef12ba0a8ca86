' Holds a bindable list of RefPymt objects and keeps it in step with a data service by loading,
' saving and merging. Query and ID loads replace the list contents. A save gathers changed,
' inserted and deleted items into one batch and then merges the service's reply back by GUID. The
' EmitterDataService is preferred when the DataManager has one, with a DataService opened and
' closed per call otherwise. Items are created through NewRefPymt so they are linked to this list.
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

Public Class RefPymtCollection
  Inherits BindingListView(Of RefPymt)

  Private m_QueryHelper As New RefPymtQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager


  ''' <summary>
  ''' Every load and save reads its services and UserAuth from this manager, which the empty
  ''' constructor does not set.
  ''' </summary>
  Sub New(dm As DataManager)
    m_DataManager = dm
  End Sub


  Sub New()

  End Sub


  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' AddNew requests from bound controls get a new GUID and defaults through NewRefPymt.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewRefPymt()
  End Function

  Public Function NewRefPymt() As RefPymt
    Return NewRefPymt(True)
  End Function

  ''' <summary>
  ''' False is used when a dto will populate the item, so no GUID or defaults are generated; the
  ''' item is still linked and added before being returned.
  ''' </summary>
  Public Function NewRefPymt(LoadDefaults As Boolean) As RefPymt
    Dim lNewRefPymt As New RefPymt
    lNewRefPymt.ParentList = Me

    If LoadDefaults Then
      lNewRefPymt.DtoGUID = Guid.NewGuid
      lNewRefPymt.LoadDefaults()
    End If

    Me.Add(lNewRefPymt)
    Return lNewRefPymt
  End Function

  Public ReadOnly Property Query() As RefPymtQueryHelper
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

    ' The result of the query replaces, rather than extends, what the list held.
    Me.ClearItems()

    Dim lEmitterDataService As EmitterDataService = m_DataManager.EmitterDataService

    Dim RefPymtDtos() As dtoRefPymt
    If lEmitterDataService IsNot Nothing Then
      RefPymtDtos = lEmitterDataService.GetRefPymts(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
    Else
      'otherwise we fall back to the old connection to the data center
      With m_DataManager.DataService()
        ' The DataService taken by With is closed in Finally even if the request fails.
        Try
            RefPymtDtos = .GetRefPymts(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If


    For Each dto In RefPymtDtos
      NewRefPymt(False).LoadDataFromDto(dto)
    Next

  End Sub
  Public Overrides Sub LoadDataWithDetails(ByVal ID As String)

    Me.ClearItems()

    Dim RefPymtDtos() As dtoRefPymt

    ' Detail loads always use the DataService, never the EmitterDataService.
    With m_DataManager.DataService()
      Try
          RefPymtDtos = .GetRefPymtWithDetails(ID, m_DataManager.UserAuth)
      Finally
          .Close()
      End Try
    End With

    For Each dto In RefPymtDtos
      NewRefPymt(False).LoadDataFromDto(dto)
    Next


  End Sub

  Public Overrides Sub Update()
    Dim UpdatedDtos As New List(Of dtoRefPymt)
    ' Unchanged items are left out; changed or inserted items and all DeletedItems form the batch,
    ' which is sent even when empty.
    UpdatedDtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
    UpdatedDtos.AddRange((From dBo In DeletedItems Select dBo.GetDto))


    Dim ReturnedDtos As dtoRefPymt()

    Dim lEmitterDataService As EmitterDataService = m_DataManager.EmitterDataService

    If lEmitterDataService IsNot Nothing Then
      ReturnedDtos = lEmitterDataService.UpdateRefPymts(UpdatedDtos.ToArray, m_DataManager.UserAuth).ToArray
    Else
      'otherwise we fall back to the old connection to the data center
      With m_DataManager.DataService
        Try
            ReturnedDtos = .UpdateRefPymts(UpdatedDtos.ToArray, m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    ' Merging the reply lets values returned by the service overwrite local ones.
    MergeDtos(ReturnedDtos)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As dtoRefPymt())
    ' For instance, sending P (edited) and Q (deleted) and getting both back reloads P in place
    ' and, if Q is flagged IsDeleted, removes Q from DeletedItems.
    For Each dto As dtoRefPymt In dtoList
      With dto
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Dim TargetObject As RefPymt = GetMatchingOrNewMemberByGUID(.DtoGUID)

          TargetObject.LoadDataFromDto(dto)

        End If
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefPymt
    Dim TargetObject As RefPymt = Nothing
    Dim SearchResults = (From s In Me Where s.DtoGUID = g Select s)

    ' The first item with the GUID wins; with none, a blank RefPymt is appended and handed back to
    ' be filled.
    If SearchResults IsNot Nothing AndAlso SearchResults.Count > 0 Then
      TargetObject = SearchResults(0)
    Else

      TargetObject = Me.NewRefPymt(False)

    End If

    Return TargetObject
  End Function


  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Searches from the end and stops at the first match, removing one entry only.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Return
      End If
    Next

  End Sub

  Public Function GetClone() As RefPymtCollection
    ' The clone reuses the DataManager but starts with a new query helper and an empty
    ' OrderbyField; cloned items are added directly, so this loop does not set their ParentList.
    Dim NewList As New RefPymtCollection(m_DataManager)

    For Each s In Me
      NewList.Add(s.GetClone)
    Next

    Return NewList

  End Function

End Class
