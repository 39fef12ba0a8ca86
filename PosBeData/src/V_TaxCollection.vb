' Holds a bindable list of V_Tax rows and moves them to and from the back end as dtoV_Tax arrays.
' Rows are created only through NewV_Tax, which sets ParentList and, for user-added rows, a fresh
' DtoGUID. Loads clear the list and rebuild it from the DTOs fetched with Query.DataQuery or an
' Id. Update sends changed, inserted and deleted rows in one batch and merges the returned DTOs
' back by DtoGUID, so that GUID is what ties a local row to the server's copy. Each call goes to
' DataManager.EmitterDataService when it is set, otherwise to a PosBeServiceClient that is closed
' afterwards.
Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Linq
Imports GalriVik
Imports PosCommon


Public Class V_TaxCollection
  Inherits GalriVik.BindingListView(Of V_Tax)

  Private m_QueryHelper As New PosCommon.V_TaxQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  ''' <summary>
  ''' Set only by the V_Sale constructor; the DataManager property uses it when no manager was
  ''' passed in.
  ''' </summary>
  Private m_ParentV_Sale As V_Sale

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  Public Sub New(ByVal parentO As V_Sale)
    m_ParentV_Sale = parentO
  End Sub

  Public Sub New()
    MyBase.New()
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      ' A list owned by a sale has no manager of its own, so it borrows the one from the sale's
      ' parent list.
      If m_DataManager Is Nothing Then
        Return m_ParentV_Sale.ParentList.DataManager
      End If
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Routes the binding list's AddNew through NewV_Tax, so rows added from a bound grid also get a
  ''' GUID and defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_Tax()
  End Function

  Public Function NewV_Tax() As V_Tax
    Return NewV_Tax(True)
  End Function

  Public Function NewV_Tax(ByVal LoadDefaults As Boolean) As V_Tax

    Dim o As New V_Tax
    o.ParentList = Me
    ' Passing False is for rows about to be filled from a DTO, where a new GUID and defaults would
    ' be overwritten anyway.
    If LoadDefaults Then
      o.DtoGUID = System.Guid.NewGuid()
      o.LoadDefaults()
    End If
    Add(o)
    Return o
  End Function
  Public ReadOnly Property Query As PosCommon.V_TaxQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField As String
    Get
      Return m_OrderByField
    End Get
    Set(ByVal Value As String)
      m_OrderByField = Value
    End Set
  End Property

  Public Sub LoadDataUsingQuery()
    Me.ClearItems() 'This method will release all existing items

    Dim list = DataManager.EmitterDataService
    If list IsNot Nothing Then
      For Each dtoO As PosCommon.dtoV_Tax In list.GetV_Taxs(Query.DataQuery, DataManager.UserAuth).ToArray
        Me.NewV_Tax(False).LoadDataFromDto(dtoO)
      Next
    Else 'use webservice
      Dim ccl As PosBeServiceClient = DataManager.DataService
      Dim dtoList As PosCommon.dtoV_Tax()
      ' The Finally closes the client even when the call throws; by then the list has already been
      ' cleared.
      Try
          dtoList = ccl.GetV_Taxs(Query.DataQuery, DataManager.UserAuth)
      Finally
          ccl.Close()
      End Try

      For Each dtoO As PosCommon.dtoV_Tax In dtoList
        Me.NewV_Tax(False).LoadDataFromDto(dtoO)
      Next
    End If
  End Sub

  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
    Me.ClearItems() 'This method will release all existing items

    Dim list = DataManager.EmitterDataService
    If list IsNot Nothing Then
      For Each dtoO As PosCommon.dtoV_Tax In list.GetV_TaxWithDetails(Id, DataManager.UserAuth).ToArray
        Me.NewV_Tax(False).LoadDataFromDto(dtoO)
      Next
    Else 'use webservice
      Dim ccl As PosBeServiceClient = DataManager.DataService
      Dim dtoList As PosCommon.dtoV_Tax()
      Try
          dtoList = ccl.GetV_TaxWithDetails(Id, DataManager.UserAuth)
      Finally
          ccl.Close()
      End Try

      For Each dtoO As PosCommon.dtoV_Tax In dtoList
        Me.NewV_Tax(False).LoadDataFromDto(dtoO)
      Next
    End If
  End Sub

  Public Overrides Sub Update()
    Dim dtoList As New List(Of PosCommon.dtoV_Tax)
    ' Unchanged rows are left out, so a list with no edits sends only its deleted rows, or an
    ' empty array.
    dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto)
    dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

    Dim list = DataManager.EmitterDataService
    Dim mergeDtolist As PosCommon.dtoV_Tax()
    If list IsNot Nothing Then
      mergeDtolist = list.UpdateV_Taxs(dtoList.ToArray, DataManager.UserAuth).ToArray
    Else 'use webservice
      Dim ccl As PosBeServiceClient = DataManager.DataService
      Try
          mergeDtolist = ccl.UpdateV_Taxs(dtoList.ToArray, DataManager.UserAuth)
      Finally
          ccl.Close()
      End Try
    End If
    ' The server's answer is merged back into this list rather than replacing it.
    MergeDtos(mergeDtolist)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_Tax())
    For Each dto As PosCommon.dtoV_Tax In dtoList
      Dim dtoWithExceptionInfo = dto
      ' A returned DTO marked deleted only removes the matching entry from DeletedItems; rows
      ' still in the list are untouched.
      If dtoWithExceptionInfo.IsDeleted Then
        RemoveDeletedItemFromCollectionByGUID(dtoWithExceptionInfo.DtoGUID)
      Else
        Me.GetMatchingOrNewMemberByGUID(dtoWithExceptionInfo.DtoGUID).LoadDataFromDto(dto)
      End If
    Next
  End Sub

  ''' <summary>
  ''' When no row has this GUID, a new row is appended without defaults. For example, a row added
  ''' with NewV_Tax() keeps its generated GUID, so its returned DTO updates that same object instead
  ''' of adding a duplicate.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Tax
    Dim searchResultList = (From s In Me Where s.DtoGUID = g Select s)
    Dim matchingMember As V_Tax = Nothing
    If searchResultList IsNot Nothing AndAlso searchResultList.Count > 0 Then
      matchingMember = searchResultList(0)
    Else
      matchingMember = Me.NewV_Tax(False)
    End If
    Return matchingMember
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Walks backwards and stops at the first hit, so if two deleted rows share a GUID only the
    ' later one is removed.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub

  Public Function GetClone() As V_TaxCollection
    ' The clone gets m_DataManager and the parent sale, so a clone of a sale-owned list still
    ' finds its DataManager.
    Dim cln As New V_TaxCollection(m_DataManager)
    cln.m_ParentV_Sale = m_ParentV_Sale
    For Each i As V_Tax In Me
      cln.Add(i.GetClone)
    Next
    Return cln
  End Function
End Class
