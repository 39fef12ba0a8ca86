' Keeps a bindable list of V_ScaleItems rows in step with the back end. LoadDataUsingQuery and
' LoadDataWithDetails clear the list and rebuild it from DTOs. Update sends edits and deletions
' back, and MergeDtos folds the returned DTOs in by DtoGUID. Each call goes to the in-process
' EmitterDataService when the DataManager has one, otherwise to a PosBeServiceClient that is
' closed afterwards.
Imports GalriVik
Imports PosCommon
Imports Emitter

Public Class V_ScaleItemsCollection
    Inherits BindingListView(Of V_ScaleItems)

#Region " Business Methods "

    ''' <summary>
    ''' Built once per collection; its DataQuery is what LoadDataUsingQuery sends, so set the
    ''' criteria before loading.
    ''' </summary>
    Private m_QueryHelper As V_ScaleItemsQueryHelper = New V_ScaleItemsQueryHelper()
    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Load and Update read m_DataManager, so a collection that talks to the back end needs this
    ''' overload rather than the parameterless one.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Serves the binding list's AddNew: the row gets a fresh GUID and defaults and is already in
    ''' the list when returned.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_ScaleItems()
    End Function

    Public Sub New()

    End Sub

    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Public Function NewV_ScaleItems() As V_ScaleItems
        Return NewV_ScaleItems(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the row gets no new GUID and no defaults, for callers that fill it
    ''' from a DTO straight away. Either way it is linked to this list and appended.
    ''' </summary>
    Public Function NewV_ScaleItems(ByVal LoadDefaults As Boolean) As V_ScaleItems
        Dim cur As V_ScaleItems = New V_ScaleItems()
        cur.ParentList = Me
        If LoadDefaults Then
            cur.DtoGUID = Guid.NewGuid()
            cur.LoadDefaults()
        End If
        Me.Add(cur)
        Return cur
    End Function

    Public ReadOnly Property Query() As V_ScaleItemsQueryHelper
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
        Dim CurrentlyLoading As New List(Of dtoV_ScaleItems)
        ' Existing rows are dropped first, so the list holds only this load's results.
        Me.ClearItems()
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoList() As dtoV_ScaleItems
        If (Not (ds Is Nothing)) Then
            dtoList = ds.GetV_ScaleItemss(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim wcfService As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = wcfService.GetV_ScaleItemss(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' In Finally, so the client is closed even when the call throws.
                wcfService.Close()
            End Try
        End If

        For Each dto As dtoV_ScaleItems In dtoList
            Me.NewV_ScaleItems(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim CurrentlyLoading As New List(Of dtoV_ScaleItems)
        Me.ClearItems()

        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As dtoV_ScaleItems

        If (Not (ds Is Nothing)) Then
            dtoList = ds.GetV_ScaleItemsWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim wcfService As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = wcfService.GetV_ScaleItemsWithDetails(Id, m_DataManager.UserAuth)
            Finally
                wcfService.Close()
            End Try
        End If

        For Each dto As dtoV_ScaleItems In dtoList
            Me.NewV_ScaleItems(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_ScaleItems)
        ' Sends only new or changed rows plus every row in DeletedItems; when nothing changed, an
        ' empty array is still sent.
        dtoList.AddRange((From s As V_ScaleItems In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))

        dtoList.AddRange((From dBo As V_ScaleItems In MyBase.DeletedItems Select dBo.GetDto))

        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoMembers() As dtoV_ScaleItems
        If (Not (ds Is Nothing)) Then
            dtoMembers = ds.UpdateV_ScaleItemss(dtoList.ToArray(), m_DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoMembers = Svc.UpdateV_ScaleItemss(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If
        Me.MergeDtos(dtoMembers)
    End Sub

    ''' <summary>
    ''' Example: Update sends two edited rows and one deleted row. The deleted DTO's GUID leaves
    ''' DeletedItems, and the other two refresh the rows with matching GUIDs.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_ScaleItems)
        For Each dto As dtoV_ScaleItems In dtoList
            With dto
                If .IsDeleted Then
                    ' Remove Deleted Item from Deleted Items Collection
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first row whose DtoGUID equals g. With no match, a blank row without defaults or
    ''' a new GUID is appended.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ScaleItems
        Dim RetVal As V_ScaleItems = Nothing
        Dim ExistingQuery = From s As V_ScaleItems In Me Where s.DtoGUID = g Select s

        If (Not (ExistingQuery Is Nothing)) AndAlso ExistingQuery.Count > 0 Then
            RetVal = ExistingQuery(0)
        Else
            RetVal = Me.NewV_ScaleItems(False)
        End If
        Return RetVal
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks from the end and stops at the first hit, so at most one entry leaves per call and
        ' an unknown GUID changes nothing.
        For iqq As Integer = (MyBase.DeletedItems.Count - 1) To 0 Step -1
            If (MyBase.DeletedItems.Item(iqq).DtoGUID = g) Then
                MyBase.DeletedItems.RemoveAt(iqq)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each row is cloned into a collection on the same DataManager; DeletedItems and query
    ''' criteria are not copied.
    ''' </summary>
    Public Function GetClone() As V_ScaleItemsCollection
        Dim RetVal As New V_ScaleItemsCollection(m_DataManager)
        For Each cur In Me
            RetVal.Add(cur.GetClone)
        Next
        Return RetVal
    End Function

#End Region

End Class
