' Keeps a bindable list of customer payment balance report rows in step with a data service
' reached through a DataManager. LoadDataUsingQuery and LoadDataWithDetails clear the list and
' rebuild it from the service's DTOs. Update sends rows that are changed, inserted or pending
' deletion, then merges the service's reply back by DTO GUID. Each service call first checks for
' an EmitterDataService on the DataManager and falls back to a DataService proxy that is closed in
' a Finally block. Rows created locally get a new GUID so the reply can be matched to them.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_CustomerPaymentBalanceReportCollection
    Inherits BindingListView(Of V_CustomerPaymentBalanceReport)

    ''' <summary>
    ''' Its DataQuery is what LoadDataUsingQuery sends, so set query conditions here before loading.
    ''' </summary>
    Private m_QueryHelper As New V_CustomerPaymentBalanceReportQueryHelper
    Public ReadOnly Property Query As V_CustomerPaymentBalanceReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Private m_OrderByField As String = ""
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' Set only by the constructor that takes a DataManager; the service calls below all go through
    ''' it.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Called by the binding list's AddNew, so rows added from a bound grid start with defaults and
    ''' their own GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustomerPaymentBalanceReport()
    End Function

    Public Function NewV_CustomerPaymentBalanceReport() As V_CustomerPaymentBalanceReport
        Return NewV_CustomerPaymentBalanceReport(True)
    End Function
    ''' <summary>
    ''' Add happens after ParentList is set and after any defaults are loaded, so the item is
    ''' complete when it joins the list. Passing False is for rows about to be filled from a DTO.
    ''' </summary>
    Public Function NewV_CustomerPaymentBalanceReport(LoadDefaults As Boolean) As V_CustomerPaymentBalanceReport
        Dim newItem As New V_CustomerPaymentBalanceReport
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid()
            newItem.LoadDefaults()
        End If
        Add(newItem)
        Return newItem
    End Function

    Public Sub LoadDataUsingQuery()
        ' ClearItems from the base class empties the visible list before the service call. If the
        ' call throws, the list is left empty.
        MyBase.ClearItems()

        Dim dtoData As dtoV_CustomerPaymentBalanceReport = Nothing
        Dim dtoDataList As dtoV_CustomerPaymentBalanceReport()
        If Me.m_DataManager.EmitterDataService IsNot Nothing Then
            dtoDataList = Me.m_DataManager.EmitterDataService.GetV_CustomerPaymentBalanceReports(Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            Try
                dtoDataList = svc.GetV_CustomerPaymentBalanceReports(Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each dtoData In dtoDataList
            NewV_CustomerPaymentBalanceReport(False).LoadDataFromDto(dtoData)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        MyBase.ClearItems()

        Dim dtoData As dtoV_CustomerPaymentBalanceReport = Nothing
        Dim dtoDataList As dtoV_CustomerPaymentBalanceReport()
        ' The emitter path returns a sequence that is turned into an array here. The proxy path
        ' returns an array directly.
        If Me.m_DataManager.EmitterDataService IsNot Nothing Then
            dtoDataList = Me.m_DataManager.EmitterDataService.GetV_CustomerPaymentBalanceReportWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            Try
                dtoDataList = svc.GetV_CustomerPaymentBalanceReportWithDetails(Id, Me.m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        ' Items are appended one per DTO, with their GUID and values taken from that DTO.
        For Each dtoData In dtoDataList
            NewV_CustomerPaymentBalanceReport(False).LoadDataFromDto(dtoData)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_CustomerPaymentBalanceReport)
        ' A row counts as pending when HasChanges or IsInserted is set. For example, 2 edited
        ' rows, 1 new row and 1 entry in DeletedItems send 4 DTOs.
        dtoList.AddRange(From s In Me Where (s.HasChanges = True Or s.IsInserted = True) Select s.GetDto())
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim dtoDataList As dtoV_CustomerPaymentBalanceReport()
        If Me.m_DataManager.EmitterDataService IsNot Nothing Then
            dtoDataList = Me.m_DataManager.EmitterDataService.UpdateV_CustomerPaymentBalanceReports(dtoList.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            Try
                dtoDataList = svc.UpdateV_CustomerPaymentBalanceReports(dtoList.ToArray, Me.m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        ' The reply replaces local state by GUID. Rows with nothing pending are not in it and stay
        ' as they were.
        MergeDtos(dtoDataList)
    End Sub

    ''' <summary>
    ''' A DTO flagged IsDeleted only clears the DeletedItems entry. Any other DTO updates the
    ''' matching row or adds a new one.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoV_CustomerPaymentBalanceReport())
        For Each dto In dtoList
            Select Case True
                Case dto.IsDeleted
                    RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Case Else
                    GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
            End Select
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_CustomerPaymentBalanceReport
        Dim crntItem As V_CustomerPaymentBalanceReport = Nothing
        ' The GUID query is run twice, once for Count and once for ElementAt. When GUIDs repeat,
        ' the first row in list order is chosen.
        Dim crntList = From s In Me Where s.DtoGUID = g Select s
        If crntList IsNot Nothing AndAlso crntList.Count > 0 Then
            crntItem = crntList.ElementAt(0)
        Else
            crntItem = NewV_CustomerPaymentBalanceReport(False)
        End If
        Return crntItem
    End Function
    ''' <summary>
    ''' Walks DeletedItems backwards and returns at the first hit. A GUID with no match leaves the
    ''' list unchanged.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each row is copied with its own GetClone. Query settings, OrderbyField and DeletedItems are
    ''' not carried into the new collection.
    ''' </summary>
    Public Function GetClone() As V_CustomerPaymentBalanceReportCollection
        Dim result As New V_CustomerPaymentBalanceReportCollection(m_DataManager)
        For Each itm In Me
            result.Add(itm.GetClone())
        Next
        Return result
    End Function
End Class
