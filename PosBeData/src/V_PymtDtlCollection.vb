Imports System.Collections.Generic
Imports GalriVik

'*************************************************************************************************
Public Class V_PymtDtlCollection
    Inherits BindingListView(Of V_PymtDtl)

#Region " Variable Declarations "
    Private m_QueryHelper As PosCommon.V_PymtDtlQueryHelper = New PosCommon.V_PymtDtlQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Stays Nothing after the parameterless constructor. Load and Update calls dereference it and
    ''' need the constructor that takes a DataManager.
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
    ''' Rows created by data binding get a new DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_PymtDtl()
    End Function

    Public Function NewV_PymtDtl() As V_PymtDtl
        Return NewV_PymtDtl(True)
    End Function

    ''' <summary>
    ''' The new row is added to this list here, so callers must not add it a second time. False
    ''' skips the GUID and defaults for rows that a dto will fill.
    ''' </summary>
    Public Function NewV_PymtDtl(ByVal LoadDefaults As Boolean) As V_PymtDtl
        Dim Result As V_PymtDtl = New V_PymtDtl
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

    Public ReadOnly Property Query() As PosCommon.V_PymtDtlQueryHelper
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
        Dim dtoList As PosCommon.dtoV_PymtDtl() = Nothing

        ' An embedded service takes precedence over the remote client. Only its result needs
        ' converting with ToArray.
        Dim edsService As EmitterDataService = m_DataManager.EmitterDataService

        If edsService IsNot Nothing Then
            dtoList = edsService.GetV_PymtDtls(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            ' The client is disposed as soon as this one call returns.
            Using dataService As PosBeServiceClient = m_DataManager.DataService
                dtoList = dataService.GetV_PymtDtls(Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If

        'Load the collection from the returned SLDto's
        For Each nextDto As PosCommon.dtoV_PymtDtl In dtoList
            'Create a new V_PymtDtl object
            Dim nextV_PymtDtl As V_PymtDtl = Me.NewV_PymtDtl(False)
            nextV_PymtDtl.LoadDataFromDto(nextDto)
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
        Dim dtoList As PosCommon.dtoV_PymtDtl() = Nothing

        Dim edsService As EmitterDataService = m_DataManager.EmitterDataService

        If edsService IsNot Nothing Then
            dtoList = edsService.GetV_PymtDtlWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Using dataService As PosBeServiceClient = m_DataManager.DataService
                dtoList = dataService.GetV_PymtDtlWithDetails(Id, m_DataManager.UserAuth)
            End Using
        End If

        'Load the collection from the returned SLDto's
        For Each nextDto As PosCommon.dtoV_PymtDtl In dtoList
            'Create a new V_PymtDtl object
            Dim nextV_PymtDtl As V_PymtDtl = Me.NewV_PymtDtl(False)
            nextV_PymtDtl.LoadDataFromDto(nextDto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_PymtDtl)
        ' Only rows flagged changed or inserted, plus pending deletions, are sent. Or evaluates
        ' both flags on every row. An empty array is still sent when nothing is pending.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        'Create data service client and use it to update the data
        Dim results() As PosCommon.dtoV_PymtDtl
        Dim edsService As EmitterDataService = m_DataManager.EmitterDataService

        If edsService IsNot Nothing Then
            results = edsService.UpdateV_PymtDtls(dtoList.ToArray, m_DataManager.UserAuth).ToArray()
        Else
            Dim dataService As PosBeServiceClient = m_DataManager.DataService
            Try
                results = dataService.UpdateV_PymtDtls(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                dataService.Close()
            End Try
        End If

        'Merge the updated records
        MergeDtos(results)
    End Sub

    ''' <summary>
    ''' Matching is by DtoGUID. Deleted dtos drop their pending deletion entry; the rest update the
    ''' matching row or append a new one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_PymtDtl)
        'apply changes from the database
        For Each dto As PosCommon.dtoV_PymtDtl In dtoList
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
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_PymtDtl
        Dim returnDbo As V_PymtDtl = Nothing
        ' The query runs again for both Count and ElementAtOrDefault. With repeated GUIDs, the
        ' first row in list order wins.
        Dim returnCollection As IEnumerable(Of V_PymtDtl) = (From s As V_PymtDtl In Me Where s.DtoGUID = g Select s)
        If returnCollection IsNot Nothing AndAlso returnCollection.Count > 0 Then
            returnDbo = returnCollection.ElementAtOrDefault(0)
        Else
            returnDbo = NewV_PymtDtl(False)
        End If
        Return returnDbo
    End Function

    ''' <summary>
    ''' Scanning backwards means the last matching entry is removed and any earlier duplicates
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
    Public Function GetClone() As V_PymtDtlCollection
        'Create a new collection
        Dim Result As V_PymtDtlCollection = New V_PymtDtlCollection(m_DataManager)

        For Each nextV_PymtDtl As V_PymtDtl In Me
            ' Clones go in through Add, not NewV_PymtDtl, so ParentList is not assigned here.
            Result.Add(nextV_PymtDtl.GetClone)
        Next

        Return Result
    End Function

#End Region

End Class
'*************************************************************************************************
