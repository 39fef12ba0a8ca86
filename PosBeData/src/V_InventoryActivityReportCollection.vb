''' <summary>
''' Holds a bindable list of inventory activity report rows that are loaded and saved through the
''' DataManager. Both LoadDataUsingQuery and Update prefer the EmitterDataService when the
''' DataManager has one, and fall back to the PosBeServiceClient otherwise. Loading rebuilds the
''' list from the returned DTOs. Updating sends changed, inserted and deleted rows and merges the
''' reply by DtoGUID, keeping existing row objects where the GUID matches. A DataManager must come
''' through the constructor; the serialization constructor leaves it unset, and loading or updating
''' then fails.
''' </summary>
Public Class V_InventoryActivityReportCollection
    Inherits GalriVik.BindingListView(Of V_InventoryActivityReport)

    Private m_QueryHelper As New PosCommon.V_InventoryActivityReportQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
        'Called by .net serialization.
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' New rows requested through binding go through the defaults path, getting a fresh DtoGUID
    ''' before LoadDefaults runs.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryActivityReport()
    End Function

    Public Function NewV_InventoryActivityReport() As V_InventoryActivityReport
        Return NewV_InventoryActivityReport(True)
    End Function

    ''' <summary>
    ''' The GUID is assigned before LoadDefaults, so defaults can see it; with False the caller is
    ''' expected to load a DTO that supplies the GUID.
    ''' </summary>
    Public Function NewV_InventoryActivityReport(ByVal LoadDefaults As Boolean) As V_InventoryActivityReport
        Dim item As New V_InventoryActivityReport
        item.ParentList = Me
        If LoadDefaults Then
            item.DtoGUID = Guid.NewGuid
            item.LoadDefaults()
        End If
        MyBase.Add(item)
        Return item
    End Function

    Public ReadOnly Property Query() As PosCommon.V_InventoryActivityReportQueryHelper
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
        ' Clearing first means a failed fetch leaves an empty list rather than the old rows.
        Me.ClearItems()

        Dim aryDto() As PosCommon.dtoV_InventoryActivityReport

        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        ' The emitter path returns something that needs ToArray, and it has no client to close;
        ' only the service client path is closed, in Finally, so it is released even if the call
        ' throws.
        If eds IsNot Nothing Then
            aryDto = eds.GetV_InventoryActivityReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                aryDto = ds.GetV_InventoryActivityReports(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_InventoryActivityReport In aryDto
            NewV_InventoryActivityReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim ary As New List(Of PosCommon.dtoV_InventoryActivityReport)
        ' Rows that are neither changed nor inserted are left out of the request, so a save with
        ' no edits and no deletions sends an empty array.
        ary.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))

        ary.AddRange(From dBo In DeletedItems Select dBo.GetDto)

        Dim aryDto() As PosCommon.dtoV_InventoryActivityReport

        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        ' Whichever service is used, its reply goes through the same MergeDtos step below.
        If eds IsNot Nothing Then
            aryDto = eds.UpdateV_InventoryActivityReports(ary.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            'Now update on the server
            Try
                aryDto = ds.UpdateV_InventoryActivityReports(ary.ToArray, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        'my aryDto may have been modified.  I could simply load the members again (I really don't have a primary key), but I could 
        'run into the scenario where I am using some kind of object tracking.
        MergeDtos(aryDto)

    End Sub

    ''' <summary>
    ''' Deleted DTOs only clear their entry in DeletedItems; any other DTO reloads the live row with
    ''' the same GUID, or a newly appended row when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_InventoryActivityReport)
        'I don't always get everything back from the server, so I can't assume a BeginLoad/EndLoad.  just load what I get back.

        For Each dto As PosCommon.dtoV_InventoryActivityReport In dtoList
            Dim d = dto
            If d.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(d.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' When several rows share g, only the first in list order is returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_InventoryActivityReport
        Dim item As V_InventoryActivityReport = Nothing
        Dim l = (From s In Me Where s.DtoGUID = g Select s)
        If l IsNot Nothing AndAlso l.Count > 0 Then
            item = l(0)
        Else
            item = NewV_InventoryActivityReport(False)
        End If
        Return item
    End Function

    ''' <summary>
    ''' Scans from the last entry backwards, removing just one entry with that GUID before stopping.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each row is copied through its own GetClone into a new collection bound to the same
    ''' DataManager; query criteria and order field are not copied.
    ''' </summary>
    Public Function GetClone() As V_InventoryActivityReportCollection
        Dim nCol As New V_InventoryActivityReportCollection(Me.DataManager)

        For Each dBo As V_InventoryActivityReport In Me
            nCol.Add(dBo.GetClone)
        Next

        Return nCol
    End Function

End Class
