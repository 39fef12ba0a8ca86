' Keeps a bindable list of V_InventoryReceiveReport items in step with the PosBe service reached
' through the DataManager. Each load clears the list, fetches a dto array through a service client
' that is closed in a Finally block, and wraps each dto in a new member. Update sends the dtos of
' changed, inserted and deleted members in one call, then MergeDtos folds the returned dtos back
' in by DtoGUID.
Imports GalriVik
Imports PosCommon
Public Class V_InventoryReceiveReportCollection
    Inherits BindingListView(Of V_InventoryReceiveReport)
    Private m_QueryHelper As New V_InventoryReceiveReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves m_DataManager as Nothing, but the load and update methods dereference it, so lists
    ''' that talk to the service need the other constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' A binding-driven AddNew goes through the defaulting overload, so a row added from a grid
    ''' gets a fresh DtoGUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryReceiveReport()
    End Function
    Public Function NewV_InventoryReceiveReport() As V_InventoryReceiveReport
        Return NewV_InventoryReceiveReport(True)
    End Function
    ''' <summary>
    ''' With LoadDefaults False no GUID or defaults are set, because callers fill the item from a
    ''' dto at once; either way the item is added to this list before it is returned.
    ''' </summary>
    Public Function NewV_InventoryReceiveReport(ByVal LoadDefaults As Boolean) As V_InventoryReceiveReport
        Dim anItem As New V_InventoryReceiveReport
        anItem.ParentList = Me
        If LoadDefaults Then
            anItem.DtoGUID = Guid.NewGuid
            anItem.LoadDefaults()
        End If
        Me.Add(anItem)

        Return anItem
    End Function
    Public ReadOnly Property Query() As V_InventoryReceiveReportQueryHelper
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
        ' The list is emptied before the service call, so if the fetch throws, the earlier
        ' contents are already gone and nothing new is loaded.
        Me.ClearItems()
        Dim Serv As PosBeServiceClient = m_DataManager.DataService
        Dim aDtoList() As dtoV_InventoryReceiveReport
        Try
            aDtoList = Serv.GetV_InventoryReceiveReports(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            Serv.Close()
        End Try
        For Each aDto As dtoV_InventoryReceiveReport In aDtoList
            NewV_InventoryReceiveReport(False).LoadDataFromDto(aDto)
        Next aDto
    End Sub
    Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim Serv As PosBeServiceClient = m_DataManager.DataService
        Dim aDtoList() As dtoV_InventoryReceiveReport
        Try
            aDtoList = Serv.GetV_InventoryReceiveReportWithDetails(Id, m_DataManager.UserAuth)
        Finally
            Serv.Close()
        End Try

        For Each aDto As dtoV_InventoryReceiveReport In aDtoList
            NewV_InventoryReceiveReport(False).LoadDataFromDto(aDto)
        Next aDto
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_InventoryReceiveReport)
        ' Example: two edited members, one new member and one entry in DeletedItems give three
        ' dtos; members that are unchanged and not inserted are not sent.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim Serv As PosBeServiceClient = m_DataManager.DataService
        Dim retDtoList As dtoV_InventoryReceiveReport()
        Try
            retDtoList = Serv.UpdateV_InventoryReceiveReports(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            Serv.Close()
        End Try

        ' Merging only runs after the call returns; if the service throws, the local members and
        ' DeletedItems stay as they were.
        MergeDtos(retDtoList)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As dtoV_InventoryReceiveReport)
        For Each aDto In dtoList
            With aDto
                ' A returned deleted dto drops its entry from DeletedItems; any other dto
                ' refreshes the live member with the same GUID, or adds a new one when none
                ' matches.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(aDto)
                End If
            End With
        Next aDto
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_InventoryReceiveReport
        Dim aMember As V_InventoryReceiveReport = Nothing
        Dim matchingMembers = From s In Me Where s.DtoGUID = g Select s
        ' If several members share the GUID, the first in list order is used; with no match, an
        ' item is added without defaults so the caller can load it.
        If matchingMembers IsNot Nothing AndAlso matchingMembers.Count > 0 Then
            aMember = matchingMembers(0)
        Else
            aMember = NewV_InventoryReceiveReport(False)
        End If
        Return aMember
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans from the end and stops at the first match, so at most one entry is removed per
        ' call.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            With Me.DeletedItems.Item(i)
                If .DtoGUID = g Then
                    Me.DeletedItems.RemoveAt(i)
                    Exit Sub
                End If
            End With
        Next i
    End Sub
    Public Function GetClone() As V_InventoryReceiveReportCollection
        ' The copy shares this DataManager and holds each member's clone added with Add, so no new
        ' GUIDs or defaults are made; it gets a fresh query helper and an empty order field.
        Dim aList As New V_InventoryReceiveReportCollection(m_DataManager)
        For Each aMember In Me
            aList.Add(aMember.GetClone())
        Next aMember
        Return aList
    End Function
End Class
