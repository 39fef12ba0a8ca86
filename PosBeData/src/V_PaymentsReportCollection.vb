' Keeps a bindable list of V_PaymentsReport rows in step with a data service reached through the
' DataManager. LoadDataUsingQuery runs the Query helper's DataQuery against the service and fills
' the list with one row per returned DTO. Update collects edited, inserted and deleted rows into
' one request. MergeDtos folds the service's answer back in by DtoGUID. Each new row is created by
' NewV_PaymentsReport, which sets this list as the row's parent and adds the row.
Option Strict On
Imports PosCommon
Imports GalriVik

Partial Public Class V_PaymentsReportCollection
    Inherits BindingListView(Of V_PaymentsReport)

    ''' <summary>
    ''' This helper's DataQuery is what LoadDataUsingQuery sends. Every instance owns a separate
    ''' one, so GetClone does not carry the query over.
    ''' </summary>
    Dim m_QueryHelper As PosCommon.V_PaymentsReportQueryHelper = New PosCommon.V_PaymentsReportQueryHelper()

    Dim m_OrderByField As String = ""
    ''' <summary>
    ''' Source of the service clients and UserAuth. It is left Nothing by the parameterless
    ''' constructor, so LoadDataUsingQuery and Update need the constructor that takes a DataManager.
    ''' </summary>
    Dim m_DataManager As DataManager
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

    ''' <summary>
    ''' The binding list's AddNew comes here, so a user-added row gets a new GUID and its default
    ''' values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_PaymentsReport()
    End Function
    Public Overloads Function NewV_PaymentsReport() As V_PaymentsReport
        Return NewV_PaymentsReport(True)
    End Function
    ''' <summary>
    ''' Passing False skips both the GUID and the defaults. The row then depends on LoadDataFromDto,
    ''' or on the caller, to get its identity.
    ''' </summary>
    Public Overloads Function NewV_PaymentsReport(ByVal LoadDefaults As Boolean) As V_PaymentsReport
        Dim V_PaymentsReportItem As New V_PaymentsReport
        V_PaymentsReportItem.ParentList = Me
        If LoadDefaults Then
            V_PaymentsReportItem.DtoGUID = Guid.NewGuid
            V_PaymentsReportItem.LoadDefaults()
        End If
        Me.Add(V_PaymentsReportItem)
        Return V_PaymentsReportItem
    End Function
    Public ReadOnly Property Query() As PosCommon.V_PaymentsReportQueryHelper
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
        ' Existing rows are dropped first, so each load shows only the current query result.
        Me.ClearItems()
        Dim Service = m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_PaymentsReport()
        ' The emitter service is preferred when present. The fallback client is closed in Finally,
        ' so it is released even when the request fails.
        If Service IsNot Nothing Then
            dtoList = Service.GetV_PaymentsReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                dtoList = ws.GetV_PaymentsReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto As dtoV_PaymentsReport In dtoList
            Me.NewV_PaymentsReport(False).LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()

        Dim Dtos As New List(Of PosCommon.dtoV_PaymentsReport)
        ' Unchanged rows are left out. Rows pending deletion are added after the edited and
        ' inserted ones, in the same array.
        Dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        Dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim Service = m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_PaymentsReport()
        If Service IsNot Nothing Then
            dtoList = Service.UpdateV_PaymentsReports(Dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                dtoList = ws.UpdateV_PaymentsReports(Dtos.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        Me.MergeDtos(dtoList)
    End Sub
    ''' <summary>
    ''' Deleted DTOs clear the matching DeletedItems entry so it is not sent again. Other DTOs
    ''' update the row with the same GUID. For example, a new row with GUID g keeps its object and
    ''' takes the server's values.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_PaymentsReport)
        For Each dto As dtoV_PaymentsReport In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first row in list order whose DtoGUID equals g. With no match, it appends a new
    ''' row without defaults, so a merge can add rows the service returns that this list lacks.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_PaymentsReport
        Dim Result As V_PaymentsReport = Nothing
        Dim matchingmember = (From s In Me Where s.DtoGUID = g Select s)

        If matchingmember IsNot Nothing AndAlso matchingmember.Count > 0 Then
            Result = matchingmember(0)
        Else
            Result = NewV_PaymentsReport(False)
        End If
        Return Result
    End Function

    ''' <summary>
    ''' It walks DeletedItems backwards and returns after one removal, so only the last entry with
    ''' that GUID goes.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The new list has the same DataManager and a cloned copy of each row. Its Query and
    ''' OrderbyField hold their initial values.
    ''' </summary>
    Public Function GetClone() As V_PaymentsReportCollection
        Dim Result As New V_PaymentsReportCollection(m_DataManager)
        For Each Item As V_PaymentsReport In Me
            Result.Add(Item.GetClone)
        Next
        Return Result
    End Function

End Class
