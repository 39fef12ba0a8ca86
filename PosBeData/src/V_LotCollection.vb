' Binds a list of V_Lot items to a data service that trades them as dtoV_Lot DTOs. Loading empties
' the list and rebuilds it from DTOs fetched either through the DataManager's EmitterDataService,
' when present, or through its DataService, which is closed afterwards. Saving gathers changed,
' new and deleted items into one array. The DTOs that come back pass to MergeDtos, which finds
' each matching item by DtoGUID. A DataManager passed to the constructor is required before
' loading or saving.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon
Imports System.Linq
Imports Emitter


Public Class V_LotCollection
    Inherits BindingListView(Of V_Lot)
    

#Region "Manually Updatable Code Region"
#End Region


    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' With this constructor m_DataManager stays Nothing; calling a load or Update then
    ''' dereferences Nothing.
    ''' </summary>
    Public Sub New()
        
    End Sub


    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Hooks the binding list's AddNew so a user-added row is created with a new DtoGUID and
    ''' default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_Lot()
    End Function

    Public Function NewV_Lot() As V_Lot
        Return Me.NewV_Lot(True)
    End Function

    ''' <summary>
    ''' Loaders call this with False, because the item's values come from a DTO straight after; True
    ''' gives a fresh DtoGUID and defaults. The item is added to this list before it is returned.
    ''' </summary>
    Public Function NewV_Lot(ByVal LoadDefaults As Boolean) As V_Lot
        Dim o As New V_Lot()
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = Guid.NewGuid()
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Private m_QueryHelper As New PosCommon.V_LotQueryHelper()
    Public ReadOnly Property Query() As PosCommon.V_LotQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Private m_OrderByField As String = ""
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Emptying the list first means a reload never duplicates rows.
        Me.ClearItems()

        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_Lot
        ' When no EmitterDataService is set, the DataService is used, and that call returns an
        ' array directly.
        If eds IsNot Nothing Then
            dtos = eds.GetV_Lots(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            With Me.m_DataManager.DataService
                Try
                    dtos = .GetV_Lots(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
                Finally
                    ' Runs even if the fetch throws, so the service is always closed; the list
                    ' then stays empty.
                    .Close()
                End Try
            End With
        End If
        For Each dto In dtos
            Me.NewV_Lot(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Same steps as LoadDataUsingQuery, except the service picks the DTOs by Id, and more than one
    ''' may come back.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_Lot
        If eds IsNot Nothing Then
            dtos = eds.GetV_LotWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else
            With Me.m_DataManager.DataService
                Try
                    dtos = .GetV_LotWithDetails(Id, Me.m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each dto In dtos
            Me.NewV_Lot(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_Lot)
        ' Both live rows that are changed or inserted and every entry in DeletedItems go into one
        ' batch. Example: two edited rows and one deleted lot give three DTOs.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim results() As PosCommon.dtoV_Lot
        If eds IsNot Nothing Then
            results = eds.UpdateV_Lots(dtoList.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            With Me.m_DataManager.DataService
                Try
                    results = .UpdateV_Lots(dtoList.ToArray, Me.m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        ' Merging the server's reply keeps GUID-matched items as the same objects and refreshes
        ' their values.
        Me.MergeDtos(results)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_Lot)
        For Each dto In dtoList
            Select Case True
                ' Deleted results only clear the matching entry from DeletedItems.
                Case dto.IsDeleted = True
                    Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Case Else
                    Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
            End Select
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Lot
        Dim myO As V_Lot = Nothing
        ' When several items carry the GUID, the first is used; when none does, a new unfilled
        ' item is appended and returned for the DTO to fill.
        With (From s In Me Where s.DtoGUID = g Select s)
            If .Count > 0 Then
                myO = .ElementAt(0)
            Else
                myO = Me.NewV_Lot(False)
            End If
        End With
        Return myO
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' The loop runs backwards and leaves after removing one match, so duplicates beyond the
        ' first hit stay; no match changes nothing.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As V_LotCollection
        'This function returns a clone of the in-memory collection
        'in a new instance of the collection object.

        Dim myClone As New PosBeData.V_LotCollection(m_DataManager)
        ' Items are copied one by one through their GetClone and added to a list that shares this
        ' DataManager; deleted entries are not copied.
        For Each myV As V_Lot In Me
            myClone.Add(myV.GetClone())
        Next

        Return myClone
    End Function


End Class
