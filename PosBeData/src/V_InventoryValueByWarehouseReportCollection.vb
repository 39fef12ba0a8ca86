' Holds a bindable list of V_InventoryValueByWarehouseReport rows and moves them to and from a
' data service through a DataManager. Callers set criteria on the Query helper, and
' LoadDataUsingQuery then replaces the list with the rows fetched for Query.DataQuery. Update
' sends changed, inserted and deleted rows in one call, then merges the returned DTOs back by
' GUID. Each service call prefers the DataManager's EmitterDataService; when that is Nothing, it
' uses a DataService client, which is closed even if the call throws.
Imports GalriVik

Public Class V_InventoryValueByWarehouseReportCollection
    Inherits BindingListView(Of V_InventoryValueByWarehouseReport)
    ''' <summary>
    ''' Query hands out this same instance, so criteria set on it are exactly what
    ''' LoadDataUsingQuery sends.
    ''' </summary>
    Dim m_QueryHelper As New PosCommon.V_InventoryValueByWarehouseReportQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Only the constructor that takes a DataManager sets this. After the parameterless constructor
    ''' it stays Nothing, and loading or updating then fails on first use.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        Me.m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' Rows added through data binding get a fresh GUID and defaults, because this calls the
    ''' overload with LoadDefaults True.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryValueByWarehouseReport()
    End Function
    Public Function NewV_InventoryValueByWarehouseReport() As V_InventoryValueByWarehouseReport
        Return NewV_InventoryValueByWarehouseReport(True)
    End Function
    ''' <summary>
    ''' With LoadDefaults False, no GUID or defaults are set here; each caller in this class fills
    ''' the row from a DTO right afterwards. The row joins the list before it is returned.
    ''' </summary>
    Public Function NewV_InventoryValueByWarehouseReport(ByVal LoadDefaults As Boolean) As V_InventoryValueByWarehouseReport
        Dim cntrl As V_InventoryValueByWarehouseReport = New V_InventoryValueByWarehouseReport
        cntrl.ParentList = Me
        If LoadDefaults = True Then
            cntrl.DtoGUID = Guid.NewGuid()
            cntrl.LoadDefaults()
        End If
        Me.Add(cntrl)
        Return cntrl
    End Function
    Public ReadOnly Property Query() As PosCommon.V_InventoryValueByWarehouseReportQueryHelper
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
        ' The list is emptied before the fetch, so if the service call throws, the collection is
        ' left empty.
        Me.ClearItems()

        Dim ds = m_DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_InventoryValueByWarehouseReport
        If ds IsNot Nothing Then
            dtos = ds.GetV_InventoryValueByWarehouseReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim client = m_DataManager.DataService
            Try
                dtos = client.GetV_InventoryValueByWarehouseReports(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        For Each x In dtos
            Me.NewV_InventoryValueByWarehouseReport(False).LoadDataFromDto(x)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_InventoryValueByWarehouseReport)
        ' Rows that are neither changed nor inserted are not sent, while every row in DeletedItems
        ' is sent as well.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim ds = m_DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_InventoryValueByWarehouseReport
        If ds IsNot Nothing Then
            dtos = ds.UpdateV_InventoryValueByWarehouseReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim client = m_DataManager.DataService
            Try
                dtos = client.UpdateV_InventoryValueByWarehouseReports(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        MergeDtos(dtos)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_InventoryValueByWarehouseReport)
        For Each x In dtoList
            With x
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(x)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_InventoryValueByWarehouseReport
        ' Example: if two rows share GUID G, the first in list order is returned. If no row has G,
        ' a new row without defaults is appended, so MergeDtos adds rows the service returns that
        ' the list did not hold.
        Dim x = (From s In Me Where s.DtoGUID = g Select s)
        If x IsNot Nothing AndAlso x.Count > 0 Then
            Return x(0)
        End If
        Return Me.NewV_InventoryValueByWarehouseReport(False)
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans from the end and stops at the first hit, so only the last deleted row with that
        ' GUID is dropped; no match leaves DeletedItems unchanged.
        For x = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(x).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(x)
                Return
            End If
        Next
    End Sub
    Public Function GetClone() As V_InventoryValueByWarehouseReportCollection
        ' Only current rows are cloned into the copy. Deleted rows, query criteria and
        ' OrderbyField start fresh in the new collection.
        Dim xList As New V_InventoryValueByWarehouseReportCollection(Me.m_DataManager)
        For Each obj In Me
            xList.Add(obj.GetClone())
        Next
        Return xList
    End Function
End Class
