' Keeps a bindable list of V_TopSixVendorItemReport rows and syncs it with the back end through
' dtoV_TopSixVendorItemReport arrays. Rows come only from NewV_TopSixVendorItemReport, which links
' them to this list and, when defaults are requested, gives them a fresh DtoGUID. Loading clears
' the list, then rebuilds it from the DTOs that match Query.DataQuery. Saving sends one batch of
' edited, inserted and deleted rows and matches the reply to local rows by DtoGUID. Calls prefer
' DataManager.EmitterDataService and fall back to a PosBeServiceClient, which is closed even when
' the call fails.
Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Linq
Imports GalriVik
Imports PosCommon


Public Class V_TopSixVendorItemReportCollection
  Inherits GalriVik.BindingListView(Of V_TopSixVendorItemReport)

  Private m_QueryHelper As New PosCommon.V_TopSixVendorItemReportQueryHelper
  Private m_OrderByField As String = ""
  ''' <summary>
  ''' Set only through the constructor that takes a DataManager; LoadDataUsingQuery, Update and the
  ''' DataManager property all read it directly.
  ''' </summary>
  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  Public Sub New()
    MyBase.New()
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Rows added through the binding list's AddNew get the same GUID and defaults as rows made in
  ''' code.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_TopSixVendorItemReport()
  End Function

  Public Function NewV_TopSixVendorItemReport() As V_TopSixVendorItemReport
    Return NewV_TopSixVendorItemReport(True)
  End Function

  Public Function NewV_TopSixVendorItemReport(ByVal LoadDefaults As Boolean) As V_TopSixVendorItemReport

    Dim o As New V_TopSixVendorItemReport
    o.ParentList = Me
    ' The generated GUID matters later: Update's reply is matched to this row through it.
    If LoadDefaults Then
      o.DtoGUID = System.Guid.NewGuid()
      o.LoadDefaults()
    End If
    Add(o)
    Return o
  End Function
  Public ReadOnly Property Query As PosCommon.V_TopSixVendorItemReportQueryHelper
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

    Dim list = m_DataManager.EmitterDataService
    If list IsNot Nothing Then
      For Each dtoO As PosCommon.dtoV_TopSixVendorItemReport In list.GetV_TopSixVendorItemReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Me.NewV_TopSixVendorItemReport(False).LoadDataFromDto(dtoO)
      Next
    Else 'use webservice
      ' The client is closed in the Finally before the rows are built, so a failed call leaves an
      ' already cleared list and passes the exception on.
      Dim ccl As PosBeServiceClient = m_DataManager.DataService
      Dim dtoList As PosCommon.dtoV_TopSixVendorItemReport()
      Try
          dtoList = ccl.GetV_TopSixVendorItemReports(Query.DataQuery, m_DataManager.UserAuth)
      Finally
          ccl.Close()
      End Try

      For Each dtoO As PosCommon.dtoV_TopSixVendorItemReport In dtoList
        Me.NewV_TopSixVendorItemReport(False).LoadDataFromDto(dtoO)
      Next
    End If
  End Sub

  Public Overrides Sub Update()
    Dim dtoList As New List(Of PosCommon.dtoV_TopSixVendorItemReport)
    ' Rows with no changes that are not inserted are skipped, keeping the batch to what needs
    ' saving.
    dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto)
    dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

    Dim list = m_DataManager.EmitterDataService
    Dim mergeDtolist As PosCommon.dtoV_TopSixVendorItemReport()
    If list IsNot Nothing Then
      mergeDtolist = list.UpdateV_TopSixVendorItemReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray
    Else 'use webservice
      Dim ccl As PosBeServiceClient = m_DataManager.DataService
      Try
          mergeDtolist = ccl.UpdateV_TopSixVendorItemReports(dtoList.ToArray, m_DataManager.UserAuth)
      Finally
          ccl.Close()
      End Try
    End If
    ' The reply may carry rows the server changed; merging keeps the same objects bound instead of
    ' reloading.
    MergeDtos(mergeDtolist)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_TopSixVendorItemReport())
    For Each dto As PosCommon.dtoV_TopSixVendorItemReport In dtoList
      Dim dtoWithExceptionInfo = dto
      If dtoWithExceptionInfo.IsDeleted Then
        RemoveDeletedItemFromCollectionByGUID(dtoWithExceptionInfo.DtoGUID)
      Else
        Me.GetMatchingOrNewMemberByGUID(dtoWithExceptionInfo.DtoGUID).LoadDataFromDto(dto)
      End If
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_TopSixVendorItemReport
    Dim searchResultList = (From s In Me Where s.DtoGUID = g Select s)
    Dim matchingMember As V_TopSixVendorItemReport = Nothing
    ' The query is deferred, so Count runs it once and the index runs it again to take the first
    ' matching row.
    If searchResultList IsNot Nothing AndAlso searchResultList.Count > 0 Then
      matchingMember = searchResultList(0)
    Else
      matchingMember = Me.NewV_TopSixVendorItemReport(False)
    End If
    Return matchingMember
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Walking backwards keeps the indexes valid; the loop stops after removing one entry.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub

  Public Function GetClone() As V_TopSixVendorItemReportCollection
    ' The clone uses the same DataManager reference, copies each row through GetClone, and gets a
    ' fresh Query helper and empty OrderbyField.
    Dim cln As New V_TopSixVendorItemReportCollection(m_DataManager)
    For Each i As V_TopSixVendorItemReport In Me
      cln.Add(i.GetClone)
    Next
    Return cln
  End Function
End Class
