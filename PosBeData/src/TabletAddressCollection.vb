' Maintains a bindable list of TabletAddress objects backed by a remote or in-process data
' service. Every load clears the list and refills it from returned DTOs, using the DataManager's
' EmitterDataService if it is set and otherwise a PosBeServiceClient that is closed once the call
' ends. Update collects inserted, edited and deleted items into one request, and MergeDtos folds
' the returned DTOs back into the list by DtoGUID. Instances built without a DataManager cannot
' load or save.
Imports PosCommon
Imports GalriVik


Public Class TabletAddressCollection
    Inherits BindingListView(Of TabletAddress)

    ''' <summary>
    ''' One helper serves the whole lifetime of the collection; its DataQuery drives
    ''' LoadDataUsingQuery.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.TabletAddressQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' m_DataManager stays Nothing here, so load and Update calls would raise a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Items added through this hook start with a new GUID and their defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTabletAddress()
    End Function

    Public Function NewTabletAddress() As TabletAddress
        Return NewTabletAddress(True)
    End Function

    ''' <summary>
    ''' False is used when a DTO will fill the item straight after, so no GUID or defaults are set;
    ''' the item still gets ParentList and is appended.
    ''' </summary>
    Public Function NewTabletAddress(ByVal LoadDefaults As Boolean) As TabletAddress
        Dim CurTabletAddress As New TabletAddress
        CurTabletAddress.ParentList = Me
        If LoadDefaults = True Then
            CurTabletAddress.DtoGUID = Guid.NewGuid()
            CurTabletAddress.LoadDefaults()
        End If
        MyBase.Add(CurTabletAddress)
        Return CurTabletAddress
    End Function

    Public ReadOnly Property Query() As PosCommon.TabletAddressQueryHelper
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

    ''' <summary>
    ''' Rebuilds the list from scratch: existing members are cleared, then each query result is
    ''' appended as a member loaded without defaults.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        MyBase.ClearItems()
        Dim dtoList() As PosCommon.dtoTabletAddress

        Dim cds As EmitterDataService = m_DataManager.EmitterDataService
        If cds IsNot Nothing Then
            ' ToArray turns the emitter's result into the array the loop below reads.
            dtoList = cds.GetTabletAddresss(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim sds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = sds.GetTabletAddresss(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' The client is closed even if the request throws.
                sds.Close()
            End Try
        End If

        For Each lDto As dtoTabletAddress In dtoList
            NewTabletAddress(False).LoadDataFromDto(lDto)
        Next
    End Sub

    ''' <summary>
    ''' The emitter gets the Decimal Id directly; the client gets Convert.ToInt32(Id), which rounds
    ''' half to even (4.5 becomes 4, 5.5 becomes 6) and throws OverflowException beyond the Int32
    ''' range.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        MyBase.ClearItems()
        Dim dtoList() As PosCommon.dtoTabletAddress
        Dim cds As EmitterDataService = m_DataManager.EmitterDataService
        If cds IsNot Nothing Then
            dtoList = cds.GetTabletAddressWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim sds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = sds.GetTabletAddressWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                sds.Close()
            End Try
        End If

        For Each lDto As dtoTabletAddress In dtoList
            NewTabletAddress(False).LoadDataFromDto(lDto)
        Next
    End Sub


    ''' <summary>
    ''' The batch holds members flagged HasChanges or IsInserted followed by all DeletedItems;
    ''' members with neither flag are not sent.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dataListToSave As New List(Of PosCommon.dtoTabletAddress)

        dataListToSave.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))
        dataListToSave.AddRange(DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim dataList() As PosCommon.dtoTabletAddress

        Dim cds As EmitterDataService = m_DataManager.EmitterDataService
        If cds IsNot Nothing Then
            dataList = cds.UpdateTabletAddresss(dataListToSave.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim sds As PosBeServiceClient = m_DataManager.DataService
            Try
                dataList = sds.UpdateTabletAddresss(dataListToSave.ToArray, m_DataManager.UserAuth)
            Finally
                sds.Close()
            End Try
        End If

        MergeDtos(dataList)
    End Sub

    ''' <summary>
    ''' For each DTO in the reply, IsDeleted drops the matching DeletedItems entry; otherwise the
    ''' member with that GUID is reloaded, or a new one is appended when the GUID is not yet in the
    ''' list.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoTabletAddress)
        For Each lDto In dtoList
            Dim c As dtoTabletAddress = lDto
            If c.IsDeleted = True Then
                RemoveDeletedItemFromCollectionByGUID(c.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(c.DtoGUID).LoadDataFromDto(lDto)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Looks up the first member with DtoGUID g; if there is none, a member is appended without
    ''' defaults and handed back for loading.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As TabletAddress
        Dim matchingItemList = From s In Me Where s.DtoGUID = g Select s
        Dim tmpTabletAddress As TabletAddress = Nothing
        If matchingItemList IsNot Nothing AndAlso matchingItemList.Count > 0 Then
            tmpTabletAddress = matchingItemList(0)
        Else
            tmpTabletAddress = NewTabletAddress(False)
        End If
        Return tmpTabletAddress
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Runs from the last index down and returns after one removal, so only the latest entry
        ' with GUID g is dropped.
        For n = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(n).DtoGUID = g Then
                DeletedItems.RemoveAt(n)
                Return
            End If
        Next
    End Sub


    ''' <summary>
    ''' The new collection shares the DataManager and holds clones of current members only, with its
    ''' own new query helper.
    ''' </summary>
    Public Function GetClone() As TabletAddressCollection
        Dim tmp As New TabletAddressCollection(m_DataManager)
        For Each s As TabletAddress In Me
            tmp.Add(s.GetClone)
        Next
        Return tmp
    End Function

End Class
