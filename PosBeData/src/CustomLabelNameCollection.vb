' Keeps a bindable list of CustomLabelName items in step with the back end, which exchanges them
' as dtoCustomLabelName arrays. Loading clears the list and rebuilds it from the DTOs, while
' Update sends every pending change in one batch and merges the reply back by DtoGUID. Most calls
' use the DataManager's EmitterDataService when it has one, and otherwise use a PosBeServiceClient
' that is closed in a Finally block. The data methods read m_DataManager directly, so the list
' must be built with a DataManager before loading or saving.
Imports PosCommon
Imports GalriVik
Imports EmitterLib

Public Class CustomLabelNameCollection
    Inherits BindingListView(Of PosBeData.CustomLabelName)

    Private m_QueryHelper As New CustomLabelNameQueryHelper
    Private m_OrderByField As String = "name_tx"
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

    Protected Overrides Function AddNewCore() As Object
        Return NewCustomLabelName()
    End Function

    Public Function NewCustomLabelName() As CustomLabelName
        Return NewCustomLabelName(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets no fresh DtoGUID and no defaults, because the load and
    ''' merge paths fill it at once with LoadDataFromDto; in every case the item is linked through
    ''' ParentList and appended before it is returned.
    ''' </summary>
    Public Function NewCustomLabelName(ByVal LoadDefaults As Boolean) As CustomLabelName
        Dim nItem As New PosBeData.CustomLabelName
        nItem.ParentList = Me
        If LoadDefaults = True Then
            nItem.DtoGUID = Guid.NewGuid
            nItem.LoadDefaults()
        End If
        Me.Add(nItem)
        Return nItem
    End Function


    Public ReadOnly Property Query() As CustomLabelNameQueryHelper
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
        Me.ClearItems()
        Dim emData As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList As dtoCustomLabelName()
        If emData IsNot Nothing Then
            dtoList = emData.GetCustomLabelNames(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svcClient.GetCustomLabelNames(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svcClient.Close()
            End Try
        End If
        For Each Dto As dtoCustomLabelName In dtoList
            NewCustomLabelName(False).LoadDataFromDto(Dto)
        Next
    End Sub

    ''' <summary>
    ''' This always uses the service client. The string is converted with CInt inside the Try, so
    ''' text such as "12" becomes 12, but non-numeric text throws after the list is already cleared
    ''' and the client closed.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim svcClient As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As dtoCustomLabelName
        Try
            dtoList = svcClient.GetCustomLabelNameWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            svcClient.Close()
        End Try
        For Each Dto As dtoCustomLabelName In dtoList
            NewCustomLabelName(False).LoadDataFromDto(Dto)
        Next
    End Sub


    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoCustomLabelName)
        dtoList.AddRange((From s As CustomLabelName In Me Where s.HasChanges Or s.IsInserted Select s.GetDto).ToArray)
        dtoList.AddRange((From dBo As CustomLabelName In DeletedItems Select dBo.GetDto).ToArray)
        Dim emData As EmitterDataService = m_DataManager.EmitterDataService
        Dim ret As dtoCustomLabelName()
        If emData IsNot Nothing Then
            ret = emData.UpdateCustomLabelNames(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            Try
                ret = svcClient.UpdateCustomLabelNames(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                svcClient.Close()
            End Try
        End If
        MergeDtos(ret)
    End Sub

    ''' <summary>
    ''' A DTO marked deleted only takes its matching entry out of DeletedItems; any other DTO
    ''' refreshes the item with the same DtoGUID, or fills a newly appended item when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoCustomLabelName())
        For Each r As dtoCustomLabelName In dtoList
            With r
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(r)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As CustomLabelName
        Dim rtn As CustomLabelName = Nothing
        Dim listMatch = (From s As CustomLabelName In Me Where s.DtoGUID = g Select s).ToArray
        If listMatch IsNot Nothing AndAlso listMatch.Count > 0 Then
            rtn = listMatch(0)
        Else
            rtn = NewCustomLabelName(False)
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Scans from the end and stops at the first hit, so if positions 1 and 3 share the GUID only
    ''' position 3 is removed.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems.Item(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The clone shares the DataManager and holds a GetClone copy of each item; it starts with a
    ''' fresh query helper, the default "name_tx" order field and no deleted items.
    ''' </summary>
    Public Function GetClone() As CustomLabelNameCollection
        Dim clone As New CustomLabelNameCollection(m_DataManager)
        For Each itm As CustomLabelName In Me
            clone.Add(itm.GetClone)
        Next
        Return clone
    End Function

End Class
