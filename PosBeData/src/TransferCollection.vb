Option Explicit On
Option Strict On

Imports GalriVik
Imports PosCommon

''' <summary>
''' A bindable list of Transfer objects. It loads from the data service and keeps removed
''' entries in DeletedItems until the service returns them as deleted. It merges saved results
''' back by matching DtoGUID.
''' </summary>
Public Class TransferCollection
    Inherits BindingListView(Of Transfer)

#Region "Fields"
    Private m_QueryHelper As New TransferQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
#End Region

#Region "Constructors"
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves the DataManager unset, so loading and updating need the DataManager constructor
    ''' instead.
    ''' </summary>
    Sub New()
    End Sub

#End Region

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#Region "Data Methods"
    Protected Overrides Function AddNewCore() As Object
        Return NewTransfer()
    End Function

    Public Function NewTransfer() As Transfer
        Return NewTransfer(True)
    End Function
    ''' <summary>
    ''' Pass False when the item is filled next by LoadDataFromDto. No new DtoGUID is made and
    ''' no defaults are loaded, so the values must come from the caller.
    ''' </summary>
    Public Function NewTransfer(ByVal LoadDefaults As Boolean) As Transfer
        Dim NewItem As New Transfer
        NewItem.ParentList = Me

        If LoadDefaults = True Then
            NewItem.DtoGUID = Guid.NewGuid
            NewItem.LoadDefaults()
        End If

        ' The item is already in the list when it is returned, so filling it afterwards edits
        ' a listed member.
        Me.Add(NewItem)

        Return NewItem
    End Function
    Public ReadOnly Property Query() As TransferQueryHelper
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

        '  Reset the collection to empty
        Me.ClearItems()

        ' The emitter client is used when present. Otherwise the DataService serves this one
        ' call and is closed straight after.
        Dim emsClient As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtos As dtoTransfer()
        If emsClient IsNot Nothing Then
            dtos = emsClient.GetTransfers(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    dtos = .GetTransfers(Me.Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        ' An empty result leaves the list empty, since it was cleared above.
        For Each dto As dtoTransfer In dtos
            Me.NewTransfer(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        '  Reset the collection to empty
        Me.ClearItems()

        Dim emsClient As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtos As dtoTransfer()
        If emsClient IsNot Nothing Then
            dtos = emsClient.GetTransferWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                ' Only this path converts the Decimal Id with CInt. It rounds half to even
                ' (2.5 becomes 2, 3.5 becomes 4) and throws OverflowException outside the
                ' Int32 range.
                Try
                    dtos = .GetTransferWithDetails(CInt(Id), m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoTransfer In dtos
            Me.NewTransfer(False).LoadDataFromDto(dto)
        Next

    End Sub
    Public Overrides Sub Update()

        'Create a list of dtos from the collection
        Dim list As New List(Of dtoTransfer)
        ' Only changed or newly inserted items are sent, plus everything in DeletedItems. An
        ' item that is both changed and inserted appears once. An empty list is still sent.
        list.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        list.AddRange((From dBo As Transfer In Me.DeletedItems Select dBo.GetDto))

        ' Update
        Dim returnDtos As dtoTransfer()
        Dim emsClient As EmitterDataService = m_DataManager.EmitterDataService
        If emsClient IsNot Nothing Then
            returnDtos = emsClient.UpdateTransfers(list.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    returnDtos = .UpdateTransfers(list.ToArray, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        'Merge the returned dtos back into the collection
        Me.MergeDtos(returnDtos)

    End Sub

    ''' <summary>
    ''' Always goes through DataService with UpdateTransfersForce, even when an emitter client
    ''' exists.
    ''' </summary>
    Public Overrides Sub ForceUpdate()

        'Create a list of dtos from the collection
        Dim list As New List(Of dtoTransfer)
        list.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        list.AddRange((From dBo As Transfer In Me.DeletedItems Select dBo.GetDto))

        ' Update
        Dim returnDtos As dtoTransfer()
        With m_DataManager.DataService()
            Try
                returnDtos = .UpdateTransfersForce(list.ToArray, m_DataManager.UserAuth)
            Finally
                .Close()
            End Try
        End With

        'Merge the returned dtos back into the collection
        Me.MergeDtos(returnDtos)

    End Sub
    ''' <summary>
    ''' A deleted dto only clears its entry from DeletedItems. Any other dto updates the member
    ''' with the same DtoGUID. When there is no such member, it is added as a new one, so
    ''' records created by the service also appear in the list.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoTransfer)
        For Each dto As dtoTransfer In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim ExistingChildDto As Transfer = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    ExistingChildDto.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As Transfer
        Dim dto As Transfer = Nothing

        ' The query is deferred and runs again for Count and for the index. With duplicate
        ' GUIDs, the first member in list order is returned.
        Dim Result = (From s In Me Where s.DtoGUID = g Select s)
        If Result IsNot Nothing AndAlso Result.Count > 0 Then
            dto = Result(0)
        Else
            dto = Me.NewTransfer(False)
        End If
        Return dto
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backwards so RemoveAt never shifts an index still to be visited. Only one
        ' entry is removed, and nothing happens when the GUID is absent.
        For n As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(n).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(n)
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Clone"
    ''' <summary>
    ''' Copies each member through its own GetClone and keeps the same DataManager.
    ''' DeletedItems, the query and OrderbyField are not carried over, so an Update on the clone
    ''' sends no deletions.
    ''' </summary>
    Public Function GetClone() As TransferCollection
        GetClone = New TransferCollection(m_DataManager)
        For Each s As Transfer In Me
            GetClone.Add(s.GetClone)
        Next
    End Function
#End Region

#Region " Predefined Service calls "

#Region " UpdateNoReload "
    ''' <summary>
    ''' Builds the same change list as Update without sending it or changing the collection.
    ''' </summary>
    Public Function PrepareUpdate() As List(Of dtoTransfer)

        '*********************************************************
        'When preparing to update objects in th GUI thread that unable to be updated in the 
        'middle tier as a list, use this method on all child objects from the parent object to
        'prepare the data prior to calling the predefined service call.
        '*********************************************************

        Dim dtoList As New List(Of dtoTransfer)
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        dtoList.AddRange((From dBo As Transfer In Me.DeletedItems Select dBo.GetDto))

        Return dtoList
    End Function
    ''' <summary>
    ''' To be used when a call to a predefined service call is made on a collection that can not be updated as a list
    ''' </summary>
    Public Function UpdateNoReload(ByVal UpdateList As List(Of dtoTransfer)) As dtoTransfer()
        '*********************************************************
        'Must be called from inheriting members
        'Update Lists of objects that can not be reloaded simultaneously
        'Call this method in concert with the "Prepare Update"  
        'method to correctly prepare and update the lists. Do not mix with standard members
        '*********************************************************
        Dim returnDtos As dtoTransfer()
        ' Always uses DataService and returns the saved dtos without merging them. Pass them
        ' to MergeDtos if the list should reflect the saved state.
        With m_DataManager.DataService()
            Try
                returnDtos = .UpdateTransfers(UpdateList.ToArray, m_DataManager.UserAuth)
            Finally
                .Close()
            End Try
        End With
        Return returnDtos
    End Function
#End Region
#End Region

End Class
