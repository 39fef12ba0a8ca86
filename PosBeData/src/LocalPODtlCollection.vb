' Keeps an editable, bindable list of LocalPODtl rows on one connection, filling it through
' daoLocalPODtl and writing it back through the same DAO. Each load method first resets or adjusts
' the shared query helper and clears the list, then lets the DAO refill the list from
' Query.DataQuery. The detail-load and save paths then walk every row so it loads or saves its own
' child collections by its Local_PO_Dtl_ID. Rows created here, whether by a bound grid's add-new
' or by code, take this list as parent and inherit its connections before being added.
Imports GalriVik
Public Class LocalPODtlCollection
    Inherits BindingListView(Of LocalPODtl)
    Private m_QueryHelper As New LocalPODtlQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Set only by the constructor that takes a LocalPOHeader, and nothing else here reads it; that
    ''' constructor does not assign DBConn.
    ''' </summary>
    Private m_ParentLocalPOHeader As LocalPOHeader
    Public Sub New(ByVal iConn As IDBConn)
        DBConn = iConn
    End Sub

    Public Sub New(parentO As LocalPOHeader)
        m_ParentLocalPOHeader = parentO
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Routes the binding list's add-new through NewLocalPODtl, so rows added from a bound grid get
    ''' defaults, parent and connections the same way as rows added in code.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewLocalPODtl()
    End Function

    Public Function NewLocalPODtl() As LocalPODtl
        Return NewLocalPODtl(True)
    End Function

    ''' <summary>
    ''' Wires the new row to this list and to both connections before LoadDefaults runs, then
    ''' appends it; passing False skips the defaults but still adds the row.
    ''' </summary>
    Public Function NewLocalPODtl(ByVal LoadDefaults As Boolean) As LocalPODtl
        Dim o As LocalPODtl
        o = New LocalPODtl()
        o.ParentList = Me
        o.SetDBConn(Me.DBConn)
        o.LocalSetDBConn(Me.LocalDBConn)
        If LoadDefaults Then
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As LocalPODtlQueryHelper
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
        Dim dao As New daoLocalPODtl(Me.DBConn)

        ' Clearing the criteria and order means the DAO loads with no filter or sort from Query,
        ' even if a caller set them earlier.
        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        dao.LoadLocalPODtls(Me)
    End Sub

    ''' <summary>
    ''' Keeps whatever criteria the caller put on Query and only replaces the order with
    ''' OrderbyField, which is blank unless set.
    ''' </summary>
    Public Overloads Sub LoadDataUsingQuery()
        Dim dao As New daoLocalPODtl(Me.DBConn)

        Me.ClearItems()
        Me.Query.DataQuery.OrderBy = Me.OrderbyField
        dao.LoadLocalPODtls(Me)
    End Sub
    ''' <summary>
    ''' Replaces all criteria with Local_PO_ID = Id and Activ_YN = "Y", so only detail rows flagged
    ''' Y for that PO are loaded, and each of them then loads its children.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Dim dao As New daoLocalPODtl(Me.DBConn)

        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.SetWhere_Local_PO_ID_Equals(Id)
        Me.Query.SetWhere_Activ_YN_Equals("Y")
        Me.ClearItems()
        dao.LoadLocalPODtls(Me)
        For Each o As LocalPODtl In Me
            o.LoadDataInChildCollections(o.Local_PO_Dtl_ID)
        Next
    End Sub

    ''' <summary>
    ''' The rows are saved before their children, and each child save is keyed by the row's
    ''' Local_PO_Dtl_ID as read after the DAO call.
    ''' </summary>
    Public Overloads Sub Update(ByVal UpdateSyncColumn As Boolean)
        Dim dao As New daoLocalPODtl(Me.DBConn)

        dao.Update(Me, UpdateSyncColumn)
        For Each o As LocalPODtl In Me
            o.UpdateChildCollections(o.Local_PO_Dtl_ID)
        Next
    End Sub
    Public Overloads Sub ForceUpdate(ByVal UpdateSyncColumn As Boolean)
        Dim dao As New daoLocalPODtl(Me.DBConn)

        dao.ForceUpdateOrInsert(Me, UpdateSyncColumn)
        For Each o As LocalPODtl In Me
            o.ForceUpdateChildCollections(o.Local_PO_Dtl_ID)
        Next
    End Sub

    ''' <summary>
    ''' Stamps the given parent id into every row's Local_PO_ID before saving; unlike the Boolean
    ''' overload, this one calls dao.Update without a sync-column flag.
    ''' </summary>
    Public Overrides Sub Update(ByVal id As String)
        For Each o As LocalPODtl In Me
            o.Local_PO_ID = id
        Next
        Dim dao As New daoLocalPODtl(Me.DBConn)

        dao.Update(Me)
        For Each o As LocalPODtl In Me
            o.UpdateChildCollections(o.Local_PO_Dtl_ID)
        Next
    End Sub

    ''' <summary>
    ''' Same stamping as Update(id), but writes through ForceUpdateOrInsert and then forces each
    ''' row's children.
    ''' </summary>
    Public Overrides Sub ForceUpdate(id As String)
        For Each o As LocalPODtl In Me
            o.Local_PO_ID = id
        Next
        Dim dao As New daoLocalPODtl(Me.DBConn)

        dao.ForceUpdateOrInsert(Me)
        For Each o As LocalPODtl In Me
            o.ForceUpdateChildCollections(o.Local_PO_Dtl_ID)
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this list's DBConn and gets each row's own GetClone, while its Query and
    ''' OrderbyField start fresh.
    ''' </summary>
    Public Function GetClone() As LocalPODtlCollection
        Dim col As New LocalPODtlCollection(Me.DBConn)

        For Each o As LocalPODtl In Me
            col.Add(o.GetClone())
        Next
        Return col
    End Function
End Class
