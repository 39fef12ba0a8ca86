' Two bindable lists hold report rows for inventory receipts and for receive activity, and both
' work the same way. Each loads rows from a query or an id through the in-process
' EmitterDataService when the DataManager has one, and otherwise through a PosBeServiceClient.
' Update sends changed, inserted and deleted rows to the same service. MergeDtos then matches the
' returned DTOs back onto rows by DtoGUID. A DataManager must be passed to the constructor before
' any load or update, because every service call reads it.
Imports GalriVik
Imports GalriVik.GoodsBaseObject
Imports GalriVik.ServerSideLogicEvents
Imports GalriVik.GoodsDBOFieldAttributes
Imports PosCommon

#Region "Collections"

Public Class V_InventoryReceiptReportCollection
    Inherits BindingListView(Of V_InventoryReceiptReport)

    Private m_QueryHelper As New PosCommon.V_InventoryReceiptReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so loads and updates on a list built this way fail when
    ''' they read the service from it.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Routes binding-driven adds through the defaults path, so rows added from the UI get a fresh
    ''' DtoGUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryReceiptReport()
    End Function


    Public Function NewV_InventoryReceiptReport() As V_InventoryReceiptReport
        Return NewV_InventoryReceiptReport(True)
    End Function

    ''' <summary>
    ''' Every new row gets ParentList set and is appended to the list. Pass False when a DTO will
    ''' fill the row afterward, so no throwaway GUID or defaults are set before LoadDataFromDto
    ''' overwrites them.
    ''' </summary>
    Public Function NewV_InventoryReceiptReport(LoadDefaults As Boolean) As V_InventoryReceiptReport
        Dim dBo As New V_InventoryReceiptReport
        dBo.ParentList = Me

        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If

        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query As PosCommon.V_InventoryReceiptReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the current contents with the rows that match Query.DataQuery. The service reply is
    ''' copied into an array, and each DTO becomes a row created without defaults. The client in the
    ''' fallback branch is disposed once the call returns.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtos() As PosCommon.dtoV_InventoryReceiptReport

        Dim svc As EmitterDataService = DataManager.EmitterDataService

        If svc IsNot Nothing Then
            dtos = svc.GetV_InventoryReceiptReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Using svc2 As PosBeServiceClient = m_DataManager.DataService
                dtos = svc2.GetV_InventoryReceiptReports(Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtos
            NewV_InventoryReceiptReport(False).LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but the service selects rows by Id instead of by the query
    ''' helper.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtos() As PosCommon.dtoV_InventoryReceiptReport

        Dim svc As EmitterDataService = DataManager.EmitterDataService

        If svc IsNot Nothing Then
            dtos = svc.GetV_InventoryReceiptReportWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Using svc2 As PosBeServiceClient = m_DataManager.DataService
                dtos = svc2.GetV_InventoryReceiptReportWithDetails(Id, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtos
            NewV_InventoryReceiptReport(False).LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Sends every row that has changes or was inserted, plus every row in DeletedItems, in one
    ''' call. The DTOs the service returns are merged back so local rows show the saved state.
    ''' </summary>
    Public Overrides Sub Update()
        Dim updatedDtos As New List(Of dtoV_InventoryReceiptReport)

        updatedDtos.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        updatedDtos.AddRange((From dbo In DeletedItems Select dbo.GetDto))

        Dim dtos() As PosCommon.dtoV_InventoryReceiptReport

        Dim svc As EmitterDataService = m_DataManager.EmitterDataService

        If svc IsNot Nothing Then
            dtos = svc.UpdateV_InventoryReceiptReports(updatedDtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Using svc2 As PosBeServiceClient = m_DataManager.DataService
                dtos = svc2.UpdateV_InventoryReceiptReports(updatedDtos.ToArray, m_DataManager.UserAuth)
            End Using
        End If

        MergeDtos(dtos)
    End Sub

    ''' <summary>
    ''' For a returned DTO marked deleted, only its DeletedItems entry is dropped. Otherwise the row
    ''' with the same DtoGUID is refreshed. For example, a row inserted locally with GUID g is sent,
    ''' comes back with g, and gets the service's values in place. If no row has g, a new row is
    ''' appended.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As PosCommon.dtoV_InventoryReceiptReport)

        For Each dto In dtoList

            With dto

                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else

                    Dim dbo As V_InventoryReceiptReport = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dbo.LoadDataFromDto(dto)
                End If

            End With
        Next
    End Sub


    ''' <summary>
    ''' Returns the first row whose DtoGUID equals g. If there is none, it creates and appends a row
    ''' without defaults, so it never returns Nothing. The caller must still load data into a newly
    ''' created row.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryReceiptReport
        Dim dbo As V_InventoryReceiptReport = Nothing
        Dim dboList = (From s In Me Where s.DtoGUID = g Select s)
        If dboList IsNot Nothing AndAlso dboList.Count > 0 Then
            dbo = dboList(0)
        Else
            dbo = NewV_InventoryReceiptReport(False)
        End If
        Return dbo
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Scans from the end and stops at the first match, so at most one entry with that GUID is
        ' removed per call.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this list's DataManager and holds clones made by each row's GetClone. The
    ''' query helper and OrderbyField are not carried over, so the copy starts with a fresh query
    ''' and an empty order field.
    ''' </summary>
    Public Function GetClone() As V_InventoryReceiptReportCollection
        Dim newTypedCollection As New V_InventoryReceiptReportCollection(m_DataManager)

        For Each dbo In Me
            newTypedCollection.Add(dbo.GetClone())
        Next
        Return newTypedCollection

    End Function

End Class

Public Class V_InventoryReceiveActivityCollection
    Inherits BindingListView(Of V_InventoryReceiveActivity)

    Private m_QueryHelper As New PosCommon.V_InventoryReceiveActivityQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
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
    ''' As in the receipt list, binding adds go through the path that assigns a new DtoGUID and
    ''' defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryReceiveActivity()
    End Function


    Public Function NewV_InventoryReceiveActivity() As V_InventoryReceiveActivity
        Return NewV_InventoryReceiveActivity(True)
    End Function

    ''' <summary>
    ''' Pass False when a DTO will supply the GUID and values. True gives a fresh GUID and defaults.
    ''' Either way, the row is parented to this list and appended.
    ''' </summary>
    Public Function NewV_InventoryReceiveActivity(LoadDefaults As Boolean) As V_InventoryReceiveActivity
        Dim dBo As New V_InventoryReceiveActivity
        dBo.ParentList = Me

        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If

        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query As PosCommon.V_InventoryReceiveActivityQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' Clears the list first, then rebuilds it from the rows the service returns for
    ''' Query.DataQuery. It uses the in-process service when available and otherwise a client that
    ''' is disposed right after the call.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtos() As PosCommon.dtoV_InventoryReceiveActivity

        Dim svc As EmitterDataService = DataManager.EmitterDataService

        If svc IsNot Nothing Then
            dtos = svc.GetV_InventoryReceiveActivitys(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Using svc2 As PosBeServiceClient = m_DataManager.DataService
                dtos = svc2.GetV_InventoryReceiveActivitys(Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtos
            NewV_InventoryReceiveActivity(False).LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Loads by Id rather than by query, and still discards any rows the list held before.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtos() As PosCommon.dtoV_InventoryReceiveActivity

        Dim svc As EmitterDataService = DataManager.EmitterDataService

        If svc IsNot Nothing Then
            dtos = svc.GetV_InventoryReceiveActivityWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Using svc2 As PosBeServiceClient = m_DataManager.DataService
                dtos = svc2.GetV_InventoryReceiveActivityWithDetails(Id, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtos
            NewV_InventoryReceiveActivity(False).LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Changed and inserted rows are sent together with DeletedItems. The service's reply then goes
    ''' through MergeDtos, so Update needs a DataManager just as loading does.
    ''' </summary>
    Public Overrides Sub Update()
        Dim updatedDtos As New List(Of dtoV_InventoryReceiveActivity)

        updatedDtos.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        updatedDtos.AddRange((From dbo In DeletedItems Select dbo.GetDto))

        Dim dtos() As PosCommon.dtoV_InventoryReceiveActivity

        Dim svc As EmitterDataService = m_DataManager.EmitterDataService

        If svc IsNot Nothing Then
            dtos = svc.UpdateV_InventoryReceiveActivitys(updatedDtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Using svc2 As PosBeServiceClient = m_DataManager.DataService
                dtos = svc2.UpdateV_InventoryReceiveActivitys(updatedDtos.ToArray, m_DataManager.UserAuth)
            End Using
        End If

        MergeDtos(dtos)
    End Sub

    ''' <summary>
    ''' Deleted DTOs clear their matching DeletedItems entry. Every other DTO refreshes or creates
    ''' the row with its DtoGUID.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As PosCommon.dtoV_InventoryReceiveActivity)

        For Each dto In dtoList

            With dto

                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else

                    Dim dbo As V_InventoryReceiveActivity = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dbo.LoadDataFromDto(dto)
                End If

            End With
        Next
    End Sub


    ''' <summary>
    ''' With no match, the new row is appended to this list before it is returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryReceiveActivity
        Dim dbo As V_InventoryReceiveActivity = Nothing
        Dim dboList = (From s In Me Where s.DtoGUID = g Select s)
        If dboList IsNot Nothing AndAlso dboList.Count > 0 Then
            dbo = dboList(0)
        Else
            dbo = NewV_InventoryReceiveActivity(False)
        End If
        Return dbo
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walking backward keeps the indexes valid while removing, and the early exit means only
        ' the last matching entry goes.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rows are cloned one by one into a new list that shares the DataManager but not Query or
    ''' OrderbyField.
    ''' </summary>
    Public Function GetClone() As V_InventoryReceiveActivityCollection
        Dim newTypedCollection As New V_InventoryReceiveActivityCollection(m_DataManager)

        For Each dbo In Me
            newTypedCollection.Add(dbo.GetClone())
        Next
        Return newTypedCollection

    End Function

End Class

#End Region
