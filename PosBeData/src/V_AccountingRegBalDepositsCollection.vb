' Keeps a bindable list of V_AccountingRegBalDeposits items in step with a backing service. The
' list can be filled in two ways: by the rows matched by the Query helper, or by the detail rows
' for one Id. Each fill clears the list and appends new items loaded from dtos. Update sends
' inserted, changed and deleted items together and merges the reply by DtoGUID. Every service call
' goes through DataManager.EmitterDataService when it is set, and through a PosBeServiceClient
' that is closed afterwards otherwise.
Option Strict On

Imports GalriVik

Public Class V_AccountingRegBalDepositsCollection
  Inherits BindingListView(Of V_AccountingRegBalDeposits)


  Private m_QueryHelper As New PosCommon.V_AccountingRegBalDepositsQueryHelper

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
  ''' Reached through AddNew, so rows added from a bound control get a fresh GUID, defaults, and are
  ''' appended.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_AccountingRegBalDeposits()
  End Function

  Public Function NewV_AccountingRegBalDeposits() As V_AccountingRegBalDeposits
    Return NewV_AccountingRegBalDeposits(True)
  End Function

  ''' <summary>
  ''' Sets ParentList, then adds the item to this list. With LoadDefaults False nothing is assigned
  ''' to DtoGUID, so callers here follow with LoadDataFromDto.
  ''' </summary>
  Public Function NewV_AccountingRegBalDeposits(ByVal LoadDefaults As Boolean) As V_AccountingRegBalDeposits
    Dim dBo As New V_AccountingRegBalDeposits

    dBo.ParentList = Me
    If LoadDefaults = True Then
      dBo.DtoGUID = System.Guid.NewGuid()
      dBo.LoadDefaults()
    End If
    Me.Add(dBo)
    Return dBo
  End Function

  Public ReadOnly Property Query() As PosCommon.V_AccountingRegBalDepositsQueryHelper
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

    ' Clearing first keeps a reload from mixing old and new rows.
    Me.ClearItems()


    Dim dtoList() As PosCommon.dtoV_AccountingRegBalDeposits
    ' The emitter result is turned into an array with ToArray. This path opens no client, so
    ' nothing is closed.
    If m_DataManager.EmitterDataService IsNot Nothing Then
      dtoList = m_DataManager.EmitterDataService.GetV_AccountingRegBalDepositss(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
    Else
      Dim ds As PosBeServiceClient = m_DataManager.DataService
      Try
          dtoList = ds.GetV_AccountingRegBalDepositss(Me.Query.DataQuery, m_DataManager.UserAuth)
      Finally
          ' Closes the client even when the call throws.
          ds.Close()
      End Try
    End If

    For Each dto As PosCommon.dtoV_AccountingRegBalDeposits In dtoList
      NewV_AccountingRegBalDeposits(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

    ' Like LoadDataUsingQuery, this replaces the whole list, here with the rows for one Id.
    Me.ClearItems()


    Dim dtoList() As PosCommon.dtoV_AccountingRegBalDeposits
    If m_DataManager.EmitterDataService IsNot Nothing Then
      ' The emitter path receives Id as the Decimal given.
      dtoList = m_DataManager.EmitterDataService.GetV_AccountingRegBalDepositsWithDetails(Id, m_DataManager.UserAuth).ToArray
    Else
      Dim ds As PosBeServiceClient = m_DataManager.DataService
      Try
          ' The client path converts Id with CInt, which rounds halves to even: 7.5 becomes 8 and
          ' 6.5 becomes 6. Values outside the Integer range throw an OverflowException before any
          ' call is made.
          dtoList = ds.GetV_AccountingRegBalDepositsWithDetails(CInt(Id), m_DataManager.UserAuth)
      Finally
          ds.Close()
      End Try
    End If

    For Each dto As PosCommon.dtoV_AccountingRegBalDeposits In dtoList
      NewV_AccountingRegBalDeposits(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub Update()
    Dim dtoList As New List(Of PosCommon.dtoV_AccountingRegBalDeposits)
    ' Inserted or changed items, then every entry of DeletedItems, go out in one request.
    dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
    dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

    Dim dtos() As PosCommon.dtoV_AccountingRegBalDeposits

    If m_DataManager.EmitterDataService IsNot Nothing Then
      dtos = m_DataManager.EmitterDataService.UpdateV_AccountingRegBalDepositss(dtoList.ToArray, m_DataManager.UserAuth).ToArray
    Else
      Dim ds As PosBeServiceClient = m_DataManager.DataService
      Try
          dtos = ds.UpdateV_AccountingRegBalDepositss(dtoList.ToArray, m_DataManager.UserAuth)
      Finally
          ds.Close()
      End Try
    End If

    MergeDtos(dtos)

  End Sub


  Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_AccountingRegBalDeposits)
    For Each dto As PosCommon.dtoV_AccountingRegBalDeposits In dtoList
      With dto
        ' Deleted rows only leave DeletedItems. Other rows refresh the item with the same GUID, or
        ' a new item appended for it.
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Dim lvMember As V_AccountingRegBalDeposits = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
          lvMember.LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub


  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_AccountingRegBalDeposits
    Dim dBo As V_AccountingRegBalDeposits = Nothing
    ' With duplicate GUIDs the first item in list order is used.
    Dim mbrList As IEnumerable(Of V_AccountingRegBalDeposits) = From s In Me Where s.DtoGUID = g Select s
    If mbrList IsNot Nothing AndAlso mbrList.Count > 0 Then
      dBo = mbrList(0)
    Else
      dBo = NewV_AccountingRegBalDeposits(False)
    End If
    Return dBo
  End Function


  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' The scan goes backwards and exits after one removal, so a repeated GUID loses only its last
    ' entry.
    For i As Integer = DeletedItems.Count - 1 To 0 Step -1
      If DeletedItems(i).DtoGUID = g Then
        DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub


  Public Function GetClone() As V_AccountingRegBalDepositsCollection
    ' The clone shares the DataManager and copies each live item. Query settings and pending
    ' deletions stay behind.
    Dim newColl As New V_AccountingRegBalDepositsCollection(m_DataManager)
    For Each dBo As V_AccountingRegBalDeposits In Me
      newColl.Add(dBo.GetClone)
    Next
    Return newColl
  End Function

End Class
