' Keeps a bindable list of InventoryReceive items in step with a data service. Items are created
' through NewInventoryReceive, which links each one to this list and adds it. The two load methods
' clear the list, fetch DTOs and rebuild one item per DTO. Update sends changed, inserted and
' deleted items, and MergeDtos folds the service's reply back in by DtoGUID. Each call to the
' service goes to the emitter service when DataManager has one; otherwise it uses a DataService
' that is disposed after the call.
Imports GalriVik
Imports PosCommon

Public Class InventoryReceiveCollection
    Inherits BindingListView(Of InventoryReceive)


    ''' <summary>
    ''' The load sends this helper's DataQuery as its filter, so criteria have to be set through
    ''' Query before LoadDataUsingQuery is called.
    ''' </summary>
    Private m_QueryHelper As New InventoryReceiveQueryHelper
    ''' <summary>
    ''' Only the OrderbyField property reads or writes this field; neither load passes it to the
    ''' service.
    ''' </summary>
    Private m_OrderByField As String = ""         'default sort field 

    Private m_DataManager As DataManager

    ''' <summary>
    ''' Both loads and Update dereference m_DataManager, so a collection made with the parameterless
    ''' constructor cannot use them.
    ''' </summary>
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

    'Support for the AddNew button of the Binding Source
    Protected Overrides Function AddNewCore() As Object
        Return NewInventoryReceive()
    End Function

    Public Function NewInventoryReceive() As InventoryReceive
        Return NewInventoryReceive(True)
    End Function

    ''' <summary>
    ''' Passing False skips the fresh GUID and the defaults. The loaders and the merge call it this
    ''' way and then fill the item from a DTO. Either way the item is appended to this list before
    ''' it is returned.
    ''' </summary>
    Public Function NewInventoryReceive(ByVal LoadDefaults As Boolean) As InventoryReceive
        Dim o As New InventoryReceive()
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID() = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function


    Public ReadOnly Property Query() As InventoryReceiveQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal Value As String)
            Me.m_OrderByField = Value
        End Set
    End Property

    ''' <summary>
    ''' Existing items are cleared first, so each call replaces the list with exactly the DTOs the
    ''' service returns. An empty reply leaves the list empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtosList As dtoInventoryReceive()
        Dim emitterDs = Me.m_DataManager.EmitterDataService
        ' The emitter's result is turned into an array with ToArray so both branches produce the
        ' same array type.
        If emitterDs IsNot Nothing Then
            dtosList = emitterDs.GetInventoryReceives(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Using ds = Me.m_DataManager.DataService
                dtosList = ds.GetInventoryReceives(Me.Query.DataQuery, m_DataManager.UserAuth)
            End Using

        End If

        For Each dto As dtoInventoryReceive In dtosList
            Me.NewInventoryReceive(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        Me.ClearItems()
        Dim dtosList As dtoInventoryReceive()
        Dim emitterDs = Me.m_DataManager.EmitterDataService
        If emitterDs IsNot Nothing Then
            dtosList = emitterDs.GetInventoryReceiveWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else

            Using ds = Me.m_DataManager.DataService
                dtosList = ds.GetInventoryReceiveWithDetails(Id, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto As dtoInventoryReceive In dtosList
            Me.NewInventoryReceive(False).LoadDataFromDto(dto)
        Next


    End Sub
    Public Overrides Sub Update()
        Dim DtoToUpdateList As New List(Of dtoInventoryReceive)

        ' Items with neither HasChanges nor IsInserted set are not sent. The items that are sent
        ' are followed by every entry of DeletedItems.
        DtoToUpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())

        'list of deleted Parents
        DtoToUpdateList.AddRange(From dBo In DeletedItems Select dBo.GetDto())

        Dim dtoList As dtoInventoryReceive()
        Dim emitterDs = Me.m_DataManager.EmitterDataService
        If emitterDs IsNot Nothing Then
            dtoList = emitterDs.UpdateInventoryReceives(DtoToUpdateList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Using ds = Me.m_DataManager.DataService
                dtoList = ds.UpdateInventoryReceives(DtoToUpdateList.ToArray(), m_DataManager.UserAuth)
            End Using
        End If

        Me.MergeDtos(dtoList)
    End Sub

    ''' <summary>
    ''' A deleted DTO only drops its entry from DeletedItems. Any other DTO refreshes the item with
    ''' the same GUID, or a new one is appended. For example, a reply holding an unknown GUID adds
    ''' one item.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoInventoryReceive())
        For Each dto As dtoInventoryReceive In dtoList
            Select Case True
                Case dto.IsDeleted
                    RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)            'Remove deleted items
                Case Else
                    Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
            End Select

        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As InventoryReceive
        Dim res As InventoryReceive = Nothing
        ' A LINQ query is never Nothing, so the Count test alone decides. Count enumerates the
        ' whole list, and query(0) takes the first match.
        Dim query = From s In Me Where s.DtoGUID = g Select s
        If query IsNot Nothing AndAlso query.Count > 0 Then
            res = query(0)
        Else
            res = NewInventoryReceive(False)
        End If
        Return res
    End Function

    'The following should not be necessary unless the no update on delete design is changed
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' The loop scans backwards and stops at the first match, so at most one entry per GUID is
        ' removed.
        For idx As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(idx).DtoGUID = g Then
                DeletedItems.RemoveAt(idx)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The clones are added directly rather than through NewInventoryReceive, so this method sets
    ''' no ParentList on them. The copy shares this collection's DataManager.
    ''' </summary>
    Public Function GetClone() As InventoryReceiveCollection
        Dim col As New InventoryReceiveCollection(Me.m_DataManager)
        For Each bo As InventoryReceive In Me
            col.Add(bo.GetClone)
        Next
        Return col
    End Function

End Class
