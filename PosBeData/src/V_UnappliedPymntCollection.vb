' Keeps a bindable list of V_UnappliedPymnt items in step with the back-end service, filling it
' from a query and saving changed, inserted and deleted items back. Both calls use only the
' PosBeServiceClient from the DataManager, opening and closing one client per call. Server replies
' are merged back into the list by DtoGUID.
Imports System
Imports System.Linq
Imports System.Collections.Generic
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_UnappliedPymntCollection
    Inherits BindingListView(Of V_UnappliedPymnt)

    Private m_QueryHelper As V_UnappliedPymntQueryHelper = New V_UnappliedPymntQueryHelper()
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Needed by every load and update call; the parameterless constructor leaves it Nothing.
    ''' </summary>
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


    ''' <summary>
    ''' AddNew rows get a fresh DtoGUID and defaults through the overload below.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_UnappliedPymnt()
    End Function


    Public Function NewV_UnappliedPymnt() As V_UnappliedPymnt
        Return NewV_UnappliedPymnt(True)
    End Function

    ''' <summary>
    ''' False is for items about to be filled from a DTO, so no GUID or defaults are set; in both
    ''' cases the item is already in this list on return.
    ''' </summary>
    Public Function NewV_UnappliedPymnt(ByVal LoadDefaults As Boolean) As V_UnappliedPymnt
        Dim ret As V_UnappliedPymnt = New V_UnappliedPymnt()
        ret.ParentList = Me
        If (LoadDefaults) Then
            ret.DtoGUID = Guid.NewGuid()
            ret.LoadDefaults()
        End If
        Me.Add(ret)
        Return ret
    End Function


    Public ReadOnly Property Query() As V_UnappliedPymntQueryHelper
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
    ''' Discards the current members, then adds one member per DTO matching Query.DataQuery.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dtoV_UnappliedPymntList As dtoV_UnappliedPymnt() = Nothing
        ' The client is closed in Finally, whether or not the call throws.
        Try
            dtoV_UnappliedPymntList = ws.GetV_UnappliedPymnts(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        For Each v_UnappliedPymntDTO As dtoV_UnappliedPymnt In dtoV_UnappliedPymntList
            NewV_UnappliedPymnt(False).LoadDataFromDto(v_UnappliedPymntDTO)
        Next
    End Sub


    ''' <summary>
    ''' Sends changed or inserted members plus DeletedItems in one request, skipping unchanged
    ''' members, then merges the reply.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As List(Of dtoV_UnappliedPymnt) = New List(Of dtoV_UnappliedPymnt)


        dtoList.AddRange(From s As V_UnappliedPymnt In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())

        dtoList.AddRange(From dBo As V_UnappliedPymnt In Me.DeletedItems Select dBo.GetDto())

        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim retList As dtoV_UnappliedPymnt() = Nothing
        Try
            retList = ws.UpdateV_UnappliedPymnts(dtoList.ToArray(), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        MergeDtos(retList)
    End Sub

    ''' <summary>
    ''' Deleted DTOs clear their DeletedItems entry; others update the member sharing their DtoGUID,
    ''' or are appended as new members.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_UnappliedPymnt())
        For Each i As dtoV_UnappliedPymnt In dtoList
            Dim o As dtoV_UnappliedPymnt = i

            If (o.IsDeleted) Then
                RemoveDeletedItemFromCollectionByGUID(o.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(o.DtoGUID).LoadDataFromDto(i)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Only the first match in list order is returned; on a miss a default-free member is appended.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_UnappliedPymnt
        Dim Selection As IEnumerable(Of V_UnappliedPymnt) = From s As V_UnappliedPymnt In Me Where s.DtoGUID = g Select s
        Dim ret As V_UnappliedPymnt = Nothing
        If (Selection IsNot Nothing AndAlso Selection.Count > 0) Then
            ret = Selection(0)
        Else
            ret = NewV_UnappliedPymnt(False)
        End If
        Return ret
    End Function


    ''' <summary>
    ''' Removes at most one entry, the last with this GUID, scanning backwards.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If (Me.DeletedItems(i).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    ''' <summary>
    ''' Clones each item into a new list sharing this DataManager; the query helper and order-by
    ''' field start fresh.
    ''' </summary>
    Public Function GetClone() As V_UnappliedPymntCollection
        Dim c = New V_UnappliedPymntCollection(m_DataManager)
        For Each i As V_UnappliedPymnt In Me
            c.Add(i.GetClone)
        Next
        Return c
    End Function

End Class
