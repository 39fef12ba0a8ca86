' Keeps a bindable list of V_TransferPickSheetReport items in step with the back-end service: it
' fills the list from a query or by Id and sends changed, inserted and deleted items back. Every
' call goes through the DataManager, which offers an in-process EmitterDataService or, when that
' is Nothing, a PosBeServiceClient that is closed after use. Returned DTOs are matched to members
' by DtoGUID, which ties the local list to server replies.
Imports System
Imports System.Linq
Imports System.Collections.Generic
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_TransferPickSheetReportCollection
    Inherits BindingListView(Of V_TransferPickSheetReport)

    Private m_QueryHelper As V_TransferPickSheetReportQueryHelper = New V_TransferPickSheetReportQueryHelper()
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Supplies the services and the UserAuth; it stays Nothing after the parameterless
    ''' constructor, so loading and updating then fail on first use.
    ''' </summary>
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
    ''' Rows from the list's AddNew path get a fresh DtoGUID and defaults, unlike rows created while
    ''' loading.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_TransferPickSheetReport()
    End Function


    Public Function NewV_TransferPickSheetReport() As V_TransferPickSheetReport
        Return NewV_TransferPickSheetReport(True)
    End Function

    ''' <summary>
    ''' True gives a brand-new item its own DtoGUID and defaults; False leaves both unset, since the
    ''' load and merge paths fill the item from a DTO right away. Either way the item is parented to
    ''' and appended to this list before being returned.
    ''' </summary>
    Public Function NewV_TransferPickSheetReport(ByVal LoadDefaults As Boolean) As V_TransferPickSheetReport
        Dim ret As V_TransferPickSheetReport = New V_TransferPickSheetReport()
        ret.ParentList = Me
        If (LoadDefaults) Then
            ret.DtoGUID = Guid.NewGuid()
            ret.LoadDefaults()
        End If
        Me.Add(ret)
        Return ret
    End Function


    Public ReadOnly Property Query() As V_TransferPickSheetReportQueryHelper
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

    ''' <summary>
    ''' Replaces the contents: clears the list, fetches DTOs matching Query.DataQuery, and appends
    ''' one item per DTO in the order returned.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim emitterDataService As PosBeData.EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoV_TransferPickSheetReportList As dtoV_TransferPickSheetReport()
        ' The in-process service is preferred; otherwise the client's Finally closes it even when
        ' the call throws.
        If (emitterDataService IsNot Nothing) Then
            dtoV_TransferPickSheetReportList = emitterDataService.GetV_TransferPickSheetReports(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoV_TransferPickSheetReportList = ws.GetV_TransferPickSheetReports(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each v_TransferPickSheetReportDTO As dtoV_TransferPickSheetReport In dtoV_TransferPickSheetReportList
            NewV_TransferPickSheetReport(False).LoadDataFromDto(v_TransferPickSheetReportDTO)
        Next
    End Sub

    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but the server picks the rows by Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim emitterDataService As PosBeData.EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoV_TransferPickSheetReportList As dtoV_TransferPickSheetReport()
        If (emitterDataService IsNot Nothing) Then
            dtoV_TransferPickSheetReportList = emitterDataService.GetV_TransferPickSheetReportWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoV_TransferPickSheetReportList = ws.GetV_TransferPickSheetReportWithDetails(Id, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each v_TransferPickSheetReportDTO As dtoV_TransferPickSheetReport In dtoV_TransferPickSheetReportList
            NewV_TransferPickSheetReport(False).LoadDataFromDto(v_TransferPickSheetReportDTO)
        Next
    End Sub

    ''' <summary>
    ''' Only what needs saving is sent, in one call: changed or inserted members plus DeletedItems.
    ''' With A edited, B untouched and C deleted, the request holds A and C.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As List(Of dtoV_TransferPickSheetReport) = New List(Of dtoV_TransferPickSheetReport)


        dtoList.AddRange(From s As V_TransferPickSheetReport In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())

        dtoList.AddRange(From dBo As V_TransferPickSheetReport In Me.DeletedItems Select dBo.GetDto())

        Dim emitterDataService As PosBeData.EmitterDataService = m_DataManager.EmitterDataService
        Dim retList As dtoV_TransferPickSheetReport()
        If (emitterDataService IsNot Nothing) Then
            retList = emitterDataService.UpdateV_TransferPickSheetReports(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                retList = ws.UpdateV_TransferPickSheetReports(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        MergeDtos(retList)
    End Sub

    ''' <summary>
    ''' A DTO flagged deleted drops its entry from DeletedItems; any other overwrites the member
    ''' with the same DtoGUID, or is appended when no member has it.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_TransferPickSheetReport())
        For Each i As dtoV_TransferPickSheetReport In dtoList
            Dim o As dtoV_TransferPickSheetReport = i

            If (o.IsDeleted) Then
                RemoveDeletedItemFromCollectionByGUID(o.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(o.DtoGUID).LoadDataFromDto(i)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Finds the first member in list order with this GUID, so later duplicates are never updated;
    ''' a miss appends a new member without defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_TransferPickSheetReport
        Dim Selection As IEnumerable(Of V_TransferPickSheetReport) = From s As V_TransferPickSheetReport In Me Where s.DtoGUID = g Select s
        Dim ret As V_TransferPickSheetReport = Nothing
        If (Selection IsNot Nothing AndAlso Selection.Count > 0) Then
            ret = Selection(0)
        Else
            ret = NewV_TransferPickSheetReport(False)
        End If
        Return ret
    End Function


    ''' <summary>
    ''' Scans from the end and removes only the last matching entry; no match leaves DeletedItems
    ''' unchanged.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If (Me.DeletedItems(i).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    ''' <summary>
    ''' Items are copied through their own GetClone and the DataManager is shared; the copy starts
    ''' with a fresh query helper and an empty order-by field.
    ''' </summary>
    Public Function GetClone() As V_TransferPickSheetReportCollection
        Dim c = New V_TransferPickSheetReportCollection(m_DataManager)
        For Each i As V_TransferPickSheetReport In Me
            c.Add(i.GetClone)
        Next
        Return c
    End Function

End Class
