' Holds a bindable list of V_CustomerAgingReport rows and moves them to and from the
' PosBeServiceClient as dtoV_CustomerAgingReport arrays. LoadDataUsingQuery replaces the contents
' with rows chosen by the Query helper. Update sends changed, inserted and deleted rows in one
' call, and MergeDtos folds the returned DTOs back in, matching rows by DtoGUID. Each service call
' closes its client in a Finally block, so the client is closed even when the call throws.
Imports System.Data.SqlClient
Imports GalriVik
Imports PosCommon

Public Class V_CustomerAgingReportCollection
    Inherits BindingListView(Of V_CustomerAgingReport)

    ''' <summary>
    ''' Only this constructor sets the DataManager, and loading and updating read its DataService
    ''' and UserAuth, so those calls need an instance built this way.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Private m_QueryHelper As V_CustomerAgingReportQueryHelper = New V_CustomerAgingReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' BindingList.AddNew routes here, so rows added through a bound grid get a fresh DtoGUID and
    ''' their defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustomerAgingReport()
    End Function

    Public Function NewV_CustomerAgingReport() As V_CustomerAgingReport
        Return NewV_CustomerAgingReport(True)
    End Function

    Public Function NewV_CustomerAgingReport(LoadDefaults As Boolean) As V_CustomerAgingReport
        Dim item As V_CustomerAgingReport
        item = New V_CustomerAgingReport
        item.ParentList = Me
        ' Rows loaded from a DTO pass False and take their DtoGUID from the DTO instead. Only new
        ' rows get a fresh GUID, which lets MergeDtos match the server's reply to them.
        If LoadDefaults Then
            item.DtoGUID = System.Guid.NewGuid
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function

    Public ReadOnly Property Query As V_CustomerAgingReportQueryHelper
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

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim pds As PosBeServiceClient = m_DataManager.DataService
        Dim Arr() As PosCommon.dtoV_CustomerAgingReport

        Try
            Arr = pds.GetV_CustomerAgingReports(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            pds.Close()
        End Try

        For Each i In Arr
            NewV_CustomerAgingReport(False).LoadDataFromDto(i)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_CustomerAgingReport)
        ' Unchanged rows are left out. The deleted rows go into the same array, so one service
        ' call carries inserts, edits and deletes.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In DeletedItems() Select dBo.GetDto()))
        Dim pds As PosBeServiceClient = m_DataManager.DataService
        Dim Arr() As PosCommon.dtoV_CustomerAgingReport
        Try
            Arr = pds.UpdateV_CustomerAgingReports(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            pds.Close()
        End Try
        ' If the service call throws, the exception passes out before any merge happens.
        MergeDtos(Arr)
    End Sub

    Public Sub MergeDtos(dtoList() As PosCommon.dtoV_CustomerAgingReport)
        For Each t In dtoList
            Dim dtoT = t
            If dtoT.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dtoT.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(dtoT.DtoGUID).LoadDataFromDto(t)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As V_CustomerAgingReport
        Dim item As V_CustomerAgingReport
        item = Nothing
        Dim lv = (From s In Me Where s.DtoGUID = g Select s)
        If lv IsNot Nothing AndAlso lv.Count > 0 Then
            item = lv(0)
        Else
            item = NewV_CustomerAgingReport(False)
        End If
        Return item
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_CustomerAgingReportCollection
        Dim c As New V_CustomerAgingReportCollection(m_DataManager)
        For Each i In Me
            c.Add(i.GetClone())
        Next
        Return c
    End Function
End Class
