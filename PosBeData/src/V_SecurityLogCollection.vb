Imports PosCommon
Imports GalriVik
Imports Emitter


''' <summary>
''' Bindable list of security log rows. Server results are matched to rows by DtoGUID, so a row sent
''' through Update must keep the GUID it was sent with.
''' </summary>
Public Class V_SecurityLogCollection
    Inherits BindingListView(Of V_SecurityLog)

    Private m_QueryHelper As New V_SecurityLogQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager


    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' DataManager stays Nothing here, so any load or Update on this instance throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()

    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Rows added through a bound grid get defaults and a temporary GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_SecurityLog()
    End Function

    Public Function NewV_SecurityLog() As V_SecurityLog
        Return NewV_SecurityLog(True)
    End Function

    ' if the list will be loaded from the server using "LoadDataWithDetails", then
    ' the LoadDefaults parameter must be set to FALSE. Otherwise when the data is
    ' received from the server all those items will be duplicated.
    Public Function NewV_SecurityLog(LoadDefaults As Boolean) As V_SecurityLog
        Dim ti As New V_SecurityLog
        ti.ParentList = Me
        ' set default values
        If LoadDefaults = True Then
            ti.DtoGUID = Guid.NewGuid() ' Create a temp id
            ti.LoadDefaults()
        End If

        ' The row joins the list in both modes. Without defaults its DtoGUID is left for
        ' LoadDataFromDto to fill.
        Me.Add(ti)
        Return ti
    End Function

    Public ReadOnly Property Query() As V_SecurityLogQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property


    Public Sub LoadDataUsingQuery()
        ' Clearing first makes a reload replace the rows instead of adding to them.
        Me.ClearItems()
        ' Now get the V_SecurityLogDtos.
        ' using the query settings
        Dim v_SecurityLogDtos() As dtoV_SecurityLog
        ' The Emitter service takes priority when set. Otherwise a WCF client is used for this
        ' call only and then closed.
        If m_DataManager.EmitterDataService IsNot Nothing Then
            v_SecurityLogDtos = m_DataManager.EmitterDataService.GetV_SecurityLogs(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy As PosBeServiceClient = m_DataManager.DataService
            Try
                v_SecurityLogDtos = proxy.GetV_SecurityLogs(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try

        End If

        For Each v_SecurityLogDto In v_SecurityLogDtos
            NewV_SecurityLog(False).LoadDataFromDto(v_SecurityLogDto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        ' Now get the V_SecurityLogDtos.
        ' Only one in this case but lets treat it as a list anyway.
        Dim v_SecurityLogDtos() As dtoV_SecurityLog
        If m_DataManager.EmitterDataService IsNot Nothing Then
            v_SecurityLogDtos = m_DataManager.EmitterDataService.GetV_SecurityLogWithDetails(Id,
                                                       m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy As PosBeServiceClient = m_DataManager.DataService
            Try
                v_SecurityLogDtos = proxy.GetV_SecurityLogWithDetails(
                                                           Id,
                                                           m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try
        End If
        For Each v_SecurityLogDto In v_SecurityLogDtos
            NewV_SecurityLog(False).LoadDataFromDto(v_SecurityLogDto)
        Next

    End Sub

    ''' <summary>
    ''' Changed and inserted rows, plus DeletedItems, are sent together. An empty batch is still
    ''' sent.
    ''' </summary>
    Public Overrides Sub Update()
        ' update all the items whose state has changed
        Dim dtoList As New List(Of dtoV_SecurityLog)
        ' Transfer changed objects
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ' Transfer deleted objects
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        ' now update and reload
        Dim updatedDtos() As dtoV_SecurityLog
        If m_DataManager.EmitterDataService IsNot Nothing Then
            updatedDtos = m_DataManager.EmitterDataService.UpdateV_SecurityLogs(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy As PosBeServiceClient = m_DataManager.DataService
            Try
                updatedDtos = proxy.UpdateV_SecurityLogs(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try
        End If
        ' The returned rows update local state: saved rows are refreshed and confirmed deletions
        ' are dropped from DeletedItems.
        MergeDtos(updatedDtos)
    End Sub

    Public Sub MergeDtos(dtoList() As dtoV_SecurityLog)
        For Each dto In dtoList
            With dto
                ' if IsDeleted is set then this means the item was deleted and it
                ' should be removed from the collection.
                If .IsDeleted = True Then
                    ' Remove it from the deleted collection
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' A new row is matched only if the server echoes its temporary DtoGUID.
                    ' Otherwise a second row is appended.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_SecurityLog
        ' If GUIDs repeat, the first row in list order is used. The query itself is never Nothing.
        Dim ti = (From s In Me Where s.DtoGUID = g Select s)
        Dim tempItem As V_SecurityLog = Nothing
        ' was the object found in the collection?
        If ti IsNot Nothing AndAlso ti.Count > 0 Then
            tempItem = ti(0)
        Else
            ' if not found create a new V_SecurityLog in the collection
            tempItem = NewV_SecurityLog(False)
        End If
        Return tempItem
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' The backward walk stops after the first match, so one entry at most is removed. No match
        ' leaves DeletedItems unchanged.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ' Get an exact copy of this collection and its items
    Public Function GetClone() As V_SecurityLogCollection
        ' locals
        Dim itemList As New V_SecurityLogCollection(m_DataManager)

        ' Copy each item from this collection into the new one
        For Each Item As V_SecurityLog In Me
            ' Only current rows are copied. DeletedItems, query settings and OrderbyField start
            ' fresh in the clone.
            itemList.Add(Item.GetClone)
        Next
        ' return the duplicate collection
        Return itemList
    End Function


End Class
