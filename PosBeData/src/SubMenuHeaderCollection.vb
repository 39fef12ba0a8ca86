' Keeps a bindable list of SubMenuHeader objects in step with a backend data service. Loading
' clears the list and rebuilds it from DTOs returned by the DataManager's EmitterDataService when
' it has one, or else by a PosBeServiceClient that is closed after the call. Update sends changed,
' inserted and deleted items in one batch and hands the reply to MergeDtos, which matches returned
' DTOs to members by DtoGUID. The DataManager constructor must be used before any load or save,
' since those calls read its services.
Imports PosCommon
Imports GalriVik


Public Class SubMenuHeaderCollection
    Inherits BindingListView(Of SubMenuHeader)

    ''' <summary>
    ''' Supplies the DataQuery sent by LoadDataUsingQuery; the same instance lives as long as the
    ''' collection, so criteria set on it remain for later loads.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.SubMenuHeaderQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves the DataManager as Nothing, so LoadDataUsingQuery, LoadDataWithDetails and Update
    ''' would fail with a NullReferenceException on such an instance.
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
    ''' Routes new-row requests through NewSubMenuHeader, so such items get a fresh GUID and
    ''' defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewSubMenuHeader()
    End Function

    Public Function NewSubMenuHeader() As SubMenuHeader
        Return NewSubMenuHeader(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False no new GUID or defaults are set, because the caller fills the item
    ''' from a DTO next; in both cases the item is linked to this list through ParentList and
    ''' appended.
    ''' </summary>
    Public Function NewSubMenuHeader(ByVal LoadDefaults As Boolean) As SubMenuHeader
        Dim CurSubMenuHeader As New SubMenuHeader
        CurSubMenuHeader.ParentList = Me
        If LoadDefaults = True Then
            CurSubMenuHeader.DtoGUID = Guid.NewGuid()
            CurSubMenuHeader.LoadDefaults()
        End If
        MyBase.Add(CurSubMenuHeader)
        Return CurSubMenuHeader
    End Function

    Public ReadOnly Property Query() As PosCommon.SubMenuHeaderQueryHelper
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
    ''' The list is cleared first, so a reload replaces rather than appends; each returned DTO
    ''' becomes a member loaded without defaults, keeping its stored GUID and values.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        MyBase.ClearItems()
        Dim dtoList() As PosCommon.dtoSubMenuHeader

        Dim cds As EmitterDataService = m_DataManager.EmitterDataService
        If cds IsNot Nothing Then
            ' The emitter result is turned into an array with ToArray to match the client path.
            dtoList = cds.GetSubMenuHeaders(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim sds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = sds.GetSubMenuHeaders(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                sds.Close()
            End Try
        End If

        For Each lDto As dtoSubMenuHeader In dtoList
            NewSubMenuHeader(False).LoadDataFromDto(lDto)
        Next
    End Sub

    ''' <summary>
    ''' The Decimal Id goes as is to the emitter service but through Convert.ToInt32 for the client,
    ''' which rounds half to even (2.5 becomes 2, 3.5 becomes 4) and throws OverflowException
    ''' outside the Int32 range.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        MyBase.ClearItems()
        Dim dtoList() As PosCommon.dtoSubMenuHeader
        Dim cds As EmitterDataService = m_DataManager.EmitterDataService
        If cds IsNot Nothing Then
            dtoList = cds.GetSubMenuHeaderWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim sds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = sds.GetSubMenuHeaderWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                sds.Close()
            End Try
        End If

        For Each lDto As dtoSubMenuHeader In dtoList
            NewSubMenuHeader(False).LoadDataFromDto(lDto)
        Next
    End Sub


    ''' <summary>
    ''' Sends every member with HasChanges or IsInserted plus every DeletedItems entry in one batch;
    ''' unchanged members are not sent.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dataListToSave As New List(Of PosCommon.dtoSubMenuHeader)

        dataListToSave.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))
        dataListToSave.AddRange(DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim dataList() As PosCommon.dtoSubMenuHeader

        Dim cds As EmitterDataService = m_DataManager.EmitterDataService
        If cds IsNot Nothing Then
            dataList = cds.UpdateSubMenuHeaders(dataListToSave.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim sds As PosBeServiceClient = m_DataManager.DataService
            Try
                dataList = sds.UpdateSubMenuHeaders(dataListToSave.ToArray, m_DataManager.UserAuth)
            Finally
                sds.Close()
            End Try
        End If

        MergeDtos(dataList)
    End Sub

    ''' <summary>
    ''' Deleted DTOs in the reply clear their entry from DeletedItems; any other DTO reloads the
    ''' member with the same GUID, or becomes a new member if none matches, so an inserted item
    ''' holding GUID g picks up the values returned for g.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoSubMenuHeader)
        For Each lDto In dtoList
            Dim c As dtoSubMenuHeader = lDto
            If c.IsDeleted = True Then
                RemoveDeletedItemFromCollectionByGUID(c.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(c.DtoGUID).LoadDataFromDto(lDto)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Returns the first member whose DtoGUID equals g; when none matches, a new member is appended
    ''' without defaults for the caller to load.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As SubMenuHeader
        Dim matchingItemList = From s In Me Where s.DtoGUID = g Select s
        Dim tmpSubMenuHeader As SubMenuHeader = Nothing
        If matchingItemList IsNot Nothing AndAlso matchingItemList.Count > 0 Then
            tmpSubMenuHeader = matchingItemList(0)
        Else
            tmpSubMenuHeader = NewSubMenuHeader(False)
        End If
        Return tmpSubMenuHeader
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans from the end and stops at the first hit, so if one GUID appears twice only the
        ' later entry is removed.
        For n = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(n).DtoGUID = g Then
                DeletedItems.RemoveAt(n)
                Return
            End If
        Next
    End Sub


    ''' <summary>
    ''' Copies only the current members, each through its own GetClone, into a new collection
    ''' sharing the same DataManager; the copy gets its own new query helper.
    ''' </summary>
    Public Function GetClone() As SubMenuHeaderCollection
        Dim tmp As New SubMenuHeaderCollection(m_DataManager)
        For Each s As SubMenuHeader In Me
            tmp.Add(s.GetClone)
        Next
        Return tmp
    End Function

End Class
