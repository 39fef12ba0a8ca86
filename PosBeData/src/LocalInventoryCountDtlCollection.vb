' Holds the detail lines of an inventory count in a bindable list and loads and saves them through
' daoLocalInventoryCountDtl, which takes the whole list each time. LoadDataWithDetails loads the
' active lines of one parent count. The Update and ForceUpdate overloads that take an id stamp
' that parent ID on every line before writing. Every save path except the plain ForceUpdate then
' cascades into each line's child collections, keyed by Local_Inventory_Count_Dtl_ID.
Imports System.ComponentModel

Public Class LocalInventoryCountDtlCollection
    Inherits GalriVik.BindingListView(Of LocalInventoryCountDtl)
    Private m_QueryHelper As New LocalInventoryCountDtlQueryHelper
    Private m_ParentLocalInventoryCount As LocalInventoryCount
    Sub New(ByVal iConn As GalriVik.IDBConn)
        DBConn = iConn
    End Sub
    ''' <summary>
    ''' Stores the parent count only; DBConn is left as the base class sets it.
    ''' </summary>
    Sub New(ByVal parentO As LocalInventoryCount)
        m_ParentLocalInventoryCount = parentO
    End Sub
    Sub New()

    End Sub

#Region "Collection-specific properties, methods, functions, event handlers"
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewLocalInventoryCountDtl
    End Function

    Public Function NewLocalInventoryCountDtl() As LocalInventoryCountDtl
        Return NewLocalInventoryCountDtl(True)
    End Function

    ''' <summary>
    ''' Defaults load before Add, so the line is populated when it joins the list.
    ''' </summary>
    Public Function NewLocalInventoryCountDtl(ByVal LoadDefaults As Boolean) As LocalInventoryCountDtl
        Dim newItem As New LocalInventoryCountDtl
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
    Public ReadOnly Property Query() As LocalInventoryCountDtlQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Private m_OrderByField As String = ""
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
    ''' <summary>
    ''' Clears the criteria and ordering on Query, so this load is unfiltered, unlike
    ''' LoadDataWithDetails, which filters by parent and by the active flag.
    ''' </summary>
    Public Sub LoadData()
        Dim daoLocalInventoryCountDtl As New daoLocalInventoryCountDtl(Me.DBConn)
        Query.DataQuery.Criteria.Clear()
        Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        daoLocalInventoryCountDtl.LoadLocalInventoryCountDtls(Me)
    End Sub

    Public Sub LoadDataUsingQuery()
        Dim daoLocalInventoryCountDtl As New daoLocalInventoryCountDtl(Me.DBConn)
        Me.ClearItems()
        Query.DataQuery.OrderBy = Me.OrderbyField
        daoLocalInventoryCountDtl.LoadLocalInventoryCountDtls(Me)

    End Sub

    ''' <summary>
    ''' Id is a parent Local_Inventory_Count_ID, not a detail ID. The call loads that count's lines
    ''' whose Activ_YN is "Y", so inactive lines are left out.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Dim daoLocalInventoryCountDtl As New daoLocalInventoryCountDtl(Me.DBConn)
        Query.DataQuery.Criteria.Clear()

        Query.SetWhere_Local_Inventory_Count_ID_Equals(Id)
        Query.SetWhere_Activ_YN_Equals("Y")

        Me.ClearItems()
        daoLocalInventoryCountDtl.LoadLocalInventoryCountDtls(Me)

        For Each oLocalInventoryCountDtl As LocalInventoryCountDtl In Me
            ' Each line fills its own children, keyed by its own detail ID rather than by the
            ' parent Id passed in.
            oLocalInventoryCountDtl.LoadDataInChildCollections(oLocalInventoryCountDtl.Local_Inventory_Count_Dtl_ID)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim daoLocalInventoryCountDtl As New daoLocalInventoryCountDtl(Me.DBConn)
        daoLocalInventoryCountDtl.Update(Me)

        For Each oLocalInventoryCountDtl As LocalInventoryCountDtl In Me
            oLocalInventoryCountDtl.UpdateChildCollections(oLocalInventoryCountDtl.Local_Inventory_Count_Dtl_ID)
        Next
    End Sub

    'inset or update
    Public Overrides Sub ForceUpdate()
        Dim daoLocalInventoryCountDtl As New daoLocalInventoryCountDtl(Me.DBConn)
        ' Unlike ForceUpdate(id), this neither stamps a parent ID nor saves child collections.
        daoLocalInventoryCountDtl.ForceUpdateOrInsert(Me)
    End Sub

    'update with the value that is not store in in the items collection
    Public Overrides Sub Update(ByVal id As String)
        ' The stamping has to come before the DAO write so that the stored lines carry the parent
        ' key. For example, Update("7") sets every line's Local_Inventory_Count_ID to "7",
        ' replacing any ID a line already had.
        For Each oLocalInventoryCountDtl As LocalInventoryCountDtl In Me
            oLocalInventoryCountDtl.Local_Inventory_Count_ID = id
        Next

        Dim daoLocalInventoryCountDtl As New daoLocalInventoryCountDtl(Me.DBConn)
        daoLocalInventoryCountDtl.Update(Me)

        For Each oLocalInventoryCountDtl As LocalInventoryCountDtl In Me
            oLocalInventoryCountDtl.UpdateChildCollections(oLocalInventoryCountDtl.Local_Inventory_Count_Dtl_ID)
        Next
    End Sub

    'update with the value that is not store in in the items collection
    Public Overrides Sub [ForceUpdate](ByVal id As String)
        ' Same stamping as Update(id), but the write is an insert-or-update and the child
        ' collections also get a forced save.
        For Each oLocalInventoryCountDtl As LocalInventoryCountDtl In Me
            oLocalInventoryCountDtl.Local_Inventory_Count_ID = id
        Next

        Dim daoLocalInventoryCountDtl As New daoLocalInventoryCountDtl(Me.DBConn)
        daoLocalInventoryCountDtl.ForceUpdateOrInsert(Me)

        For Each oLocalInventoryCountDtl As LocalInventoryCountDtl In Me
            oLocalInventoryCountDtl.ForceUpdateChildCollections(oLocalInventoryCountDtl.Local_Inventory_Count_Dtl_ID)
        Next
    End Sub
    Public Function GetClone() As LocalInventoryCountDtlCollection
        ' The copy shares DBConn but not the parent count, the Query criteria or OrderbyField.
        Dim oCollection As New LocalInventoryCountDtlCollection(Me.DBConn)

        For Each oLocalInventoryCountDtl As LocalInventoryCountDtl In Me
            oCollection.Add(oLocalInventoryCountDtl.GetClone)
        Next

        Return oCollection
    End Function

#End Region

End Class
