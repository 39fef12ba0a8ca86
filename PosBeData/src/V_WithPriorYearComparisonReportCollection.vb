''' <summary>
''' Binds V_WithPriorYearComparisonReport objects to the DataManager's data service through one
''' query-driven load and one batched save. LoadDataUsingQuery clears the list and rebuilds it from
''' the DTOs fetched with the Query helper's criteria and the user's UserAuth. Update gathers
''' edited, inserted and deleted rows into one array, and MergeDtos applies the service's reply by
''' pairing DTOs with members through DtoGUID. Rows from the service are built without defaults;
''' rows added through AddNew get a new GUID and defaults.
''' </summary>
Public Class V_WithPriorYearComparisonReportCollection
    Inherits GalriVik.BindingListView(Of V_WithPriorYearComparisonReport)

    Private m_QueryHelper As New PosCommon.V_WithPriorYearComparisonReportQueryHelper

    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Load and Update read DataService and UserAuth from this DataManager, so it is required
    ''' before either runs.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        ' Routes the base list's add-new hook through the default path, so user-added rows carry a
        ' fresh GUID.
        Return NewV_WithPriorYearComparisonReport()
    End Function


    Public Function NewV_WithPriorYearComparisonReport() As V_WithPriorYearComparisonReport
        Return NewV_WithPriorYearComparisonReport(True)
    End Function

    Public Function NewV_WithPriorYearComparisonReport(ByVal LoadDefaults As Boolean) As V_WithPriorYearComparisonReport
        Dim iI = New V_WithPriorYearComparisonReport With {.ParentList = Me}
        If LoadDefaults Then
            ' A new GUID is what lets the reply to a later Update find this same object instead of
            ' creating another.
            iI.DtoGUID = Guid.NewGuid
            iI.LoadDefaults()
        End If
        Me.Add(iI)
        Return iI
    End Function

    Public ReadOnly Property Query() As PosCommon.V_WithPriorYearComparisonReportQueryHelper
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
        ' Clearing first means a repeated load replaces the contents rather than appending to
        ' them.
        Me.ClearItems()
        Dim iDs = m_DataManager.DataService
        Dim iDtos As PosCommon.dtoV_WithPriorYearComparisonReport() = Nothing
        Try
            iDtos =
               iDs.GetV_WithPriorYearComparisonReports(Query.DataQuery,
               m_DataManager.UserAuth)
        Finally
            ' The service is closed whether or not the fetch throws; an exception still propagates
            ' to the caller.
            iDs.Close()
        End Try
        For Each iDto In iDtos
            Me.NewV_WithPriorYearComparisonReport(False).LoadDataFromDto(iDto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList = New List(Of PosCommon.dtoV_WithPriorYearComparisonReport)
        dtoList.AddRange((From s In Me Where s.HasChanges Or
               s.IsInserted Select s.GetDto))
        ' Deleted rows come from DeletedItems, not from the visible list, and all of them are sent
        ' each time.
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim iDs = m_DataManager.DataService
        Dim iDtos As PosCommon.dtoV_WithPriorYearComparisonReport() = Nothing
        Try
            iDtos =
               iDs.UpdateV_WithPriorYearComparisonReports(dtoList.ToArray,
               m_DataManager.UserAuth)
        Finally
            iDs.Close()
        End Try
        MergeDtos(iDtos)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_WithPriorYearComparisonReport)
        For Each iDto In dtoList
            With iDto
                ' Example: a returned DTO flagged IsDeleted with GUID G drops G's entry from
                ' DeletedItems; an unflagged one overwrites the member with G or appends a new
                ' one.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(iDto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_WithPriorYearComparisonReport
        Dim iR As V_WithPriorYearComparisonReport = Nothing
        Dim iRs = (From s In Me Where s.DtoGUID = g Select s)
        ' The query is evaluated twice, once by Count and once by the index.
        If iRs IsNot Nothing AndAlso iRs.Count > 0 Then
            iR = iRs(0)
        Else
            iR = Me.NewV_WithPriorYearComparisonReport(False)
        End If
        Return iR
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backward and returns after the first hit, so at most one entry is removed per
        ' call.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_WithPriorYearComparisonReportCollection
        ' The copy shares this DataManager. Items are added with Add rather than the factory, so
        ' ParentList is not set here.
        Dim iNewList = New V_WithPriorYearComparisonReportCollection(m_DataManager)
        For Each iItem In Me
            iNewList.Add(iItem.GetClone)
        Next
        Return iNewList
    End Function

End Class
