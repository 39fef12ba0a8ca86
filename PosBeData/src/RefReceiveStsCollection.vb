Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' A bindable list of RefReceiveSts members that loads and saves them through its DataManager's
''' emitter data service when one is set, or its plain data service otherwise, and matches the DTOs
''' the service returns to members by DtoGUID.
''' </summary>
Public Class RefReceiveStsCollection
  Inherits BindingListView(Of RefReceiveSts)

  Private m_QueryHelper As New PosCommon.RefReceiveStsQueryHelper
  Private m_OrderByField As String = ""
  ''' <summary>
  ''' Supplies the services and UserAuth for every load and update; the parameterless constructor
  ''' leaves it Nothing, so those methods then fail on first use.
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
  ''' Sends rows added by a bound grid through NewRefReceiveSts, so they get a fresh GUID and
  ''' defaults just like rows added in code.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewRefReceiveSts()
  End Function

  Public Function NewRefReceiveSts() As RefReceiveSts
    Return NewRefReceiveSts(True)
  End Function

  ''' <summary>
  ''' With LoadDefaults False the DtoGUID stays unset, since the loading paths fill it from a DTO
  ''' right after.
  ''' </summary>
  Public Function NewRefReceiveSts(LoadDefaults As Boolean) As RefReceiveSts
    Dim lnRefReceiveSts As New RefReceiveSts()
    lnRefReceiveSts.ParentList = Me
    If LoadDefaults = True Then
      lnRefReceiveSts.DtoGUID = Guid.NewGuid
      lnRefReceiveSts.LoadDefaults()
    End If
    Me.Add(lnRefReceiveSts)
    Return lnRefReceiveSts
  End Function


  Public ReadOnly Property Query As PosCommon.RefReceiveStsQueryHelper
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
    ' The list is cleared before the fetch, so a failing service call leaves it empty.
    Me.ClearItems()
    Dim eds As EmitterDataService = m_DataManager.EmitterDataService
    Dim dtos() As dtoRefReceiveSts
    ' The data service branch closes the service in Finally, even when the call throws.
    If eds IsNot Nothing Then
      dtos = eds.GetRefReceiveStss(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray()
    Else
      With m_DataManager.DataService
        Try
            dtos = .GetRefReceiveStss(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    ' Load the Data Objects from the Data Transfer Objects.
    For Each lnDto As dtoRefReceiveSts In dtos
      Me.NewRefReceiveSts(False).LoadDataFromDto(lnDto)
    Next
  End Sub

  Public Overrides Sub LoadDataWithDetails(Id As Decimal)
    Me.ClearItems()
    Dim eds As EmitterDataService = m_DataManager.EmitterDataService
    Dim dtos() As dtoRefReceiveSts
    ' Only the data service call converts Id with CInt, which rounds ties to even (2.5 gives 2)
    ' and overflows outside the Int32 range.
    If eds IsNot Nothing Then
      dtos = eds.GetRefReceiveStsWithDetails(Id, Me.m_DataManager.UserAuth).ToArray()
    Else
      With m_DataManager.DataService
        Try
            dtos = .GetRefReceiveStsWithDetails(CInt(Id), Me.m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    ' Load the Data Objects from the Data Transfer Objects.
    For Each lnDto As dtoRefReceiveSts In dtos
      Me.NewRefReceiveSts(False).LoadDataFromDto(lnDto)
    Next
  End Sub


  Public Overrides Sub Update()
    ' Create a list of just those who have Changes, including both updates and deletes.
    Dim lnChangeList As New List(Of dtoRefReceiveSts)
    ' A member counts when it is edited or new; two edited rows, one new row and one deleted item
    ' give four DTOs, all sent in one call.
    lnChangeList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
    lnChangeList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

    Dim updatedTickets() As dtoRefReceiveSts
    Dim eds As EmitterDataService = m_DataManager.EmitterDataService
    If eds IsNot Nothing Then
      updatedTickets = eds.UpdateRefReceiveStss(lnChangeList.ToArray, Me.m_DataManager.UserAuth).ToArray()
    Else
      With m_DataManager.DataService
        Try
            updatedTickets = .UpdateRefReceiveStss(lnChangeList.ToArray, Me.m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    ' Update and remove any deleted members.
    MergeDtos(updatedTickets)
  End Sub

  Public Sub MergeDtos(dtoList() As dtoRefReceiveSts)
    For Each lnTktDto As dtoRefReceiveSts In dtoList
      With lnTktDto
        ' Deleted DTOs leave DeletedItems so the next Update does not resend them; other DTOs
        ' refresh the member with the same GUID, or are appended as a new member when none
        ' matches.
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(lnTktDto)
        End If
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefReceiveSts
    Dim lnMbr As RefReceiveSts = Nothing
    ' When several members share the GUID, the first in list order is used.
    Dim un = (From s In Me Where s.DtoGUID = g Select s)
    If un IsNot Nothing AndAlso un.Count > 0 Then
      lnMbr = un.ElementAtOrDefault(0)
    Else
      lnMbr = Me.NewRefReceiveSts(False)
    End If
    Return lnMbr
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
    ' The scan runs from the end and stops at the first hit, so only the last matching entry is
    ' removed.
    For i = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  Public Function GetClone() As RefReceiveStsCollection
    ' The clone shares this DataManager but gets a new query helper and an empty OrderbyField;
    ' members are added with Add, so this code does not set their ParentList.
    Dim lnCollection As New RefReceiveStsCollection(m_DataManager)
    For Each mbr As RefReceiveSts In Me
      lnCollection.Add(mbr.GetClone)
    Next
    Return lnCollection
  End Function

End Class
