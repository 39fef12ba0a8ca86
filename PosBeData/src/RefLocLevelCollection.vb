' Keeps RefLocLevel items in a bindable list and moves them to and from a server as dtoRefLocLevel
' objects. The load methods clear the list and rebuild it from the DTOs they get back. Update
' sends the inserted, changed and deleted items, then passes the reply to MergeDtos, which matches
' items by DtoGUID. Each server call goes to the DataManager's EmitterDataService when it has one;
' otherwise it goes to a PosBeServiceClient that is closed after the call.
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

Public Class RefLocLevelCollection
    Inherits BindingListView(Of RefLocLevel)

    ''' <summary>
    ''' Each collection owns its own query helper, and LoadDataUsingQuery sends its DataQuery.
    ''' GetClone does not copy it.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.RefLocLevelQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves m_DataManager as Nothing. The load and update methods all read it, so a collection
    ''' built this way cannot use them.
    ''' </summary>
    Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Runs when a binding source adds a row. The item comes back with a fresh DtoGUID and
    ''' defaults, and it is already in the list because NewRefLocLevel adds it.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefLocLevel()
    End Function
    'Need to return type so VB function returns that - not object
    Public Function NewRefLocLevel() As RefLocLevel
        Return NewRefLocLevel(True)
    End Function
    ''' <summary>
    ''' Loaders pass False, so no GUID or defaults are set, because LoadDataFromDto fills the item
    ''' right after.
    ''' </summary>
    Public Function NewRefLocLevel(ByVal LoadDefaults As Boolean) As RefLocLevel
        Dim item As New RefLocLevel
        'set the parent list reference to us
        item.ParentList = Me
        If LoadDefaults Then
            ' MergeDtos later uses this GUID to find the item in the server reply.
            item.DtoGUID = System.Guid.NewGuid
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function
    Public ReadOnly Property Query() As PosCommon.RefLocLevelQueryHelper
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
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim ary As PosCommon.dtoRefLocLevel()

        If ds IsNot Nothing Then
            ary = ds.GetRefLocLevels(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim r As PosBeServiceClient = m_DataManager.DataService
            ' Finally closes the client even when the call throws.
            Try
                ary = r.GetRefLocLevels(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                r.Close()
            End Try
        End If

        For Each dt As PosCommon.dtoRefLocLevel In ary
            NewRefLocLevel(False).LoadDataFromDto(dt)
        Next
    End Sub

   Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim ary As PosCommon.dtoRefLocLevel()

        If ds IsNot Nothing Then
            ary = ds.GetRefLocLevelWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim r As PosBeServiceClient = m_DataManager.DataService
            Try
                ary = r.GetRefLocLevelWithDetails(Id, m_DataManager.UserAuth)
            Finally
                r.Close()
            End Try
        End If

        For Each dt As PosCommon.dtoRefLocLevel In ary
            NewRefLocLevel(False).LoadDataFromDto(dt)
        Next
   End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoRefLocLevel)
        ' Or does not short-circuit, so both flags are read for every item. An item that is both
        ' changed and inserted is still sent only once.
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))
         Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim ary As PosCommon.dtoRefLocLevel()
        If ds IsNot Nothing Then
            ary = ds.UpdateRefLocLevels(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim r As PosBeServiceClient = m_DataManager.DataService
            Try
                ary = r.UpdateRefLocLevels(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                r.Close()
            End Try
        End If
        ' For example, an item added with GUID g and sent as inserted comes back with DtoGUID g,
        ' so MergeDtos reloads that same item rather than appending a copy.
        MergeDtos(ary)
   End Sub

   ''' <summary>
   ''' A DTO flagged IsDeleted only drops its entry from DeletedItems. Any other DTO refreshes the
   ''' member with the same DtoGUID, or appends a new member when none matches.
   ''' </summary>
   Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefLocLevel)
        For Each dto As PosCommon.dtoRefLocLevel In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefLocLevel
        Dim Result As RefLocLevel = Nothing
        ' The query is never Nothing. When several members share g, the first in list order wins;
        ' when none does, a new item without defaults is appended.
        Dim tmpList = (From s In Me Where s.DtoGUID = g Select s)
        If tmpList IsNot Nothing AndAlso tmpList.Count > 0 Then
            Result = tmpList(0)
        Else
            Result = NewRefLocLevel(False)
        End If
        Return Result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans from the end and stops at the first hit, so at most one entry per GUID is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As RefLocLevelCollection
        ' The copy shares this DataManager but gets a fresh query helper and an empty
        ' OrderbyField. Items go in through Add, not NewRefLocLevel.
        Dim copy As New RefLocLevelCollection(m_DataManager)
        For Each o As RefLocLevel In Me
            copy.Add(o.GetClone)
        Next
        Return copy
    End Function

End Class
