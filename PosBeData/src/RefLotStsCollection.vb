' Keeps RefLotSts items in a bindable list and syncs them with a server as dtoRefLotSts objects.
' Every call here goes through a PosBeServiceClient from the DataManager, which is closed in a
' Finally block. The loads clear and rebuild the list. Update sends inserted, changed and deleted
' items and merges the reply by DtoGUID in MergeDtos.
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

Public Class RefLotStsCollection
    Inherits BindingListView(Of RefLotSts)

    Private m_QueryHelper As New PosCommon.RefLotStsQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves m_DataManager Nothing, so loads and Update cannot run on such a collection.
    ''' </summary>
    Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' A binding-source AddNew gets a RefLotSts with a new DtoGUID and defaults, already in the
    ''' list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefLotSts()
    End Function
    'Need to return type so VB function returns that - not object
    Public Function NewRefLotSts() As RefLotSts
        Return NewRefLotSts(True)
    End Function
    ''' <summary>
    ''' Loaders pass False, so the item stays bare until LoadDataFromDto fills it.
    ''' </summary>
    Public Function NewRefLotSts(ByVal LoadDefaults As Boolean) As RefLotSts
        Dim item As New RefLotSts
        'set the parent list reference to us
        item.ParentList = Me
        If LoadDefaults Then
            ' MergeDtos relies on this GUID to match the item with its copy in the server reply.
            item.DtoGUID = System.Guid.NewGuid
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function
    Public ReadOnly Property Query() As PosCommon.RefLotStsQueryHelper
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
        Dim service As PosBeServiceClient = m_DataManager.DataService
        ' If the call throws, the exception leaves after Close and the loop below is never
        ' reached.
        Dim ary As PosCommon.dtoRefLotSts() = Nothing
        Try
            ary = service.GetRefLotStss(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            service.Close()
        End Try
        For Each dt As PosCommon.dtoRefLotSts In ary
            NewRefLotSts(False).LoadDataFromDto(dt)
        Next
    End Sub

   ''' <summary>
   ''' The id here is a String and passes straight to the client, with no EmitterDataService path.
   ''' </summary>
   Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim service As PosBeServiceClient = m_DataManager.DataService
        Dim ary As PosCommon.dtoRefLotSts() = Nothing
        Try
            ary = service.GetRefLotStsWithDetails(Id, m_DataManager.UserAuth)
        Finally
            service.Close()
        End Try
        For Each dt As PosCommon.dtoRefLotSts In ary
            NewRefLotSts(False).LoadDataFromDto(dt)
        Next
   End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoRefLotSts)
        ' Gathers items flagged changed or inserted, and the next line adds the deleted ones, so
        ' one call carries all three kinds.
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))
        Dim service As PosBeServiceClient = m_DataManager.DataService
        Dim ary As PosCommon.dtoRefLotSts() = Nothing
        Try
            ary = service.UpdateRefLotStss(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            service.Close()
        End Try
        ' An inserted item returns with its own DtoGUID and is refreshed in place, not duplicated.
        MergeDtos(ary)
   End Sub

   ''' <summary>
   ''' IsDeleted DTOs only clear their DeletedItems entry. Others reload the matching member or
   ''' append a new one.
   ''' </summary>
   Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefLotSts)
        For Each dto As PosCommon.dtoRefLotSts In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefLotSts
        Dim Result As RefLotSts = Nothing
        ' The first member with g in list order is used. If none matches, a new item without
        ' defaults is added.
        Dim tmpList = (From s In Me Where s.DtoGUID = g Select s)
        If tmpList IsNot Nothing AndAlso tmpList.Count > 0 Then
            Result = tmpList(0)
        Else
            Result = NewRefLotSts(False)
        End If
        Return Result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Backward scan that removes only the first match found.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As RefLotStsCollection
        ' Same DataManager, but a new query helper and empty OrderbyField. Items are copied via
        ' Add.
        Dim copy As New RefLotStsCollection(m_DataManager)
        For Each o As RefLotSts In Me
            copy.Add(o.GetClone)
        Next
        Return copy
    End Function

End Class
