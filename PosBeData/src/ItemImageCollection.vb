' Holds a bindable list of ItemImage records and exchanges them with a data service as
' dtoItemImage arrays. A list either carries its own DataManager or belongs to a V_Item and
' borrows the DataManager of that item's parent list. Every load and update resolves it through
' the DataManager property. Loads clear the list and rebuild it from the returned dtos, while
' Update sends changed, inserted and pending-deleted members and merges the reply by DtoGUID.
Imports System.ComponentModel
Imports Emitter
Imports GalriVik
Imports PosCommon

Public Class ItemImageCollection

    Inherits BindingListView(Of ItemImage)

    Private m_QueryHelper As New ItemImageQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set by the V_Item constructor and copied by GetClone. It is read only when m_DataManager is
    ''' Nothing.
    ''' </summary>
    Private m_ParentV_Item As V_Item
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New(parentO As V_Item)
            m_ParentV_Item = parentO
    End Sub
    Public Sub New() ' default constructor
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            ' An explicit DataManager wins, and otherwise it comes from the owning item's
            ' ParentList. A list therefore needs one of the two before any service call, and a
            ' list from the parameterless constructor has neither.
            If m_DataManager Is Nothing Then
                Return m_ParentV_Item.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    ''' <summary>
    ''' New rows added through data binding get a fresh GUID and defaults, the same as a call to
    ''' NewItemImage().
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewItemImage()
    End Function

    Public Function NewItemImage() As ItemImage
        Return NewItemImage(True)
    End Function

    Public Function NewItemImage(LoadDefaults As Boolean) As ItemImage
        Dim b As New ItemImage
        b.ParentList = Me
        If LoadDefaults Then
            b.DtoGUID = Guid.NewGuid
            b.LoadDefaults()
        End If
        Me.Add(b)
        Return b
    End Function

    Public ReadOnly Property Query As ItemImageQueryHelper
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
        Me.ClearItems()
        ' The EmitterDataService path converts its result with ToArray. The fallback DataService
        ' returns an array and is closed in Finally even if the call throws.
        Dim ts As EmitterDataService = DataManager.EmitterDataService
        Dim _list() As dtoItemImage
        If ts IsNot Nothing Then
            _list = ts.GetItemImages(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    _list = .GetItemImages(Query.DataQuery, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoItemImage In _list
            ' False skips the fresh GUID and defaults, because the member's values come from the
            ' dto instead.
            NewItemImage(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim ts As EmitterDataService = DataManager.EmitterDataService
        Dim _list() As dtoItemImage
        If ts IsNot Nothing Then
            _list = ts.GetItemImageWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    ' This service takes an Integer id, so CInt rounds any fraction to even and
                    ' throws OverflowException beyond the Integer range.
                    _list = .GetItemImageWithDetails(CInt(Id), DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoItemImage In _list
            NewItemImage(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim _list As New List(Of dtoItemImage)
        ' Only members that changed or were inserted are sent, followed by every pending deletion,
        ' all in one call.
        _list.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        _list.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))
        Dim ts As EmitterDataService = DataManager.EmitterDataService
        Dim dtos() As dtoItemImage
        If ts IsNot Nothing Then
            dtos = ts.UpdateItemImages(_list.ToArray, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    dtos = .UpdateItemImages(_list.ToArray, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        ' Merging the reply by GUID reloads the members the service returned and clears the
        ' deletions it confirmed.
        MergeDtos(dtos)
    End Sub
    Public Sub MergeDtos(dtoList() As dtoItemImage)
        For Each dto As dtoItemImage In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As ItemImage

        Dim result As ItemImage = Nothing
        ' A GUID missing from the list yields a new blank member, so a dto returned for an unknown
        ' GUID is added rather than dropped. Matches beyond the first are ignored.
        Dim l3 = (From s In Me Where s.DtoGUID = g Select s)
        If l3 IsNot Nothing AndAlso l3.Count > 0 Then
            result = l3(0)
        Else
            result = NewItemImage(False)
        End If
        Return result

    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Searching backwards removes only the last pending deletion that carries the GUID.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next i
    End Sub

    ''' <summary>
    ''' The clone receives m_DataManager and the parent item, so a clone of an item-owned list
    ''' still finds its DataManager.
    ''' </summary>
    Public Function GetClone() As ItemImageCollection
        Dim l As New ItemImageCollection(m_DataManager)
        l.m_ParentV_Item = m_ParentV_Item
        For Each s As ItemImage In Me
            l.Add(s.GetClone)
        Next
        Return l
    End Function

End Class
