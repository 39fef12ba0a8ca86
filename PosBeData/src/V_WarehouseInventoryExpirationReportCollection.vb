''' <summary>
''' Holds a bindable list of inventory expiration report rows and keeps it in step with a data
''' service. LoadDataUsingQuery replaces the contents with rows fetched for the current Query
''' helper. Update sends inserted, changed and deleted rows back, then folds the returned records in
''' through MergeDtos, matching rows by DtoGUID. Both calls use the DataManager given to the
''' constructor: they prefer its EmitterDataService and otherwise open a PosBeServiceClient that is
''' closed afterward.
''' </summary>
Public Class V_WarehouseInventoryExpirationReportCollection
    Inherits GalriVik.BindingListView(Of V_WarehouseInventoryExpirationReport)

    ''' <summary>
    ''' Created with the list and exposed through Query; its DataQuery is what LoadDataUsingQuery
    ''' sends, so criteria must be set on it before loading.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.V_WarehouseInventoryExpirationReportQueryHelper

    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so LoadDataUsingQuery and Update fail on their first access
    ''' to it.
    ''' </summary>
    Public Sub New()

    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Called by the binding machinery for a user-added row; going through the parameterless
    ''' factory gives that row a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_WarehouseInventoryExpirationReport()
    End Function

    Public Function NewV_WarehouseInventoryExpirationReport() As V_WarehouseInventoryExpirationReport

        Return NewV_WarehouseInventoryExpirationReport(True)
    End Function

    ''' <summary>
    ''' True is for rows created locally and mints a GUID; False leaves DtoGUID unset, and each
    ''' False call site here loads a DTO into the row right after. Either way the row is linked to
    ''' this list and appended.
    ''' </summary>
    Public Function NewV_WarehouseInventoryExpirationReport(ByVal LoadDefaults As Boolean) As V_WarehouseInventoryExpirationReport
        Dim child As New V_WarehouseInventoryExpirationReport
        child.ParentList = Me

        If LoadDefaults Then
            child.DtoGUID = Guid.NewGuid
            child.LoadDefaults()
        End If
            Me.Add(child)
        Return child
    End Function

    Public ReadOnly Property Query() As PosCommon.V_WarehouseInventoryExpirationReportQueryHelper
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

        ' Existing rows are dropped before the fetch, so a failed service call leaves the list
        ' empty rather than stale.
        Me.ClearItems()

        Dim es As EmitterDataService
        Dim dtos As PosCommon.dtoV_WarehouseInventoryExpirationReport()
        es = m_DataManager.EmitterDataService
        ' An EmitterDataService, when present, is used directly; otherwise a service client is
        ' opened and closed in Finally, so it is released even if the call throws.
        If es IsNot Nothing Then
            dtos = es.GetV_WarehouseInventoryExpirationReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient
            ds = m_DataManager.DataService
            Try
                dtos = ds.GetV_WarehouseInventoryExpirationReports(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_WarehouseInventoryExpirationReport In dtos
            Dim dBo As V_WarehouseInventoryExpirationReport = NewV_WarehouseInventoryExpirationReport(False)
            dBo.LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_WarehouseInventoryExpirationReport)
        ' Only inserted or changed live rows are sent, plus every row in DeletedItems; an
        ' unchanged list with no deletions sends an empty array.
        dtoList.AddRange((From s As V_WarehouseInventoryExpirationReport In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))

        dtoList.AddRange((From dBo As V_WarehouseInventoryExpirationReport In Me.DeletedItems Select dBo.GetDto))

        Dim dtos() As PosCommon.dtoV_WarehouseInventoryExpirationReport
        Dim es As EmitterDataService
        es = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtos = es.UpdateV_WarehouseInventoryExpirationReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtos = ds.UpdateV_WarehouseInventoryExpirationReports(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        ' What the service returns, not the local rows, becomes the final state of each sent row.
        MergeDtos(dtos)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_WarehouseInventoryExpirationReport())
        For Each dto As PosCommon.dtoV_WarehouseInventoryExpirationReport In dtoList
            With dto
                ' A record flagged deleted only clears the pending entry from DeletedItems; any
                ' other record updates the live row with the same GUID or adds a new one.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dBo As V_WarehouseInventoryExpirationReport = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dBo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_WarehouseInventoryExpirationReport
        Dim theV_WarehouseInventoryExpirationReport As V_WarehouseInventoryExpirationReport = Nothing

        ' The query is deferred and runs twice, once for Count and once for the index; with
        ' duplicate GUIDs the first row in list order wins. With no match a row without defaults
        ' is appended, so a record the list did not hold still appears after a merge.
        Dim sq As IEnumerable(Of V_WarehouseInventoryExpirationReport) = From s As V_WarehouseInventoryExpirationReport In Me Where s.DtoGUID = g Select s

        If sq IsNot Nothing AndAlso sq.Count > 0 Then
            theV_WarehouseInventoryExpirationReport = sq(0)
        Else
            theV_WarehouseInventoryExpirationReport = NewV_WarehouseInventoryExpirationReport(False)
        End If

        Return theV_WarehouseInventoryExpirationReport
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans from the end and stops at the first hit, so if two pending deletions share a GUID
        ' only the later one is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next

    End Sub

    Public Function GetClone() As V_WarehouseInventoryExpirationReportCollection
        ' The copy shares the DataManager and gets cloned rows, but starts with a fresh query
        ' helper, an empty order field and no pending deletions.
        Dim theV_WarehouseInventoryExpirationReportCollection As New V_WarehouseInventoryExpirationReportCollection(m_DataManager)

        For Each i As V_WarehouseInventoryExpirationReport In Me
            theV_WarehouseInventoryExpirationReportCollection.Add(i.GetClone)
        Next

        Return theV_WarehouseInventoryExpirationReportCollection
    End Function

End Class
