' Keeps the detail rows of a lot in a bindable list and exchanges them with a data service as DTO
' arrays. Each load clears the list and fetches DTOs. It uses the DataManager's EmitterDataService
' when one exists, otherwise its DataService, and then builds one item per DTO. Update sends
' inserted, changed and deleted items, and MergeDtos matches the returned DTOs back to items by
' DtoGUID. Every item created here points back to this list through ParentList. The list finds its
' DataManager either directly or through its owning Lot.
Imports System.ServiceModel
Imports GalriVik
Imports PosCommon


Public Class LotDtlCollection
    Inherits BindingListView(Of LotDtl)

    Private m_QueryHelper As New LotDtlQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Set only by the DataManager constructor; while it is Nothing the DataManager property
    ''' reaches through m_ParentLot instead.
    ''' </summary>
    Private m_DataManager As DataManager
    Private m_ParentLot As Lot

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New(ByVal parentO As Lot)
        m_ParentLot = parentO
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            ' Precondition: one of the two argument constructors must have been used, since with
            ' neither a DataManager nor a parent Lot this branch dereferences a Nothing
            ' m_ParentLot.
            If m_DataManager Is Nothing Then
                Return m_ParentLot.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property


    ''' <summary>
    ''' Routes the base list's add-new path through NewLotDtl, so rows added from a bound control
    ''' also get a fresh DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object

        Return NewLotDtl()
    End Function

    Public Function NewLotDtl() As LotDtl
        Return NewLotDtl(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets no GUID or defaults, because callers fill it from a
    ''' DTO that carries its own DtoGUID. With True, the new GUID is what lets MergeDtos find this
    ''' item again in the service's reply. The item is already in the list on return.
    ''' </summary>
    Public Function NewLotDtl(ByVal LoadDefaults As Boolean) As LotDtl
        Dim dBo As New LotDtl
        dBo.ParentList = Me
        If LoadDefaults = True Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query As LotDtlQueryHelper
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
    ''' Clearing happens before the call, so if the service throws the list is left empty rather
    ''' than holding old rows; the filter comes from Query.DataQuery, so set Query criteria first.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtoList As dtoLotDtl()
        Dim eSvc = DataManager.EmitterDataService
        If eSvc IsNot Nothing Then
            dtoList = eSvc.GetLotDtls(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim dSvc = DataManager.DataService
            Try
                dtoList = dSvc.GetLotDtls(Query.DataQuery, DataManager.UserAuth)
            Finally
                ' Finally closes the DataService client even when the call throws; the
                ' EmitterDataService branch is not closed here.
                dSvc.Close()
            End Try
        End If
        For Each dto In dtoList
            NewLotDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim dtoList As dtoLotDtl()
        Dim eSvc = DataManager.EmitterDataService
        If eSvc IsNot Nothing Then
            dtoList = eSvc.GetLotDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim dSvc = DataManager.DataService
            Try
                ' Convert.ToInt32 rounds the Decimal to the nearest even integer, so 7.5 becomes 8
                ' and 6.5 becomes 6, and it throws OverflowException outside the Int32 range; the
                ' EmitterDataService branch passes the Decimal unchanged.
                dtoList = dSvc.GetLotDtlWithDetails(Convert.ToInt32(Id), DataManager.UserAuth)
            Finally
                dSvc.Close()
            End Try
        End If
        For Each dto In dtoList
            NewLotDtl(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoLotDtl)
        ' Unchanged items are not sent; adding DeletedItems means inserts, edits and deletes
        ' travel in one array, e.g. one edited row plus two deleted rows gives three DTOs.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim dtoArr As dtoLotDtl()
        Dim eSvc As EmitterDataService = DataManager.EmitterDataService
        If eSvc IsNot Nothing Then
            dtoArr = eSvc.UpdateLotDtls(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim dSvc = DataManager.DataService
            Try
                dtoArr = dSvc.UpdateLotDtls(dtoList.ToArray, DataManager.UserAuth)
            Finally
                dSvc.Close()
            End Try
        End If
        MergeDtos(dtoArr)
    End Sub

    ''' <summary>
    ''' A deleted DTO only drops its entry from DeletedItems; any other DTO refreshes the item with
    ''' the same DtoGUID, or appends a new item when no item has that GUID.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoLotDtl())
        For Each dto As dtoLotDtl In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' With duplicate GUIDs the first match in list order wins; a miss appends an empty item
    ''' without defaults, ready for LoadDataFromDto.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As LotDtl
        Dim mList As LotDtl = Nothing
        Dim colView As IEnumerable(Of LotDtl) = (From s In Me Where (s.DtoGUID = g) Select s)
        If (colView IsNot Nothing) AndAlso (colView.Count > 0) Then
            mList = colView.ElementAtOrDefault(0)
        Else
            mList = Me.NewLotDtl(False)
        End If
        Return mList

    End Function

    ''' <summary>
    ''' Walks DeletedItems from the end and stops at the first hit, so only the last entry with that
    ''' GUID is removed; no match changes nothing.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        Dim i As Integer
        For i = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' Only current entries are copied, not DeletedItems. The clone gets m_DataManager, which is
    ''' Nothing for a lot-owned list, and also the parent Lot, so it still finds its DataManager.
    ''' </summary>
    Public Function GetClone() As LotDtlCollection
        Dim newColl As New LotDtlCollection(m_DataManager)
        newColl.m_ParentLot = m_ParentLot

        For Each child As LotDtl In Me
            newColl.Add(child.GetClone)
        Next
        Return newColl
    End Function

End Class
