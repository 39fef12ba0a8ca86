' Holds a bindable list of V_HQVendorCatalog objects and keeps it in step with a remote data
' service reached through the DataManager. Each load clears the list, fetches DTOs, closes the
' service in a Finally block, and rebuilds members through NewV_HQVendorCatalog(False), so loaded
' data is not replaced by a fresh GUID or defaults. Update sends changed, inserted and deleted
' items in one call, then MergeDtos matches the returned DTOs back to members by DtoGUID. Service
' calls go through Me.DataManager, which the parameterless constructor leaves as Nothing.
Imports GalriVik

Public Class V_HQVendorCatalogCollection
    Inherits BindingListView(Of V_HQVendorCatalog)
    ''' <summary>
    ''' Its DataQuery is what LoadDataUsingQuery passes to the service.
    ''' </summary>
    Private m_QueryHelper As New Poscommon.V_HQVendorCatalogQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        Me.m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_HQVendorCatalog()
    End Function

    Public Function NewV_HQVendorCatalog() As V_HQVendorCatalog
        Return NewV_HQVendorCatalog(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults True the item gets a new GUID and its defaults; False is for items about
    ''' to be filled from a DTO that carries its own GUID. Either way the item is added to this list
    ''' before it is returned.
    ''' </summary>
    Public Function NewV_HQVendorCatalog(ByVal LoadDefaults As Boolean) As V_HQVendorCatalog
        Dim u As New V_HQVendorCatalog
        u.ParentList = Me
        If LoadDefaults Then
            u.DtoGUID = Guid.NewGuid
            u.LoadDefaults()
        End If
        Me.Add(u)
        Return u
    End Function

    Public ReadOnly Property Query As Poscommon.V_HQVendorCatalogQueryHelper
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
        Me.ClearItems()
        Dim svc = Me.DataManager.DataService
        Dim dtoList As Poscommon.dtoV_HQVendorCatalog() = Nothing
        Try
            dtoList = svc.GetV_HQVendorCatalogs(Me.Query.DataQuery, Me.DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
        For Each dto In dtoList
            Me.NewV_HQVendorCatalog(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim svc = Me.DataManager.DataService
        Dim dtoList As Poscommon.dtoV_HQVendorCatalog() = Nothing
        Try
            dtoList = svc.GetV_HQVendorCatalogWithDetails(Id, Me.DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
        For Each dto In dtoList
            Me.NewV_HQVendorCatalog(False).LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()
        Dim ul As New List(Of Poscommon.dtoV_HQVendorCatalog)
        ' Changed or inserted members go first, then the entries in DeletedItems, each sent as its
        ' DTO.
        ul.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        ul.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim svc = Me.DataManager.DataService
        Dim dtoList As Poscommon.dtoV_HQVendorCatalog() = Nothing
        Try
            dtoList = svc.UpdateV_HQVendorCatalogs(ul.ToArray, Me.DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
        ' The service's returned DTOs are merged back, so server-side changes reach the local
        ' members.
        Me.MergeDtos(dtoList)
    End Sub

    ''' <summary>
    ''' Deleted DTOs only drop the matching entry from DeletedItems. Any other DTO updates the
    ''' member with the same GUID, or a new member is appended when no member has that GUID.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As Poscommon.dtoV_HQVendorCatalog())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_HQVendorCatalog
        Dim m As V_HQVendorCatalog = Nothing
        Dim corList = (From s In Me Where s.DtoGUID = g Select s)
        ' The first member with the GUID wins.
        If Not corList Is Nothing AndAlso corList.Count > 0 Then
            m = corList(0)
        Else
            m = Me.NewV_HQVendorCatalog(False)
        End If
        Return m
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backwards and stops at the first hit, so only one entry per GUID is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As V_HQVendorCatalogCollection
        ' The clone shares this DataManager but gets its own new query helper and an empty
        ' order-by field.
        Dim ul As New V_HQVendorCatalogCollection(m_DataManager)
        For Each item As V_HQVendorCatalog In Me
            ul.Add(item.GetClone)
        Next
        Return ul
    End Function

End Class
