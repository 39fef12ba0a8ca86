' Keeps V_StoreBatchHQDtl objects in a bindable list, loads them from and saves them to the
' PosBeService, and can belong to a parent V_StoreBatchHQ. Its DataManager comes from the
' constructor or, when only a parent is given, from the parent's ParentList. Loads clear the list
' and build one member per returned DTO. Update sends changed, inserted and deleted members
' together and merges the reply by DtoGUID. Each service client is closed in a Finally block.
Option Explicit On
Imports GalriVik

Public Class V_StoreBatchHQDtlCollection
    Inherits BindingListView(Of V_StoreBatchHQDtl)
    Private m_QueryHelper As New PosCommon.V_StoreBatchHQDtlQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' This is set only by the parent constructor and by GetClone, and it is read only as the
    ''' fallback route to a DataManager.
    ''' </summary>
    Private m_ParentV_StoreBatchHQ As V_StoreBatchHQ
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New(ByVal parentO As V_StoreBatchHQ)
        m_ParentV_StoreBatchHQ = parentO
    End Sub
    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            ' A DataManager, or a parent that is attached to a list, must exist before any load or
            ' update, since the fallback reads m_ParentV_StoreBatchHQ.ParentList with no checks.
            If m_DataManager Is Nothing Then
                Return m_ParentV_StoreBatchHQ.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    '** Overridden BindingList(Of T) Methods **
    Protected Overrides Function AddNewCore() As Object
        Return NewV_StoreBatchHQDtl()
    End Function
    Public Function NewV_StoreBatchHQDtl() As V_StoreBatchHQDtl
        Return NewV_StoreBatchHQDtl(True)
    End Function
    ''' <summary>
    ''' ParentList is set before defaults load and before Add. Loading and merging pass False since
    ''' the DTO supplies the values right after.
    ''' </summary>
    Public Function NewV_StoreBatchHQDtl(ByVal LoadDefaults As Boolean) As V_StoreBatchHQDtl
        Dim newBo As New V_StoreBatchHQDtl
        newBo.ParentList = Me
        If LoadDefaults = True Then
            newBo.DtoGUID = System.Guid.NewGuid 'just set this so HasChanges is true
            newBo.LoadDefaults()
        End If
        Me.Add(newBo)
        Return newBo
    End Function

    'QUERY AND LOAD AND UPDATE RELATED METHODS
    Public ReadOnly Property Query() As PosCommon.V_StoreBatchHQDtlQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()

        ' Clearing first means a failed service call leaves the list empty.
        Me.ClearItems()

        ' The DataManager is resolved once, so the client and UserAuth come from the same manager.
        Dim dm As DataManager = Me.DataManager
        Dim client As PosBeServiceClient = dm.DataService
        Dim dtoList As PosCommon.dtoV_StoreBatchHQDtl() = Nothing
        Try
            dtoList = client.GetV_StoreBatchHQDtls(Me.Query.DataQuery, dm.UserAuth)
        Finally
            client.Close()
        End Try

        For Each dto As PosCommon.dtoV_StoreBatchHQDtl In dtoList
            Me.NewV_StoreBatchHQDtl(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)

        Me.ClearItems()

        Dim dm As DataManager = Me.DataManager
        Dim client As PosBeServiceClient = dm.DataService
        Dim dtoList As PosCommon.dtoV_StoreBatchHQDtl() = Nothing
        Try
            ' Convert.ToInt32 rounds ties to even, so 2.5 becomes 2 and 3.5 becomes 4. It throws
            ' OverflowException beyond the Int32 range.
            dtoList = client.GetV_StoreBatchHQDtlWithDetails(Convert.ToInt32(Id), dm.UserAuth)
        Finally
            client.Close()
        End Try

        For Each dto As PosCommon.dtoV_StoreBatchHQDtl In dtoList
            Me.NewV_StoreBatchHQDtl(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        'collect changed and deleted items
        Dim dtolist As New List(Of PosCommon.dtoV_StoreBatchHQDtl)
        ' Or checks both flags on every item, and an item is sent once if either flag is True.
        ' Deleted items follow in the same batch.
        dtolist.AddRange((From s As V_StoreBatchHQDtl In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        dtolist.AddRange((From dBo As V_StoreBatchHQDtl In Me.DeletedItems Select dBo.GetDto))

        'get return dtolist as data
        Dim dm As DataManager = Me.DataManager
        Dim client As PosBeServiceClient = dm.DataService
        Dim returnDtos As PosCommon.dtoV_StoreBatchHQDtl() = Nothing
        Try
            returnDtos = client.UpdateV_StoreBatchHQDtls(dtolist.ToArray(), dm.UserAuth) 'save changes
        Finally
            client.Close()
        End Try

        'merge results
        MergeDtos(returnDtos)
    End Sub
    ''' <summary>
    ''' A deleted DTO only drops its DtoGUID from DeletedItems. Every other DTO refreshes the live
    ''' member with that GUID or adds a new member.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_StoreBatchHQDtl())
        For Each dto As PosCommon.dtoV_StoreBatchHQDtl In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    'load into existing or a new object
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_StoreBatchHQDtl
        Dim bo As V_StoreBatchHQDtl = Nothing 'do not set a default instance
        ' When several members share the GUID, the first in list order is used. Otherwise a bare
        ' member is appended for the DTO to fill.
        Dim l = (From s As V_StoreBatchHQDtl In Me Where s.DtoGUID = g Select s)
        If Not (l Is Nothing) AndAlso l.Count > 0 Then
            bo = l(0)
        Else 'no match found, add new
            bo = NewV_StoreBatchHQDtl(False)
        End If
        Return bo
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'Find item with guid in deleted list and remove
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub 'we should be able to assume that only one has that GUID
            End If
        Next
    End Sub


    Public Function GetClone() As V_StoreBatchHQDtlCollection
        ' The clone takes m_DataManager and the parent batch link, so a clone of a batch-owned list
        ' still finds its DataManager. DeletedItems, the query and the sort field are not copied.
        Dim newCollection As New V_StoreBatchHQDtlCollection(m_DataManager)
        newCollection.m_ParentV_StoreBatchHQ = m_ParentV_StoreBatchHQ
        For Each bo As V_StoreBatchHQDtl In Me
            newCollection.Add(bo.GetClone)
        Next
        Return newCollection
    End Function

End Class
