' Holds LocalInventoryCount records in a bindable list and loads and saves them through
' daoLocalInventoryCount, which takes the whole list each time. Filters and ordering sit on the
' Query helper, and OrderbyField supplies the ordering that LoadDataUsingQuery uses. Update and
' ForceUpdate both write the list before cascading into each count's child collections, keyed by
' its string Local_Inventory_Count_ID.
Imports System.ComponentModel

Public Class LocalInventoryCountCollection
    Inherits GalriVik.BindingListView(Of LocalInventoryCount)
    Private m_QueryHelper As New LocalInventoryCountQueryHelper
    Sub New(ByVal iConn As GalriVik.IDBConn)
        DBConn = iConn
    End Sub
    Sub New()

    End Sub

#Region "Collection-specific properties, methods, functions, event handlers"
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewLocalInventoryCount
    End Function

    Public Function NewLocalInventoryCount() As LocalInventoryCount
        Return NewLocalInventoryCount(True)
    End Function

    ''' <summary>
    ''' The no-argument overload and AddNewCore both pass True, so rows added through AddNew come
    ''' with defaults.
    ''' </summary>
    Public Function NewLocalInventoryCount(ByVal LoadDefaults As Boolean) As LocalInventoryCount
        Dim newItem As New LocalInventoryCount
        newItem.ParentList = Me
        newItem.SetDBConn(Me.DBConn)
        newItem.LocalSetDBConn(Me.LocalDBConn)
        If LoadDefaults Then
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)
        Return newItem
    End Function

    ''' <summary>
    ''' Accesses the QueryHelper for the collection. The QueryHelper generates the queries that load the collection.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Query() As LocalInventoryCountQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    ''' <summary>
    ''' Defaults to Inventory_Count_DT DESC, so LoadDataUsingQuery returns rows in descending
    ''' Inventory_Count_DT order unless a caller changes it. LoadData blanks the ordering instead.
    ''' </summary>
    Private m_OrderByField As String = "Inventory_Count_DT DESC"
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property
#End Region

#Region "Base CRUD"
    Public Sub LoadData()
        Dim daoLocalInventoryCount As New daoLocalInventoryCount(Me.DBConn)
        Query.DataQuery.Criteria.Clear()
        Query.DataQuery.OrderBy = ""
        ' Emptied before the load so the list holds only the rows from this call.
        Me.ClearItems()
        daoLocalInventoryCount.LoadLocalInventoryCounts(Me)
    End Sub

    Public Sub LoadDataUsingQuery()
        Dim daoLocalInventoryCount As New daoLocalInventoryCount(Me.DBConn)
        Me.ClearItems()
        ' Writes OrderbyField onto Query on every call, which overwrites any OrderBy set on Query
        ' directly.
        Query.DataQuery.OrderBy = Me.OrderbyField
        daoLocalInventoryCount.LoadLocalInventoryCounts(Me)

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Dim daoLocalInventoryCount As New daoLocalInventoryCount(Me.DBConn)
        Query.DataQuery.Criteria.Clear()

        ' Criteria were cleared just before, so this ID is the only filter.
        Query.SetWhere_Local_Inventory_Count_ID_Equals(Id)

        Me.ClearItems()
        daoLocalInventoryCount.LoadLocalInventoryCounts(Me)

        For Each oLocalInventoryCount As LocalInventoryCount In Me
            oLocalInventoryCount.LoadDataInChildCollections(oLocalInventoryCount.Local_Inventory_Count_ID)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim daoLocalInventoryCount As New daoLocalInventoryCount(Me.DBConn)
        daoLocalInventoryCount.Update(Me)

        For Each oLocalInventoryCount As LocalInventoryCount In Me
            oLocalInventoryCount.UpdateChildCollections(oLocalInventoryCount.Local_Inventory_Count_ID)
        Next
    End Sub

    'inset or update
    Public Overrides Sub ForceUpdate()
        Dim daoLocalInventoryCount As New daoLocalInventoryCount(Me.DBConn)
        ' The counts get an insert-or-update first, and then each count's child collections get
        ' the same forced save.
        daoLocalInventoryCount.ForceUpdateOrInsert(Me)

        For Each oLocalInventoryCount As LocalInventoryCount In Me
            oLocalInventoryCount.ForceUpdateChildCollections(oLocalInventoryCount.Local_Inventory_Count_ID)
        Next
    End Sub
    Public Function GetClone() As LocalInventoryCountCollection
        ' The copy shares DBConn but starts with a fresh Query helper and the default
        ' Inventory_Count_DT DESC ordering, whatever ordering this list had.
        Dim oCollection As New LocalInventoryCountCollection(Me.DBConn)

        For Each oLocalInventoryCount As LocalInventoryCount In Me
            oCollection.Add(oLocalInventoryCount.GetClone)
        Next

        Return oCollection
    End Function

#End Region

End Class
