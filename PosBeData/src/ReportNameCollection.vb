' Keeps a bindable, editable list of ReportName objects, either on its own with a DataManager or
' owned by a ReportCategory. When no DataManager was given, the DataManager property borrows the
' one from the parent category's list. Loads clear the list and add one member per DTO returned.
' Update sends changed, inserted and deleted members and merges the reply by DtoGUID. All service
' calls go through that property, so a list built with neither a DataManager nor a parent cannot
' reach the service.
Imports PosCommon
Imports GalriVik

Public Class ReportNameCollection

    Inherits BindingListView(Of ReportName)

    Private m_QueryHelper As New ReportNameQueryHelper
    Private m_OrderByField As String = "" ' You can set a default order like this
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set only by the category constructor; it is the fallback route to a DataManager.
    ''' </summary>
    Private m_ParentReportCategory As ReportCategory

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Used for a category-owned list; m_DataManager stays Nothing and is resolved through the
    ''' parent on each use.
    ''' </summary>
    Sub New(ByVal parentO As ReportCategory)
        m_ParentReportCategory = parentO
    End Sub
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            ' The fallback needs both m_ParentReportCategory and its ParentList; when a list has
            ' neither a DataManager nor a parent, this throws NullReferenceException.
            If m_DataManager Is Nothing Then
                Return m_ParentReportCategory.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    ''' <summary>
    ''' Rows added through binding get a fresh GUID and defaults from NewReportName(True).
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewReportName()
    End Function

    Public Function NewReportName() As ReportName
        Return NewReportName(True)
    End Function
    ''' <summary>
    ''' Passing False skips the GUID and defaults, for members about to be filled from a DTO.
    ''' </summary>
    Public Function NewReportName(LoadDefaults As Boolean) As ReportName
        Dim newMember As New ReportName()

        newMember.ParentList = Me
        If LoadDefaults = True Then
            newMember.DtoGUID = Guid.NewGuid
            newMember.LoadDefaults()
        End If

        Me.Add(newMember)
        Return newMember
    End Function

    Public ReadOnly Property Query As ReportNameQueryHelper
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
        Me.ClearItems()

        Dim dtoList As PosCommon.dtoReportName()
        ' Reads the DataManager property rather than the field, so a category-owned list reaches
        ' the service through its parent.
        If DataManager.EmitterDataService IsNot Nothing Then
            dtoList = DataManager.EmitterDataService.GetReportNames(Me.Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Using ws As PosBeServiceClient = DataManager.DataService
                dtoList = ws.GetReportNames(Me.Query.DataQuery, DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtoList
            NewReportName(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As String)
        Me.ClearItems()

        Dim dtoList As PosCommon.dtoReportName()
        Using ws As PosBeServiceClient = DataManager.DataService
            ' CInt parses the string, so "12" becomes 12 and non-numeric text throws
            ' InvalidCastException before any data arrives. Only the DataService client is used
            ' here.
            dtoList = ws.GetReportNameWithDetails(CInt(Id), DataManager.UserAuth)
        End Using

        For Each dto In dtoList
            NewReportName(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoReportName)
        ' Only changed or inserted members are sent, plus every entry in DeletedItems, all in one
        ' call.
        dtoList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim retDtoList As PosCommon.dtoReportName()
        If DataManager.EmitterDataService IsNot Nothing Then
            retDtoList = DataManager.EmitterDataService.UpdateReportNames(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = DataManager.DataService
            Try
                retDtoList = ws.UpdateReportNames(dtoList.ToArray, DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        ' Merging keeps existing member objects and copies in what the service returned.
        MergeDtos(retDtoList)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As dtoReportName)
        ' A deleted DTO removes its GUID from DeletedItems; any other DTO updates the member with
        ' that DtoGUID, or a new member is added if none matches.
        For Each dto As dtoReportName In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As ReportName
        Dim matchingMmbr As ReportName = Nothing
        Dim foundMmbrs = From s In Me Where s.DtoGUID = g Select s
        ' Count runs the query; when GUIDs repeat, the first member in list order is used.
        If foundMmbrs IsNot Nothing AndAlso foundMmbrs.Count > 0 Then
            matchingMmbr = foundMmbrs(0)
        Else
            matchingMmbr = Me.NewReportName(False)
        End If
        Return matchingMmbr
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Searches from the end and removes one matching entry at most; an unknown GUID changes
        ' nothing.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    Public Function GetClone() As ReportNameCollection
        ' Built on m_DataManager and given the parent category, so a copy of a category-owned list
        ' still finds its DataManager.
        Dim col As New ReportNameCollection(m_DataManager)
        col.m_ParentReportCategory = m_ParentReportCategory
        ' Each member is copied through its own GetClone; the query helper and order field are not
        ' copied.
        For Each oBo In Me
            col.Add(oBo.GetClone())
        Next
        Return col
    End Function

End Class
