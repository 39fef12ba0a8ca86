' Keeps a bindable list of V_ScaleBatch objects filled from a data service as DTOs and saved back
' in batches. Query holds the criteria for LoadDataUsingQuery, LoadDataWithDetails loads by id,
' and Update's reply is merged by DtoGUID so each returned DTO either refreshes its member,
' appends a new one, or clears a deleted entry. The data manager given through the constructor
' supplies the service and UserAuth for every call.
Option Explicit On
Option Strict On

Imports GalriVik
Imports System.ComponentModel

Public Class V_ScaleBatchCollection
    Inherits BindingListView(Of V_ScaleBatch)


    ''' <summary>
    ''' Its DataQuery is what LoadDataUsingQuery sends, so set criteria through Query before
    ''' loading.
    ''' </summary>
    Private m_QueryHelper As PosCommon.V_ScaleBatchQueryHelper
    Private m_OrderByField As String
    Private m_DataManager As PosBeData.DataManager


    Public Sub New(dm As PosBeData.DataManager)
        MyBase.New()
        Me.m_QueryHelper = New PosCommon.V_ScaleBatchQueryHelper
        Me.m_OrderByField = ""
        Me.m_DataManager = dm
    End Sub


    Public Sub New()
        MyBase.New()
        Me.m_QueryHelper = New PosCommon.V_ScaleBatchQueryHelper
        Me.m_OrderByField = ""
    End Sub


    Public ReadOnly Property DataManager As PosBeData.DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property


#Region " Standard CRUDL Methods "


    Protected Overrides Function AddNewCore() As Object
        Return NewV_ScaleBatch()
    End Function


    Public Function NewV_ScaleBatch() As V_ScaleBatch
        Return NewV_ScaleBatch(True)
    End Function


    ''' <summary>
    ''' Each call appends to the list at once; passing False skips the GUID and defaults, as done
    ''' where a DTO is loaded straight after.
    ''' </summary>
    Public Function NewV_ScaleBatch(ByVal LoadDefaults As Boolean) As V_ScaleBatch
        Dim newV_ScaleBatchItem As New V_ScaleBatch
        newV_ScaleBatchItem.ParentList = Me

        If LoadDefaults Then
            newV_ScaleBatchItem.DtoGUID = Guid.NewGuid
            newV_ScaleBatchItem.LoadDefaults()
        End If

        Me.Add(newV_ScaleBatchItem)
        Return newV_ScaleBatchItem
    End Function


    Public ReadOnly Property Query As PosCommon.V_ScaleBatchQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get
    End Property


    Public Property OrderbyField As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(value As String)
            Me.m_OrderByField = value
        End Set
    End Property


    ''' <summary>
    ''' ClearItems runs first, so a reload replaces rather than adds; the emitter result is copied
    ''' with ToArray while the client call returns an array directly.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim ds = Me.m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_ScaleBatch()
        If ds IsNot Nothing Then
            dtoList = ds.GetV_ScaleBatchs(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim c = Me.m_DataManager.DataService
            Try
                dtoList = c.GetV_ScaleBatchs(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If

        For Each dto In dtoList
            Dim BUSOBJ = Me.NewV_ScaleBatch(False)
            BUSOBJ.LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, keyed by Id instead of the query.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()

        Dim ds = Me.m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_ScaleBatch()
        If ds IsNot Nothing Then
            dtoList = ds.GetV_ScaleBatchWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim c = Me.m_DataManager.DataService
            Try
                dtoList = c.GetV_ScaleBatchWithDetails(CInt(Id), Me.m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If

        For Each dto In dtoList
            Dim BUSOBJ = Me.NewV_ScaleBatch(False)
            BUSOBJ.LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Example: members A (changed) and B (unchanged) plus deleted C give the batch A, C. If the
    ''' reply marks C IsDeleted and returns A, MergeDtos drops C from DeletedItems and reloads A; B
    ''' is untouched. The Or is not short-circuit, so both flags are read on every member.
    ''' </summary>
    Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_ScaleBatch)

        dtoList.AddRange((From s As V_ScaleBatch In Me Where s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim ds = Me.m_DataManager.EmitterDataService
        Dim returnedDtoCollection As PosCommon.dtoV_ScaleBatch()

        If ds IsNot Nothing Then
            returnedDtoCollection = ds.UpdateV_ScaleBatchs(dtoList.ToArray, Me.m_DataManager.UserAuth).ToArray()
        Else
            Dim c = Me.m_DataManager.DataService
            Try
                returnedDtoCollection = c.UpdateV_ScaleBatchs(dtoList.ToArray, Me.m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If

        Me.MergeDtos(returnedDtoCollection)
    End Sub


    ''' <summary>
    ''' Matching relies on each returned DTO carrying the DtoGUID of the object it came from; a
    ''' non-deleted DTO with an unknown GUID becomes a new member instead of being dropped.
    ''' </summary>
    Public Sub MergeDtos(dtoList As PosCommon.dtoV_ScaleBatch())

        For Each d As PosCommon.dtoV_ScaleBatch In dtoList
            With d
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim busObj = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    busObj.LoadDataFromDto(d)
                End If
            End With
        Next

    End Sub


    ''' <summary>
    ''' With several members sharing the GUID, the first in list order wins; with none, a member is
    ''' appended without defaults for the caller to load.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_ScaleBatch
        Dim match As V_ScaleBatch = Nothing
        Dim matchResult = (From s In Me Where s.DtoGUID = g Select s)

        If matchResult IsNot Nothing AndAlso matchResult.Count > 0 Then
            match = matchResult(0)
        Else
            match = Me.NewV_ScaleBatch(False)
        End If

        Return match
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim item As V_ScaleBatch = Me.DeletedItems(i)
            If item.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub


    ''' <summary>
    ''' Items are copied with GetClone and added directly, so AddNewCore and its defaults are not
    ''' involved.
    ''' </summary>
    Public Function GetClone() As V_ScaleBatchCollection
        Dim newV_ScaleBatchCollection As New V_ScaleBatchCollection(Me.m_DataManager)

        For Each item As V_ScaleBatch In Me
            newV_ScaleBatchCollection.Add(item.GetClone)
        Next

        Return newV_ScaleBatchCollection
    End Function

#End Region


End Class
