' Keeps RefLocRow items in a bindable list and syncs them with a server as dtoRefLocRow objects.
' LoadDataUsingQuery and LoadDataWithDetails clear the list and rebuild it from the returned DTOs.
' Update sends the inserted, changed and deleted rows, then MergeDtos folds the reply back in by
' DtoGUID. Every call prefers the DataManager's EmitterDataService and otherwise uses a
' PosBeServiceClient, closing it afterwards.
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

Public Class RefLocRowCollection
    Inherits BindingListView(Of RefLocRow)

    ''' <summary>
    ''' The query helper belongs to this collection alone. Its DataQuery drives LoadDataUsingQuery,
    ''' and clones get a new one.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.RefLocRowQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' With no DataManager, m_DataManager stays Nothing, and any load or Update then fails when it
    ''' reads it.
    ''' </summary>
    Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' AddNew on the list lands here. The row gets a new DtoGUID and defaults, and it is already
    ''' added by NewRefLocRow.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefLocRow()
    End Function
    'Need to return type so VB function returns that - not object
    Public Function NewRefLocRow() As RefLocRow
        Return NewRefLocRow(True)
    End Function
    ''' <summary>
    ''' False skips the GUID and defaults, since the loaders overwrite the row from a DTO at once.
    ''' </summary>
    Public Function NewRefLocRow(ByVal LoadDefaults As Boolean) As RefLocRow
        Dim item As New RefLocRow
        'set the parent list reference to us
        item.ParentList = Me
        If LoadDefaults Then
            ' This GUID is the key that MergeDtos and GetMatchingOrNewMemberByGUID use to pair the
            ' row with the server's reply.
            item.DtoGUID = System.Guid.NewGuid
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function
    Public ReadOnly Property Query() As PosCommon.RefLocRowQueryHelper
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
        Dim ary As PosCommon.dtoRefLocRow()

        If ds IsNot Nothing Then
            ary = ds.GetRefLocRows(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim r As PosBeServiceClient = m_DataManager.DataService
            ' Finally closes the client whether or not the call succeeds.
            Try
                ary = r.GetRefLocRows(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                r.Close()
            End Try
        End If

        ' Each DTO becomes a new row in reply order.
        For Each dt As PosCommon.dtoRefLocRow In ary
            NewRefLocRow(False).LoadDataFromDto(dt)
        Next
    End Sub

   Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim ary As PosCommon.dtoRefLocRow()

        If ds IsNot Nothing Then
            ary = ds.GetRefLocRowWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim r As PosBeServiceClient = m_DataManager.DataService
            Try
                ary = r.GetRefLocRowWithDetails(Id, m_DataManager.UserAuth)
            Finally
                r.Close()
            End Try
        End If

        For Each dt As PosCommon.dtoRefLocRow In ary
            NewRefLocRow(False).LoadDataFromDto(dt)
        Next
   End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoRefLocRow)
        ' Rows that are only unchanged and not inserted stay off the list, so an Update with no
        ' edits sends an empty array.
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))
         Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim ary As PosCommon.dtoRefLocRow()
        If ds IsNot Nothing Then
            ary = ds.UpdateRefLocRows(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim r As PosBeServiceClient = m_DataManager.DataService
            Try
                ary = r.UpdateRefLocRows(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                r.Close()
            End Try
        End If
        ' Rows inserted here keep their GUID through the round trip, so the reply refreshes them
        ' in place.
        MergeDtos(ary)
   End Sub

   ''' <summary>
   ''' Deleted DTOs just leave DeletedItems. All others update the row with the same DtoGUID, or add
   ''' one when no row has it.
   ''' </summary>
   Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefLocRow)
        For Each dto As PosCommon.dtoRefLocRow In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefLocRow
        Dim Result As RefLocRow = Nothing
        ' With two rows sharing g, the earlier one is refreshed. With none, a bare row is
        ' appended.
        Dim tmpList = (From s In Me Where s.DtoGUID = g Select s)
        If tmpList IsNot Nothing AndAlso tmpList.Count > 0 Then
            Result = tmpList(0)
        Else
            Result = NewRefLocRow(False)
        End If
        Return Result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backwards and exits after the first match, removing one entry at most.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As RefLocRowCollection
        ' Shares the DataManager but starts with its own empty query helper and OrderbyField. Rows
        ' are copied through Add.
        Dim copy As New RefLocRowCollection(m_DataManager)
        For Each o As RefLocRow In Me
            copy.Add(o.GetClone)
        Next
        Return copy
    End Function

End Class
