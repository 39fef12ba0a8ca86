Imports GalriVik
Imports PosCommon
Imports System.Linq
Imports System.Collections.Generic
Imports System.ComponentModel

''' <summary>
''' Binding list of item options. Each entry is tied to a server record by its DtoGUID, and deleted
''' entries wait in DeletedItems until the server reports them deleted.
''' </summary>
Public Class V_ItemOptionsLiteCollection
    Inherits bindingListView(Of PosBeData.V_ItemOptionsLite)

    'We expose an instance of the Query Helpler Class here, this query helper class is intially populated with basic but usuful filter clauses
    Private m_QueryHelper As PosCommon.V_ItemOptionsLiteQueryHelper = New PosCommon.V_ItemOptionsLiteQueryHelper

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
    ''' Nothing when the list was built without a DataManager. Loading or updating then fails on the
    ''' first call through it.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    'Overide AddNewCore from Binding ListView to add tracking
    Protected Overrides Function AddNewCore() As Object
        'Call our internal method to add a new item to the collection
        Return NewV_ItemOptionsLite()
    End Function

    Public Function NewV_ItemOptionsLite() As V_ItemOptionsLite
        Return NewV_ItemOptionsLite(True)
    End Function
    ''' <summary>
    ''' Passing False skips the new GUID and defaults, leaving DtoGUID to whatever is loaded into
    ''' the item next. The item is added to the list before that load.
    ''' </summary>
    Public Function NewV_ItemOptionsLite(ByVal LoadDefaults As Boolean) As V_ItemOptionsLite
        Dim item As V_ItemOptionsLite = New V_ItemOptionsLite
        item.ParentList = Me

        If LoadDefaults Then
            item.DtoGUID = System.Guid.NewGuid()
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function
    Public ReadOnly Property Query() As PosCommon.V_ItemOptionsLiteQueryHelper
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
    ''' The list is cleared before loading, so results replace earlier contents. No results means an
    ''' empty list.
    ''' </summary>
    Public Sub LoadDataUsingQuery()

        'First we clear the list

        Me.ClearItems()
        Dim dtoList As dtoV_ItemOptionsLite()
        Dim eSvc = DataManager.EmitterDataService
        ' The emitter service takes precedence when set. Otherwise a fresh WCF client serves this
        ' single call and is closed afterwards.
        If (eSvc IsNot Nothing) Then
            dtoList = eSvc.GetV_ItemOptionsLites(Query.DataQuery, DataManager.UserAuth).ToArray()
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.GetV_ItemOptionsLites(Query.DataQuery, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        For Each dto In dtoList
            NewV_ItemOptionsLite(False).LoadDataFromDto(dto)
        Next

    End Sub
    ''' <summary>
    ''' Same replace-then-fill order as LoadDataUsingQuery, but selects by id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal id As Decimal)

        'First we clear the list

        Me.ClearItems()

        Dim dtoList As dtoV_ItemOptionsLite()
        Dim eSvc = DataManager.EmitterDataService
        If (eSvc IsNot Nothing) Then
            dtoList = eSvc.GetV_ItemOptionsLiteWithDetails(id, DataManager.UserAuth).ToArray()
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.GetV_ItemOptionsLiteWithDetails(id, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        For Each dto In dtoList
            NewV_ItemOptionsLite(False).LoadDataFromDto(dto)

        Next

    End Sub

    ''' <summary>
    ''' Changed, inserted and deleted entries all go in one request. A deleted entry stays in
    ''' DeletedItems, and is resent on the next Update, until the reply returns it marked deleted.
    ''' </summary>
    Public Overrides Sub Update()
        'Call this routine when the user wants to commit changed in the list to the database
        '(Create a request and update dto, then send it to the server via the wcf service to the DAL)

        Dim req As New List(Of PosCommon.dtoV_ItemOptionsLite)
        'First loop through all items that have been ceated or changed but not deleted
        req.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        'Now add in all items that have been sent to deleted but not yet deleted form the list. We send them but set
        'their action to delete
        req.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim eSvc = DataManager.EmitterDataService
        Dim dtoList As dtoV_ItemOptionsLite()
        If (eSvc IsNot Nothing) Then
            dtoList = eSvc.UpdateV_ItemOptionsLites(req.ToArray(), DataManager.UserAuth).ToArray()
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.UpdateV_ItemOptionsLites(req.ToArray(), DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        'Merge the updated data into the list of items
        MergeDtos(dtoList)

    End Sub

    ''' <summary>
    ''' Replies are paired with members only through DtoGUID. A reply carrying a GUID no member
    ''' holds becomes a new member.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_ItemOptionsLite())
        'Here we loop thgrough the dto returned by the server and add
        'or merge them into this collection
        For Each dto In dtoList
            Dim item As dtoV_ItemOptionsLite = dto
            If (item.IsDeleted) Then
                'This  item has been deleted. If we are tracking it remove it
                RemoveDeletedItemFromCollectionByGUID(item.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(item.DtoGUID).LoadDataFromDto(dto)
            End If

        Next

    End Sub

    ''' <summary>
    ''' With duplicate GUIDs the earliest member in the list is returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As PosBeData.V_ItemOptionsLite
        Dim result As V_ItemOptionsLite = Nothing
        'First see if a member of this collection has an Id matching the passed in value
        Dim matches = (From s In Me Where s.DtoGUID = g Select s)
        If (matches IsNot Nothing AndAlso matches.Count > 0) Then
            result = matches(0)
        Else
            'If we get there then none of the members have an ID matching the passed in value, so we create a
            'new one
            result = NewV_ItemOptionsLite(False)
        End If
        Return result
    End Function
    ''' <summary>
    ''' Walks DeletedItems backwards and stops at the first hit, so only the last entry with this
    ''' GUID is removed. An unknown GUID changes nothing.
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
    ''' The copy shares this DataManager, but its items are added without new GUIDs or defaults.
    ''' Pending deletions, OrderbyField and query filters are not carried over.
    ''' </summary>
    Public Function GetClone() As V_ItemOptionsLiteCollection
        'Here we clone this list
        Dim result As New V_ItemOptionsLiteCollection(Me.m_DataManager)
        For Each dBo In Me
            result.Add(dBo.GetClone)
        Next
        Return (result)

    End Function

End Class
