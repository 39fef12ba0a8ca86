Option Infer On

Imports System.ComponentModel
Imports GalriVik

Partial Public Class V_Warehouse_InventoryCollection
    Inherits BindingListView(Of V_Warehouse_Inventory)

    Public Property WarehouseTransferList As Transfer

    ''' <summary>
    ''' Query hands out this helper; its DataQuery filters the rows that LoadDataUsingQuery fetches.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.V_Warehouse_InventoryQueryHelper
    Private m_OrderByField As String = ""

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Only the DataManager constructor sets this; loading and updating dereference it, so a
    ''' collection built with the parameterless form cannot use them.
    ''' </summary>
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Rows added through the binding list's AddNew are created with a new GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Warehouse_Inventory()
    End Function

    Public Function NewV_Warehouse_Inventory() As V_Warehouse_Inventory

        Return NewV_Warehouse_Inventory(True)
    End Function

    ''' <summary>
    ''' Passing False skips the GUID and defaults because LoadDataFromDto fills the item next;
    ''' ParentList is set and the item is added in both cases.
    ''' </summary>
    Public Function NewV_Warehouse_Inventory(ByVal LoadDefaults As Boolean) As V_Warehouse_Inventory
        Dim vNew = New V_Warehouse_Inventory
        vNew.ParentList = Me

        If LoadDefaults Then
            vNew.DtoGUID = Guid.NewGuid
            vNew.LoadDefaults()
        End If

        Me.Add(vNew)

        Return vNew
    End Function

    Public ReadOnly Property Query As PosCommon.V_Warehouse_InventoryQueryHelper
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

    Public Sub LoadDataUsingQuery()
        ' Existing items are cleared, then each fetched DTO becomes a new item; DataService is
        ' closed in Finally when it is used instead of the emitter service.
        ClearItems()
        Dim vEDS As EmitterDataService = m_DataManager.EmitterDataService
        If vEDS IsNot Nothing Then
            For Each d As PosCommon.dtoV_Warehouse_Inventory In vEDS.GetV_Warehouse_Inventorys(Query.DataQuery, m_DataManager.UserAuth)
                Call NewV_Warehouse_Inventory(False).LoadDataFromDto(d)
            Next
        Else
            With m_DataManager.DataService
                Try
                    For Each d As PosCommon.dtoV_Warehouse_Inventory In .GetV_Warehouse_Inventorys(Query.DataQuery, m_DataManager.UserAuth)
                        Call NewV_Warehouse_Inventory(False).LoadDataFromDto(d)
                    Next
                Finally
                    .Close()
                End Try
            End With
        End If
    End Sub

    Public Overrides Sub Update()
        Dim vDtoList As New List(Of PosCommon.dtoV_Warehouse_Inventory)
        ' Sends items that are changed or inserted, followed by all deleted items, so one service
        ' call covers every pending change.
        vDtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto()).ToArray)
        vDtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()).ToArray)


        Dim vEDS As EmitterDataService = m_DataManager.EmitterDataService
        Dim vSavedDtos As PosCommon.dtoV_Warehouse_Inventory()
        If vEDS IsNot Nothing Then
            vSavedDtos = vEDS.UpdateV_Warehouse_Inventorys(vDtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    vSavedDtos = .UpdateV_Warehouse_Inventorys(vDtoList.ToArray, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        MergeDtos(vSavedDtos)
    End Sub

    ''' <summary>
    ''' Deleted DTOs are dropped from DeletedItems; others update the item with the matching
    ''' DtoGUID, or a newly appended item if the returned GUID is not in the list.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_Warehouse_Inventory())
        For Each d In dtoList
            Dim vd = d
            If vd.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(vd.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(vd.DtoGUID).LoadDataFromDto(d)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Warehouse_Inventory
        Dim vDBO As V_Warehouse_Inventory = Nothing
        ' The first match in list order is used if a GUID occurs more than once.
        Dim vList = From s In Me Where s.DtoGUID = g Select s
        If vList IsNot Nothing AndAlso vList.Count > 0 Then
            vDBO = vList(0)
        Else
            vDBO = Me.NewV_Warehouse_Inventory(False)
        End If
        Return vDBO
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' The backward scan stops at the first hit, so one entry is removed per call; an unknown
        ' GUID changes nothing.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

End Class
