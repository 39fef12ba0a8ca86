Imports PosCommon
Imports GalriVik
Imports Emitter


''' <summary>
''' Bindable list of setting rows. Server results are matched to rows by DtoGUID, so a row sent
''' through Update must keep the GUID it was sent with.
''' </summary>
Public Class V_SettingCollection
    Inherits BindingListView(Of V_Setting)

    Private m_QueryHelper As New V_SettingQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager


    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Without a DataManager, loading or updating this list throws a NullReferenceException.
    ''' </summary>
    Public Sub New()

    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' A bound grid's new row gets defaults and a temporary GUID through this path.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Setting()
    End Function

    Public Function NewV_Setting() As V_Setting
        Return NewV_Setting(True)
    End Function

    ' if the list will be loaded from the server using "LoadDataWithDetails", then
    ' the LoadDefaults parameter must be set to FALSE. Otherwise when the data is
    ' received from the server all those items will be duplicated.
    Public Function NewV_Setting(LoadDefaults As Boolean) As V_Setting
        Dim ti As New V_Setting
        ti.ParentList = Me
        ' set default values
        If LoadDefaults = True Then
            ti.DtoGUID = Guid.NewGuid() ' Create a temp id
            ti.LoadDefaults()
        End If

        ' The row is added in both modes. Without defaults, LoadDataFromDto must supply its
        ' DtoGUID.
        Me.Add(ti)
        Return ti
    End Function

    Public ReadOnly Property Query() As V_SettingQueryHelper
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
        ' Clearing first makes a reload replace the rows, not add to them.
        Me.ClearItems()
        ' Now get the V_SettingDtos.
        ' using the query settings
        Dim v_SettingDtos() As dtoV_Setting
        ' The Emitter service is preferred when set. Otherwise a WCF client serves this call and
        ' is then closed.
        If m_DataManager.EmitterDataService IsNot Nothing Then
            v_SettingDtos = m_DataManager.EmitterDataService.GetV_Settings(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy As PosBeServiceClient = m_DataManager.DataService
            Try
                v_SettingDtos = proxy.GetV_Settings(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try

        End If

        For Each v_SettingDto In v_SettingDtos
            NewV_Setting(False).LoadDataFromDto(v_SettingDto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        ' Now get the V_SettingDtos.
        ' Only one in this case but lets treat it as a list anyway.
        Dim v_SettingDtos() As dtoV_Setting
        If m_DataManager.EmitterDataService IsNot Nothing Then
            v_SettingDtos = m_DataManager.EmitterDataService.GetV_SettingWithDetails(Id,
                                                       m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy As PosBeServiceClient = m_DataManager.DataService
            Try
                v_SettingDtos = proxy.GetV_SettingWithDetails(
                                                           Id,
                                                           m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try
        End If
        For Each v_SettingDto In v_SettingDtos
            NewV_Setting(False).LoadDataFromDto(v_SettingDto)
        Next

    End Sub

    ''' <summary>
    ''' Changed and inserted rows and DeletedItems go out in one batch, even when it is empty.
    ''' </summary>
    Public Overrides Sub Update()
        ' update all the items whose state has changed
        Dim dtoList As New List(Of dtoV_Setting)
        ' Transfer changed objects
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ' Transfer deleted objects
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        ' now update and reload
        Dim updatedDtos() As dtoV_Setting
        If m_DataManager.EmitterDataService IsNot Nothing Then
            updatedDtos = m_DataManager.EmitterDataService.UpdateV_Settings(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy As PosBeServiceClient = m_DataManager.DataService
            Try
                updatedDtos = proxy.UpdateV_Settings(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try
        End If
        ' Saved rows are refreshed from the reply, and confirmed deletions leave DeletedItems.
        MergeDtos(updatedDtos)
    End Sub

    Public Sub MergeDtos(dtoList() As dtoV_Setting)
        For Each dto In dtoList
            With dto
                ' if IsDeleted is set then this means the item was deleted and it
                ' should be removed from the collection.
                If .IsDeleted = True Then
                    ' Remove it from the deleted collection
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' An inserted row is matched only if its temporary DtoGUID comes back.
                    ' Otherwise a new row is appended.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_Setting
        ' For repeated GUIDs the first row in list order is used. The query is never Nothing.
        Dim ti = (From s In Me Where s.DtoGUID = g Select s)
        Dim tempItem As V_Setting = Nothing
        ' was the object found in the collection?
        If ti IsNot Nothing AndAlso ti.Count > 0 Then
            tempItem = ti(0)
        Else
            ' if not found create a new V_Setting in the collection
            tempItem = NewV_Setting(False)
        End If
        Return tempItem
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' This stops at the first match from the end, so one entry at most is removed. An unknown
        ' GUID does nothing.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ' Get an exact copy of this collection and its items
    Public Function GetClone() As V_SettingCollection
        ' locals
        Dim itemList As New V_SettingCollection(m_DataManager)

        ' Copy each item from this collection into the new one
        For Each Item As V_Setting In Me
            ' Only current rows are copied. DeletedItems, query settings and OrderbyField are not
            ' carried over.
            itemList.Add(Item.GetClone)
        Next
        ' return the duplicate collection
        Return itemList
    End Function


End Class
