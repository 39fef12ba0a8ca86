' Holds V_Last_Order_Date rows in a binding list and loads or saves them through the DataManager.
' It prefers the DataManager's EmitterDataService and falls back to a PosBeServiceClient closed
' after each call. Rows the list creates get a new DtoGUID and defaults; rows loaded from DTOs do
' not. After Update, the service's returned DTOs are merged back by DtoGUID.
Imports System
Imports GalriVik

Public Class V_Last_Order_DateCollection
    Inherits BindingListView(Of V_Last_Order_Date)

    Private m_QueryHelper As PosCommon.V_Last_Order_DateQueryHelper = New PosCommon.V_Last_Order_DateQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    ''' <summary>
    ''' Loading and updating dereference this DataManager, so any instance that talks to the service
    ''' needs this constructor.
    ''' </summary>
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

    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_Last_Order_Date
    End Function

    Public Function NewV_Last_Order_Date() As V_Last_Order_Date
        Return Me.NewV_Last_Order_Date(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults True, as AddNewCore and the parameterless overload use, the row gets a
    ''' fresh GUID before LoadDefaults runs.
    ''' </summary>
    Public Function NewV_Last_Order_Date(ByVal LoadDefaults As Boolean) As V_Last_Order_Date
        Dim itm As V_Last_Order_Date = New V_Last_Order_Date
        itm.ParentList = Me
        If LoadDefaults Then
            itm.DtoGUID = Guid.NewGuid()
            itm.LoadDefaults()
        End If
        Me.Add(itm)
        Return itm
    End Function

    Public ReadOnly Property Query As PosCommon.V_Last_Order_DateQueryHelper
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

        ' The old rows are cleared before the fetch, so an exception from the service leaves the
        ' list already cleared.
        Me.ClearItems()
        Dim posDS As PosCommon.dtoV_Last_Order_Date()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService

        If eds IsNot Nothing Then
            posDS = eds.GetV_Last_Order_Dates(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            ' The Finally closes the client whether the call returns or throws.
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                posDS = ds.GetV_Last_Order_Dates(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_Last_Order_Date In posDS
            Me.NewV_Last_Order_Date(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()

        Dim UpdateList As New List(Of PosCommon.dtoV_Last_Order_Date)
        ' HasChanges and IsInserted are both checked on each row; deleted rows come from
        ' DeletedItems and are added after them.
        UpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted() Select s.GetDto)
        UpdateList.AddRange(From dBo In DeletedItems Select dBo.GetDto)

        Dim dtoList As PosCommon.dtoV_Last_Order_Date()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService

        If eds IsNot Nothing Then
            dtoList = eds.UpdateV_Last_Order_Dates(UpdateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ds.UpdateV_Last_Order_Dates(UpdateList.ToArray, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        ' Merging runs only if the service call returned without throwing.
        MergeDtos(dtoList)

    End Sub

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_Last_Order_Date())

        For Each dto As PosCommon.dtoV_Last_Order_Date In dtoList
            Dim tDto = dto
            ' Returned deleted DTOs remove their match from DeletedItems; others update the row
            ' with that DtoGUID or add a new one.
            If tDto.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(tDto.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(tDto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_Last_Order_Date

        Dim existingObject As V_Last_Order_Date = Nothing
        ' The query is evaluated lazily, first for Count and again to fetch the first match; the
        ' first row in list order wins if GUIDs repeat.
        Dim ReturnValue As IEnumerable(Of V_Last_Order_Date) = From s In Me Where s.DtoGUID = g Select s

        If ReturnValue IsNot Nothing AndAlso ReturnValue.Count > 0 Then
            existingObject = ReturnValue(0)
        Else
            existingObject = Me.NewV_Last_Order_Date(False)
        End If

        Return existingObject
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

        ' Because the loop runs from the top index down, the first hit is the last matching entry,
        ' which is removed before exiting.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As V_Last_Order_DateCollection
        ' The clone keeps the same DataManager and per-row copies from GetClone, but not the
        ' deleted items or query settings.
        Dim clone As V_Last_Order_DateCollection = New V_Last_Order_DateCollection(m_DataManager)
        For Each s As V_Last_Order_Date In Me
            clone.Add(s.GetClone)
        Next
        Return clone
    End Function
End Class
