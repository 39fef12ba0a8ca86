' Keeps a bindable list of V_InvoicePickSheetReport items in step with the PosBeServiceClient
' supplied by the DataManager. Loading clears the list, fetches a DTO array either by query or by
' id, and turns each DTO into an item through NewV_InvoicePickSheetReport(False). Update sends the
' DTOs of changed, inserted and deleted items in one call. MergeDtos then folds the reply back in,
' matching by DtoGUID. Every service method needs the DataManager passed to the constructor.
Imports System
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_InvoicePickSheetReportCollection
    Inherits BindingListView(Of V_InvoicePickSheetReport)

    ''' <summary>
    ''' One helper lives as long as the collection, so criteria set through Query carry over between
    ''' LoadDataUsingQuery calls.
    ''' </summary>
    Private m_QueryHelper As V_InvoicePickSheetReportQueryHelper = New V_InvoicePickSheetReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, yet the load and update methods read it, so those need the
    ''' constructor that takes a DataManager.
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
    ''' Called by the base list's AddNew; it uses the defaulted path, so such items get a fresh
    ''' GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InvoicePickSheetReport()
    End Function

    Public Function NewV_InvoicePickSheetReport() As V_InvoicePickSheetReport
        Return NewV_InvoicePickSheetReport(True)
    End Function

    ''' <summary>
    ''' True is for brand-new items, giving them a new DtoGUID and defaults. False skips both, for
    ''' items about to be filled from a DTO. Either way the item is linked to this list and appended
    ''' before it is returned, so callers must not Add it again.
    ''' </summary>
    Public Function NewV_InvoicePickSheetReport(ByVal LoadDefaults As Boolean) As V_InvoicePickSheetReport
        Dim newItem As V_InvoicePickSheetReport = New V_InvoicePickSheetReport()
        newItem.ParentList = Me
        If (LoadDefaults) Then
            newItem.DtoGUID = System.Guid.NewGuid()
            newItem.LoadDefaults()
        End If
        Add(newItem)
        Return newItem
    End Function

    Public ReadOnly Property Query() As V_InvoicePickSheetReportQueryHelper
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
        ' The list is cleared before the call, so if the service throws, the exception propagates
        ' and the list is left empty.
        ClearItems()
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dtos As dtoV_InvoicePickSheetReport() = Nothing
        Try
            dtos = ws.GetV_InvoicePickSheetReports(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        Dim dto As dtoV_InvoicePickSheetReport
        For Each dto In dtos
            NewV_InvoicePickSheetReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        ClearItems()
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dtos As dtoV_InvoicePickSheetReport() = Nothing
        Try
            ' Convert.ToInt32 rounds ties to even (2.5 gives 2, 3.5 gives 4) and throws
            ' OverflowException outside the Int32 range.
            dtos = ws.GetV_InvoicePickSheetReportWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        Dim dto As dtoV_InvoicePickSheetReport
        For Each dto In dtos
            NewV_InvoicePickSheetReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtosS As List(Of dtoV_InvoicePickSheetReport) = New List(Of dtoV_InvoicePickSheetReport)()
        ' Unchanged items are left out of the request, and deleted items travel in the same array.
        dtosS.AddRange((From s As V_InvoicePickSheetReport In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        dtosS.AddRange((From dBo As V_InvoicePickSheetReport In DeletedItems Select dBo.GetDto()))
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim returnedDtos As PosCommon.dtoV_InvoicePickSheetReport() = Nothing
        Try
            returnedDtos = ws.UpdateV_InvoicePickSheetReports(dtosS.ToArray(), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        MergeDtos(returnedDtos)
    End Sub

    Public Sub MergeDtos(dtoList As dtoV_InvoicePickSheetReport())
        Dim dto As dtoV_InvoicePickSheetReport
        For Each dto In dtoList
            With dto
                ' A deleted DTO only drops its GUID's entry from DeletedItems. Any other DTO
                ' refreshes the live item with that GUID, or becomes a new appended item if there
                ' is none.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InvoicePickSheetReport
        Dim matches = (From s As V_InvoicePickSheetReport In Me Where s.DtoGUID = g Select s)

        Dim Result As V_InvoicePickSheetReport = Nothing
        ' The query is never Nothing. With duplicate GUIDs the first item in list order wins, and
        ' with no match a new undefaulted item is appended, so a lookup can grow the list.
        If matches IsNot Nothing AndAlso matches.Count > 0 Then
            Result = matches(0)
        Else
            Result = NewV_InvoicePickSheetReport(False)
        End If
        Return Result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        Dim i As Integer
        ' Walks from the end and returns at the first hit, so only the last duplicate is removed;
        ' no hit changes nothing.
        For i = (DeletedItems.Count - 1) To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_InvoicePickSheetReportCollection
        ' The copy shares this DataManager but starts with a fresh query helper and an empty
        ' OrderbyField. Cloned items are added directly rather than through
        ' NewV_InvoicePickSheetReport.
        Dim newCollection As V_InvoicePickSheetReportCollection = New V_InvoicePickSheetReportCollection(m_DataManager)
        Dim V_InvoicePickSheetReport As V_InvoicePickSheetReport
        For Each V_InvoicePickSheetReport In Me
            newCollection.Add(V_InvoicePickSheetReport.GetClone())
        Next
        Return newCollection
    End Function

End Class
