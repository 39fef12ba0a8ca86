' Keeps a bindable list of RefCustGroup items in step with a remote data service. Both load
' methods clear the list and rebuild it from returned DTOs, asking the EmitterDataService when
' DataManager has one and a closed-after-use service client otherwise. Update batches new, changed
' and deleted items to the same service choice, then MergeDtos applies the reply by GUID.
' DataManager, set only by the first constructor, supplies the services and the UserAuth for every
' call.
Imports GalriVik.BaseDataCore
Imports PosCommon
Imports Emitter

Public Class RefCustGroupCollection
    Inherits GalriVik.BindingListView(Of RefCustGroup)

    ''' <summary>
    ''' Load and save calls dereference DataManager, so collections built with the parameterless
    ''' constructor cannot reach the service.
    ''' </summary>
    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Binding-driven AddNew goes through NewRefCustGroup, so the new row is defaulted, has a fresh
    ''' GUID and is already listed.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefCustGroup()
    End Function

    Public Function NewRefCustGroup() As RefCustGroup
        Return NewRefCustGroup(True)
    End Function

    ''' <summary>
    ''' Passing False skips GUID and defaults, because loads and merges set both from a DTO right
    ''' after the item is added.
    ''' </summary>
    Public Function NewRefCustGroup(ByVal LoadDefaults As Boolean) As RefCustGroup
        Dim RefCustGroup As New RefCustGroup
        RefCustGroup.ParentList = Me

        If LoadDefaults = True Then
            RefCustGroup.DtoGUID = Guid.NewGuid
            RefCustGroup.LoadDefaults()
        End If

        Me.Add(RefCustGroup)
        Return RefCustGroup

    End Function

    Dim m_QueryHelper As New RefCustGroupQueryHelper
    Dim m_OrderByField As String = ""
    Public ReadOnly Property Query() As RefCustGroupQueryHelper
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

        'Perform Remote Call
        Dim emitterDataService As EmitterDataService = Me.DataManager.EmitterDataService
        Dim RefCustGroups() As dtoRefCustGroup
        ' The emitter path's result is copied with ToArray so both branches fill the same array
        ' type.
        If emitterDataService IsNot Nothing Then
            RefCustGroups = emitterDataService.GetRefCustGroups(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray()
        Else
            Dim serviceClient As PosBeServiceClient = Me.DataManager.DataService
            Try
                RefCustGroups = serviceClient.GetRefCustGroups(Me.Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                ' Closing in Finally releases the client even when the remote call throws.
                serviceClient.Close()
            End Try
        End If

        'Populate BO list
        For Each dto As dtoRefCustGroup In RefCustGroups
            ' The member's GUID comes from the DTO, letting a later MergeDtos find it.
            Me.NewRefCustGroup(False).LoadDataFromDto(dto)
        Next

    End Sub


    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        'Perform Remote Call
        Dim emitterDataService As EmitterDataService = Me.DataManager.EmitterDataService
        Dim RefCustGroups() As dtoRefCustGroup
        ' The emitter receives the Decimal Id unchanged, while the service client gets CInt(Id),
        ' which rounds half to even: 2.5 becomes 2 and 3.5 becomes 4.
        If emitterDataService IsNot Nothing Then
            RefCustGroups = emitterDataService.GetRefCustGroupWithDetails(Id, Me.DataManager.UserAuth).ToArray()
        Else
            Dim serviceClient As PosBeServiceClient = Me.DataManager.DataService
            Try
                RefCustGroups = serviceClient.GetRefCustGroupWithDetails(CInt(Id), Me.DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If

        'Populate BO list
        For Each dto As dtoRefCustGroup In RefCustGroups
            Me.NewRefCustGroup(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()

        Dim dtoListToUpdate As New List(Of dtoRefCustGroup)

        'Adding Changed or new
        dtoListToUpdate.AddRange((From s As RefCustGroup In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()))

        'Adding Deleted
        dtoListToUpdate.AddRange((From dBo As RefCustGroup In Me.DeletedItems Select dBo.GetDto()))

        'Calling del Update service
        Dim ServiceClientEmitter As EmitterDataService = Me.DataManager.EmitterDataService

        Dim dtoList() As dtoRefCustGroup
        If ServiceClientEmitter IsNot Nothing Then
            dtoList = ServiceClientEmitter.UpdateRefCustGroups(dtoListToUpdate.ToArray, Me.DataManager.UserAuth).ToArray()
        Else
            Dim serviceClient As PosBeServiceClient = Me.DataManager.DataService

            Try
                dtoList = serviceClient.UpdateRefCustGroups(dtoListToUpdate.ToArray, Me.DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If

        'After Update
        MergeDtos(dtoList)

    End Sub

    ''' <summary>
    ''' Non-deleted DTOs update the member with the same GUID, so an inserted item is refreshed in
    ''' place; a GUID not in the list adds a new member instead.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As dtoRefCustGroup)
        For Each dto As dtoRefCustGroup In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Count and matches(0) each enumerate the query; the first of any duplicate GUIDs is returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefCustGroup
        Dim result As RefCustGroup = Nothing
        Dim matches = From s As RefCustGroup In Me Where s.DtoGUID = g Select s
        If matches IsNot Nothing AndAlso matches.Count > 0 Then
            result = matches(0)
        Else
            result = NewRefCustGroup(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and returns after the first hit, removing at most one entry per call.
        For a As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(a).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(a)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares DataManager but starts with no DeletedItems, a fresh query helper and an
    ''' empty OrderbyField; the item clones are added without going through NewRefCustGroup.
    ''' </summary>
    Public Function GetClone() As RefCustGroupCollection
        Dim newCollection As New RefCustGroupCollection(m_DataManager)
        For Each item As RefCustGroup In Me
            newCollection.Add(item.GetClone())
        Next
        Return newCollection
    End Function

    Private m_DataManager As DataManager

End Class
