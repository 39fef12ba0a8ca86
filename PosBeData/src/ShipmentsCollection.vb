' Keeps a bindable list of Shipments items in step with the backend. It uses the DataManager's
' EmitterDataService when present and otherwise a PosBeServiceClient that is closed after each
' call. Loads clear the list and rebuild it from dtoShipments objects. Update sends changed,
' inserted and deleted items and merges the returned DTOs back by DtoGUID. ParentInvoice is a
' settable link to an Invoice that no member here reads.
Imports PosCommon

Public Class ShipmentsCollection
    Inherits GalriVik.BindingListView(Of Shipments)

    ''' <summary>
    ''' Callers fill the criteria through Query before LoadDataUsingQuery sends its DataQuery.
    ''' </summary>
    Private m_QueryHelper As PosCommon.ShipmentsQueryHelper = New PosCommon.ShipmentsQueryHelper
    Private m_OrderByField As String = "" 'by default is empty
    Private m_DataManager As DataManager


    Property ParentInvoice As Invoice


    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager unset, so load and update calls on this instance have no DataManager to
    ''' use.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            DataManager = m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Runs when a bound control adds a row, giving it a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewShipments()
    End Function

    Public Function NewShipments() As Shipments
        Return NewShipments(True)
    End Function

    ''' <summary>
    ''' True gives a new DtoGUID and default values; loaders pass False because LoadDataFromDto
    ''' fills the item next.
    ''' </summary>
    Public Function NewShipments(LoadDefaults As Boolean) As Shipments
        Dim dtoItem As New Shipments
        dtoItem.ParentList = Me
        If LoadDefaults Then
            dtoItem.DtoGUID = Guid.NewGuid
            dtoItem.LoadDefaults()
        End If
        Me.Add(dtoItem)
        Return dtoItem
    End Function

    Public ReadOnly Property Query As PosCommon.ShipmentsQueryHelper
        Get
            Query = m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            OrderbyField = m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first means a failed call leaves an empty list, not stale rows.
        Me.Clear()
        Dim edv As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoShipments
        ' With no emitter service, a client is opened from the DataManager and closed in Finally
        ' even if the call throws.
        If edv Is Nothing Then
            Dim service As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = service.GetShipmentss(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        Else
            dtoList = edv.GetShipmentss(Query.DataQuery, m_DataManager.UserAuth).ToArray
        End If
        ' Each DTO becomes a new item at the end of the list, in the order the service returned
        ' them.
        For Each dto As dtoShipments In dtoList
            NewShipments(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(id As Decimal)
        Me.Clear()
        Dim edv As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoShipments
        If edv Is Nothing Then
            Dim service As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = service.GetShipmentsWithDetails(id, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        Else
            dtoList = edv.GetShipmentsWithDetails(id, m_DataManager.UserAuth).ToArray
        End If
        For Each dto As dtoShipments In dtoList
            NewShipments(False).LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()

        Dim lst As New List(Of PosCommon.dtoShipments)
        ' Only edited or inserted items go out, followed by everything in DeletedItems. For
        ' example, three items with one edited, plus one deletion, send two DTOs.
        lst.AddRange(From s As Shipments In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        lst.AddRange(From dBo As Shipments In DeletedItems Select dBo.GetDto)
        Dim dtoList() As PosCommon.dtoShipments
        Dim edv As EmitterDataService = m_DataManager.EmitterDataService
        If edv Is Nothing Then
            Dim service As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = service.UpdateShipmentss(lst.ToArray, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        Else
            dtoList = edv.UpdateShipmentss(lst.ToArray, m_DataManager.UserAuth).ToArray
        End If
        ' The reply carries the saved state, which is folded back into the list by GUID.
        MergeDtos(dtoList)
    End Sub

    ''' <summary>
    ''' A deleted DTO drops its pending entry from DeletedItems; any other DTO updates the item with
    ''' the same DtoGUID, or a newly appended one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoShipments)
        Dim dboObj As PosCommon.dtoShipments
        For Each dto As dtoShipments In dtoList
            dboObj = dto
            If dboObj.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dboObj.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(dboObj.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' First item with a matching DtoGUID wins; a miss appends an item without defaults for the
    ''' caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Shipments
        Dim ars As Shipments = Nothing
        Dim rs = (From s As Shipments In Me Where s.DtoGUID = g Select s)
        If Not rs Is Nothing AndAlso rs.Count > 0 Then
            ars = rs(0)
        Else
            ars = NewShipments(False)
        End If
        GetMatchingOrNewMemberByGUID = ars
    End Function

    'this assume for sure exists in the deleted items
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and exits after the first match, so at most one deleted entry is removed
        ' per call.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit Sub
            End If
        Next
    End Sub

End Class
