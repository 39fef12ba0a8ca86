' Keeps a bindable list of RefCustomUserDropdown2 items and moves them to and from a service as
' DTO arrays. The load methods clear the list, fetch DTOs with the caller's UserAuth, and build
' one item per DTO through NewRefCustomUserDropdown2, which attaches the item to this list before
' adding it. Update sends only changed, inserted and deleted items, then hands the service's reply
' to MergeDtos, which matches DTOs to items by DtoGUID. The DataManager's EmitterDataService is
' used when it has one; otherwise a PosBeServiceClient is opened and closed around each call.
Option Strict Off
Option Explicit On

Imports GalriVik

Public Class RefCustomUserDropdown2Collection
    Inherits BindingListView(Of RefCustomUserDropdown2)

    ''' <summary>
    ''' Each collection has its own query helper; set its DataQuery through Query before
    ''' LoadDataUsingQuery, which passes it to whichever service answers.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.RefCustomUserDropdown2QueryHelper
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

    Protected Overrides Function AddNewCore() As Object
        Return NewRefCustomUserDropdown2()
    End Function

    Public Function NewRefCustomUserDropdown2() As PosBeData.RefCustomUserDropdown2
        Return Me.NewRefCustomUserDropdown2(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets only its parent link, with no new GUID and no
    ''' defaults; callers in this class pass False and then fill the item with LoadDataFromDto.
    ''' </summary>
    Public Function NewRefCustomUserDropdown2(ByVal LoadDefaults As Boolean) As PosBeData.RefCustomUserDropdown2
        Dim lrefCustomUserDropdown2 As New PosBeData.RefCustomUserDropdown2
        lrefCustomUserDropdown2.ParentList = Me
        If LoadDefaults Then
            lrefCustomUserDropdown2.DtoGUID = Guid.NewGuid
            lrefCustomUserDropdown2.LoadDefaults()
        End If
        MyBase.Add(lrefCustomUserDropdown2)
        Return lrefCustomUserDropdown2
    End Function

    Public ReadOnly Property Query() As PosCommon.RefCustomUserDropdown2QueryHelper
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
        ' The emitter is tried only when the DataManager has one; an empty array from it is not
        ' Nothing, so it does not lead to the service-client fallback below.
        Dim lrefCustomUserDropdown2 As PosCommon.dtoRefCustomUserDropdown2() = If(myEmitterDataservice Is Nothing, CType(Nothing, PosCommon.dtoRefCustomUserDropdown2()), myEmitterDataservice.GetRefCustomUserDropdown2s(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray)

        If lrefCustomUserDropdown2 Is Nothing Then
            Dim myDataService As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                lrefCustomUserDropdown2 = myDataService.GetRefCustomUserDropdown2s(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                myDataService.Close()
            End Try
        End If

        For Each lrefCustomUserDropdown2Dto In lrefCustomUserDropdown2
            Me.NewRefCustomUserDropdown2(False).LoadDataFromDto(lrefCustomUserDropdown2Dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim myDataService As PosBeServiceClient = Me.m_DataManager.DataService
        Dim lrefCustomUserDropdown2 As PosCommon.dtoRefCustomUserDropdown2() = Nothing
        Try
            ' Id must convert with CInt: "42" gives 42, while a non-numeric string throws before
            ' any call. Unlike LoadDataUsingQuery, this path never uses the emitter.
            lrefCustomUserDropdown2 = myDataService.GetRefCustomUserDropdown2WithDetails(CInt(Id), Me.m_DataManager.UserAuth)
        Finally
            myDataService.Close()
        End Try
        For Each lrefCustomUserDropdown2Dto In lrefCustomUserDropdown2
            Me.NewRefCustomUserDropdown2(False).LoadDataFromDto(lrefCustomUserDropdown2Dto)
        Next

    End Sub

    ''' <summary>
    ''' Unchanged items stay out of the request; the list holds the new or modified items first,
    ''' then one DTO per entry in DeletedItems.
    ''' </summary>
    Public Overrides Sub Update()
        'If Doing an Emitter Update on this Entities Records
        Dim lDtoList As New List(Of PosCommon.dtoRefCustomUserDropdown2)
        '1st Add all Records that are New or Modified 
        lDtoList.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto)
        lDtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim lDtoArray() As PosCommon.dtoRefCustomUserDropdown2

        Dim myEmitterDataservice As EmitterDataService = m_DataManager.EmitterDataService

        If myEmitterDataservice IsNot Nothing Then
            lDtoArray = myEmitterDataservice.UpdateRefCustomUserDropdown2s(lDtoList.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            'perform a ria service update
            Dim myDataService As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                lDtoArray = myDataService.UpdateRefCustomUserDropdown2s(lDtoList.ToArray, Me.m_DataManager.UserAuth)
            Finally
                myDataService.Close()
            End Try
        End If
        MergeDtos(lDtoArray)

    End Sub

    ''' <summary>
    ''' Example: a returned DTO with IsDeleted set and GUID A drops the DeletedItems entry with GUID
    ''' A; a live DTO with GUID B reloads the item with GUID B, or a new item is appended if none
    ''' has it.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefCustomUserDropdown2)
        For Each lDto As PosCommon.dtoRefCustomUserDropdown2 In dtoList
            With lDto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(lDto)
                End If
            End With
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As PosBeData.RefCustomUserDropdown2
        Dim lResult As PosBeData.RefCustomUserDropdown2 = Nothing
        Dim q = From s In Me Where s.DtoGUID = g Select s
        If q IsNot Nothing AndAlso q.Count > 0 Then
            lResult = q(0)
        Else
            lResult = Me.NewRefCustomUserDropdown2(False)
        End If
        Return lResult
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans from the end and stops at the first hit, so at most one entry leaves DeletedItems;
        ' if nothing matches, the list is unchanged.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this DataManager but starts with a new query helper and an empty
    ''' OrderbyField, and gets each item's GetClone through Add rather than through
    ''' NewRefCustomUserDropdown2.
    ''' </summary>
    Public Function GetClone() As PosBeData.RefCustomUserDropdown2Collection
        Dim lCol = New PosBeData.RefCustomUserDropdown2Collection(Me.m_DataManager)
        For Each i In Me
            lCol.Add(i.GetClone)
        Next
        Return lCol
    End Function

End Class
