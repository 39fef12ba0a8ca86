Imports System.Collections.Generic
Imports GalriVik

'*************************************************************************************************
Public Class V_PunchesListReportCollection
    Inherits BindingListView(Of V_PunchesListReport)

#Region " Variable Declarations "
    Private m_QueryHelper As PosCommon.V_PunchesListReportQueryHelper = New PosCommon.V_PunchesListReportQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' The parameterless constructor leaves this Nothing. Loading and updating both dereference it,
    ''' so those calls need the constructor that takes a DataManager.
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
    ''' A row added through data binding gets a fresh DtoGUID and defaults, the same as with
    ''' NewV_PunchesListReport().
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_PunchesListReport()
    End Function

    Public Function NewV_PunchesListReport() As V_PunchesListReport
        Return NewV_PunchesListReport(True)
    End Function

    ''' <summary>
    ''' Every row made here is already in the list and linked back through ParentList, so callers
    ''' must not Add it again. Pass False for rows about to be filled from a dto; no GUID or
    ''' defaults are set then.
    ''' </summary>
    Public Function NewV_PunchesListReport(ByVal LoadDefaults As Boolean) As V_PunchesListReport
        Dim Result As V_PunchesListReport = New V_PunchesListReport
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

    Public ReadOnly Property Query() As PosCommon.V_PunchesListReportQueryHelper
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
        Dim dtoList As PosCommon.dtoV_PunchesListReport() = Nothing

        ' When an embedded service is present it is used instead of the remote client. Its result
        ' needs ToArray, while the remote call already returns an array.
        Dim edsService As EmitterDataService = m_DataManager.EmitterDataService

        If edsService IsNot Nothing Then
            dtoList = edsService.GetV_PunchesListReports(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            ' The Using block disposes the client after this single call.
            Using dataService As PosBeServiceClient = m_DataManager.DataService
                dtoList = dataService.GetV_PunchesListReports(Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If

        'Load the collection from the returned SLDto's
        For Each nextDto As PosCommon.dtoV_PunchesListReport In dtoList
            'Create a new V_PunchesListReport object
            Dim nextV_PunchesListReport As V_PunchesListReport = Me.NewV_PunchesListReport(False)
            nextV_PunchesListReport.LoadDataFromDto(nextDto)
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
        Dim dtoList As PosCommon.dtoV_PunchesListReport() = Nothing

        Dim edsService As EmitterDataService = m_DataManager.EmitterDataService

        If edsService IsNot Nothing Then
            dtoList = edsService.GetV_PunchesListReportWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Using dataService As PosBeServiceClient = m_DataManager.DataService
                dtoList = dataService.GetV_PunchesListReportWithDetails(Id, m_DataManager.UserAuth)
            End Using
        End If

        'Load the collection from the returned SLDto's
        For Each nextDto As PosCommon.dtoV_PunchesListReport In dtoList
            'Create a new V_PunchesListReport object
            Dim nextV_PunchesListReport As V_PunchesListReport = Me.NewV_PunchesListReport(False)
            nextV_PunchesListReport.LoadDataFromDto(nextDto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_PunchesListReport)
        ' Only changed or inserted rows, plus the rows held in DeletedItems, are sent; unchanged
        ' rows are left out. Or, not OrElse, so both flags are read for every row. With nothing
        ' pending, an empty array still goes to the service.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        'Create data service client and use it to update the data
        Dim results() As PosCommon.dtoV_PunchesListReport
        Dim edsService As EmitterDataService = m_DataManager.EmitterDataService

        If edsService IsNot Nothing Then
            results = edsService.UpdateV_PunchesListReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray()
        Else
            Dim dataService As PosBeServiceClient = m_DataManager.DataService
            Try
                results = dataService.UpdateV_PunchesListReports(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                dataService.Close()
            End Try
        End If

        'Merge the updated records
        MergeDtos(results)
    End Sub

    ''' <summary>
    ''' Results are matched by DtoGUID. A deleted dto clears its pending deletion entry; any other
    ''' dto refreshes the matching row, or appends a new row when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_PunchesListReport)
        'apply changes from the database
        For Each dto As PosCommon.dtoV_PunchesListReport In dtoList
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
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_PunchesListReport
        Dim returnDbo As V_PunchesListReport = Nothing
        ' The query is deferred, so Count and ElementAtOrDefault each scan the list again. If
        ' GUIDs repeat, the earliest row is the one updated.
        Dim returnCollection As IEnumerable(Of V_PunchesListReport) = (From s As V_PunchesListReport In Me Where s.DtoGUID = g Select s)
        If returnCollection IsNot Nothing AndAlso returnCollection.Count > 0 Then
            returnDbo = returnCollection.ElementAtOrDefault(0)
        Else
            returnDbo = NewV_PunchesListReport(False)
        End If
        Return returnDbo
    End Function

    ''' <summary>
    ''' Because the scan starts at the end, the highest-index match is removed. Other entries with
    ''' the same GUID stay in DeletedItems.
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
    Public Function GetClone() As V_PunchesListReportCollection
        'Create a new collection
        Dim Result As V_PunchesListReportCollection = New V_PunchesListReportCollection(m_DataManager)

        For Each nextV_PunchesListReport As V_PunchesListReport In Me
            ' Clones are added with Add rather than through NewV_PunchesListReport, so this method
            ' does not set their ParentList.
            Result.Add(nextV_PunchesListReport.GetClone)
        Next

        Return Result
    End Function

#End Region

End Class
'*************************************************************************************************
