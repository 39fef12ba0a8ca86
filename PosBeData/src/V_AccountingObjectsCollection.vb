' Keeps a bindable list of V_AccountingObjects items in step with the PosBeServiceClient service.
' LoadDataUsingQuery clears the list and refills it with the rows matched by the Query helper.
' Update sends inserted, changed and deleted items in one batch, and MergeDtos folds the returned
' rows back in, matching items by DtoGUID. Loading and updating both read m_DataManager, so they
' need the constructor that takes a DataManager.
Option Strict On

Imports GalriVik

Public Class V_AccountingObjectsCollection
  Inherits BindingListView(Of V_AccountingObjects)


  Private m_QueryHelper As New PosCommon.V_AccountingObjectsQueryHelper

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

  ''' <summary>
  ''' Reached through AddNew, for example from a bound grid, so such rows get a fresh GUID and
  ''' defaults and are already in the list.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_AccountingObjects()
  End Function

  Public Function NewV_AccountingObjects() As V_AccountingObjects
    Return NewV_AccountingObjects(True)
  End Function

  ''' <summary>
  ''' Links the item to this list and appends it. With LoadDefaults False no GUID is set here, which
  ''' suits callers that fill the item straight from a dto.
  ''' </summary>
  Public Function NewV_AccountingObjects(ByVal LoadDefaults As Boolean) As V_AccountingObjects
    Dim dBo As New V_AccountingObjects

    dBo.ParentList = Me
    If LoadDefaults = True Then
      dBo.DtoGUID = System.Guid.NewGuid()
      dBo.LoadDefaults()
    End If
    Me.Add(dBo)
    Return dBo
  End Function

  Public ReadOnly Property Query() As PosCommon.V_AccountingObjectsQueryHelper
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

    ' Clearing first makes a reload replace the contents instead of adding to them.
    Me.ClearItems()

    Dim ds As PosBeServiceClient = m_DataManager.DataService
    Dim dtoList() As PosCommon.dtoV_AccountingObjects = Nothing
    Try
        dtoList = ds.GetV_AccountingObjectss(Me.Query.DataQuery, m_DataManager.UserAuth)
    Finally
        ' The client is closed even when the call throws.
        ds.Close()
    End Try

    For Each dto As PosCommon.dtoV_AccountingObjects In dtoList
      NewV_AccountingObjects(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub Update()
    Dim dtoList As New List(Of PosCommon.dtoV_AccountingObjects)
    ' Only inserted or changed live items are sent, followed by every pending deletion, so one
    ' call carries all three kinds of change.
    dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
    dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

    Dim dtos() As PosCommon.dtoV_AccountingObjects


    Dim ds As PosBeServiceClient = m_DataManager.DataService
    Try
        dtos = ds.UpdateV_AccountingObjectss(dtoList.ToArray, m_DataManager.UserAuth)
    Finally
        ds.Close()
    End Try

    MergeDtos(dtos)

  End Sub


  Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_AccountingObjects)
    For Each dto As PosCommon.dtoV_AccountingObjects In dtoList
      With dto
        ' Rows reported as deleted only leave DeletedItems. Every other row overwrites the item
        ' with the same GUID, or fills a new one if none matches.
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Dim lvMember As V_AccountingObjects = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
          lvMember.LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub


  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_AccountingObjects
    Dim dBo As V_AccountingObjects = Nothing
    ' When several items share a GUID, the first in list order wins.
    Dim mbrList As IEnumerable(Of V_AccountingObjects) = From s In Me Where s.DtoGUID = g Select s
    If mbrList IsNot Nothing AndAlso mbrList.Count > 0 Then
      dBo = mbrList(0)
    Else
      dBo = NewV_AccountingObjects(False)
    End If
    Return dBo
  End Function


  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    For i As Integer = DeletedItems.Count - 1 To 0 Step -1
      If DeletedItems(i).DtoGUID = g Then
        DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub


  Public Function GetClone() As V_AccountingObjectsCollection
    ' The copy shares this DataManager but gets a fresh query helper and an empty OrderbyField,
    ' and pending deletions are not copied.
    Dim newColl As New V_AccountingObjectsCollection(m_DataManager)
    For Each dBo As V_AccountingObjects In Me
      newColl.Add(dBo.GetClone)
    Next
    Return newColl
  End Function

End Class
