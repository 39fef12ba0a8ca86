' Wraps V_DeptSalesTotal items in a bindable list and synchronises them with the back end through
' dtoV_DeptSalesTotal arrays. Loading clears the list and rebuilds one item per DTO returned for
' Query.DataQuery. Saving collects the items that need writing, submits them with the user's
' credentials, and merges the returned DTOs by DtoGUID. The DataManager decides the route for
' both: its EmitterDataService when set, otherwise a PosBeServiceClient that is always closed
' afterwards.
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

'Collection: V_DeptSalesTotalCollection
Public Class V_DeptSalesTotalCollection
    Inherits BindingListView(Of V_DeptSalesTotal)

    Private m_QueryHelper As New V_DeptSalesTotalQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Makes rows added through data binding go through NewV_DeptSalesTotal, so they carry this
    ''' list as parent, a fresh GUID and loaded defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_DeptSalesTotal()
    End Function

    Public Function NewV_DeptSalesTotal() As V_DeptSalesTotal
        Return NewV_DeptSalesTotal(True)
    End Function

    Public Function NewV_DeptSalesTotal(LoadDefaults As Boolean) As V_DeptSalesTotal
        Dim newItem As New V_DeptSalesTotal
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid
            newItem.LoadDefaults()
        End If
        MyBase.Add(newItem)
        Return newItem
    End Function

    Public ReadOnly Property Query As V_DeptSalesTotalQueryHelper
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

    Public Sub LoadDataUsingQuery()
        ' ClearItems runs before the fetch, so a failed call leaves the list empty rather than
        ' holding the old rows.
        Me.ClearItems()

        Dim emData As EmitterDataService = Me.DataManager.EmitterDataService
        Dim dtoList As dtoV_DeptSalesTotal()
        If emData IsNot Nothing Then
            dtoList = emData.GetV_DeptSalesTotals(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = dService.GetV_DeptSalesTotals(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If

        For Each dto In dtoList
            Me.NewV_DeptSalesTotal(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim updateList As New List(Of dtoV_DeptSalesTotal)
        ' An item counts as pending when HasChanges or IsInserted is true; untouched items never
        ' reach the service.
        updateList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))

        ' Deleted items are sent as ordinary DTOs; when the reply marks one IsDeleted, MergeDtos
        ' drops it from DeletedItems.
        updateList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))


        Dim emData As EmitterDataService = Me.DataManager.EmitterDataService
        Dim updatedList As dtoV_DeptSalesTotal()
        If emData IsNot Nothing Then
            updatedList = emData.UpdateV_DeptSalesTotals(updateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = Me.DataManager.DataService
            Try
                updatedList = dService.UpdateV_DeptSalesTotals(updateList.ToArray, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If
        Me.MergeDtos(updatedList)

    End Sub

    Public Sub MergeDtos(dtoList As dtoV_DeptSalesTotal())
        For Each dto In dtoList
            With dto
                ' A deleted DTO only clears its DeletedItems entry; the visible list is not
                ' touched.
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first item whose DtoGUID equals g; if there is none, it appends a blank item
    ''' without defaults so the caller's LoadDataFromDto can fill it.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_DeptSalesTotal

        Dim foundV_DeptSalesTotal As V_DeptSalesTotal = Nothing

        Dim result = From s In Me Where s.DtoGUID = g Select s
        If result IsNot Nothing AndAlso result.Count > 0 Then
            foundV_DeptSalesTotal = result(0)
        Else
            foundV_DeptSalesTotal = Me.NewV_DeptSalesTotal(False)
        End If
        Return foundV_DeptSalesTotal

    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and stops at the first hit, so among duplicate GUIDs only the entry
        ' nearest the end is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As V_DeptSalesTotalCollection
        ' Items are cloned one by one into a new collection on the same DataManager; query
        ' settings are not carried over.
        Dim newColl As New V_DeptSalesTotalCollection(m_DataManager)
        For Each iV_DeptSalesTotal As V_DeptSalesTotal In Me
            newColl.Add(iV_DeptSalesTotal.GetClone())
        Next
        Return newColl
    End Function

End Class
