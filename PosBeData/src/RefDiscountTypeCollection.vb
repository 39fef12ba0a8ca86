' Keeps a bindable list of RefDiscountType items in step with a remote service. Each load clears
' the list and rebuilds it from DTOs fetched through the DataManager's EmitterDataService when one
' is set, otherwise through its PosBeServiceClient, which is closed after each call. Update sends
' inserted, changed and deleted items and merges the reply back by DtoGUID, so a returned DTO
' updates the item sharing its GUID instead of adding a copy.
Imports GalriVik
Imports PosCommon

Public Class RefDiscountTypeCollection
    Inherits BindingListView(Of RefDiscountType)

    ''' <summary>
    ''' Its DataQuery is the filter LoadDataUsingQuery sends; one helper lives as long as the
    ''' collection.
    ''' </summary>
    Private m_QueryHelper As RefDiscountTypeQueryHelper = New RefDiscountTypeQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        m_DataManager = dm

    End Sub

    ''' <summary>
    ''' Leaves DataManager as Nothing, so this instance cannot load or update.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Routes new-row requests to NewRefDiscountType, so such rows get a fresh DtoGUID and defaults
    ''' and are already in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefDiscountType()
    End Function

    Public Function NewRefDiscountType() As RefDiscountType
        Return NewRefDiscountType(True)
    End Function

    ''' <summary>
    ''' True suits rows created here: a new GUID plus defaults. False leaves the GUID and fields to
    ''' LoadDataFromDto when loading or merging server data. ParentList is set before Add.
    ''' </summary>
    Public Function NewRefDiscountType(LoadDefaults As Boolean) As RefDiscountType
        Dim newItem As RefDiscountType = New RefDiscountType
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid()
            newItem.LoadDefaults()
        End If

        Me.Add(newItem)
        Return newItem
    End Function

    Public ReadOnly Property Query As RefDiscountTypeQueryHelper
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

    Public Sub LoadDataUsingQuery()
        Dim Client As EmitterDataService
        ' Cleared before the call, so if the service throws the list stays empty.
        Me.ClearItems()


        Client = Me.DataManager.EmitterDataService
        Dim dtoList As dtoRefDiscountType()

        ' EmitterDataService is preferred when present; the fallback client is closed in Finally
        ' even if the call throws.
        If Client IsNot Nothing Then
            dtoList = Client.GetRefDiscountTypes(Me.Query.DataQuery, DataManager.UserAuth).ToArray()
        Else

            Dim DataService As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = DataService.GetRefDiscountTypes(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                DataService.Close()
            End Try
        End If
        For Each myDto As Object In dtoList

            Dim newItem As RefDiscountType = NewRefDiscountType(False)
            newItem.LoadDataFromDto(myDto)
        Next
    End Sub

    ''' <summary>
    ''' Always goes through DataService, never EmitterDataService.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As String)
        Me.ClearItems()

        Dim ds = Me.DataManager.DataService
        Dim dtoList As PosCommon.dtoRefDiscountType() = Nothing
        Try
            dtoList = ds.GetRefDiscountTypeWithDetails(Id, DataManager.UserAuth)
        Finally
            ds.Close()
        End Try

        For Each myDto As Object In dtoList
            Dim m As RefDiscountType = Me.NewRefDiscountType(False)
            m.LoadDataFromDto(myDto)

        Next

    End Sub

    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoRefDiscountType)
        ' Only inserted or changed live items are sent, plus every entry of DeletedItems: with one
        ' edited, one new and one deleted item out of five, three DTOs go out.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim Client As EmitterDataService
        Client = Me.DataManager.EmitterDataService

        Dim retDtoList As dtoRefDiscountType()
        If Client IsNot Nothing Then
            retDtoList = Client.UpdateRefDiscountTypes(dtoList.ToArray(), DataManager.UserAuth).ToArray
        Else

            Dim DataService As PosBeServiceClient = Me.DataManager.DataService
            Try
                retDtoList = DataService.UpdateRefDiscountTypes(dtoList.ToArray(), DataManager.UserAuth)
            Finally
                DataService.Close()
            End Try

        End If
        Me.MergeDtos(retDtoList)

    End Sub

    ''' <summary>
    ''' A deleted DTO drops its entry from DeletedItems; any other updates the item with the same
    ''' DtoGUID or appends a new one, so a locally added row whose GUID comes back is reloaded, not
    ''' duplicated.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoRefDiscountType())
        For Each dBo In dtoList

            If dBo.IsDeleted Then
                Me.RemoveDeletedItemFromCollectionByGUID(dBo.DtoGUID)
            Else
                Dim myMergeItem = Me.GetMatchingOrNewMemberByGUID(dBo.DtoGUID)
                myMergeItem.LoadDataFromDto(dBo)
            End If
        Next

    End Sub

    ''' <summary>
    ''' With duplicate GUIDs only the first match is returned; with none, a new item without
    ''' defaults is appended.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefDiscountType

        Dim retItem As RefDiscountType = Nothing

        Dim existItems = From s In Me Where s.DtoGUID = g Select s

        If existItems IsNot Nothing AndAlso existItems.Count > 0 Then
            retItem = existItems(0)
        Else
            retItem = Me.NewRefDiscountType(False)
        End If

        Return retItem

    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and stops at the first match, so at most one entry is removed.
        For index As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' The clone shares m_DataManager and holds item copies, but gets a fresh query helper and an
    ''' empty order field.
    ''' </summary>
    Public Function GetClone() As RefDiscountTypeCollection
        Dim myClone = New RefDiscountTypeCollection(m_DataManager)
        For Each p As RefDiscountType In Me
            myClone.Add(p.GetClone)
        Next
        Return myClone
    End Function

End Class
