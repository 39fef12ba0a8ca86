' Three list-view collections of reference records, one per record type, that fill themselves from
' data transfer objects and push edits back the same way. Reads and writes go through the
' in-process EmitterDataService when the DataManager supplies one, and otherwise through a
' PosBeServiceClient that is closed after each call. Items are matched to returned DTOs by
' DtoGUID, so an item needs that GUID for its saved state to flow back into it. The first two
' collections send changed, inserted and deleted items in Update and then pass the service's reply
' to MergeDtos, which refreshes matching items and drops confirmed deletions.
Imports PosCommon
Imports GalriVik
Imports StoreLiveXChange
Imports StoreLiveWebXChange
Public Class RefAdjustStsCollection : Inherits GalriVik.BindingListView(Of RefAdjustSts)
    ''' <summary>
    ''' Each collection owns its own query helper, and LoadDataUsingQuery sends its DataQuery as the
    ''' filter.
    ''' </summary>
    Private m_QueryHelper As New RefAdjustStsQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' The DataManager supplies the services and UserAuth used by every load and update, so
    ''' collections built with the parameterless constructor cannot load or save.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' Routes the binding framework's AddNew through NewRefAdjustSts, so grid-added rows get a
    ''' fresh GUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefAdjustSts()
    End Function
    Public Function NewRefAdjustSts() As RefAdjustSts
        Return NewRefAdjustSts(True)
    End Function
    ''' <summary>
    ''' ParentList is set before the item joins the list. Only the True path assigns a new GUID and
    ''' loads defaults. The False path is used when a DTO will fill the item right away.
    ''' </summary>
    Public Function NewRefAdjustSts(ByVal LoadDefaults As Boolean) As RefAdjustSts
        Dim c As New RefAdjustSts
        c.ParentList = Me
        If LoadDefaults Then
            c.DtoGUID = Guid.NewGuid
            c.LoadDefaults()
        End If
        Me.Add(c)
        Return c
    End Function
    ''' <summary>
    ''' This property returns the object used to build a query for 
    ''' selecting the desired objects from the database
    ''' </summary>
    Public ReadOnly Property Query() As RefAdjustStsQueryHelper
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
        ' Existing items are cleared first, so repeated loads replace the contents instead of
        ' appending to them.
        Me.ClearItems()
        Dim s As EmitterDataService = m_DataManager.EmitterDataService
        Dim l() As dtoRefAdjustSts
        If Not (s Is Nothing) Then
            l = s.GetRefAdjustStss(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            ' The Finally block closes the client even when the call throws, and the exception
            ' still propagates to the caller.
            Try
                l = ws.GetRefAdjustStss(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto As dtoRefAdjustSts In l
            Me.NewRefAdjustSts(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' Uses only the web service client. The string Id must convert to an Integer, so "42" becomes
    ''' 42, while a non-numeric string throws before any call is made.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim l() As dtoRefAdjustSts = Nothing
        Try
            l = ws.GetRefAdjustStsWithDetails(CType(Id, Integer), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        For Each dto As dtoRefAdjustSts In l
            Me.NewRefAdjustSts(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        ' collect the dtos
        Dim dtoList As New List(Of PosCommon.dtoRefAdjustSts)
        ' Or evaluates both flags, and an item is sent when either is True. Unchanged items are
        ' left out.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto))
        ' Deleted items are sent after the live ones, so the service receives one array holding
        ' both inserts/updates and deletions.
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        ' send them back to the database
        Dim dtoArr() As PosCommon.dtoRefAdjustSts

        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If Not (es Is Nothing) Then
            dtoArr = es.UpdateRefAdjustStss(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoArr = ws.UpdateRefAdjustStss(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        ' The reply is merged rather than reloaded, so items keep their object identity and
        ' bindings.
        MergeDtos(dtoArr)
    End Sub
    ''' <summary>
    ''' A DTO flagged IsDeleted clears the pending deletion with the same GUID. Any other DTO
    ''' overwrites the item with its GUID, or is appended as a new item when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefAdjustSts)
        For Each dto As dtoRefAdjustSts In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dbo As RefAdjustSts = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dbo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' The query is deferred, so Count and ElementAt each run it. With duplicate GUIDs the first
    ''' match in list order wins. With no match, a new item is added without defaults for the DTO to
    ''' fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefAdjustSts
        Dim obj As RefAdjustSts = Nothing
        Dim l As IEnumerable(Of RefAdjustSts) = From s In Me Where s.DtoGUID = g Select s
        If Not (l Is Nothing) AndAlso l.Count > 0 Then
            obj = l.ElementAt(0)
        Else
            obj = Me.NewRefAdjustSts(False)
        End If
        Return obj
    End Function
    ''' <summary>
    ''' Walks DeletedItems from the end so RemoveAt leaves the unvisited indexes unchanged. Only the
    ''' first match found from the end is removed, then the loop exits.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For n As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(n).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(n)
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Creates a deep copy of the object
    ''' </summary>
    Public Function GetClone() As RefAdjustStsCollection
        ' The copy shares the DataManager but starts with a fresh query helper and an empty order
        ' field. It holds clones of the live items only, not the pending deletions.
        Dim obj As New RefAdjustStsCollection(m_DataManager)
        Dim c As RefAdjustSts
        For Each c In Me
            obj.Add(c.GetClone)
        Next
        Return obj
    End Function
End Class
''' <summary>
''' Same load, update and merge flow as the collection above, for RefArchiveDB records.
''' </summary>
Public Class RefArchiveDBCollection : Inherits GalriVik.BindingListView(Of RefArchiveDB)
    Private m_QueryHelper As New RefArchiveDBQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property
    Protected Overrides Function AddNewCore() As Object
        Return NewRefArchiveDB()
    End Function
    Public Function NewRefArchiveDB() As RefArchiveDB
        ' Passing True gives items created through AddNew or this overload a new GUID and default
        ' values.
        Return NewRefArchiveDB(True)
    End Function
    Public Function NewRefArchiveDB(ByVal LoadDefaults As Boolean) As RefArchiveDB
        Dim c As New RefArchiveDB
        c.ParentList = Me
        If LoadDefaults Then
            c.DtoGUID = Guid.NewGuid
            c.LoadDefaults()
        End If
        Me.Add(c)
        Return c
    End Function
    ''' <summary>
    ''' This property returns the object used to build a query for 
    ''' selecting the desired objects from the database
    ''' </summary>
    Public ReadOnly Property Query() As RefArchiveDBQueryHelper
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
    ''' <summary>
    ''' Clears the list, then queries through the emitter service if present, otherwise through the
    ''' web client.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim s As EmitterDataService = m_DataManager.EmitterDataService
        Dim l() As dtoRefArchiveDB
        If Not (s Is Nothing) Then
            l = s.GetRefArchiveDBs(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                l = ws.GetRefArchiveDBs(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto As dtoRefArchiveDB In l
            Me.NewRefArchiveDB(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' The emitter receives the Decimal Id unchanged, but the web client gets CInt(Id), which
    ''' rounds to even. So 2.5 is sent as 2 and 3.5 as 4.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim s As EmitterDataService = m_DataManager.EmitterDataService
        Dim l() As dtoRefArchiveDB
        If Not (s Is Nothing) Then
            l = s.GetRefArchiveDBWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                l = ws.GetRefArchiveDBWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto As dtoRefArchiveDB In l
            Me.NewRefArchiveDB(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        ' collect the dtos
        Dim dtoList As New List(Of PosCommon.dtoRefArchiveDB)
        ' Collects changed or inserted items, then pending deletions, as in the collection above.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        ' send them back to the database
        Dim dtoArr() As PosCommon.dtoRefArchiveDB

        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If Not (es Is Nothing) Then
            dtoArr = es.UpdateRefArchiveDBs(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoArr = ws.UpdateRefArchiveDBs(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        ' Folds the service reply back into this list by GUID.
        MergeDtos(dtoArr)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefArchiveDB)
        For Each dto As dtoRefArchiveDB In dtoList
            With dto
                If .IsDeleted = True Then
                    ' A deleted reply only removes the matching entry from DeletedItems. Live
                    ' items are untouched.
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dbo As RefArchiveDB = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dbo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefArchiveDB
        Dim obj As RefArchiveDB = Nothing
        ' Takes the first item with this GUID, or appends an undefaulted item when there is none.
        Dim l As IEnumerable(Of RefArchiveDB) = From s In Me Where s.DtoGUID = g Select s
        If Not (l Is Nothing) AndAlso l.Count > 0 Then
            obj = l.ElementAt(0)
        Else
            obj = Me.NewRefArchiveDB(False)
        End If
        Return obj
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Iterates backwards so removal cannot shift an index still to be visited.
        For n As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(n).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(n)
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Creates a deep copy of the object
    ''' </summary>
    Public Function GetClone() As RefArchiveDBCollection
        ' Clones only the live items into a new collection sharing this DataManager.
        Dim obj As New RefArchiveDBCollection(m_DataManager)
        Dim c As RefArchiveDB
        For Each c In Me
            obj.Add(c.GetClone)
        Next
        Return obj
    End Function
End Class
Public Class RefCardCoCollection
    Inherits GalriVik.BindingListView(Of RefCardCo)
    Private m_QueryHelper As New RefCardCoQueryHelper
    ''' <summary>
    ''' Card company lists start with "Name_TX" as their order field, where the other two
    ''' collections start empty.
    ''' </summary>
    Private m_OrderByField As String = "Name_TX"
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' Creates grid-added rows through NewRefCardCo so they get a GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefCardCo()
    End Function
    Public Function NewRefCardCo() As RefCardCo
        Return NewRefCardCo(True)
    End Function
    Public Function NewRefCardCo(ByVal LoadDefaults As Boolean) As RefCardCo
        Dim c As New RefCardCo
        c.ParentList = Me
        If LoadDefaults Then
            c.DtoGUID = Guid.NewGuid
            c.LoadDefaults()
        End If
        Me.Add(c)
        Return c
    End Function
    ''' <summary>
    ''' This property returns the object used to build a query for 
    ''' selecting the desired objects from the database
    ''' </summary>
    Public ReadOnly Property Query() As RefCardCoQueryHelper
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
    ''' <summary>
    ''' Reloads the list from the query, preferring the emitter service and closing the web client
    ''' after use.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim s As EmitterDataService = m_DataManager.EmitterDataService
        Dim l() As dtoRefCardCo
        If Not (s Is Nothing) Then
            l = s.GetRefCardCos(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                l = ws.GetRefCardCos(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto As dtoRefCardCo In l
            Me.NewRefCardCo(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' Applies a service reply by GUID, using the same rules as the other collections.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefCardCo)
        For Each dto As dtoRefCardCo In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dbo As RefCardCo = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dbo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefCardCo
        Dim obj As RefCardCo = Nothing
        ' The first item with a matching GUID is reused. Otherwise a blank item is appended to
        ' receive the DTO.
        Dim l As IEnumerable(Of RefCardCo) = From s In Me Where s.DtoGUID = g Select s
        If Not (l Is Nothing) AndAlso l.Count > 0 Then
            obj = l.ElementAt(0)
        Else
            obj = Me.NewRefCardCo(False)
        End If
        Return obj
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Removes at most one pending deletion with this GUID, scanning from the end.
        For n As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(n).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(n)
                Exit Sub
            End If
        Next
    End Sub
End Class
