''' <summary>
''' Holds a bindable list of house charges and payments report rows that are read from and saved to
''' the back-end service through the DataManager. LoadDataUsingQuery replaces the contents with rows
''' built from the DTOs returned for the Query helper's criteria. Update sends changed, inserted and
''' deleted rows in one call and then folds the returned DTOs back in through MergeDtos. Rows are
''' matched to returned DTOs only by DtoGUID, so each row made here either gets a fresh GUID or
''' takes one from a DTO.
''' </summary>
Public Class V_HouseChargesAndPymtsReportCollection
    Inherits GalriVik.BindingListView(Of V_HouseChargesAndPymtsReport)

    Private m_QueryHelper As New PosCommon.V_HouseChargesAndPymtsReportQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so LoadDataUsingQuery and Update can't reach the service on
    ''' an instance built this way.
    ''' </summary>
    Public Sub New()
        'Called by .net serialization.
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Runs when a bound control or caller asks the list for a new row, so such rows get a new GUID
    ''' and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_HouseChargesAndPymtsReport()
    End Function

    Public Function NewV_HouseChargesAndPymtsReport() As V_HouseChargesAndPymtsReport
        Return NewV_HouseChargesAndPymtsReport(True)
    End Function

    ''' <summary>
    ''' Pass False when the row is about to be filled from a DTO, since the DTO brings its own GUID
    ''' and values; True gives a new GUID and defaults. ParentList is set before the row joins the
    ''' list.
    ''' </summary>
    Public Function NewV_HouseChargesAndPymtsReport(ByVal LoadDefaults As Boolean) As V_HouseChargesAndPymtsReport
        Dim item As New V_HouseChargesAndPymtsReport
        item.ParentList = Me
        If LoadDefaults Then
            item.DtoGUID = Guid.NewGuid
            item.LoadDefaults()
        End If
        MyBase.Add(item)
        Return item
    End Function

    Public ReadOnly Property Query() As PosCommon.V_HouseChargesAndPymtsReportQueryHelper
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
        ' Existing rows are dropped before the fetch, so if the service call throws, the list is
        ' left empty.
        Me.ClearItems()

        Dim ds As PosBeServiceClient = m_DataManager.DataService

        Dim ary() As PosCommon.dtoV_HouseChargesAndPymtsReport = Nothing
        Try
            ary = ds.GetV_HouseChargesAndPymtsReports(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ' Closing in Finally releases the client even when the call fails.
            ds.Close()
        End Try

        For Each dto As PosCommon.dtoV_HouseChargesAndPymtsReport In ary
            NewV_HouseChargesAndPymtsReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim ary As New List(Of PosCommon.dtoV_HouseChargesAndPymtsReport)
        ' Only rows flagged as changed or inserted are sent, together with a DTO for each row held
        ' in DeletedItems, all in a single request.
        ary.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))

        ary.AddRange((From dBo In DeletedItems Select dBo.GetDto))

        Dim ds As PosBeServiceClient = m_DataManager.DataService

        'Now update on the server
        Dim dtoAry() As PosCommon.dtoV_HouseChargesAndPymtsReport
        Try
            dtoAry = ds.UpdateV_HouseChargesAndPymtsReports(ary.ToArray, m_DataManager.UserAuth)
        Finally
            ds.Close()
        End Try

        'my dtoAry may have been modified.  I could simply load the members again (I really don't have a primary key), but I could 
        'run into the scenario where I am using some kind of object tracking.
        MergeDtos(dtoAry)

    End Sub

    ''' <summary>
    ''' For example, a returned DTO flagged deleted for GUID A drops A from DeletedItems, one for
    ''' GUID B that matches a live row reloads that row, and one for an unknown GUID C appends a new
    ''' row.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_HouseChargesAndPymtsReport)
        'I don't always get everything back from the server, so I can't assume a BeginLoad/EndLoad.  just load what I get back.

        For Each dto As PosCommon.dtoV_HouseChargesAndPymtsReport In dtoList
            Dim d = dto
            If d.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(d.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Scans the live rows in order and takes the first whose DtoGUID equals g; with no match, a
    ''' new row without defaults is appended and returned, so callers always get a row to load.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_HouseChargesAndPymtsReport
        Dim item As V_HouseChargesAndPymtsReport = Nothing
        Dim l = (From s In Me Where s.DtoGUID = g Select s)
        If l IsNot Nothing AndAlso l.Count > 0 Then
            item = l(0)
        Else
            item = NewV_HouseChargesAndPymtsReport(False)
        End If
        Return item
    End Function

    ''' <summary>
    ''' Walks DeletedItems from the end and removes only the first match found there, then stops.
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
    ''' The copy shares this DataManager but starts with a fresh Query helper and an empty
    ''' OrderbyField, and only live rows are cloned into it.
    ''' </summary>
    Public Function GetClone() As V_HouseChargesAndPymtsReportCollection
        Dim nCol As New V_HouseChargesAndPymtsReportCollection(Me.DataManager)

        For Each dBo As V_HouseChargesAndPymtsReport In Me
            nCol.Add(dBo.GetClone)
        Next

        Return nCol
    End Function


End Class
