''' <summary>
''' Holds V_PickListItem items in a bindable list and exchanges them with a data service as
''' dtoV_PickListItem objects. A load clears the list and creates an item for each DTO that
''' Query.DataQuery returns. Update collects the changed, inserted and deleted items, sends them,
''' and merges the reply through MergeDtos using DtoGUID. EmitterDataService is used when it exists;
''' otherwise DataService is used and then closed. The DataManager comes only from the first
''' constructor and must be set before loading or updating.
''' </summary>
Public Class V_PickListItemCollection
    Inherits GalriVik.BindingListView(Of V_PickListItem)

    Dim m_QueryHelper As New PosCommon.V_PickListItemQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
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
    ''' The returned item is already in the list, with a fresh GUID and loaded defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_PickListItem
    End Function

    Public Function NewV_PickListItem() As V_PickListItem
        Return Me.NewV_PickListItem(True)
    End Function

    ''' <summary>
    ''' Passing False leaves the GUID and defaults unset, for items that LoadDataFromDto fills next.
    ''' </summary>
    Public Function NewV_PickListItem(ByVal LoadDefaults As Boolean) As V_PickListItem
        Dim obj As New V_PickListItem()
        obj.ParentList = Me
        If LoadDefaults Then
            obj.DtoGUID = System.Guid.NewGuid
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function

    Public ReadOnly Property Query As PosCommon.V_PickListItemQueryHelper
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
        Me.ClearItems()
        Dim EDS = m_DataManager.EmitterDataService
        Dim data As PosCommon.dtoV_PickListItem()

        If EDS IsNot Nothing Then
            data = EDS.GetV_PickListItems(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim DS = m_DataManager.DataService
            Try
                ' If this call throws, Finally still closes the service, and the list stays empty.
                data = DS.GetV_PickListItems(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        Dim V_PickListItem As PosCommon.dtoV_PickListItem

        For Each V_PickListItem In data
            Me.NewV_PickListItem(False).LoadDataFromDto(V_PickListItem)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_PickListItem)
        ' Or evaluates both flags. An item is sent if either one is set.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim EDS = m_DataManager.EmitterDataService
        Dim data As PosCommon.dtoV_PickListItem()

        If EDS IsNot Nothing Then
            data = EDS.UpdateV_PickListItems(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim DS = m_DataManager.DataService
            Try
                data = DS.UpdateV_PickListItems(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        ' Items the service returns are matched by GUID, so changes made on the service side show
        ' up in this list.
        Me.MergeDtos(data)
    End Sub

    Public Sub MergeDtos(dtoList() As PosCommon.dtoV_PickListItem)
        'merge the updated dtos back into the main table
        For Each V_PickListItem In dtoList
            With V_PickListItem
                ' Deleted DTOs are removed from DeletedItems only. Other DTOs update the matching
                ' item or are appended as a new one.
                If .IsDeleted Then
                    'handle deletes. If the record is deleted then delete it from the deleted Items tracker
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    'merge the updated dtos
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(V_PickListItem)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_PickListItem


        Dim retVal As V_PickListItem = Nothing
        Dim q = (From s In Me Where s.DtoGUID = g Select s)

        ' The first item with that GUID wins, and a missing GUID results in a new empty item.
        If q IsNot Nothing AndAlso q.Count > 0 Then
            retVal = q(0)
        Else
            'insert the new record
            retVal = Me.NewV_PickListItem(False)
        End If

        Return retVal
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Iterates from the end and removes only the first match it meets, that is, the last entry
        ' with that GUID.
        For i = Me.DeletedItems.Count() - 1 To 0 Step -1
            Dim V_PickListItem = Me.DeletedItems(i)
            If V_PickListItem.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_PickListItemCollection
        ' Only the items are cloned. The query helper is new and OrderbyField is empty.
        Dim retVal As New V_PickListItemCollection(m_DataManager)
        For Each V_PickListItem In Me
            retVal.Add(V_PickListItem.GetClone)
        Next
        Return retVal
    End Function

End Class
