Imports GalriVik
Imports PosCommon

''' <summary>
''' List of RefKeyAction records for grid editing. Every load and save uses the local emitter
''' service when DataManager has one, and the remote client otherwise.
''' </summary>
Public Class RefKeyActionCollection
    Inherits BindingListView(Of RefKeyAction)

    Private m_QueryHelper As New RefKeyActionQueryHelper
    ''' <summary>
    ''' Key actions start ordered by Name_TX. The other reference lists start with no order field.
    ''' </summary>
    Private m_OrderByField As String = "Name_TX"
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm

    End Sub

    Public Sub New()

    End Sub


    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Rows added from the grid get a fresh GUID, defaults and this list as parent through
    ''' NewRefKeyAction.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        ' This method is added to implement adding items from the grid.
        Return NewRefKeyAction()

    End Function

    Public Function NewRefKeyAction() As RefKeyAction
        Return NewRefKeyAction(True)
    End Function

    ''' <summary>
    ''' Create a new return item. 
    ''' </summary>
    ''' <param name="LoadDefaults">True will assign a GUID and default values to the record.</param>
    ''' <remarks>Creates a new item and assigns the parentlist</remarks>
    Public Function NewRefKeyAction(ByVal LoadDefaults As Boolean) As RefKeyAction
        ' The item joins the list before the caller fills it. Pass False when loading from a dto,
        ' or its GUID would be replaced.
        Dim NewItem As New RefKeyAction()
        NewItem.ParentList = Me ' assign me as parent list

        If LoadDefaults = True Then
            NewItem.DtoGUID = Guid.NewGuid() ' assign a GUID
            NewItem.LoadDefaults() ' and some defaults
        End If

        Me.Add(NewItem)


        Return NewItem
    End Function

    ReadOnly Property Query As RefKeyActionQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property


    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value

        End Set
    End Property

    Public Sub LoadDataUsingQuery()

        'Clear out the return list
        Me.Clear()
        ' The list is cleared before the fetch, so a failed call leaves it empty.
        Dim aEmitterDataService As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoL() As dtoRefKeyAction
        If aEmitterDataService IsNot Nothing Then
            dtoL = aEmitterDataService.GetRefKeyActions(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else

            Dim s As PosBeServiceClient = m_DataManager.DataService

            Try
                dtoL = s.GetRefKeyActions(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        For Each dto As dtoRefKeyAction In dtoL
            'create a new return item, but don't set default values, because we'll finish populating it here.
            NewRefKeyAction(False).LoadDataFromDto(dto)
        Next

    End Sub



    ''' <summary>
    ''' On the remote path Id is converted to Integer. This rounds halves to even (2.5 becomes 2,
    ''' 3.5 becomes 4) and throws OverflowException outside the Int32 range. The emitter path gets
    ''' the Decimal unchanged.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        'Clear out the return list
        Me.Clear()
        Dim aEmitterDataService As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoL() As dtoRefKeyAction
        If aEmitterDataService IsNot Nothing Then
            dtoL = aEmitterDataService.GetRefKeyActionWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService

            Try
                dtoL = s.GetRefKeyActionWithDetails(CType(Id, Integer), m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        For Each dto As dtoRefKeyAction In dtoL

            'create a new return item, but don't set default values, because we'll finish populating it here.
            NewRefKeyAction(False).LoadDataFromDto(dto)
        Next

    End Sub


    ''' <summary>
    ''' Changed or inserted live items go first, then every queued deletion. The reply is merged
    ''' back by GUID.
    ''' </summary>
    Public Overrides Sub Update()

        ' List of DTO objects to send to the dataservice
        Dim DataList As New List(Of dtoRefKeyAction)

        ' send all the items to be added or updated as an array of Dto objects
        DataList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))

        DataList.AddRange((From dBo In DeletedItems Select dBo.GetDto))


        Dim aEmitterDataService As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoL() As dtoRefKeyAction
        ' call the dataservice
        If aEmitterDataService IsNot Nothing Then
            dtoL = aEmitterDataService.UpdateRefKeyActions(DataList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService

            Try
                dtoL = s.UpdateRefKeyActions(DataList.ToArray(), m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If
        MergeDtos(dtoL)

    End Sub

    ''' <summary>
    ''' Merges changes from dtoList into the collection.  items that are marked deleted are removed from the collection, rather than updated.
    ''' </summary>
    ''' <param name="dtoList">Array of DTO objects that we would like to update our data with</param>
    ''' <remarks>Adds Items that don't alrady exist, updates those that do.</remarks>
    Sub MergeDtos(ByVal dtoList() As dtoRefKeyAction)
        ' Records match on DtoGUID only. A returned GUID that is not in the live list becomes a
        ' new item.
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    'item was deleted, go ahead and remove it from the deleted items collection
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Only the live list is searched, not DeletedItems. With duplicate GUIDs the first match wins.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefKeyAction
        ' look for the item in the non-deleted items.
        Dim foundItem As RefKeyAction = Nothing

        Dim ReturnList = From s In Me Where s.DtoGUID = g Select s

        If ReturnList IsNot Nothing AndAlso ReturnList.Count > 0 Then
            foundItem = ReturnList(0)
        Else
            ' not found in the list, create a new return item
            foundItem = NewRefKeyAction(False)
        End If
        Return foundItem
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' This removes only the last matching entry. Deletions the service does not echo back stay
        ' queued and are resent on the next Update.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next

    End Sub


    Public Function GetClone() As RefKeyActionCollection
        ' The clone shares this DataManager. Items are added with Add, so no GUID or ParentList is
        ' assigned here.
        Dim clone As New RefKeyActionCollection(m_DataManager)
        For Each sourceItem As RefKeyAction In Me
            clone.Add(sourceItem.GetClone())
        Next
        Return clone
    End Function


End Class
