' Binds a list of V_ItemsByWarehouseLocationReport rows to back-end data. It uses the
' DataManager's EmitterDataService if set, or else a PosBeServiceClient that is closed after every
' call. LoadDataUsingQuery replaces the contents with rows built from the DTOs matching
' Query.DataQuery. Update posts the edited, inserted and deleted rows and merges the returned DTOs
' by DtoGUID.
Imports System
Imports GalriVik

Public Class V_ItemsByWarehouseLocationReportCollection
    Inherits BindingListView(Of V_ItemsByWarehouseLocationReport)

    Private m_QueryHelper As PosCommon.V_ItemsByWarehouseLocationReportQueryHelper = New PosCommon.V_ItemsByWarehouseLocationReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' m_DataManager stays Nothing here, so loading or updating an instance built this way throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' New rows from the binding list's add-new path go through the defaults branch and so get a
    ''' fresh DtoGUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_ItemsByWarehouseLocationReport
    End Function

    Public Function NewV_ItemsByWarehouseLocationReport() As V_ItemsByWarehouseLocationReport
        Return Me.NewV_ItemsByWarehouseLocationReport(True)
    End Function

    Public Function NewV_ItemsByWarehouseLocationReport(ByVal LoadDefaults As Boolean) As V_ItemsByWarehouseLocationReport
        Dim itm As V_ItemsByWarehouseLocationReport = New V_ItemsByWarehouseLocationReport
        itm.ParentList = Me
        If LoadDefaults Then
            itm.DtoGUID = Guid.NewGuid()
            itm.LoadDefaults()
        End If
        Me.Add(itm)
        Return itm
    End Function

    ''' <summary>
    ''' Callers configure this helper before LoadDataUsingQuery, which sends its DataQuery to the
    ''' service.
    ''' </summary>
    Public ReadOnly Property Query As PosCommon.V_ItemsByWarehouseLocationReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()

        Me.ClearItems()
        Dim posDS As PosCommon.dtoV_ItemsByWarehouseLocationReport()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService

        If eds IsNot Nothing Then
            posDS = eds.GetV_ItemsByWarehouseLocationReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                posDS = ds.GetV_ItemsByWarehouseLocationReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        ' Each DTO becomes a row created without defaults and then filled from the DTO.
        For Each dto As PosCommon.dtoV_ItemsByWarehouseLocationReport In posDS
            Me.NewV_ItemsByWarehouseLocationReport(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()

        Dim UpdateList As New List(Of PosCommon.dtoV_ItemsByWarehouseLocationReport)
        ' Deleted rows follow the changed and inserted ones in the sent array; a row that is both
        ' changed and inserted appears once, since Or tests the two flags together.
        UpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted() Select s.GetDto)
        UpdateList.AddRange(From dBo In DeletedItems Select dBo.GetDto)

        Dim dtoList As PosCommon.dtoV_ItemsByWarehouseLocationReport()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService

        If eds IsNot Nothing Then
            dtoList = eds.UpdateV_ItemsByWarehouseLocationReports(UpdateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ds.UpdateV_ItemsByWarehouseLocationReports(UpdateList.ToArray, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        ' The reply, not the sent rows, decides the final state: each returned DTO is merged into
        ' the list by GUID.
        MergeDtos(dtoList)

    End Sub

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_ItemsByWarehouseLocationReport())

        For Each dto As PosCommon.dtoV_ItemsByWarehouseLocationReport In dtoList
            Dim tDto = dto
            ' Deleted DTOs only prune DeletedItems; they never add a row back.
            If tDto.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(tDto.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(tDto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_ItemsByWarehouseLocationReport

        Dim existingObject As V_ItemsByWarehouseLocationReport = Nothing
        ' A miss appends a row created without defaults, so the merge also adds rows for returned
        ' GUIDs not yet in the list.
        Dim ReturnValue As IEnumerable(Of V_ItemsByWarehouseLocationReport) = From s In Me Where s.DtoGUID = g Select s

        If ReturnValue IsNot Nothing AndAlso ReturnValue.Count > 0 Then
            existingObject = ReturnValue(0)
        Else
            existingObject = Me.NewV_ItemsByWarehouseLocationReport(False)
        End If

        Return existingObject
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

        ' Stops after removing the last matching entry, so an earlier entry with the same GUID
        ' stays in DeletedItems.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the present rows are cloned, each through its own GetClone. The copy shares the
    ''' DataManager but has a new query helper, an empty OrderbyField and no deleted items.
    ''' </summary>
    Public Function GetClone() As V_ItemsByWarehouseLocationReportCollection
        Dim clone As V_ItemsByWarehouseLocationReportCollection = New V_ItemsByWarehouseLocationReportCollection(m_DataManager)
        For Each s As V_ItemsByWarehouseLocationReport In Me
            clone.Add(s.GetClone)
        Next
        Return clone
    End Function
End Class
