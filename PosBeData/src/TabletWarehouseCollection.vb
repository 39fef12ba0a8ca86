' Keeps an editable, bindable list of TabletWarehouse items in step with the back-end service.
' Each load clears the list and rebuilds it from DTOs. The DTOs come from the DataManager's
' emitter service when one is set, and otherwise from a PosBeServiceClient that is closed after
' each call. Update sends the DTOs of changed, inserted and deleted items in one call, then merges
' the returned DTOs back by GUID so that items in the list are matched to their saved versions.
' Every load and update path reads m_DataManager, so the collection must be built with a
' DataManager.
Imports GalriVik

Public Class TabletWarehouseCollection
    Inherits BindingListView(Of TabletWarehouse)

#Region "Private Member Variables"
    ''' <summary>
    ''' Created once per collection. Callers set its options before LoadDataUsingQuery, which sends
    ''' its DataQuery. GetClone gives the copy a fresh helper rather than this one.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.TabletWarehouseQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
#End Region

#Region "Constructors"

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' m_DataManager stays Nothing here, so the load and Update methods cannot run on a collection
    ''' built this way.
    ''' </summary>
    Public Sub New()
        'dummy constructor used when called fromCSV
    End Sub

#End Region

#Region "Factory Methods"

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Rows added through data binding come through NewTabletWarehouse(), so they get a new GUID
    ''' and their defaults and are already in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTabletWarehouse()
    End Function

    Public Function NewTabletWarehouse() As TabletWarehouse
        Return NewTabletWarehouse(True)
    End Function

    ''' <summary>
    ''' True gives the item a fresh GUID and its defaults, as for a row a user creates. The load and
    ''' merge paths pass False because they fill the item from a DTO straight after. Either way the
    ''' item is linked to this list and added to it before it is returned.
    ''' </summary>
    Public Function NewTabletWarehouse(ByVal LoadDefaults As Boolean) As TabletWarehouse
        Dim newItem As New TabletWarehouse
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid()
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)

        Return newItem
    End Function

#End Region

#Region "Public Properties"

    Public ReadOnly Property Query() As PosCommon.TabletWarehouseQueryHelper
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

#Region "Public Functions"

    ''' <summary>
    ''' The fetched DTOs replace the list's contents and are not merged with existing items.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        ' Load Collection using current Query options
        ' Clear down the List first, i.e. reset
        Me.ClearItems()
        Dim lEmitterService = m_DataManager.EmitterDataService
        Dim dtoarray As PosCommon.dtoTabletWarehouse()
        If lEmitterService IsNot Nothing Then
            dtoarray = lEmitterService.GetTabletWarehouses(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            ' Call the dataservice to load up the Dto's
            Dim dataService As PosBeServiceClient = m_DataManager.DataService
            ' Finally closes the client even when the call throws, and the exception still reaches
            ' the caller.
            Try
                dtoarray = dataService.GetTabletWarehouses(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                dataService.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoTabletWarehouse In dtoarray
            Me.NewTabletWarehouse(False).LoadDataFromDto(dto)
        Next

    End Sub


    ''' <summary>
    ''' The emitter gets Id as a Decimal, but the client call gets CInt(Id), which rounds halves to
    ''' even: 7.5 becomes 8 and 6.5 becomes 6.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        ' Load Collection with Details

        ' Clear down the List first, i.e. reset
        Me.ClearItems()
        Dim lEmitterService = m_DataManager.EmitterDataService
        Dim dtoarray As PosCommon.dtoTabletWarehouse()
        If lEmitterService IsNot Nothing Then
            dtoarray = lEmitterService.GetTabletWarehouseWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            ' Call the dataservice to load up the Dto's
            Dim dataservice As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoarray = dataservice.GetTabletWarehouseWithDetails(CInt(Id), DataManager.UserAuth)
            Finally
                dataservice.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoTabletWarehouse In dtoarray
            Me.NewTabletWarehouse(False).LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Only items flagged as changed or inserted are sent, followed by every deleted item, all in
    ''' one call. The reply is merged rather than reloaded, so existing items stay in place and take
    ''' the returned values.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoTabletWarehouse)

        dtoList.AddRange((From s As TabletWarehouse In Me _
                          Where s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))


        dtoList.AddRange((From dBo As TabletWarehouse In Me.DeletedItems Select dBo.GetDto))


        ' Call the dataservice to apply the update to the database.
        ' This will get updated Dto's for all Inserts or updates
        Dim lEmitterService = m_DataManager.EmitterDataService
        Dim dtoarray As PosCommon.dtoTabletWarehouse()
        If lEmitterService IsNot Nothing Then
            dtoarray = lEmitterService.UpdateTabletWarehouses(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            ' Call the dataservice to apply the update to the database.
            ' This will get updated Dto's for all Inserts or updates
            Dim dataservice As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoarray = dataservice.UpdateTabletWarehouses(dtoList.ToArray, DataManager.UserAuth)
            Finally
                dataservice.Close()
            End Try
        End If
        Me.MergeDtos(dtoarray)

    End Sub

    ''' <summary>
    ''' A DTO marked deleted only drops its pending entry from DeletedItems. Any other DTO refreshes
    ''' the item with the same GUID, or a new item appended when none matches. For example, a reply
    ''' with one deleted and two updated DTOs removes one DeletedItems entry and refreshes or adds
    ''' two items.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoTabletWarehouse)
        For Each dto As PosCommon.dtoTabletWarehouse In dtoList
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
    ''' The query runs once for Count and again for the index. When several items share the GUID,
    ''' the first in list order is taken. A new member has already been added to the list by
    ''' NewTabletWarehouse(False) when it is returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As TabletWarehouse
        Dim newOrExisting As TabletWarehouse = Nothing
        ' Look for existing member

        Dim member = (From s As TabletWarehouse In Me Where s.DtoGUID = g).Select(Function(s) s)

        If member IsNot Nothing AndAlso member.Count > 0 Then
            newOrExisting = member(0)

        Else
            'Add a new member
            newOrExisting = Me.NewTabletWarehouse(False)
        End If
        Return newOrExisting
    End Function
    ''' <summary>
    ''' Walks from the end and stops at the first hit, so at most one entry is removed: the
    ''' highest-indexed one with that GUID.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For index As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this DataManager and holds each item's GetClone. It starts with its own
    ''' empty query options and order field.
    ''' </summary>
    Public Function GetClone() As TabletWarehouseCollection
        Dim newCollection As New TabletWarehouseCollection(m_DataManager)
        For Each T As TabletWarehouse In Me
            newCollection.Add(T.GetClone)
        Next

        Return newCollection
    End Function

#End Region

End Class
