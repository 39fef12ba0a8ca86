''' <summary>
''' Keeps a bindable list of SubMenu objects in step with a data service reached through a
''' DataManager given at construction. LoadDataUsingQuery and LoadDataWithDetails replace the
''' contents with fetched rows. Update sends changed, inserted and deleted items in one batch. Each
''' of these calls EmitterDataService when present and otherwise DataService, which is closed in a
''' Finally. MergeDtos folds the service's reply back in by matching DtoGUID, appending members for
''' GUIDs it does not hold and clearing confirmed deletions from DeletedItems.
''' </summary>
Public Class SubMenuCollection
    Inherits GalriVik.BindingListView(Of SubMenu)

    Private m_QueryHelper As New PosCommon.SubMenuQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

#Region "Constructors..."
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
#End Region

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#Region "Collection overrides ..."
    Protected Overrides Function AddNewCore() As Object
        Return NewSubMenu()
    End Function

    Public Function NewSubMenu() As SubMenu
        Return NewSubMenu(True)
    End Function
    ''' <summary>
    ''' Creates a member owned by this list and appends it. True adds a fresh GUID and defaults.
    ''' False is for items about to be filled from a dto, as in loading and merging.
    ''' </summary>
    Public Function NewSubMenu(ByVal LoadDefaults As Boolean) As SubMenu
        Dim newS As New SubMenu
        newS.ParentList = Me
        If LoadDefaults Then
            newS.DtoGUID = Guid.NewGuid
            newS.LoadDefaults()
        End If
        Me.Add(newS)
        Return newS
    End Function
#End Region

#Region "Query helper methods..."
    Public ReadOnly Property Query() As PosCommon.SubMenuQueryHelper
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

    ''' <summary>
    ''' Clears first so the query result replaces the list. The emitter result is turned into an
    ''' array with ToArray. The DataService branch closes the service in Finally even if the fetch
    ''' throws.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim dtosFromDb As PosCommon.dtoSubMenu()

        With m_DataManager.EmitterDataService

            If m_DataManager.EmitterDataService IsNot Nothing Then
                dtosFromDb = .GetSubMenus(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
            Else

                With m_DataManager.DataService
                    Try
                        dtosFromDb = .GetSubMenus(Me.Query.DataQuery, m_DataManager.UserAuth)

                    Finally
                        .Close()
                    End Try
                End With
            End If

            For Each dto As PosCommon.dtoSubMenu In dtosFromDb
                NewSubMenu(False).LoadDataFromDto(dto)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Same as LoadDataUsingQuery except that rows are fetched by Id through the WithDetails calls
    ''' rather than by the Query filters.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()

        Dim dtosFromDb As PosCommon.dtoSubMenu()

        With m_DataManager.EmitterDataService

            If m_DataManager.EmitterDataService IsNot Nothing Then
                dtosFromDb = .GetSubMenuWithDetails(Id, m_DataManager.UserAuth).ToArray
            Else

                With m_DataManager.DataService
                    Try
                        dtosFromDb = .GetSubMenuWithDetails(Id, m_DataManager.UserAuth)

                    Finally
                        .Close()
                    End Try
                End With
            End If

            For Each dto As PosCommon.dtoSubMenu In dtosFromDb
                NewSubMenu(False).LoadDataFromDto(dto)
            Next
        End With
    End Sub
#End Region

#Region "Update and merge methods..."
    ''' <summary>
    ''' With three members of which one is edited and one newly inserted, plus one entry in
    ''' DeletedItems, three dtos are sent and the unchanged member is skipped.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoSubMenu)
        dtoList.AddRange( _
            From s In Me
            Where (s.HasChanges Or s.IsInserted)
            Select s.GetDto)
        dtoList.AddRange( _
            From dBo In Me.DeletedItems
            Select dBo.GetDto)

        Dim dtosFromService As PosCommon.dtoSubMenu()

        With m_DataManager.EmitterDataService

            If m_DataManager.EmitterDataService IsNot Nothing Then
                dtosFromService = .UpdateSubMenus(dtoList.ToArray, m_DataManager.UserAuth).ToArray

            Else

                With m_DataManager.DataService
                    Try
                        dtosFromService = .UpdateSubMenus(dtoList.ToArray, m_DataManager.UserAuth)

                    Finally
                        .Close()
                    End Try
                End With
            End If

            MergeDtos(dtosFromService)
        End With
    End Sub

    ''' <summary>
    ''' A dto marked IsDeleted removes its DeletedItems entry. Any other dto reloads the member
    ''' sharing its GUID, or a new appended member when none does.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoSubMenu())
        For Each t As PosCommon.dtoSubMenu In dtoList
            With t
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(t)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' First member whose DtoGUID equals g. If there is no match, a blank member is appended and
    ''' returned, so the list grows by one.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As SubMenu

        Dim scs = From s In Me Where s.DtoGUID = g Select s
        Dim s_ As SubMenu = Nothing

        If scs IsNot Nothing AndAlso scs.Count > 0 Then
            s_ = scs(0)
        Else
            s_ = NewSubMenu(False)
        End If

        Return s_

    End Function

    ''' <summary>
    ''' Iterates from the end so RemoveAt leaves unvisited indexes intact. Exit For means only the
    ''' first matching entry is removed.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'It is not necessary to remove the deleted items from the collection,
        'but in my experience it is better if you do.

        'Iterate through the BindingList onject
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Clone method..."

    ''' <summary>
    ''' The clone shares this list's DataManager and holds a clone of each member. Add is called
    ''' directly, so no defaults or new GUIDs are made.
    ''' </summary>
    Public Function GetClone() As SubMenuCollection
        Dim clone As New SubMenuCollection(m_DataManager)
        For Each bizObject In Me
            clone.Add(bizObject.GetClone)
        Next
        Return clone
    End Function

#End Region

End Class
