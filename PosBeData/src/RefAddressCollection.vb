' Holds RefAddress items in a bindable list and moves them to and from a data service through a
' DataManager. Loading clears the list and adds one item per DTO returned, either for the Query
' helper's DataQuery or for one Id with details. Update gathers DTOs for changed, inserted and
' deleted items, sends them, and merges the reply back by DtoGUID. Query loads and updates prefer
' the EmitterDataService when present. The detail load always uses DataService, closing it
' afterwards.
Imports PosCommon

Imports System.ComponentModel
Imports System.Data.SQLite
Imports GalriVik

'
'MUST follow all comments   "ItemBui"ld" are points showing where object specific changes are optional
'
Public Class RefAddressCollection
    Inherits GalriVik.BindingListView(Of RefAddress)

    'Query Helper
    Private m_QueryHelper As New PosCommon.RefAddressQueryHelper

    'Sorting fields
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' This is Nothing after the parameterless constructor, and every load or update reads it
    ''' without a check.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(dm As PosBeData.DataManager)
        m_DataManager = dm
        'Do Optional Stuff when created by datamanager
    End Sub
    Public Sub New()
        'Do Optional Stuff when created
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#Region "Collection New Functions"
    'do not add new type specific functions above

    Protected Overrides Function AddNewCore() As Object
        ' Items created through the base add-new hook get a new GUID and defaults, and are added
        ' before being returned.
        Return Me.NewRefAddress()
    End Function

    Public Function NewRefAddress() As RefAddress
        Return NewRefAddress(True)
    End Function
    ''' <summary>
    ''' Passing False leaves the GUID unset and skips LoadDefaults, so the item stays blank until
    ''' the caller loads it from a DTO.
    ''' </summary>
    Public Function NewRefAddress(ByVal LoadDefaults As Boolean) As RefAddress
        Dim dBo As New PosBeData.RefAddress
        dBo.ParentList = Me

        If LoadDefaults Then
            dBo.DtoGUID = System.Guid.NewGuid
            dBo.LoadDefaults()
        End If

        Me.Add(dBo)

        'DO Optional Stuff
        Return dBo
    End Function

#End Region


    Public ReadOnly Property Query As PosCommon.RefAddressQueryHelper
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
        ' Emptied first, so a failed fetch leaves no items rather than the old ones.
        Me.ClearItems()
        Dim dtolist As PosCommon.dtoRefAddress()
        Dim es = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            ' The emitter's result is converted to an array. The emitter is not closed, unlike
            ' DataService below.
            dtolist = es.GetRefAddresss(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds = m_DataManager.DataService

            Try
                dtolist = ds.GetRefAddresss(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' This runs whether or not the fetch threw.
                ds.Close()
            End Try
        End If

        For Each dto In dtolist
            Dim dbo = Me.NewRefAddress(False)
            dbo.LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        ' Unlike the query load, this path ignores the EmitterDataService.
        Dim ds = m_DataManager.DataService
        Dim dtolist As PosCommon.dtoRefAddress() = Nothing
        Try
            ' CInt on the string Id throws for text that is not a number and rounds decimals, so
            ' "7.5" becomes 8.
            dtolist = ds.GetRefAddressWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            ds.Close()
        End Try
        For Each dto In dtolist
            Dim dbo = Me.NewRefAddress(False)
            dbo.LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtolist As New List(Of PosCommon.dtoRefAddress)
        ' Only items with pending edits or not yet inserted are sent. Deleted items follow from
        ' DeletedItems.
        dtolist.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto())
        dtolist.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))

        Dim dtoresult As PosCommon.dtoRefAddress()

        Dim es = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtoresult = es.UpdateRefAddresss(dtolist.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ds = m_DataManager.DataService
            Try
                dtoresult = ds.UpdateRefAddresss(dtolist.ToArray, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        ' The reply is merged by DtoGUID. Items are not reloaded from scratch, so unchanged items
        ' keep their state.
        Me.MergeDtos(dtoresult)

    End Sub

    Public Sub MergeDtos(ByVal dtoList As dtoRefAddress())
        For Each dto In dtoList
            Dim u = dto
            ' Deleted results only clear their DeletedItems entry, and live items are left alone.
            If u.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(u.DtoGUID)
            Else
                ' A GUID that is missing from the list adds a new item, filled from the DTO.
                Me.GetMatchingOrNewMemberByGUID(u.DtoGUID).LoadDataFromDto(dto)
            End If
        Next

    End Sub

    Public Overloads Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefAddress
        Dim foundObj As RefAddress = Nothing
        Dim res = From s In Me Where s.DtoGUID = g Select s
        ' A query result is never Nothing. If several items share a GUID, res(0) picks the first
        ' in list order.
        If res IsNot Nothing AndAlso res.Count > 0 Then
            foundObj = res(0) 'return first item in list whether there are 1 or more
        Else
            foundObj = NewRefAddress(False)
        End If
        Return foundObj
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' The loop scans from the end and exits after one removal, so a duplicate GUID earlier in
        ' DeletedItems stays.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As PosBeData.RefAddressCollection
        ' The clone shares the DataManager but starts with a new Query helper and an empty
        ' OrderbyField. Each item is copied by its own GetClone.
        Dim retobj As New PosBeData.RefAddressCollection(m_DataManager)
        For Each dbo In Me
            retobj.Add(dbo.GetClone)
        Next
        Return retobj
    End Function

    'add list specific commands here
    'add commands to set query defaults (ie PCards get by cardnumber method to set do a clearquery, then set fields in the query object whatever search fields make sense for the object
    '


End Class 'RefAddressCollection
