' Mirrors V_POItemsWithLocationsReport rows between a bindable list and the PosBeServiceClient
' from the DataManager. LoadDataUsingQuery clears the list and rebuilds it from the DTOs returned
' for the current Query, while CountDataUsingQuery returns only the matching row count. Update
' sends the DTOs of changed, inserted and deleted items in one call. MergeDtos matches the reply
' to local items by DtoGUID. All service work relies on the DataManager given at construction.
Imports System
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_POItemsWithLocationsReportCollection
    Inherits BindingListView(Of V_POItemsWithLocationsReport)

    ''' <summary>
    ''' Kept for the collection's lifetime, so filters set through Query apply to every later load
    ''' and count.
    ''' </summary>
    Private m_QueryHelper As V_POItemsWithLocationsReportQueryHelper = New V_POItemsWithLocationsReportQueryHelper
    ''' <summary>
    ''' Starts as "Location_Order_Nr" rather than empty; the property stores any string without
    ''' checks.
    ''' </summary>
    Private m_OrderByField As String = "Location_Order_Nr"
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Without a DataManager, loading, counting and updating cannot reach the service.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Base AddNew calls this, so new rows take the defaulted path with a fresh GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_POItemsWithLocationsReport()
    End Function

    Public Function NewV_POItemsWithLocationsReport() As V_POItemsWithLocationsReport
        Return NewV_POItemsWithLocationsReport(True)
    End Function

    ''' <summary>
    ''' With True the item gets a new DtoGUID and its defaults. With False it is left blank for
    ''' LoadDataFromDto. Both paths set ParentList and append the item before returning it.
    ''' </summary>
    Public Function NewV_POItemsWithLocationsReport(ByVal LoadDefaults As Boolean) As V_POItemsWithLocationsReport
        Dim newItem As V_POItemsWithLocationsReport = New V_POItemsWithLocationsReport()
        newItem.ParentList = Me
        If (LoadDefaults) Then
            newItem.DtoGUID = System.Guid.NewGuid()
            newItem.LoadDefaults()
        End If
        Add(newItem)
        Return newItem
    End Function

    Public ReadOnly Property Query() As V_POItemsWithLocationsReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Cleared before the request, so an exception from the service leaves the list empty.
        ClearItems()
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dtos As dtoV_POItemsWithLocationsReport() = Nothing
        Try
            dtos = ws.GetV_POItemsWithLocationsReports(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        Dim dto As dtoV_POItemsWithLocationsReport
        For Each dto In dtos
            NewV_POItemsWithLocationsReport(False).LoadDataFromDto(dto)
        Next
    End Sub


    Public Function CountDataUsingQuery() As Integer
        Dim rowCount As Integer
        ' Using disposes the client even if counting throws; no items are loaded or cleared.
        Using ws As PosBeServiceClient = m_DataManager.DataService
            rowCount = ws.CountV_POItemsWithLocationsReports(Query.DataQuery, m_DataManager.UserAuth)
        End Using
        Return rowCount
    End Function

    Public Overrides Sub Update()
        Dim dtosS As List(Of dtoV_POItemsWithLocationsReport) = New List(Of dtoV_POItemsWithLocationsReport)()
        ' Unchanged items are skipped, and deleted items are appended to the same request.
        dtosS.AddRange((From s As V_POItemsWithLocationsReport In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        dtosS.AddRange((From dBo As V_POItemsWithLocationsReport In DeletedItems Select dBo.GetDto()))
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim returnedDtos As PosCommon.dtoV_POItemsWithLocationsReport() = Nothing
        Try
            returnedDtos = ws.UpdateV_POItemsWithLocationsReports(dtosS.ToArray(), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        ' Folding the reply back updates or adds live items and drops confirmed deletions from
        ' DeletedItems.
        MergeDtos(returnedDtos)
    End Sub

    Public Sub MergeDtos(dtoList As dtoV_POItemsWithLocationsReport())
        Dim dto As dtoV_POItemsWithLocationsReport
        For Each dto In dtoList
            With dto
                ' A deleted DTO removes only its GUID's entry in DeletedItems. Any other DTO
                ' updates the matching live item, or a new one appended when none matches.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_POItemsWithLocationsReport
        Dim matches = (From s As V_POItemsWithLocationsReport In Me Where s.DtoGUID = g Select s)

        Dim Result As V_POItemsWithLocationsReport = Nothing
        ' Never Nothing; the first match in list order wins among duplicates, and a miss appends a
        ' new undefaulted item.
        If matches IsNot Nothing AndAlso matches.Count > 0 Then
            Result = matches(0)
        Else
            Result = NewV_POItemsWithLocationsReport(False)
        End If
        Return Result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        Dim i As Integer
        ' Runs from the end and returns after the first removal, so one entry goes at most.
        For i = (DeletedItems.Count - 1) To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_POItemsWithLocationsReportCollection
        ' The copy reuses the DataManager but starts with a new query helper and OrderbyField back
        ' at "Location_Order_Nr". Items are cloned and added directly.
        Dim newCollection As V_POItemsWithLocationsReportCollection = New V_POItemsWithLocationsReportCollection(m_DataManager)
        Dim V_POItemsWithLocationsReport As V_POItemsWithLocationsReport
        For Each V_POItemsWithLocationsReport In Me
            newCollection.Add(V_POItemsWithLocationsReport.GetClone())
        Next
        Return newCollection
    End Function

End Class
