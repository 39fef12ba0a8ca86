' Holds LocalAddress records in a bindable list and hands the whole list to daoLocalAddress for
' each load or save. The load methods reset or read the filters and ordering on the shared Query
' helper before the DAO runs, and Update writes the list before each item's child collections.
Imports System.ComponentModel

Public Class LocalAddressCollection
    Inherits GalriVik.BindingListView(Of LocalAddress)
    Private m_QueryHelper As New LocalAddressQueryHelper
    Sub New(ByVal iConn As GalriVik.IDBConn)
        DBConn = iConn
    End Sub
    Sub New()

    End Sub

#Region "Collection-specific properties, methods, functions, event handlers"
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewLocalAddress
    End Function

    Public Function NewLocalAddress() As LocalAddress
        Return NewLocalAddress(True)
    End Function

    ''' <summary>
    ''' Links the item to this list and to both connections. When asked, it loads defaults before
    ''' Add, so the item is set up by the time it joins the list.
    ''' </summary>
    Public Function NewLocalAddress(ByVal LoadDefaults As Boolean) As LocalAddress
        Dim newItem As New LocalAddress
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
    Public ReadOnly Property Query() As LocalAddressQueryHelper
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
    ''' Resets criteria and ordering on Query first, so this load is unfiltered and old criteria do
    ''' not carry into later LoadDataUsingQuery calls.
    ''' </summary>
    Public Sub LoadData()
        Dim daoLocalAddress As New daoLocalAddress(Me.DBConn)
        Query.DataQuery.Criteria.Clear()
        Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        daoLocalAddress.LoadLocalAddresss(Me)
    End Sub

    ''' <summary>
    ''' Keeps any criteria callers have set on Query and applies OrderbyField.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Dim daoLocalAddress As New daoLocalAddress(Me.DBConn)
        Me.ClearItems()
        Query.DataQuery.OrderBy = Me.OrderbyField
        daoLocalAddress.LoadLocalAddresss(Me)

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim daoLocalAddress As New daoLocalAddress(Me.DBConn)
        Query.DataQuery.Criteria.Clear()

        ' An Id of 42 becomes the filter string "42".
        Query.SetWhere_Address_ID_Equals(CStr(Id))

        Me.ClearItems()
        daoLocalAddress.LoadLocalAddresss(Me)

        For Each oLocalAddress As LocalAddress In Me
            oLocalAddress.LoadDataInChildCollections(CStr(oLocalAddress.Address_ID.Value))
        Next

    End Sub

    Public Overrides Sub Update()
        Dim daoLocalAddress As New daoLocalAddress(Me.DBConn)
        daoLocalAddress.Update(Me)

        For Each oLocalAddress As LocalAddress In Me
            oLocalAddress.UpdateChildCollections(CStr(oLocalAddress.Address_ID.Value))
        Next
    End Sub

    'inset or update
    Public Overrides Sub ForceUpdate()
        Dim daoLocalAddress As New daoLocalAddress(Me.DBConn)
        ' Unlike Update, this does not save the items' child collections.
        daoLocalAddress.ForceUpdateOrInsert(Me)
    End Sub
    Public Function GetClone() As LocalAddressCollection
        ' The copy shares DBConn but gets a fresh Query helper and the default OrderbyField, and
        ' items go in through Add rather than the factory.
        Dim oCollection As New LocalAddressCollection(Me.DBConn)

        For Each oLocalAddress As LocalAddress In Me
            oCollection.Add(oLocalAddress.GetClone)
        Next

        Return oCollection
    End Function

#End Region

End Class
