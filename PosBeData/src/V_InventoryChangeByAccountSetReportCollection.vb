''' <summary>
''' Mirrors a list of V_InventoryChangeByAccountSetReport rows held by a remote data service, for
''' binding to controls. LoadDataUsingQuery empties the list and refills it from DTOs returned for
''' Query's DataQuery. Update collects DTOs for rows that are changed, inserted or deleted, submits
''' them, and merges the reply back by DtoGUID through MergeDtos. The EmitterDataService is
''' preferred when present; otherwise a PosBeServiceClient is opened per call and closed in Finally.
''' </summary>
Public Class V_InventoryChangeByAccountSetReportCollection
    Inherits GalriVik.BindingListView(Of V_InventoryChangeByAccountSetReport)
    Private m_QueryHelper As New PosCommon.V_InventoryChangeByAccountSetReportQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Read directly rather than through the property, so the constructor taking a DataManager must
    ''' be used before loading or updating.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()

    End Sub

    Public Overloads ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Rows added through data binding take the defaulting path, so each gets its own new DtoGUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryChangeByAccountSetReport()
    End Function

    Public Function NewV_InventoryChangeByAccountSetReport() As V_InventoryChangeByAccountSetReport
        Return NewV_InventoryChangeByAccountSetReport(True)
    End Function

    ''' <summary>
    ''' Every row is appended and linked back through ParentList. Only rows created with
    ''' LoadDefaults True receive a new DtoGUID and run LoadDefaults.
    ''' </summary>
    Public Function NewV_InventoryChangeByAccountSetReport(ByVal LoadDefaults As Boolean) As V_InventoryChangeByAccountSetReport
        Dim item As New V_InventoryChangeByAccountSetReport()

        item.ParentList = Me
        If LoadDefaults = True Then
            item.DtoGUID = Guid.NewGuid
            item.LoadDefaults()
        End If

        Add(item)
        Return item
    End Function

    Public ReadOnly Property Query() As PosCommon.V_InventoryChangeByAccountSetReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Set(value As String)
            m_OrderByField = value
        End Set
        Get
            Return m_OrderByField
        End Get
    End Property

    Public Sub LoadDataUsingQuery()
        Dim dList As PosCommon.dtoV_InventoryChangeByAccountSetReport()
        ' Existing rows are cleared before the fetch, so edits made before a reload are lost.
        Me.ClearItems()

        Dim emdsvc = m_DataManager.EmitterDataService
        If (emdsvc IsNot Nothing) Then
            dList = emdsvc.GetV_InventoryChangeByAccountSetReports(CType(Query, PosCommon.V_InventoryChangeByAccountSetReportQueryHelper).DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dList = svc.GetV_InventoryChangeByAccountSetReports(CType(Query, PosCommon.V_InventoryChangeByAccountSetReportQueryHelper).DataQuery, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If


        ' Each DTO becomes an undefaulted row, which LoadDataFromDto then fills.
        For Each d As PosCommon.dtoV_InventoryChangeByAccountSetReport In dList
            Me.NewV_InventoryChangeByAccountSetReport(False).LoadDataFromDto(d)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dList As New List(Of PosCommon.dtoV_InventoryChangeByAccountSetReport)
        ' A row is sent only when HasChanges or IsInserted is true; entries in DeletedItems are
        ' always sent.
        dList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim dtoList As PosCommon.dtoV_InventoryChangeByAccountSetReport()

        Dim emdsvc = m_DataManager.EmitterDataService
        If (emdsvc IsNot Nothing) Then
            dtoList = emdsvc.UpdateV_InventoryChangeByAccountSetReports(dList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svc.UpdateV_InventoryChangeByAccountSetReports(dList.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        ' The service's reply, not the sent list, decides which rows are refreshed, added or taken
        ' out of DeletedItems.
        MergeDtos(dtoList)

    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_InventoryChangeByAccountSetReport)

        For Each dto As PosCommon.dtoV_InventoryChangeByAccountSetReport In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub


    ''' <summary>
    ''' Returns the first row whose DtoGUID equals g. With no match it appends a new undefaulted
    ''' row, which the caller must fill, as MergeDtos does.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_InventoryChangeByAccountSetReport
        Dim item As V_InventoryChangeByAccountSetReport = Nothing

        Dim itemlist = From s In Me Where s.DtoGUID = g Select s

        If itemlist IsNot Nothing AndAlso itemlist.Count > 0 Then
            item = itemlist(0)
        Else
            item = NewV_InventoryChangeByAccountSetReport(False)
        End If

        Return item
    End Function

    ''' <summary>
    ''' Only the last matching entry in DeletedItems is removed, since the loop exits on its first
    ''' hit from the end.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim dBo As V_InventoryChangeByAccountSetReport = Me.DeletedItems(i)
            If dBo.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares m_DataManager but starts with a fresh Query, an empty OrderbyField and no
    ''' deleted items.
    ''' </summary>
    Public Function GetClone() As V_InventoryChangeByAccountSetReportCollection
        Dim fle As New V_InventoryChangeByAccountSetReportCollection(m_DataManager)
        For Each item As V_InventoryChangeByAccountSetReport In Me
            fle.Add(item.GetClone())
        Next

        Return fle
    End Function


End Class
