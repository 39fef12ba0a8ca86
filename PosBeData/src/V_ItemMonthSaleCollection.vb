Imports GalriVik
Imports PosCommon
Imports System.Linq
Imports System.Collections.Generic
Imports System.ComponentModel

''' <summary>
''' Binding list of monthly item sales. Each entry is tied to a server record by its DtoGUID, and
''' deleted entries are held in DeletedItems until the server confirms them.
''' </summary>
Public Class V_ItemMonthSaleCollection
    Inherits bindingListView(Of PosBeData.V_ItemMonthSale)

    'We expose an instance of the Query Helpler Class here, this query helper class is intially populated with basic but usuful filter clauses
    Private m_QueryHelper As PosCommon.V_ItemMonthSaleQueryHelper = New PosCommon.V_ItemMonthSaleQueryHelper

    Private m_OrderByField As String = ""

    'Constructor
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    'Constructor
    Public Sub New()
    End Sub

    'Here we define a private reference to the DataManager
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Nothing after the parameterless constructor. The load and update methods dereference it, so
    ''' they need a list built with a DataManager.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    'Overide AddNewCore from Binding ListView to add tracking
    Protected Overrides Function AddNewCore() As Object
        'Call our internal method to add a new item to the collection
        Return NewV_ItemMonthSale()
    End Function

    Public Function NewV_ItemMonthSale() As V_ItemMonthSale
        Return NewV_ItemMonthSale(True)
    End Function
    ''' <summary>
    ''' With False no GUID or defaults are set here, so the DtoGUID comes only from data loaded
    ''' afterwards. The item is already in the list at that point.
    ''' </summary>
    Public Function NewV_ItemMonthSale(ByVal LoadDefaults As Boolean) As V_ItemMonthSale
        Dim item As V_ItemMonthSale = New V_ItemMonthSale
        item.ParentList = Me

        If LoadDefaults Then
            item.DtoGUID = System.Guid.NewGuid()
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function
    Public ReadOnly Property Query() As PosCommon.V_ItemMonthSaleQueryHelper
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

    ''' <summary>
    ''' Clears first, so each load replaces the list rather than appending to it. An empty result
    ''' leaves the list empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()

        'First we clear the list

        Me.ClearItems()
        Dim dtoList As dtoV_ItemMonthSale()
        Dim eSvc = DataManager.EmitterDataService
        ' The emitter service is used whenever it is present. Otherwise a WCF client is taken for
        ' this one call and closed after it.
        If (eSvc IsNot Nothing) Then
            dtoList = eSvc.GetV_ItemMonthSales(Query.DataQuery, DataManager.UserAuth).ToArray()
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.GetV_ItemMonthSales(Query.DataQuery, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        For Each dto In dtoList
            NewV_ItemMonthSale(False).LoadDataFromDto(dto)
        Next

    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal id As Decimal)

        'First we clear the list

        Me.ClearItems()

        Dim dtoList As dtoV_ItemMonthSale()
        Dim eSvc = DataManager.EmitterDataService
        If (eSvc IsNot Nothing) Then
            dtoList = eSvc.GetV_ItemMonthSaleWithDetails(id, DataManager.UserAuth).ToArray()
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.GetV_ItemMonthSaleWithDetails(id, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        For Each dto In dtoList
            NewV_ItemMonthSale(False).LoadDataFromDto(dto)

        Next

    End Sub

    ''' <summary>
    ''' Deleted entries are sent along with changed and inserted ones. They leave DeletedItems only
    ''' when the reply brings them back marked deleted, so any not returned are sent again on the
    ''' next Update.
    ''' </summary>
    Public Overrides Sub Update()
        'Call this routine when the user wants to commit changed in the list to the database
        '(Create a request and update dto, then send it to the server via the wcf service to the DAL)

        Dim req As New List(Of PosCommon.dtoV_ItemMonthSale)
        'First loop through all items that have been ceated or changed but not deleted
        req.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        'Now add in all items that have been sent to deleted but not yet deleted form the list. We send them but set
        'their action to delete
        req.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim eSvc = DataManager.EmitterDataService
        Dim dtoList As dtoV_ItemMonthSale()
        If (eSvc IsNot Nothing) Then
            dtoList = eSvc.UpdateV_ItemMonthSales(req.ToArray(), DataManager.UserAuth).ToArray()
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.UpdateV_ItemMonthSales(req.ToArray(), DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        'Merge the updated data into the list of items
        MergeDtos(dtoList)

    End Sub

    ''' <summary>
    ''' Matching is by DtoGUID alone, so a reply whose GUID was not in the request adds a new member
    ''' instead of refreshing an existing one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_ItemMonthSale())
        'Here we loop thgrough the dto returned by the server and add
        'or merge them into this collection
        For Each dto In dtoList
            Dim item As dtoV_ItemMonthSale = dto
            If (item.IsDeleted) Then
                'This  item has been deleted. If we are tracking it remove it
                RemoveDeletedItemFromCollectionByGUID(item.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(item.DtoGUID).LoadDataFromDto(dto)
            End If

        Next

    End Sub

    ''' <summary>
    ''' If several members share the GUID, the first in list order is used.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As PosBeData.V_ItemMonthSale
        Dim result As V_ItemMonthSale = Nothing
        'First see if a member of this collection has an Id matching the passed in value
        Dim matches = (From s In Me Where s.DtoGUID = g Select s)
        If (matches IsNot Nothing AndAlso matches.Count > 0) Then
            result = matches(0)
        Else
            'If we get there then none of the members have an ID matching the passed in value, so we create a
            'new one
            result = NewV_ItemMonthSale(False)
        End If
        Return result
    End Function
    ''' <summary>
    ''' Searches from the end and removes only the first hit, so of several deleted entries sharing
    ''' one GUID only the last one goes. With no match nothing changes.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        'When we send an item to the server that has been deleted we will eventually get the item back reflecting that it is deleted.
        'Because each new object added to the collection has its dtoGUID set, that should indentify the items that must
        'be deleted. However, that is not working so we add this method to do a manual lookp and deletion from the internal
        'deleteditems list.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If (Me.DeletedItems(i).DtoGUID = g) Then
                'We found the matching Item, so we can delete it and return
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Items go in through Add rather than NewV_ItemMonthSale, so no GUID or defaults are assigned.
    ''' DeletedItems and OrderbyField are not copied, and the copy starts with a fresh query helper.
    ''' </summary>
    Public Function GetClone() As V_ItemMonthSaleCollection
        'Here we clone this list
        Dim result As New V_ItemMonthSaleCollection(Me.m_DataManager)
        For Each dBo In Me
            result.Add(dBo.GetClone)
        Next
        Return (result)

    End Function

End Class
