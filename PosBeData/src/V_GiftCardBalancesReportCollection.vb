' Keeps gift card balances report items in a bindable list and syncs them with a back-end service
' through dto arrays. Loading replaces the list with dtos returned for the query helper's
' DataQuery. Update sends pending changes and deletions, and MergeDtos applies the service's
' answer, matching items by DtoGUID. Calls go to the DataManager's EmitterDataService when it
' exists, otherwise to its DataService client, which is then closed.
Imports GalriVik
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports PosCommon


Public Class V_GiftCardBalancesReportCollection
    Inherits BindingListView(Of V_GiftCardBalancesReport)

    Private m_QueryHelper As V_GiftCardBalancesReportQueryHelper = New V_GiftCardBalancesReportQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Without a DataManager, any load or update fails when the field is dereferenced.
    ''' </summary>
    Public Sub New()

    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' New rows from binding get a fresh DtoGUID and defaults, and are already added by the time
    ''' they are returned.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_GiftCardBalancesReport
    End Function
    Public Function NewV_GiftCardBalancesReport() As V_GiftCardBalancesReport
        Return Me.NewV_GiftCardBalancesReport(True)
    End Function
    ''' <summary>
    ''' Loading and merging pass False, so no GUID is generated and no defaults are loaded before
    ''' the dto data is applied.
    ''' </summary>
    Public Function NewV_GiftCardBalancesReport(ByVal LoadDefaults As Boolean) As V_GiftCardBalancesReport
        Dim newReport As New V_GiftCardBalancesReport
        newReport.ParentList = Me
        If LoadDefaults Then
            newReport.DtoGUID = Guid.NewGuid
            newReport.LoadDefaults()
        End If
        Me.Add(newReport)
        Return newReport
    End Function
    Public ReadOnly Property Query() As V_GiftCardBalancesReportQueryHelper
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
        ' The list is emptied before the service is asked, so an exception leaves it empty or
        ' partly loaded.
        Me.ClearItems()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            For Each dto As dtoV_GiftCardBalancesReport In es.GetV_GiftCardBalancesReports(Me.Query.DataQuery, m_DataManager.UserAuth)
                NewV_GiftCardBalancesReport(False).LoadDataFromDto(dto)
            Next
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                For Each dto As dtoV_GiftCardBalancesReport In ws.GetV_GiftCardBalancesReports(Me.Query.DataQuery, m_DataManager.UserAuth)
                    NewV_GiftCardBalancesReport(False).LoadDataFromDto(dto)
                Next
            Finally
                ws.Close()
            End Try
        End If

    End Sub
   
    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoV_GiftCardBalancesReport)()
        ' Only items flagged as changed or inserted are sent, followed by every entry in
        ' DeletedItems; both flags are evaluated because Or does not short-circuit.
        dtoList.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim retList As dtoV_GiftCardBalancesReport()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            retList = es.UpdateV_GiftCardBalancesReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                ' The client is closed whether or not this call succeeds; on failure nothing is
                ' merged.
                retList = ws.UpdateV_GiftCardBalancesReports(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        ' An empty reply changes nothing; each returned dto either clears a deleted entry or
        ' reloads the item with its GUID.
        Me.MergeDtos(retList)

    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_GiftCardBalancesReport)
        For Each dto As dtoV_GiftCardBalancesReport In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim existingBo As V_GiftCardBalancesReport = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    existingBo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_GiftCardBalancesReport
        Dim lRet As V_GiftCardBalancesReport = Nothing
        Dim c = From s In Me Where s.DtoGUID = g Select s
        ' Count decides, since the query itself is never Nothing; if no item matches, a new empty
        ' item is added and returned.
        If c IsNot Nothing AndAlso c.Count > 0 Then
            lRet = c(0)
        Else
            lRet = Me.NewV_GiftCardBalancesReport(False)
        End If
        Return lRet
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' The reverse loop exits after one removal, so duplicate GUIDs in DeletedItems lose only
        ' their last entry.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim dBo As V_GiftCardBalancesReport = Me.DeletedItems.Item(i)
            If dBo.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    Public Function GetClone() As V_GiftCardBalancesReportCollection
        ' Items are copied with Add rather than the New method, so this loop does not set
        ' ParentList.
        Dim mColl As New V_GiftCardBalancesReportCollection(m_DataManager)
        For Each mBo As V_GiftCardBalancesReport In Me
            mColl.Add(mBo.GetClone)
        Next
        Return mColl
    End Function
End Class
