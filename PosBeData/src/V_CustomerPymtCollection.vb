Imports GalriVik
Imports PosCommon

 

''' <summary>
''' Bindable list of customer payment rows. Rows are matched to service results by DtoGUID, so a
''' row's GUID must stay unique in the list and its deleted items.
''' </summary>
Public Class V_CustomerPymtCollection
    Inherits BindingListView(Of V_CustomerPymt)

    '' Fields
    Private m_QueryHelper As V_CustomerPymtQueryHelper = New V_CustomerPymtQueryHelper()
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Stays Nothing with the parameterless constructor. Loading and updating read their services
    ''' from it, so those calls need the DataManager constructor.
    ''' </summary>
    Private m_DataManager As DataManager

   '' Constructors
    Public Sub New(ByVal dm As DataManager)
        ' This member is used during construction of the object.
        With Me
            m_DataManager = dm
        End With
    End Sub

    Public Sub New()
        ' This member is used during construction of the object.
        With Me
        End With
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Rows added through binding, such as a grid's new row, get a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustomerPymt()
    End Function

    Public Function NewV_CustomerPymt() As V_CustomerPymt
        Return NewV_CustomerPymt(True)
    End Function

    ''' <summary>
    ''' False skips the GUID and defaults, because every caller here fills the row from a dto
    ''' straight after.
    ''' </summary>
    Public Function NewV_CustomerPymt(ByVal LoadDefaults As Boolean) As V_CustomerPymt
        Dim dbo As New V_CustomerPymt
        dbo.ParentList = Me
        If LoadDefaults Then
            dbo.DtoGUID = Guid.NewGuid()
            dbo.LoadDefaults()
        End If
        MyBase.Add(dbo)
        Return dbo
    End Function

    Public ReadOnly Property Query() As V_CustomerPymtQueryHelper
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
        ''' Make sure list is empty before loading
        MyBase.ClearItems()
        Dim dtoArray() As dtoV_CustomerPymt
        ' A local data service takes precedence. The remote proxy is used only when none is set.
        Dim vi As EmitterDataService = DataManager.EmitterDataService
        If vi IsNot Nothing Then
            dtoArray = vi.GetV_CustomerPymts(Query.DataQuery, DataManager.UserAuth).ToArray()
        Else
            Using Proxy As PosBeServiceClient = DataManager.DataService
                dtoArray = Proxy.GetV_CustomerPymts(Query.DataQuery, DataManager.UserAuth)
            End Using
        End If

        ' The list was cleared above, so an empty result leaves it empty.
        For Each dto As dtoV_CustomerPymt In dtoArray
            NewV_CustomerPymt(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ''' Make sure list is empty before loading
        MyBase.ClearItems()

        Dim dtoArray() As dtoV_CustomerPymt
        Dim vi As EmitterDataService = DataManager.EmitterDataService
        If vi IsNot Nothing Then
            dtoArray = vi.GetV_CustomerPymtWithDetails(Id, DataManager.UserAuth).ToArray()
        Else
            Using Proxy As PosBeServiceClient = DataManager.DataService
                dtoArray = Proxy.GetV_CustomerPymtWithDetails(Id, DataManager.UserAuth)
            End Using
        End If

        ''' Load data from Dto
        For Each dto As dtoV_CustomerPymt In dtoArray
            NewV_CustomerPymt(False).LoadDataFromDto(dto)
        Next
    End Sub

    '' Updates Data tables with any changes made to the collection. 
    '' This method should only be called once after all changes are made to the collection.
    Public Overrides Sub Update()
        ' Changed, inserted and deleted rows go out in one call. The returned dtos are merged back
        ' by GUID, which is how inserted rows get their database values.
        Dim dtoList As List(Of dtoV_CustomerPymt) = New List(Of dtoV_CustomerPymt)()
        ' Get array of Dto objects from collection
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        'Post Inserted and updated items to database. Returns the dtoList with updated database id's
        Dim updatedDtoArray() As dtoV_CustomerPymt
        Dim vi As EmitterDataService = DataManager.EmitterDataService
        If vi IsNot Nothing Then
            updatedDtoArray = vi.UpdateV_CustomerPymts(dtoList.ToArray(), DataManager.UserAuth).ToArray()
        Else
            Dim Proxy As PosBeServiceClient = DataManager.DataService
            Try
                updatedDtoArray = Proxy.UpdateV_CustomerPymts(dtoList.ToArray(), DataManager.UserAuth)
            Finally
                Proxy.Close()
            End Try
        End If

        MergeDtos(updatedDtoArray)
    End Sub

    ''Merges a list of Dtos into the Collection.
    Public Sub MergeDtos(ByVal dtoList() As dtoV_CustomerPymt)
        ' A dto flagged deleted only clears the pending delete. Any other dto updates its row, or
        ' adds a row if the GUID is not in the list.
        For Each dto As dtoV_CustomerPymt In dtoList
            With dto
                If .IsDeleted Then
                    'Remove deleted items from DeletedItems collection
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    'merge changes into existing object
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    '' Fetches a member of the collection based on its unique GUID.
    '' If the member is not found in the collection, then a new object 
    '' is created and added to the collection
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_CustomerPymt
        Dim EndNode As V_CustomerPymt = Nothing
        Dim matchingList = From s In Me Where s.DtoGUID = g Select s
        ' If GUIDs are duplicated, only the first matching row is updated.
        If matchingList IsNot Nothing AndAlso matchingList.Count > 0 Then

            'Existing Object
            EndNode = matchingList.ElementAtOrDefault(0)
        Else
            '' Not an existing object, add a new one to the collection
            EndNode = NewV_CustomerPymt(False)
        End If

        Return EndNode
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backward so RemoveAt cannot shift an index not yet visited. Only the last match is
        ' removed.
        For index As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(index).DtoGUID = g Then
                DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As V_CustomerPymtCollection
        ' The copy shares the DataManager but gets a new query helper and an empty order field.
        Dim cln As New V_CustomerPymtCollection(m_DataManager)
        For Each dbo As V_CustomerPymt In Me
            ' Add does not go through AddNewCore, so no new GUID or defaults are applied to the
            ' clones.
            cln.Add(dbo.GetClone)
        Next
        Return cln
    End Function

End Class
