' Holds AppointmentResource objects for data binding and keeps them in step with the back-end
' service through dtoAppointmentResource records. Both the loads and Update pick their path the
' same way: the EmitterDataService on the DataManager if present, else a fresh PosBeServiceClient
' that is always closed in a Finally block. A load wipes the list and rebuilds it from the
' returned dtos. A save gathers changed, inserted and deleted members and merges the service's
' answer back by DtoGUID. Deleted dtos in the answer are only removed from DeletedItems, and every
' other dto updates or creates a member.
Imports PosCommon
Imports GalriVik
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.ComponentModel
Imports System.Linq

Public Class AppointmentResourceCollection
    Inherits BindingListView(Of AppointmentResource)
    ''' <summary>
    ''' A per-instance query helper whose DataQuery is the filter LoadDataUsingQuery sends. Setting
    ''' up the query must happen before that call.
    ''' </summary>
    Private m_QueryHelper As AppointmentResourceQueryHelper = New AppointmentResourceQueryHelper
    Private m_OrderByField As String = ""
#Region " Collection Basics "
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Every service call reads EmitterDataService, DataService and UserAuth from this manager.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' No manager is stored, so loading or saving needs a collection built with the other
    ''' constructor.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' returns parent data manager object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>allows this class to support ChildList interface</remarks>
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' Routes the list's add-new request through NewAppointmentResource, so a row added this way is
    ''' given a fresh DtoGUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Dim newItem As AppointmentResource
        newItem = Me.NewAppointmentResource()
        Return newItem
    End Function

    Public Function NewAppointmentResource() As AppointmentResource
        Return Me.NewAppointmentResource(True)
    End Function
    ''' <summary>
    ''' With LoadDefaults True a new GUID is assigned before LoadDefaults runs. With False the item
    ''' stays blank until a dto is loaded into it. Either way the item is already in the list on
    ''' return.
    ''' </summary>
    Public Function NewAppointmentResource(ByVal LoadDefaults As Boolean) As AppointmentResource
        'add item
        Dim dBo As New AppointmentResource
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function
#End Region
    Public ReadOnly Property Query() As AppointmentResourceQueryHelper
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
        Dim dtoList() As dtoAppointmentResource
        'load data
        ' check if emitter endpoint is populated
        Dim dataservice As EmitterDataService
        dataservice = m_DataManager.EmitterDataService
        ' Clearing comes first, so a failed fetch leaves an empty list, not a mix of old and new
        ' rows.
        Me.ClearItems()
        ' A non-null emitter service always takes priority over the service client.
        If dataservice IsNot Nothing Then
            dtoList = dataservice.GetAppointmentResources(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim serviceClient As PosBeServiceClient
            serviceClient = m_DataManager.DataService
            Try
                dtoList = serviceClient.GetAppointmentResources(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If
        For Each dto As dtoAppointmentResource In dtoList
            ' Each dto becomes a new member built without defaults, so the server's GUID is kept.
            Me.NewAppointmentResource(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim dtoList() As dtoAppointmentResource
        'load data with details
        'data service supports this method
        Dim dataservice As EmitterDataService
        dataservice = m_DataManager.EmitterDataService
        Me.ClearItems()
        If dataservice IsNot Nothing Then
            dtoList = dataservice.GetAppointmentResourceWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim serviceClient As PosBeServiceClient
            serviceClient = m_DataManager.DataService
            Try
                ' The id is narrowed for the client with Convert.ToInt32, which rounds halves to
                ' even (2.5 becomes 2) and throws past the Int32 range.
                dtoList = serviceClient.GetAppointmentResourceWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If
        For Each dtoElement As dtoAppointmentResource In dtoList
            Me.NewAppointmentResource(False).LoadDataFromDto(dtoElement)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoAppointmentResource)
        ' Members that are neither changed nor inserted are left out. Every item in DeletedItems
        ' is added after them, so deletions travel in the same call.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim dataservice As EmitterDataService
        dataservice = m_DataManager.EmitterDataService
        Dim returnedDtoList() As dtoAppointmentResource
        If dataservice IsNot Nothing Then
            returnedDtoList = dataservice.UpdateAppointmentResources(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim serviceClient As PosBeServiceClient
            serviceClient = m_DataManager.DataService
            Try
                returnedDtoList = serviceClient.UpdateAppointmentResources(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If
        ' Merging the reply lets values set by the server replace the local ones on the matching
        ' members.
        MergeDtos(returnedDtoList)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As dtoAppointmentResource)
        ' For each returned dto, a deleted one is only removed from DeletedItems. Any other dto is
        ' loaded into the member with the same GUID, or into a new member when none has it.
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                    Continue For
                End If
            End With
            Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) _
        As AppointmentResource
        'matching on guid
        Dim returnedItem As AppointmentResource = Nothing
        ' A member whose GUID equals g is reused. On duplicates the first in list order is taken.
        ' Both Count and ElementAtOrDefault run the query again.
        Dim existingItems = From s In Me Where s.DtoGUID = g Select s
        If existingItems IsNot Nothing AndAlso existingItems.Count > 0 Then
            returnedItem = existingItems.ElementAtOrDefault(0)
        Else
            returnedItem = NewAppointmentResource(False)  'NewAppointmentResource will also add new AppointmentResource to collection
        End If
        Return returnedItem
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Counts down from the last index so removal cannot skip an entry, and exits after one
        ' removal. A GUID not present changes nothing.
        For cnt As Integer = DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(cnt).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(cnt)
                Exit For
            End If
        Next
    End Sub
    Public Function GetClone() As AppointmentResourceCollection
        ' Shares the DataManager. Deleted items, the query helper state and OrderbyField are not
        ' copied, and each member is a copy made by its own GetClone.
        Dim coll As New AppointmentResourceCollection(m_DataManager)
        For Each child In Me
            coll.Add(child.GetClone)
        Next
        Return coll
    End Function
End Class
