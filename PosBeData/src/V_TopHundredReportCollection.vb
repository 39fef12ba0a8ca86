Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Linq
Imports GalriVik
Imports PosCommon


Public Class V_TopHundredReportCollection
  Inherits GalriVik.BindingListView(Of V_TopHundredReport)

  Private m_QueryHelper As New PosCommon.V_TopHundredReportQueryHelper
  Private m_OrderByField As String = ""
  ''' <summary>
  ''' Only the constructor taking a DataManager sets this; loading or updating a list made with the
  ''' parameterless constructor needs it set.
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
  ''' Makes AddNew on the binding list go through the same path as code-created rows, so each gets a
  ''' GUID and defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_TopHundredReport()
  End Function

  Public Function NewV_TopHundredReport() As V_TopHundredReport
    Return NewV_TopHundredReport(True)
  End Function

  Public Function NewV_TopHundredReport(ByVal LoadDefaults As Boolean) As V_TopHundredReport

    Dim o As New V_TopHundredReport
    o.ParentList = Me
    ' False is used when the row's values will come from a DTO straight away.
    If LoadDefaults Then
      o.DtoGUID = System.Guid.NewGuid()
      o.LoadDefaults()
    End If
    Add(o)
    Return o
  End Function
  Public ReadOnly Property Query As PosCommon.V_TopHundredReportQueryHelper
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

    ' The emitter service is tried first; the web service client is used only when it is Nothing.
    Dim list = m_DataManager.EmitterDataService
    If list IsNot Nothing Then
      For Each dtoO As PosCommon.dtoV_TopHundredReport In list.GetV_TopHundredReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Me.NewV_TopHundredReport(False).LoadDataFromDto(dtoO)
      Next
    Else 'use webservice
      Dim ccl As PosBeServiceClient = m_DataManager.DataService
      Dim dtoList As PosCommon.dtoV_TopHundredReport()
      Try
          dtoList = ccl.GetV_TopHundredReports(Query.DataQuery, m_DataManager.UserAuth)
      Finally
          ccl.Close()
      End Try

      For Each dtoO As PosCommon.dtoV_TopHundredReport In dtoList
        Me.NewV_TopHundredReport(False).LoadDataFromDto(dtoO)
      Next
    End If
  End Sub

  Public Overrides Sub Update()
    Dim dtoList As New List(Of PosCommon.dtoV_TopHundredReport)
    ' Only edited or newly inserted rows are sent, followed by every tracked deleted row.
    dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto)
    dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

    Dim list = m_DataManager.EmitterDataService
    Dim mergeDtolist As PosCommon.dtoV_TopHundredReport()
    If list IsNot Nothing Then
      mergeDtolist = list.UpdateV_TopHundredReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray
    Else 'use webservice
      Dim ccl As PosBeServiceClient = m_DataManager.DataService
      Try
          mergeDtolist = ccl.UpdateV_TopHundredReports(dtoList.ToArray, m_DataManager.UserAuth)
      Finally
          ccl.Close()
      End Try
    End If
    MergeDtos(mergeDtolist)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_TopHundredReport())
    For Each dto As PosCommon.dtoV_TopHundredReport In dtoList
      Dim dtoWithExceptionInfo = dto
      If dtoWithExceptionInfo.IsDeleted Then
        RemoveDeletedItemFromCollectionByGUID(dtoWithExceptionInfo.DtoGUID)
      Else
        ' An existing row with the DTO's GUID is refreshed in place; otherwise a new row without
        ' defaults is appended and filled.
        Me.GetMatchingOrNewMemberByGUID(dtoWithExceptionInfo.DtoGUID).LoadDataFromDto(dto)
      End If
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_TopHundredReport
    Dim searchResultList = (From s In Me Where s.DtoGUID = g Select s)
    Dim matchingMember As V_TopHundredReport = Nothing
    If searchResultList IsNot Nothing AndAlso searchResultList.Count > 0 Then
      matchingMember = searchResultList(0)
    Else
      matchingMember = Me.NewV_TopHundredReport(False)
    End If
    Return matchingMember
  End Function

  ''' <summary>
  ''' Scans from the end and exits after the first match, so only one deleted entry is dropped per
  ''' returned DTO.
  ''' </summary>
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub

  Public Function GetClone() As V_TopHundredReportCollection
    ' Shares the same DataManager and clones each row; the new list starts with its own empty
    ' Query and OrderbyField.
    Dim cln As New V_TopHundredReportCollection(m_DataManager)
    For Each i As V_TopHundredReport In Me
      cln.Add(i.GetClone)
    Next
    Return cln
  End Function
End Class
