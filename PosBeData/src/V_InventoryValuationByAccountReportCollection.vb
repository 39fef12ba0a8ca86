' Keeps an editable, bindable list of inventory-valuation-by-account report rows in step with a
' data service. LoadDataUsingQuery replaces the list with rows fetched by the current Query.
' Update sends changed, inserted and deleted rows to the service, then passes the rows it returns
' to MergeDtos. Both calls reach the service through the DataManager given to the constructor.
' They use the emitter service when the DataManager has one and fall back to the regular data
' service otherwise.
Imports PosCommon

Public Class V_InventoryValuationByAccountReportCollection
    Inherits GalriVik.BindingListView(Of V_InventoryValuationByAccountReport)

    ''' <summary>
    ''' Each collection owns its own query helper, and LoadDataUsingQuery reads its DataQuery on
    ''' every load, so set criteria here before loading.
    ''' </summary>
    Private m_QueryHelper As V_InventoryValuationByAccountReportQueryHelper = New V_InventoryValuationByAccountReportQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    ''' <summary>
    ''' Use this constructor for any list that loads or saves, since both paths dereference
    ''' m_DataManager and the parameterless one leaves it Nothing.
    ''' </summary>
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
    ''' A bound grid's add-new row goes through here, so UI-created rows get a fresh GUID and
    ''' defaults like any other new row.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryValuationByAccountReport()
    End Function

    Public Function NewV_InventoryValuationByAccountReport() As V_InventoryValuationByAccountReport
        Return NewV_InventoryValuationByAccountReport(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the row gets no GUID or defaults, because the caller fills it at
    ''' once from a DTO that already carries its GUID. The row is added to this list either way.
    ''' </summary>
    Public Function NewV_InventoryValuationByAccountReport(LoadDefaults As Boolean) As V_InventoryValuationByAccountReport
        Dim new_V_InventoryValuationByAccountReport As New V_InventoryValuationByAccountReport()
        new_V_InventoryValuationByAccountReport.ParentList = Me
        If LoadDefaults Then
            new_V_InventoryValuationByAccountReport.DtoGUID = Guid.NewGuid()
            new_V_InventoryValuationByAccountReport.LoadDefaults()
        End If
        MyBase.Add(new_V_InventoryValuationByAccountReport)
        Return new_V_InventoryValuationByAccountReport
    End Function

    Public ReadOnly Property Query() As V_InventoryValuationByAccountReportQueryHelper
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
        ' Clears existing rows first, so each load replaces the list rather than appending
        ' duplicates.
        Me.ClearItems()

        Dim emitterService = m_DataManager.EmitterDataService
        Dim V_InventoryValuationByAccountReportDtoCollection As PosCommon.dtoV_InventoryValuationByAccountReport()
        If Not emitterService Is Nothing Then
            V_InventoryValuationByAccountReportDtoCollection = emitterService.GetV_InventoryValuationByAccountReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim service = m_DataManager.DataService
            ' The Finally closes the data-service connection even when the fetch throws; the
            ' emitter branch opens nothing to close.
            Try
                V_InventoryValuationByAccountReportDtoCollection = service.GetV_InventoryValuationByAccountReports(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        End If

        ' Each fetched DTO becomes a new row without defaults, keeping the GUID the service sent.
        For Each dtoV_InventoryValuationByAccountReport In V_InventoryValuationByAccountReportDtoCollection
            NewV_InventoryValuationByAccountReport(False).LoadDataFromDto(dtoV_InventoryValuationByAccountReport)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtos As New List(Of PosCommon.dtoV_InventoryValuationByAccountReport)
        ' Or evaluates both flags, so a row is sent if it is either changed or newly inserted;
        ' unchanged rows stay local.
        dtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        ' Deleted rows are sent as well, so the service can act on removals in the same call.
        dtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim emitterService = m_DataManager.EmitterDataService
        Dim updatedV_InventoryValuationByAccountReports As PosCommon.dtoV_InventoryValuationByAccountReport()
        If Not emitterService Is Nothing Then
            updatedV_InventoryValuationByAccountReports = emitterService.UpdateV_InventoryValuationByAccountReports(dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim service = Me.m_DataManager.DataService
            Try
                updatedV_InventoryValuationByAccountReports = service.UpdateV_InventoryValuationByAccountReports(dtos.ToArray, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        End If
        ' The rows the service returns are merged back, so server-side values replace local ones,
        ' matched by GUID.
        MergeDtos(updatedV_InventoryValuationByAccountReports)

    End Sub

    ''' <summary>
    ''' A returned DTO marked deleted only clears its local deletion record. Any other DTO refreshes
    ''' the row with the same GUID, or appends a new row when none matches. For example, a returned
    ''' GUID g found at index 3 updates that row in place, while an unknown g adds one row at the
    ''' end.
    ''' </summary>
    Public Sub MergeDtos(dtoList As PosCommon.dtoV_InventoryValuationByAccountReport())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Finds the first row in list order whose DtoGUID equals g, so with duplicate GUIDs the
    ''' earlier row wins. With no match it appends an undefaulted row, which the caller must fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryValuationByAccountReport
        Dim l = (From s In Me Where s.DtoGUID = g Select s)
        Dim retV_InventoryValuationByAccountReport As V_InventoryValuationByAccountReport = Nothing
        If Not l Is Nothing AndAlso l.Count > 0 Then
            retV_InventoryValuationByAccountReport = l.ElementAt(0)
        Else
            retV_InventoryValuationByAccountReport = Me.NewV_InventoryValuationByAccountReport(False)
        End If

        Return retV_InventoryValuationByAccountReport
    End Function

    ''' <summary>
    ''' Scans from the end and stops after the first hit, so at most one deletion record is removed
    ''' per call, the one nearest the end.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For index = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(index).DtoGUID = g Then
                DeletedItems.RemoveAt(index)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The clone shares the same DataManager and holds per-item clones. It starts with a fresh
    ''' query helper and an empty order-by field instead of copying this list's.
    ''' </summary>
    Public Function GetClone() As V_InventoryValuationByAccountReportCollection
        Dim clone As V_InventoryValuationByAccountReportCollection = New V_InventoryValuationByAccountReportCollection(m_DataManager)
        For Each item As V_InventoryValuationByAccountReport In Me
            clone.Add(item.GetClone())
        Next
        Return clone
    End Function

End Class
