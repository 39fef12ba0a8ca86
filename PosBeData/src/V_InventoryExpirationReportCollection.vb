' Holds V_InventoryExpirationReport items in a bindable list that is filled from, and saved back
' through, the DataManager's services. LoadDataUsingQuery replaces the contents with the DTOs
' matching the query helper's DataQuery. Update sends every pending change in one batch and
' reconciles the reply by DtoGUID through MergeDtos.
Imports GalriVik
Imports PosCommon
Imports System.Data.SqlClient

Public Class V_InventoryExpirationReportCollection
    Inherits BindingListView(Of V_InventoryExpirationReport)
    Private m_QueryHelper As New V_InventoryExpirationReportQueryHelper
    Private m_OrderByField As String = ""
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
    ''' Called by the base list's AddNew, for example when a bound grid adds a row. It takes the
    ''' defaults path, so the row gets a fresh DtoGUID and its default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryExpirationReport()
    End Function
    Public Function NewV_InventoryExpirationReport() As V_InventoryExpirationReport
        Return NewV_InventoryExpirationReport(True)
    End Function
    ''' <summary>
    ''' Passing False skips Guid.NewGuid and LoadDefaults. The loaders use this because
    ''' LoadDataFromDto fills the item right after it is added.
    ''' </summary>
    Public Function NewV_InventoryExpirationReport(LoadDefaults As Boolean) As V_InventoryExpirationReport
        Dim newItem As V_InventoryExpirationReport
        newItem = New V_InventoryExpirationReport
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)
        Return newItem
    End Function
    Public ReadOnly Property Query As V_InventoryExpirationReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()

        MyBase.ClearItems()

        ' The emitter service is tried first. Only when it is Nothing is a DataService proxy
        ' opened, and the Finally block closes it whether or not the fetch succeeds.
        Dim ds = m_DataManager.EmitterDataService
        Dim dtoList As dtoV_InventoryExpirationReport()
        If Not ds Is Nothing Then
            'this is an emitter service call
            dtoList = ds.GetV_InventoryExpirationReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim pds = m_DataManager.DataService
            Try
                dtoList = pds.GetV_InventoryExpirationReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                pds.Close()
            End Try
        End If
        ' Items are appended in the order the service returns the DTOs; an empty result leaves the
        ' list empty after ClearItems.
        For Each dto In dtoList
            Dim newV_InventoryExpirationReport As V_InventoryExpirationReport
            newV_InventoryExpirationReport = Me.NewV_InventoryExpirationReport(False)
            newV_InventoryExpirationReport.LoadDataFromDto(dto)
        Next dto

    End Sub

    Public Overrides Sub Update()

        ' Uses Or, so an item counts as pending if it is either changed or inserted. Deleted
        ' items' DTOs follow in the same array.
        Dim UpdateList As New List(Of dtoV_InventoryExpirationReport)
        UpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        UpdateList.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)

        Dim ds = m_DataManager.EmitterDataService
        Dim updatedList As dtoV_InventoryExpirationReport()
        If Not ds Is Nothing Then
            'this is an emitter service call
            updatedList = ds.UpdateV_InventoryExpirationReports(UpdateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim pds = m_DataManager.DataService
            Try
                updatedList = pds.UpdateV_InventoryExpirationReports(UpdateList.ToArray, m_DataManager.UserAuth)
            Finally
                pds.Close()
            End Try
        End If
        MergeDtos(updatedList)
    End Sub
    Public Sub MergeDtos(dtoList As dtoV_InventoryExpirationReport())
        For Each dto In dtoList
            With dto
                ' A DTO flagged IsDeleted only drops its entry from DeletedItems. Any other DTO
                ' refreshes the item with the same DtoGUID, or adds one.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next dto
    End Sub
    ''' <summary>
    ''' With duplicate GUIDs only the first item in list order is returned. With none, an item
    ''' without defaults is appended, and the caller then loads it.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryExpirationReport
        Dim querymember = (From s In Me Where s.DtoGUID = g Select s)
        Dim m As V_InventoryExpirationReport = Nothing
        If Not querymember Is Nothing AndAlso querymember.Count > 0 Then
            m = querymember(0)
        Else
            m = Me.NewV_InventoryExpirationReport(False)
        End If
        Return m
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Items are cloned one by one through GetClone, and the copy shares this list's DataManager.
    ''' </summary>
    Public Function GetClone() As V_InventoryExpirationReportCollection

        Dim retColl As V_InventoryExpirationReportCollection = New V_InventoryExpirationReportCollection(m_DataManager)

        For Each oa In Me
            retColl.Add(oa.GetClone)
        Next

        Return retColl

    End Function
End Class
