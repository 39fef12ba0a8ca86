' Holds ItemCost records as a bindable list and moves them to and from a data service as
' dtoItemCost arrays. Loading clears the list and rebuilds it with one member per returned dto.
' Update sends only changed, inserted and pending-deleted members, then merges the reply back by
' DtoGUID. Each service call tries the DataManager's EmitterDataService first and otherwise uses
' its DataService, closing it afterwards.
Imports System.ComponentModel
Imports Emitter
Imports GalriVik
Imports PosCommon

Public Class ItemCostCollection

    Inherits BindingListView(Of ItemCost)

    Private m_QueryHelper As New ItemCostQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New() ' default constructor
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewItemCost()
    End Function

    Public Function NewItemCost() As ItemCost
        Return NewItemCost(True)
    End Function

    ''' <summary>
    ''' ParentList is set before Add, so the member points at this list as it joins. Load paths pass
    ''' False and fill the member from a dto. True gives a fresh GUID, which later lets MergeDtos
    ''' match the service's reply to this member.
    ''' </summary>
    Public Function NewItemCost(LoadDefaults As Boolean) As ItemCost
        Dim b As New ItemCost
        b.ParentList = Me
        If LoadDefaults Then
            b.DtoGUID = Guid.NewGuid
            b.LoadDefaults()
        End If
        Me.Add(b)
        Return b
    End Function

    Public ReadOnly Property Query As ItemCostQueryHelper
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
        ' Clearing first makes a repeated load replace the contents instead of appending to them.
        Me.ClearItems()
        Dim ts As EmitterDataService = m_DataManager.EmitterDataService
        Dim _list() As dtoItemCost
        If ts IsNot Nothing Then
            _list = ts.GetItemCosts(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            ' Finally closes the fallback service even when the call throws.
            With m_DataManager.DataService
                Try
                    _list = .GetItemCosts(Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoItemCost In _list
            NewItemCost(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim ts As EmitterDataService = m_DataManager.EmitterDataService
        Dim _list() As dtoItemCost
        If ts IsNot Nothing Then
            _list = ts.GetItemCostWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    ' CInt narrows the Decimal id for this service. It rounds a fraction to even
                    ' (12.5 becomes 12) and throws OverflowException outside the Integer range.
                    _list = .GetItemCostWithDetails(CInt(Id), m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoItemCost In _list
            NewItemCost(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim _list As New List(Of dtoItemCost)
        ' Members that are changed, inserted or both are sent once each, followed by the dtos of
        ' pending deletions. Unchanged members are not sent.
        _list.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        _list.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))
        Dim ts As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtos() As dtoItemCost
        If ts IsNot Nothing Then
            dtos = ts.UpdateItemCosts(_list.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    dtos = .UpdateItemCosts(_list.ToArray, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        ' The reply is merged by GUID, so a new member sent with GUID g comes back as a dto with
        ' GUID g and is reloaded in place rather than added twice.
        MergeDtos(dtos)
    End Sub
    Public Sub MergeDtos(dtoList() As dtoItemCost)
        For Each dto As dtoItemCost In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As ItemCost

        Dim result As ItemCost = Nothing
        ' The first member with the GUID wins. With no match, a blank member is added so that an
        ' unseen dto still appears in the list.
        Dim l3 = (From s In Me Where s.DtoGUID = g Select s)
        If l3 IsNot Nothing AndAlso l3.Count > 0 Then
            result = l3(0)
        Else
            result = NewItemCost(False)
        End If
        Return result

    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walking backwards and stopping at the first hit removes at most one pending deletion. If
        ' nothing matches, DeletedItems is left unchanged.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next i
    End Sub

    Public Function GetClone() As ItemCostCollection
        ' The clone shares the DataManager and holds member clones, but it gets a fresh query
        ' helper and an empty OrderbyField.
        Dim l As New ItemCostCollection(m_DataManager)
        For Each s As ItemCost In Me
            l.Add(s.GetClone)
        Next
        Return l
    End Function

End Class
