' Keeps a bindable list of StoreCatalog items in step with the backend. Every call goes through a
' PosBeServiceClient taken from the DataManager and closed in a Finally block. Loading clears the
' list and rebuilds it from dtoStoreCatalog objects. Update sends only changed, inserted and
' deleted items and merges the reply back by DtoGUID. GetClone copies every item into a new
' collection sharing the same DataManager.
Imports PosCommon

Public Class StoreCatalogCollection
    Inherits GalriVik.BindingListView(Of StoreCatalog)

    ''' <summary>
    ''' Callers set criteria through Query; LoadDataUsingQuery sends its DataQuery.
    ''' </summary>
    Private m_QueryHelper As PosCommon.StoreCatalogQueryHelper = New PosCommon.StoreCatalogQueryHelper
    Private m_OrderByField As String = "" 'by default is empty
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager unset, so service calls from this instance have no DataManager to use.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            DataManager = m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Runs when a bound control adds a row, giving it a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewStoreCatalog()
    End Function

    Public Function NewStoreCatalog() As StoreCatalog
        Return NewStoreCatalog(True)
    End Function

    ''' <summary>
    ''' True assigns a new DtoGUID and defaults; loaders pass False because LoadDataFromDto fills
    ''' the item next.
    ''' </summary>
    Public Function NewStoreCatalog(LoadDefaults As Boolean) As StoreCatalog
        Dim dtoItem As New StoreCatalog
        dtoItem.ParentList = Me
        If LoadDefaults Then
            dtoItem.DtoGUID = Guid.NewGuid
            dtoItem.LoadDefaults()
        End If
        Me.Add(dtoItem)
        Return dtoItem
    End Function

    Public ReadOnly Property Query As PosCommon.StoreCatalogQueryHelper
        Get
            Query = m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            OrderbyField = m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first means a failed call leaves the list empty.
        Me.Clear()
        Dim service As PosBeServiceClient = m_DataManager.DataService
        ' Starts as Nothing so the variable has a value outside the Try block.
        Dim dtoList() As PosCommon.dtoStoreCatalog = Nothing
        Try
            dtoList = service.GetStoreCatalogs(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            service.Close()
        End Try
        ' Each DTO becomes a new item appended in the order returned.
        For Each dto As dtoStoreCatalog In dtoList
            NewStoreCatalog(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(id As Decimal)
        Me.Clear()
        Dim service As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoStoreCatalog = Nothing
        Try
            dtoList = service.GetStoreCatalogWithDetails(id, m_DataManager.UserAuth)
        Finally
            service.Close()
        End Try
        For Each dto As dtoStoreCatalog In dtoList
            NewStoreCatalog(False).LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()

        Dim lst As New List(Of PosCommon.dtoStoreCatalog)
        ' Unchanged items are skipped, and deleted ones come from DeletedItems, so only rows that
        ' need writing are sent.
        lst.AddRange(From s As StoreCatalog In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        lst.AddRange(From dBo As StoreCatalog In DeletedItems Select dBo.GetDto)
        Dim service As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoStoreCatalog = Nothing
        Try
            dtoList = service.UpdateStoreCatalogs(lst.ToArray, m_DataManager.UserAuth)
        Finally
            service.Close()
        End Try
        ' The returned DTOs are merged back so this list reflects the saved state.
        MergeDtos(dtoList)
    End Sub

    ''' <summary>
    ''' Deleted DTOs remove their pending entry from DeletedItems; others refresh the item with the
    ''' same DtoGUID, or a new one when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoStoreCatalog)
        Dim dboObj As PosCommon.dtoStoreCatalog
        For Each dto As dtoStoreCatalog In dtoList
            dboObj = dto
            If dboObj.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dboObj.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(dboObj.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' First DtoGUID match wins; a miss appends an item without defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As StoreCatalog
        Dim ars As StoreCatalog = Nothing
        Dim rs = (From s As StoreCatalog In Me Where s.DtoGUID = g Select s)
        If Not rs Is Nothing AndAlso rs.Count > 0 Then
            ars = rs(0)
        Else
            ars = NewStoreCatalog(False)
        End If
        GetMatchingOrNewMemberByGUID = ars
    End Function

    'this assume for sure exists in the deleted items
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and stops at the first match, removing at most one entry.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Items are copied through their own GetClone; the clone gets a fresh query helper and an
    ''' empty OrderbyField.
    ''' </summary>
    Public Function GetClone() As StoreCatalogCollection
        Dim newItemList As New StoreCatalogCollection(m_DataManager)
        For Each DBo As StoreCatalog In Me
            newItemList.Add(DBo.GetClone)
        Next
        Return newItemList
    End Function
End Class
