' Keeps a bindable, editable list of ReportCategory objects in step with a backend service. Loads
' clear the list and add one member per returned DTO. Update sends changed, inserted and deleted
' members and merges the reply back by DtoGUID. Queries and updates prefer the DataManager's
' EmitterDataService and fall back to a DataService client, so an instance built without a
' DataManager cannot load or update.
Imports PosCommon
Imports GalriVik

Public Class ReportCategoryCollection

    Inherits BindingListView(Of ReportCategory)

    Private m_QueryHelper As New ReportCategoryQueryHelper
    Private m_OrderByField As String = "" ' You can set a default order like this
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' A row added through binding gets a fresh GUID and defaults from NewReportCategory(True).
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewReportCategory()
    End Function

    Public Function NewReportCategory() As ReportCategory
        Return NewReportCategory(True)
    End Function
    ''' <summary>
    ''' Passing False leaves the GUID unset, for members about to be filled from a DTO.
    ''' </summary>
    Public Function NewReportCategory(LoadDefaults As Boolean) As ReportCategory
        Dim newMember As New ReportCategory()

        newMember.ParentList = Me
        If LoadDefaults = True Then
            newMember.DtoGUID = Guid.NewGuid
            newMember.LoadDefaults()
        End If

        Me.Add(newMember)
        Return newMember
    End Function

    Public ReadOnly Property Query As ReportCategoryQueryHelper
        Get
            Return m_QueryHelper
        End Get

    End Property
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()
        ' Clearing first makes each load replace the list instead of appending to it.
        Me.ClearItems()

        Dim dtoList As PosCommon.dtoReportCategory()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            dtoList = m_DataManager.EmitterDataService.GetReportCategorys(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Using ws As PosBeServiceClient = m_DataManager.DataService
                dtoList = ws.GetReportCategorys(Me.Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtoList
            NewReportCategory(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' The detail call is driven by Query.DataQuery and Id is not read. Only the DataService client
    ''' is used here, and a Nothing result leaves the list empty.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As String)
        Me.ClearItems()
        Dim dtoList As PosCommon.dtoReportCategory()
        Using ws As PosBeServiceClient = m_DataManager.DataService
            dtoList = ws.GetReportCategoryWithDetails(Me.Query.DataQuery, m_DataManager.UserAuth)
        End Using
        If dtoList IsNot Nothing Then
            For Each dto In dtoList
                NewReportCategory(False).LoadDataFromDto(dto)
            Next
        End If
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoReportCategory)
        ' Members without changes that are not inserted are not sent.
        dtoList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim retDtoList As PosCommon.dtoReportCategory()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            retDtoList = m_DataManager.EmitterDataService.UpdateReportCategorys(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                retDtoList = ws.UpdateReportCategorys(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        ' The reply is merged into existing members, so objects already bound elsewhere keep their
        ' identity.
        MergeDtos(retDtoList)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As dtoReportCategory)
        ' A deleted DTO only drops its GUID from DeletedItems; any other DTO updates the member
        ' with that DtoGUID or is added as a new member.
        For Each dto As dtoReportCategory In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As ReportCategory
        Dim matchingMmbr As ReportCategory = Nothing
        Dim foundMmbrs = From s In Me Where s.DtoGUID = g Select s
        ' Count runs the query; when GUIDs repeat, the first member in list order is returned.
        If foundMmbrs IsNot Nothing AndAlso foundMmbrs.Count > 0 Then
            matchingMmbr = foundMmbrs(0)
        Else
            matchingMmbr = Me.NewReportCategory(False)
        End If
        Return matchingMmbr
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' The search runs from the end and removes one match at most; an unknown GUID changes
        ' nothing.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

End Class
