' Keeps a bindable list of LocalUPC rows loaded and saved through daoLocalUPC, with selection
' driven by the list's own query helper. Each load clears the items before the DAO refills them
' from Query.DataQuery. Loading by UPC_ID and the plain Update then visit every row so it loads or
' saves its children keyed by UPC_ID, whereas ForceUpdate touches the rows only.
Imports GalriVik
Public Class LocalUPCCollection
    Inherits BindingListView(Of LocalUPC)
    Private m_QueryHelper As New LocalUPCQueryHelper
    Private m_OrderByField As String = ""
    Public Sub New(ByVal iConn As IDBConn)
        DBConn = iConn
    End Sub


    Public Sub New()
    End Sub

    ''' <summary>
    ''' Routes grid add-new through NewLocalUPC so bound additions are set up like coded ones.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewLocalUPC()
    End Function

    Public Function NewLocalUPC() As LocalUPC
        Return NewLocalUPC(True)
    End Function

    ''' <summary>
    ''' The parent and both connections are assigned before LoadDefaults, and the row is added even
    ''' when defaults are skipped.
    ''' </summary>
    Public Function NewLocalUPC(ByVal LoadDefaults As Boolean) As LocalUPC
        Dim o As LocalUPC
        o = New LocalUPC()
        o.ParentList = Me
        o.SetDBConn(Me.DBConn)
        o.LocalSetDBConn(Me.LocalDBConn)
        If LoadDefaults Then
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As LocalUPCQueryHelper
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
        Dim dao As New daoLocalUPC(Me.DBConn)

        ' Wipes earlier criteria and order so this load is unfiltered and unsorted.
        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        dao.LoadLocalUPCs(Me)
    End Sub

    ''' <summary>
    ''' Honors criteria already on Query and applies OrderbyField as the order, which is blank
    ''' unless set.
    ''' </summary>
    Public Overloads Sub LoadDataUsingQuery()
        Dim dao As New daoLocalUPC(Me.DBConn)

        Me.ClearItems()
        Me.Query.DataQuery.OrderBy = Me.OrderbyField
        dao.LoadLocalUPCs(Me)
    End Sub
    ''' <summary>
    ''' Narrows the load to UPC_ID = Id alone, then lets each row load its children.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim dao As New daoLocalUPC(Me.DBConn)

        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.SetWhere_UPC_ID_Equals(Id)
        Me.ClearItems()
        dao.LoadLocalUPCs(Me)
        For Each o As LocalUPC In Me
            o.LoadDataInChildCollections(o.UPC_ID)
        Next
    End Sub

    ''' <summary>
    ''' The rows are written before their children, and each child save is keyed by the row's
    ''' UPC_ID.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dao As New daoLocalUPC(Me.DBConn)

        dao.Update(Me)
        For Each o As LocalUPC In Me
            o.UpdateChildCollections(o.UPC_ID)
        Next
    End Sub
    ''' <summary>
    ''' Child collections are not forced here, unlike the child saves in Update.
    ''' </summary>
    Public Overrides Sub ForceUpdate()
        Dim dao As New daoLocalUPC(Me.DBConn)

        dao.ForceUpdateOrInsert(Me)
    End Sub

    ''' <summary>
    ''' Only DBConn carries over; the rows are per-row clones, and the query and order start fresh.
    ''' </summary>
    Public Function GetClone() As LocalUPCCollection
        Dim col As New LocalUPCCollection(Me.DBConn)

        For Each o As LocalUPC In Me
            col.Add(o.GetClone())
        Next
        Return col
    End Function
End Class
