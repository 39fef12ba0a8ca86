' Bindable list of LocalWarehouse records. Each new record is created already linked to this list
' and to its connections. Every load or save builds a daoLocalWarehouse on DBConn and passes the
' whole list to it. Filters and ordering sit in the query helper.
Imports GalriVik

Public Class LocalWarehouseCollection
    Inherits BindingListView(Of LocalWarehouse)

    Dim m_QueryHelper As New LocalWarehouseQueryHelper
    Dim m_OrderByField As String = ""

    Public Sub New(ByVal iConn As IDBConn)
        MyBase.New()
        Me.DBConn = iConn
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Binding infrastructure that calls AddNew gets a record with defaults loaded and already
    ''' added to the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewLocalWarehouse()
    End Function

    Public Function NewLocalWarehouse() As LocalWarehouse
        Return NewLocalWarehouse(True)
    End Function

    Public Function NewLocalWarehouse(LoadDefaults As Boolean) As LocalWarehouse
        Dim iLocalWarehouse As LocalWarehouse
        iLocalWarehouse = New LocalWarehouse
        ' ParentList is set before the explicit connection calls, and the record is added to the
        ' list only after defaults are loaded.
        iLocalWarehouse.ParentList = Me
        iLocalWarehouse.SetDBConn(DBConn)
        iLocalWarehouse.LocalSetDBConn(LocalDBConn)

        If LoadDefaults Then
            iLocalWarehouse.LoadDefaults()
        End If

        Me.Add(iLocalWarehouse)
        Return iLocalWarehouse
    End Function


    Public ReadOnly Property Query() As LocalWarehouseQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadData()
        Dim idaoLocalWarehouse As New daoLocalWarehouse(Me.DBConn)
        ' Clearing the criteria and the ordering makes this load every row, whatever was set in
        ' Query before.
        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        idaoLocalWarehouse.LoadLocalWarehouses(Me)
    End Sub

    Public Sub LoadDataUsingQuery()
        Dim idaoLocalWarehouse As New daoLocalWarehouse(Me.DBConn)
        Me.ClearItems()
        ' Keeps the caller's criteria and applies OrderbyField.
        Me.Query.DataQuery.OrderBy = Me.OrderbyField
        idaoLocalWarehouse.LoadLocalWarehouses(Me)
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim idaoLocalWarehouse As New daoLocalWarehouse(Me.DBConn)
        Me.Query.DataQuery.Criteria.Clear()

        Me.Query.SetWhere_Warehouse_ID_Equals(CStr(Id))

        Me.ClearItems()
        idaoLocalWarehouse.LoadLocalWarehouses(Me)

        'if you need to load children, use this structure
        'if you need to load grandchildren, use this structure, or take it 1 level deeper
        For Each iLocalWarehouse As LocalWarehouse In Me
            ' Warehouse_ID.Value throws if a loaded record has no id. Children load one record at
            ' a time after the whole list has loaded.
            iLocalWarehouse.LoadDataInChildCollections(CStr(iLocalWarehouse.Warehouse_ID.Value))
        Next


    End Sub

    Public Overrides Sub Update()
        Dim idaoLocalWarehouse As New daoLocalWarehouse(Me.DBConn)
        idaoLocalWarehouse.Update(Me)
        'if you need to update children, use this structure
        'if you need to update grandchildren, use this structure, or take it 1 level deeper
        For Each iLocalWarehouse As LocalWarehouse In Me
            ' The list is saved before the children, one record at a time, and each record's id
            ' comes from Warehouse_ID.Value.
            iLocalWarehouse.UpdateChildCollections(CStr(iLocalWarehouse.Warehouse_ID.Value))
        Next


    End Sub

    Public Overrides Sub ForceUpdate()
        Dim idaoLocalWarehouse As New daoLocalWarehouse(Me.DBConn)
        ' Unlike Update, this does not touch child collections.
        idaoLocalWarehouse.ForceUpdateOrInsert(Me)
    End Sub


    Public Function GetClone() As LocalWarehouseCollection
        Dim ClonedList As New LocalWarehouseCollection(DBConn)
        For Each iLocalWarehouse As LocalWarehouse In Me
            ' Uses Add rather than NewLocalWarehouse, so this method itself does not assign
            ' ParentList or connections to the cloned records.
            ClonedList.Add(iLocalWarehouse.GetClone)
        Next

        Return ClonedList
    End Function


End Class
