' Keeps a bindable list of V_AuditVoidedSalesReport items that is loaded from and saved to a data
' service through a DataManager. LoadDataUsingQuery rebuilds the list from the DTOs returned for
' Query.DataQuery. Update sends the pending changes and passes the service's reply to MergeDtos,
' which matches DTOs to items by DtoGUID. Each call uses EmitterDataService when one is present;
' otherwise it uses DataService, which is closed afterwards.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon
Imports Emitter

Public Class V_AuditVoidedSalesReportCollection
    Inherits BindingListView(Of V_AuditVoidedSalesReport)
    Private m_QueryHelper As New V_AuditVoidedSalesReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' m_DataManager stays Nothing here, so LoadDataUsingQuery and Update need an instance built
    ''' with the DataManager constructor.
    ''' </summary>
    Public Sub New()
        ' Added for web project
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' AddNew on the binding list lands here, so rows added from a bound control get a fresh
    ''' DtoGUID and defaults and are already in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_AuditVoidedSalesReport()
    End Function

    Public Function NewV_AuditVoidedSalesReport() As V_AuditVoidedSalesReport
        Return Me.NewV_AuditVoidedSalesReport(True)
    End Function

    ''' <summary>
    ''' True gives the item a new DtoGUID that MergeDtos can match later. False skips the GUID and
    ''' defaults for items about to be filled from a DTO. In both cases the item is linked and
    ''' appended before it is returned.
    ''' </summary>
    Public Function NewV_AuditVoidedSalesReport(ByVal LoadDefaults As Boolean) As V_AuditVoidedSalesReport
        Dim newmember As New V_AuditVoidedSalesReport
        newmember.ParentList = Me
        If LoadDefaults Then
            newmember.DtoGUID = Guid.NewGuid()
            newmember.LoadDefaults() 'set defaults
        End If
        Me.Add(newmember)

        Return newmember
    End Function

    Public ReadOnly Property Query() As V_AuditVoidedSalesReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal value As String)
            Me.m_OrderByField = value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()
        ' The list is emptied first, so repeated loads replace the items rather than append to
        ' them.
        Me.ClearItems()
        Dim results() As dtoV_AuditVoidedSalesReport
        If m_DataManager.EmitterDataService IsNot Nothing Then
            Dim EmitterCompatibleResult = m_DataManager.EmitterDataService.GetV_AuditVoidedSalesReports(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            results = EmitterCompatibleResult.ToArray
        Else 'WebService 
            With m_DataManager.DataService
                ' Close is in Finally so the web service client is closed even when the call
                ' throws.
                Try
                    results = .GetV_AuditVoidedSalesReports(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        ' Each DTO becomes a new appended item without defaults, because LoadDataFromDto supplies
        ' its data.
        For Each result As dtoV_AuditVoidedSalesReport In results
            Dim newitem As V_AuditVoidedSalesReport = Me.NewV_AuditVoidedSalesReport(False)
            newitem.LoadDataFromDto(result)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim changeItems As New List(Of dtoV_AuditVoidedSalesReport)
        ' The request holds only the items flagged HasChanges or IsInserted, followed by every
        ' DeletedItems entry.
        changeItems.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
        changeItems.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim results() As dtoV_AuditVoidedSalesReport
        If m_DataManager.EmitterDataService IsNot Nothing Then
            Dim EmitterCompatibleResult = m_DataManager.EmitterDataService.UpdateV_AuditVoidedSalesReports(changeItems.ToArray, Me.m_DataManager.UserAuth)
            results = EmitterCompatibleResult.ToArray
        Else 'WebService 
            With m_DataManager.DataService
                Try
                    results = .UpdateV_AuditVoidedSalesReports(changeItems.ToArray, Me.m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        Me.MergeDtos(results)
    End Sub
    ''' <summary>
    ''' A DTO flagged IsDeleted only drops its entry from DeletedItems. Any other DTO refreshes the
    ''' live item with the same DtoGUID, or a newly appended item if none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_AuditVoidedSalesReport)
        For Each dto As dtoV_AuditVoidedSalesReport In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim itm As V_AuditVoidedSalesReport = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    itm.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' If several items share g, the first in list order is returned. On a miss an item without
    ''' defaults is appended, so a miss always grows the list.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_AuditVoidedSalesReport
        Dim result As V_AuditVoidedSalesReport = Nothing
        Dim searchResults = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
        If searchResults IsNot Nothing AndAlso searchResults.Count > 0 Then
            result = searchResults.ElementAtOrDefault(0)
        Else
            result = Me.NewV_AuditVoidedSalesReport(False)
        End If
        Return result
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'don't loop through the list directly because we are removing items as we go
        For i = DeletedItems.Count - 1 To 0 Step -1
            ' With three deleted entries, i takes 2, 1, 0, so if GUIDs repeat, the match nearest
            ' the end is the one removed.
            If DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For 'assume GUID are unique so we can stop as soon as we find one
            End If
        Next
    End Sub
    ''' <summary>
    ''' The copy shares the DataManager and gets each live item's GetClone through Add, not the
    ''' factory, so no GUIDs or defaults are assigned. DeletedItems are not copied.
    ''' </summary>
    Public Function GetClone() As V_AuditVoidedSalesReportCollection
        Dim result As New V_AuditVoidedSalesReportCollection(Me.m_DataManager)
        For Each itm As V_AuditVoidedSalesReport In Me
            result.Add(itm.GetClone)
        Next
        Return result
    End Function

End Class
