' Wraps V_InventoryItemsByLocation items in a bindable list that loads its contents from a data
' service and writes changes back through the same DataManager. A load first empties the list,
' then adds one item per DTO returned for the query helper's DataQuery. Update posts all pending
' items and deletions together, then applies the returned DTOs by DtoGUID, refreshing, adding or
' clearing deleted entries.
Imports GalriVik
Imports PosCommon
Imports System.Data.SqlClient

Public Class V_InventoryItemsByLocationCollection
    Inherits BindingListView(Of V_InventoryItemsByLocation)
    Private m_QueryHelper As New V_InventoryItemsByLocationQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Without a DataManager, LoadDataUsingQuery and Update cannot reach a service.
    ''' </summary>
    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryItemsByLocation()
    End Function
    Public Function NewV_InventoryItemsByLocation() As V_InventoryItemsByLocation
        Return NewV_InventoryItemsByLocation(True)
    End Function
    Public Function NewV_InventoryItemsByLocation(LoadDefaults As Boolean) As V_InventoryItemsByLocation
        Dim newItem As V_InventoryItemsByLocation
        newItem = New V_InventoryItemsByLocation
        newItem.ParentList = Me
        ' Only items created through AddNew or the parameterless overload reach this branch. These
        ' get a new GUID and their default values.
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)
        Return newItem
    End Function
    Public ReadOnly Property Query As V_InventoryItemsByLocationQueryHelper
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

        MyBase.ClearItems()

        Dim ds = m_DataManager.EmitterDataService
        Dim dtoList As dtoV_InventoryItemsByLocation()
        If Not ds Is Nothing Then
            'this is an emitter service call
            dtoList = ds.GetV_InventoryItemsByLocations(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            ' Reached when EmitterDataService is Nothing. The proxy is closed in Finally even if
            ' GetV_InventoryItemsByLocations throws.
            Dim pds = m_DataManager.DataService
            Try
                dtoList = pds.GetV_InventoryItemsByLocations(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                pds.Close()
            End Try
        End If
        For Each dto In dtoList
            Dim newV_InventoryItemsByLocation As V_InventoryItemsByLocation
            newV_InventoryItemsByLocation = Me.NewV_InventoryItemsByLocation(False)
            newV_InventoryItemsByLocation.LoadDataFromDto(dto)
        Next dto

    End Sub

    Public Overrides Sub Update()

        Dim UpdateList As New List(Of dtoV_InventoryItemsByLocation)
        ' Collects changed or inserted items, then appends the DTOs of the base list's
        ' DeletedItems, giving the service the full set of pending work in one array.
        UpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        UpdateList.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)

        Dim ds = m_DataManager.EmitterDataService
        Dim updatedList As dtoV_InventoryItemsByLocation()
        If Not ds Is Nothing Then
            'this is an emitter service call
            updatedList = ds.UpdateV_InventoryItemsByLocations(UpdateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim pds = m_DataManager.DataService
            Try
                updatedList = pds.UpdateV_InventoryItemsByLocations(UpdateList.ToArray, m_DataManager.UserAuth)
            Finally
                pds.Close()
            End Try
        End If
        ' The service's reply is merged instead of reloading the whole list, so items not returned
        ' stay as they are.
        MergeDtos(updatedList)
    End Sub
    Public Sub MergeDtos(dtoList As dtoV_InventoryItemsByLocation())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next dto
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryItemsByLocation
        Dim querymember = (From s In Me Where s.DtoGUID = g Select s)
        Dim m As V_InventoryItemsByLocation = Nothing
        ' The query is a LINQ query over this list, and Count and the index each run it. A match
        ' returns the existing item; otherwise a new item without defaults is appended.
        If Not querymember Is Nothing AndAlso querymember.Count > 0 Then
            m = querymember(0)
        Else
            m = Me.NewV_InventoryItemsByLocation(False)
        End If
        Return m
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Counts down, so RemoveAt does not shift the indexes still to be checked, and stops after
        ' one removal.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Returns a new collection holding each item's GetClone result, sharing this DataManager but
    ''' with its own query helper.
    ''' </summary>
    Public Function GetClone() As V_InventoryItemsByLocationCollection

        Dim retColl As V_InventoryItemsByLocationCollection = New V_InventoryItemsByLocationCollection(m_DataManager)

        For Each oa In Me
            retColl.Add(oa.GetClone)
        Next

        Return retColl

    End Function
End Class
