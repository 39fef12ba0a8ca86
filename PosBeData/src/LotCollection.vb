' Keeps Lot objects in a bindable list and moves them to and from a data service as
' PosCommon.dtoLot objects. Loads clear the list and rebuild it from DTOs fetched by query or by
' id. Update sends changed, inserted and deleted lots, then merges the returned DTOs back by
' DtoGUID. Every call uses the constructor's DataManager, preferring EmitterDataService and
' otherwise using DataService, which is closed after each call.
Imports System.ServiceModel
Imports GalriVik
Imports PosCommon
Imports PosCommon.ApplicationData

Public Class LotCollection
    Inherits BindingListView(Of Lot)

    Private m_QueryHelper As PosCommon.LotQueryHelper = New PosCommon.LotQueryHelper
    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Left Nothing by the parameterless constructor, in which case loading or updating throws a
    ''' NullReferenceException.
    ''' </summary>
    Private m_DataManager As DataManager

    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    'Replacement for NewLot
    Protected Overrides Function AddNewCore() As Object
        ' Binding-driven adds get a fresh DtoGUID, defaults and this list as their parent through
        ' NewLot.
        Return NewLot()
    End Function

    Public Function NewLot() As Lot
        Return NewLot(True)
    End Function

    ''' <summary>
    ''' False skips the GUID and defaults because a DTO fills the lot right afterwards; the lot is
    ''' appended either way.
    ''' </summary>
    Public Function NewLot(LoadDefaults As Boolean) As Lot
        Dim newLotItem As New Lot
        newLotItem.ParentList = Me
        If LoadDefaults = True Then
            newLotItem.DtoGUID = Guid.NewGuid
            newLotItem.LoadDefaults()
        End If
        Me.Add(newLotItem)
        Return newLotItem
    End Function

    Public ReadOnly Property Query As PosCommon.LotQueryHelper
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
        ' Clearing first means a failed fetch leaves the list empty.
        Me.ClearItems()
        Dim ds = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoLot
        If ds IsNot Nothing Then
            dtoList = ds.GetLots(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    dtoList = .GetLots(Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    ' Closed whether or not the call throws.
                    .Close()
                End Try
            End With
        End If

        For Each dto In dtoList
            NewLot(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim ds = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoLot
        If ds IsNot Nothing Then
            dtoList = ds.GetLotWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    ' CInt rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4, and a value
                    ' outside the Int32 range throws OverflowException; the emitter path keeps the
                    ' Decimal.
                    dtoList = .GetLotWithDetails(CInt(Id), m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto In dtoList
            NewLot(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim clrDto = New List(Of PosCommon.dtoLot)
        ' Unchanged lots are skipped. Every entry in DeletedItems is sent so the service can
        ' remove it.
        clrDto.AddRange(From s As Lot In Me _
                        Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        clrDto.AddRange(From dBo As Lot In Me.DeletedItems Select dBo.GetDto)
        Dim ds = m_DataManager.EmitterDataService
        Dim clrUpdatedOrNew() As PosCommon.dtoLot
        If ds IsNot Nothing Then
            clrUpdatedOrNew = ds.UpdateLots(clrDto.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    clrUpdatedOrNew = .UpdateLots(clrDto.ToArray, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        MergeDtos(clrUpdatedOrNew)
    End Sub

    ''' <summary>
    ''' A DTO marked IsDeleted clears its DeletedItems entry. Any other DTO updates the lot with the
    ''' same DtoGUID, or a newly appended lot.
    ''' </summary>
    Sub MergeDtos(dtoList As PosCommon.dtoLot())
        For Each ds In dtoList
            With ds
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(ds)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' The first match in list order wins. With no match, a blank lot is appended that has no GUID
    ''' or defaults until the caller loads it.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Lot
        Dim clrTarget = From s As Lot In Me _
                      Where s.DtoGUID = g _
                      Select s
        Dim x As Lot = Nothing
        If clrTarget IsNot Nothing AndAlso clrTarget.Count > 0 Then
            x = clrTarget(0)
        Else
            x = NewLot(False)
        End If
        Return x
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Removes at most one entry, searching from the end.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
        Return
    End Sub

    ''' <summary>
    ''' Lots are copied with their own GetClone and share this DataManager. Query, OrderbyField and
    ''' DeletedItems start empty in the copy.
    ''' </summary>
    Public Function GetClone() As LotCollection
        Dim newObject As New LotCollection(m_DataManager)
        For Each dBo In Me
            newObject.Add(dBo.GetClone)
        Next
        Return newObject
    End Function
End Class
