' Keeps a bindable list of LocalVendorPartNo rows filled and saved through daoLocalVendorPartNo,
' filtered through a query helper that belongs to the list. Every load empties the list first so
' the DAO's results replace rather than append to what was held. Loading by Part_ID and the plain
' Update go on to each row's children using Part_ID as the key, while ForceUpdate stops at the
' rows.
Imports GalriVik
Public Class LocalVendorPartNoCollection
    Inherits BindingListView(Of LocalVendorPartNo)
    Private m_QueryHelper As New LocalVendorPartNoQueryHelper
    Private m_OrderByField As String = ""
    Public Sub New(ByVal iConn As IDBConn)
        DBConn = iConn
    End Sub


    Public Sub New()
    End Sub

    ''' <summary>
    ''' Bound-grid add-new goes through NewLocalVendorPartNo for the same wiring and defaults as
    ''' coded adds.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewLocalVendorPartNo()
    End Function

    Public Function NewLocalVendorPartNo() As LocalVendorPartNo
        Return NewLocalVendorPartNo(True)
    End Function

    ''' <summary>
    ''' Assigns the parent and both connections first so LoadDefaults runs on a wired row; the row
    ''' is appended either way.
    ''' </summary>
    Public Function NewLocalVendorPartNo(ByVal LoadDefaults As Boolean) As LocalVendorPartNo
        Dim o As LocalVendorPartNo
        o = New LocalVendorPartNo()
        o.ParentList = Me
        o.SetDBConn(Me.DBConn)
        o.LocalSetDBConn(Me.LocalDBConn)
        If LoadDefaults Then
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As LocalVendorPartNoQueryHelper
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
        Dim dao As New daoLocalVendorPartNo(Me.DBConn)

        ' Resets criteria and order so the DAO reads every row in its default order.
        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        dao.LoadLocalVendorPartNos(Me)
    End Sub

    ''' <summary>
    ''' Uses the caller's criteria as they stand and replaces only the order with OrderbyField,
    ''' blank unless set.
    ''' </summary>
    Public Overloads Sub LoadDataUsingQuery()
        Dim dao As New daoLocalVendorPartNo(Me.DBConn)

        Me.ClearItems()
        Me.Query.DataQuery.OrderBy = Me.OrderbyField
        dao.LoadLocalVendorPartNos(Me)
    End Sub
    ''' <summary>
    ''' Filters on Part_ID = Id alone; several rows can share that Part_ID, and each loaded row then
    ''' fills its children keyed by that same Part_ID.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim dao As New daoLocalVendorPartNo(Me.DBConn)

        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.SetWhere_Part_ID_Equals(Id)
        Me.ClearItems()
        dao.LoadLocalVendorPartNos(Me)
        For Each o As LocalVendorPartNo In Me
            o.LoadDataInChildCollections(o.Part_ID)
        Next
    End Sub

    ''' <summary>
    ''' Saves the rows, then each row's children keyed by its Part_ID.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dao As New daoLocalVendorPartNo(Me.DBConn)

        dao.Update(Me)
        For Each o As LocalVendorPartNo In Me
            o.UpdateChildCollections(o.Part_ID)
        Next
    End Sub
    ''' <summary>
    ''' Writes only the rows; no child collection is forced.
    ''' </summary>
    Public Overrides Sub ForceUpdate()
        Dim dao As New daoLocalVendorPartNo(Me.DBConn)

        dao.ForceUpdateOrInsert(Me)
    End Sub

    ''' <summary>
    ''' The copy reuses DBConn and holds per-row clones, with its query and order reset.
    ''' </summary>
    Public Function GetClone() As LocalVendorPartNoCollection
        Dim col As New LocalVendorPartNoCollection(Me.DBConn)

        For Each o As LocalVendorPartNo In Me
            col.Add(o.GetClone())
        Next
        Return col
    End Function
End Class
