' Holds gift card activity report items in a bindable list and exchanges them with a back-end
' service as dto arrays. LoadDataUsingQuery rebuilds the list from the dtos matching the query
' helper's DataQuery. Update sends changed, inserted and deleted items, then merges the returned
' dtos back by DtoGUID. Each call prefers the DataManager's EmitterDataService and otherwise uses
' its DataService client, which is closed afterwards.
Imports GalriVik
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports PosCommon


Public Class V_GiftCardActivityReportCollection
    Inherits BindingListView(Of V_GiftCardActivityReport)

    Private m_QueryHelper As V_GiftCardActivityReportQueryHelper = New V_GiftCardActivityReportQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so loading or updating needs the other constructor.
    ''' </summary>
    Public Sub New()

    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' Binding-driven adds take the defaulting path: the item gets a fresh DtoGUID, has its
    ''' defaults loaded and is already in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_GiftCardActivityReport
    End Function
    Public Function NewV_GiftCardActivityReport() As V_GiftCardActivityReport
        Return Me.NewV_GiftCardActivityReport(True)
    End Function
    ''' <summary>
    ''' False skips the GUID and LoadDefaults, which is the form used before filling an item from a
    ''' dto; ParentList is set either way.
    ''' </summary>
    Public Function NewV_GiftCardActivityReport(ByVal LoadDefaults As Boolean) As V_GiftCardActivityReport
        Dim newReport As New V_GiftCardActivityReport
        newReport.ParentList = Me
        If LoadDefaults Then
            newReport.DtoGUID = Guid.NewGuid
            newReport.LoadDefaults()
        End If
        Me.Add(newReport)
        Return newReport
    End Function
    Public ReadOnly Property Query() As V_GiftCardActivityReportQueryHelper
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
        ' Clearing comes first, so a failed call leaves the list empty or partly filled.
        Me.ClearItems()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            For Each dto As dtoV_GiftCardActivityReport In es.GetV_GiftCardActivityReports(Me.Query.DataQuery, m_DataManager.UserAuth)
                NewV_GiftCardActivityReport(False).LoadDataFromDto(dto)
            Next
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                For Each dto As dtoV_GiftCardActivityReport In ws.GetV_GiftCardActivityReports(Me.Query.DataQuery, m_DataManager.UserAuth)
                    NewV_GiftCardActivityReport(False).LoadDataFromDto(dto)
                Next
            Finally
                ws.Close()
            End Try
        End If

    End Sub
   
    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoV_GiftCardActivityReport)()
        ' Example: one edited item, one new item and one entry in DeletedItems give three dtos;
        ' untouched saved items are not sent.
        dtoList.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim retList As dtoV_GiftCardActivityReport()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            retList = es.UpdateV_GiftCardActivityReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            ' Close runs in Finally even if the call throws; the exception then skips MergeDtos.
            Try
                retList = ws.UpdateV_GiftCardActivityReports(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        ' If the deleted entry comes back with IsDeleted set, it leaves DeletedItems, while the
        ' other two are matched by GUID and reloaded.
        Me.MergeDtos(retList)

    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_GiftCardActivityReport)
        For Each dto As dtoV_GiftCardActivityReport In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim existingBo As V_GiftCardActivityReport = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    existingBo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' With duplicate GUIDs the first in list order wins; an unmatched GUID adds a new item without
    ''' defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_GiftCardActivityReport
        Dim lRet As V_GiftCardActivityReport = Nothing
        Dim c = From s In Me Where s.DtoGUID = g Select s
        If c IsNot Nothing AndAlso c.Count > 0 Then
            lRet = c(0)
        Else
            lRet = Me.NewV_GiftCardActivityReport(False)
        End If
        Return lRet
    End Function
    ''' <summary>
    ''' Scanning from the end and stopping at the first hit removes only one entry per GUID; with
    ''' four entries i runs 3 down to 0.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim dBo As V_GiftCardActivityReport = Me.DeletedItems.Item(i)
            If dBo.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' The copy shares the DataManager but starts with a fresh query helper, an empty OrderbyField
    ''' and no deleted items.
    ''' </summary>
    Public Function GetClone() As V_GiftCardActivityReportCollection
        Dim mColl As New V_GiftCardActivityReportCollection(m_DataManager)
        For Each mBo As V_GiftCardActivityReport In Me
            mColl.Add(mBo.GetClone)
        Next
        Return mColl
    End Function
End Class
