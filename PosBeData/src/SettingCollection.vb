' Keeps an editable, bindable list of Setting items in step with the backend. The backend is
' reached through the DataManager's EmitterDataService when there is one, and otherwise through a
' PosBeServiceClient that is closed after each call. Loading clears the list and rebuilds it from
' the returned dtoSetting array. Saving sends only changed, inserted and deleted items as DTOs and
' merges the reply back by DtoGUID. Load and save read m_DataManager directly, so the collection
' must be built with the DataManager constructor before either is called.
Imports PosCommon

Public Class SettingCollection
    Inherits GalriVik.BindingListView(Of Setting)

    ''' <summary>
    ''' Callers fill the criteria through Query; LoadDataUsingQuery sends its DataQuery to the
    ''' service.
    ''' </summary>
    Private m_QueryHelper As PosCommon.SettingQueryHelper = New PosCommon.SettingQueryHelper
    ''' <summary>
    ''' Only stored and returned by OrderbyField; no load method here reads it.
    ''' </summary>
    Private m_OrderByField As String = "" 'by default is empty
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager unset, so this instance cannot load, save or clone usefully.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            DataManager = m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Runs when a bound control adds a row, so such rows get a fresh GUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewSetting()
    End Function

    Public Function NewSetting() As Setting
        Return NewSetting(True)
    End Function

    ''' <summary>
    ''' True is for user-created items, which get a new DtoGUID and defaults; loaders pass False
    ''' because LoadDataFromDto fills the item right afterwards.
    ''' </summary>
    Public Function NewSetting(LoadDefaults As Boolean) As Setting
        Dim dtoItem As New Setting
        dtoItem.ParentList = Me
        If LoadDefaults Then
            dtoItem.DtoGUID = Guid.NewGuid
            dtoItem.LoadDefaults()
        End If
        ' The item joins the list before the caller fills it, so a loader's rows appear in the
        ' order the DTOs arrive.
        Me.Add(dtoItem)
        Return dtoItem
    End Function

    Public ReadOnly Property Query As PosCommon.SettingQueryHelper
        Get
            Query = m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            OrderbyField = m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first means a failing service call leaves the list empty rather than holding
        ' old rows.
        Me.Clear()
        Dim edv As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoSetting
        ' With no emitter service, a client is used and closed in Finally even when the call
        ' throws.
        If edv Is Nothing Then
            Dim service As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = service.GetSettings(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        Else
            dtoList = edv.GetSettings(Query.DataQuery, m_DataManager.UserAuth).ToArray
        End If

        ' A Nothing reply simply leaves the list empty.
        If Not dtoList Is Nothing Then
            For Each dto As dtoSetting In dtoList
                NewSetting(False).LoadDataFromDto(dto)
            Next
        End If
    End Sub

    Public Overrides Sub LoadDataWithDetails(id As Decimal)
        Me.Clear()
        Dim edv As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoSetting
        If edv Is Nothing Then
            Dim service As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = service.GetSettingWithDetails(id, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        Else
            dtoList = edv.GetSettingWithDetails(id, m_DataManager.UserAuth).ToArray
        End If
        If Not dtoList Is Nothing Then
            For Each dto As dtoSetting In dtoList
                NewSetting(False).LoadDataFromDto(dto)
            Next
        End If
    End Sub


    Public Overrides Sub Update()

        Dim lst As New List(Of PosCommon.dtoSetting)
        ' Unchanged items are skipped; for example, five items with one edited and one new, plus
        ' two in DeletedItems, send four DTOs.
        lst.AddRange(From s As Setting In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        lst.AddRange(From dBo As Setting In DeletedItems Select dBo.GetDto)
        Dim dtoList() As PosCommon.dtoSetting
        Dim edv As EmitterDataService = m_DataManager.EmitterDataService
        If edv Is Nothing Then
            Dim service As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = service.UpdateSettings(lst.ToArray, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        Else
            dtoList = edv.UpdateSettings(lst.ToArray, m_DataManager.UserAuth).ToArray
        End If
        If Not dtoList Is Nothing Then
            ' The returned DTOs carry the saved state, which MergeDtos folds back into this list.
            MergeDtos(dtoList)
        End If
    End Sub

    ''' <summary>
    ''' Builds the same payload as Update; on the client path it calls UpdateSettingsForce instead
    ''' of UpdateSettings.
    ''' </summary>
    Public Overrides Sub ForceUpdate()

        Dim lst As New List(Of PosCommon.dtoSetting)
        lst.AddRange(From s As Setting In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        lst.AddRange(From dBo As Setting In DeletedItems Select dBo.GetDto)
        Dim dtoList() As PosCommon.dtoSetting
        Dim edv As EmitterDataService = m_DataManager.EmitterDataService
        If edv Is Nothing Then
            Dim service As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = service.UpdateSettingsForce(lst.ToArray, m_DataManager.UserAuth)
            Finally
                service.Close()
            End Try
        Else
            dtoList = edv.UpdateSettings(lst.ToArray, m_DataManager.UserAuth).ToArray
        End If
        If Not dtoList Is Nothing Then
            MergeDtos(dtoList)
        End If
    End Sub


    ''' <summary>
    ''' A DTO flagged deleted clears its pending entry from DeletedItems. Any other DTO is copied
    ''' into the item with the same DtoGUID, or into a new item when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoSetting)
        Dim dboObj As PosCommon.dtoSetting
        For Each dto As dtoSetting In dtoList
            dboObj = dto
            If dboObj.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dboObj.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(dboObj.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Linear scan by DtoGUID. With duplicate GUIDs the first match wins, and a miss appends a new
    ''' item without defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Setting
        Dim ars As Setting = Nothing
        Dim rs = (From s As Setting In Me Where s.DtoGUID = g Select s)
        If Not rs Is Nothing AndAlso rs.Count > 0 Then
            ars = rs(0)
        Else
            ars = NewSetting(False)
        End If
        GetMatchingOrNewMemberByGUID = ars
    End Function

    'this assume for sure exists in the deleted items
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Scans from the end and stops at the first match, so only one entry per GUID is removed;
        ' with no match nothing changes.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each item is copied through its own GetClone into a collection sharing the same DataManager;
    ''' the clone gets a fresh query helper and an empty OrderbyField.
    ''' </summary>
    Public Function GetClone() As SettingCollection
        Dim newItemList As New SettingCollection(m_DataManager)
        For Each DBo As Setting In Me
            newItemList.Add(DBo.GetClone)
        Next
        Return newItemList
    End Function
End Class
