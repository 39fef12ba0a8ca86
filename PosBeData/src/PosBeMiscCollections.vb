' Three collection classes keep lists of tablet inventory counts, count details and tablet items
' in step with a remote data service, exchanging them as DTOs. Every load and save asks the shared
' DataManager for its EmitterDataService and uses it when present; otherwise it uses the
' DataManager's DataService and closes it afterwards. A load empties the list, then appends one
' member per returned DTO. A save sends the DTOs of changed, inserted and deleted members. It then
' merges the returned DTOs back by DtoGUID, so the GUID given to each new member is what ties a
' server reply to its member.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' Bindable list of TabletInventoryCount members that loads from and saves to the service through
''' the DataManager passed to its constructor.
''' </summary>
Public Class TabletInventoryCountCollection
    Inherits BindingListView(Of TabletInventoryCount)
    ''' <summary>
    ''' Its DataQuery() result is the criteria LoadDataUsingQuery sends, so callers set criteria
    ''' through Query before loading.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.TabletInventoryCountQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Supplies the services and UserAuth for every load and update, and is handed on by GetClone;
    ''' the parameterless constructor leaves it Nothing, so use the other constructor for a
    ''' collection that will talk to the service.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub

    ReadOnly Property DataManager() As PosBeData.DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Sends binding-driven additions through the factory, so a row added from a bound control
    ''' already has a fresh GUID, defaults, a ParentList and a place in this list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTabletInventoryCount()
    End Function
    Public Function NewTabletInventoryCount() As TabletInventoryCount
        Return NewTabletInventoryCount(True)
    End Function
    ''' <summary>
    ''' Pass False when a DTO will be loaded into the member right away, as the load and merge paths
    ''' do; True first generates a GUID and loads defaults for a member the user creates.
    ''' </summary>
    Public Function NewTabletInventoryCount(ByVal LoadDefaults As Boolean) As TabletInventoryCount
        Dim obj As TabletInventoryCount = New TabletInventoryCount
        obj.ParentList = Me
        If LoadDefaults Then
            ' MergeDtos matches server replies on DtoGUID, so each new member needs its own GUID
            ' before it is saved.
            obj.DtoGUID = System.Guid.NewGuid()
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function

    Public ReadOnly Property Query() As TabletInventoryCountQueryHelper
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
    ''' Replaces the whole contents with the service's answer to the current query criteria; for
    ''' example, three returned DTOs leave exactly three members, in the service's order.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim emitterService As EmitterDataService
        emitterService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoTabletInventoryCount
        ' The emitter service takes precedence; the DataService is only created when the emitter
        ' is Nothing.
        If emitterService Is Nothing Then
            Dim s = m_DataManager.DataService
            ' The Finally closes the DataService even when the call throws, and the exception
            ' still propagates to the caller.
            Try
                dtoList = s.GetTabletInventoryCounts(Me.Query.DataQuery(), m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        Else
            ' The emitter result is turned into an array so both branches feed the same For Each.
            dtoList = emitterService.GetTabletInventoryCounts(Me.Query.DataQuery(), m_DataManager.UserAuth).ToArray
        End If
        ' The list was cleared first, so an empty result leaves an empty collection rather than
        ' stale members.
        For Each dto In dtoList
            NewTabletInventoryCount(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but keyed by one Id; the service still returns an array, so
    ''' the collection may end up with several members.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim emitterService As EmitterDataService
        emitterService = m_DataManager.EmitterDataService

        Dim dtoList() As PosCommon.dtoTabletInventoryCount
        If emitterService Is Nothing Then
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.GetTabletInventoryCountWithDetails(Id, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        Else
            dtoList = emitterService.GetTabletInventoryCountWithDetails(Id, m_DataManager.UserAuth).ToArray
        End If

        For Each dto In dtoList
            NewTabletInventoryCount(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Sends only members with changes or inserts, plus every entry in DeletedItems; for example,
    ''' five members with one edited and one new, plus two deleted, sends four DTOs. The returned
    ''' DTOs are merged back in.
    ''' </summary>
    Public Overrides Sub Update()
        Dim ChangeList As New List(Of PosCommon.dtoTabletInventoryCount)
        ' The Or evaluates both flags; either one is enough to include the member.
        ChangeList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ChangeList.AddRange((From dBo In DeletedItems Select dBo.GetDto))
        Dim dtoList() As PosCommon.dtoTabletInventoryCount
        Dim emitterService As EmitterDataService
        emitterService = m_DataManager.EmitterDataService
        If emitterService Is Nothing Then
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.UpdateTabletInventoryCounts(ChangeList.ToArray, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        Else
            dtoList = emitterService.UpdateTabletInventoryCounts(ChangeList.ToArray, m_DataManager.UserAuth).ToArray
        End If
        MergeDtos(dtoList)
    End Sub
    ''' <summary>
    ''' Applies a service reply: deleted DTOs clear their bookkeeping entry, and every other DTO
    ''' refreshes the member with the same GUID or becomes a new member.
    ''' </summary>
    Sub MergeDtos(ByVal dtoList() As PosCommon.dtoTabletInventoryCount)
        For Each dto In dtoList
            If dto.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
            Else
                ' A GUID with no local match, such as a row the server added, is appended as a new
                ' member instead of being dropped.
                Dim bo = GetMatchingOrNewMemberByGUID(dto.DtoGUID)
                bo.LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the first member in list order whose DtoGUID equals g. When none matches, it appends
    ''' an empty member with no GUID, which the caller is expected to fill from a DTO.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As TabletInventoryCount
        Dim obj As TabletInventoryCount = Nothing
        Dim existing = (From s In Me Where s.DtoGUID = g Select s)
        ' existing is a lazy query; Count runs it once and existing(0) runs it again, so each call
        ' scans the list.
        If existing IsNot Nothing AndAlso existing.Count > 0 Then
            obj = existing(0)
        Else
            obj = NewTabletInventoryCount(False)
        End If
        Return obj
    End Function
    ''' <summary>
    ''' Scans from the end and stops at the first match, so only one DeletedItems entry is removed
    ''' per GUID, and removing by index cannot skip an element.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For i = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The copy shares this DataManager but gets its own fresh query helper and an empty
    ''' OrderbyField. Members are added with Add rather than the factory, so neither ParentList nor
    ''' defaults are set here.
    ''' </summary>
    Public Function GetClone() As TabletInventoryCountCollection
        'Create a new collection Object of same type
        Dim obj As New TabletInventoryCountCollection(m_DataManager)
        'Add a clone of each member object to the new collection
        For Each dbo In Me
            obj.Add(dbo.GetClone)
        Next
        Return obj
    End Function
End Class

''' <summary>
''' Same load, save and merge pattern as TabletInventoryCountCollection, applied to
''' TabletInventoryCountDtl members and their own service operations.
''' </summary>
Public Class TabletInventoryCountDtlCollection
    Inherits BindingListView(Of TabletInventoryCountDtl)
    Private m_QueryHelper As New PosCommon.TabletInventoryCountDtlQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub

    ReadOnly Property DataManager() As PosBeData.DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewTabletInventoryCountDtl()
    End Function
    Public Function NewTabletInventoryCountDtl() As TabletInventoryCountDtl
        Return NewTabletInventoryCountDtl(True)
    End Function
    ''' <summary>
    ''' The member is added to this list before it is returned, so a caller that discards the return
    ''' value still leaves a new row in the collection.
    ''' </summary>
    Public Function NewTabletInventoryCountDtl(ByVal LoadDefaults As Boolean) As TabletInventoryCountDtl
        Dim obj As TabletInventoryCountDtl = New TabletInventoryCountDtl
        obj.ParentList = Me
        If LoadDefaults Then
            obj.DtoGUID = System.Guid.NewGuid()
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function

    Public ReadOnly Property Query() As TabletInventoryCountDtlQueryHelper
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
    ''' The service receives the detail query helper's criteria; a query matching nothing empties
    ''' the collection.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim emitterService As EmitterDataService
        emitterService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoTabletInventoryCountDtl
        If emitterService Is Nothing Then
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.GetTabletInventoryCountDtls(Me.Query.DataQuery(), m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        Else
            dtoList = emitterService.GetTabletInventoryCountDtls(Me.Query.DataQuery(), m_DataManager.UserAuth).ToArray
        End If
        For Each dto In dtoList
            NewTabletInventoryCountDtl(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim emitterService As EmitterDataService
        emitterService = m_DataManager.EmitterDataService

        Dim dtoList() As PosCommon.dtoTabletInventoryCountDtl
        If emitterService Is Nothing Then
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.GetTabletInventoryCountDtlWithDetails(Id, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        Else
            dtoList = emitterService.GetTabletInventoryCountDtlWithDetails(Id, m_DataManager.UserAuth).ToArray
        End If

        For Each dto In dtoList
            NewTabletInventoryCountDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Members that are neither changed nor inserted are not sent; with no changes and no
    ''' deletions, an empty array still goes to the service and the reply is still merged.
    ''' </summary>
    Public Overrides Sub Update()
        Dim ChangeList As New List(Of PosCommon.dtoTabletInventoryCountDtl)
        ChangeList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ChangeList.AddRange((From dBo In DeletedItems Select dBo.GetDto))
        Dim dtoList() As PosCommon.dtoTabletInventoryCountDtl
        Dim emitterService As EmitterDataService
        emitterService = m_DataManager.EmitterDataService
        If emitterService Is Nothing Then
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.UpdateTabletInventoryCountDtls(ChangeList.ToArray, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        Else
            dtoList = emitterService.UpdateTabletInventoryCountDtls(ChangeList.ToArray, m_DataManager.UserAuth).ToArray
        End If
        MergeDtos(dtoList)
    End Sub
    ''' <summary>
    ''' A reply DTO flagged deleted only affects DeletedItems; a live member with the same GUID
    ''' stays in the list.
    ''' </summary>
    Sub MergeDtos(ByVal dtoList() As PosCommon.dtoTabletInventoryCountDtl)
        For Each dto In dtoList
            If dto.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
            Else
                Dim bo = GetMatchingOrNewMemberByGUID(dto.DtoGUID)
                bo.LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' If two members share a GUID, only the earlier one is ever updated by a merge.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As TabletInventoryCountDtl
        Dim obj As TabletInventoryCountDtl = Nothing
        Dim existing = (From s In Me Where s.DtoGUID = g Select s)
        If existing IsNot Nothing AndAlso existing.Count > 0 Then
            obj = existing(0)
        Else
            obj = NewTabletInventoryCountDtl(False)
        End If
        Return obj
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For i = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each detail is cloned through its own GetClone; the copy can be loaded or saved
    ''' independently through the shared DataManager.
    ''' </summary>
    Public Function GetClone() As TabletInventoryCountDtlCollection
        'Create a new collection Object of same type
        Dim obj As New TabletInventoryCountDtlCollection(m_DataManager)
        'Add a clone of each member object to the new collection
        For Each dbo In Me
            obj.Add(dbo.GetClone)
        Next
        Return obj
    End Function
End Class

''' <summary>
''' Same pattern again for TabletItem members; only the DTO type and the service method names
''' differ.
''' </summary>
Public Class TabletItemCollection
    Inherits BindingListView(Of TabletItem)
    Private m_QueryHelper As New PosCommon.TabletItemQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub

    ReadOnly Property DataManager() As PosBeData.DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewTabletItem()
    End Function
    Public Function NewTabletItem() As TabletItem
        Return NewTabletItem(True)
    End Function
    ''' <summary>
    ''' Without defaults the member keeps whatever GUID the TabletItem constructor gives it until a
    ''' DTO is loaded into it.
    ''' </summary>
    Public Function NewTabletItem(ByVal LoadDefaults As Boolean) As TabletItem
        Dim obj As TabletItem = New TabletItem
        obj.ParentList = Me
        If LoadDefaults Then
            obj.DtoGUID = System.Guid.NewGuid()
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function

    Public ReadOnly Property Query() As TabletItemQueryHelper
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
    ''' The DataService branch returns an array directly, while the emitter branch needs ToArray;
    ''' both end in the same member-per-DTO loop.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim emitterService As EmitterDataService
        emitterService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoTabletItem
        If emitterService Is Nothing Then
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.GetTabletItems(Me.Query.DataQuery(), m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        Else
            dtoList = emitterService.GetTabletItems(Me.Query.DataQuery(), m_DataManager.UserAuth).ToArray
        End If
        For Each dto In dtoList
            NewTabletItem(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim emitterService As EmitterDataService
        emitterService = m_DataManager.EmitterDataService

        Dim dtoList() As PosCommon.dtoTabletItem
        If emitterService Is Nothing Then
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.GetTabletItemWithDetails(Id, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        Else
            dtoList = emitterService.GetTabletItemWithDetails(Id, m_DataManager.UserAuth).ToArray
        End If

        For Each dto In dtoList
            NewTabletItem(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' A member removed from the list is only sent here through DeletedItems, and its bookkeeping
    ''' entry is cleared only when the reply flags its DTO as deleted.
    ''' </summary>
    Public Overrides Sub Update()
        Dim ChangeList As New List(Of PosCommon.dtoTabletItem)
        ChangeList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ChangeList.AddRange((From dBo In DeletedItems Select dBo.GetDto))
        Dim dtoList() As PosCommon.dtoTabletItem
        Dim emitterService As EmitterDataService
        emitterService = m_DataManager.EmitterDataService
        If emitterService Is Nothing Then
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.UpdateTabletItems(ChangeList.ToArray, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        Else
            dtoList = emitterService.UpdateTabletItems(ChangeList.ToArray, m_DataManager.UserAuth).ToArray
        End If
        MergeDtos(dtoList)
    End Sub
    Sub MergeDtos(ByVal dtoList() As PosCommon.dtoTabletItem)
        For Each dto In dtoList
            If dto.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
            Else
                Dim bo = GetMatchingOrNewMemberByGUID(dto.DtoGUID)
                bo.LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' This is public, so callers outside the merge can use it, but a miss always grows the list by
    ''' one member.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As TabletItem
        Dim obj As TabletItem = Nothing
        Dim existing = (From s In Me Where s.DtoGUID = g Select s)
        If existing IsNot Nothing AndAlso existing.Count > 0 Then
            obj = existing(0)
        Else
            obj = NewTabletItem(False)
        End If
        Return obj
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For i = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Cloning an empty collection gives an empty collection bound to the same DataManager.
    ''' </summary>
    Public Function GetClone() As TabletItemCollection
        'Create a new collection Object of same type
        Dim obj As New TabletItemCollection(m_DataManager)
        'Add a clone of each member object to the new collection
        For Each dbo In Me
            obj.Add(dbo.GetClone)
        Next
        Return obj
    End Function
End Class
