' Keeps a bindable list of V_POReceiveSheetReport members in step with a remote data service that
' exchanges them as dtoV_POReceiveSheetReport objects. Both loads clear the list, fetch DTOs
' through EmitterDataService when the DataManager has one or else through DataService, and turn
' each DTO into a member with NewV_POReceiveSheetReport(False) and LoadDataFromDto. Update sends
' the changed, inserted and deleted members and hands the returned DTOs to MergeDtos, which
' matches them to members by DtoGUID. Loading and Update need the DataManager constructor, because
' the parameterless one leaves m_DataManager Nothing.
Imports GalriVik
Imports PosCommon

Public Class V_POReceiveSheetReportCollection
    Inherits GalriVik.BindingListView(Of V_POReceiveSheetReport)

    ''' <summary>
    ''' One helper per collection; its DataQuery is what LoadDataUsingQuery sends to the service.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.V_POReceiveSheetReportQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Read by every load and by Update, and passed on by GetClone.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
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
    ''' Items added through binding get a fresh DtoGUID and defaults, because this goes through the
    ''' True overload.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_POReceiveSheetReport()
    End Function

    Public Function NewV_POReceiveSheetReport() As V_POReceiveSheetReport
        Return Me.NewV_POReceiveSheetReport(True)
    End Function

    ''' <summary>
    ''' With True the member gets a new DtoGUID and defaults, as a user-created row needs; loading
    ''' code passes False because the member is filled from a DTO right after.
    ''' </summary>
    Public Function NewV_POReceiveSheetReport(LoadDefaults As Boolean) As V_POReceiveSheetReport
        Dim newDBO As New V_POReceiveSheetReport
        newDBO.ParentList = Me
        If LoadDefaults Then
            newDBO.DtoGUID = Guid.NewGuid
            newDBO.LoadDefaults()
        End If
        ' Added only after it is set up, so the list never holds a half-initialised member.
        Me.Add(newDBO)
        Return DirectCast(newDBO, V_POReceiveSheetReport)
    End Function


    Public ReadOnly Property Query() As PosCommon.V_POReceiveSheetReportQueryHelper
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
        ' Clearing first makes each load replace the contents instead of appending.
        Me.ClearItems()

        Dim q = m_DataManager.EmitterDataService
        Dim ja() As PosCommon.dtoV_POReceiveSheetReport
        ' The emitter result is turned into an array with ToArray; the DataService client is
        ' closed in Finally even when the call throws.
        If q IsNot Nothing Then
            ja = q.GetV_POReceiveSheetReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                ja = ws.GetV_POReceiveSheetReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        For Each dto In ja
            Dim dbo = Me.NewV_POReceiveSheetReport(False)
            dbo.LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Same flow for one Id; only the DataService path narrows it with CInt, which rounds half to
    ''' even (12.5 gives 12, 13.5 gives 14) and throws OverflowException outside the Integer range.
    ''' </summary>
    Public Overloads Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim q = m_DataManager.EmitterDataService
        Dim ja() As PosCommon.dtoV_POReceiveSheetReport
        If q IsNot Nothing Then
            ja = q.GetV_POReceiveSheetReportWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                ja = ws.GetV_POReceiveSheetReportWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        For Each dto In ja
            Dim dbo = Me.NewV_POReceiveSheetReport(False)
            dbo.LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim lst As New List(Of PosCommon.dtoV_POReceiveSheetReport)
        ' Or evaluates both flags on every member; unchanged, existing members are not sent.
        lst.AddRange((From s As V_POReceiveSheetReport In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        lst.AddRange((From dBo As V_POReceiveSheetReport In DeletedItems Select dBo.GetDto))

        Dim q = m_DataManager.EmitterDataService
        Dim ja() As PosCommon.dtoV_POReceiveSheetReport
        If q IsNot Nothing Then
            ja = q.UpdateV_POReceiveSheetReports(lst.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                ja = ws.UpdateV_POReceiveSheetReports(lst.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        ' The reply is merged in place, so members keep their identity instead of being rebuilt.
        Me.MergeDtos(ja)
    End Sub

    ''' <summary>
    ''' A deleted DTO only clears its entry from DeletedItems; any other DTO refreshes the member
    ''' with the same DtoGUID, or appends a new one when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_POReceiveSheetReport)
        For Each dto As dtoV_POReceiveSheetReport In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Linear scan where the first match wins; a LINQ query is never Nothing, so Count decides, and
    ''' Count and q(0) each scan the list again.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_POReceiveSheetReport
        Dim q = From s In Me Where s.DtoGUID = g Select s
        Dim dBo As V_POReceiveSheetReport = Nothing
        If q IsNot Nothing AndAlso q.Count > 0 Then
            dBo = q(0)
        Else
            dBo = Me.NewV_POReceiveSheetReport(False)
        End If
        Return dBo
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Runs backwards and stops at the first hit, so one entry per GUID is removed and an
        ' unknown GUID does nothing.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the current members are cloned; the copy shares the DataManager but starts with a new
    ''' query helper, an empty OrderbyField and none of the deleted items.
    ''' </summary>
    Public Function GetClone() As V_POReceiveSheetReportCollection
        Dim rVal As New V_POReceiveSheetReportCollection(m_DataManager)
        For Each item As V_POReceiveSheetReport In Me
            rVal.Add(item.GetClone)
        Next

        Return rVal
    End Function

End Class
