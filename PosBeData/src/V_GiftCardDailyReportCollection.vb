' Manages a bindable list of gift card daily report items backed by a back-end service that
' exchanges dto arrays. Items are loaded either by the query helper's DataQuery or by an Id
' through LoadDataWithDetails, each load first clearing the list. Update sends changed, inserted
' and deleted items and merges the returned dtos back by DtoGUID. Query loads and updates prefer
' the DataManager's EmitterDataService, falling back to its DataService client, which is closed
' after each call.
Imports GalriVik
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports PosCommon


Public Class V_GiftCardDailyReportCollection
    Inherits BindingListView(Of V_GiftCardDailyReport)

    Private m_QueryHelper As V_GiftCardDailyReportQueryHelper = New V_GiftCardDailyReportQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' m_DataManager stays Nothing here, so the loading and update methods need the DataManager
    ''' constructor.
    ''' </summary>
    Public Sub New()

    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' Rows added through binding are created with a new DtoGUID and defaults, and are already in
    ''' the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_GiftCardDailyReport
    End Function
    Public Function NewV_GiftCardDailyReport() As V_GiftCardDailyReport
        Return Me.NewV_GiftCardDailyReport(True)
    End Function
    ''' <summary>
    ''' With False the item gets neither a GUID nor defaults, ready to be filled from a dto;
    ''' ParentList is always set.
    ''' </summary>
    Public Function NewV_GiftCardDailyReport(ByVal LoadDefaults As Boolean) As V_GiftCardDailyReport
        Dim newReport As New V_GiftCardDailyReport
        newReport.ParentList = Me
        If LoadDefaults Then
            newReport.DtoGUID = Guid.NewGuid
            newReport.LoadDefaults()
        End If
        Me.Add(newReport)
        Return newReport
    End Function
    Public ReadOnly Property Query() As V_GiftCardDailyReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property
    Public Overloads Sub LoadDataUsingQuery()
        ' Clearing precedes the call, so a failure leaves the list empty or partly filled.
        Me.ClearItems()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            For Each dto As dtoV_GiftCardDailyReport In es.GetV_GiftCardDailyReports(Me.Query.DataQuery, m_DataManager.UserAuth)
                NewV_GiftCardDailyReport(False).LoadDataFromDto(dto)
            Next
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                For Each dto As dtoV_GiftCardDailyReport In ws.GetV_GiftCardDailyReports(Me.Query.DataQuery, m_DataManager.UserAuth)
                    NewV_GiftCardDailyReport(False).LoadDataFromDto(dto)
                Next
            Finally
                ws.Close()
            End Try
        End If

    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()


        ' Unlike LoadDataUsingQuery, this always uses the DataService client, even when an
        ' EmitterDataService is present.
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList As dtoV_GiftCardDailyReport() = Nothing
        Try
            dtoList = ws.GetV_GiftCardDailyReportWithDetails(Id, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        ' Reached only when the call returns; if it throws, Close still runs and the list stays
        ' cleared.
        For Each dto As dtoV_GiftCardDailyReport In dtoList
            NewV_GiftCardDailyReport(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoV_GiftCardDailyReport)()
        ' Example: two edited items and one deleted entry send three dtos; items with neither flag
        ' set are skipped.
        dtoList.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim retList As dtoV_GiftCardDailyReport()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            retList = es.UpdateV_GiftCardDailyReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                ' The client is closed in Finally; if the update throws, MergeDtos is not reached.
                retList = ws.UpdateV_GiftCardDailyReports(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        ' If a returned dto has IsDeleted set, its entry is dropped from DeletedItems; any other
        ' dto reloads the item with its GUID, or a new item if none has it.
        Me.MergeDtos(retList)

    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_GiftCardDailyReport)
        For Each dto As dtoV_GiftCardDailyReport In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim existingBo As V_GiftCardDailyReport = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    existingBo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_GiftCardDailyReport
        Dim lRet As V_GiftCardDailyReport = Nothing
        Dim c = From s In Me Where s.DtoGUID = g Select s
        ' The first matching item wins when GUIDs repeat; Count enumerates the whole list each
        ' call.
        If c IsNot Nothing AndAlso c.Count > 0 Then
            lRet = c(0)
        Else
            lRet = Me.NewV_GiftCardDailyReport(False)
        End If
        Return lRet
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walking backward from Count - 1 and exiting after the first match removes one entry
        ' only.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim dBo As V_GiftCardDailyReport = Me.DeletedItems.Item(i)
            If dBo.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    Public Function GetClone() As V_GiftCardDailyReportCollection
        ' The copy has the same DataManager, a new query helper, an empty OrderbyField and no
        ' deleted items.
        Dim mColl As New V_GiftCardDailyReportCollection(m_DataManager)
        For Each mBo As V_GiftCardDailyReport In Me
            mColl.Add(mBo.GetClone)
        Next
        Return mColl
    End Function
End Class
