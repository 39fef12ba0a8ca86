' Holds RefCustomer objects in a bindable list that loads from and saves to the back-end service.
' Loads clear the list and create one member per returned DTO. Saves gather every changed,
' inserted or deleted member, send them in one request, and merge the reply by DtoGUID. The
' service and user credentials both come from the DataManager passed to the constructor, so the
' parameterless constructor only suits lists that never load or save.
Imports GalriVik

Public Class RefCustomerCollection
    Inherits BindingListView(Of RefCustomer)

#Region "Constructors"

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
        ' No DataManager
    End Sub

#End Region

#Region "Constructor Properties"

    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#End Region

#Region "Overrides"

    ''' <summary>
    ''' A row added by a bound control arrives here and gets a new GUID plus defaults, unlike rows
    ''' built while loading.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewRefCustomer()
    End Function

#End Region

#Region "NewRefCustomer"

    Public Function NewRefCustomer() As RefCustomer
        Return NewRefCustomer(True)
    End Function

    ''' <summary>
    ''' Passing False skips the GUID and defaults because the loading and merge paths overwrite the
    ''' object from a DTO right after it is added.
    ''' </summary>
    Public Function NewRefCustomer(ByVal LoadDefaults As Boolean) As RefCustomer
        Dim obj As New RefCustomer
        obj.ParentList = Me
        If LoadDefaults Then
            obj.DtoGUID = System.Guid.NewGuid()
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function

#End Region

#Region "Query Properties"

    ''' <summary>
    ''' LoadDataUsingQuery passes this helper's DataQuery to the service, so criteria must be set on
    ''' it before loading.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.RefCustomerQueryHelper

    Public ReadOnly Property Query() As PosCommon.RefCustomerQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property


    ''' <summary>
    ''' Holds a sort field name; it starts empty.
    ''' </summary>
    Private m_OrderByField As String = ""

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

#End Region

#Region "LoadData"

    Public Sub LoadDataUsingQuery()
        ' Clearing comes first, so a failed service call leaves the list empty rather than partly
        ' filled.
        Me.ClearItems()
        Dim dtoArray As PosCommon.dtoRefCustomer()

        Dim dataService As EmitterDataService = m_DataManager.EmitterDataService

        ' The EmitterDataService, when present, takes priority; the PosBeServiceClient fallback is
        ' always closed in Finally, whether or not the call throws.
        If dataService IsNot Nothing Then
            dtoArray = dataService.GetRefCustomers(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoArray = ds.GetRefCustomers(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoRefCustomer In dtoArray
            Call Me.NewRefCustomer(False).LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' CInt(Id) throws for text that is not numeric; this method goes straight to the
    ''' PosBeServiceClient even when an EmitterDataService exists.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)

        Me.ClearItems()

        Dim ds As PosBeServiceClient = m_DataManager.DataService
        Dim dtoArray As PosCommon.dtoRefCustomer() = Nothing
        Try
            dtoArray = ds.GetRefCustomerWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            ds.Close()
        End Try
        For Each dto As PosCommon.dtoRefCustomer In dtoArray
            Call Me.NewRefCustomer(False).LoadDataFromDto(dto)
        Next
    End Sub

#End Region


#Region "UpdateData"

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoRefCustomer)

        ' HasChanges and IsInserted select the live members to send; the DeletedItems list is
        ' appended after them, so one call covers edits, inserts and deletions.
        dtoList.AddRange((From s As RefCustomer In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto()).ToArray())
        dtoList.AddRange((From dBo As RefCustomer In Me.DeletedItems Select dBo.GetDto()).ToArray())

        Dim dataService As EmitterDataService = m_DataManager.EmitterDataService

        Dim newDtos As PosCommon.dtoRefCustomer()
        If dataService IsNot Nothing Then
            newDtos = dataService.UpdateRefCustomers(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                newDtos = ds.UpdateRefCustomers(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        ' The reply is merged rather than reloaded, so the existing member objects keep their
        ' identity and only their data is refreshed.
        Me.MergeDtos(newDtos)

    End Sub

    ''' <summary>
    ''' A DTO flagged IsDeleted only removes its entry from DeletedItems; any other DTO updates the
    ''' member with its GUID, or a newly appended one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefCustomer)
        For Each Dto As PosCommon.dtoRefCustomer In dtoList
            With Dto
                If .IsDeleted Then
                    'This Object was marked for deletion, so we should remove this dto object from the lists to avoid duplication
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else

                    'Populate Existing Object or Create New One as Needed

                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(Dto)

                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' The first member whose DtoGUID equals g is returned; when none matches,
    ''' NewRefCustomer(False) appends a blank member for the caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefCustomer
        Dim obj As RefCustomer = Nothing
        'Check current list of objects for any match. This is not nec. for all routines.
        Dim matchingObjs = (From s As RefCustomer In Me Where s.DtoGUID = g Select s)
        If matchingObjs IsNot Nothing AndAlso matchingObjs.Count > 0 Then
            obj = matchingObjs(0)
        Else
            obj = Me.NewRefCustomer(False)
        End If
        Return obj
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        Dim iCount As Integer = 0
        ' Counting down from the end, it removes the first entry whose GUID matches and exits, so
        ' duplicates further toward the front stay.
        For iCount = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(iCount).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(iCount)
                Exit Sub
            End If
        Next
    End Sub

#End Region

#Region "Hard Coded Code"

    ''' <summary>
    ''' Builds a new collection on the same DataManager and adds a GetClone copy of each member;
    ''' deleted items and query settings stay behind.
    ''' </summary>
    Public Function GetClone() As RefCustomerCollection
        Dim obj As New RefCustomerCollection(m_DataManager)
        For Each s As RefCustomer In Me
            obj.Add(s.GetClone)
        Next
        Return obj
    End Function

#End Region


End Class
