' Holds a bindable list of ScaleLocation objects and moves them to and from a data service. Each
' load or save first checks the DataManager's EmitterDataService and uses it when present.
' Otherwise it opens the DataManager's PosBeServiceClient and closes it once the call returns or
' fails. Loads clear the list and rebuild members from the returned dtos. Update sends changed,
' inserted and deleted members in one batch and merges the reply back by DtoGUID, so a DataManager
' must be supplied through the one-argument constructor before any load or save.
Imports GalriVik
Imports PosCommon

Public Class ScaleLocationCollection
    Inherits BindingListView(Of ScaleLocation)
    ''' <summary>
    ''' Returned by Query; its DataQuery is the filter LoadDataUsingQuery sends to the service.
    ''' </summary>
    Private m_QueryHelper As New ScaleLocationQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so the load and save methods fail when they read its
    ''' services.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Routes a binding-driven AddNew through NewScaleLocation, so rows added from a bound control
    ''' get a fresh DtoGUID and their defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewScaleLocation()

    End Function

    Public Shadows Function NewScaleLocation() As ScaleLocation
        Return NewScaleLocation(True)
    End Function

    ''' <summary>
    ''' Every call appends the new member to this list. Pass False when the data comes from a dto
    ''' right after: no GUID is minted and no defaults are loaded, which the load and merge paths
    ''' rely on.
    ''' </summary>
    Public Shadows Function NewScaleLocation(ByVal LoadDefaults As Boolean) As ScaleLocation
        Dim oBO As New ScaleLocation
        oBO.ParentList = Me
        If LoadDefaults Then
            oBO.DtoGUID = System.Guid.NewGuid
            oBO.LoadDefaults()
        End If
        Me.Add(oBO)
        Return oBO

    End Function

    Public Shadows ReadOnly Property Query() As ScaleLocationQueryHelper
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

    Public Shadows Sub LoadDataUsingQuery()
        ' Clearing first makes the result replace the list instead of adding to it.
        Me.ClearItems()
        Dim dtos() As dtoScaleLocation
        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtos = eds.GetScaleLocations(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                dtos = ds.GetScaleLocations(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                ' Close runs in Finally so the client is released even when the call throws.
                ds.Close()
            End Try
        End If

        For Each dto In dtos
            Me.NewScaleLocation(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Fills the list from the dtos the service returns for Id; each dto becomes its own member, so
    ''' the list may end up with several.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtos() As dtoScaleLocation
        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtos = eds.GetScaleLocationWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else

            Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                dtos = ds.GetScaleLocationWithDetails(Id, Me.m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto In dtos
            Me.NewScaleLocation(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Sub LoadAllDataWithDetails()
        Me.ClearItems()
        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim dtos() As dtoScaleLocation
        ' Only the remote client has a single all-with-details call. The local path below first
        ' lists every location with an empty DataQuery, then requests details per
        ' Scale_Location_ID and flattens the results in listing order.
        If eds Is Nothing Then
            Dim ds As PosBeServiceClient = Me.m_DataManager.DataService

            Try
                dtos = ds.GetAllScaleLocationsWithDetails(Me.m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        Else
            ' The local service has no all-with-details call: each location is read with its details,
            ' each request on a service of its own.
            dtos = eds.GetScaleLocations(New DataQuery, Me.m_DataManager.UserAuth).SelectMany(Function(l) Me.m_DataManager.EmitterDataService.GetScaleLocationWithDetails(l.Scale_Location_ID.Value, Me.m_DataManager.UserAuth)).ToArray
        End If
        ' The guard lets a Nothing reply from the service leave the list empty.
        If dtos IsNot Nothing Then
            For Each dto In dtos
                Me.NewScaleLocation(False).LoadDataFromDto(dto)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Example: members A (edited) and B (unchanged) plus deleted C send [A, C]; a reply holding A
    ''' and C marked IsDeleted updates A in place and drops C from DeletedItems.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtos As New List(Of dtoScaleLocation)
        dtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim returnDtos() As dtoScaleLocation
        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            returnDtos = eds.UpdateScaleLocations(dtos.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                returnDtos = ds.UpdateScaleLocations(dtos.ToArray, Me.m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        MergeDtos(returnDtos)
    End Sub
    ''' <summary>
    ''' The DtoGUID pairs each returned dto with its local object; a GUID not found among current
    ''' members becomes a new member appended to the list.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoScaleLocation)
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim l As ScaleLocation = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    l.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Takes the first member with the GUID, so any duplicates after it are ignored; the query
    ''' itself is never Nothing, so the Count test alone decides.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As ScaleLocation
        Dim s As ScaleLocation = Nothing
        Dim cc = From scale In Me Where scale.DtoGUID = g Select scale
        If cc IsNot Nothing AndAlso cc.Count > 0 Then
            s = cc(0)
        Else
            s = NewScaleLocation(False)
        End If
        Return s
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Scans from the end and stops at the first hit, so only one entry per GUID is removed; no
        ' match leaves DeletedItems unchanged.
        For idx As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(idx).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(idx)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The copy shares this list's DataManager and holds clones of current members only;
    ''' DeletedItems are not carried over.
    ''' </summary>
    Public Function GetClone() As ScaleLocationCollection
        Dim newList As New ScaleLocationCollection(Me.m_DataManager)
        For Each oBo In Me
            newList.Add(oBo.GetClone)
        Next
        Return newList
    End Function
End Class
