' Keeps customer sales report rows in a bindable list and synchronizes them with the back end
' through dtos. Rows arrive from LoadDataUsingQuery, which queries with the Query helper. They go
' back through Update, whose returned dtos are merged in by DtoGUID through MergeDtos and
' GetMatchingOrNewMemberByGUID. Whenever the DataManager exposes an EmitterDataService it is used;
' otherwise a PosBeServiceClient from DataService is opened for each call and closed afterwards.
Imports System.ComponentModel
Imports GalriVik

''' <summary>
''' List of V_CustomerSalesReports that is bound to user interface controls.
''' </summary>
Public Class V_CustomerSalesReportCollection
    Inherits BindingListView(Of V_CustomerSalesReport)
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

    ''' <summary>
    ''' New rows from a bound control take the True path, so they get a new GUID and LoadDefaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustomerSalesReport()
    End Function

    Public Function NewV_CustomerSalesReport() As V_CustomerSalesReport
        Return NewV_CustomerSalesReport(True)
    End Function

    Public Function NewV_CustomerSalesReport(ByVal LoadDefaults As Boolean) As V_CustomerSalesReport
        Dim newItem As New V_CustomerSalesReport
        ' ParentList is assigned before Add, so the item already refers to this list when it joins
        ' it.
        newItem.ParentList = Me
        If LoadDefaults Then

            newItem.DtoGUID = System.Guid.NewGuid
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)
        Return newItem
    End Function

    Private m_QueryHelper As New PosCommon.V_CustomerSalesReportQueryHelper
    Public ReadOnly Property Query As PosCommon.V_CustomerSalesReportQueryHelper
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
        Me.ClearItems()
        Dim de As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoList() As PosCommon.dtoV_CustomerSalesReport
        If de IsNot Nothing Then
            dtoList = de.GetV_CustomerSalesReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                ' The client returns an array directly, so no ToArray is needed here.
                dtoList = s.GetV_CustomerSalesReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        For Each dto In dtoList
            Me.NewV_CustomerSalesReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim createUpdateList As New List(Of PosCommon.dtoV_CustomerSalesReport)
        createUpdateList.AddRange((From s In Me
                               Where s.HasChanges Or s.IsInserted
                               Select s.GetDto))
        createUpdateList.AddRange((From dBo In Me.DeletedItems
                               Select dBo.GetDto))

        Dim de As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoV_CustomerSalesReport
        ' The request array mixes changed, inserted and deleted items. The server's reply, not the
        ' local state, decides which items MergeDtos reloads or removes from DeletedItems.
        If de IsNot Nothing Then
            dtoList = de.UpdateV_CustomerSalesReports(createUpdateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = s.UpdateV_CustomerSalesReports(createUpdateList.ToArray, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        Me.MergeDtos(dtoList)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_CustomerSalesReport())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim o As V_CustomerSalesReport = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    o.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' searches existing collection for dto with a matching GUID. 
    ''' If a matching dto is NOT found a new 
    ''' dbo V_CustomerSalesReport is Added to the collection.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_CustomerSalesReport
        Dim returnV_CustomerSalesReport As V_CustomerSalesReport = Nothing

        Dim r = (From s As V_CustomerSalesReport In Me _
                 Where s.DtoGUID = g _
                 Select s)

        ' Matching compares DtoGUID values only. An item with the same GUID as a returned dto is
        ' reloaded in place instead of duplicated, which keeps saved inserts from appearing twice
        ' after Update.
        If r IsNot Nothing AndAlso r.Count > 0 Then
            returnV_CustomerSalesReport = r(0)
        Else
            returnV_CustomerSalesReport = NewV_CustomerSalesReport(False)
        End If

        Return returnV_CustomerSalesReport
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Only DeletedItems is searched, so a deleted dto never removes a live item from the list
        ' itself.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As V_CustomerSalesReportCollection
        ' Items are added with Add rather than through NewV_CustomerSalesReport, so the clone's
        ' items keep whatever their GetClone produced, and no defaults or new GUIDs are applied.
        Dim clone As New V_CustomerSalesReportCollection(m_DataManager)

        For Each it As V_CustomerSalesReport In Me
            clone.Add(it.GetClone)
        Next

        Return clone
    End Function

End Class
