Imports System.Collections.Generic
Imports GalriVik

'*************************************************************************************************
Public Class V_QBCustomerCollection
    Inherits BindingListView(Of V_QBCustomer)

#Region " Variable Declarations "
    Private m_QueryHelper As PosCommon.V_QBCustomerQueryHelper = New PosCommon.V_QBCustomerQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Remains Nothing when built with the parameterless constructor. Loading and updating
    ''' dereference it, so they need a DataManager.
    ''' </summary>
    Private m_DataManager As DataManager
#End Region

#Region " Constructor and support code "

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' A row added by data binding receives a new DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_QBCustomer()
    End Function

    Public Function NewV_QBCustomer() As V_QBCustomer
        Return NewV_QBCustomer(True)
    End Function

    ''' <summary>
    ''' The row is added to the list inside this method, so callers must not add it again. With
    ''' False, no GUID or defaults are set; that is meant for rows that a dto will fill.
    ''' </summary>
    Public Function NewV_QBCustomer(ByVal LoadDefaults As Boolean) As V_QBCustomer
        Dim Result As V_QBCustomer = New V_QBCustomer
        Result.ParentList = Me
        If LoadDefaults Then
            Result.DtoGUID = Guid.NewGuid()
            Result.LoadDefaults()
        End If
        Add(Result)
        Return Result
    End Function

#End Region

#Region " Public Methods and Properties"

    Public ReadOnly Property Query() As PosCommon.V_QBCustomerQueryHelper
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

    ''' <summary>
    ''' Load the collection using the internal dataquery.
    ''' Query will consist of the defined Field / Value commands
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        'Make sure the collection is empty
        Me.ClearItems()

        'Load the dtos
        'Create data service client and use it to load the data
        Dim dtoList As PosCommon.dtoV_QBCustomer() = Nothing

        ' A present embedded service is used in place of the remote client. Its result is
        ' converted with ToArray; the remote call already returns an array.
        Dim edsService As EmitterDataService = m_DataManager.EmitterDataService

        If edsService IsNot Nothing Then
            dtoList = edsService.GetV_QBCustomers(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            ' The Using block disposes the client after this single call.
            Using dataService As PosBeServiceClient = m_DataManager.DataService
                dtoList = dataService.GetV_QBCustomers(Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If

        'Load the collection from the returned SLDto's
        For Each nextDto As PosCommon.dtoV_QBCustomer In dtoList
            'Create a new V_QBCustomer object
            Dim nextV_QBCustomer As V_QBCustomer = Me.NewV_QBCustomer(False)
            nextV_QBCustomer.LoadDataFromDto(nextDto)
        Next

    End Sub

    ''' <summary>
    ''' Load the collection using the id passed in.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        'Make sure the collection is empty
        Me.ClearItems()

        'Load the dtos
        'Create data service client and use it to load the data
        Dim dtoList As PosCommon.dtoV_QBCustomer() = Nothing

        Dim edsService As EmitterDataService = m_DataManager.EmitterDataService

        If edsService IsNot Nothing Then
            dtoList = edsService.GetV_QBCustomerWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Using dataService As PosBeServiceClient = m_DataManager.DataService
                dtoList = dataService.GetV_QBCustomerWithDetails(Id, m_DataManager.UserAuth)
            End Using
        End If

        'Load the collection from the returned SLDto's
        For Each nextDto As PosCommon.dtoV_QBCustomer In dtoList
            'Create a new V_QBCustomer object
            Dim nextV_QBCustomer As V_QBCustomer = Me.NewV_QBCustomer(False)
            nextV_QBCustomer.LoadDataFromDto(nextDto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_QBCustomer)
        ' Only changed or inserted rows and pending deletions are sent. Or reads both flags for
        ' each row. An empty array is still sent when nothing changed.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        'Create data service client and use it to update the data
        Dim results() As PosCommon.dtoV_QBCustomer
        Dim edsService As EmitterDataService = m_DataManager.EmitterDataService

        If edsService IsNot Nothing Then
            results = edsService.UpdateV_QBCustomers(dtoList.ToArray, m_DataManager.UserAuth).ToArray()
        Else
            Dim dataService As PosBeServiceClient = m_DataManager.DataService
            Try
                results = dataService.UpdateV_QBCustomers(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                dataService.Close()
            End Try
        End If

        'Merge the updated records
        MergeDtos(results)
    End Sub

    ''' <summary>
    ''' Each result is matched by DtoGUID. A deleted dto removes its pending deletion; any other dto
    ''' refreshes the matching row or appends a new one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_QBCustomer)
        'apply changes from the database
        For Each dto As PosCommon.dtoV_QBCustomer In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    'Make a dbo and put it in the collection
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_QBCustomer
        Dim returnDbo As V_QBCustomer = Nothing
        ' This is a deferred query, so Count and ElementAtOrDefault each scan the list. When GUIDs
        ' repeat, the earliest row is returned.
        Dim returnCollection As IEnumerable(Of V_QBCustomer) = (From s As V_QBCustomer In Me Where s.DtoGUID = g Select s)
        If returnCollection IsNot Nothing AndAlso returnCollection.Count > 0 Then
            returnDbo = returnCollection.ElementAtOrDefault(0)
        Else
            returnDbo = NewV_QBCustomer(False)
        End If
        Return returnDbo
    End Function

    ''' <summary>
    ''' Scanning from the end removes the highest-index match; earlier entries with the same GUID
    ''' remain.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'Remove the first one that matches.  
        '   We do it this way because we look backwards to avoid index issues
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Return a cloned (detached) collection of dbos of the same type.
    '''   All items will be marked as new
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetClone() As V_QBCustomerCollection
        'Create a new collection
        Dim Result As V_QBCustomerCollection = New V_QBCustomerCollection(m_DataManager)

        For Each nextV_QBCustomer As V_QBCustomer In Me
            ' Clones go in through Add rather than NewV_QBCustomer, so this method leaves their
            ' ParentList unset.
            Result.Add(nextV_QBCustomer.GetClone)
        Next

        Return Result
    End Function

#End Region

End Class
'*************************************************************************************************
