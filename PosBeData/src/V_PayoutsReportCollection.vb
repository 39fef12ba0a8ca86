' Holds V_PayoutsReport rows in a bindable list and synchronises them with a data service through
' the DataManager. Loading sends the Query helper's DataQuery and turns each returned DTO into a
' row. Saving sends every changed, inserted or deleted row at once. MergeDtos then applies the
' service's returned DTOs to the rows with the same DtoGUID. Rows are created only through
' NewV_PayoutsReport, which sets their ParentList to this collection before adding them.
Option Strict On
Imports PosCommon
Imports GalriVik

Partial Public Class V_PayoutsReportCollection
    Inherits BindingListView(Of V_PayoutsReport)

    ''' <summary>
    ''' LoadDataUsingQuery reads this helper's DataQuery. A fresh helper is created for each
    ''' collection, including a clone.
    ''' </summary>
    Dim m_QueryHelper As PosCommon.V_PayoutsReportQueryHelper = New PosCommon.V_PayoutsReportQueryHelper()

    Dim m_OrderByField As String = ""
    ''' <summary>
    ''' Provides EmitterDataService, DataService and UserAuth. The parameterless constructor leaves
    ''' it Nothing, so server calls need the constructor that takes a DataManager.
    ''' </summary>
    Dim m_DataManager As DataManager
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
    ''' A bound control's AddNew lands here, which gives the new row a fresh GUID and loads its
    ''' defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_PayoutsReport()
    End Function
    Public Overloads Function NewV_PayoutsReport() As V_PayoutsReport
        Return NewV_PayoutsReport(True)
    End Function
    ''' <summary>
    ''' With LoadDefaults False the row keeps whatever GUID the object starts with. Rows built from
    ''' server data rely on LoadDataFromDto to set it.
    ''' </summary>
    Public Overloads Function NewV_PayoutsReport(ByVal LoadDefaults As Boolean) As V_PayoutsReport
        Dim V_PayoutsReportItem As New V_PayoutsReport
        V_PayoutsReportItem.ParentList = Me
        If LoadDefaults Then
            V_PayoutsReportItem.DtoGUID = Guid.NewGuid
            V_PayoutsReportItem.LoadDefaults()
        End If
        Me.Add(V_PayoutsReportItem)
        Return V_PayoutsReportItem
    End Function
    Public ReadOnly Property Query() As PosCommon.V_PayoutsReportQueryHelper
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
        ' Clearing before fetching keeps rows from an earlier load from mixing with the new
        ' result.
        Me.ClearItems()
        Dim Service = m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_PayoutsReport()
        ' The emitter service handles the call when the DataManager has one. Otherwise a service
        ' client is used and closed in Finally, whether or not the call succeeds.
        If Service IsNot Nothing Then
            dtoList = Service.GetV_PayoutsReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                dtoList = ws.GetV_PayoutsReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto As dtoV_PayoutsReport In dtoList
            Me.NewV_PayoutsReport(False).LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()

        Dim Dtos As New List(Of PosCommon.dtoV_PayoutsReport)
        ' The batch holds only rows that report changes or insertion, plus every row in
        ' DeletedItems, and is sent as one array.
        Dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        Dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim Service = m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_PayoutsReport()
        If Service IsNot Nothing Then
            dtoList = Service.UpdateV_PayoutsReports(Dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                dtoList = ws.UpdateV_PayoutsReports(Dtos.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        Me.MergeDtos(dtoList)
    End Sub
    ''' <summary>
    ''' Returned DTOs marked deleted end tracking of that deleted row. Others are copied onto the
    ''' row with the same GUID. For example, a saved insert with GUID g updates that same row in
    ''' place.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_PayoutsReport)
        For Each dto As dtoV_PayoutsReport In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' A linear search takes the first row with this DtoGUID. If none exists, it appends a new row,
    ''' without defaults, for the caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_PayoutsReport
        Dim Result As V_PayoutsReport = Nothing
        Dim matchingmember = (From s In Me Where s.DtoGUID = g Select s)

        If matchingmember IsNot Nothing AndAlso matchingmember.Count > 0 Then
            Result = matchingmember(0)
        Else
            Result = NewV_PayoutsReport(False)
        End If
        Return Result
    End Function

    ''' <summary>
    ''' The search runs from the last index down and exits after one RemoveAt, so only one entry per
    ''' call is removed, the last one with that GUID.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The clone has the same DataManager and a GetClone copy of each current row. DeletedItems,
    ''' the Query helper and OrderbyField are not copied.
    ''' </summary>
    Public Function GetClone() As V_PayoutsReportCollection
        Dim Result As New V_PayoutsReportCollection(m_DataManager)
        For Each Item As V_PayoutsReport In Me
            Result.Add(Item.GetClone)
        Next
        Return Result
    End Function

End Class
