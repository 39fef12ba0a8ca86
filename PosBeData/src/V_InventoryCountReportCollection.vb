' Keeps a bindable list of V_InventoryCountReport items in step with a data service. Loading
' clears the list and rebuilds it from DTOs, fetched either with the query helper's DataQuery or
' by an Id. Update sends changed, inserted and deleted items back and merges the returned DTOs
' into the list by DtoGUID. Every call goes through the DataManager given to the constructor: its
' EmitterDataService is used when present, and otherwise DataService is used and then closed.
Imports GalriVik
Imports PosCommon
Imports System.Data.SqlClient

Public Class V_InventoryCountReportCollection
    Inherits BindingListView(Of V_InventoryCountReport)
    Private m_QueryHelper As New V_InventoryCountReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so loading and Update need an instance built with the
    ''' DataManager overload.
    ''' </summary>
    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryCountReport()
    End Function
    Public Function NewV_InventoryCountReport() As V_InventoryCountReport
        Return NewV_InventoryCountReport(True)
    End Function
    ''' <summary>
    ''' The item is linked to this list and added before it is returned, so the load and merge paths
    ''' fill an item that is already a member. With LoadDefaults False no DtoGUID is generated and
    ''' no defaults are set, which leaves both to come from the DTO.
    ''' </summary>
    Public Function NewV_InventoryCountReport(LoadDefaults As Boolean) As V_InventoryCountReport
        Dim newItem As V_InventoryCountReport
        newItem = New V_InventoryCountReport
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)
        Return newItem
    End Function
    Public ReadOnly Property Query As V_InventoryCountReportQueryHelper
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

        ' An emitter service, when present, takes priority. Otherwise a DataService proxy serves
        ' this one call and is closed in the Finally block, even if the call throws.
        Dim ds = m_DataManager.EmitterDataService
        Dim dtoList As dtoV_InventoryCountReport()
        If Not ds Is Nothing Then
            'this is an emitter service call
            dtoList = ds.GetV_InventoryCountReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim pds = m_DataManager.DataService
            Try
                dtoList = pds.GetV_InventoryCountReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                pds.Close()
            End Try
        End If
        For Each dto In dtoList
            Dim newV_InventoryCountReport As V_InventoryCountReport
            newV_InventoryCountReport = Me.NewV_InventoryCountReport(False)
            newV_InventoryCountReport.LoadDataFromDto(dto)
        Next dto

    End Sub

    ''' <summary>
    ''' Follows the same clear-and-rebuild steps as LoadDataUsingQuery, but the service selects by
    ''' Id and may return any number of DTOs, each becoming one item.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        MyBase.ClearItems()

        Dim ds = m_DataManager.EmitterDataService
        Dim dtoList As dtoV_InventoryCountReport()
        If Not ds Is Nothing Then
            'this is an emitter service call
            dtoList = ds.GetV_InventoryCountReportWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim pds = m_DataManager.DataService
            Try
                dtoList = pds.GetV_InventoryCountReportWithDetails(Id, m_DataManager.UserAuth)
            Finally
                pds.Close()
            End Try
        End If
        For Each dto In dtoList
            Dim newV_InventoryCountReport As V_InventoryCountReport
            newV_InventoryCountReport = Me.NewV_InventoryCountReport(False)
            newV_InventoryCountReport.LoadDataFromDto(dto)
        Next dto
    End Sub
    Public Overrides Sub Update()

        ' Builds one batch, so a single service call carries inserts, updates and deletes: first
        ' the items that changed or are new, then the DTOs of the base list's DeletedItems.
        Dim UpdateList As New List(Of dtoV_InventoryCountReport)
        UpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        UpdateList.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)

        Dim ds = m_DataManager.EmitterDataService
        Dim updatedList As dtoV_InventoryCountReport()
        If Not ds Is Nothing Then
            'this is an emitter service call
            updatedList = ds.UpdateV_InventoryCountReports(UpdateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim pds = m_DataManager.DataService
            Try
                updatedList = pds.UpdateV_InventoryCountReports(UpdateList.ToArray, m_DataManager.UserAuth)
            Finally
                pds.Close()
            End Try
        End If
        MergeDtos(updatedList)
    End Sub
    Public Sub MergeDtos(dtoList As dtoV_InventoryCountReport())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' For example, a returned DTO whose DtoGUID equals that of a newly inserted
                    ' item reloads that item in place. A GUID that no item holds appends a new
                    ' item.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next dto
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryCountReport
        Dim querymember = (From s In Me Where s.DtoGUID = g Select s)
        Dim m As V_InventoryCountReport = Nothing
        If Not querymember Is Nothing AndAlso querymember.Count > 0 Then
            m = querymember(0)
        Else
            m = Me.NewV_InventoryCountReport(False)
        End If
        Return m
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks DeletedItems from the end and removes only the first match it meets, which is the
        ' last entry with that GUID. With no match, nothing is removed.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next i
    End Sub
    ''' <summary>
    ''' The copy shares this list's DataManager and holds each item's GetClone result. It starts
    ''' with a fresh query helper and an empty OrderbyField.
    ''' </summary>
    Public Function GetClone() As V_InventoryCountReportCollection

        Dim retColl As V_InventoryCountReportCollection = New V_InventoryCountReportCollection(m_DataManager)

        For Each oa In Me
            retColl.Add(oa.GetClone)
        Next

        Return retColl

    End Function
End Class
