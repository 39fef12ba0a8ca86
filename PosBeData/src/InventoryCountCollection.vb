' Holds a bindable list of inventory counts that it fills from a back-end data service and saves
' back to it, and links each item to this list. Every load method clears the list and rebuilds the
' items from DTOs. The DTOs come from the in-process EmitterDataService when the DataManager
' supplies one, and otherwise from a PosBeServiceClient that is closed after each call. Update and
' ForceUpdate send changed, inserted and deleted items as one batch, and MergeDtos then folds the
' returned DTOs back in, matching them to members by DtoGUID. The line-item checks let callers
' find or remove detail lines that have no item before saving.
Imports PosCommon
Imports GalriVik

Public Class InventoryCountCollection
    Inherits BindingListView(Of InventoryCount)

#Region "Fields declarations"
    ''' <summary>
    ''' Query exposes this helper, and its DataQuery is what LoadDataUsingQuery sends to the
    ''' service.
    ''' </summary>
    Private m_QueryHelper As New InventoryCountQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Only the DataManager constructor sets this; the parameterless constructor leaves it Nothing,
    ''' and every load and save method dereferences it.
    ''' </summary>
    Private m_DataManager As DataManager

#End Region

#Region "Constructor"

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Sub New()

    End Sub


#End Region

#Region "public properties"

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The binding list calls this when a grid or other binder adds a row, so those rows get a GUID
    ''' and defaults just like items created in code.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewInventoryCount()
    End Function

    Public Function NewInventoryCount() As InventoryCount
        Return NewInventoryCount(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False, no GUID or defaults are set, which suits items that are about to be
    ''' filled from a DTO; the item is appended in both cases, so it is already a member when it is
    ''' returned.
    ''' </summary>
    Public Function NewInventoryCount(ByVal LoadDefaults As Boolean) As InventoryCount
        Dim dBo As New InventoryCount
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = System.Guid.NewGuid()
            dBo.LoadDefaults()
        End If
        Add(dBo)
        Return dBo
    End Function

#Region "Query helper"
    Public ReadOnly Property Query() As InventoryCountQueryHelper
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
#End Region

    Public Sub LoadDataUsingQuery()
        ' The list is cleared before the fetch, so if the service call throws, the list is left
        ' empty.
        ClearItems()
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As dtoInventoryCount
        If ds IsNot Nothing Then
            dtoList = ds.GetInventoryCounts(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            ' Finally closes the client whether or not the call succeeds; an exception still
            ' propagates, and no items are built.
            Try
                dtoList = svc.GetInventoryCounts(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each dto As dtoInventoryCount In dtoList
            NewInventoryCount(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ClearItems()
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As dtoInventoryCount
        If ds IsNot Nothing Then
            dtoList = ds.GetInventoryCountWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svc.GetInventoryCountWithDetails(Id, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each dto As dtoInventoryCount In dtoList
            NewInventoryCount(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Unchanged existing items are skipped, and every item in DeletedItems is sent as well; for
    ''' example, two edited counts, one new count and one removed count go as four DTOs, and the
    ''' returned DTOs are then merged back.
    ''' </summary>
    Public Overrides Sub Update()

        Dim dtoList As New System.Collections.Generic.List(Of dtoInventoryCount)

        dtoList.AddRange(From s In Me
                             Where s.HasChanges = True Or s.IsInserted
                             Select s.GetDto)

        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto)

        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim cachedList() As dtoInventoryCount
        If ds IsNot Nothing Then
            cachedList = ds.UpdateInventoryCounts(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                cachedList = svc.UpdateInventoryCounts(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        MergeDtos(cachedList)
    End Sub

    'Check if any count has line items without an item
    Public Function HasInvalidLineItems() As Boolean
        Dim retVal = False

        ' Each count's lines are scanned from last to first, and the first line without an Item_ID
        ' ends both loops; for example, with three counts where the second has a blank line, the
        ' method returns True without visiting the third.
        For Each dbo In Me
            For i As Integer = dbo.InventoryCountDtls.Count - 1 To 0 Step -1
                Dim cdbo = dbo.InventoryCountDtls(i)
                If Not cdbo.Item_ID.HasValue Then
                    retVal = True
                    Exit For
                End If
            Next
            If retVal Then Exit For
        Next
        Return retVal
    End Function

    Public Sub RemoveInvalidLineItems()
        For Each dbo In Me
            ' Walking the index downward keeps RemoveAt from shifting the lines that have not been
            ' visited yet.
            For i As Integer = dbo.InventoryCountDtls.Count - 1 To 0 Step -1
                Dim cdbo = dbo.InventoryCountDtls(i)
                If Not cdbo.Item_ID.HasValue Then
                    dbo.InventoryCountDtls.RemoveAt(i)
                End If
            Next

        Next
    End Sub

    ''' <summary>
    ''' Unlike Update, this always goes through the PosBeServiceClient, even when an
    ''' EmitterDataService is present.
    ''' </summary>
    Public Overrides Sub ForceUpdate()

        Dim dtoList As New System.Collections.Generic.List(Of dtoInventoryCount)

        dtoList.AddRange(From s In Me
                             Where s.HasChanges = True Or s.IsInserted
                             Select s.GetDto)

        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto)


        Dim svc As PosBeServiceClient = m_DataManager.DataService
        Dim cacheList() As dtoInventoryCount
        Try
            cacheList = svc.UpdateInventoryCountsForce(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        MergeDtos(cacheList)
    End Sub

    ''' <summary>
    ''' A DTO flagged IsDeleted only drops the matching item from DeletedItems. Any other DTO
    ''' updates the member with the same GUID, or a newly appended member when none matches, so
    ''' server-assigned values reach the existing items.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoInventoryCount)
        For Each dto As dtoInventoryCount In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dBo As InventoryCount = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dBo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As InventoryCount
        Dim retVal As InventoryCount = Nothing
        ' This is a deferred query and is never Nothing; if several members share the GUID, the
        ' first in list order is used.
        Dim matching = From s In Me
                        Where s.DtoGUID = g
                        Select s

        If matching IsNot Nothing AndAlso matching.Count > 0 Then
            retVal = matching(0)
        Else
            retVal = NewInventoryCount(False)
        End If

        Return retVal
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Only the last matching deleted item is removed, and then the loop stops.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            Dim dbo As InventoryCount = DeletedItems(i)
            If dbo.DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

End Class
