' Holds V_ReportInventoryValueByItem objects in a bindable list and syncs them with the backend as
' dto arrays. LoadDataUsingQuery clears the list and creates one item per dto that the service
' returns for the current Query. Update sends changed, inserted and deleted items together and
' merges the reply back by DtoGUID. Every service call here goes through a PosBeServiceClient from
' DataManager.DataService, which is closed in a Finally block, so a DataManager must be supplied
' through the constructor.
Imports GalriVik
Imports PosBeData.PosCommon

Public Class V_ReportInventoryValueByItemCollection
    Inherits BindingListView(Of V_ReportInventoryValueByItem)

    ''' <summary>
    ''' LoadDataUsingQuery passes this helper's DataQuery to the service.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.V_ReportInventoryValueByItemQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Creating rows through the binding list takes the defaults path, which assigns a new DtoGUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_ReportInventoryValueByItem()
    End Function

    Public Function NewV_ReportInventoryValueByItem() As V_ReportInventoryValueByItem
        Return NewV_ReportInventoryValueByItem(True)
    End Function

    ''' <summary>
    ''' When LoadDefaults is False, no GUID is assigned, because the caller is expected to load one
    ''' from a dto. The item is always attached to this list through ParentList and added.
    ''' </summary>
    Public Function NewV_ReportInventoryValueByItem(ByVal LoadDefaults As Boolean) As V_ReportInventoryValueByItem
        Dim a_V_ReportInventoryValueByItem As New V_ReportInventoryValueByItem()

        a_V_ReportInventoryValueByItem.ParentList = Me

        If LoadDefaults Then
            a_V_ReportInventoryValueByItem.DtoGUID = Guid.NewGuid
            a_V_ReportInventoryValueByItem.LoadDefaults()
        End If

        Add(a_V_ReportInventoryValueByItem)

        Return a_V_ReportInventoryValueByItem
    End Function

    Public ReadOnly Property Query As PosCommon.V_ReportInventoryValueByItemQueryHelper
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
        ' The old contents are dropped before the call, so a failed call leaves the list empty.
        ClearItems()
        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim aV_ReportInventoryValueByItemList() As PosCommon.dtoV_ReportInventoryValueByItem = Nothing
        Try
            aV_ReportInventoryValueByItemList = s.GetV_ReportInventoryValueByItems(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ' The client is closed whether or not the request succeeds; an exception then
            ' propagates before the loop runs.
            s.Close()
        End Try

        For Each t As PosCommon.dtoV_ReportInventoryValueByItem In aV_ReportInventoryValueByItemList
            ' Items are filled from the dto, so defaults are skipped.
            NewV_ReportInventoryValueByItem(False).LoadDataFromDto(t)
        Next
    End Sub



    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_ReportInventoryValueByItem)

        ' Only changed or inserted items are sent. For example, 10 items with 2 edits gives 2
        ' dtos, plus one dto for each entry in DeletedItems.
        dtoList.AddRange((From bo In Me Where bo.HasChanges = True Or bo.IsInserted = True Select bo.GetDto))
        ' Removed items travel as dtos so the service can delete them.
        dtoList.AddRange((From dBo In DeletedItems Select dBo.GetDto))

        'un solo cliente transazionale (quello corrente)
        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim aV_ReportInventoryValueByItemList() As PosCommon.dtoV_ReportInventoryValueByItem = Nothing
        Try
            aV_ReportInventoryValueByItemList = s.UpdateV_ReportInventoryValueByItems(dtoList.ToArray(), m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try

        ' The service reply updates the local items in place.
        MergeDtos(aV_ReportInventoryValueByItemList)
    End Sub

    ''' <summary>
    ''' For a deleted dto, only the pending entry in DeletedItems is cleared. Any other dto
    ''' refreshes the item whose GUID matches, or a new item is appended for a GUID that is not in
    ''' the list.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_ReportInventoryValueByItem)
        For Each dto As PosCommon.dtoV_ReportInventoryValueByItem In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first item with this DtoGUID. If none exists, it appends an item without
    ''' defaults, so the caller always gets an object.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_ReportInventoryValueByItem
        Dim aBo As V_ReportInventoryValueByItem = Nothing

        Dim result = (From s In Me Where s.DtoGUID = g Select s)

        If result IsNot Nothing AndAlso result.Count > 0 Then
            aBo = result(0)
        Else
            aBo = NewV_ReportInventoryValueByItem(False)
        End If

        Return aBo
    End Function

    ''' <summary>
    ''' Walks DeletedItems backwards and stops after one removal.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

        For i = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems.Item(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Items are cloned one by one into a new collection on the same DataManager; the query
    ''' settings start fresh.
    ''' </summary>
    Public Function GetClone() As V_ReportInventoryValueByItemCollection
        Dim tmpCollection As New V_ReportInventoryValueByItemCollection(m_DataManager)

        For Each bo As V_ReportInventoryValueByItem In Me
            tmpCollection.Add(bo.GetClone)
        Next

        Return tmpCollection
    End Function
End Class
