' Holds vendor contact business objects in a bindable list and moves them to and from the backend
' as DTOs. Each load clears the list and rebuilds it with one member per returned DTO. Update
' sends changed, inserted and deleted members, then folds the returned DTOs back in through
' MergeDtos, which matches members by DtoGUID. Backend calls go through the DataManager's
' EmitterDataService when one is set, otherwise through a PosBeServiceClient that is closed
' afterward. A list owned by a V_VendorMfg borrows that vendor's list DataManager instead of
' holding its own.
Imports PosCommon
Imports GalriVik
Imports Newtonsoft.Json.JsonConvert
Imports System.ComponentModel
Public Class V_Vendor_ContactCollection
    Inherits BindingListView(Of V_Vendor_Contact)

    Private m_QueryHelper As V_Vendor_ContactQueryHelper = New V_Vendor_ContactQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set only by the parent-vendor constructor, and read by DataManager when m_DataManager is
    ''' Nothing.
    ''' </summary>
    Private m_ParentV_VendorMfg As V_VendorMfg
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New(ByVal parentO As V_VendorMfg)
        m_ParentV_VendorMfg = parentO
    End Sub

    Public Sub New()

    End Sub
    ''' <summary>
    ''' The own field wins, else the parent vendor's ParentList supplies it. Loads and Update all go
    ''' through here, so the list needs a DataManager or a parent whose ParentList has one.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentV_VendorMfg.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    ''' <summary>
    ''' Rows added through the binding list, such as a grid's new row, get a fresh GUID and defaults
    ''' by going through NewV_Vendor_Contact.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Vendor_Contact()
    End Function

    Public Function NewV_Vendor_Contact() As V_Vendor_Contact
        Return NewV_Vendor_Contact(True)
    End Function

    ''' <summary>
    ''' ParentList is set before Add, so the member can reach this list from the moment it joins.
    ''' Pass False when the member will be filled from a DTO, so that no GUID is generated here.
    ''' </summary>
    Public Function NewV_Vendor_Contact(ByVal LoadDefaults As Boolean) As V_Vendor_Contact
        Dim dBo As New V_Vendor_Contact()

        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query() As V_Vendor_ContactQueryHelper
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

        ' Clearing first means the list ends up holding only this query's results. The emitter
        ' result goes through ToArray to match the client's array.
        ClearItems()
        Dim dboArray() As dtoV_Vendor_Contact
        If DataManager.EmitterDataService IsNot Nothing Then
            dboArray = DataManager.EmitterDataService.GetV_Vendor_Contacts(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = DataManager.DataService
            Try
                dboArray = dService.GetV_Vendor_Contacts(Query.DataQuery, DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If

        For Each dbo As dtoV_Vendor_Contact In dboArray
            NewV_Vendor_Contact(False).LoadDataFromDto(dbo)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        ClearItems()
        Dim dboArray() As dtoV_Vendor_Contact
        If DataManager.EmitterDataService IsNot Nothing Then
            dboArray = DataManager.EmitterDataService.GetV_Vendor_ContactWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = DataManager.DataService
            Try
                dboArray = dService.GetV_Vendor_ContactWithDetails(Id, DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If

        For Each dbo As dtoV_Vendor_Contact In dboArray
            NewV_Vendor_Contact(False).LoadDataFromDto(dbo)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_Vendor_Contact)

        ' Unchanged members are left out of the request. Pending deletions from DeletedItems
        ' follow in the same batch.
        dtoList.AddRange((From s In Me
            Where s.HasChanges Or s.IsInserted
            Select s.GetDto()))

        dtoList.AddRange((From dBo In DeletedItems Select dBo.GetDto()))

        Dim resultArray() As dtoV_Vendor_Contact
        If DataManager.EmitterDataService IsNot Nothing Then
            resultArray = DataManager.EmitterDataService.UpdateV_Vendor_Contacts(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = DataManager.DataService
            Try
                resultArray = dService.UpdateV_Vendor_Contacts(dtoList.ToArray, DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If

        MergeDtos(resultArray)

    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_Vendor_Contact)

        For Each dbo As dtoV_Vendor_Contact In dtoList

            ' Select Case True runs the first case whose condition holds. A deleted DTO only
            ' clears its pending delete, and any other DTO updates or appends a member.
            Select Case True
                Case dbo.IsDeleted
                    RemoveDeletedItemFromCollectionByGUID(dbo.DtoGUID)
                Case Else
                    GetMatchingOrNewMemberByGUID(dbo.DtoGUID).LoadDataFromDto(dbo)
            End Select

        Next

    End Sub

    ''' <summary>
    ''' A GUID found twice yields the first match. A GUID not present appends a blank member with no
    ''' GUID or defaults, which MergeDtos then loads from the DTO.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Vendor_Contact
        Dim dbo As V_Vendor_Contact = Nothing
        Dim dboList = (From s In Me
            Where s.DtoGUID = g
            Select s)

        If dboList IsNot Nothing AndAlso dboList.Count > 0 Then
            dbo = dboList.ElementAtOrDefault(0)
        Else
            dbo = NewV_Vendor_Contact(False)
        End If
        Return dbo
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' The scan runs from the end and stops at the first hit, so only the last entry with that
        ' GUID is removed. If nothing matches, DeletedItems stays unchanged.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this list's DataManager field and parent V_VendorMfg, so a copy of a
    ''' vendor-owned list still finds its DataManager, but starts with its own default query
    ''' helper and order field.
    ''' </summary>
    Public Function GetClone() As V_Vendor_ContactCollection
        Dim c As New V_Vendor_ContactCollection(m_DataManager)
        c.m_ParentV_VendorMfg = m_ParentV_VendorMfg
        For Each member As V_Vendor_Contact In Me
            c.Add(member.GetClone())
        Next
        Return c
    End Function

End Class
