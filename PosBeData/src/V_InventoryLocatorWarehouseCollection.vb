' Holds the locator rows as a bindable list and moves them to and from the data service as DTOs,
' using m_DataManager for the service client and user authorization. Loads clear the list and add
' one row per returned DTO. Update sends changed, inserted and deleted rows in one call and merges
' the returned DTOs back by DtoGUID. The parameterless constructor leaves m_DataManager unset, so
' loading and updating need the DataManager constructor.
Imports GalriVik
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports PosCommon

Partial Public Class V_InventoryLocatorWarehouseCollection
    Inherits BindingListView(Of V_InventoryLocatorWarehouse)

    ''' <summary>
    ''' Its DataQuery is the selection sent by both query loaders; each new collection gets its own
    ''' helper.
    ''' </summary>
    Private m_QueryHelper As PosCommon.V_InventoryLocatorWarehouseQueryHelper = New PosCommon.V_InventoryLocatorWarehouseQueryHelper()
    Private m_OrderByField As [String] = ""

    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()

    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    '* Add New Item To Collection *
    Protected Overrides Function AddNewCore() As Object
        ' Rows added through data binding get a new GUID and defaults via the True overload.
        Return Me.NewV_InventoryLocatorWarehouse()
    End Function

    Public Function NewV_InventoryLocatorWarehouse() As V_InventoryLocatorWarehouse
        Return NewV_InventoryLocatorWarehouse(True)
    End Function

    ''' <summary>
    ''' ParentList is set before Add, so the row is linked to this list when it joins. Passing False
    ''' is for rows about to be filled from a DTO.
    ''' </summary>
    Public Function NewV_InventoryLocatorWarehouse(LoadDefaults As Boolean) As V_InventoryLocatorWarehouse
        Dim NewItem As New V_InventoryLocatorWarehouse()
        NewItem.ParentList = Me
        If LoadDefaults = True Then
            NewItem.DtoGUID = Guid.NewGuid()
            NewItem.LoadDefaults()
        End If
        Me.Add(NewItem)
        Return NewItem
    End Function

    '* Query Object containing selection criteria *
    Public ReadOnly Property Query() As PosCommon.V_InventoryLocatorWarehouseQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    '* User set variable to contain field to sort result set by.
    Public Property OrderbyField() As [String]
        Get
            Return m_OrderByField
        End Get
        Set
            m_OrderByField = Value
        End Set
    End Property

    '* Execute query and load results into this collection *
    Public Sub LoadDataUsingQuery()
        ' Clear the existing collection
        MyBase.ClearItems()

        ' Unlike LoadDataUsingQueryAsync, this always uses the data service and leaves Invoice_Qty
        ' and Order_Qty unfilled.
        Dim client = m_DataManager.DataService
        Dim dtoList As PosCommon.dtoV_InventoryLocatorWarehouse() = Nothing
        Try
            dtoList = client.GetV_InventoryLocatorWarehouses(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            client.Close()
        End Try

        For Each dto As PosCommon.dtoV_InventoryLocatorWarehouse In dtoList
            NewV_InventoryLocatorWarehouse(False).LoadDataFromDto(dto)
        Next
    End Sub

    '* load parent and children
    Public Overrides Sub LoadDataWithDetails(Id As [Decimal])
        ' Clear the existing collection
        MyBase.ClearItems()

        Dim client = m_DataManager.DataService
        Dim dtoList As PosCommon.dtoV_InventoryLocatorWarehouse() = Nothing
        Try
            dtoList = client.GetV_InventoryLocatorWarehouseWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
        Finally
            client.Close()
        End Try

        For Each dto As PosCommon.dtoV_InventoryLocatorWarehouse In dtoList
            Me.NewV_InventoryLocatorWarehouse(False).LoadDataFromDto(dto)
        Next
    End Sub

    '* Update the collection *
    Public Overrides Sub Update()
        Dim DtoList As New List(Of PosCommon.dtoV_InventoryLocatorWarehouse)()

        ' Only rows with changes or new inserts are sent, plus every row in DeletedItems;
        ' unchanged rows are not sent.
        DtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())
        DtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto())

        Dim client = m_DataManager.DataService
        Dim resultDtos As PosCommon.dtoV_InventoryLocatorWarehouse() = Nothing
        Try
            resultDtos = client.UpdateV_InventoryLocatorWarehouses(DtoList.ToArray(), m_DataManager.UserAuth)
        Finally
            client.Close()
        End Try

        ' The returned DTOs are merged back so values from the service reach the rows.
        MergeDtos(resultDtos)
    End Sub


    '* Merge Dtos into collection (called when updates are done) *
    Public Sub MergeDtos(dtoList As PosCommon.dtoV_InventoryLocatorWarehouse())
        For Each dto As PosCommon.dtoV_InventoryLocatorWarehouse In dtoList
            Dim dto1 = dto

            ' A deleted DTO drops its entry from DeletedItems. Any other DTO updates the row with
            ' the same GUID or, if there is none, appends a new row.
            If dto1.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dto1.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(dto1.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryLocatorWarehouse
        Dim mergeMember As V_InventoryLocatorWarehouse = Nothing

        Dim collectionMember = From s In Me Where s.DtoGUID = g Select s

        ' The LINQ query is never Nothing; Count enumerates it, and with duplicate GUIDs the first
        ' row wins.
        If collectionMember IsNot Nothing AndAlso collectionMember.Count > 0 Then
            mergeMember = collectionMember(0)
        Else
            mergeMember = NewV_InventoryLocatorWarehouse(False)
        End If

        Return mergeMember
    End Function

    '* Remove an item from the deleted Items Collection *
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Scans from the end and removes only the last entry with that GUID.
        Dim index As Integer = DeletedItems.Count - 1
        While index >= 0
            If DeletedItems(index).DtoGUID = g Then
                DeletedItems.RemoveAt(index)
                Return
            End If
            index -= 1
        End While
    End Sub

    '* Get Typed Clone *
    Public Function GetClone() As V_InventoryLocatorWarehouseCollection
        ' Each row is copied through its own GetClone, but the query helper and sort field start
        ' fresh rather than being copied.
        Dim newColl As New V_InventoryLocatorWarehouseCollection(m_DataManager)
        For Each m As V_InventoryLocatorWarehouse In Me
            newColl.Add(m.GetClone())
        Next
        Return newColl
    End Function
End Class
