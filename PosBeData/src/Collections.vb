' Keeps client-side lists of three kinds of register-balance child records in step with a back-end
' data service. Each list finds its DataManager either from the one it was built with or through
' its parent record's owning list. It then calls an in-process EmitterDataService when one exists,
' or otherwise a PosBeServiceClient that is closed after each call. Loading clears the list and
' turns each returned DTO into a new item. Saving sends changed, inserted and deleted items as
' DTOs and merges the returned DTOs back by DtoGUID. Items made through the New functions get
' their ParentList set before they join the list.
Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Linq
Imports GalriVik
Imports PosCommon

''' <summary>
''' Binds batch-setup detail items for editing and saving; it either belongs to a RegBalBatchSetup
''' record or stands alone with its own DataManager.
''' </summary>
Public Class RegBalBatchSetupDtlCollection
    Inherits BindingListView(Of RegBalBatchSetupDtl)

    ''' <summary>
    ''' The DataQuery of this helper is what LoadDataUsingQuery sends to the service.
    ''' </summary>
    Private m_QueryHelper As New RegBalBatchSetupDtlQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' The constructors set at most one of m_DataManager and this parent link; the DataManager
    ''' property prefers m_DataManager and falls back to the parent.
    ''' </summary>
    Private m_ParentRegBalBatchSetup As RegBalBatchSetup

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Sub New(ByVal parentO As RegBalBatchSetup)
        m_ParentRegBalBatchSetup = parentO
    End Sub

    Sub New()
    End Sub

    ''' <summary>
    ''' Needs either a DataManager from the constructor or a parent whose ParentList is set. A list
    ''' built with the parameterless constructor has neither, so the fallback dereferences Nothing
    ''' and throws NullReferenceException.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentRegBalBatchSetup.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reached through the binding list's AddNew, so rows added from a bound control get a fresh
    ''' DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRegBalBatchSetupDtl()
    End Function

    Public Function NewRegBalBatchSetupDtl() As RegBalBatchSetupDtl
        Return NewRegBalBatchSetupDtl(True)
    End Function

    ''' <summary>
    ''' Pass True for user-created rows: the new GUID identifies the row so the server's reply can
    ''' be merged back onto it. The load and merge paths pass False, because they fill the item from
    ''' a DTO right after. ParentList is set before Add, so the item already points at this list
    ''' when Add raises its list-change events.
    ''' </summary>
    Public Function NewRegBalBatchSetupDtl(ByVal LoadDefaults As Boolean) As RegBalBatchSetupDtl
        Dim childO As New RegBalBatchSetupDtl
        childO.ParentList = Me
        If LoadDefaults Then
            childO.DtoGUID = Guid.NewGuid()
            childO.LoadDefaults()
        End If
        Me.Add(childO)
        Return childO
    End Function

    Public ReadOnly Property Query() As RegBalBatchSetupDtlQueryHelper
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
    ''' Replaces the whole contents. Because ClearItems runs first, a failing service call leaves
    ''' the list empty. On the client path the connection is closed in Finally even when the call
    ''' throws.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtoList() As dtoRegBalBatchSetupDtl
        Dim es As EmitterDataService = Me.DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtoList = es.GetRegBalBatchSetupDtls(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = ds.GetRegBalBatchSetupDtls(Me.Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        ' Each DTO becomes a new item built without defaults, so no fresh GUID is made and its
        ' values come from LoadDataFromDto.
        For Each dto As dtoRegBalBatchSetupDtl In dtoList
            NewRegBalBatchSetupDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' The emitter receives Id as a Decimal, but the client gets CInt(Id). That conversion rounds
    ''' to the nearest integer with ties to even, so 7.5 gives 8 and 6.5 gives 6, and values outside
    ''' the Integer range throw OverflowException.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim dtoList() As dtoRegBalBatchSetupDtl
        Dim es As EmitterDataService = DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtoList = es.GetRegBalBatchSetupDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = ds.GetRegBalBatchSetupDtlWithDetails(CInt(Id), DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If


        For Each dto As dtoRegBalBatchSetupDtl In dtoList
            NewRegBalBatchSetupDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Builds one batch: first items with HasChanges or IsInserted, then every item in
    ''' DeletedItems, while unchanged items are left out. When nothing changed, an empty array is
    ''' still sent. The reply is merged so server values land on the matching rows and confirmed
    ''' deletions leave DeletedItems.
    ''' </summary>
    Public Overrides Sub Update()
        Dim g As New List(Of dtoRegBalBatchSetupDtl)

        g.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
        g.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim dtoList() As dtoRegBalBatchSetupDtl
        Dim es As EmitterDataService = Me.DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtoList = es.UpdateRegBalBatchSetupDtls(g.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = ds.UpdateRegBalBatchSetupDtls(g.ToArray, Me.DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        MergeDtos(dtoList)
    End Sub

    ''' <summary>
    ''' A DTO marked deleted drops the matching entry from DeletedItems. Any other DTO updates the
    ''' item with the same DtoGUID or, when none matches, appends a new item. Example: send row A
    ''' changed and row B deleted, get both back, and A is updated in place while B leaves
    ''' DeletedItems.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoRegBalBatchSetupDtl)
        For Each dto As dtoRegBalBatchSetupDtl In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Takes the first item whose DtoGUID equals g and ignores any later duplicates. The Where
    ''' result is never Nothing, so the Count test decides. A miss appends a new, non-defaulted item
    ''' to the list as a side effect.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RegBalBatchSetupDtl
        Dim oRecord As RegBalBatchSetupDtl = Nothing
        Dim f = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
        If f IsNot Nothing AndAlso f.Count > 0 Then
            oRecord = f(0)
        Else
            oRecord = NewRegBalBatchSetupDtl(False)
        End If
        Return oRecord
    End Function

    ''' <summary>
    ''' Scans from the end and returns at the first hit, so only one entry is removed even when
    ''' several share the GUID. An unknown GUID changes nothing.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For x As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(x).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(x)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the current items are cloned, each with GetClone. DeletedItems are not copied, so
    ''' Update on the clone sends no deletions. The clone gets this list's own DataManager field
    ''' and the parent link, so a clone of a parent-owned list still finds its DataManager.
    ''' </summary>
    Public Function GetClone() As RegBalBatchSetupDtlCollection
        Dim newCollection As New RegBalBatchSetupDtlCollection(m_DataManager)
        newCollection.m_ParentRegBalBatchSetup = m_ParentRegBalBatchSetup

        For Each itm As RegBalBatchSetupDtl In Me
            newCollection.Add(itm.GetClone)
        Next

        Return newCollection
    End Function

