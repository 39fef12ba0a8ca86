' Keeps an editable, bindable list of RefCountSts items in step with a remote data service.
' LoadDataUsingQuery and LoadDataWithDetails clear the list and rebuild it from the DTOs the
' service returns. Update sends new, changed and deleted items in one batch, then hands the reply
' to MergeDtos to refresh or append members and drop confirmed deletions. Every remote call reads
' its service and UserAuth from the DataManager given to the constructor.
Imports GalriVik.BaseDataCore
Imports PosCommon
Imports Emitter

Public Class RefCountStsCollection
    Inherits GalriVik.BindingListView(Of RefCountSts)

    ''' <summary>
    ''' The DataManager supplies the emitter service, the service client and the credentials for
    ''' every load and save; the parameterless constructor leaves it Nothing, so those calls need
    ''' this overload.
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
    ''' Sends binding-driven new rows through NewRefCountSts, so they get a fresh GUID and defaults
    ''' and are already in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefCountSts()
    End Function

    Public Function NewRefCountSts() As RefCountSts
        Return NewRefCountSts(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets no GUID and no defaults, leaving both to
    ''' LoadDataFromDto; the item is added to the list before anyone fills it.
    ''' </summary>
    Public Function NewRefCountSts(ByVal LoadDefaults As Boolean) As RefCountSts
        Dim RefCountSts As New RefCountSts
        RefCountSts.ParentList = Me

        If LoadDefaults = True Then
            RefCountSts.DtoGUID = Guid.NewGuid
            RefCountSts.LoadDefaults()
        End If

        Me.Add(RefCountSts)
        Return RefCountSts

    End Function

    Dim m_QueryHelper As New RefCountStsQueryHelper
    Dim m_OrderByField As String = ""
    Public ReadOnly Property Query() As RefCountStsQueryHelper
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
        Dim RefCountStss() As dtoRefCountSts
        ' A non-null EmitterDataService is used first; otherwise a service client is taken from
        ' DataManager and closed in Finally even if the call throws.
        If emitterDataService IsNot Nothing Then
            RefCountStss = emitterDataService.GetRefCountStss(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray()
        Else
            Dim serviceClient As PosBeServiceClient = Me.DataManager.DataService
            Try
                RefCountStss = serviceClient.GetRefCountStss(Me.Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If

        'Populate BO list
        For Each dto As dtoRefCountSts In RefCountStss
            ' The GUID each member gets from its DTO is what MergeDtos later matches on.
            Me.NewRefCountSts(False).LoadDataFromDto(dto)
        Next

    End Sub


    Public Overrides Sub LoadDataWithDetails(Id As String)
        Me.ClearItems()
        'Perform Remote Call
        Dim serviceClient As PosBeServiceClient = Me.DataManager.DataService
        Dim RefCountStss() As dtoRefCountSts = Nothing
        Try
            ' Id arrives as text and CInt converts it, so "12" gives 12 and non-numeric text
            ' throws before any call; unlike LoadDataUsingQuery this path never tries the emitter.
            RefCountStss = serviceClient.GetRefCountStsWithDetails(CInt(Id), Me.DataManager.UserAuth)
        Finally
            serviceClient.Close()
        End Try

        'Populate BO list
        For Each dto As dtoRefCountSts In RefCountStss
            Me.NewRefCountSts(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()

        Dim dtoListToUpdate As New List(Of dtoRefCountSts)

        'Adding Changed or new
        dtoListToUpdate.AddRange((From s As RefCountSts In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()))

        'Adding Deleted
        dtoListToUpdate.AddRange((From dBo As RefCountSts In Me.DeletedItems Select dBo.GetDto()))

        'Calling del Update service
        Dim ServiceClientEmitter As EmitterDataService = Me.DataManager.EmitterDataService

        Dim dtoList() As dtoRefCountSts
        If ServiceClientEmitter IsNot Nothing Then
            dtoList = ServiceClientEmitter.UpdateRefCountStss(dtoListToUpdate.ToArray, Me.DataManager.UserAuth).ToArray()
        Else
            Dim serviceClient As PosBeServiceClient = Me.DataManager.DataService

            Try
                dtoList = serviceClient.UpdateRefCountStss(dtoListToUpdate.ToArray, Me.DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If

        'After Update
        MergeDtos(dtoList)

    End Sub

    ''' <summary>
    ''' A deleted DTO only removes its entry from DeletedItems; any other DTO refreshes the live
    ''' member with the same GUID, or appends a new member when no GUID matches.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As dtoRefCountSts)
        For Each dto As dtoRefCountSts In dtoList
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
    ''' If GUIDs repeat, the first match wins; with no match a defaults-free member is created and
    ''' added.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefCountSts
        Dim result As RefCountSts = Nothing
        Dim matches = From s As RefCountSts In Me Where s.DtoGUID = g Select s
        If matches IsNot Nothing AndAlso matches.Count > 0 Then
            result = matches(0)
        Else
            result = NewRefCountSts(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Scans from the end and stops after one removal, so with duplicate GUIDs only the last
        ' such entry goes.
        For a As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(a).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(a)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shares the DataManager; the clones are added with Add, not NewRefCountSts, and DeletedItems,
    ''' the query and OrderbyField are not carried over.
    ''' </summary>
    Public Function GetClone() As RefCountStsCollection
        Dim newCollection As New RefCountStsCollection(m_DataManager)
        For Each item As RefCountSts In Me
            newCollection.Add(item.GetClone())
        Next
        Return newCollection
    End Function

    Private m_DataManager As DataManager

End Class
