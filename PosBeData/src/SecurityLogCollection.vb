' Keeps a bindable list of SecurityLog objects in step with a data service. Every service call
' prefers the DataManager's EmitterDataService and falls back to a PosBeServiceClient from
' DataManager.DataService, which is closed in a Finally block. LoadDataUsingQuery and
' LoadDataWithDetails empty the list and rebuild it from dtos. Update sends pending inserts, edits
' and deletions together, and MergeDtos matches the reply to members by DtoGUID.
Imports GalriVik
Imports PosCommon

Public Class SecurityLogCollection
    Inherits BindingListView(Of SecurityLog)
    Private m_QueryHelper As New SecurityLogQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' The parameterless form leaves no DataManager; any load or Update then fails on reading its
    ''' services.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' A new row from a bound control goes through NewSecurityLog, so it starts with a new DtoGUID
    ''' and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewSecurityLog()

    End Function

    Public Shadows Function NewSecurityLog() As SecurityLog
        Return NewSecurityLog(True)
    End Function

    ''' <summary>
    ''' The new member is always added to the list. False skips the GUID and defaults because
    ''' LoadDataFromDto follows at every such call site here.
    ''' </summary>
    Public Shadows Function NewSecurityLog(ByVal LoadDefaults As Boolean) As SecurityLog
        Dim oBO As New SecurityLog
        oBO.ParentList = Me
        If LoadDefaults Then
            oBO.DtoGUID = System.Guid.NewGuid
            oBO.LoadDefaults()
        End If
        Me.Add(oBO)
        Return oBO

    End Function

    Public Shadows ReadOnly Property Query() As SecurityLogQueryHelper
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

    Public Shadows Sub LoadDataUsingQuery()
        ' Existing members are cleared so the query result replaces them.
        Me.ClearItems()
        Dim dtos() As dtoSecurityLog
        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            ' The local service returns a sequence, turned into an array to match the remote
            ' client's result.
            dtos = eds.GetSecurityLogs(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                dtos = ds.GetSecurityLogs(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto In dtos
            Me.NewSecurityLog(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtos() As dtoSecurityLog
        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtos = eds.GetSecurityLogWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else

            Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                dtos = ds.GetSecurityLogWithDetails(Id, Me.m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto In dtos
            Me.NewSecurityLog(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' Unchanged members are left out of the batch; deleted items come from DeletedItems, not from
    ''' the list itself.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtos As New List(Of dtoSecurityLog)
        dtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim returnDtos() As dtoSecurityLog
        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            returnDtos = eds.UpdateSecurityLogs(dtos.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                returnDtos = ds.UpdateSecurityLogs(dtos.ToArray, Me.m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        MergeDtos(returnDtos)
    End Sub
    ''' <summary>
    ''' A returned dto flagged IsDeleted only clears its entry from DeletedItems; any other dto
    ''' refreshes the member with the same DtoGUID or, if none exists, is appended as a new one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoSecurityLog)
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim l As SecurityLog = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    l.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Example: with members whose GUIDs are g1 and g2, g2 returns the second member, while g3
    ''' appends and returns a fresh member with no defaults loaded.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As SecurityLog
        Dim s As SecurityLog = Nothing
        Dim cc = From scale In Me Where scale.DtoGUID = g Select scale
        If cc IsNot Nothing AndAlso cc.Count > 0 Then
            s = cc(0)
        Else
            s = NewSecurityLog(False)
        End If
        Return s
    End Function
    ''' <summary>
    ''' Backward scan with one removal at most per call.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For idx As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(idx).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(idx)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Only current members are cloned into the new list, which reuses this DataManager.
    ''' </summary>
    Public Function GetClone() As SecurityLogCollection
        Dim newList As New SecurityLogCollection(Me.m_DataManager)
        For Each oBo In Me
            newList.Add(oBo.GetClone)
        Next
        Return newList
    End Function
End Class
