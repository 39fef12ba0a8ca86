''' <summary>
''' Serializable description of a query: an ordered list of DataQueryCriteria plus ordering,
''' selection, grouping, row limit and timeout, all stored exactly as given. Criteria are made
''' through NewQueryCriteria, which appends the new object before returning it. Each AddCriteria
''' overload therefore only fills in fields on an object already in the list. The overloads differ
''' only in which of data type, case flag and table name they set; fields not passed keep the
''' DataQueryCriteria defaults. Nothing here checks values or builds query text.
''' </summary>
<Serializable> _
Public Class DataQuery
    ''' <summary>
    ''' Entries stay in the order they were added.
    ''' </summary>
    Private m_Criteria As New List(Of DataQueryCriteria)
    Private m_OrderBy As String
    Private m_SelectStr As String
    Private m_GroupBy As String
    ''' <summary>
    ''' Stays zero unless assigned.
    ''' </summary>
    Private m_MaxRecords As Integer
    ''' <summary>
    ''' Starts at -1; no check limits what may be assigned.
    ''' </summary>
    Private m_Timeout As Integer = -1


    ''' <summary>
    ''' The setter keeps the caller's list itself, so later edits through either reference affect
    ''' both.
    ''' </summary>
    Public Property Criteria() As List(Of DataQueryCriteria)
        Get
            Return m_Criteria
        End Get
        Set(ByVal value As List(Of DataQueryCriteria))
            m_Criteria = value
        End Set
    End Property

    Public Property MaxRecords() As Integer
        Get
            Return m_MaxRecords
        End Get
        Set(ByVal value As Integer)
            m_MaxRecords = value
        End Set
    End Property

    ''' <summary>
    ''' Appends first and returns the same object, so fields set by the caller afterwards show up in
    ''' Criteria. Discarding the result still leaves a default criterion in the list.
    ''' </summary>
    Public Function NewQueryCriteria() As DataQueryCriteria
        Dim NewCriteria As New DataQueryCriteria
        m_Criteria.Add(NewCriteria)
        Return NewCriteria
    End Function

    ''' <summary>
    ''' Leaves TableName unset, so GetFullColumnName on this criterion yields the bare column name.
    ''' </summary>
    Public Sub AddCriteria(ByVal ColName As String, ByVal Value As Object, ByVal op As DataqueryOps)
        Dim NewCriteria As DataQueryCriteria = NewQueryCriteria()
        NewCriteria.colname = ColName
        NewCriteria.value = Value
        NewCriteria.op = op
    End Sub
    Public Sub AddCriteria(ByVal ColName As String, ByVal Value As Object, ByVal DataType As String, ByVal op As DataqueryOps)
        Dim NewCriteria As DataQueryCriteria = NewQueryCriteria()
        NewCriteria.colname = ColName
        NewCriteria.value = Value
        NewCriteria.DataType = DataType
        NewCriteria.op = op
    End Sub
    ''' <summary>
    ''' Argument positions tell the overloads apart: a String right after Value is DataType, while a
    ''' String after op is TableName.
    ''' </summary>
    Public Sub AddCriteria(ByVal ColName As String, ByVal Value As Object, ByVal op As DataqueryOps, ByVal TableName As String)
        Dim NewCriteria As DataQueryCriteria = NewQueryCriteria()
        NewCriteria.TableName = TableName
        NewCriteria.colname = ColName
        NewCriteria.value = Value
        NewCriteria.op = op
    End Sub
    Public Sub AddCriteria(ByVal ColName As String, ByVal Value As Object, ByVal DataType As String, ByVal op As DataqueryOps, ByVal TableName As String)
        Dim NewCriteria As DataQueryCriteria = NewQueryCriteria()
        NewCriteria.TableName = TableName
        NewCriteria.colname = ColName
        NewCriteria.value = Value
        NewCriteria.DataType = DataType
        NewCriteria.op = op
    End Sub

    ''' <summary>
    ''' ForceCase starts as False on a new criterion, so among these overloads only the ones taking
    ''' ForceCase turn it on.
    ''' </summary>
    Public Sub AddCriteria(ByVal ColName As String, ByVal Value As Object, ByVal op As DataqueryOps, ByVal ForceCase As Boolean)
        Dim NewCriteria As DataQueryCriteria = NewQueryCriteria()
        NewCriteria.colname = ColName
        NewCriteria.value = Value
        NewCriteria.op = op
        NewCriteria.ForceCase = ForceCase
    End Sub
    Public Sub AddCriteria(ByVal ColName As String, ByVal Value As Object, ByVal DataType As String, ByVal op As DataqueryOps, ByVal ForceCase As Boolean)
        Dim NewCriteria As DataQueryCriteria = NewQueryCriteria()
        NewCriteria.colname = ColName
        NewCriteria.value = Value
        NewCriteria.DataType = DataType
        NewCriteria.op = op
        NewCriteria.ForceCase = ForceCase
    End Sub
    Public Sub AddCriteria(ByVal ColName As String, ByVal Value As Object, ByVal op As DataqueryOps, ByVal ForceCase As Boolean, ByVal TableName As String)
        Dim NewCriteria As DataQueryCriteria = NewQueryCriteria()
        NewCriteria.TableName = TableName
        NewCriteria.colname = ColName
        NewCriteria.value = Value
        NewCriteria.op = op
        NewCriteria.ForceCase = ForceCase
    End Sub
    ''' <summary>
    ''' Sets every field the overloads cover. The rest keep their initial values, for example
    ''' condition _And and no parentheses.
    ''' </summary>
    Public Sub AddCriteria(ByVal ColName As String, ByVal Value As Object, ByVal DataType As String, ByVal op As DataqueryOps, ByVal ForceCase As Boolean, ByVal TableName As String)
        Dim NewCriteria As DataQueryCriteria = NewQueryCriteria()
        NewCriteria.TableName = TableName
        NewCriteria.colname = ColName
        NewCriteria.value = Value
        NewCriteria.DataType = DataType
        NewCriteria.op = op
        NewCriteria.ForceCase = ForceCase
    End Sub
    Public Property OrderBy() As String
        Get
            Return m_OrderBy
        End Get
        Set(ByVal value As String)
            m_OrderBy = value
        End Set
    End Property
    Public Property SelectStr() As String
        Get
            Return m_SelectStr
        End Get
        Set(ByVal value As String)
            m_SelectStr = value
        End Set
    End Property
    Public Property GroupBy() As String
        Get
            Return m_GroupBy
        End Get
        Set(ByVal value As String)
            m_GroupBy = value
        End Set
    End Property
    Public Property Timeout() As Integer
        Get
            Return m_Timeout
        End Get
        Set(ByVal value As Integer)
            m_Timeout = value
        End Set
    End Property


End Class
