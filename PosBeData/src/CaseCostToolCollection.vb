' Holds CaseCostTool objects as a bindable list and loads and saves them as dtoCaseCostTool
' records through a back-end service. The list can stand alone with its own DataManager or hang
' off a parent CaseCostTool. In the second case the DataManager property resolves the manager
' through that tool's ParentList. Each load or save uses the emitter service when the manager has
' one, otherwise a PosBeServiceClient closed in Finally. Loads clear and rebuild the list. Update
' sends changed, inserted and deleted members and merges the reply by DtoGUID, removing
' server-confirmed deletions from DeletedItems. GetClone carries both the manager field and the
' parent link to the copy.
Imports PosCommon
Imports GalriVik
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.ComponentModel
Imports System.Linq

Public Class CaseCostToolCollection
    Inherits BindingListView(Of CaseCostTool)
    ''' <summary>
    ''' Owned by this instance; its DataQuery is what LoadDataUsingQuery sends to the service.
    ''' </summary>
    Private m_QueryHelper As CaseCostToolQueryHelper = New CaseCostToolQueryHelper
    Private m_OrderByField As String = ""
#Region " Collection Basics "
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Set only by the parent constructor or by GetClone. The DataManager property reads it when
    ''' m_DataManager is Nothing.
    ''' </summary>
    Private m_ParentCaseCostTool As CaseCostTool
    ''' <summary>
    ''' Sets no data manager. The DataManager property then falls back to the parent's list, and
    ''' loading and saving use that property.
    ''' </summary>
    Public Sub New(ByVal parentO As CaseCostTool)
        m_ParentCaseCostTool = parentO
    End Sub
    ''' <summary>
    ''' Neither a manager nor a parent tool is set, so the DataManager property has nothing to
    ''' return from and loading or saving cannot run.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' returns parent data manager object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>allows this class to support ChildList interface</remarks>
    Public ReadOnly Property DataManager() As DataManager
        Get
            ' An own manager wins. Otherwise the parent tool must be set and its ParentList must
            ' expose a DataManager. The lookup is repeated on each read, so it follows a parent
            ' whose list changes.
            If m_DataManager Is Nothing Then
                Return m_ParentCaseCostTool.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property
    ''' <summary>
    ''' Adds through NewCaseCostTool, so a bound add-new row gets a new DtoGUID and defaults and is
    ''' already a member.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Dim newItem As CaseCostTool
        newItem = Me.NewCaseCostTool()
        Return newItem
    End Function

    Public Function NewCaseCostTool() As CaseCostTool
        Return Me.NewCaseCostTool(True)
    End Function
    ''' <summary>
    ''' False is used by loading and merging, which set the GUID from the dto right after. True
    ''' gives a new GUID before LoadDefaults. The item is linked to this list before Add.
    ''' </summary>
    Public Function NewCaseCostTool(ByVal LoadDefaults As Boolean) As CaseCostTool
        'add item
        Dim dBo As New CaseCostTool
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function
#End Region
    Public ReadOnly Property Query() As CaseCostToolQueryHelper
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
        Dim dtoList() As dtoCaseCostTool
        'load data
        ' check if emitter endpoint is populated
        Dim dataservice As EmitterDataService
        dataservice = DataManager.EmitterDataService
        ' Runs before the fetch, so an exception from the service leaves the list empty.
        Me.ClearItems()
        If dataservice IsNot Nothing Then
            dtoList = dataservice.GetCaseCostTools(Me.Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim serviceClient As PosBeServiceClient
            serviceClient = DataManager.DataService
            Try
                dtoList = serviceClient.GetCaseCostTools(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If
        For Each dto As dtoCaseCostTool In dtoList
            ' Built without defaults, so each member's GUID and values come from its dto.
            Me.NewCaseCostTool(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim dtoList() As dtoCaseCostTool
        'load data with details
        'data service supports this method
        Dim dataservice As EmitterDataService
        dataservice = DataManager.EmitterDataService
        Me.ClearItems()
        If dataservice IsNot Nothing Then
            dtoList = dataservice.GetCaseCostToolWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim serviceClient As PosBeServiceClient
            serviceClient = DataManager.DataService
            Try
                ' Convert.ToInt32 rounds the Decimal id, sending ties to even (3.5 becomes 4, 4.5
                ' becomes 4). It throws OverflowException out of Int32 range, while the emitter
                ' path keeps the Decimal.
                dtoList = serviceClient.GetCaseCostToolWithDetails(Convert.ToInt32(Id), DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If
        For Each dtoElement As dtoCaseCostTool In dtoList
            Me.NewCaseCostTool(False).LoadDataFromDto(dtoElement)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoCaseCostTool)
        ' Changed or inserted members go first and all deleted items after. When nothing
        ' qualifies, an empty array is still sent to the service.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim dataservice As EmitterDataService
        dataservice = DataManager.EmitterDataService
        Dim returnedDtoList() As dtoCaseCostTool
        If dataservice IsNot Nothing Then
            returnedDtoList = dataservice.UpdateCaseCostTools(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim serviceClient As PosBeServiceClient
            serviceClient = DataManager.DataService
            Try
                returnedDtoList = serviceClient.UpdateCaseCostTools(dtoList.ToArray, DataManager.UserAuth)
            Finally
                serviceClient.Close()
            End Try
        End If
        ' The reply, not the sent list, decides what the collection holds afterwards.
        MergeDtos(returnedDtoList)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As dtoCaseCostTool)
        ' A dto marked deleted is only taken off DeletedItems and never becomes a member. Any
        ' other dto refreshes the member with its GUID, or is appended when no member matches.
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                    Continue For
                End If
            End With
            Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) _
        As CaseCostTool
        'matching on guid
        Dim returnedItem As CaseCostTool = Nothing
        ' The first member in list order with this GUID is reused. The query is run again by Count
        ' and by ElementAtOrDefault.
        Dim existingItems = From s In Me Where s.DtoGUID = g Select s
        If existingItems IsNot Nothing AndAlso existingItems.Count > 0 Then
            returnedItem = existingItems.ElementAtOrDefault(0)
        Else
            returnedItem = NewCaseCostTool(False)  'NewCaseCostTool will also add new CaseCostTool to collection
        End If
        Return returnedItem
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Runs from the last index down so RemoveAt does not skip entries, and exits after the
        ' first match. An unknown GUID leaves the list as it was.
        For cnt As Integer = DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(cnt).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(cnt)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Clones current rows only and passes m_DataManager and the parent tool, so a collection built
    ''' from a parent tool keeps its fallback.
    ''' </summary>
    Public Function GetClone() As CaseCostToolCollection
        Dim coll As New CaseCostToolCollection(m_DataManager)
        coll.m_ParentCaseCostTool = m_ParentCaseCostTool
        ' Each member is copied by its own GetClone and added with Add rather than
        ' NewCaseCostTool, so no new GUID or defaults are applied to the copies.
        For Each child In Me
            coll.Add(child.GetClone)
        Next
        Return coll
    End Function
End Class
