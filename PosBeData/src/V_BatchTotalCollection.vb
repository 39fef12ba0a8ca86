Imports StoreLiveXChange
Imports GalriVik
Imports PosCommon

    ''' <summary>
    ''' V_BatchTotals Collection object customised with extra business logic
    ''' </summary>
''' <summary>
''' A collection of <see cref="V_BatchTotal"/> objects.
''' </summary>
Public Class V_BatchTotalCollection
    Inherits BindingListView(Of V_BatchTotal)

#Region "Business Methods"

    Private m_QueryHelper As V_BatchTotalQueryHelper = New V_BatchTotalQueryHelper()
    Private m_DataManager As DataManager
    Private m_OrderByField As String = ""

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' With no DataManager, the load and update methods throw NullReferenceException.
    ''' </summary>
    Sub New()

    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        ' Rows added through data binding take the defaulted path and get a fresh GUID.
        Return NewV_BatchTotal()
    End Function

#Region "Factory Methods"

    ''' <summary>
    ''' Adds a new V_BatchTotal to the collection.
    ''' </summary>
    Public Function NewV_BatchTotal() As V_BatchTotal
        Return NewV_BatchTotal(True)
    End Function

    ''' <summary>
    ''' Adds a new V_BatchTotal to the collection.
    ''' </summary>
    ''' <param name="LoadDefaults">Indicates if the defaults should be 
    ''' loaded into the new V_BatchTotal.</param>
    Public Function NewV_BatchTotal(ByVal LoadDefaults As Boolean) As V_BatchTotal
        Dim item As V_BatchTotal = New V_BatchTotal()
        'set parent reference to me
        item.ParentList = Me
        'load defaults
        If LoadDefaults Then
            item.DtoGUID = System.Guid.NewGuid
            item.LoadDefaults()
        End If
        'add to collection
        Add(item)
        'return reference to the newly created item
        Return item
    End Function

#End Region
#Region "Query Helper"

    ''' <summary>
    ''' The Query Helper allows you to conveniently add a standard set of criteria to the query.
    ''' </summary>
    Public ReadOnly Property Query() As V_BatchTotalQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get
    End Property
    ''' <summary>
    ''' This property can be use to set a field to sort the model by.
    ''' </summary>
    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property
#End Region

#Region "Data Access"

    Public Sub LoadDataUsingQuery()
        ' Clearing first makes the result replace the list instead of adding to it. An empty
        ' result leaves the list empty.
        Me.ClearItems()
        Dim RespList As PosCommon.dtoV_BatchTotal()
        ' When an emitter service is set it is used and no WCF client is opened. Otherwise a
        ' client comes from DataService and is closed after the call.
        If m_DataManager.EmitterDataService IsNot Nothing Then
            RespList = m_DataManager.EmitterDataService.GetV_BatchTotals(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = Me.m_DataManager.DataService

            Try
                RespList = client.GetV_BatchTotals(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If

        Dim resp As PosCommon.dtoV_BatchTotal
        For Each resp In RespList
            ' False skips the new GUID and defaults, since the values come from the DTO.
            Me.NewV_BatchTotal(False).LoadDataFromDto(resp)
        Next

    End Sub

    Public Overrides Sub Update()
        'now save list
        Dim reqList As New List(Of PosCommon.dtoV_BatchTotal)

        ' Only items with edits or not yet saved are sent, so unchanged items stay out of the
        ' request. Deleted items follow them, so one call carries inserts, updates and deletes.
        reqList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        reqList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim respList As PosCommon.dtoV_BatchTotal()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            respList = m_DataManager.EmitterDataService.UpdateV_BatchTotals(reqList.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                respList = client.UpdateV_BatchTotals(reqList.ToArray, Me.m_DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        ' The reply is merged into the items already in the list by GUID, so bound objects keep
        ' their identity.
        Me.MergeDtos(respList)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_BatchTotal())
        For Each dto In dtoList
            With dto
                ' A returned deleted record only drops its entry from DeletedItems. The main list
                ' is not touched.
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' An unknown GUID adds a new item, so a returned record that is not in the
                    ' list is appended rather than dropped.
                    Dim matched As V_BatchTotal = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    matched.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_BatchTotal
        Dim foundItem As V_BatchTotal = Nothing
        'first see if there is an item in the main list that matches
        Dim sdh = (From s In Me Where s.DtoGUID = g Select s)
        ' The query is never Nothing. Count runs it, and if several items share the GUID only the
        ' first is updated.
        If sdh IsNot Nothing AndAlso sdh.Count > 0 Then
            foundItem = sdh(0)
        Else
            foundItem = NewV_BatchTotal(False)
        End If
        Return foundItem
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'if we have one in the deleted list remove it we do not need to send it for update
        For i = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
#End Region

    Public Function GetClone() As V_BatchTotalCollection
        'create a object to hold the requirements and clone from the root
        Dim reqcoll As New V_BatchTotalCollection(m_DataManager)
        For Each item As V_BatchTotal In Me
            reqcoll.Add(item.GetClone)
        Next
        'return the clone collection
        Return reqcoll
    End Function
#End Region

End Class
