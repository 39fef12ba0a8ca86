Imports GalriVik
Imports PosCommon

 

''' <summary>
''' Bindable list of customer payment balance rows. Service results are matched to rows by DtoGUID,
''' so each GUID must be unique across the list and its deleted items.
''' </summary>
Public Class V_CustomerPymtBalanceCollection
    Inherits BindingListView(Of V_CustomerPymtBalance)

    '' Fields
    Private m_QueryHelper As V_CustomerPymtBalanceQueryHelper = New V_CustomerPymtBalanceQueryHelper()
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Nothing when built with the parameterless constructor. Load and Update read the data
    ''' services through it and need a list built with a DataManager.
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
    ''' The binding add-new path, such as a new grid row, creates a row with a fresh GUID and
    ''' default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustomerPymtBalance()
    End Function

    Public Function NewV_CustomerPymtBalance() As V_CustomerPymtBalance
        Return NewV_CustomerPymtBalance(True)
    End Function

    ''' <summary>
    ''' Passing False leaves the GUID and defaults unset. Every caller here loads the row from a dto
    ''' immediately.
    ''' </summary>
    Public Function NewV_CustomerPymtBalance(ByVal LoadDefaults As Boolean) As V_CustomerPymtBalance
        Dim dbo As New V_CustomerPymtBalance
        dbo.ParentList = Me
        If LoadDefaults Then
            dbo.DtoGUID = Guid.NewGuid()
            dbo.LoadDefaults()
        End If
        MyBase.Add(dbo)
        Return dbo
    End Function

    Public ReadOnly Property Query() As V_CustomerPymtBalanceQueryHelper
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
        Dim dtoArray() As dtoV_CustomerPymtBalance
        ' When a local data service is present it is used. Otherwise the remote proxy is opened
        ' and disposed around the single call.
        Dim vi As EmitterDataService = DataManager.EmitterDataService
        If vi IsNot Nothing Then
            dtoArray = vi.GetV_CustomerPymtBalances(Query.DataQuery, DataManager.UserAuth).ToArray()
        Else
            Using Proxy As PosBeServiceClient = DataManager.DataService
                dtoArray = Proxy.GetV_CustomerPymtBalances(Query.DataQuery, DataManager.UserAuth)
            End Using
        End If

        For Each dto As dtoV_CustomerPymtBalance In dtoArray
            NewV_CustomerPymtBalance(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the whole list with the rows returned for Id. An empty result leaves the list
    ''' empty.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ''' Make sure list is empty before loading
        MyBase.ClearItems()

        Dim dtoArray() As dtoV_CustomerPymtBalance
        Dim vi As EmitterDataService = DataManager.EmitterDataService
        If vi IsNot Nothing Then
            dtoArray = vi.GetV_CustomerPymtBalanceWithDetails(Id, DataManager.UserAuth).ToArray()
        Else
            Using Proxy As PosBeServiceClient = DataManager.DataService
                dtoArray = Proxy.GetV_CustomerPymtBalanceWithDetails(Id, DataManager.UserAuth)
            End Using
        End If

        ''' Load data from Dto
        For Each dto As dtoV_CustomerPymtBalance In dtoArray
            NewV_CustomerPymtBalance(False).LoadDataFromDto(dto)
        Next
    End Sub

    '' Updates Data tables with any changes made to the collection. 
    '' This method should only be called once after all changes are made to the collection.
    Public Overrides Sub Update()
        ' Inserted, changed and deleted rows are posted together. The service returns dtos
        ' carrying the same GUIDs with database values filled in, which MergeDtos copies back.
        Dim dtoList As List(Of dtoV_CustomerPymtBalance) = New List(Of dtoV_CustomerPymtBalance)()
        ' Get array of Dto objects from collection
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        'Post Inserted and updated items to database. Returns the dtoList with updated database id's
        Dim updatedDtoArray() As dtoV_CustomerPymtBalance
        Dim vi As EmitterDataService = DataManager.EmitterDataService
        If vi IsNot Nothing Then
            updatedDtoArray = vi.UpdateV_CustomerPymtBalances(dtoList.ToArray(), DataManager.UserAuth).ToArray()
        Else
            Dim Proxy As PosBeServiceClient = DataManager.DataService
            Try
                updatedDtoArray = Proxy.UpdateV_CustomerPymtBalances(dtoList.ToArray(), DataManager.UserAuth)
            Finally
                Proxy.Close()
            End Try
        End If

        MergeDtos(updatedDtoArray)
    End Sub

    ''Merges a list of Dtos into the Collection.
    Public Sub MergeDtos(ByVal dtoList() As dtoV_CustomerPymtBalance)
        ' A deleted dto only drops the matching entry from DeletedItems. Others refresh the row
        ' with the same GUID, or add a new row when none matches.
        For Each dto As dtoV_CustomerPymtBalance In dtoList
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
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_CustomerPymtBalance
        Dim EndNode As V_CustomerPymtBalance = Nothing
        Dim matchingList = From s In Me Where s.DtoGUID = g Select s
        ' If two rows share a GUID, only the first is returned and updated.
        If matchingList IsNot Nothing AndAlso matchingList.Count > 0 Then

            'Existing Object
            EndNode = matchingList.ElementAtOrDefault(0)
        Else
            '' Not an existing object, add a new one to the collection
            EndNode = NewV_CustomerPymtBalance(False)
        End If

        Return EndNode
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Iterates from the end so RemoveAt leaves the remaining indexes valid. Only one entry is
        ' removed per GUID.
        For index As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(index).DtoGUID = g Then
                DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As V_CustomerPymtBalanceCollection
        ' Only rows and the DataManager carry over. Query and OrderbyField start fresh.
        Dim cln As New V_CustomerPymtBalanceCollection(m_DataManager)
        For Each dbo As V_CustomerPymtBalance In Me
            ' Add bypasses AddNewCore, so clones receive no new GUID or defaults.
            cln.Add(dbo.GetClone)
        Next
        Return cln
    End Function

End Class
