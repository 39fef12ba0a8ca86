' Keeps a bindable list of gift card detail rows in step with the back-end service, either on its
' own or as the child list of one GiftCard. Every service call resolves its DataManager through
' the DataManager property, which falls back to the parent card's list when none was given
' directly. The load methods clear and refill the list from DTOs. Update sends changed, inserted
' and deleted rows in one batch, and MergeDtos reconciles the returned DTOs by DtoGUID.
Imports GalriVik

Public Class GiftCardDtlCollection
    Inherits BindingListView(Of GiftCardDtl)


#Region " Private Variables "
    Private m_QueryHelper As New PosCommon.GiftCardDtlQueryHelper
    Private m_OrderByField As String = "Trans_DT"
    Private m_DataManager As DataManager
    ''' <summary>
    ''' This is set only by the parent constructor and is the source of the DataManager when
    ''' m_DataManager is Nothing.
    ''' </summary>
    Private m_ParentGiftCard As GiftCard
#End Region

#Region " Constructors "

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' A list built this way has no DataManager of its own. It depends on parentO having a
    ''' ParentList whose DataManager is set.
    ''' </summary>
    Public Sub New(ByVal parentO As GiftCard)
        m_ParentGiftCard = parentO
    End Sub

    Public Sub New()
    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' The directly given manager wins. Otherwise the chain goes card, then its ParentList, then
    ''' that list's DataManager. With neither a manager nor a parent, reading this dereferences
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentGiftCard.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

#End Region

#Region " AddNewCore "
    Protected Overrides Function AddNewCore() As Object
        Return NewGiftCardDtl()
    End Function

    Public Function NewGiftCardDtl() As GiftCardDtl
        Return NewGiftCardDtl(True)
    End Function

    ''' <summary>
    ''' LoadDefaults True gives the row a new DtoGUID so later merges can match it. Loaders pass
    ''' False because the DTO supplies the data.
    ''' </summary>
    Public Function NewGiftCardDtl(ByVal LoadDefaults As Boolean) As GiftCardDtl
        Dim dBo As GiftCardDtl = New GiftCardDtl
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



    Public ReadOnly Property Query() As PosCommon.GiftCardDtlQueryHelper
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
    ''' The list is emptied before the fetch, so a failing call leaves it empty. Each lookup of
    ''' Me.DataManager re-walks the parent chain when no manager was given directly.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim dtoList() As PosCommon.dtoGiftCardDtl
        Dim ds As EmitterDataService = Me.DataManager.EmitterDataService
        ' The EmitterDataService result is copied into an array. The client path closes the client
        ' in Finally even if the call throws.
        If ds IsNot Nothing Then
            dtoList = ds.GetGiftCardDtls(Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            Dim bsv As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = bsv.GetGiftCardDtls(Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                bsv.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoGiftCardDtl In dtoList
            NewGiftCardDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' The detail rows for Id are fetched the same way. Any number of DTOs, including none, may be
    ''' returned.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim dtoList() As PosCommon.dtoGiftCardDtl
        Dim ds As EmitterDataService = Me.DataManager.EmitterDataService
        If ds IsNot Nothing Then
            dtoList = ds.GetGiftCardDtlWithDetails(Id, Me.DataManager.UserAuth).ToArray
        Else
            Dim bsv As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = bsv.GetGiftCardDtlWithDetails(Id, Me.DataManager.UserAuth)
            Finally
                bsv.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoGiftCardDtl In dtoList
            NewGiftCardDtl(False).LoadDataFromDto(dto)
        Next

    End Sub


#End Region

#Region " Update and Merge "
    ''' <summary>
    ''' The batch is every current row with HasChanges or IsInserted, plus a DTO for each row in
    ''' DeletedItems. The call is made even with an empty batch.
    ''' </summary>
    Public Overrides Sub Update()


        Dim dtoList As List(Of PosCommon.dtoGiftCardDtl) = New List(Of PosCommon.dtoGiftCardDtl)

        dtoList.AddRange((From s As GiftCardDtl In Me
                         Where (s.HasChanges = True) Or (s.IsInserted = True)
                         Select s.GetDto()))

        dtoList.AddRange((From dBo As GiftCardDtl In Me.DeletedItems
                         Select dBo.GetDto()))


        Dim dtoUpdatedList() As PosCommon.dtoGiftCardDtl
        Dim ds As EmitterDataService = Me.DataManager.EmitterDataService
        If ds IsNot Nothing Then
            dtoUpdatedList = ds.UpdateGiftCardDtls(dtoList.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim bsv As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoUpdatedList = bsv.UpdateGiftCardDtls(dtoList.ToArray, Me.DataManager.UserAuth)
            Finally
                bsv.Close()
            End Try
        End If

        MergeDtos(dtoUpdatedList)


    End Sub

    ''' <summary>
    ''' Deleted DTOs only clear the matching DeletedItems entry. Others reload the member sharing
    ''' their DtoGUID, or a newly appended row when none does.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoGiftCardDtl)
        For Each dto As PosCommon.dtoGiftCardDtl In dtoList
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
    ''' This returns the first member whose DtoGUID equals g. Otherwise it appends a row without
    ''' defaults, so the result is always in this list.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As GiftCardDtl
        Dim dBo As GiftCardDtl = Nothing
        Dim linqList As IEnumerable(Of GiftCardDtl)

        linqList = (From s As GiftCardDtl In Me
                     Where (s.DtoGUID = g)
                     Select s)
        If linqList IsNot Nothing AndAlso linqList.Count > 0 Then
            dBo = linqList(0)
        Else
            dBo = Me.NewGiftCardDtl(False)
        End If
        Return dBo
    End Function

    ''' <summary>
    ''' The backward walk stops at the first hit, removing only the last entry with this GUID. No
    ''' match leaves DeletedItems untouched.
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
    Public Function GetClone() As GiftCardDtlCollection
        ' Items are cloned and this list's DataManager is passed on. The query helper and order-by
        ' field start at their defaults.
        Dim cloneCollection As New GiftCardDtlCollection(If(m_ParentGiftCard Is Nothing, m_DataManager, DataManager))
        For Each item As GiftCardDtl In Me
            cloneCollection.Add(item.GetClone)
        Next
        Return cloneCollection
    End Function

#End Region

End Class
