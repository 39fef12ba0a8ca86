' Keeps KeyMap objects in a bindable list and moves them to and from a data service as
' PosCommon.dtoKeyMap objects. Both load methods clear the list and rebuild it from DTOs fetched
' by query or by id. Update sends changed, inserted and deleted items, then merges the returned
' DTOs back by DtoGUID. Every service call goes through the DataManager passed to the constructor.
' It uses EmitterDataService when that is set, and otherwise DataService, which is closed after
' each call.
Imports System.ServiceModel
Imports GalriVik
Imports PosCommon
Imports PosCommon.ApplicationData


Public Class KeyMapCollection
    Inherits BindingListView(Of KeyMap)

    Private m_QueryHelper As PosCommon.KeyMapQueryHelper = New PosCommon.KeyMapQueryHelper
    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Supplies the services and UserAuth for every load and update. The parameterless constructor
    ''' leaves it Nothing, so loading or updating then fails with a NullReferenceException.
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

    'Replacement for NewKeyMap
    Protected Overrides Function AddNewCore() As Object
        ' Adds made by the binding layer, such as a grid's new row, go through NewKeyMap, so the
        ' new item gets a fresh DtoGUID, defaults and this list as its parent.
        Return NewKeyMap()
    End Function

    Public Function NewKeyMap() As KeyMap
        Return NewKeyMap(True)
    End Function

    ''' <summary>
    ''' Pass False when a DTO will fill the item straight afterwards: no GUID is generated and no
    ''' defaults are loaded, but the item is still appended to the list.
    ''' </summary>
    Public Function NewKeyMap(LoadDefaults As Boolean) As KeyMap
        Dim newKeyMapItem As New KeyMap
        newKeyMapItem.ParentList = Me
        If LoadDefaults = True Then
            newKeyMapItem.DtoGUID = Guid.NewGuid
            newKeyMapItem.LoadDefaults()
        End If
        Me.Add(newKeyMapItem)
        Return newKeyMapItem
    End Function

    Public ReadOnly Property Query As PosCommon.KeyMapQueryHelper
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
        ' The list is emptied before the fetch, so if the service call throws, the list stays
        ' empty rather than keeping its old items.
        Me.ClearItems()
        Dim ds = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoKeyMap
        If ds IsNot Nothing Then
            dtoList = ds.GetKeyMaps(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    dtoList = .GetKeyMaps(Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    ' Runs even when the call throws, so the fallback service is closed once per
                    ' load.
                    .Close()
                End Try
            End With
        End If

        For Each dto In dtoList
            NewKeyMap(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim ds = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoKeyMap
        If ds IsNot Nothing Then
            dtoList = ds.GetKeyMapWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    ' Only this path converts the id; the emitter path gets the Decimal unchanged.
                    ' CInt rounds half to even, so 6.5 becomes 6 and 7.5 becomes 8, and a value
                    ' outside the Int32 range throws OverflowException.
                    dtoList = .GetKeyMapWithDetails(CInt(Id), m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto In dtoList
            NewKeyMap(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim clrDto = New List(Of PosCommon.dtoKeyMap)
        ' Only items with HasChanges or IsInserted are sent, plus every entry in DeletedItems. For
        ' example, 10 items with 2 edited, 1 new and 1 deleted send 4 DTOs.
        clrDto.AddRange(From s As KeyMap In Me _
                        Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        clrDto.AddRange(From dBo As KeyMap In Me.DeletedItems Select dBo.GetDto)
        Dim ds = m_DataManager.EmitterDataService
        Dim clrUpdatedOrNew() As PosCommon.dtoKeyMap
        If ds IsNot Nothing Then
            clrUpdatedOrNew = ds.UpdateKeyMaps(clrDto.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    clrUpdatedOrNew = .UpdateKeyMaps(clrDto.ToArray, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        ' The DTOs the service returns, not the ones sent, are written back into the items.
        MergeDtos(clrUpdatedOrNew)
    End Sub

    ''' <summary>
    ''' A DTO marked IsDeleted clears its entry from DeletedItems. Any other DTO overwrites the item
    ''' with the same DtoGUID, or a newly appended item when none matches.
    ''' </summary>
    Sub MergeDtos(dtoList As PosCommon.dtoKeyMap())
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
    ''' If several items share a GUID, the first in list order is used. With no match, a blank item
    ''' without a GUID or defaults is appended, and the caller must fill it.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As KeyMap
        Dim clrTarget = From s As KeyMap In Me _
                      Where s.DtoGUID = g _
                      Select s
        Dim x As KeyMap = Nothing
        If clrTarget IsNot Nothing AndAlso clrTarget.Count > 0 Then
            x = clrTarget(0)
        Else
            x = NewKeyMap(False)
        End If
        Return x
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Scans from the end and stops at the first match, so each call removes at most one entry;
        ' an unknown GUID leaves DeletedItems unchanged.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
        Return
    End Sub

    ''' <summary>
    ''' Each item is copied through its own GetClone, and the copy shares this DataManager. Query,
    ''' OrderbyField and DeletedItems are not carried over, and items are added with Add, so
    ''' ParentList is not set here.
    ''' </summary>
    Public Function GetClone() As KeyMapCollection
        Dim newObject As New KeyMapCollection(m_DataManager)
        For Each dBo In Me
            newObject.Add(dBo.GetClone)
        Next
        Return newObject
    End Function
End Class