End Class

''' <summary>
''' Same load, save and merge pattern as the batch-setup detail list, for bill breakdown items owned
''' by a RegBal record.
''' </summary>
Public Class RegBalBillBreakDownCollection
    Inherits BindingListView(Of RegBalBillBreakdown)

    Private m_QueryHelper As New RegBalBillBreakDownQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Private m_ParentRegBal As RegBal

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Sub New(ByVal parentO As RegBal)
        m_ParentRegBal = parentO
    End Sub

    Sub New()
    End Sub

    ''' <summary>
    ''' Same rule as the other lists: without a constructor DataManager, the parent RegBal and its
    ''' ParentList must be set.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentRegBal.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewRegBalBillBreakDown()
    End Function

    Public Function NewRegBalBillBreakDown() As RegBalBillBreakdown
        Return NewRegBalBillBreakDown(True)
    End Function

    ''' <summary>
    ''' True gives a new GUID and defaults for user-created rows. False leaves the item for
    ''' LoadDataFromDto, as the load and merge paths do.
    ''' </summary>
    Public Function NewRegBalBillBreakDown(ByVal LoadDefaults As Boolean) As RegBalBillBreakdown
        Dim childO As New RegBalBillBreakdown
        childO.ParentList = Me
        If LoadDefaults Then
            childO.DtoGUID = Guid.NewGuid()
            childO.LoadDefaults()
        End If
        Me.Add(childO)
        Return childO
    End Function

    Public ReadOnly Property Query() As RegBalBillBreakDownQueryHelper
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

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtoList() As dtoRegBalBillBreakDown
        Dim es As EmitterDataService = Me.DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtoList = es.GetRegBalBillBreakDowns(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = ds.GetRegBalBillBreakDowns(Me.Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto As dtoRegBalBillBreakDown In dtoList
            NewRegBalBillBreakDown(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' The client path converts Id with CInt, which rounds ties to even and throws
    ''' OverflowException outside the Integer range. The emitter path keeps the Decimal.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim dtoList() As dtoRegBalBillBreakDown
        Dim es As EmitterDataService = DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtoList = es.GetRegBalBillBreakDownWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = ds.GetRegBalBillBreakDownWithDetails(CInt(Id), DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If


        For Each dto As dtoRegBalBillBreakDown In dtoList
            NewRegBalBillBreakDown(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Sends changed or inserted items plus all DeletedItems in one call, then merges the reply by
    ''' DtoGUID.
    ''' </summary>
    Public Overrides Sub Update()
        Dim g As New List(Of dtoRegBalBillBreakDown)

        g.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
        g.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim dtoList() As dtoRegBalBillBreakDown
        Dim es As EmitterDataService = Me.DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtoList = es.UpdateRegBalBillBreakDowns(g.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = ds.UpdateRegBalBillBreakDowns(g.ToArray, Me.DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        MergeDtos(dtoList)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoRegBalBillBreakDown)
        For Each dto As dtoRegBalBillBreakDown In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first GUID match; a miss appends a new non-defaulted item.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RegBalBillBreakdown
        Dim oRecord As RegBalBillBreakdown = Nothing
        Dim f = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
        If f IsNot Nothing AndAlso f.Count > 0 Then
            oRecord = f(0)
        Else
            oRecord = NewRegBalBillBreakDown(False)
        End If
        Return oRecord
    End Function

    ''' <summary>
    ''' Removes at most one DeletedItems entry, the last one with this GUID.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For x As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(x).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(x)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies current items only. DeletedItems are not carried over, but the DataManager field and
    ''' the parent link are, so a clone of a parent-owned list still finds its DataManager.
    ''' </summary>
    Public Function GetClone() As RegBalBillBreakDownCollection
        Dim newCollection As New RegBalBillBreakDownCollection(m_DataManager)
        newCollection.m_ParentRegBal = m_ParentRegBal

        For Each itm As RegBalBillBreakdown In Me
            newCollection.Add(itm.GetClone)
        Next

        Return newCollection
    End Function

End Class

''' <summary>
''' Card payment list for a RegBal. It can load by query, merge DTOs and alert its parent of
''' changes.
''' </summary>
Public Class RegBalCardPymtCollection
    Inherits BindingListView(Of RegBalCardPymt)

    Private m_QueryHelper As New RegBalCardPymtQueryHelper
    ''' <summary>
    ''' Starts with Name_TX as the ordering field name, whereas the other two lists start empty.
    ''' </summary>
    Private m_OrderByField As String = "Name_TX"
    Private m_DataManager As DataManager
    Private m_ParentRegBal As RegBal

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Sub New(ByVal parentO As RegBal)
        m_ParentRegBal = parentO
    End Sub

    Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentRegBal.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewRegBalCardPymt()
    End Function

    Public Function NewRegBalCardPymt() As RegBalCardPymt
        Return NewRegBalCardPymt(True)
    End Function

    Public Function NewRegBalCardPymt(ByVal LoadDefaults As Boolean) As RegBalCardPymt
        Dim childO As New RegBalCardPymt
        childO.ParentList = Me
        If LoadDefaults Then
            childO.DtoGUID = Guid.NewGuid()
            childO.LoadDefaults()
        End If
        Me.Add(childO)
        Return childO
    End Function

    Public ReadOnly Property Query() As RegBalCardPymtQueryHelper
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
    ''' Clears first, so a failing service call leaves the list empty. The client is closed in
    ''' Finally either way.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()


        Dim dtoList() As dtoRegBalCardPymt
        Dim es As EmitterDataService = Me.DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtoList = es.GetRegBalCardPymts(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = ds.GetRegBalCardPymts(Me.Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto As dtoRegBalCardPymt In dtoList
            NewRegBalCardPymt(False).LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Same merge rules as the other lists: deleted DTOs leave DeletedItems, and the others update
    ''' or append by DtoGUID.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoRegBalCardPymt)
        For Each dto As dtoRegBalCardPymt In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' First GUID match wins; a miss appends a new item without defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RegBalCardPymt
        Dim oRecord As RegBalCardPymt = Nothing
        Dim f = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
        If f IsNot Nothing AndAlso f.Count > 0 Then
            oRecord = f(0)
        Else
            oRecord = NewRegBalCardPymt(False)
        End If
        Return oRecord
    End Function

    ''' <summary>
    ''' Walks backward and stops after one removal; an unknown GUID is ignored.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For x As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(x).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(x)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Calls NotifyOfOverShortChanges on the owning RegBal; a list built without a parent does
    ''' nothing here.
    ''' </summary>
    Public Sub NotifyParent()
        If m_ParentRegBal IsNot Nothing Then
            m_ParentRegBal.NotifyOfOverShortChanges()
        End If
    End Sub


End Class
