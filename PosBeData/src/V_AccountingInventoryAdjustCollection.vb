''' <summary>
''' Bindable list of V_AccountingInventoryAdjust items; server results are matched back to items by
''' DtoGUID.
''' </summary>
Public Class V_AccountingInventoryAdjustCollection
    Inherits GalriVik.BindingListView(Of V_AccountingInventoryAdjust)
    Private m_QueryHelper As New PosCommon.V_AccountingInventoryAdjustQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    ''' <summary>
    ''' returns the datamanager that owns this collection
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DataManager As DataManager
        Get
            DataManager = m_DataManager
        End Get
    End Property

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves DataManager Nothing, so LoadDataUsingQuery and Update throw a NullReferenceException.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    '''  Overrides the base life and returns a new strongly type V_AccountingInventoryAdjust
    ''' </summary>
    ''' <returns>returns a New V_AccountingInventoryAdjust</returns>
    ''' <remarks></remarks>
    Protected Overrides Function AddNewCore() As Object
        ' BindingList.AddNew calls this, so rows added through binding get a fresh DtoGUID and
        ' default values.
        Return NewV_AccountingInventoryAdjust()
    End Function

    Public Function NewV_AccountingInventoryAdjust() As V_AccountingInventoryAdjust
        Return NewV_AccountingInventoryAdjust(True)
    End Function
    ''' <summary>
    '''  creates a new V_AccountingInventoryAdjust for the collection
    ''' </summary>
    ''' <param name="LoadDefaults"></param>
    ''' <returns>returns a New V_AccountingInventoryAdjust</returns>
    ''' <remarks></remarks>
    Public Function NewV_AccountingInventoryAdjust(ByVal LoadDefaults As Boolean) As V_AccountingInventoryAdjust
        Dim newItem As New V_AccountingInventoryAdjust
        newItem.ParentList = Me
        ' With LoadDefaults False no DtoGUID is set; the caller fills the item from a DTO.
        If LoadDefaults = True Then
            newItem.DtoGUID = System.Guid.NewGuid
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)
        Return newItem
    End Function

    ''' <summary>
    ''' Returns a reference to the V_AccountingInventoryAdjustQueryHelper,
    ''' used for setting properties that will comprise the query
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Query() As PosCommon.V_AccountingInventoryAdjustQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    ''' <summary>
    ''' field used to specify the sort order
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property


    ''' <summary>
    ''' Sends a query request to the DataService based on the current
    ''' specifications setup in the query object and returns a
    ''' collection of fresh V_AccountingInventoryAdjust entities.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadDataUsingQuery()

        ' clear the current collection
        Me.ClearItems()

        ' The list is cleared before the fetch, so a failing service call leaves it empty rather
        ' than holding the old rows.
        Dim dtoList() As PosCommon.dtoV_AccountingInventoryAdjust

        ' The EmitterDataService is used when present; otherwise the remote client is closed after
        ' this one call.
        Dim datasvc As EmitterDataService = m_DataManager.EmitterDataService
        If datasvc IsNot Nothing Then
            dtoList = datasvc.GetV_AccountingInventoryAdjusts(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ws.GetV_AccountingInventoryAdjusts(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If


        ' for each entity returned, we'll create a BindableV_AccountingInventoryAdjust
        For Each dto As PosCommon.dtoV_AccountingInventoryAdjust In dtoList
            ' we've already updated the collection above so don't run updates in the add method
            Me.NewV_AccountingInventoryAdjust(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_AccountingInventoryAdjust)
        ' Only changed, inserted and deleted items are sent; an empty batch still calls the
        ' service.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim dtolist_out() As PosCommon.dtoV_AccountingInventoryAdjust

        Dim datasvc As EmitterDataService = m_DataManager.EmitterDataService
        If datasvc IsNot Nothing Then
            dtolist_out = datasvc.UpdateV_AccountingInventoryAdjusts(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtolist_out = ws.UpdateV_AccountingInventoryAdjusts(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        MergeDtos(dtolist_out)

    End Sub

    ''' <summary>
    ''' called with the results of an update from the server. This
    ''' method will make sure the entities on the client are
    ''' updated with the most up to date information including any Ids 
    ''' and timestamps that got updated on the update
    ''' </summary>
    ''' <param name="dtoList"></param>
    ''' <remarks></remarks>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_AccountingInventoryAdjust)
        For Each s In dtoList
            With s
                ' A deleted result only leaves DeletedItems; a GUID not found there is ignored.
                If .IsDeleted = True Then
                    ' remove this from the deleted items list
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' get the matching item and update (or add) to the collection
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(s)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' With duplicate GUIDs only the first item is found. With no match, a blank item without
    ''' DtoGUID or defaults is appended, and the caller must load a DTO into it.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_AccountingInventoryAdjust
        Dim member = (From s In Me Where s.DtoGUID = g Select s).FirstOrDefault

        If member IsNot Nothing Then
            GetMatchingOrNewMemberByGUID = member
        Else
            GetMatchingOrNewMemberByGUID = Me.NewV_AccountingInventoryAdjust(False)
        End If
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Scanning from the end keeps indexes valid across RemoveAt; only the last entry with the
        ' GUID is removed.
        For idx = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems.Item(idx).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(idx)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As V_AccountingInventoryAdjustCollection
        ' Shares the DataManager but starts with a new query helper and an empty OrderbyField;
        ' only current items are cloned.
        Dim col As New V_AccountingInventoryAdjustCollection(m_DataManager)
        For Each ent In Me
            col.Add(ent.GetClone)
        Next
        Return col
    End Function

End Class
