Imports GalriVik
Imports PosCommon

 

''' <summary>
''' Bindable list of lite customer payment balance rows. Rows are tied to service results by
''' DtoGUID, which must stay unique in the list and its deleted items.
''' </summary>
Public Class V_CustomerPymtBalanceLiteCollection
    Inherits BindingListView(Of V_CustomerPymtBalanceLite)

    '' Fields
    Private m_QueryHelper As V_CustomerPymtBalanceLiteQueryHelper = New V_CustomerPymtBalanceLiteQueryHelper()
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Left Nothing by the parameterless constructor. Loading and updating use it for their
    ''' services, so they need the DataManager constructor.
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
    ''' A row added through binding, such as a grid's new row, gets a new GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustomerPymtBalanceLite()
    End Function

    Public Function NewV_CustomerPymtBalanceLite() As V_CustomerPymtBalanceLite
        Return NewV_CustomerPymtBalanceLite(True)
    End Function

    ''' <summary>
    ''' With False, no GUID or defaults are set. The callers here fill the row from a dto right
    ''' away.
    ''' </summary>
    Public Function NewV_CustomerPymtBalanceLite(ByVal LoadDefaults As Boolean) As V_CustomerPymtBalanceLite
        Dim dbo As New V_CustomerPymtBalanceLite
        dbo.ParentList = Me
        If LoadDefaults Then
            dbo.DtoGUID = Guid.NewGuid()
            dbo.LoadDefaults()
        End If
        MyBase.Add(dbo)
        Return dbo
    End Function

    Public ReadOnly Property Query() As V_CustomerPymtBalanceLiteQueryHelper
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
        Dim dtoArray() As dtoV_CustomerPymtBalanceLite
        ' The local data service is preferred. The remote proxy is used only when it is absent.
        Dim vi As EmitterDataService = DataManager.EmitterDataService
        If vi IsNot Nothing Then
            dtoArray = vi.GetV_CustomerPymtBalanceLites(Query.DataQuery, DataManager.UserAuth).ToArray()
        Else
            Using Proxy As PosBeServiceClient = DataManager.DataService
                dtoArray = Proxy.GetV_CustomerPymtBalanceLites(Query.DataQuery, DataManager.UserAuth)
            End Using
        End If

        ' The list was cleared first, so a reload does not duplicate rows and an empty result
        ' leaves it empty.
        For Each dto As dtoV_CustomerPymtBalanceLite In dtoArray
            NewV_CustomerPymtBalanceLite(False).LoadDataFromDto(dto)
        Next
    End Sub

    '' Updates Data tables with any changes made to the collection. 
    '' This method should only be called once after all changes are made to the collection.
    Public Overrides Sub Update()
        ' One call posts inserted, changed and deleted rows. The returned dtos are merged back by
        ' GUID.
        Dim dtoList As List(Of dtoV_CustomerPymtBalanceLite) = New List(Of dtoV_CustomerPymtBalanceLite)()
        ' Get array of Dto objects from collection
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        'Post Inserted and updated items to database. Returns the dtoList with updated database id's
        Dim updatedDtoArray() As dtoV_CustomerPymtBalanceLite
        Dim vi As EmitterDataService = DataManager.EmitterDataService
        If vi IsNot Nothing Then
            updatedDtoArray = vi.UpdateV_CustomerPymtBalanceLites(dtoList.ToArray(), DataManager.UserAuth).ToArray()
        Else
            Dim Proxy As PosBeServiceClient = DataManager.DataService
            Try
                updatedDtoArray = Proxy.UpdateV_CustomerPymtBalanceLites(dtoList.ToArray(), DataManager.UserAuth)
            Finally
                Proxy.Close()
            End Try
        End If

        MergeDtos(updatedDtoArray)
    End Sub

    ''Merges a list of Dtos into the Collection.
    Public Sub MergeDtos(ByVal dtoList() As dtoV_CustomerPymtBalanceLite)
        ' Deleted dtos only clear their pending delete. Others update the row with that GUID, or
        ' add one if it is missing.
        For Each dto As dtoV_CustomerPymtBalanceLite In dtoList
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
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_CustomerPymtBalanceLite
        Dim EndNode As V_CustomerPymtBalanceLite = Nothing
        Dim matchingList = From s In Me Where s.DtoGUID = g Select s
        ' With duplicate GUIDs, only the first matching row is used.
        If matchingList IsNot Nothing AndAlso matchingList.Count > 0 Then

            'Existing Object
            EndNode = matchingList.ElementAtOrDefault(0)
        Else
            '' Not an existing object, add a new one to the collection
            EndNode = NewV_CustomerPymtBalanceLite(False)
        End If

        Return EndNode
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Backward walk keeps RemoveAt from shifting unvisited indexes. At most one entry is
        ' removed.
        For index As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(index).DtoGUID = g Then
                DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As V_CustomerPymtBalanceLiteCollection
        ' The copy keeps the DataManager but starts with a new query helper and an empty order
        ' field.
        Dim cln As New V_CustomerPymtBalanceLiteCollection(m_DataManager)
        For Each dbo As V_CustomerPymtBalanceLite In Me
            ' Add does not use AddNewCore, so clones get no new GUID or defaults.
            cln.Add(dbo.GetClone)
        Next
        Return cln
    End Function

End Class
