' Keeps warehouse change objects in a bindable list and exchanges them with the backend as DTOs.
' Query and detail loads wipe the list and add one member per returned DTO. Update batches
' changed, inserted and deleted members into one call and merges the answer back by DtoGUID. Calls
' prefer the DataManager's EmitterDataService and otherwise use a PosBeServiceClient, which is
' closed even when the call fails. Warehouse_ID is a plain public value that defaults to 0.
Imports PosCommon
Imports GalriVik
Imports Newtonsoft.Json.JsonConvert
Imports System.ComponentModel
Public Class V_WarehouseChangeCollection
    Inherits BindingListView(Of V_WarehouseChange)

    Private m_QueryHelper As V_WarehouseChangeQueryHelper = New V_WarehouseChangeQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Property Warehouse_ID As Decimal = 0
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Returns the field unchanged. The parameterless constructor leaves it Nothing, and every load
    ''' and Update dereferences it.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' The binding list's add-new path creates the item through NewV_WarehouseChange, giving it a
    ''' GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_WarehouseChange()
    End Function

    Public Function NewV_WarehouseChange() As V_WarehouseChange
        Return NewV_WarehouseChange(True)
    End Function

    ''' <summary>
    ''' Attaching ParentList before Add lets the member see its list once added. A False flag skips
    ''' GUID and defaults because LoadDataFromDto follows.
    ''' </summary>
    Public Function NewV_WarehouseChange(ByVal LoadDefaults As Boolean) As V_WarehouseChange
        Dim dBo As New V_WarehouseChange()

        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query() As V_WarehouseChangeQueryHelper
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
    Public Sub LoadDataUsingQuery()

        ' Clearing first means the query results are not appended to earlier contents.
        ClearItems()
        Dim dboArray() As dtoV_WarehouseChange
        If m_DataManager.EmitterDataService IsNot Nothing Then
            dboArray = m_DataManager.EmitterDataService.GetV_WarehouseChanges(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = m_DataManager.DataService
            Try
                dboArray = dService.GetV_WarehouseChanges(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If

        For Each dbo As dtoV_WarehouseChange In dboArray
            NewV_WarehouseChange(False).LoadDataFromDto(dbo)
        Next
    End Sub

    ''' <summary>
    ''' Same flow as the query load, but keyed on Id through the with-details call.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        ClearItems()
        Dim dboArray() As dtoV_WarehouseChange
        If m_DataManager.EmitterDataService IsNot Nothing Then
            dboArray = m_DataManager.EmitterDataService.GetV_WarehouseChangeWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = m_DataManager.DataService
            Try
                dboArray = dService.GetV_WarehouseChangeWithDetails(Id, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If

        For Each dbo As dtoV_WarehouseChange In dboArray
            NewV_WarehouseChange(False).LoadDataFromDto(dbo)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_WarehouseChange)

        ' Members flagged by HasChanges or IsInserted are sent, while untouched members are
        ' skipped.
        dtoList.AddRange((From s In Me
            Where s.HasChanges Or s.IsInserted
            Select s.GetDto()))

        dtoList.AddRange((From dBo In DeletedItems Select dBo.GetDto()))

        Dim resultArray() As dtoV_WarehouseChange
        If m_DataManager.EmitterDataService IsNot Nothing Then
            resultArray = m_DataManager.EmitterDataService.UpdateV_WarehouseChanges(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = m_DataManager.DataService
            Try
                resultArray = dService.UpdateV_WarehouseChanges(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If

        ' Folding the reply in updates existing members and clears confirmed deletions.
        MergeDtos(resultArray)

    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_WarehouseChange)

        For Each dbo As dtoV_WarehouseChange In dtoList

            ' Select Case True picks the deletion branch only when IsDeleted is set. Everything
            ' else is merged into a matching or new member.
            Select Case True
                Case dbo.IsDeleted
                    RemoveDeletedItemFromCollectionByGUID(dbo.DtoGUID)
                Case Else
                    GetMatchingOrNewMemberByGUID(dbo.DtoGUID).LoadDataFromDto(dbo)
            End Select

        Next

    End Sub

    ''' <summary>
    ''' Returns the first member with GUID g. If there is none, a new member without defaults is
    ''' appended and returned for the caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_WarehouseChange
        Dim dbo As V_WarehouseChange = Nothing
        Dim dboList = (From s In Me
            Where s.DtoGUID = g
            Select s)

        If dboList IsNot Nothing AndAlso dboList.Count > 0 Then
            dbo = dboList.ElementAtOrDefault(0)
        Else
            dbo = NewV_WarehouseChange(False)
        End If
        Return dbo
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks DeletedItems backward and removes the first hit found from the end, then exits.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

End Class
