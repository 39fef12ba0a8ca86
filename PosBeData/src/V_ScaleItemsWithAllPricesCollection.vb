' Holds V_ScaleItemsWithAllPrices rows for binding and moves them to and from the back end as
' DTOs. Loads clear the list and rebuild it. Update sends changed and deleted rows, then merges
' the service's reply by DtoGUID. UpdateWithSP sends every row through the service client without
' merging anything back. ItemHasCurrentSpecialPrice scans the rows already loaded, so a load must
' come first for it to see any data. Data calls prefer the DataManager's EmitterDataService and
' fall back to a PosBeServiceClient.
Imports GalriVik
Imports PosCommon
Imports Emitter

Public Class V_ScaleItemsWithAllPricesCollection
    Inherits BindingListView(Of V_ScaleItemsWithAllPrices)

#Region " Business Methods "

    ''' <summary>
    ''' Holds the criteria LoadDataUsingQuery sends; a fresh helper per collection, so criteria are
    ''' not shared between collections.
    ''' </summary>
    Private m_QueryHelper As V_ScaleItemsWithAllPricesQueryHelper = New V_ScaleItemsWithAllPricesQueryHelper()
    Private m_OrderByField As String = ""

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Lets a bound grid's new-row action create a row with its own GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_ScaleItemsWithAllPrices()
    End Function

    Public Sub New()

    End Sub

    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Public Function NewV_ScaleItemsWithAllPrices() As V_ScaleItemsWithAllPrices
        Return NewV_ScaleItemsWithAllPrices(True)
    End Function

    ''' <summary>
    ''' The row is added to this list here, so callers must not Add it again.
    ''' </summary>
    Public Function NewV_ScaleItemsWithAllPrices(ByVal LoadDefaults As Boolean) As V_ScaleItemsWithAllPrices
        Dim cur As V_ScaleItemsWithAllPrices = New V_ScaleItemsWithAllPrices()
        cur.ParentList = Me
        If LoadDefaults Then
            cur.DtoGUID = Guid.NewGuid()
            cur.LoadDefaults()
        End If
        Me.Add(cur)
        Return cur
    End Function

    Public ReadOnly Property Query() As V_ScaleItemsWithAllPricesQueryHelper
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
        Dim CurrentlyLoading As New List(Of dtoV_ScaleItemsWithAllPrices)
        ' Clearing first means a failed service call leaves the list empty rather than stale.
        Me.ClearItems()
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoList() As dtoV_ScaleItemsWithAllPrices
        If (Not (ds Is Nothing)) Then
            dtoList = ds.GetV_ScaleItemsWithAllPricess(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim wcfService As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = wcfService.GetV_ScaleItemsWithAllPricess(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                wcfService.Close()
            End Try
        End If

        For Each dto As dtoV_ScaleItemsWithAllPrices In dtoList
            Me.NewV_ScaleItemsWithAllPrices(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim CurrentlyLoading As New List(Of dtoV_ScaleItemsWithAllPrices)
        ' Rows are rebuilt from whatever the details call returns for Id; nothing from the earlier
        ' contents survives.
        Me.ClearItems()

        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As dtoV_ScaleItemsWithAllPrices

        If (Not (ds Is Nothing)) Then
            dtoList = ds.GetV_ScaleItemsWithAllPricesWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim wcfService As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = wcfService.GetV_ScaleItemsWithAllPricesWithDetails(Id, m_DataManager.UserAuth)
            Finally
                ' Closed in Finally so the client is released on both success and exception.
                wcfService.Close()
            End Try
        End If

        For Each dto As dtoV_ScaleItemsWithAllPrices In dtoList
            Me.NewV_ScaleItemsWithAllPrices(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_ScaleItemsWithAllPrices)
        ' Unchanged rows that were not inserted stay out of the request; the rows in DeletedItems
        ' are appended after the live ones.
        dtoList.AddRange((From s As V_ScaleItemsWithAllPrices In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))

        dtoList.AddRange((From dBo As V_ScaleItemsWithAllPrices In MyBase.DeletedItems Select dBo.GetDto))

        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoMembers() As dtoV_ScaleItemsWithAllPrices
        If (Not (ds Is Nothing)) Then
            dtoMembers = ds.UpdateV_ScaleItemsWithAllPricess(dtoList.ToArray(), m_DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoMembers = Svc.UpdateV_ScaleItemsWithAllPricess(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If
        ' Rows the service returns as deleted are purged from DeletedItems; the others refresh or
        ' append rows by GUID.
        Me.MergeDtos(dtoMembers)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_ScaleItemsWithAllPrices)
        For Each dto As dtoV_ScaleItemsWithAllPrices In dtoList
            With dto
                If .IsDeleted Then
                    ' Remove Deleted Item from Deleted Items Collection
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' A row is matched only by DtoGUID, so two rows sharing a GUID leave the later one untouched.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ScaleItemsWithAllPrices
        Dim RetVal As V_ScaleItemsWithAllPrices = Nothing
        Dim ExistingQuery = From s As V_ScaleItemsWithAllPrices In Me Where s.DtoGUID = g Select s

        If (Not (ExistingQuery Is Nothing)) AndAlso ExistingQuery.Count > 0 Then
            RetVal = ExistingQuery(0)
        Else
            RetVal = Me.NewV_ScaleItemsWithAllPrices(False)
        End If
        Return RetVal
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Compares by DtoGUID, not reference, since the returned DTO is a different object from
        ' the deleted row.
        For iqq As Integer = (MyBase.DeletedItems.Count - 1) To 0 Step -1
            If (MyBase.DeletedItems.Item(iqq).DtoGUID = g) Then
                MyBase.DeletedItems.RemoveAt(iqq)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends the DTO of every row, changed or not, and always through DataService even when an
    ''' EmitterDataService exists. DeletedItems are not included, and the list is not refreshed from
    ''' the call.
    ''' </summary>
    Public Sub UpdateWithSP()
        Dim dtoList As New List(Of dtoV_ScaleItemsWithAllPrices)
        dtoList.AddRange((From s As V_ScaleItemsWithAllPrices In Me Select s.GetDto))

        Dim wcfService As PosBeServiceClient = m_DataManager.DataService
        Try
            wcfService.UpdateScaleItem(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            wcfService.Close()
        End Try

    End Sub

    ''' <summary>
    ''' True as soon as any loaded row has this Item_ID, code "OTSSP", Activ_YN "Y" and a start time
    ''' at or before now. Example: a row for item 5 that started yesterday gives True for 5; if it
    ''' starts tomorrow, it is skipped.
    ''' </summary>
    Public Function ItemHasCurrentSpecialPrice(ItemId As Integer)
        For Each Item As V_ScaleItemsWithAllPrices In Me
            ' Rows with no Item_ID or no Start_Time_DT are skipped before any comparison.
            If Item.Item_ID IsNot Nothing Then
                If Item.Start_Time_DT IsNot Nothing Then
                    If (Item.Ref_Price_CD = "OTSSP") AndAlso (Item.Item_ID = ItemId) AndAlso (Item.Start_Time_DT <= Now) AndAlso (Item.Activ_YN = "Y") Then
                        Return True
                    End If
                End If
            End If
        Next
        ' Reached only when no row matched, including when the list is empty.
        Return False
    End Function

#End Region

End Class
