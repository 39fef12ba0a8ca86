''' <summary>
''' Holds V_PickListGetItem items for binding and syncs them with a data service through
''' dtoV_PickListGetItem objects. LoadDataUsingQuery replaces the list with one item per DTO matched
''' by Query.DataQuery. Update sends the modified, inserted and deleted items, and MergeDtos folds
''' the service's reply back in by DtoGUID. The service is chosen the same way in both methods:
''' EmitterDataService if present, otherwise DataService, which is closed in a Finally. Both methods
''' need the DataManager passed to the first constructor.
''' </summary>
Public Class V_PickListGetItemCollection
    Inherits GalriVik.BindingListView(Of V_PickListGetItem)

    Dim m_QueryHelper As New PosCommon.V_PickListGetItemQueryHelper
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
    ''' NewV_PickListGetItem has already added the item, so the base class receives an item that is
    ''' in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_PickListGetItem
    End Function

    Public Function NewV_PickListGetItem() As V_PickListGetItem
        Return Me.NewV_PickListGetItem(True)
    End Function

    ''' <summary>
    ''' True gives the item a new GUID and defaults. The load and merge paths pass False because
    ''' LoadDataFromDto supplies the values.
    ''' </summary>
    Public Function NewV_PickListGetItem(ByVal LoadDefaults As Boolean) As V_PickListGetItem
        Dim obj As New V_PickListGetItem()
        obj.ParentList = Me
        If LoadDefaults Then
            obj.DtoGUID = System.Guid.NewGuid
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function

    Public ReadOnly Property Query As PosCommon.V_PickListGetItemQueryHelper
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
        Dim data As PosCommon.dtoV_PickListGetItem()

        If EDS IsNot Nothing Then
            data = EDS.GetV_PickListGetItems(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim DS = m_DataManager.DataService
            ' The service is closed whether or not the call succeeds.
            Try
                data = DS.GetV_PickListGetItems(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        Dim V_PickListGetItem As PosCommon.dtoV_PickListGetItem

        ' The list was cleared first, so after the loop it holds exactly one item per returned
        ' DTO.
        For Each V_PickListGetItem In data
            Me.NewV_PickListGetItem(False).LoadDataFromDto(V_PickListGetItem)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_PickListGetItem)
        ' Deleted items are sent too, after the live changes, so the service can remove their
        ' rows.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim EDS = m_DataManager.EmitterDataService
        Dim data As PosCommon.dtoV_PickListGetItem()

        If EDS IsNot Nothing Then
            data = EDS.UpdateV_PickListGetItems(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim DS = m_DataManager.DataService
            Try
                data = DS.UpdateV_PickListGetItems(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        Me.MergeDtos(data)
    End Sub

    Public Sub MergeDtos(dtoList() As PosCommon.dtoV_PickListGetItem)
        'merge the updated dtos back into the main table
        For Each V_PickListGetItem In dtoList
            With V_PickListGetItem
                ' A deleted DTO only leaves the DeletedItems tracker. Any other DTO updates its
                ' item or creates one.
                If .IsDeleted Then
                    'handle deletes. If the record is deleted then delete it from the deleted Items tracker
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    'merge the updated dtos
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(V_PickListGetItem)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_PickListGetItem


        Dim retVal As V_PickListGetItem = Nothing
        Dim q = (From s In Me Where s.DtoGUID = g Select s)

        ' For example, a DTO whose GUID matches no item makes the else branch append an empty
        ' item, which MergeDtos then loads.
        If q IsNot Nothing AndAlso q.Count > 0 Then
            retVal = q(0)
        Else
            'insert the new record
            retVal = Me.NewV_PickListGetItem(False)
        End If

        Return retVal
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Backward scan that stops at the first match, so at most one tracker entry is removed.
        For i = Me.DeletedItems.Count() - 1 To 0 Step -1
            Dim V_PickListGetItem = Me.DeletedItems(i)
            If V_PickListGetItem.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy keeps the same DataManager but starts with a new query helper and an empty
    ''' OrderbyField. Items are copied with their own GetClone.
    ''' </summary>
    Public Function GetClone() As V_PickListGetItemCollection
        Dim retVal As New V_PickListGetItemCollection(m_DataManager)
        For Each V_PickListGetItem In Me
            retVal.Add(V_PickListGetItem.GetClone)
        Next
        Return retVal
    End Function

End Class
