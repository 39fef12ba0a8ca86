Imports GalriVik
Imports PosCommon
Imports System.Linq
Imports System.Collections.Generic
Imports System.ComponentModel

''' <summary>
''' Binding list of item price checks. Entries are paired with server records by DtoGUID, and
''' deleted entries are kept in DeletedItems until the server confirms them.
''' </summary>
Public Class V_ItemPriceCheckCollection
    Inherits bindingListView(Of PosBeData.V_ItemPriceCheck)

    'We expose an instance of the Query Helpler Class here, this query helper class is intially populated with basic but usuful filter clauses
    Private m_QueryHelper As PosCommon.V_ItemPriceCheckQueryHelper = New PosCommon.V_ItemPriceCheckQueryHelper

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
    ''' Nothing after the parameterless constructor, which the load and update methods cannot work
    ''' with.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    'Overide AddNewCore from Binding ListView to add tracking
    Protected Overrides Function AddNewCore() As Object
        'Call our internal method to add a new item to the collection
        Return NewV_ItemPriceCheck()
    End Function

    Public Function NewV_ItemPriceCheck() As V_ItemPriceCheck
        Return NewV_ItemPriceCheck(True)
    End Function
    ''' <summary>
    ''' With False no GUID or defaults are assigned, so DtoGUID is set only by the load that
    ''' follows. The item is in the list before that load.
    ''' </summary>
    Public Function NewV_ItemPriceCheck(ByVal LoadDefaults As Boolean) As V_ItemPriceCheck
        Dim item As V_ItemPriceCheck = New V_ItemPriceCheck
        item.ParentList = Me

        If LoadDefaults Then
            item.DtoGUID = System.Guid.NewGuid()
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function
    Public ReadOnly Property Query() As PosCommon.V_ItemPriceCheckQueryHelper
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
    ''' Clearing first means each load replaces the list. An empty reply leaves it empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()

        'First we clear the list

        Me.ClearItems()
        ' This list always uses the WCF data service, with no emitter path. One client is opened
        ' per call and closed once the reply arrives.
        Dim svc As PosBeServiceClient = DataManager.DataService
        Dim dtoList() As dtoV_ItemPriceCheck = Nothing
        Try
            dtoList = svc.GetV_ItemPriceChecks(Query.DataQuery, DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
        For Each dto In dtoList
            NewV_ItemPriceCheck(False).LoadDataFromDto(dto)
        Next

    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal id As Decimal)

        'First we clear the list

        Me.ClearItems()

        Dim svc As PosBeServiceClient = DataManager.DataService
        Dim dtoList() As dtoV_ItemPriceCheck = Nothing
        Try
            dtoList = svc.GetV_ItemPriceCheckWithDetails(id, DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
        For Each dto In dtoList
            NewV_ItemPriceCheck(False).LoadDataFromDto(dto)

        Next

    End Sub

    ''' <summary>
    ''' Deleted entries are removed from DeletedItems only by a reply that returns them marked
    ''' deleted. Any the server leaves out are sent again on the next Update.
    ''' </summary>
    Public Overrides Sub Update()
        'Call this routine when the user wants to commit changed in the list to the database
        '(Create a request and update dto, then send it to the server via the wcf service to the DAL)

        Dim req As New List(Of PosCommon.dtoV_ItemPriceCheck)
        'First loop through all items that have been ceated or changed but not deleted
        req.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        'Now add in all items that have been sent to deleted but not yet deleted form the list. We send them but set
        'their action to delete
        req.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim svc As PosBeServiceClient = DataManager.DataService
        Dim dtoList() As dtoV_ItemPriceCheck = Nothing
        Try
            dtoList = svc.UpdateV_ItemPriceChecks(req.ToArray(), DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
        'Merge the updated data into the list of items
        MergeDtos(dtoList)

    End Sub

    ''' <summary>
    ''' A reply whose DtoGUID matches no member is added as a new member rather than merged.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_ItemPriceCheck())
        'Here we loop thgrough the dto returned by the server and add
        'or merge them into this collection
        For Each dto In dtoList
            Dim item As dtoV_ItemPriceCheck = dto
            If (item.IsDeleted) Then
                'This  item has been deleted. If we are tracking it remove it
                RemoveDeletedItemFromCollectionByGUID(item.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(item.DtoGUID).LoadDataFromDto(dto)
            End If

        Next

    End Sub

    ''' <summary>
    ''' When GUIDs repeat, the first matching member wins.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As PosBeData.V_ItemPriceCheck
        Dim result As V_ItemPriceCheck = Nothing
        'First see if a member of this collection has an Id matching the passed in value
        Dim matches = (From s In Me Where s.DtoGUID = g Select s)
        If (matches IsNot Nothing AndAlso matches.Count > 0) Then
            result = matches(0)
        Else
            'If we get there then none of the members have an ID matching the passed in value, so we create a
            'new one
            result = NewV_ItemPriceCheck(False)
        End If
        Return result
    End Function
    ''' <summary>
    ''' Scans from the end and removes just the first match, so only the last deleted entry with
    ''' this GUID goes. No match means no change.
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
    ''' Clones are added through Add, so no GUID or defaults are assigned. DeletedItems,
    ''' OrderbyField and query filters are not copied.
    ''' </summary>
    Public Function GetClone() As V_ItemPriceCheckCollection
        'Here we clone this list
        Dim result As New V_ItemPriceCheckCollection(Me.m_DataManager)
        For Each dBo In Me
            result.Add(dBo.GetClone)
        Next
        Return (result)

    End Function

End Class
