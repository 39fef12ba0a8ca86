' Keeps a bindable list of V_CurrentSpecialPricesReport items. It can be filled from a service
' query and saved back in one batch. Update gathers changed, inserted and deleted items, sends
' them, and merges the returned DTOs by DtoGUID, either refreshing existing members or appending
' new ones. The service comes from the DataManager: EmitterDataService when it is present,
' otherwise a DataService proxy closed after use.
Imports GalriVik

Public Class V_CurrentSpecialPricesReportCollection
    Inherits BindingListView(Of V_CurrentSpecialPricesReport)

    ''' <summary>
    ''' LoadDataUsingQuery sends this helper's DataQuery, so callers configure it through Query
    ''' beforehand.
    ''' </summary>
    Private m_QueryHelper As PosCommon.V_CurrentSpecialPricesReportQueryHelper = New PosCommon.V_CurrentSpecialPricesReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Without a DataManager, every load or Update here fails with NullReferenceException.
    ''' </summary>
    Public Sub New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_CurrentSpecialPricesReport()
    End Function

    Public Function NewV_CurrentSpecialPricesReport() As V_CurrentSpecialPricesReport
        Return NewV_CurrentSpecialPricesReport(True)
    End Function

    ''' <summary>
    ''' The item gets its ParentList and is added before callers load it. With False, its DtoGUID is
    ''' not assigned here.
    ''' </summary>
    Public Function NewV_CurrentSpecialPricesReport(ByVal LoadDefaults As Boolean) As V_CurrentSpecialPricesReport
        Dim tmp As V_CurrentSpecialPricesReport = New V_CurrentSpecialPricesReport()
        tmp.ParentList = Me
        If LoadDefaults Then
            tmp.DtoGUID = Guid.NewGuid
            tmp.LoadDefaults()
        End If
        Me.Add(tmp)
        Return tmp
    End Function

    Public ReadOnly Property Query() As PosCommon.V_CurrentSpecialPricesReportQueryHelper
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
        ' The list is emptied first, so a failed service call leaves it empty rather than holding
        ' the old rows.
        Me.ClearItems()
Dim cust As PosCommon.dtoV_CurrentSpecialPricesReport()
Dim service = m_DataManager.EmitterDataService
If service IsNot Nothing Then
cust = service.GetV_CurrentSpecialPricesReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
Else
Dim proxy = m_DataManager.DataService
Try
    cust = proxy.GetV_CurrentSpecialPricesReports(Me.Query.DataQuery, m_DataManager.UserAuth)
Finally
    ' The proxy is closed whether or not the call succeeds.
    proxy.Close()
End Try
End If
        For Each dto In cust
            NewV_CurrentSpecialPricesReport(False).LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()
        Dim items As New List(Of PosCommon.dtoV_CurrentSpecialPricesReport)
        ' Deleted items are sent after the live ones in the same array. The call is made even when
        ' the array is empty.
        items.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        items.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
Dim cust As PosCommon.dtoV_CurrentSpecialPricesReport()
Dim service = m_DataManager.EmitterDataService
If service IsNot Nothing Then
cust = service.UpdateV_CurrentSpecialPricesReports(items.ToArray(), m_DataManager.UserAuth).ToArray()
Else
Dim proxy = m_DataManager.DataService
Try
    cust = proxy.UpdateV_CurrentSpecialPricesReports(items.ToArray(), m_DataManager.UserAuth)
Finally
    proxy.Close()
End Try
End If
        MergeDtos(cust)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_CurrentSpecialPricesReport())
        For Each dto In dtoList
            Dim tmp = dto
            ' A DTO that comes back flagged deleted only clears the pending deletion. Other DTOs
            ' update the member with the matching GUID, or add one when no member matches.
            If tmp.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(tmp.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(tmp.DtoGUID).LoadDataFromDto(dto)
            End If

        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_CurrentSpecialPricesReport
        Dim item As V_CurrentSpecialPricesReport = Nothing
        ' If GUIDs are duplicated, the first matching member in list order is the one updated.
        Dim items = From s In Me Where s.DtoGUID = g Select s
        If items IsNot Nothing AndAlso items.Count > 0 Then
            item = items(0)
        Else
            item = NewV_CurrentSpecialPricesReport(False)
        End If
        Return item
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' The backward loop stops after one removal, so at most one DeletedItems entry with that
        ' GUID goes per call.
        For i = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_CurrentSpecialPricesReportCollection
        ' Items are cloned one by one and added directly. Deleted items, the query helper's
        ' settings and OrderbyField are not carried over.
        Dim tmp = New V_CurrentSpecialPricesReportCollection(m_DataManager)
        For Each item As V_CurrentSpecialPricesReport In Me
            tmp.Add(item.GetClone)
        Next
        Return tmp
    End Function

End Class
