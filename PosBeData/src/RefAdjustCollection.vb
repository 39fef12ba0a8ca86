' Gives a bindable list of RefAdjust items backed by a data service that it reaches through a
' DataManager. Loading by the Query helper's DataQuery or by an Id replaces the list's contents
' with items built from the returned DTOs. Update sends DTOs for edited, inserted and deleted
' items, then MergeDtos applies the reply by DtoGUID. Query loads and updates call the
' EmitterDataService if the DataManager has one, else DataService, which they close afterwards.
' The detail load uses DataService only.
Imports PosCommon

Imports System.ComponentModel
Imports System.Data.SQLite
Imports GalriVik

'
'MUST follow all comments   "ItemBui"ld" are points showing where object specific changes are optional
'
Public Class RefAdjustCollection
    Inherits GalriVik.BindingListView(Of RefAdjust)

    'Query Helper
    Private m_QueryHelper As New PosCommon.RefAdjustQueryHelper

    'Sorting fields
    Private m_OrderByField As String = "NAME_TX"
    ''' <summary>
    ''' This stays Nothing if the parameterless constructor is used, so loads and updates then throw
    ''' NullReferenceException.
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
        ' Items added through the base list's add-new hook get a fresh GUID and defaults, and are
        ' already in the list.
        Return Me.NewRefAdjust()
    End Function

    Public Function NewRefAdjust() As RefAdjust
        Return NewRefAdjust(True)
    End Function
    ''' <summary>
    ''' With False, there is no GUID and no defaults, leaving the item for LoadDataFromDto to fill.
    ''' </summary>
    Public Function NewRefAdjust(ByVal LoadDefaults As Boolean) As RefAdjust
        Dim dBo As New PosBeData.RefAdjust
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


    Public ReadOnly Property Query As PosCommon.RefAdjustQueryHelper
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
        ' Cleared before the call, so an exception during the fetch leaves the list empty.
        Me.ClearItems()
        Dim dtolist As PosCommon.dtoRefAdjust()
        Dim es = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            ' The emitter result is copied with ToArray, and the emitter is not closed afterwards.
            dtolist = es.GetRefAdjusts(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds = m_DataManager.DataService

            Try
                dtolist = ds.GetRefAdjusts(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' The service is closed even if the fetch throws.
                ds.Close()
            End Try
        End If

        For Each dto In dtolist
            Dim dbo = Me.NewRefAdjust(False)
            dbo.LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        ' This always uses DataService, even when an EmitterDataService is set.
        Dim ds = m_DataManager.DataService
        Dim dtolist As PosCommon.dtoRefAdjust() = Nothing
        Try
            ' The string Id goes through CInt, which throws InvalidCastException on non-numeric
            ' text and OverflowException beyond the Int32 range.
            dtolist = ds.GetRefAdjustWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            ds.Close()
        End Try
        For Each dto In dtolist
            Dim dbo = Me.NewRefAdjust(False)
            dbo.LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtolist As New List(Of PosCommon.dtoRefAdjust)
        ' Items with no changes that are already inserted are left out. For example, ten items
        ' with one edit give one DTO, plus one for each pending deletion.
        dtolist.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto())
        dtolist.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))

        Dim dtoresult As PosCommon.dtoRefAdjust()

        Dim es = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtoresult = es.UpdateRefAdjusts(dtolist.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ds = m_DataManager.DataService
            Try
                dtoresult = ds.UpdateRefAdjusts(dtolist.ToArray, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If


        ' The reply is applied by DtoGUID, so items keep their identity across the round trip.
        Me.MergeDtos(dtoresult)

    End Sub

    Public Sub MergeDtos(ByVal dtoList As dtoRefAdjust())
        For Each dto In dtoList
            Dim u = dto
            ' A deleted result removes only its DeletedItems entry, and it never touches live
            ' items.
            If u.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(u.DtoGUID)
            Else
                ' An unknown GUID adds a new item built without defaults and loads it from the
                ' DTO.
                Me.GetMatchingOrNewMemberByGUID(u.DtoGUID).LoadDataFromDto(dto)
            End If
        Next

    End Sub

    Public Overloads Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefAdjust
        Dim foundObj As RefAdjust = Nothing
        Dim res = From s In Me Where s.DtoGUID = g Select s
        ' res is never Nothing. Count runs the query, and res(0) runs it again, returning the
        ' first match.
        If res IsNot Nothing AndAlso res.Count > 0 Then
            foundObj = res(0) 'return first item in list whether there are 1 or more
        Else
            foundObj = NewRefAdjust(False)
        End If
        Return foundObj
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Iterating from the end and exiting on the first match removes one entry, the last one
        ' with that GUID.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As PosBeData.RefAdjustCollection
        ' The copy shares the DataManager and gets a new Query helper, and DeletedItems are not
        ' carried over.
        Dim retobj As New PosBeData.RefAdjustCollection(m_DataManager)
        For Each dbo In Me
            retobj.Add(dbo.GetClone)
        Next
        Return retobj
    End Function

    'add list specific commands here
    'add commands to set query defaults (ie PCards get by cardnumber method to set do a clearquery, then set fields in the query object whatever search fields make sense for the object
    '


End Class 'RefAdjustCollection
