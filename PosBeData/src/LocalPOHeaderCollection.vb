' Keeps a bindable list of LocalPOHeader rows, loading and saving them through daoLocalPOHeader
' with filtering held in a query helper owned by the list. After loading by id or saving, each
' header loads or saves its own children by Local_PO_ID. CopyPo clones the rows into a new list
' and gives the first clone a fresh PO number from the DataManager's service client, a cleared
' PO_ID, OPEN status and today's date. It then saves that list inside one transaction. Copying
' needs the DataManager constructor, because the other constructors leave m_DataManager unset.
Imports GalriVik

Public Class LocalPOHeaderCollection
    Inherits BindingListView(Of LocalPOHeader)
    Dim m_QueryHelper As New LocalPOHeaderQueryHelper()
    ''' <summary>
    ''' Only LoadDataUsingQuery applies this order. LoadData clears the query's order.
    ''' </summary>
    Dim m_OrderByField As String = "PO_DT desc"
    ''' <summary>
    ''' Assigned only by the DataManager constructor; CopyPo reads its DataService and UserAuth.
    ''' </summary>
    Dim m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub
    
    Public Sub New(ByVal iConn As IDBConn)
        DBConn = iConn
    End Sub
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Sends a bound grid's add-new through NewLocalPOHeader so new headers are wired and defaulted
    ''' like ones created in code.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewLocalPOHeader()
    End Function
    Public Function NewLocalPOHeader() As LocalPOHeader
        Return NewLocalPOHeader(True)
    End Function
    ''' <summary>
    ''' Sets the parent list and both connections before LoadDefaults, then appends the header;
    ''' False skips only the defaults.
    ''' </summary>
    Public Function NewLocalPOHeader(ByVal LoadDefaults As Boolean) As LocalPOHeader
        Dim aObject As LocalPOHeader
        aObject = New LocalPOHeader()
        aObject.ParentList = Me
        aObject.SetDBConn(Me.DBConn)
        aObject.LocalSetDBConn(Me.LocalDBConn)
        If LoadDefaults Then
            aObject.LoadDefaults()
        End If
        Me.Add(aObject)
        Return aObject
    End Function
    Public ReadOnly Property Query() As LocalPOHeaderQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(value As String)
            Me.m_OrderByField = value
        End Set
    End Property

    'Load and Update methods
    Public Overloads Sub LoadData()
        Dim headerColDao As New daoLocalPOHeader(Me.DBConn)
        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        headerColDao.LoadLocalPOHeaders(Me)
    End Sub
    ''' <summary>
    ''' Criteria already placed on Query stay in force, and only the order is replaced.
    ''' </summary>
    Public Overloads Sub LoadDataUsingQuery()
        Dim headerColDao As New daoLocalPOHeader(Me.DBConn)
        Me.ClearItems()
        Me.Query.DataQuery.OrderBy = Me.OrderbyField
        headerColDao.LoadLocalPOHeaders(Me)
    End Sub
    ''' <summary>
    ''' Sets only a Local_PO_ID criterion, with no Activ_YN condition like the detail list's loader,
    ''' then has each loaded header fill its children.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Dim dao As New daoLocalPOHeader(Me.DBConn)
        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.SetWhere_Local_PO_ID_Equals(Id)
        Me.ClearItems()
        dao.LoadLocalPOHeaders(Me)
        For Each o As LocalPOHeader In Me
            o.LoadDataInChildCollections(o.Local_PO_ID)
        Next
    End Sub

    ''' <summary>
    ''' The parameterless save is the Boolean overload with UpdateSyncColumn False.
    ''' </summary>
    Public Overrides Sub Update()
        Me.Update(False)
    End Sub

    Public Overloads Sub Update(ByVal UpdateSyncColumn As Boolean)
        Dim dao As New daoLocalPOHeader(Me.DBConn)
        dao.Update(Me, UpdateSyncColumn)
        For Each o As LocalPOHeader In Me
            o.UpdateChildCollections(o.Local_PO_ID)
        Next
    End Sub
    Public Sub ForceUpdate(ByVal UpdateSyncColumn As Boolean)
        Dim dao As New daoLocalPOHeader(Me.DBConn)
        dao.ForceUpdateOrInsert(Me, UpdateSyncColumn)
        For Each o As LocalPOHeader In Me
            o.ForceUpdateChildCollections(o.Local_PO_ID)
        Next
    End Sub
    Public Function GetClone() As LocalPOHeaderCollection
        Dim col As New LocalPOHeaderCollection(Me.DBConn)
        For Each o As LocalPOHeader In Me
            col.Add(o.GetClone())
        Next
        Return col
    End Function
    ''' <summary>
    ''' Clones every row into a new list but changes, saves and returns through the first clone
    ''' only, so an empty list makes col(0) throw.
    ''' </summary>
    Public Function CopyPo(ByVal m_Po As LocalPOHeader) As LocalPOHeader
        Dim col As New LocalPOHeaderCollection(Me.DBConn)
        For Each o As LocalPOHeader In Me
            col.Add(o.GetClone())
        Next
        Dim poNo As Integer
        ' Closing the client in Finally releases it even when GetNextPONum throws, and PO_No_TX is
        ' set only when the call returns.
        Dim client As PosBeServiceClient = m_DataManager.DataService
        Try
            poNo = client.GetNextPONum(m_DataManager.UserAuth)
            col(0).PO_No_TX = poNo
        Finally
            client.Close()
        End Try
        ' The copy restarts as an OPEN PO dated today, and PO_No_TX already holds the new number.
        col(0).PO_ID = Nothing
        col(0).Ref_PO_Sts_CD = "OPEN"
        col(0).PO_DT = Today()
        ' The header save and the child saves it triggers all run in one transaction on this
        ' list's connection; any exception rolls the transaction back and is rethrown.
        col.DBConn.BeginTransaction()
        Try
            col.Update()
            col.DBConn.CommitTransaction()
        Catch
            col.DBConn.RollBackTransaction()
            Throw
        End Try
        ' Returns the saved first clone, not the source row.
        Return col.Item(0)
    End Function
End Class
