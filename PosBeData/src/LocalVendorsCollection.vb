' Keeps a bindable list of LocalVendors rows loaded and saved through daoLocalVendors, selected by
' criteria held in the list's query helper. Each load clears the list and lets LoadLocalVendorss
' refill it from Query.DataQuery. Loading by Vendor_ID and the plain Update then have every row
' load or save its children keyed by Vendor_ID, while ForceUpdate writes the rows alone.
Imports GalriVik
Public Class LocalVendorsCollection
    Inherits BindingListView(Of LocalVendors)
    Private m_QueryHelper As New LocalVendorsQueryHelper
    Private m_OrderByField As String = ""
    Public Sub New(ByVal iConn As IDBConn)
        DBConn = iConn
    End Sub


    Public Sub New()
    End Sub

    ''' <summary>
    ''' Grid add-new is routed through NewLocalVendors so new rows are wired and defaulted like
    ''' coded ones.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewLocalVendors()
    End Function

    Public Function NewLocalVendors() As LocalVendors
        Return NewLocalVendors(True)
    End Function

    ''' <summary>
    ''' Sets the parent and both connections before LoadDefaults, then appends the row; False skips
    ''' only the defaults.
    ''' </summary>
    Public Function NewLocalVendors(ByVal LoadDefaults As Boolean) As LocalVendors
        Dim o As LocalVendors
        o = New LocalVendors()
        o.ParentList = Me
        o.SetDBConn(Me.DBConn)
        o.LocalSetDBConn(Me.LocalDBConn)
        If LoadDefaults Then
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As LocalVendorsQueryHelper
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

    Public Overloads Sub LoadData()
        Dim dao As New daoLocalVendors(Me.DBConn)

        ' Clears leftover criteria and order so this load returns all rows unsorted.
        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        dao.LoadLocalVendorss(Me)
    End Sub

    ''' <summary>
    ''' Criteria already on Query still apply, and the order is replaced by OrderbyField, blank
    ''' unless set.
    ''' </summary>
    Public Overloads Sub LoadDataUsingQuery()
        Dim dao As New daoLocalVendors(Me.DBConn)

        Me.ClearItems()
        Me.Query.DataQuery.OrderBy = Me.OrderbyField
        dao.LoadLocalVendorss(Me)
    End Sub
    ''' <summary>
    ''' Replaces every criterion with Vendor_ID = Id, then loads each row's children by Vendor_ID.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim dao As New daoLocalVendors(Me.DBConn)

        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.SetWhere_Vendor_ID_Equals(Id)
        Me.ClearItems()
        dao.LoadLocalVendorss(Me)
        For Each o As LocalVendors In Me
            o.LoadDataInChildCollections(o.Vendor_ID)
        Next
    End Sub

    ''' <summary>
    ''' Child saves follow the row save and are keyed by each row's Vendor_ID.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dao As New daoLocalVendors(Me.DBConn)

        dao.Update(Me)
        For Each o As LocalVendors In Me
            o.UpdateChildCollections(o.Vendor_ID)
        Next
    End Sub
    ''' <summary>
    ''' Unlike Update, this skips child collections.
    ''' </summary>
    Public Overrides Sub ForceUpdate()
        Dim dao As New daoLocalVendors(Me.DBConn)

        dao.ForceUpdateOrInsert(Me)
    End Sub

    ''' <summary>
    ''' Shares DBConn, clones each row through its GetClone, and leaves the query and order at their
    ''' fresh defaults.
    ''' </summary>
    Public Function GetClone() As LocalVendorsCollection
        Dim col As New LocalVendorsCollection(Me.DBConn)

        For Each o As LocalVendors In Me
            col.Add(o.GetClone())
        Next
        Return col
    End Function
End Class
