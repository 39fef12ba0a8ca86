' Binds a list of V_StoreCatalog objects and syncs it with the PosBeService using the DataManager
' passed to the constructor. Both load methods empty the list, fetch DTOs through a client that a
' Finally block closes, and append one member per DTO. Update gathers inserted, edited and deleted
' members into one request. MergeDtos then applies the returned DTOs by DtoGUID. The parameterless
' constructor leaves the DataManager Nothing, so such a collection cannot load or update.
Option Explicit On
Imports GalriVik

Public Class V_StoreCatalogCollection
    Inherits BindingListView(Of V_StoreCatalog)
    Private m_QueryHelper As New PosCommon.V_StoreCatalogQueryHelper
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

    '** Overridden BindingList(Of T) Methods **
    Protected Overrides Function AddNewCore() As Object
        Return NewV_StoreCatalog()
    End Function
    Public Function NewV_StoreCatalog() As V_StoreCatalog
        Return NewV_StoreCatalog(True)
    End Function
    ''' <summary>
    ''' With LoadDefaults False no GUID or defaults are set. That suits loading and merging, where
    ''' LoadDataFromDto follows at once.
    ''' </summary>
    Public Function NewV_StoreCatalog(ByVal LoadDefaults As Boolean) As V_StoreCatalog
        Dim newBo As New V_StoreCatalog
        newBo.ParentList = Me
        If LoadDefaults = True Then
            newBo.DtoGUID = System.Guid.NewGuid 'just set this so HasChanges is true
            newBo.LoadDefaults()
        End If
        Me.Add(newBo)
        Return newBo
    End Function

    'QUERY AND LOAD AND UPDATE RELATED METHODS
    Public ReadOnly Property Query() As PosCommon.V_StoreCatalogQueryHelper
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

        ' Clearing before the call means a thrown service error leaves the list empty.
        Me.ClearItems()

        Dim client As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList As PosCommon.dtoV_StoreCatalog() = Nothing
        Try
            dtoList = client.GetV_StoreCatalogs(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            client.Close()
        End Try

        For Each dto As PosCommon.dtoV_StoreCatalog In dtoList
            Me.NewV_StoreCatalog(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)

        Me.ClearItems()

        Dim client As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList As PosCommon.dtoV_StoreCatalog() = Nothing
        Try
            ' Converting Decimal to Int32 rounds ties to even, so 4.5 becomes 4 and 5.5 becomes 6.
            ' Values outside the Int32 range throw OverflowException.
            dtoList = client.GetV_StoreCatalogWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
        Finally
            client.Close()
        End Try

        For Each dto As PosCommon.dtoV_StoreCatalog In dtoList
            Me.NewV_StoreCatalog(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        'collect changed and deleted items
        Dim dtolist As New List(Of PosCommon.dtoV_StoreCatalog)
        dtolist.AddRange((From s As V_StoreCatalog In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        ' DeletedItems join the same request, so one call saves inserts, edits and deletes.
        dtolist.AddRange((From dBo As V_StoreCatalog In Me.DeletedItems Select dBo.GetDto))

        'get return dtolist as data
        Dim client As PosBeServiceClient = m_DataManager.DataService
        Dim returnDtos As PosCommon.dtoV_StoreCatalog() = Nothing
        Try
            returnDtos = client.UpdateV_StoreCatalogs(dtolist.ToArray(), m_DataManager.UserAuth) 'save changes
        Finally
            client.Close()
        End Try

        'merge results
        MergeDtos(returnDtos)
    End Sub
    ''' <summary>
    ''' Deleted DTOs leave the live list untouched and only remove their entry from DeletedItems.
    ''' All other DTOs update the matching member or create a new one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_StoreCatalog())
        For Each dto As PosCommon.dtoV_StoreCatalog In dtoList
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
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_StoreCatalog
        Dim bo As V_StoreCatalog = Nothing 'do not set a default instance
        ' The query runs when Count and l(0) evaluate it, and duplicate GUIDs resolve to the first
        ' member in list order.
        Dim l = (From s As V_StoreCatalog In Me Where s.DtoGUID = g Select s)
        If Not (l Is Nothing) AndAlso l.Count > 0 Then
            bo = l(0)
        Else 'no match found, add new
            bo = NewV_StoreCatalog(False)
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


    Public Function GetClone() As V_StoreCatalogCollection
        ' Only live items are cloned, each by its own GetClone, into a collection that shares this
        ' DataManager. DeletedItems, the query and OrderbyField are not carried over.
        Dim newCollection As New V_StoreCatalogCollection(m_DataManager)
        For Each bo As V_StoreCatalog In Me
            newCollection.Add(bo.GetClone)
        Next
        Return newCollection
    End Function

End Class
