' Holds customer sales detail report rows in a list that user interface controls bind to, and
' loads and saves them as dtos. A load clears the list and rebuilds it from the dtos returned for
' the current Query.DataQuery. A save posts every changed, inserted or deleted row at once, then
' merges the returned dtos by DtoGUID. The DataManager supplies the emitter service, the fallback
' service client and the UserAuth for both calls.
Imports System.ComponentModel
Imports GalriVik

''' <summary>
''' List of V_CustomerSalesDetailReports that is bound to user interface controls.
''' </summary>
Public Class V_CustomerSalesDetailReportCollection
    Inherits BindingListView(Of V_CustomerSalesDetailReport)
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustomerSalesDetailReport()
    End Function

    Public Function NewV_CustomerSalesDetailReport() As V_CustomerSalesDetailReport
        Return NewV_CustomerSalesDetailReport(True)
    End Function

    Public Function NewV_CustomerSalesDetailReport(ByVal LoadDefaults As Boolean) As V_CustomerSalesDetailReport
        Dim newItem As New V_CustomerSalesDetailReport
        newItem.ParentList = Me
        If LoadDefaults Then

            newItem.DtoGUID = System.Guid.NewGuid
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)
        Return newItem
    End Function

    Private m_QueryHelper As New PosCommon.V_CustomerSalesDetailReportQueryHelper
    Public ReadOnly Property Query As PosCommon.V_CustomerSalesDetailReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Private m_OrderByField As String = ""
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first means a reload replaces the existing rows rather than appending to them.
        Me.ClearItems()
        Dim de As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoList() As PosCommon.dtoV_CustomerSalesDetailReport
        If de IsNot Nothing Then
            dtoList = de.GetV_CustomerSalesDetailReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = s.GetV_CustomerSalesDetailReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        ' Each dto becomes a new item created with LoadDefaults False, so no fresh GUID or default
        ' values are applied before LoadDataFromDto runs.
        For Each dto In dtoList
            Me.NewV_CustomerSalesDetailReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim createUpdateList As New List(Of PosCommon.dtoV_CustomerSalesDetailReport)
        ' Items are picked when HasChanges or IsInserted is true. Deleted items are sent from
        ' DeletedItems, since they are no longer in the list. An unchanged list still sends an
        ' empty array.
        createUpdateList.AddRange((From s In Me
                               Where s.HasChanges Or s.IsInserted
                               Select s.GetDto))
        createUpdateList.AddRange((From dBo In Me.DeletedItems
                               Select dBo.GetDto))

        Dim de As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoV_CustomerSalesDetailReport
        If de IsNot Nothing Then
            dtoList = de.UpdateV_CustomerSalesDetailReports(createUpdateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = s.UpdateV_CustomerSalesDetailReports(createUpdateList.ToArray, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        Me.MergeDtos(dtoList)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_CustomerSalesDetailReport())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim o As V_CustomerSalesDetailReport = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    o.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' searches existing collection for dto with a matching GUID. 
    ''' If a matching dto is NOT found a new 
    ''' dbo V_CustomerSalesDetailReport is Added to the collection.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_CustomerSalesDetailReport
        Dim returnV_CustomerSalesDetailReport As V_CustomerSalesDetailReport = Nothing

        ' The query is deferred, so Count and r(0) each enumerate the list again, and r is never
        ' Nothing. When several items share the GUID, the first in list order wins. With no match,
        ' the new item is added without a GUID or defaults.
        Dim r = (From s As V_CustomerSalesDetailReport In Me _
                 Where s.DtoGUID = g _
                 Select s)

        If r IsNot Nothing AndAlso r.Count > 0 Then
            returnV_CustomerSalesDetailReport = r(0)
        Else
            returnV_CustomerSalesDetailReport = NewV_CustomerSalesDetailReport(False)
        End If

        Return returnV_CustomerSalesDetailReport
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Walks DeletedItems from the end so RemoveAt does not shift entries still to be checked.
        ' It stops after the first match, so only one entry per GUID is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As V_CustomerSalesDetailReportCollection
        ' The clone shares this DataManager but gets its own Query helper and an empty
        ' OrderbyField. This code copies only the live items, each through its own GetClone, and
        ' does not carry over DeletedItems.
        Dim clone As New V_CustomerSalesDetailReportCollection(m_DataManager)

        For Each it As V_CustomerSalesDetailReport In Me
            clone.Add(it.GetClone)
        Next

        Return clone
    End Function

End Class
