' Holds Sync objects bound to a list and loads and saves them through the DataManager. Queries and
' saves use the EmitterDataService when present, otherwise a PosBeServiceClient closed in a
' Finally block; the detailed load always uses the client. Update sends pending inserts, edits and
' deletions together, and MergeDtos applies the reply by matching DtoGUID values. A DataManager
' must be supplied through the constructor before loading or saving.
Imports PosCommon
Imports GalriVik


Public Class SyncCollection
    Inherits BindingListView(Of Sync)

    ''' <summary>
    ''' The same helper persists across loads; its DataQuery is what LoadDataUsingQuery sends.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.syncQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Without a DataManager, every load and the Update call would throw a NullReferenceException.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' New rows requested through this hook receive a fresh GUID and defaults via NewSync.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewSync()
    End Function

    Public Function NewSync() As Sync
        Return NewSync(True)
    End Function

    ''' <summary>
    ''' Passing False skips GUID creation and defaults, since the DTO loaded next provides them; the
    ''' item is always parented to this list and appended.
    ''' </summary>
    Public Function NewSync(ByVal LoadDefaults As Boolean) As Sync
        Dim CurSync As New Sync
        CurSync.ParentList = Me
        If LoadDefaults = True Then
            CurSync.DtoGUID = Guid.NewGuid()
            CurSync.LoadDefaults()
        End If
        MyBase.Add(CurSync)
        Return CurSync
    End Function

    Public ReadOnly Property Query() As PosCommon.syncQueryHelper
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

    ''' <summary>
    ''' Clears existing members, then appends one Sync per returned DTO without defaults.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        MyBase.ClearItems()
        Dim dtoList() As PosCommon.dtoSync

        Dim cds As EmitterDataService = m_DataManager.EmitterDataService
        If cds IsNot Nothing Then
            dtoList = cds.GetSyncs(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim sds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = sds.GetSyncs(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' Finally closes the client whether or not the call succeeded.
                sds.Close()
            End Try
        End If

        For Each lDto As dtoSync In dtoList
            NewSync(False).LoadDataFromDto(lDto)
        Next
    End Sub

    ''' <summary>
    ''' Uses the service client only, even when an EmitterDataService exists; CInt parses the string
    ''' Id, so "12" gives 12, "2.5" rounds to 2, and non-numeric text throws InvalidCastException.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        MyBase.ClearItems()
        Dim sds As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList As PosCommon.dtoSync() = Nothing
        Try
            dtoList = sds.GetSyncWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            sds.Close()
        End Try

        For Each lDto As dtoSync In dtoList
            NewSync(False).LoadDataFromDto(lDto)
        Next
    End Sub


    ''' <summary>
    ''' Unchanged members are left out; inserted or edited members and pending deletions go in a
    ''' single call.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dataListToSave As New List(Of PosCommon.dtoSync)

        dataListToSave.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))
        dataListToSave.AddRange(DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim dataList() As PosCommon.dtoSync

        Dim cds As EmitterDataService = m_DataManager.EmitterDataService
        If cds IsNot Nothing Then
            dataList = cds.UpdateSyncs(dataListToSave.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim sds As PosBeServiceClient = m_DataManager.DataService
            Try
                dataList = sds.UpdateSyncs(dataListToSave.ToArray, m_DataManager.UserAuth)
            Finally
                sds.Close()
            End Try
        End If

        MergeDtos(dataList)
    End Sub

    ''' <summary>
    ''' A deleted DTO removes its GUID from DeletedItems; any other DTO updates or creates the
    ''' member with that GUID.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoSync)
        For Each lDto In dtoList
            Dim c As dtoSync = lDto
            If c.IsDeleted = True Then
                RemoveDeletedItemFromCollectionByGUID(c.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(c.DtoGUID).LoadDataFromDto(lDto)
            End If
        Next
    End Sub


    ''' <summary>
    ''' First match wins; with no match a blank member is appended and returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As Sync
        Dim matchingItemList = From s In Me Where s.DtoGUID = g Select s
        Dim tmpSync As Sync = Nothing
        If matchingItemList IsNot Nothing AndAlso matchingItemList.Count > 0 Then
            tmpSync = matchingItemList(0)
        Else
            tmpSync = NewSync(False)
        End If
        Return tmpSync
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walking backwards and returning after one removal removes only the last entry with that
        ' GUID.
        For n = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(n).DtoGUID = g Then
                DeletedItems.RemoveAt(n)
                Return
            End If
        Next
    End Sub


    ''' <summary>
    ''' Only current members are cloned; the copy shares the DataManager.
    ''' </summary>
    Public Function GetClone() As SyncCollection
        Dim tmp As New SyncCollection(m_DataManager)
        For Each s As Sync In Me
            tmp.Add(s.GetClone)
        Next
        Return tmp
    End Function

End Class
