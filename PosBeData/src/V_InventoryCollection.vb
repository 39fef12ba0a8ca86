''' <summary>
''' Holds V_Inventory rows either as a standalone list or as a child list owned by a V_Item. The
''' DataManager property takes the DataManager from the owning V_Item when none was given directly.
''' LoadDataUsingQuery and Update go through that property, so both work for child lists. Loading
''' replaces all rows with DTOs fetched for Query. Update sends changed, inserted and deleted rows
''' and merges the reply by DtoGUID through MergeDtos. Each call uses the EmitterDataService when
''' set, else a PosBeServiceClient closed in Finally.
''' </summary>
Public Class V_InventoryCollection
    Inherits GalriVik.BindingListView(Of V_Inventory)
    Private m_QueryHelper As New PosCommon.V_InventoryQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set only by the constructor taking a V_Item and by GetClone; DataManager falls back to it
    ''' when m_DataManager is Nothing.
    ''' </summary>
    Private m_ParentV_Item As V_Item


    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' A list built here has no DataManager of its own and depends on parentO.ParentList for
    ''' service access.
    ''' </summary>
    Public Sub New(ByVal parentO As V_Item)
        m_ParentV_Item = parentO
    End Sub

    ''' <summary>
    ''' With neither field set, reading DataManager throws a NullReferenceException, so loading and
    ''' updating cannot run.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Example: a list built with New(parentO) returns parentO.ParentList.DataManager, while one
    ''' built with New(dm) returns dm even if a parent is later assigned.
    ''' </summary>
    Public Overloads ReadOnly Property DataManager As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentV_Item.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_Inventory()
    End Function

    Public Function NewV_Inventory() As V_Inventory
        Return NewV_Inventory(True)
    End Function

    ''' <summary>
    ''' Rows created with False get no new DtoGUID or defaults, since a DTO is loaded into them
    ''' next.
    ''' </summary>
    Public Function NewV_Inventory(ByVal LoadDefaults As Boolean) As V_Inventory
        Dim item As New V_Inventory()

        item.ParentList = Me
        If LoadDefaults = True Then
            item.DtoGUID = Guid.NewGuid
            item.LoadDefaults()
        End If

        Add(item)
        Return item
    End Function

    Public ReadOnly Property Query() As PosCommon.V_InventoryQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Set(value As String)
            m_OrderByField = value
        End Set
        Get
            Return m_OrderByField
        End Get
    End Property

    Public Sub LoadDataUsingQuery()
        Dim dList As PosCommon.dtoV_Inventory()
        ' Clearing first means a reload discards any rows not yet sent with Update.
        Me.ClearItems()

        ' DataManager is read through the property here, so a V_Item-owned list reaches the
        ' parent's services.
        Dim emdsvc = DataManager.EmitterDataService
        If (emdsvc IsNot Nothing) Then
            dList = emdsvc.GetV_Inventorys(CType(Query, PosCommon.V_InventoryQueryHelper).DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dList = svc.GetV_Inventorys(CType(Query, PosCommon.V_InventoryQueryHelper).DataQuery, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If


        For Each d As PosCommon.dtoV_Inventory In dList
            Me.NewV_Inventory(False).LoadDataFromDto(d)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dList As New List(Of PosCommon.dtoV_Inventory)
        ' Rows that are neither changed nor inserted are skipped, while every DeletedItems entry
        ' is sent.
        dList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim dtoList As PosCommon.dtoV_Inventory()

        Dim emdsvc = DataManager.EmitterDataService
        If (emdsvc IsNot Nothing) Then
            dtoList = emdsvc.UpdateV_Inventorys(dList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.UpdateV_Inventorys(dList.ToArray, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        MergeDtos(dtoList)

    End Sub

    ''' <summary>
    ''' DTOs flagged IsDeleted only remove the matching DeletedItems entry. All other DTOs reload
    ''' the row with the same DtoGUID, or append a new row if none exists.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_Inventory)

        For Each dto As PosCommon.dtoV_Inventory In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub


    ''' <summary>
    ''' A missing match appends a new undefaulted row, so the caller must load data into it.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_Inventory
        Dim item As V_Inventory = Nothing

        Dim itemlist = From s In Me Where s.DtoGUID = g Select s

        If itemlist IsNot Nothing AndAlso itemlist.Count > 0 Then
            item = itemlist(0)
        Else
            item = NewV_Inventory(False)
        End If

        Return item
    End Function

    ''' <summary>
    ''' Scanning from the end, only the first match found is removed; an unknown g leaves
    ''' DeletedItems unchanged.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim dBo As V_Inventory = Me.DeletedItems(i)
            If dBo.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As V_InventoryCollection
        ' The clone keeps m_DataManager, the parent V_Item and cloned rows, so a clone of a
        ' V_Item-owned list still finds its DataManager. Query settings, OrderbyField, ItemId
        ' and DeletedItems are not copied.
        Dim fle As New V_InventoryCollection(m_DataManager)
        fle.m_ParentV_Item = m_ParentV_Item
        For Each item As V_Inventory In Me
            fle.Add(item.GetClone())
        Next

        Return fle
    End Function

    ''' <summary>
    ''' ItemId is only stored and returned; no method in this class reads it.
    ''' </summary>
    Private m_itemid As Integer
    Public Property ItemId As Integer
        Set(value As Integer)
            m_itemid = value
        End Set
        Get
            Return m_itemid
        End Get
    End Property
End Class
