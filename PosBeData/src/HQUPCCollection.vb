' Holds HQUPC items as a bindable list and moves them to and from the back-end service.
' LoadDataUsingQuery and LoadDataWithDetails both empty the list, call the DataManager's service
' client and turn each returned dto into an item made without defaults. Update sends pending
' changes and deletions in one batch, and MergeDtos applies the reply by matching DtoGUID values.
' NewHQUPC is the single place items are built, setting ParentList to this collection before
' adding them.
Imports System.ServiceModel
Imports PosCommon
Imports GalriVik
Imports Emitter
Public Class HQUPCCollection
    Inherits BindingListView(Of HQUPC)
    'i moved this into the collection because it is supposed to persist across instancess of the grid
    'in our library its just a query that was used last
    Private m_QueryHelper As New HQUPCQueryHelper
    Private m_OrderByField As String = "" '(for ordering by passed in fieldname)

    Dim m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Sub New()
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' Items added by a bound control go through NewHQUPC, so they receive a new DtoGUID and
    ''' defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewHQUPC()
    End Function
    Public Function NewHQUPC() As HQUPC
        Return NewHQUPC(True)
    End Function
    ''' <summary>
    ''' Passing False skips the GUID and defaults because the caller loads the item from a dto
    ''' straight away.
    ''' </summary>
    Public Function NewHQUPC(ByVal LoadDefaults As Boolean) As HQUPC
        Dim dbo As New HQUPC
        dbo.ParentList = Me

        If LoadDefaults = True Then
            dbo.DtoGUID = System.Guid.NewGuid
            dbo.LoadDefaults()
        End If
        Me.Add(dbo)
        Return dbo
    End Function
    Public ReadOnly Property Query As HQUPCQueryHelper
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
        Me.ClearItems()

        ' On failure the client is aborted rather than closed and the exception is rethrown,
        ' leaving the list cleared and empty.
        Dim proxy As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoHQUPC
        Try
            dtoList = proxy.GetHQUPCs(Me.Query.DataQuery, m_DataManager.UserAuth)
            proxy.Close()
        Catch
            proxy.Abort()
            Throw
        End Try
        For Each dto In dtoList
            NewHQUPC(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim proxy As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoHQUPC
        Try
            dtoList = proxy.GetHQUPCWithDetails(Id, m_DataManager.UserAuth)
            proxy.Close()
        Catch
            proxy.Abort()
            Throw
        End Try
        For Each dto In dtoList
            NewHQUPC(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim updateDtos As New List(Of dtoHQUPC)
        ' Unchanged items are left out; only items with changes, new inserts and the DeletedItems
        ' entries are sent.
        updateDtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        updateDtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim proxy As PosBeServiceClient = m_DataManager.DataService

        Dim dtoList() As PosCommon.dtoHQUPC
        Try
            dtoList = proxy.UpdateHQUPCs(updateDtos.ToArray, m_DataManager.UserAuth)
            proxy.Close()
        Catch
            proxy.Abort()
            Throw
        End Try
        MergeDtos(dtoList)
    End Sub


    ''' <summary>
    ''' Dtos flagged IsDeleted clear their pending delete; every other dto updates the item with the
    ''' same DtoGUID, or becomes a new item if none matches, as with a server-confirmed insert.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoHQUPC)
        For Each dto In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As HQUPC
        'find a match in our collection?
        Dim result As HQUPC = Nothing
        Dim c = From s In Me Where s.DtoGUID = g Select s
        ' When several items share the GUID, the first one found is used.
        If Not c Is Nothing AndAlso c.Count > 0 Then
            result = c(0)
        Else
            'add brand new object
            result = Me.NewHQUPC(False)
        End If

        Return result
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Iterates from the end so RemoveAt cannot shift an index still to be checked, and exits
        ' after one removal.
        For x = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(x).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(x)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As HQUPCCollection
        ' Each item is copied with its own GetClone, so edits to the copy do not touch these
        ' items; the copy keeps the same DataManager.
        Dim cln As New HQUPCCollection(Me.m_DataManager)
        For Each dbo In Me
            cln.Add(dbo.GetClone)
        Next
        Return cln
    End Function
End Class
