' Holds a bindable list of vendor order-form report rows and moves them to and from the back-end
' data service. Loading clears the list and fetches DTOs from the DataManager's emitter service
' when present, otherwise from a service client that is closed after the call. Each DTO becomes a
' new row. Update sends changed, inserted and deleted rows, merges the reply back by DtoGUID, and
' removes acknowledged deletions from DeletedItems.
Imports System.ComponentModel
Imports GalriVik

Public Class V_VendorOrderFormReportCollection
   Inherits BindingListView(Of V_VendorOrderFormReport)

   Private m_QueryHelper As New PosCommon.V_VendorOrderFormReportQueryHelper
   Private m_OrderByField As String = ""
   Private m_DataManager As DataManager

   ''' <summary>
   ''' The DataManager supplies the services and user credentials, so loads and saves need this
   ''' constructor; the parameterless one leaves it as Nothing.
   ''' </summary>
   Public Sub New(ByVal dm As DataManager)
      MyBase.new()
      m_DataManager = dm
   End Sub

   Public Sub New()
      MyBase.new()
   End Sub

   Public ReadOnly Property DataManager() As DataManager
      Get
         Return m_DataManager
      End Get
   End Property

   ''' <summary>
   ''' Rows added through data binding get defaults and a fresh DtoGUID.
   ''' </summary>
   Protected Overrides Function AddNewCore() As Object
      Return NewV_VendorOrderFormReport()
   End Function

   Public Function NewV_VendorOrderFormReport() As V_VendorOrderFormReport
      Return NewV_VendorOrderFormReport(True)
   End Function
   ''' <summary>
   ''' False skips the new DtoGUID and the defaults because LoadDataFromDto overwrites the row
   ''' immediately afterwards; either way the row is added to the list.
   ''' </summary>
   Public Function NewV_VendorOrderFormReport(ByVal LoadDefaults As Boolean) As V_VendorOrderFormReport
      Dim DBo As New V_VendorOrderFormReport
      DBo.ParentList = Me
      If LoadDefaults Then
         DBo.DtoGUID = Guid.NewGuid
         DBo.LoadDefaults()
      End If
      Add(DBo)
      Return DBo
   End Function


   Public ReadOnly Property Query() As PosCommon.V_VendorOrderFormReportQueryHelper
      Get
         Return m_QueryHelper
      End Get
   End Property

   Public Property OrderbyField() As String
      Get
         Return m_OrderByField
      End Get
      Set(value As String)
         m_OrderByField = value
      End Set
   End Property

   ''' <summary>
   ''' The results replace the current rows rather than extending them. The filters come from Query
   ''' and stay set until it is cleared.
   ''' </summary>
   Public Sub LoadDataUsingQuery()
      ClearItems()
      Dim EmitterService As EmitterDataService = m_DataManager.EmitterDataService
      Dim dtoList() As PosCommon.dtoV_VendorOrderFormReport
      If EmitterService IsNot Nothing Then
         dtoList = EmitterService.GetV_VendorOrderFormReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
      Else
         Dim DService As PosBeServiceClient = m_DataManager.DataService
         ' Try/Finally closes the client even if the fetch throws.
         Try
             dtoList = DService.GetV_VendorOrderFormReports(Query.DataQuery, m_DataManager.UserAuth)
         Finally
             DService.Close()
         End Try
      End If

      For Each dto As PosCommon.dtoV_VendorOrderFormReport In dtoList
         NewV_VendorOrderFormReport(False).LoadDataFromDto(dto)
      Next
   End Sub


   ''' <summary>
   ''' Only rows with changes or inserts, plus pending deletions, are sent, and the reply is passed
   ''' to MergeDtos.
   ''' </summary>
   Public Overrides Sub Update()
      Dim SendList As New List(Of PosCommon.dtoV_VendorOrderFormReport)
      SendList.AddRange((From s As V_VendorOrderFormReport In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
      SendList.AddRange((From dBo As V_VendorOrderFormReport In Me.DeletedItems Select dBo.GetDto()))

      Dim EmitterService As EmitterDataService = m_DataManager.EmitterDataService
      Dim rList() As PosCommon.dtoV_VendorOrderFormReport
      If EmitterService IsNot Nothing Then
         rList = EmitterService.UpdateV_VendorOrderFormReports(SendList.ToArray(), m_DataManager.UserAuth).ToArray
      Else
         Dim WService As PosBeServiceClient = m_DataManager.DataService
         Try
             rList = WService.UpdateV_VendorOrderFormReports(SendList.ToArray(), m_DataManager.UserAuth)
         Finally
             WService.Close()
         End Try
      End If

      MergeDtos(rList)
   End Sub

   ''' <summary>
   ''' A deleted DTO is removed from DeletedItems. Any other DTO updates the row with the same
   ''' DtoGUID, or is appended as a new row when none matches.
   ''' </summary>
   Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_VendorOrderFormReport)
      For Each s As PosCommon.dtoV_VendorOrderFormReport In dtoList
         Dim d As PosCommon.dtoV_VendorOrderFormReport = s
         If d.IsDeleted Then
            RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)
         Else
            GetMatchingOrNewMemberByGUID(d.DtoGUID).LoadDataFromDto(s)
         End If
      Next
   End Sub

   ''' <summary>
   ''' With no match this adds an undefaulted row to the list as a side effect.
   ''' </summary>
   Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_VendorOrderFormReport
      Dim Retval As V_VendorOrderFormReport = Nothing
      Dim Rows = (From s As V_VendorOrderFormReport In Me Where s.DtoGUID = g Select s)
      If Rows IsNot Nothing AndAlso Rows.Count > 0 Then
         Retval = Rows(0)
      Else
         Retval = NewV_VendorOrderFormReport(False)
      End If
      Return Retval
   End Function
   ''' <summary>
   ''' Scans backward and removes only the first match found from the end.
   ''' </summary>
   Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
      For i As Integer = DeletedItems.Count - 1 To 0 Step -1
         If DeletedItems(i).DtoGUID = g Then
            DeletedItems.RemoveAt(i)
            Return
         End If
      Next
   End Sub
   ''' <summary>
   ''' Copies come from each row's own GetClone and are appended with Add. This method sets neither
   ''' ParentList nor DtoGUID itself, so what the copies carry depends on the row's GetClone.
   ''' </summary>
   Public Function GetClone() As V_VendorOrderFormReportCollection
      Dim RetColl As New V_VendorOrderFormReportCollection(m_DataManager)
      For Each Dbo As V_VendorOrderFormReport In Me
         RetColl.Add(Dbo.GetClone())
      Next
      Return RetColl
   End Function


End Class
