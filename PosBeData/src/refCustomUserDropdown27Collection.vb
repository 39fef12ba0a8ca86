' Keeps a bindable list of RefCustomUserDropdown27 items and syncs them with a service through
' dtoRefCustomUserDropdown27 arrays. Loading empties the list, asks for DTOs with the query
' helper's DataQuery and the DataManager's UserAuth, and turns each DTO into an item created by
' NewrefCustomUserDropdown27, which sets this list as the item's parent. Update gathers changed,
' inserted and deleted items, sends them, and passes the reply to MergeDtos, which pairs DTOs with
' items by DtoGUID. An EmitterDataService on the DataManager takes precedence; otherwise a
' PosBeServiceClient is used and closed after each call.
Option Strict Off
Option Explicit On

Imports GalriVik

Public Class refCustomUserDropdown27Collection
    Inherits BindingListView(Of RefCustomUserDropdown27)

    Private m_QueryHelper As New PosCommon.RefCustomUserDropdown27QueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' This constructor leaves m_DataManager as Nothing, so loading and Update need a collection
    ''' built with the DataManager overload.
    ''' </summary>
    Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewrefCustomUserDropdown27()
    End Function

    Public Function NewrefCustomUserDropdown27() As PosBeData.RefCustomUserDropdown27
        Return Me.NewrefCustomUserDropdown27(True)
    End Function

    ''' <summary>
    ''' Passing True gives the item a fresh DtoGUID and its defaults, as AddNewCore does; passing
    ''' False leaves both alone so that LoadDataFromDto can supply the stored values.
    ''' </summary>
    Public Function NewrefCustomUserDropdown27(ByVal LoadDefaults As Boolean) As PosBeData.RefCustomUserDropdown27
        Dim lrefCustomUserDropdown27 As New PosBeData.RefCustomUserDropdown27
        lrefCustomUserDropdown27.ParentList = Me
        If LoadDefaults Then
            lrefCustomUserDropdown27.DtoGUID = Guid.NewGuid
            lrefCustomUserDropdown27.LoadDefaults()
        End If
        MyBase.Add(lrefCustomUserDropdown27)
        Return lrefCustomUserDropdown27
    End Function

    Public ReadOnly Property Query() As PosCommon.RefCustomUserDropdown27QueryHelper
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
        ' When the DataManager has no emitter, the array is Nothing and the service client below
        ' is asked instead; an emitter that returns no records still counts as an answer.
        Dim lrefCustomUserDropdown27 As PosCommon.dtoRefCustomUserDropdown27() = If(myEmitterDataservice Is Nothing, CType(Nothing, PosCommon.dtoRefCustomUserDropdown27()), myEmitterDataservice.GetRefCustomUserDropdown27s(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray)

        If lrefCustomUserDropdown27 Is Nothing Then
            Dim myDataService As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                lrefCustomUserDropdown27 = myDataService.GetRefCustomUserDropdown27s(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                myDataService.Close()
            End Try
        End If

        For Each lrefCustomUserDropdown27Dto In lrefCustomUserDropdown27
            Me.NewrefCustomUserDropdown27(False).LoadDataFromDto(lrefCustomUserDropdown27Dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim myDataService As PosBeServiceClient = Me.m_DataManager.DataService
        Dim lrefCustomUserDropdown27 As PosCommon.dtoRefCustomUserDropdown27() = Nothing
        Try
            ' CInt turns "7" into 7 but throws on a non-numeric Id, before the service is called.
            ' This load goes straight to the service client and skips the emitter.
            lrefCustomUserDropdown27 = myDataService.GetRefCustomUserDropdown27WithDetails(CInt(Id), Me.m_DataManager.UserAuth)
        Finally
            myDataService.Close()
        End Try
        For Each lrefCustomUserDropdown27Dto In lrefCustomUserDropdown27
            Me.NewrefCustomUserDropdown27(False).LoadDataFromDto(lrefCustomUserDropdown27Dto)
        Next

    End Sub

    ''' <summary>
    ''' Only items with HasChanges or IsInserted set are sent, followed by one DTO for each entry in
    ''' DeletedItems.
    ''' </summary>
    Public Overrides Sub Update()
        'If Doing an Emitter Update on this Entities Records
        Dim lDtoList As New List(Of PosCommon.dtoRefCustomUserDropdown27)
        '1st Add all Records that are New or Modified 
        lDtoList.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto)
        lDtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim lDtoArray() As PosCommon.dtoRefCustomUserDropdown27

        Dim myEmitterDataservice As EmitterDataService = m_DataManager.EmitterDataService

        If myEmitterDataservice IsNot Nothing Then
            lDtoArray = myEmitterDataservice.UpdateRefCustomUserDropdown27s(lDtoList.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            'perform a ria service update
            Dim myDataService As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                lDtoArray = myDataService.UpdateRefCustomUserDropdown27s(lDtoList.ToArray, Me.m_DataManager.UserAuth)
            Finally
                myDataService.Close()
            End Try
        End If
        MergeDtos(lDtoArray)

    End Sub

    ''' <summary>
    ''' Example: for a reply holding a live DTO with GUID C, the item with GUID C is reloaded, or a
    ''' new one is appended if none matches; a DTO with GUID D and IsDeleted set removes D from
    ''' DeletedItems.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefCustomUserDropdown27)
        For Each lDto As PosCommon.dtoRefCustomUserDropdown27 In dtoList
            With lDto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(lDto)
                End If
            End With
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As PosBeData.RefCustomUserDropdown27
        Dim lResult As PosBeData.RefCustomUserDropdown27 = Nothing
        Dim q = From s In Me Where s.DtoGUID = g Select s
        ' With two items sharing a GUID, only the first one found is returned and reloaded.
        If q IsNot Nothing AndAlso q.Count > 0 Then
            lResult = q(0)
        Else
            lResult = Me.NewrefCustomUserDropdown27(False)
        End If
        Return lResult
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walking backwards removes only the last entry with the GUID and then exits; an unknown
        ' GUID changes nothing.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Items are copied with their own GetClone and Add; the copy keeps this DataManager, but its
    ''' query helper is new and OrderbyField is empty.
    ''' </summary>
    Public Function GetClone() As PosBeData.refCustomUserDropdown27Collection
        Dim lCol = New PosBeData.refCustomUserDropdown27Collection(Me.m_DataManager)
        For Each i In Me
            lCol.Add(i.GetClone)
        Next
        Return lCol
    End Function

End Class
