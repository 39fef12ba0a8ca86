' Keeps a bindable list of gift cards in step with the back-end service. The load methods empty
' the list and refill it from DTOs fetched through the DataManager's EmitterDataService when one
' exists, or else through a PosBeServiceClient that is closed afterwards. Update sends changed,
' inserted and deleted cards in one batch, and MergeDtos folds the returned DTOs back in, matching
' them to members by DtoGUID. Loaded and merged cards are created through NewGiftCard, which sets
' this list as their ParentList.
Imports GalriVik


Public Class GiftCardCollection
    Inherits BindingListView(Of GiftCard)


#Region " Private Variables "
    Private m_QueryHelper As New PosCommon.GiftCardQueryHelper
    Private m_OrderByField As String = "Card_No_TX"
    ''' <summary>
    ''' The load and update methods dereference this, so a list built with the parameterless
    ''' constructor cannot call them.
    ''' </summary>
    Private m_DataManager As DataManager
#End Region

#Region " Constructors "

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

#End Region

#Region " Public Properties "

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#End Region

#Region " AddNewCore "
    ''' <summary>
    ''' New rows added through the list go through NewGiftCard, so each gets a fresh DtoGUID and
    ''' defaults and is already parented to this list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewGiftCard()
    End Function

    Public Function NewGiftCard() As GiftCard
        Return NewGiftCard(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults True, the card gets a new DtoGUID, which is what lets MergeDtos find it
    ''' again among the service's returned DTOs. The loaders pass False because DTO data is loaded
    ''' straight afterwards.
    ''' </summary>
    Public Function NewGiftCard(ByVal LoadDefaults As Boolean) As GiftCard
        Dim dBo As GiftCard = New GiftCard
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function
#End Region

#Region " Query / Order By "



    Public ReadOnly Property Query() As PosCommon.GiftCardQueryHelper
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

#End Region

#Region " Load Methods "


    ''' <summary>
    ''' The list is cleared before fetching, so if the service call throws, the list is left empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim dtoList() As PosCommon.dtoGiftCard
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        ' The EmitterDataService result is copied into an array. The client is closed in Finally
        ' even when the call throws.
        If ds IsNot Nothing Then
            dtoList = ds.GetGiftCards(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim bsv As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = bsv.GetGiftCards(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                bsv.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoGiftCard In dtoList
            NewGiftCard(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' This follows the same fetch-and-fill steps for the card identified by Id with its details.
    ''' The result is an array, so none, one or several cards may come back.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim dtoList() As PosCommon.dtoGiftCard
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        If ds IsNot Nothing Then
            dtoList = ds.GetGiftCardWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim bsv As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = bsv.GetGiftCardWithDetails(Id, m_DataManager.UserAuth)
            Finally
                bsv.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoGiftCard In dtoList
            NewGiftCard(False).LoadDataFromDto(dto)
        Next

    End Sub


#End Region

#Region " Update and Merge "
    ''' <summary>
    ''' The batch holds every current card that HasChanges or IsInserted, followed by a DTO for each
    ''' card in DeletedItems. It is sent even when empty.
    ''' </summary>
    Public Overrides Sub Update()


        Dim dtoList As List(Of PosCommon.dtoGiftCard) = New List(Of PosCommon.dtoGiftCard)

        dtoList.AddRange((From s As GiftCard In Me
                         Where (s.HasChanges = True) Or (s.IsInserted = True)
                         Select s.GetDto()))

        dtoList.AddRange((From dBo As GiftCard In Me.DeletedItems
                         Select dBo.GetDto()))


        Dim dtoUpdatedList() As PosCommon.dtoGiftCard
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        If ds IsNot Nothing Then
            dtoUpdatedList = ds.UpdateGiftCards(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim bsv As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoUpdatedList = bsv.UpdateGiftCards(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                bsv.Close()
            End Try
        End If

        MergeDtos(dtoUpdatedList)


    End Sub

    ''' <summary>
    ''' A DTO flagged IsDeleted only drops the matching DeletedItems entry. Any other DTO reloads
    ''' the member with its DtoGUID, or becomes a new member if no GUID matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoGiftCard)
        For Each dto As PosCommon.dtoGiftCard In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' With no match, a new card without defaults is appended and returned, so the caller always
    ''' gets a member of this list.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As GiftCard
        Dim dBo As GiftCard = Nothing
        Dim linqList As IEnumerable(Of GiftCard)
        linqList = (From s As GiftCard In Me
                     Where (s.DtoGUID = g)
                     Select s)
        If linqList IsNot Nothing AndAlso linqList.Count > 0 Then
            dBo = linqList(0)
        Else
            dBo = Me.NewGiftCard(False)
        End If
        Return dBo
    End Function

    ''' <summary>
    ''' Walking backwards with Exit For removes only the last entry carrying this GUID. With no
    ''' match, nothing changes.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = MyBase.DeletedItems.Count - 1 To 0 Step -1
            If MyBase.DeletedItems.Item(i).DtoGUID = g Then
                MyBase.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


#End Region

#Region " Clone "
    ''' <summary>
    ''' The copy shares this DataManager, and each item is cloned with GetClone.
    ''' </summary>
    Public Function GetClone() As GiftCardCollection
        Dim cloneCollection As New GiftCardCollection(m_DataManager)
        For Each item As GiftCard In Me
            cloneCollection.Add(item.GetClone)
        Next
        Return cloneCollection
    End Function

#End Region

End Class
