' Keeps a bindable list of V_CustInfoForInvoice items. It is filled by a query and saved in one
' batch, always through the DataManager's DataService proxy. A load clears the list and adds one
' member per returned DTO. Update sends changed, inserted and deleted items, then merges the reply
' by DtoGUID.
Imports GalriVik

Public Class V_CustInfoForInvoiceCollection
    Inherits BindingListView(Of V_CustInfoForInvoice)

    ''' <summary>
    ''' The query sent by LoadDataUsingQuery comes from this helper, so configure it through Query
    ''' first.
    ''' </summary>
    Private m_QueryHelper As PosCommon.V_CustInfoForInvoiceQueryHelper = New PosCommon.V_CustInfoForInvoiceQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' With no DataManager, loading or Update throws NullReferenceException on first use of
    ''' m_DataManager.
    ''' </summary>
    Public Sub New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustInfoForInvoice()
    End Function

    Public Function NewV_CustInfoForInvoice() As V_CustInfoForInvoice
        Return NewV_CustInfoForInvoice(True)
    End Function

    ''' <summary>
    ''' ParentList is set and the item is in the list before any DTO is loaded into it. A GUID is
    ''' generated only when LoadDefaults is True.
    ''' </summary>
    Public Function NewV_CustInfoForInvoice(ByVal LoadDefaults As Boolean) As V_CustInfoForInvoice
        Dim tmp As V_CustInfoForInvoice = New V_CustInfoForInvoice()
        tmp.ParentList = Me
        If LoadDefaults Then
            tmp.DtoGUID = Guid.NewGuid
            tmp.LoadDefaults()
        End If
        Me.Add(tmp)
        Return tmp
    End Function

    Public ReadOnly Property Query() As PosCommon.V_CustInfoForInvoiceQueryHelper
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
        ' Clearing happens before the call, so an exception from the service leaves the list
        ' empty.
        Me.ClearItems()
Dim proxy = m_DataManager.DataService
        Dim cust As PosCommon.dtoV_CustInfoForInvoice() = Nothing
        Try
            cust = proxy.GetV_CustInfoForInvoices(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ' The proxy is closed even if the call throws, and the exception still propagates.
            proxy.Close()
        End Try
        For Each dto In cust
            NewV_CustInfoForInvoice(False).LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()
        Dim items As New List(Of PosCommon.dtoV_CustInfoForInvoice)
        ' Changed and inserted members come first, then deleted ones, and all go in a single
        ' request, even an empty one.
        items.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        items.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
Dim proxy = m_DataManager.DataService
        Dim cust As PosCommon.dtoV_CustInfoForInvoice() = Nothing
        Try
            cust = proxy.UpdateV_CustInfoForInvoices(items.ToArray(), m_DataManager.UserAuth)
        Finally
            proxy.Close()
        End Try
        MergeDtos(cust)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_CustInfoForInvoice())
        For Each dto In dtoList
            Dim tmp = dto
            ' Deleted DTOs only drop the matching pending deletion. Others update the member with
            ' the same GUID, or a new member is appended for it.
            If tmp.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(tmp.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(tmp.DtoGUID).LoadDataFromDto(dto)
            End If

        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_CustInfoForInvoice
        Dim item As V_CustInfoForInvoice = Nothing
        ' With duplicate GUIDs, the first member in list order is returned.
        Dim items = From s In Me Where s.DtoGUID = g Select s
        If items IsNot Nothing AndAlso items.Count > 0 Then
            item = items(0)
        Else
            item = NewV_CustInfoForInvoice(False)
        End If
        Return item
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Only the last matching entry is removed, and a missing GUID changes nothing.
        For i = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_CustInfoForInvoiceCollection
        ' The clone shares the DataManager but not the deleted items, the query settings or
        ' OrderbyField.
        Dim tmp = New V_CustInfoForInvoiceCollection(m_DataManager)
        For Each item As V_CustInfoForInvoice In Me
            tmp.Add(item.GetClone)
        Next
        Return tmp
    End Function

End Class
