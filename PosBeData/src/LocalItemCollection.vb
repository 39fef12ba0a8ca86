' Holds LocalItem records in a bindable list and loads and saves them through daoLocalItem, which
' takes the whole list each time. The load methods clear or reuse the criteria on the shared Query
' helper before the DAO runs. Update writes the list before each item's child collections, keyed
' by Item_ID as a string.
Imports System.ComponentModel

Public Class LocalItemCollection
    Inherits GalriVik.BindingListView(Of LocalItem)
    Private m_QueryHelper As New LocalItemQueryHelper
    Sub New(ByVal iConn As GalriVik.IDBConn)
        DBConn = iConn
    End Sub
    Sub New()

    End Sub

#Region "Collection-specific properties, methods, functions, event handlers"
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewLocalItem
    End Function

    Public Function NewLocalItem() As LocalItem
        Return NewLocalItem(True)
    End Function

    ''' <summary>
    ''' The item is tied to this list and to both connections; when defaults are asked for, they are
    ''' loaded before Add.
    ''' </summary>
    Public Function NewLocalItem(ByVal LoadDefaults As Boolean) As LocalItem
        Dim newItem As New LocalItem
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
    Public ReadOnly Property Query() As LocalItemQueryHelper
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
    ''' Criteria and ordering on Query are wiped, so the load is unfiltered and later query loads
    ''' start clean.
    ''' </summary>
    Public Sub LoadData()
        Dim daoLocalItem As New daoLocalItem(Me.DBConn)
        Query.DataQuery.Criteria.Clear()
        Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        daoLocalItem.LoadLocalItems(Me)
    End Sub

    ''' <summary>
    ''' Unlike LoadData, this leaves Query.DataQuery.OrderBy as it stands, so OrderbyField is not
    ''' applied here; any ordering must be set on Query directly.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Dim daoLocalItem As New daoLocalItem(Me.DBConn)
        Me.ClearItems()
        daoLocalItem.LoadLocalItems(Me)

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim daoLocalItem As New daoLocalItem(Me.DBConn)
        Query.DataQuery.Criteria.Clear()

        ' Criteria were cleared just above, so an Id of 15 filters on Item_ID "15" alone.
        Query.SetWhere_Item_ID_Equals(CStr(Id))

        Me.ClearItems()
        daoLocalItem.LoadLocalItems(Me)

        For Each oLocalItem As LocalItem In Me
            oLocalItem.LoadDataInChildCollections(CStr(oLocalItem.Item_ID.Value))
        Next

    End Sub

    Public Overrides Sub Update()
        Dim daoLocalItem As New daoLocalItem(Me.DBConn)
        daoLocalItem.Update(Me)

        For Each oLocalItem As LocalItem In Me
            oLocalItem.UpdateChildCollections(CStr(oLocalItem.Item_ID.Value))
        Next
    End Sub

    'inset or update
    Public Overrides Sub ForceUpdate()
        Dim daoLocalItem As New daoLocalItem(Me.DBConn)
        ' This insert-or-update does not touch the child collections.
        daoLocalItem.ForceUpdateOrInsert(Me)
    End Sub
    Public Function GetClone() As LocalItemCollection
        ' The copy shares DBConn but gets a fresh Query helper, and items enter through Add,
        ' bypassing NewLocalItem.
        Dim oCollection As New LocalItemCollection(Me.DBConn)

        For Each oLocalItem As LocalItem In Me
            oCollection.Add(oLocalItem.GetClone)
        Next

        Return oCollection
    End Function

#End Region
End Class
