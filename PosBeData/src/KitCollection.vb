' Keeps Kit objects in a bindable list and moves them to and from a data service as
' PosCommon.dtoKit objects. Loads clear the list and rebuild it from DTOs fetched by query or by
' id. Update sends changed, inserted and deleted items, then merges the returned DTOs back by
' DtoGUID. The list's DataManager is either given directly or reached through an owning V_Item's
' ParentList, and every service call resolves it through the DataManager property.
' EmitterDataService is used when it is set; otherwise DataService is used and closed after each
' call.
Imports System.ServiceModel
Imports GalriVik
Imports PosCommon
Imports PosCommon.ApplicationData
Imports StoreLiveXchange

Public Class KitCollection
    Inherits BindingListView(Of Kit)

    Private m_QueryHelper As PosCommon.KitQueryHelper = New PosCommon.KitQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    ''' <summary>
    ''' Owning item, used only as the route to a DataManager when none was given directly.
    ''' </summary>
    Private m_ParentV_Item As V_Item

    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager Nothing. The DataManager property reaches the parent's manager.
    ''' </summary>
    Sub New(parentO As V_Item)
        m_ParentV_Item = parentO
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            If m_DataManager Is Nothing Then
                ' With neither a DataManager nor a parent, as after the parameterless constructor,
                ' this throws a NullReferenceException, so loading and updating need one of the
                ' other constructors.
                Return m_ParentV_Item.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    'Replacement for NewKit
    Protected Overrides Function AddNewCore() As Object
        ' Adds made by the binding layer go through NewKit, so a new row gets a fresh DtoGUID,
        ' defaults and this list as its parent.
        Return NewKit()
    End Function

    Public Function NewKit() As Kit
        Return NewKit(True)
    End Function

    ''' <summary>
    ''' Pass False when a DTO will fill the item straight afterwards: no GUID is generated and no
    ''' defaults are loaded, but the item is still appended.
    ''' </summary>
    Public Function NewKit(LoadDefaults As Boolean) As Kit
        Dim newKitItem As New Kit
        newKitItem.ParentList = Me
        If LoadDefaults = True Then
            newKitItem.DtoGUID = Guid.NewGuid
            newKitItem.LoadDefaults()
        End If
        Me.Add(newKitItem)
        Return newKitItem
    End Function

    Public ReadOnly Property Query As PosCommon.KitQueryHelper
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
        ' The list is emptied before the fetch, so a failed service call leaves it empty.
        Me.ClearItems()
        Dim ds = DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoKit
        If ds IsNot Nothing Then
            dtoList = ds.GetKits(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            ' Each use of DataManager re-runs the property, which may walk through the parent
            ' V_Item again. The fallback service is closed in Finally even when the call throws.
            With DataManager.DataService
                Try
                    dtoList = .GetKits(Query.DataQuery, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto In dtoList
            NewKit(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim ds = DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoKit
        If ds IsNot Nothing Then
            dtoList = ds.GetKitWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    ' Only this path converts the id. CInt rounds half to even, so 6.5 becomes 6
                    ' and 7.5 becomes 8, and a value outside the Int32 range throws
                    ' OverflowException.
                    dtoList = .GetKitWithDetails(CInt(Id), DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto In dtoList
            NewKit(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim clrDto = New List(Of PosCommon.dtoKit)
        ' Only items with HasChanges or IsInserted are sent, plus all of DeletedItems. For
        ' example, 5 kits with 1 edited and 2 deleted send 3 DTOs.
        clrDto.AddRange(From s As Kit In Me _
                        Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        clrDto.AddRange(From dBo As Kit In Me.DeletedItems Select dBo.GetDto)
        Dim ds = DataManager.EmitterDataService
        Dim clrUpdatedOrNew() As PosCommon.dtoKit
        If ds IsNot Nothing Then
            clrUpdatedOrNew = ds.UpdateKits(clrDto.ToArray, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    clrUpdatedOrNew = .UpdateKits(clrDto.ToArray, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        ' The returned DTOs, not the ones sent, are written back into the items.
        MergeDtos(clrUpdatedOrNew)
    End Sub

    ''' <summary>
    ''' A DTO marked IsDeleted clears its entry from DeletedItems. Any other DTO overwrites the kit
    ''' with the same DtoGUID, or a newly appended one when none matches.
    ''' </summary>
    Sub MergeDtos(dtoList As PosCommon.dtoKit())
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
    ''' If several kits share a GUID, the first in list order is used. With no match, a blank kit
    ''' without a GUID or defaults is appended for the caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Kit
        Dim clrTarget = From s As Kit In Me _
                      Where s.DtoGUID = g _
                      Select s
        Dim x As Kit = Nothing
        If clrTarget IsNot Nothing AndAlso clrTarget.Count > 0 Then
            x = clrTarget(0)
        Else
            x = NewKit(False)
        End If
        Return x
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and stops at the first match, so each call removes at most one entry.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
        Return
    End Sub

    ''' <summary>
    ''' The DataManager field and the parent V_Item are kept, so a clone of a V_Item-owned list
    ''' still finds its DataManager. Query, OrderbyField and DeletedItems start empty.
    ''' </summary>
    Public Function GetClone() As KitCollection
        Dim newObject As New KitCollection(m_DataManager)
        newObject.m_ParentV_Item = m_ParentV_Item
        For Each dBo In Me
            ' Items are added with Add, not NewKit, so ParentList is not assigned here.
            newObject.Add(dBo.GetClone)
        Next
        Return newObject
    End Function
End Class
