' Keeps Appointment objects in a bindable list and moves them to and from a back-end service as
' dtoAppointment records. Each call goes through the DataManager's EmitterDataService when it is
' set, and otherwise through a PosBeServiceClient that is closed after the call. Loads replace the
' whole list, building one item per returned dto. Update sends changed, inserted and deleted
' items, then passes the service's reply to MergeDtos. MergeDtos matches the reply to members by
' DtoGUID, so DtoGUID is what ties a local item to its stored copy.
Imports PosCommon
Imports GalriVik
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.ComponentModel
Imports System.Linq

Public Class AppointmentCollection
    Inherits BindingListView(Of Appointment)
    ''' <summary>
    ''' Each collection has its own query helper, and LoadDataUsingQuery sends its DataQuery. A
    ''' clone gets a fresh helper, not this one.
    ''' </summary>
    Private m_QueryHelper As AppointmentQueryHelper = New AppointmentQueryHelper
    Private m_OrderByField As String = ""
#Region " Collection Basics "
    Private m_DataManager As DataManager
    ''' <summary>
    ''' The manager supplies the emitter service, the service client and the UserAuth that every
    ''' load and update call passes on.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves m_DataManager Nothing, so the load and update methods can only run once a manager has
    ''' been given through the other constructor.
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
    ''' The list's add-new path goes through NewAppointment, so the added row gets a new DtoGUID and
    ''' defaults and is already in the collection.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Dim newItem As Appointment
        newItem = Me.NewAppointment()
        Return newItem
    End Function

    Public Function NewAppointment() As Appointment
        Return Me.NewAppointment(True)
    End Function
    ''' <summary>
    ''' Passing False leaves DtoGUID unset for the load and merge paths, which fill it at once from
    ''' LoadDataFromDto. ParentList is set before Add, so the item is linked to this list when it
    ''' enters it.
    ''' </summary>
    Public Function NewAppointment(ByVal LoadDefaults As Boolean) As Appointment
        'add item
        Dim dBo As New Appointment
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function
#End Region
    Public ReadOnly Property Query() As AppointmentQueryHelper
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
        Dim dtoList() As dtoAppointment
        'load data
        ' check if emitter endpoint is populated
        Dim dataservice As EmitterDataService
        dataservice = m_DataManager.EmitterDataService
        ' The list is cleared before the fetch, so if the service call throws, the collection is
        ' left empty rather than holding the old rows.
        Me.ClearItems()
        If dataservice IsNot Nothing Then
            dtoList = dataservice.GetAppointments(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim serviceClient As PosBeServiceClient
            serviceClient = m_DataManager.DataService
            Try
                dtoList = serviceClient.GetAppointments(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' Finally closes the client even when the call throws. A client is taken from the
                ' manager for each call.
                serviceClient.Close()
            End Try
        End If
        For Each dto As dtoAppointment In dtoList
            ' Items are made without defaults, so their GUID and values come only from the dto.
            Me.NewAppointment(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim dtoList() As dtoAppointment
        'load data with details
        'data service supports this method
        Dim dataservice As EmitterDataService
        dataservice = m_DataManager.EmitterDataService
        Me.ClearItems()
        If dataservice IsNot Nothing Then
            dtoList = dataservice.GetAppointmentWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim serviceClient As PosBeServiceClient
            serviceClient = m_DataManager.DataService
            Try
                ' Convert.ToInt32 rounds the Decimal id to the nearest integer, with ties going to
                ' even: 7.5 becomes 8 and 6.5 becomes 6. It throws OverflowException outside the
                ' Int32 range. The emitter path gets the Decimal unchanged.
                dtoList = serviceClient.GetAppointmentWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If
        For Each dtoElement As dtoAppointment In dtoList
            Me.NewAppointment(False).LoadDataFromDto(dtoElement)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoAppointment)
        ' Only items flagged as changed or inserted are sent, and `Or` evaluates both flags. All
        ' deleted items follow. If nothing changed, an empty array is still sent.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim dataservice As EmitterDataService
        dataservice = m_DataManager.EmitterDataService
        Dim returnedDtoList() As dtoAppointment
        If dataservice IsNot Nothing Then
            returnedDtoList = dataservice.UpdateAppointments(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim serviceClient As PosBeServiceClient
            serviceClient = m_DataManager.DataService
            Try
                returnedDtoList = serviceClient.UpdateAppointments(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If
        ' The returned dtos, not the ones sent, decide the final state of the list.
        MergeDtos(returnedDtoList)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As dtoAppointment)
        ' Suppose the reply holds dto A, marked deleted, and dto B with a GUID no member has. A is
        ' dropped from DeletedItems and gets no new item. B is appended as a new member.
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
        As Appointment
        'matching on guid
        Dim returnedItem As Appointment = Nothing
        ' If several members share a GUID, the first in list order wins. Count and
        ' ElementAtOrDefault each run the query again.
        Dim existingItems = From s In Me Where s.DtoGUID = g Select s
        If existingItems IsNot Nothing AndAlso existingItems.Count > 0 Then
            returnedItem = existingItems.ElementAtOrDefault(0)
        Else
            returnedItem = NewAppointment(False)  'NewAppointment will also add new Appointment to collection
        End If
        Return returnedItem
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backwards so RemoveAt shifts no index still to be visited. It stops at the first
        ' match from the end, and a GUID with no match leaves DeletedItems unchanged.
        For cnt As Integer = DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(cnt).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(cnt)
                Exit For
            End If
        Next
    End Sub
    Public Function GetClone() As AppointmentCollection
        ' The copy shares this DataManager but starts with no deleted items, a new query helper
        ' and an empty OrderbyField. Items are added with Add, so no new GUID or defaults are
        ' applied.
        Dim coll As New AppointmentCollection(m_DataManager)
        For Each child In Me
            coll.Add(child.GetClone)
        Next
        Return coll
    End Function
End Class
