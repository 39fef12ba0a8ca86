' Holds LocalItemTotal records in a bindable list and loads and saves them through
' daoLocalItemTotal, which takes the whole list each time. The records are keyed by Item_ID:
' LoadDataWithDetails filters on it, and child collections are loaded and saved under it. Filters
' and ordering sit on the shared Query helper, which the load methods reset or read.
Imports System.ComponentModel

Public Class LocalItemTotalCollection
    Inherits GalriVik.BindingListView(Of LocalItemTotal)
    Private m_QueryHelper As New LocalItemTotalQueryHelper
    Sub New(ByVal iConn As GalriVik.IDBConn)
        DBConn = iConn
    End Sub
    Sub New()

    End Sub

#Region "Collection-specific properties, methods, functions, event handlers"
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewLocalItemTotal
    End Function

    Public Function NewLocalItemTotal() As LocalItemTotal
        Return NewLocalItemTotal(True)
    End Function

    ''' <summary>
    ''' AddNewCore reaches here through the no-argument overload, so rows added via AddNew always
    ''' get defaults.
    ''' </summary>
    Public Function NewLocalItemTotal(ByVal LoadDefaults As Boolean) As LocalItemTotal
        Dim newItem As New LocalItemTotal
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
    Public ReadOnly Property Query() As LocalItemTotalQueryHelper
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
    Public Sub LoadData()
        Dim daoLocalItemTotal As New daoLocalItemTotal(Me.DBConn)
        Query.DataQuery.Criteria.Clear()
        Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        daoLocalItemTotal.LoadLocalItemTotals(Me)
    End Sub

    ''' <summary>
    ''' Earlier criteria on Query stay in force; only OrderBy is replaced, with OrderbyField, which
    ''' is empty by default.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Dim daoLocalItemTotal As New daoLocalItemTotal(Me.DBConn)
        Me.ClearItems()
        Query.DataQuery.OrderBy = Me.OrderbyField
        daoLocalItemTotal.LoadLocalItemTotals(Me)

    End Sub

    ''' <summary>
    ''' Id is an item ID, so with an Id of 9 this loads every total row whose Item_ID is "9".
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim daoLocalItemTotal As New daoLocalItemTotal(Me.DBConn)
        Query.DataQuery.Criteria.Clear()

        Query.SetWhere_Item_ID_Equals(CStr(Id))

        Me.ClearItems()
        daoLocalItemTotal.LoadLocalItemTotals(Me)

        For Each oLocalItemTotal As LocalItemTotal In Me
            oLocalItemTotal.LoadDataInChildCollections(CStr(oLocalItemTotal.Item_ID.Value))
        Next

    End Sub

    Public Overrides Sub Update()
        Dim daoLocalItemTotal As New daoLocalItemTotal(Me.DBConn)
        daoLocalItemTotal.Update(Me)

        For Each oLocalItemTotal As LocalItemTotal In Me
            ' Runs after the DAO has written the whole list, one child set per total, keyed by its
            ' Item_ID as a string.
            oLocalItemTotal.UpdateChildCollections(CStr(oLocalItemTotal.Item_ID.Value))
        Next
    End Sub

    'inset or update
    Public Overrides Sub ForceUpdate()
        Dim daoLocalItemTotal As New daoLocalItemTotal(Me.DBConn)
        ' Unlike Update, this insert-or-update leaves the child collections unsaved.
        daoLocalItemTotal.ForceUpdateOrInsert(Me)
    End Sub
    Public Function GetClone() As LocalItemTotalCollection
        ' A new collection with the same DBConn; the Query criteria and OrderbyField are not
        ' copied.
        Dim oCollection As New LocalItemTotalCollection(Me.DBConn)

        For Each oLocalItemTotal As LocalItemTotal In Me
            oCollection.Add(oLocalItemTotal.GetClone)
        Next

        Return oCollection
    End Function

#End Region

End Class
