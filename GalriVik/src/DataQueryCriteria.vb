''' <summary>
''' Serializable single condition of a DataQuery. It holds a column, optionally qualified by a
''' table, an operator, a value and an optional end value. It also carries flags for opening and
''' closing parentheses, a DataQueryCriteriaCondition that starts as _And, and a nested criteria
''' list with a name for a subquery. It keeps a list of fixed string values too. Every member is
''' stored as given; only GetFullColumnName derives anything, by joining table and column.
''' </summary>
<Serializable> _
Public Class DataQueryCriteria

    Private m_TableName As String
    Private m_colname As String
    Private m_op As DataqueryOps
    Private m_value As Object
    ''' <summary>
    ''' Starts unset; none of DataQuery's AddCriteria overloads fill it.
    ''' </summary>
    Private m_Endvalue As Object
    ''' <summary>
    ''' Both flags start False and are independent; nothing here keeps opening and closing marks
    ''' balanced across a list of criteria.
    ''' </summary>
    Private m_StartParen As Boolean = False
    Private m_EndParen As Boolean = False
    ''' <summary>
    ''' Starts as _And; DataQuery's AddCriteria overloads never change it.
    ''' </summary>
    Private m_DataQueryCriteriaCondition As DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
    Private m_ForceCase As Boolean = False
    Private m_TruncDate As Boolean = False
    Private m_DataType As String = String.Empty
    Private m_NamedSubQuery As String
    ''' <summary>
    ''' Each criterion gets its own empty list, so nested criteria share no state unless the setter
    ''' assigns one list to several criteria.
    ''' </summary>
    Private m_NameSubQueryCriteria As New List(Of DataQueryCriteria)
    ''' <summary>
    ''' Likewise a fresh empty list per criterion, replaced only through the setter.
    ''' </summary>
    Private m_StaticInValues As New List(Of String)


    Public Property TableName() As String
        Get
            Return m_TableName
        End Get
        Set(ByVal value As String)
            m_TableName = value
        End Set
    End Property


    Public Property colname() As String
        Get
            Return m_colname
        End Get
        Set(ByVal value As String)
            m_colname = value
        End Set
    End Property

    Public Property op() As DataqueryOps
        Get
            Return m_op
        End Get
        Set(ByVal value As DataqueryOps)
            m_op = value
        End Set
    End Property

    Public Property value() As Object
        Get
            Return m_value
        End Get
        Set(ByVal m_val As Object)
            m_value = m_val
        End Set
    End Property

    Public Property Endvalue() As Object
        Get
            Return m_Endvalue
        End Get
        Set(ByVal m_val As Object)
            m_Endvalue = m_val
        End Set
    End Property

    Public Property StartParen() As Boolean
        Get
            Return m_StartParen
        End Get
        Set(ByVal m_val As Boolean)
            m_StartParen = m_val
        End Set
    End Property
    Public Property EndParen() As Boolean
        Get
            Return m_EndParen
        End Get
        Set(ByVal m_val As Boolean)
            m_EndParen = m_val
        End Set
    End Property

    Public Property DataQueryCriteriaCondition() As DataQueryCriteriaCondition
        Get
            Return m_DataQueryCriteriaCondition
        End Get
        Set(ByVal value As DataQueryCriteriaCondition)
            m_DataQueryCriteriaCondition = value
        End Set
    End Property

    Public Property NamedSubQuery() As String
        Get
            Return m_NamedSubQuery
        End Get
        Set(ByVal value As String)
            m_NamedSubQuery = value
        End Set
    End Property

    Public Property NameSubQueryCriteria() As List(Of DataQueryCriteria)
        Get
            Return m_NameSubQueryCriteria
        End Get
        Set(ByVal value As List(Of DataQueryCriteria))
            m_NameSubQueryCriteria = value
        End Set
    End Property

    Public Property ForceCase() As Boolean
        Get
            Return m_ForceCase
        End Get
        Set(ByVal value As Boolean)
            m_ForceCase = value
        End Set
    End Property

    Public Property TruncDate() As Boolean
        Get
            Return m_TruncDate
        End Get
        Set(ByVal value As Boolean)
            m_TruncDate = value
        End Set
    End Property

    Public Property DataType() As String
        Get
            Return m_DataType
        End Get
        Set(ByVal value As String)
            m_DataType = value
        End Set
    End Property

    ''' <summary>
    ''' Visual Basic compares a Nothing string as equal to String.Empty, so both an unset and an
    ''' empty TableName count as absent. For example, table Orders with column Id gives Orders.Id,
    ''' and no table gives Id.
    ''' </summary>
    Public Function GetFullColumnName() As String
        If Me.TableName <> String.Empty Then : Return Me.TableName + "." + Me.colname
        Else : Return Me.colname
        End If
    End Function

    Public Property StaticInValues() As List(Of String)
        Get
            Return m_StaticInValues
        End Get
        Set(ByVal value As List(Of String))
            m_StaticInValues = value
        End Set
    End Property

End Class
