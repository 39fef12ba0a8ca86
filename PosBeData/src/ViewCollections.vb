' Wraps three report views in bindable lists that load rows from a data service, track edits and
' send changes back. Each collection class follows the same cycle: LoadDataUsingQuery fills the
' list from the query helper's DataQuery, Update batches changed, inserted and deleted items as
' dtos, and MergeDtos folds the returned dtos back in by DtoGUID. Both calls use the
' EmitterDataService when the DataManager supplies one, and otherwise open a DataService and close
' it afterwards. Only the DataManager constructor makes loading and saving usable, because both
' read m_DataManager.
Imports GalriVik
Imports PosCommon

Public Class V_PromptForDescSaleDtlReportCollection
    Inherits BindingListView(Of V_PromptForDescSaleDtlReport)

    Private m_QueryHelper As V_PromptForDescSaleDtlReportQueryHelper
    Private m_OrderByField As String
    ''' <summary>
    ''' Needed by LoadDataUsingQuery, Update and GetClone; the parameterless constructor leaves it
    ''' Nothing, so those calls require the other constructor.
    ''' </summary>
    Private m_DataManager As DataManager


    Public Sub New(ByVal dm As DataManager)
        m_QueryHelper = New V_PromptForDescSaleDtlReportQueryHelper
        m_OrderByField = ""
        m_DataManager = dm
    End Sub

    Public Sub New()
        m_QueryHelper = New V_PromptForDescSaleDtlReportQueryHelper
        m_OrderByField = ""
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Rows added through data binding take the defaults path, so they get a fresh DtoGUID and
    ''' default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_PromptForDescSaleDtlReport()
    End Function

    Public Function NewV_PromptForDescSaleDtlReport() As V_PromptForDescSaleDtlReport
        Return NewV_PromptForDescSaleDtlReport(True)
    End Function

    ''' <summary>
    ''' ParentList is set before the item joins the list. When LoadDefaults is False the item has no
    ''' GUID of its own yet and relies on a later LoadDataFromDto to supply its identity.
    ''' </summary>
    Public Function NewV_PromptForDescSaleDtlReport(LoadDefaults As Boolean) As V_PromptForDescSaleDtlReport
        Dim newChild As New V_PromptForDescSaleDtlReport
        newChild.ParentList = Me
        If LoadDefaults = True Then
            newChild.DtoGUID = Guid.NewGuid
            newChild.LoadDefaults()
        End If
        Me.Add(newChild)
        Return newChild
    End Function

    Public ReadOnly Property Query() As V_PromptForDescSaleDtlReportQueryHelper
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
        ' Existing items are dropped before the fetch, so a failing service call leaves the list
        ' empty rather than stale.
        Me.ClearItems()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoArray() As dtoV_PromptForDescSaleDtlReport
        ' The emitter result is converted with ToArray so both branches fill the same array type.
        If Not (es Is Nothing) Then
            dtoArray = es.GetV_PromptForDescSaleDtlReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            ' Finally closes the DataService even when the fetch throws.
            Try
                dtoArray = svc.GetV_PromptForDescSaleDtlReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If


        ' Items are built with LoadDefaults False so no new GUID or defaults overwrite what the
        ' dto brings.
        For Each dto In dtoArray
            'create the BO object
            Dim newBo As V_PromptForDescSaleDtlReport = Me.NewV_PromptForDescSaleDtlReport(False)

            newBo.LoadDataFromDto(dto)
        Next
    End Sub

    'NOTE: Cannot have generic hasher as with TableBE

    Public Overrides Sub Update()

        Dim HasherList As New List(Of dtoV_PromptForDescSaleDtlReport)
        'Used IEnumerable instead of Ilist so works with linq
        HasherList.AddRange((From s As V_PromptForDescSaleDtlReport In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ' Deleted items are sent as dtos as well, so the service sees all three kinds of change in
        ' one batch. An empty batch is still sent.
        HasherList.AddRange((From dBo As V_PromptForDescSaleDtlReport In Me.DeletedItems Select dBo.GetDto))

        Dim es As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoList() As dtoV_PromptForDescSaleDtlReport
        If Not (es Is Nothing) Then
            dtoList = es.UpdateV_PromptForDescSaleDtlReports(HasherList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService()
            Try
                dtoList = svc.UpdateV_PromptForDescSaleDtlReports(HasherList.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        ' The service's answer, not the local items, becomes the final state of the list.
        Me.MergeDtos(dtoList)
    End Sub

    Public Sub MergeDtos(dtoList As dtoV_PromptForDescSaleDtlReport())
        For Each dto In dtoList
            With dto
                ' A dto flagged deleted only clears its tombstone from DeletedItems and is never
                ' re-added to the list.
                If .IsDeleted = True Then                       'check for is deleted
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                    Continue For
                End If
                ' For example, a dto whose GUID matches no member becomes a new member appended at
                ' the end; a matching member is overwritten in place.
                Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_PromptForDescSaleDtlReport
        'Find member with matching GUID
        Dim result As V_PromptForDescSaleDtlReport = Nothing
        ' The query is lazy, so Count and the index below each walk the list. When several members
        ' share a GUID, only the first one found is returned.
        Dim mems = From s As V_PromptForDescSaleDtlReport In Me Where s.DtoGUID = g Select s
        If Not (mems Is Nothing) AndAlso mems.Count > 0 Then
            result = mems(0)
        Else
            result = Me.NewV_PromptForDescSaleDtlReport(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walking backwards keeps indexes valid if removal happens; only the first match from the
        ' end is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    Public Function GetClone() As V_PromptForDescSaleDtlReportCollection
        ' The clone shares the DataManager but gets a new query helper and an empty order field.
        ' Items go in through Add, not through the factory method, so no defaults or new GUIDs are
        ' applied.
        Dim clone As New V_PromptForDescSaleDtlReportCollection(m_DataManager)
        For Each V_PromptForDescSaleDtlReportItem In Me
            clone.Add(V_PromptForDescSaleDtlReportItem.GetClone)
        Next
        Return clone
    End Function

End Class


Public Class V_PunchAuditReportCollection
    Inherits BindingListView(Of V_PunchAuditReport)

    ''' <summary>
    ''' Supplies the DataQuery that LoadDataUsingQuery sends to the service.
    ''' </summary>
    Private m_QueryHelper As V_PunchAuditReportQueryHelper
    Private m_OrderByField As String
    Private m_DataManager As DataManager


    Public Sub New(ByVal dm As DataManager)
        m_QueryHelper = New V_PunchAuditReportQueryHelper
        m_OrderByField = ""
        m_DataManager = dm
    End Sub

    Public Sub New()
        m_QueryHelper = New V_PunchAuditReportQueryHelper
        m_OrderByField = ""
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Binding-created rows go through the defaults path, giving each one a new GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_PunchAuditReport()
    End Function

    Public Function NewV_PunchAuditReport() As V_PunchAuditReport
        Return NewV_PunchAuditReport(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults True the item gets a new DtoGUID before LoadDefaults runs, so defaults can
    ''' see its identity; with False the caller must load a dto afterwards.
    ''' </summary>
    Public Function NewV_PunchAuditReport(LoadDefaults As Boolean) As V_PunchAuditReport
        Dim newChild As New V_PunchAuditReport
        newChild.ParentList = Me
        If LoadDefaults = True Then
            newChild.DtoGUID = Guid.NewGuid
            newChild.LoadDefaults()
        End If
        Me.Add(newChild)
        Return newChild
    End Function

    Public ReadOnly Property Query() As V_PunchAuditReportQueryHelper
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
        ' The list is emptied first, so calling this twice never duplicates rows.
        Me.ClearItems()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoArray() As dtoV_PunchAuditReport
        If Not (es Is Nothing) Then
            dtoArray = es.GetV_PunchAuditReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            ' The DataService is closed in Finally whether or not the fetch succeeds.
            Try
                dtoArray = svc.GetV_PunchAuditReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If


        For Each dto In dtoArray
            'create the BO object
            Dim newBo As V_PunchAuditReport = Me.NewV_PunchAuditReport(False)

            newBo.LoadDataFromDto(dto)
        Next
    End Sub

    'NOTE: Cannot have generic hasher as with TableBE

    Public Overrides Sub Update()

        Dim HasherList As New List(Of dtoV_PunchAuditReport)
        'Used IEnumerable instead of Ilist so works with linq
        HasherList.AddRange((From s As V_PunchAuditReport In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        HasherList.AddRange((From dBo As V_PunchAuditReport In Me.DeletedItems Select dBo.GetDto))

        Dim es As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoList() As dtoV_PunchAuditReport
        If Not (es Is Nothing) Then
            dtoList = es.UpdateV_PunchAuditReports(HasherList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService()
            Try
                dtoList = svc.UpdateV_PunchAuditReports(HasherList.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        ' Merging by GUID lets rows inserted locally pick up whatever values the service returns
        ' for them.
        Me.MergeDtos(dtoList)
    End Sub

    Public Sub MergeDtos(dtoList As dtoV_PunchAuditReport())
        For Each dto In dtoList
            With dto
                ' Deleted dtos end their tombstone in DeletedItems; everything else updates or
                ' creates a member.
                If .IsDeleted = True Then                       'check for is deleted
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                    Continue For
                End If
                Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_PunchAuditReport
        'Find member with matching GUID
        Dim result As V_PunchAuditReport = Nothing
        ' Matching is on DtoGUID only, so items created with LoadDefaults False and not yet loaded
        ' cannot be found this way.
        Dim mems = From s As V_PunchAuditReport In Me Where s.DtoGUID = g Select s
        If Not (mems Is Nothing) AndAlso mems.Count > 0 Then
            result = mems(0)
        Else
            result = Me.NewV_PunchAuditReport(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Removes at most one tombstone per GUID, searching from the newest entry back.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    Public Function GetClone() As V_PunchAuditReportCollection
        ' Each item is copied through its own GetClone, so edits to the clone do not touch this
        ' list's items.
        Dim clone As New V_PunchAuditReportCollection(m_DataManager)
        For Each V_PunchAuditReportItem In Me
            clone.Add(V_PunchAuditReportItem.GetClone)
        Next
        Return clone
    End Function

End Class


Public Class V_PunchDatesCollection
    Inherits BindingListView(Of V_PunchDates)

    ''' <summary>
    ''' Each instance owns its own helper, so filters set on one collection do not affect another.
    ''' </summary>
    Private m_QueryHelper As V_PunchDatesQueryHelper
    Private m_OrderByField As String
    Private m_DataManager As DataManager


    Public Sub New(ByVal dm As DataManager)
        m_QueryHelper = New V_PunchDatesQueryHelper
        m_OrderByField = ""
        m_DataManager = dm
    End Sub

    Public Sub New()
        m_QueryHelper = New V_PunchDatesQueryHelper
        m_OrderByField = ""
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Routes binding-driven adds through NewV_PunchDates so they get a GUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_PunchDates()
    End Function

    Public Function NewV_PunchDates() As V_PunchDates
        Return NewV_PunchDates(True)
    End Function

    ''' <summary>
    ''' The item is added to this list before being returned, so callers never need to add it
    ''' themselves.
    ''' </summary>
    Public Function NewV_PunchDates(LoadDefaults As Boolean) As V_PunchDates
        Dim newChild As New V_PunchDates
        newChild.ParentList = Me
        If LoadDefaults = True Then
            newChild.DtoGUID = Guid.NewGuid
            newChild.LoadDefaults()
        End If
        Me.Add(newChild)
        Return newChild
    End Function

    Public ReadOnly Property Query() As V_PunchDatesQueryHelper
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
        ' Clearing happens before the service call, so a failed fetch leaves no earlier rows
        ' behind.
        Me.ClearItems()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoArray() As dtoV_PunchDates
        If Not (es Is Nothing) Then
            ' The service method name ends in a double s, and both service types use that
            ' spelling.
            dtoArray = es.GetV_PunchDatess(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            Try
                dtoArray = svc.GetV_PunchDatess(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If


        ' Each dto becomes one member; an empty result leaves the list empty.
        For Each dto In dtoArray
            'create the BO object
            Dim newBo As V_PunchDates = Me.NewV_PunchDates(False)

            newBo.LoadDataFromDto(dto)
        Next
    End Sub

    'NOTE: Cannot have generic hasher as with TableBE

    Public Overrides Sub Update()

        Dim HasherList As New List(Of dtoV_PunchDates)
        'Used IEnumerable instead of Ilist so works with linq
        HasherList.AddRange((From s As V_PunchDates In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        HasherList.AddRange((From dBo As V_PunchDates In Me.DeletedItems Select dBo.GetDto))

        Dim es As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoList() As dtoV_PunchDates
        If Not (es Is Nothing) Then
            dtoList = es.UpdateV_PunchDatess(HasherList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService()
            Try
                ' The plain DataService already returns an array, so no conversion is needed on
                ' this branch.
                dtoList = svc.UpdateV_PunchDatess(HasherList.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        Me.MergeDtos(dtoList)
    End Sub

    Public Sub MergeDtos(dtoList As dtoV_PunchDates())
        For Each dto In dtoList
            With dto
                ' Deleted dtos are not merged back as members; their GUID is only used to drop the
                ' pending delete.
                If .IsDeleted = True Then                       'check for is deleted
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                    Continue For
                End If
                ' GetMatchingOrNewMemberByGUID always returns an item, so the LoadDataFromDto call
                ' never runs on Nothing.
                Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_PunchDates
        'Find member with matching GUID
        Dim result As V_PunchDates = Nothing
        Dim mems = From s As V_PunchDates In Me Where s.DtoGUID = g Select s
        ' Taking the first match means a duplicate GUID updates only that one member.
        If Not (mems Is Nothing) AndAlso mems.Count > 0 Then
            result = mems(0)
        Else
            result = Me.NewV_PunchDates(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' The method exits on the first match found from the end, so other entries with the same
        ' GUID remain.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    Public Function GetClone() As V_PunchDatesCollection
        ' The clone is built with this list's DataManager, so it can load and save on its own.
        Dim clone As New V_PunchDatesCollection(m_DataManager)
        For Each V_PunchDatesItem In Me
            clone.Add(V_PunchDatesItem.GetClone)
        Next
        Return clone
    End Function

End Class
