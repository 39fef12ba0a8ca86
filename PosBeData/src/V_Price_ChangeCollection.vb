' Keeps a bindable, editable list of V_Price_Change items in step with a backend. The load methods
' clear the list and fetch DTO arrays. They use the DataManager's EmitterDataService when it is
' present and otherwise a PosBeServiceClient, then turn each DTO into an item. Update sends new,
' changed and deleted items as DTOs in one call and passes the returned array to MergeDtos, which
' matches results to items by DtoGUID. A DataManager must be supplied through the constructor
' before any load or update, because those methods dereference it without a check.
Imports PosCommon

Public Class V_Price_ChangeCollection
    Inherits GalriVik.BindingListView(Of PosBeData.V_Price_Change)

    Private m_QueryHelper As V_Price_ChangeQueryHelper = New V_Price_ChangeQueryHelper()
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Nothing when the parameterless constructor is used, so LoadDataUsingQuery,
    ''' LoadDataWithDetails and Update then fail on their first access to it.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

#Region "Properties"
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
         End Get
    End Property
#End Region

    ''' <summary>
    ''' Called by the binding list when a row is added from the UI, so new rows get a fresh GUID and
    ''' defaults and are already in the list when returned.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Price_Change()
    End Function

    Public Function NewV_Price_Change() As PosBeData.V_Price_Change
        Return NewV_Price_Change(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False no GUID or defaults are set here; the loaders and
    ''' GetMatchingOrNewMemberByGUID use that form and then fill the item from a DTO. In both cases
    ''' the item gets this list as ParentList before it is appended.
    ''' </summary>
    Public Function NewV_Price_Change(ByVal LoadDefaults As Boolean) As PosBeData.V_Price_Change
        Dim o As New PosBeData.V_Price_Change()
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        MyBase.Add(o)
        Return o
    End Function


    Public ReadOnly Property Query() As V_Price_ChangeQueryHelper
        Get
            ' The same helper instance is returned each time, so criteria set on it are what
            ' LoadDataUsingQuery reads through Query.DataQuery.
            Return Me.m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal value As String)
            Me.m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()

        Me.ClearItems()

        Dim dtoCol As dtoV_Price_Change()
        Dim ed As EmitterDataService = Me.m_DataManager.EmitterDataService
        ' The emitter service is called directly when present. Otherwise a service client is
        ' obtained and closed in Finally even if the call throws; the exception then propagates
        ' after ClearItems, leaving the list empty.
        If ed IsNot Nothing Then
            dtoCol = ed.GetV_Price_Changes(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim DS As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                dtoCol = DS.GetV_PriceChanges(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_Price_Change In dtoCol
            ' Items are created without defaults so their state comes only from the DTO.
            NewV_Price_Change(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Same flow as LoadDataUsingQuery but keyed by one Id; every DTO in the returned array still
    ''' becomes its own item.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim ed As EmitterDataService = Me.m_DataManager.EmitterDataService

        Dim dtoCol As dtoV_Price_Change()
        If ed IsNot Nothing Then
            dtoCol = ed.GetV_Price_ChangeWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim DS As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                dtoCol = DS.GetV_PriceChangeWithDetails(Id, Me.m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_Price_Change In dtoCol
            NewV_Price_Change(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()

        'Build a list of DTO objects for any objects in the collection that are
        'either New or Dirty i.e. have changed.
        Dim ChangedList As New List(Of dtoV_Price_Change)
        ChangedList.AddRange(From s As V_Price_Change In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)

        'Add all deleted items to the DTO List
        ChangedList.AddRange(From dBo As V_Price_Change In DeletedItems Select dBo.GetDto())

        Dim ed As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim dtoCol() As dtoV_Price_Change
        If ed IsNot Nothing Then
            dtoCol = ed.UpdateV_Price_Changes(ChangedList.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else

            Dim DS As PosBeServiceClient = Me.m_DataManager.DataService

            Try
                dtoCol = DS.UpdateV_PriceChanges(ChangedList.ToArray, Me.m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If
        'Merge the dtoList to the controls
        MergeDtos(dtoCol)
    End Sub


    ''' <summary>
    ''' Deleted DTOs only drop the matching entry from DeletedItems. Every other DTO refreshes the
    ''' item with the same DtoGUID. For example, a returned DTO whose GUID no current item carries
    ''' is appended as a new row instead of being ignored.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_Price_Change())
        For Each dto As dtoV_Price_Change In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_Price_Change
        Dim result As V_Price_Change = Nothing
        ' If several items share g the first in list order is used; with no match a bare item is
        ' appended and returned.
        Dim memberCol = From s As V_Price_Change In Me Where s.DtoGUID = g Select s
        If (memberCol IsNot Nothing AndAlso memberCol.Count > 0) Then
            result = memberCol(0)
        Else
            result = Me.NewV_Price_Change(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Walks backwards and stops at the first hit, so only one entry per GUID is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


End Class
