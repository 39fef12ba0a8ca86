' Keeps a bindable list of receiving-report rows in step with a data service through DTOs.
' LoadDataUsingQuery refills the list from the criteria in Query, trying the DataManager's
' EmitterDataService first and then its DataService. Update sends all pending changes in one
' batch, and MergeDtos folds the reply back in by DtoGUID.
Imports PosCommon

Public Class V_InventoryItemsReceivingReportCollection
    Inherits GalriVik.BindingListView(Of V_InventoryItemsReceivingReport)
    Dim m_QueryHelper As New PosCommon.V_InventoryItemsReceivingReportQueryHelper()
    Dim m_OrderByField As String = ""
    ''' <summary>
    ''' Set only by the DataManager constructor; loading and saving both read it.
    ''' </summary>
    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        MyBase.New()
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
    ''' Rows a bound control adds through AddNew get a fresh GUID and defaults, and are already in
    ''' the list when returned.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryItemsReceivingReport()
    End Function
    Public Function NewV_InventoryItemsReceivingReport() As V_InventoryItemsReceivingReport
        Return NewV_InventoryItemsReceivingReport(True)
    End Function
    ''' <summary>
    ''' With False no GUID or defaults are set, since the caller fills the row from a DTO straight
    ''' after; in both cases the row is linked to this list and appended.
    ''' </summary>
    Public Function NewV_InventoryItemsReceivingReport(LoadDefaults As Boolean) As V_InventoryItemsReceivingReport
        Dim itm As New V_InventoryItemsReceivingReport()
        itm.ParentList = Me
        If (LoadDefaults) Then
            itm.DtoGUID = Guid.NewGuid
            itm.LoadDefaults()
        End If
        MyBase.Add(itm)
        Return itm
    End Function
    ReadOnly Property Query As V_InventoryItemsReceivingReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()
        ClearItems()
        ' Nothing here means no emitter is configured or it gave no result; either way the regular
        ' service is used and disposed by the Using block.
        Dim dtoCollection = m_DataManager.EmitterDataService?.GetV_InventoryItemsReceivingReports(Query.DataQuery, m_DataManager.UserAuth)?.ToArray
        If dtoCollection Is Nothing Then
            Using svc = m_DataManager.DataService
                dtoCollection = svc.GetV_InventoryItemsReceivingReports(Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto As dtoV_InventoryItemsReceivingReport In dtoCollection
            NewV_InventoryItemsReceivingReport(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim itms As New List(Of dtoV_InventoryItemsReceivingReport)
        ' A row is sent if either flag is set; deleted rows follow, so removals travel in the same
        ' call.
        itms.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        itms.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)
        Dim emitter = m_DataManager.EmitterDataService
        Dim dtoCollection As dtoV_InventoryItemsReceivingReport()
        If emitter IsNot Nothing Then
            dtoCollection = emitter.UpdateV_InventoryItemsReceivingReports(itms.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            Try
                dtoCollection = svc.UpdateV_InventoryItemsReceivingReports(itms.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        MergeDtos(dtoCollection)
    End Sub
    Public Overloads Sub MergeDtos(dtoList As dtoV_InventoryItemsReceivingReport())
        For Each dto As dtoV_InventoryItemsReceivingReport In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' Example: a reply with a deleted DTO for GUID A and a live DTO for GUID B
                    ' that no member has drops A from DeletedItems and appends a new member for B.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryItemsReceivingReport
        Dim itm As V_InventoryItemsReceivingReport = Nothing
        Dim results = (From s In Me Where s.DtoGUID = g Select s)
        ' When several members share the GUID, the first in list order is reused.
        If results IsNot Nothing AndAlso results.Count > 0 Then
            itm = results(0)
        Else
            itm = NewV_InventoryItemsReceivingReport(False)
        End If
        Return itm
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and stops at the first hit: with three deleted rows it checks 2, 1, 0
        ' and removes at most one.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If (Me.DeletedItems(index).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares the DataManager but starts with its own empty Query and OrderbyField.
    ''' </summary>
    Public Function GetClone() As V_InventoryItemsReceivingReportCollection
        Dim col = New V_InventoryItemsReceivingReportCollection(m_DataManager)
        For Each itm In Me
            col.Add(itm.GetClone)
        Next
        Return col
    End Function
End Class
