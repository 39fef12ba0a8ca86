''' <summary>
''' Keeps a bindable list of V_InventoryAdjustSummaryReport rows in step with a remote data service.
''' LoadDataUsingQuery rebuilds the list from DTOs fetched with the Query helper's DataQuery. Update
''' sends changed, inserted and deleted rows, then passes the returned DTOs to MergeDtos, which
''' matches them to rows by DtoGUID. Both calls use the DataManager's EmitterDataService when it is
''' set, and otherwise a PosBeServiceClient that is closed afterwards.
''' </summary>
Public Class V_InventoryAdjustSummaryReportCollection
    Inherits GalriVik.BindingListView(Of V_InventoryAdjustSummaryReport)
    Private m_QueryHelper As New PosCommon.V_InventoryAdjustSummaryReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so LoadDataUsingQuery and Update throw a
    ''' NullReferenceException on an instance built this way.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Overloads ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Runs when a bound control adds a row, so such rows get a fresh DtoGUID and their defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryAdjustSummaryReport()
    End Function

    Public Function NewV_InventoryAdjustSummaryReport() As V_InventoryAdjustSummaryReport
        Return NewV_InventoryAdjustSummaryReport(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the row gets no new DtoGUID and no defaults, because loading and
    ''' merging fill it from a DTO right after.
    ''' </summary>
    Public Function NewV_InventoryAdjustSummaryReport(ByVal LoadDefaults As Boolean) As V_InventoryAdjustSummaryReport
        Dim item As New V_InventoryAdjustSummaryReport()

        item.ParentList = Me
        If LoadDefaults = True Then
            item.DtoGUID = Guid.NewGuid
            item.LoadDefaults()
        End If

        Add(item)
        Return item
    End Function

    Public ReadOnly Property Query() As PosCommon.V_InventoryAdjustSummaryReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Set(value As String)
            m_OrderByField = value
        End Set
        Get
            Return m_OrderByField
        End Get
    End Property

    Public Sub LoadDataUsingQuery()
        Dim dList As PosCommon.dtoV_InventoryAdjustSummaryReport()
        ' Each load replaces the whole list, so rows not yet sent with Update are dropped.
        Me.ClearItems()

        ' The client on the other branch is closed in Finally, so it is released even when the
        ' call throws; the emitter is not closed here.
        Dim emdsvc = m_DataManager.EmitterDataService
        If (emdsvc IsNot Nothing) Then
            dList = emdsvc.GetV_InventoryAdjustSummaryReports(CType(Query, PosCommon.V_InventoryAdjustSummaryReportQueryHelper).DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dList = svc.GetV_InventoryAdjustSummaryReports(CType(Query, PosCommon.V_InventoryAdjustSummaryReportQueryHelper).DataQuery, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If


        For Each d As PosCommon.dtoV_InventoryAdjustSummaryReport In dList
            Me.NewV_InventoryAdjustSummaryReport(False).LoadDataFromDto(d)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dList As New List(Of PosCommon.dtoV_InventoryAdjustSummaryReport)
        ' Unchanged rows are left out, and rows removed from the list are sent from DeletedItems.
        dList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim dtoList As PosCommon.dtoV_InventoryAdjustSummaryReport()

        Dim emdsvc = m_DataManager.EmitterDataService
        If (emdsvc IsNot Nothing) Then
            dtoList = emdsvc.UpdateV_InventoryAdjustSummaryReports(dList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svc.UpdateV_InventoryAdjustSummaryReports(dList.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        MergeDtos(dtoList)

    End Sub

    ''' <summary>
    ''' Example: Update sends one edited row and one deleted row. The returned DTO flagged IsDeleted
    ''' drops the matching DeletedItems entry. The other DTO reloads the row with its DtoGUID, or a
    ''' newly appended row if none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_InventoryAdjustSummaryReport)

        For Each dto As PosCommon.dtoV_InventoryAdjustSummaryReport In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_InventoryAdjustSummaryReport
        Dim item As V_InventoryAdjustSummaryReport = Nothing

        Dim itemlist = From s In Me Where s.DtoGUID = g Select s

        If itemlist IsNot Nothing AndAlso itemlist.Count > 0 Then
            item = itemlist(0)
        Else
            item = NewV_InventoryAdjustSummaryReport(False)
        End If

        Return item
    End Function

    ''' <summary>
    ''' Walks backwards and stops at the first match, so at most one entry is removed; when nothing
    ''' matches, nothing changes.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim dBo As V_InventoryAdjustSummaryReport = Me.DeletedItems(i)
            If dBo.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rows are copied through item.GetClone and the DataManager is shared; Query, OrderbyField and
    ''' DeletedItems are not carried over.
    ''' </summary>
    Public Function GetClone() As V_InventoryAdjustSummaryReportCollection
        Dim fle As New V_InventoryAdjustSummaryReportCollection(m_DataManager)
        For Each item As V_InventoryAdjustSummaryReport In Me
            fle.Add(item.GetClone())
        Next

        Return fle
    End Function


End Class
