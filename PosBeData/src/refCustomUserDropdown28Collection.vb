' Keeps a bindable list of RefCustomUserDropdown28 items and exchanges them with a service as
' dtorefCustomUserDropdown28 arrays. Each load clears the list, requests DTOs using the query
' helper's DataQuery and the DataManager's UserAuth, and makes one item per DTO through
' NewrefCustomUserDropdown28, which links the item to this list as its parent. Update sends new,
' modified and deleted items and hands the returned DTOs to MergeDtos, where DtoGUID decides which
' item each DTO updates. The DataManager's EmitterDataService is used if present, and a
' PosBeServiceClient, closed after every call, if not.
Option Strict Off
Option Explicit On

Imports GalriVik

Public Class refCustomUserDropdown28Collection
    Inherits BindingListView(Of RefCustomUserDropdown28)

    ''' <summary>
    ''' The helper belongs to this collection alone; configure its DataQuery through Query before
    ''' calling LoadDataUsingQuery.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.refCustomUserDropdown28QueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' An item added by the base list itself arrives with this list as parent, a new DtoGUID and
    ''' default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewrefCustomUserDropdown28()
    End Function

    Public Function NewrefCustomUserDropdown28() As PosBeData.RefCustomUserDropdown28
        Return Me.NewrefCustomUserDropdown28(True)
    End Function

    ''' <summary>
    ''' False skips the GUID and the defaults and leaves only the parent link; loads and merges use
    ''' False because LoadDataFromDto follows right away.
    ''' </summary>
    Public Function NewrefCustomUserDropdown28(ByVal LoadDefaults As Boolean) As PosBeData.RefCustomUserDropdown28
        Dim lrefCustomUserDropdown28 As New PosBeData.RefCustomUserDropdown28
        lrefCustomUserDropdown28.ParentList = Me
        If LoadDefaults Then
            lrefCustomUserDropdown28.DtoGUID = Guid.NewGuid
            lrefCustomUserDropdown28.LoadDefaults()
        End If
        MyBase.Add(lrefCustomUserDropdown28)
        Return lrefCustomUserDropdown28
    End Function

    Public ReadOnly Property Query() As PosCommon.refCustomUserDropdown28QueryHelper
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

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim myEmitterDataservice As EmitterDataService = m_DataManager.EmitterDataService
        ' A missing emitter gives Nothing here and sends the request to the service client below;
        ' an empty reply from an emitter is still kept and does not lead to the fallback.
        Dim lrefCustomUserDropdown28 As PosCommon.dtorefCustomUserDropdown28() = If(myEmitterDataservice Is Nothing, CType(Nothing, PosCommon.dtorefCustomUserDropdown28()), myEmitterDataservice.GetrefCustomUserDropdown28s(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray)

        If lrefCustomUserDropdown28 Is Nothing Then
            Dim myDataService As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                lrefCustomUserDropdown28 = myDataService.GetrefCustomUserDropdown28s(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                myDataService.Close()
            End Try
        End If

        For Each lrefCustomUserDropdown28Dto In lrefCustomUserDropdown28
            Me.NewrefCustomUserDropdown28(False).LoadDataFromDto(lrefCustomUserDropdown28Dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim myDataService As PosBeServiceClient = Me.m_DataManager.DataService
        Dim lrefCustomUserDropdown28 As PosCommon.dtorefCustomUserDropdown28() = Nothing
        Try
            ' Id goes through CInt, so "15" becomes 15 and text that is not a number throws before
            ' the request. The emitter is never consulted on this path.
            lrefCustomUserDropdown28 = myDataService.GetrefCustomUserDropdown28WithDetails(CInt(Id), Me.m_DataManager.UserAuth)
        Finally
            myDataService.Close()
        End Try
        For Each lrefCustomUserDropdown28Dto In lrefCustomUserDropdown28
            Me.NewrefCustomUserDropdown28(False).LoadDataFromDto(lrefCustomUserDropdown28Dto)
        Next

    End Sub

    ''' <summary>
    ''' The request holds new or modified items first, then a DTO for every entry in DeletedItems;
    ''' unchanged items are not sent.
    ''' </summary>
    Public Overrides Sub Update()
        'If Doing an Emitter Update on this Entities Records
        Dim lDtoList As New List(Of PosCommon.dtorefCustomUserDropdown28)
        '1st Add all Records that are New or Modified 
        lDtoList.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto)
        lDtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim lDtoArray() As PosCommon.dtorefCustomUserDropdown28

        Dim myEmitterDataservice As EmitterDataService = m_DataManager.EmitterDataService

        If myEmitterDataservice IsNot Nothing Then
            lDtoArray = myEmitterDataservice.UpdaterefCustomUserDropdown28s(lDtoList.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            'perform a ria service update
            Dim myDataService As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                lDtoArray = myDataService.UpdaterefCustomUserDropdown28s(lDtoList.ToArray, Me.m_DataManager.UserAuth)
            Finally
                myDataService.Close()
            End Try
        End If
        MergeDtos(lDtoArray)

    End Sub

    ''' <summary>
    ''' Example: a reply DTO with GUID E and IsDeleted set clears E from DeletedItems; a live DTO
    ''' with GUID F reloads item F, or a new item is appended when no item has F.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtorefCustomUserDropdown28)
        For Each lDto As PosCommon.dtorefCustomUserDropdown28 In dtoList
            With lDto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(lDto)
                End If
            End With
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As PosBeData.RefCustomUserDropdown28
        Dim lResult As PosBeData.RefCustomUserDropdown28 = Nothing
        Dim q = From s In Me Where s.DtoGUID = g Select s
        ' If several items carry the GUID, the first match is reloaded and the others stay as they
        ' are.
        If q IsNot Nothing AndAlso q.Count > 0 Then
            lResult = q(0)
        Else
            lResult = Me.NewrefCustomUserDropdown28(False)
        End If
        Return lResult
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Going from the end and exiting on the first match removes one entry at most; without a
        ' match DeletedItems stays the same.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Items are copied through each item's GetClone and Add, so the copy shares the DataManager
    ''' but gets a fresh query helper and an empty OrderbyField.
    ''' </summary>
    Public Function GetClone() As PosBeData.refCustomUserDropdown28Collection
        Dim lCol = New PosBeData.refCustomUserDropdown28Collection(Me.m_DataManager)
        For Each i In Me
            lCol.Add(i.GetClone)
        Next
        Return lCol
    End Function

End Class
