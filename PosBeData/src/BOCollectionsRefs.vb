''' <summary>
''' Holds three list classes of the same shape, each keeping one kind of dropdown item in a bindable
''' list and moving it to and from the back-end service as DTOs. Loading clears the list, fetches
''' DTOs through the DataManager's EmitterDataService when it is set, or else through a
''' PosBeServiceClient that is closed afterwards, and turns each DTO into a new member. Update sends
''' changed, inserted and deleted members in one call, and MergeDtos folds the returned DTOs back in
''' by matching DtoGUID. Loading and saving both need the DataManager passed to the constructor.
''' </summary>
Public Class refCustomUserDropdown14Collection
	Inherits GalriVik.BindingListView(Of RefCustomUserDropdown14)

	''' <summary>
	''' Each collection owns its own query helper; callers set criteria through Query before
	''' LoadDataUsingQuery sends its DataQuery to the service.
	''' </summary>
	Private m_QueryHelper As New PosCommon.refCustomUserDropdown14QueryHelper
	Private m_OrderByField As String = ""
	''' <summary>
	''' The parameterless constructor leaves this Nothing, so loading or saving then fails at the
	''' first use of m_DataManager; GetClone passes it on to the copy.
	''' </summary>
	Private m_DataManager As DataManager

	Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Creates a list with no DataManager; such a list can hold and bind items but cannot run
    ''' LoadDataUsingQuery, LoadDataWithDetails or Update.
    ''' </summary>
    Sub New()
        MyBase.new()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Routes binding-driven row additions through NewrefCustomUserDropdown14, so a row added from
    ''' the UI gets a fresh GUID and defaults just like one added in code.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewrefCustomUserDropdown14()
    End Function

    Public Function NewrefCustomUserDropdown14() As RefCustomUserDropdown14
        Return Me.NewrefCustomUserDropdown14(True)
    End Function

    ''' <summary>
    ''' LoadDefaults is True for items created from scratch, which get a new DtoGUID that later lets
    ''' MergeDtos recognise them in the saved results. Loading code passes False because
    ''' LoadDataFromDto fills the item right after. The item is added to this list before it is
    ''' returned, so callers never need to Add it.
    ''' </summary>
    Public Function NewrefCustomUserDropdown14(ByVal LoadDefaults As Boolean) As RefCustomUserDropdown14
        Dim pNew As New RefCustomUserDropdown14
        pNew.ParentList = Me
        If LoadDefaults Then
            pNew.DtoGUID = Guid.NewGuid()
            pNew.LoadDefaults()
        End If
        Me.Add(pNew)
        Return (pNew)
    End Function

    Public ReadOnly Property Query() As PosCommon.refCustomUserDropdown14QueryHelper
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
    ''' Replaces the contents with what the current query returns. ClearItems runs before the fetch,
    ''' so if the service call throws, the list stays as ClearItems left it and the exception
    ''' reaches the caller after the client is closed.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtorefCustomUserDropdown14
        ' The emitter service result needs ToArray, while the web client returns an array
        ' directly; either way dtoList ends up as an array.
        If dService IsNot Nothing Then
            dtoList = dService.GetrefCustomUserDropdown14s(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ws.GetrefCustomUserDropdown14s(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' Runs whether the call succeeds or throws, so a failed request does not leave the
                ' client open.
                ws.Close()
            End Try
        End If
        ' Each DTO becomes a member in the order the service returned it.
        For Each dbo As PosCommon.dtorefCustomUserDropdown14 In dtoList
            Me.NewrefCustomUserDropdown14(False).LoadDataFromDto(dbo)
        Next

    End Sub
    ''' <summary>
    ''' Always goes through DataService, never the emitter service. Id must convert with CInt: "42"
    ''' becomes 42, "3.5" rounds to 4, and a non-numeric string throws before any request is sent,
    ''' with the client still closed by Finally.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim dtoList() As PosCommon.dtorefCustomUserDropdown14
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Try
            dtoList = ws.GetrefCustomUserDropdown14WithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        For Each dbo As PosCommon.dtorefCustomUserDropdown14 In dtoList
            Me.NewrefCustomUserDropdown14(False).LoadDataFromDto(dbo)
        Next

    End Sub
    ''' <summary>
    ''' Changes go in one batch: members that HasChanges or IsInserted, plus everything in
    ''' DeletedItems, each as its DTO. An empty batch is still sent. Unchanged members are neither
    ''' sent nor touched by the merge.
    ''' </summary>
    Public Overrides Sub Update()
        'Create a list of the dtos to delete or save
        Dim dtoList As New List(Of PosCommon.dtorefCustomUserDropdown14)
        dtoList.AddRange((From s As RefCustomUserDropdown14
                          In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo As RefCustomUserDropdown14
                          In Me.DeletedItems Select dBo.GetDto))
        Dim dService = m_DataManager.EmitterDataService
        Dim savedDtos() As PosCommon.dtorefCustomUserDropdown14
        If dService IsNot Nothing Then
            savedDtos = dService.UpdaterefCustomUserDropdown14s(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                savedDtos = ws.UpdaterefCustomUserDropdown14s(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        ' The returned DTOs, not the ones sent, are merged, so whatever the service hands back is
        ' what ends up in the members.
        MergeDtos(savedDtos)

    End Sub
    ''' <summary>
    ''' Relies on each returned DTO carrying the DtoGUID of the DTO that was sent, since that GUID
    ''' is the only link back to the member.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtorefCustomUserDropdown14)
        For Each pDto As PosCommon.dtorefCustomUserDropdown14 In dtoList
            With pDto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    'To allow us to accept both updates and new records here, check the collection to see if this is an existing object
                    'if it is then update it; if it isn't then create a newone.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(pDto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Returns the first member whose DtoGUID equals g; for an unknown g it appends a new member
    ''' with no defaults and no new GUID, leaving the caller to load it. Example: with members A and
    ''' B, A's GUID returns A, and a third GUID adds a third member. With duplicate GUIDs only the
    ''' first in list order is ever returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefCustomUserDropdown14
        Dim pChild As RefCustomUserDropdown14 = Nothing
        Dim pEnum = From s In Me Where s.DtoGUID = g Select s
        ' The query is lazy, so Count and the index each walk the list again.
        If pEnum IsNot Nothing AndAlso pEnum.Count > 0 Then
            pChild = pEnum(0)
        Else
            pChild = Me.NewrefCustomUserDropdown14(False)
        End If
        Return pChild
    End Function
    ''' <summary>
    ''' Walks DeletedItems from the end so RemoveAt cannot shift an index still to be visited, and
    ''' stops at the first match, so at most one entry goes; a GUID with no match leaves
    ''' DeletedItems unchanged.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'When we save a deleted item, the returned list identifies it as deleted.  In order to to keep visible in the collection, it can be matched to the deleted record
        'in the deleted collection and removed from the deleted collection with this routine.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares the DataManager but gets a fresh query helper and an empty OrderbyField.
    ''' Clones are added with Add rather than NewrefCustomUserDropdown14, so no ParentList is set
    ''' and no defaults are loaded here.
    ''' </summary>
    Public Function GetClone() As refCustomUserDropdown14Collection

        Dim pNewCollection As New refCustomUserDropdown14Collection(m_DataManager)
        For Each d As RefCustomUserDropdown14 In Me
            pNewCollection.Add(d.GetClone)
        Next
        Return pNewCollection
    End Function


End Class

''' <summary>
''' Same members and flow as refCustomUserDropdown14Collection, for RefCustomUserDropdown17 items
''' and their DTOs.
''' </summary>
Public Class refCustomUserDropdown17Collection
	Inherits GalriVik.BindingListView(Of RefCustomUserDropdown17)

	Private m_QueryHelper As New PosCommon.refCustomUserDropdown17QueryHelper
	Private m_OrderByField As String = ""
	''' <summary>
	''' As in the other classes, this is Nothing after the parameterless constructor, so
	''' LoadDataUsingQuery, LoadDataWithDetails and Update need the other constructor.
	''' </summary>
	Private m_DataManager As DataManager

	Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    Sub New()
        MyBase.new()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Makes binding-driven additions get a new GUID and defaults through
    ''' NewrefCustomUserDropdown17.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewrefCustomUserDropdown17()
    End Function

    Public Function NewrefCustomUserDropdown17() As RefCustomUserDropdown17
        Return Me.NewrefCustomUserDropdown17(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets neither a GUID nor defaults; loads and merges create
    ''' members this way and let LoadDataFromDto fill them.
    ''' </summary>
    Public Function NewrefCustomUserDropdown17(ByVal LoadDefaults As Boolean) As RefCustomUserDropdown17
        Dim pNew As New RefCustomUserDropdown17
        pNew.ParentList = Me
        If LoadDefaults Then
            pNew.DtoGUID = Guid.NewGuid()
            pNew.LoadDefaults()
        End If
        Me.Add(pNew)
        Return (pNew)
    End Function

    Public ReadOnly Property Query() As PosCommon.refCustomUserDropdown17QueryHelper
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
    ''' Clears first, then fetches through the emitter service if present, else through a client
    ''' closed in Finally.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtorefCustomUserDropdown17
        If dService IsNot Nothing Then
            dtoList = dService.GetrefCustomUserDropdown17s(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ws.GetrefCustomUserDropdown17s(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dbo As PosCommon.dtorefCustomUserDropdown17 In dtoList
            Me.NewrefCustomUserDropdown17(False).LoadDataFromDto(dbo)
        Next

    End Sub
    ''' <summary>
    ''' The Id string becomes an Integer with CInt before the request, so "7" sends 7.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim dtoList() As PosCommon.dtorefCustomUserDropdown17
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Try
            dtoList = ws.GetrefCustomUserDropdown17WithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        For Each dbo As PosCommon.dtorefCustomUserDropdown17 In dtoList
            Me.NewrefCustomUserDropdown17(False).LoadDataFromDto(dbo)
        Next

    End Sub
    ''' <summary>
    ''' Example: with three members, one edited, one new and one untouched, plus one entry in
    ''' DeletedItems, three DTOs go to the service.
    ''' </summary>
    Public Overrides Sub Update()
        'Create a list of the dtos to delete or save
        Dim dtoList As New List(Of PosCommon.dtorefCustomUserDropdown17)
        dtoList.AddRange((From s As RefCustomUserDropdown17
                          In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo As RefCustomUserDropdown17
                          In Me.DeletedItems Select dBo.GetDto))
        Dim dService = m_DataManager.EmitterDataService
        Dim savedDtos() As PosCommon.dtorefCustomUserDropdown17
        If dService IsNot Nothing Then
            savedDtos = dService.UpdaterefCustomUserDropdown17s(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                savedDtos = ws.UpdaterefCustomUserDropdown17s(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        MergeDtos(savedDtos)

    End Sub
    ''' <summary>
    ''' Deleted results only trim DeletedItems; every other result updates an existing member or
    ''' adds one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtorefCustomUserDropdown17)
        For Each pDto As PosCommon.dtorefCustomUserDropdown17 In dtoList
            With pDto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    'To allow us to accept both updates and new records here, check the collection to see if this is an existing object
                    'if it is then update it; if it isn't then create a newone.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(pDto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Example: after saving a new member whose DtoGUID is g, the returned DTO finds that same
    ''' member here and reloads it instead of adding a duplicate.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefCustomUserDropdown17
        Dim pChild As RefCustomUserDropdown17 = Nothing
        Dim pEnum = From s In Me Where s.DtoGUID = g Select s
        If pEnum IsNot Nothing AndAlso pEnum.Count > 0 Then
            pChild = pEnum(0)
        Else
            pChild = Me.NewrefCustomUserDropdown17(False)
        End If
        Return pChild
    End Function
    ''' <summary>
    ''' Removes at most one DeletedItems entry, searching from the end.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'When we save a deleted item, the returned list identifies it as deleted.  In order to to keep visible in the collection, it can be matched to the deleted record
        'in the deleted collection and removed from the deleted collection with this routine.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Items are cloned one by one into a new collection sharing this DataManager; query settings
    ''' are not copied.
    ''' </summary>
    Public Function GetClone() As refCustomUserDropdown17Collection

        Dim pNewCollection As New refCustomUserDropdown17Collection(m_DataManager)
        For Each d As RefCustomUserDropdown17 In Me
            pNewCollection.Add(d.GetClone)
        Next
        Return pNewCollection
    End Function


End Class

''' <summary>
''' Same shape as the two classes above, for RefCustomUserDropdown1 items and
''' dtoRefCustomUserDropdown1 DTOs.
''' </summary>
Public Class RefCustomUserDropdown1Collection
	Inherits GalriVik.BindingListView(Of RefCustomUserDropdown1)

	Private m_QueryHelper As New PosCommon.RefCustomUserDropdown1QueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager

	''' <summary>
	''' The DataManager given here is the only source of services and UserAuth for every load and
	''' save.
	''' </summary>
	Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    Sub New()
        MyBase.new()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Binding-driven additions get a fresh GUID and defaults through NewRefCustomUserDropdown1.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewRefCustomUserDropdown1()
    End Function

    Public Function NewRefCustomUserDropdown1() As RefCustomUserDropdown1
        Return Me.NewRefCustomUserDropdown1(True)
    End Function

    ''' <summary>
    ''' True creates a new record with GUID and defaults; False creates an empty member for
    ''' LoadDataFromDto to fill. Either way it is already in the list on return.
    ''' </summary>
    Public Function NewRefCustomUserDropdown1(ByVal LoadDefaults As Boolean) As RefCustomUserDropdown1
        Dim pNew As New RefCustomUserDropdown1
        pNew.ParentList = Me
        If LoadDefaults Then
            pNew.DtoGUID = Guid.NewGuid()
            pNew.LoadDefaults()
        End If
        Me.Add(pNew)
        Return (pNew)
    End Function

    Public ReadOnly Property Query() As PosCommon.RefCustomUserDropdown1QueryHelper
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
    ''' The query helper's DataQuery and the DataManager's UserAuth go with every fetch.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoRefCustomUserDropdown1
        If dService IsNot Nothing Then
            dtoList = dService.GetRefCustomUserDropdown1s(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ws.GetRefCustomUserDropdown1s(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dbo As PosCommon.dtoRefCustomUserDropdown1 In dtoList
            Me.NewRefCustomUserDropdown1(False).LoadDataFromDto(dbo)
        Next

    End Sub
    ''' <summary>
    ''' Only the web client path is used here; a non-numeric Id throws from CInt inside the Try, so
    ''' the client is still closed.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim dtoList() As PosCommon.dtoRefCustomUserDropdown1
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Try
            dtoList = ws.GetRefCustomUserDropdown1WithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        For Each dbo As PosCommon.dtoRefCustomUserDropdown1 In dtoList
            Me.NewRefCustomUserDropdown1(False).LoadDataFromDto(dbo)
        Next

    End Sub
    ''' <summary>
    ''' Deleted members are sent from DeletedItems, so they are saved even though they are no longer
    ''' in the visible list.
    ''' </summary>
    Public Overrides Sub Update()
        'Create a list of the dtos to delete or save
        Dim dtoList As New List(Of PosCommon.dtoRefCustomUserDropdown1)
        dtoList.AddRange((From s As RefCustomUserDropdown1
                          In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo As RefCustomUserDropdown1
                          In Me.DeletedItems Select dBo.GetDto))
        Dim dService = m_DataManager.EmitterDataService
        Dim savedDtos() As PosCommon.dtoRefCustomUserDropdown1
        If dService IsNot Nothing Then
            savedDtos = dService.UpdateRefCustomUserDropdown1s(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                savedDtos = ws.UpdateRefCustomUserDropdown1s(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        MergeDtos(savedDtos)

    End Sub
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefCustomUserDropdown1)
        For Each pDto As PosCommon.dtoRefCustomUserDropdown1 In dtoList
            With pDto
                ' Dropping the entry from DeletedItems keeps the next Update from sending it
                ' again.
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    'To allow us to accept both updates and new records here, check the collection to see if this is an existing object
                    'if it is then update it; if it isn't then create a newone.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(pDto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' A match updates the member in place; no match appends an empty member, so new records saved
    ''' elsewhere still appear here after a merge.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefCustomUserDropdown1
        Dim pChild As RefCustomUserDropdown1 = Nothing
        Dim pEnum = From s In Me Where s.DtoGUID = g Select s
        If pEnum IsNot Nothing AndAlso pEnum.Count > 0 Then
            pChild = pEnum(0)
        Else
            pChild = Me.NewRefCustomUserDropdown1(False)
        End If
        Return pChild
    End Function
    ''' <summary>
    ''' A GUID with no matching deleted entry is ignored.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'When we save a deleted item, the returned list identifies it as deleted.  In order to to keep visible in the collection, it can be matched to the deleted record
        'in the deleted collection and removed from the deleted collection with this routine.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Added clones bypass NewRefCustomUserDropdown1, so this method sets no ParentList and
    ''' generates no GUIDs.
    ''' </summary>
    Public Function GetClone() As RefCustomUserDropdown1Collection

        Dim pNewCollection As New RefCustomUserDropdown1Collection(m_DataManager)
        For Each d As RefCustomUserDropdown1 In Me
            pNewCollection.Add(d.GetClone)
        Next
        Return pNewCollection
    End Function


End Class
