' Wraps the inventory-valuation-by-item report rows in a bindable list that loads from and saves
' to a data service through a DataManager. Loading clears the list and rebuilds it from the DTOs
' that match the current Query. Saving collects rows that are changed, inserted or marked deleted,
' and sends them in one call. The service's reply is folded back in by GUID. When the DataManager
' has an emitter service it is used; otherwise the data service is opened and then closed.
Imports PosCommon

Public Class V_InventoryValuationByItemReportCollection
    Inherits GalriVik.BindingListView(Of V_InventoryValuationByItemReport)

    Private m_QueryHelper As V_InventoryValuationByItemReportQueryHelper = New V_InventoryValuationByItemReportQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    ''' <summary>
    ''' The loading and saving methods read m_DataManager without a null check, so only lists built
    ''' with this constructor can use them.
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
    ''' Rows added through a binding UI come from here and are created with a new GUID and default
    ''' values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryValuationByItemReport()
    End Function

    Public Function NewV_InventoryValuationByItemReport() As V_InventoryValuationByItemReport
        Return NewV_InventoryValuationByItemReport(True)
    End Function

    ''' <summary>
    ''' Passing False skips GUID and defaults for rows about to be filled from a DTO; in both cases
    ''' the row is linked to this list and appended.
    ''' </summary>
    Public Function NewV_InventoryValuationByItemReport(LoadDefaults As Boolean) As V_InventoryValuationByItemReport
        Dim new_V_InventoryValuationByItemReport As New V_InventoryValuationByItemReport()
        new_V_InventoryValuationByItemReport.ParentList = Me
        If LoadDefaults Then
            new_V_InventoryValuationByItemReport.DtoGUID = Guid.NewGuid()
            new_V_InventoryValuationByItemReport.LoadDefaults()
        End If
        MyBase.Add(new_V_InventoryValuationByItemReport)
        Return new_V_InventoryValuationByItemReport
    End Function

    Public ReadOnly Property Query() As V_InventoryValuationByItemReportQueryHelper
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
        ' Removing old rows first keeps a reload from stacking a second copy of every row.
        Me.ClearItems()

        Dim emitterService = m_DataManager.EmitterDataService
        Dim V_InventoryValuationByItemReportDtoCollection As PosCommon.dtoV_InventoryValuationByItemReport()
        If Not emitterService Is Nothing Then
            V_InventoryValuationByItemReportDtoCollection = emitterService.GetV_InventoryValuationByItemReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim service = m_DataManager.DataService
            ' The data-service connection is closed in Finally whether or not the call fails,
            ' while the emitter service is left open.
            Try
                V_InventoryValuationByItemReportDtoCollection = service.GetV_InventoryValuationByItemReports(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        End If

        ' Rows are rebuilt one per DTO without defaults, so their GUIDs come from the service.
        For Each dtoV_InventoryValuationByItemReport In V_InventoryValuationByItemReportDtoCollection
            NewV_InventoryValuationByItemReport(False).LoadDataFromDto(dtoV_InventoryValuationByItemReport)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtos As New List(Of PosCommon.dtoV_InventoryValuationByItemReport)
        ' Rows that are both unchanged and not inserted are left out, which keeps the payload to
        ' what actually differs.
        dtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        ' Items in DeletedItems are appended too, so one request covers edits, inserts and
        ' removals.
        dtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim emitterService = m_DataManager.EmitterDataService
        Dim updatedV_InventoryValuationByItemReports As PosCommon.dtoV_InventoryValuationByItemReport()
        If Not emitterService Is Nothing Then
            updatedV_InventoryValuationByItemReports = emitterService.UpdateV_InventoryValuationByItemReports(dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim service = Me.m_DataManager.DataService
            Try
                updatedV_InventoryValuationByItemReports = service.UpdateV_InventoryValuationByItemReports(dtos.ToArray, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        End If
        ' Merging the reply lets values assigned by the service overwrite the local copies of the
        ' rows just sent.
        MergeDtos(updatedV_InventoryValuationByItemReports)

    End Sub

    ''' <summary>
    ''' Deleted DTOs drop the matching deletion record. All other DTOs load into the row with their
    ''' GUID, creating one if needed, so a reply of two DTOs, one known and one new, updates one row
    ''' and adds one.
    ''' </summary>
    Public Sub MergeDtos(dtoList As PosCommon.dtoV_InventoryValuationByItemReport())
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
    ''' Returns the earliest row carrying g. Otherwise it appends an empty row without defaults and
    ''' leaves it for the caller to populate.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryValuationByItemReport
        Dim l = (From s In Me Where s.DtoGUID = g Select s)
        Dim retV_InventoryValuationByItemReport As V_InventoryValuationByItemReport = Nothing
        If Not l Is Nothing AndAlso l.Count > 0 Then
            retV_InventoryValuationByItemReport = l.ElementAt(0)
        Else
            retV_InventoryValuationByItemReport = Me.NewV_InventoryValuationByItemReport(False)
        End If

        Return retV_InventoryValuationByItemReport
    End Function

    ''' <summary>
    ''' Walks DeletedItems backwards and returns right after the first match, so an entry repeated
    ''' under one GUID loses only its last copy.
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
    ''' Items are cloned individually and the copy uses the same DataManager; query criteria and
    ''' ordering are not carried over.
    ''' </summary>
    Public Function GetClone() As V_InventoryValuationByItemReportCollection
        Dim clone As V_InventoryValuationByItemReportCollection = New V_InventoryValuationByItemReportCollection(m_DataManager)
        For Each item As V_InventoryValuationByItemReport In Me
            clone.Add(item.GetClone())
        Next
        Return clone
    End Function

End Class
