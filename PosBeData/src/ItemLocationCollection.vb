' Keeps ItemLocation records in a bindable list and synchronizes them with a data service through
' dtoItemLocation arrays. The list either owns the DataManager given to it or, when built for a
' V_Item, reaches a DataManager through that item's ParentList. Loading replaces the contents with
' one member per returned dto. Update sends only pending work and folds the service's reply back
' in by DtoGUID, matching existing members or adding new ones.
Imports System.ComponentModel
Imports Emitter
Imports GalriVik
Imports PosCommon

Public Class ItemLocationCollection

    Inherits BindingListView(Of ItemLocation)

    Private m_QueryHelper As New ItemLocationQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    ''' <summary>
    ''' The owning item, used by the DataManager getter only when no DataManager was passed in.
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
            ' A V_Item-owned list resolves this anew on each call, so it follows whatever
            ' DataManager the item's ParentList holds at that moment.
            If m_DataManager Is Nothing Then
                Return m_ParentV_Item.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewItemLocation()
    End Function

    Public Function NewItemLocation() As ItemLocation
        Return NewItemLocation(True)
    End Function

    Public Function NewItemLocation(LoadDefaults As Boolean) As ItemLocation
        Dim b As New ItemLocation
        ' ParentList is set before Add, so the member is linked to this list as soon as it joins.
        b.ParentList = Me
        ' True marks a user-created member, and its new GUID identifies it when the service's
        ' reply is merged.
        If LoadDefaults Then
            b.DtoGUID = Guid.NewGuid
            b.LoadDefaults()
        End If
        Me.Add(b)
        Return b
    End Function

    Public ReadOnly Property Query As ItemLocationQueryHelper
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
        ' Clearing first means a second load replaces the contents rather than appending to them.
        Me.ClearItems()
        Dim ts As EmitterDataService = DataManager.EmitterDataService
        Dim _list() As dtoItemLocation
        If ts IsNot Nothing Then
            _list = ts.GetItemLocations(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    _list = .GetItemLocations(Query.DataQuery, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoItemLocation In _list
            NewItemLocation(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim ts As EmitterDataService = DataManager.EmitterDataService
        Dim _list() As dtoItemLocation
        If ts IsNot Nothing Then
            _list = ts.GetItemLocationWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    ' CInt narrows the Decimal id: 7.5 rounds to 8, 6.5 rounds to 6, and values
                    ' outside the Integer range throw OverflowException.
                    _list = .GetItemLocationWithDetails(CInt(Id), DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoItemLocation In _list
            NewItemLocation(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim _list As New List(Of dtoItemLocation)
        ' Unchanged members are left out, and pending deletions follow the changed and inserted
        ' members in the same array.
        _list.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        _list.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))
        Dim ts As EmitterDataService = DataManager.EmitterDataService
        Dim dtos() As dtoItemLocation
        If ts IsNot Nothing Then
            dtos = ts.UpdateItemLocations(_list.ToArray, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    dtos = .UpdateItemLocations(_list.ToArray, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        ' For example, a new member with GUID g is sent as inserted, and the reply dto with GUID g
        ' is loaded back into that same member instead of adding a second one.
        MergeDtos(dtos)
    End Sub
    Public Sub MergeDtos(dtoList() As dtoItemLocation)
        For Each dto As dtoItemLocation In dtoList
            With dto
                ' A deleted dto only drops the matching entry from DeletedItems and leaves the
                ' visible members untouched.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As ItemLocation

        Dim result As ItemLocation = Nothing
        Dim l3 = (From s In Me Where s.DtoGUID = g Select s)
        ' l3 is a query, so Count and l3(0) each scan the list, and the first match in list order
        ' is returned.
        If l3 IsNot Nothing AndAlso l3.Count > 0 Then
            result = l3(0)
        Else
            result = NewItemLocation(False)
        End If
        Return result

    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Stopping at the first hit from the end removes one pending deletion. A GUID with no
        ' pending deletion changes nothing.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next i
    End Sub

    ''' <summary>
    ''' m_DataManager and the parent item are both carried over, so a clone of an item-owned list
    ''' still finds its DataManager.
    ''' </summary>
    Public Function GetClone() As ItemLocationCollection
        Dim l As New ItemLocationCollection(m_DataManager)
        l.m_ParentV_Item = m_ParentV_Item
        For Each s As ItemLocation In Me
            l.Add(s.GetClone)
        Next
        Return l
    End Function

End Class
