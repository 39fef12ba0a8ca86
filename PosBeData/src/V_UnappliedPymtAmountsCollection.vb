' Keeps a bindable list of V_UnappliedPymtAmounts items in step with the back-end service: it
' loads rows matching the query helper and posts changed, inserted and deleted rows back. Both
' round trips go through a PosBeServiceClient taken from the DataManager and closed afterwards,
' and the reply to an update is merged into the list by DtoGUID.
Imports System
Imports System.Linq
Imports System.Collections.Generic
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_UnappliedPymtAmountsCollection
    Inherits BindingListView(Of V_UnappliedPymtAmounts)

    Private m_QueryHelper As V_UnappliedPymtAmountsQueryHelper = New V_UnappliedPymtAmountsQueryHelper()
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Source of the service client and UserAuth; Nothing when built with the parameterless
    ''' constructor, which leaves load and update unusable.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' New rows requested through AddNew receive a fresh DtoGUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_UnappliedPymtAmounts()
    End Function


    Public Function NewV_UnappliedPymtAmounts() As V_UnappliedPymtAmounts
        Return NewV_UnappliedPymtAmounts(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets neither a GUID nor defaults, because LoadDataFromDto
    ''' is about to fill it; the item is parented and appended before return.
    ''' </summary>
    Public Function NewV_UnappliedPymtAmounts(ByVal LoadDefaults As Boolean) As V_UnappliedPymtAmounts
        Dim ret As V_UnappliedPymtAmounts = New V_UnappliedPymtAmounts()
        ret.ParentList = Me
        If (LoadDefaults) Then
            ret.DtoGUID = Guid.NewGuid()
            ret.LoadDefaults()
        End If
        Me.Add(ret)
        Return ret
    End Function


    Public ReadOnly Property Query() As V_UnappliedPymtAmountsQueryHelper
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

    ''' <summary>
    ''' Clears the list first, so each load replaces rather than adds to the previous result.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dtoV_UnappliedPymtAmountsList As dtoV_UnappliedPymtAmounts() = Nothing
        ' Finally closes the client on success and on failure alike.
        Try
            dtoV_UnappliedPymtAmountsList = ws.GetV_UnappliedPymtAmountss(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        For Each v_UnappliedPymtAmountsDTO As dtoV_UnappliedPymtAmounts In dtoV_UnappliedPymtAmountsList
            NewV_UnappliedPymtAmounts(False).LoadDataFromDto(v_UnappliedPymtAmountsDTO)
        Next
    End Sub


    ''' <summary>
    ''' Collects members with changes or inserted plus every DeletedItems entry, so a save with
    ''' nothing pending still makes one call with an empty array.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As List(Of dtoV_UnappliedPymtAmounts) = New List(Of dtoV_UnappliedPymtAmounts)


        dtoList.AddRange(From s As V_UnappliedPymtAmounts In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())

        dtoList.AddRange(From dBo As V_UnappliedPymtAmounts In Me.DeletedItems Select dBo.GetDto())

        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim retList As dtoV_UnappliedPymtAmounts() = Nothing
        Try
            retList = ws.UpdateV_UnappliedPymtAmountss(dtoList.ToArray(), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        MergeDtos(retList)
    End Sub

    ''' <summary>
    ''' Reply DTOs marked deleted are removed from DeletedItems; the rest update or create the
    ''' member with the matching DtoGUID.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_UnappliedPymtAmounts())
        For Each i As dtoV_UnappliedPymtAmounts In dtoList
            Dim o As dtoV_UnappliedPymtAmounts = i

            If (o.IsDeleted) Then
                RemoveDeletedItemFromCollectionByGUID(o.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(o.DtoGUID).LoadDataFromDto(i)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Returns the earliest member with this GUID, or appends a new one without defaults when there
    ''' is none.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_UnappliedPymtAmounts
        Dim Selection As IEnumerable(Of V_UnappliedPymtAmounts) = From s As V_UnappliedPymtAmounts In Me Where s.DtoGUID = g Select s
        Dim ret As V_UnappliedPymtAmounts = Nothing
        If (Selection IsNot Nothing AndAlso Selection.Count > 0) Then
            ret = Selection(0)
        Else
            ret = NewV_UnappliedPymtAmounts(False)
        End If
        Return ret
    End Function


    ''' <summary>
    ''' Stops after the first hit from the end, so at most one entry, the last matching one, is
    ''' removed.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If (Me.DeletedItems(i).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    ''' <summary>
    ''' The copy holds clones of the items and shares the DataManager, but gets its own fresh query
    ''' helper and empty order-by field.
    ''' </summary>
    Public Function GetClone() As V_UnappliedPymtAmountsCollection
        Dim c = New V_UnappliedPymtAmountsCollection(m_DataManager)
        For Each i As V_UnappliedPymtAmounts In Me
            c.Add(i.GetClone)
        Next
        Return c
    End Function

End Class
