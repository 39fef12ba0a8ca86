' Keeps a bindable list of V_VendorInvoiceReport records in step with a back end, using DtoGUID to
' pair local items with transfer objects. Both loading and updating prefer the DataManager's
' EmitterDataService when it is present. They fall back to a PosBeServiceClient, which is closed
' after each call. Load clears and rebuilds the list. Update sends changed, inserted and deleted
' items, then merges the returned DTOs, which remove settled deletions or refresh and add live
' items.
Imports GalriVik
Imports PosCommon
Imports System.Data.SqlDbType
Imports System.Collections.Generic
Imports System.Linq
Imports PosBeData.MultiTenantUtilities

Public Class V_VendorInvoiceReportCollection : Inherits BindingListView(Of V_VendorInvoiceReport)

    Private m_QueryHelper As New V_VendorInvoiceReportQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Supplies both possible back ends and the user credentials; the load and update methods
    ''' dereference it, so the constructor taking dm must be used.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        Me.New()
        Me.m_DataManager = dm
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Items the binding list creates by itself go through the defaulting path, so each one gets a
    ''' fresh GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_VendorInvoiceReport()
    End Function


    Public Function NewV_VendorInvoiceReport() As V_VendorInvoiceReport
        Return Me.NewV_VendorInvoiceReport(True)
    End Function

    ''' <summary>
    ''' When LoadDefaults is False, DtoGUID and the values are left for LoadDataFromDto to fill.
    ''' Either way the item is parented to this list and added to it.
    ''' </summary>
    Public Function NewV_VendorInvoiceReport(ByVal LoadDefaults As Boolean) As V_VendorInvoiceReport
        Dim obj As New V_VendorInvoiceReport
        obj.ParentList = Me

        If LoadDefaults Then
            obj.DtoGUID = Guid.NewGuid
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function
    Public ReadOnly Property Query() As V_VendorInvoiceReportQueryHelper
        Get
            Return Me.m_QueryHelper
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

    ''' <summary>
    ''' The list is emptied first, so a failing call leaves it empty rather than stale.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.Clear()
        Dim dtoList() As PosCommon.dtoV_VendorInvoiceReport
        Dim ews As EmitterDataService = m_DataManager.EmitterDataService
        ' The emitter's result is turned into an array so that both branches give the loop below
        ' the same shape.
        If Not ews Is Nothing Then
            dtoList = ews.GetV_VendorInvoiceReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ws.GetV_VendorInvoiceReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' Only the service client path needs closing, and Finally ensures that happens
                ' even when the call throws.
                ws.Close()
            End Try
        End If

        For Each Dto As PosCommon.dtoV_VendorInvoiceReport In dtoList
            Me.NewV_VendorInvoiceReport(False).LoadDataFromDto(Dto)
        Next
    End Sub
    ''' <summary>
    ''' The deleted items are included so the back end can act on removals; its reply is what clears
    ''' them locally.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_VendorInvoiceReport)
        dtoList.AddRange((From s As V_VendorInvoiceReport In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo As V_VendorInvoiceReport In Me.DeletedItems Select dBo.GetDto))
        Dim ews As EmitterDataService = m_DataManager.EmitterDataService
        Dim updatedDtos As PosCommon.dtoV_VendorInvoiceReport()
        ' The same emitter-first choice is made as when loading, so reads and writes go to the
        ' same back end.
        If Not ews Is Nothing Then
            updatedDtos = ews.UpdateV_VendorInvoiceReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                updatedDtos = ws.UpdateV_VendorInvoiceReports(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        'Merge updated Dtos back into Collection
        MergeDtos(updatedDtos)

    End Sub
    ''' <summary>
    ''' For each returned DTO, IsDeleted decides the path: drop the pending deletion with that GUID,
    ''' or load into the matching or a newly appended item.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_VendorInvoiceReport)

        For Each Dto As PosCommon.dtoV_VendorInvoiceReport In dtoList
            With Dto
                If .IsDeleted = True Then
                    'Remove the item from the Deleted Items collection
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(Dto)
                End If
            End With
        Next

    End Sub
    ''' <summary>
    ''' The first item whose DtoGUID equals g wins. For example, if no item has that GUID,
    ''' NewV_VendorInvoiceReport(False) appends a blank item for the caller to load.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_VendorInvoiceReport
        Dim retList As IEnumerable(Of V_VendorInvoiceReport)
        retList = (From s As V_VendorInvoiceReport In Me Where s.DtoGUID = g Select s)
        Dim retObj As V_VendorInvoiceReport = Nothing
        If Not retList Is Nothing AndAlso retList.Count > 0 Then
            retObj = retList(0)
        Else
            retObj = Me.NewV_VendorInvoiceReport(False)
        End If
        Return retObj
    End Function
    ''' <summary>
    ''' Walking backwards keeps the indexes valid while removing; only one entry per GUID is
    ''' removed.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For d As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(d).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(d)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a new list on the same DataManager, holding item clones; pending deletions are not
    ''' copied.
    ''' </summary>
    Public Function GetClone() As V_VendorInvoiceReportCollection
        Dim retCollection As New V_VendorInvoiceReportCollection(Me.m_DataManager)

        For Each obj As V_VendorInvoiceReport In Me
            retCollection.Add(obj.GetClone)
        Next

        Return retCollection
    End Function

End Class
