Imports PosCommon
Imports GalriVik
Imports Emitter


''' <summary>
''' Bindable list of scanned-lot report rows. Server results are matched to rows by DtoGUID, so a
''' row sent through Update must keep the GUID it was sent with.
''' </summary>
Public Class V_ScannedLotReportCollection
    Inherits BindingListView(Of V_ScannedLotReport)

    Private m_QueryHelper As New V_ScannedLotReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager


    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' This leaves DataManager as Nothing, so loading or updating a list built this way throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()

    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' A grid's "add new" row comes through here, so it gets defaults and a temporary GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_ScannedLotReport()
    End Function

    Public Function NewV_ScannedLotReport() As V_ScannedLotReport
        Return NewV_ScannedLotReport(True)
    End Function

    ' if the list will be loaded from the server using "LoadDataWithDetails", then
    ' the LoadDefaults parameter must be set to FALSE. Otherwise when the data is
    ' received from the server all those items will be duplicated.
    Public Function NewV_ScannedLotReport(LoadDefaults As Boolean) As V_ScannedLotReport
        Dim ti As New V_ScannedLotReport
        ti.ParentList = Me
        ' set default values
        If LoadDefaults = True Then
            ti.DtoGUID = Guid.NewGuid() ' Create a temp id
            ti.LoadDefaults()
        End If

        ' The row is added to the list in both modes. With LoadDefaults False its DtoGUID is not
        ' set here, and LoadDataFromDto is expected to supply it.
        Me.Add(ti)
        Return ti
    End Function

    Public ReadOnly Property Query() As V_ScannedLotReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property


    Public Sub LoadDataUsingQuery()
        ' Clearing first makes each load replace the list rather than append to it.
        Me.ClearItems()
        ' Now get the V_ScannedLotReportDtos.
        ' using the query settings
        Dim v_ScannedLotReportDtos() As dtoV_ScannedLotReport
        ' The Emitter service, when set, is used first. Otherwise a WCF client is taken for this
        ' one call and closed afterwards.
        If m_DataManager.EmitterDataService IsNot Nothing Then
            v_ScannedLotReportDtos = m_DataManager.EmitterDataService.GetV_ScannedLotReports(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy As PosBeServiceClient = m_DataManager.DataService
            Try
                v_ScannedLotReportDtos = proxy.GetV_ScannedLotReports(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try

        End If

        For Each V_ScannedLotReportDto In v_ScannedLotReportDtos
            NewV_ScannedLotReport(False).LoadDataFromDto(V_ScannedLotReportDto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        ' Now get the V_ScannedLotReportDtos.
        ' Only one in this case but lets treat it as a list anyway.
        Dim v_ScannedLotReportDtos() As dtoV_ScannedLotReport
        If m_DataManager.EmitterDataService IsNot Nothing Then
            v_ScannedLotReportDtos = m_DataManager.EmitterDataService.GetV_ScannedLotReportWithDetails(Id,
                                                       m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy As PosBeServiceClient = m_DataManager.DataService
            Try
                v_ScannedLotReportDtos = proxy.GetV_ScannedLotReportWithDetails(
                                                           Id,
                                                           m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try
        End If
        For Each V_ScannedLotReportDto In v_ScannedLotReportDtos
            NewV_ScannedLotReport(False).LoadDataFromDto(V_ScannedLotReportDto)
        Next

    End Sub

    ''' <summary>
    ''' Inserted and changed rows, plus rows in DeletedItems, go out as one batch. The batch is sent
    ''' even when it is empty.
    ''' </summary>
    Public Overrides Sub Update()
        ' update all the items whose state has changed
        Dim dtoList As New List(Of dtoV_ScannedLotReport)
        ' Transfer changed objects
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ' Transfer deleted objects
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        ' now update and reload
        Dim updatedDtos() As dtoV_ScannedLotReport
        If m_DataManager.EmitterDataService IsNot Nothing Then
            updatedDtos = m_DataManager.EmitterDataService.UpdateV_ScannedLotReports(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy As PosBeServiceClient = m_DataManager.DataService
            Try
                updatedDtos = proxy.UpdateV_ScannedLotReports(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try
        End If
        ' Saved rows are refreshed in place from the server's results, and confirmed deletions
        ' leave DeletedItems.
        MergeDtos(updatedDtos)
    End Sub

    Public Sub MergeDtos(dtoList() As dtoV_ScannedLotReport)
        For Each dto In dtoList
            With dto
                ' if IsDeleted is set then this means the item was deleted and it
                ' should be removed from the collection.
                If .IsDeleted = True Then
                    ' Remove it from the deleted collection
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' An inserted row is found again only if the server returns its temporary
                    ' DtoGUID. Any other GUID appends a new row beside it.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_ScannedLotReport
        ' With duplicate GUIDs the first match in list order wins. The query is never Nothing, so
        ' only Count decides.
        Dim ti = (From s In Me Where s.DtoGUID = g Select s)
        Dim tempItem As V_ScannedLotReport = Nothing
        ' was the object found in the collection?
        If ti IsNot Nothing AndAlso ti.Count > 0 Then
            tempItem = ti(0)
        Else
            ' if not found create a new V_ScannedLotReport in the collection
            tempItem = NewV_ScannedLotReport(False)
        End If
        Return tempItem
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' This walks backward and stops at the first match, so at most one entry is removed. An
        ' unknown GUID changes nothing.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ' Get an exact copy of this collection and its items
    Public Function GetClone() As V_ScannedLotReportCollection
        ' locals
        Dim itemList As New V_ScannedLotReportCollection(m_DataManager)

        ' Copy each item from this collection into the new one
        For Each Item As V_ScannedLotReport In Me
            ' Only the current rows are cloned. DeletedItems, the query settings and OrderbyField
            ' are not carried over to the copy.
            itemList.Add(Item.GetClone)
        Next
        ' return the duplicate collection
        Return itemList
    End Function


End Class
