' Stand-in for System.Data.SqlServerCe.SqlCeCommand, SqlCeResultSet and ResultSetOptions (SQL
' Server Compact, not served here). The SQL text (its SQL Server Compact forms put in SQLite's)
' and parameters are run on the SQLite database of the command's connection.

''' <summary>
''' A command on an SqlCeConnection.
''' </summary>
Public Class SqlCeCommand
    Inherits DbCommand

    Private m_Text As String = ""
    Private m_Type As CommandType = CommandType.Text
    Private m_Timeout As Integer = 30
    Private m_Conn As SqlCeConnection
    Private m_Trans As SqlCeTransaction
    Private m_Params As New SqlCeParameterCollection
    Private m_IndexName As String
    Private m_Inner As New SQLiteCommand

#Region "Constructors"
    Public Sub New()
    End Sub

    Public Sub New(ByVal commandText As String, ByVal conn As SqlCeConnection)
        m_Text = commandText
        m_Conn = conn
    End Sub
#End Region

#Region "Properties"
    Public Overrides Property CommandText() As String
        Get
            Return m_Text
        End Get
        Set(ByVal value As String)
            m_Text = value
        End Set
    End Property

    Public Overrides Property CommandTimeout() As Integer
        Get
            Return m_Timeout
        End Get
        Set(ByVal value As Integer)
            m_Timeout = value
        End Set
    End Property

    Public Overrides Property CommandType() As CommandType
        Get
            Return m_Type
        End Get
        Set(ByVal value As CommandType)
            m_Type = value
        End Set
    End Property

    Public Shadows Property Connection() As SqlCeConnection
        Get
            Return m_Conn
        End Get
        Set(ByVal value As SqlCeConnection)
            m_Conn = value
        End Set
    End Property

    Protected Overrides Property DbConnection() As DbConnection
        Get
            Return m_Conn
        End Get
        Set(ByVal value As DbConnection)
            m_Conn = CType(value, SqlCeConnection)
        End Set
    End Property

    Public Shadows Property Transaction() As SqlCeTransaction
        Get
            Return m_Trans
        End Get
        Set(ByVal value As SqlCeTransaction)
            m_Trans = value
        End Set
    End Property

    Protected Overrides Property DbTransaction() As DbTransaction
        Get
            Return m_Trans
        End Get
        Set(ByVal value As DbTransaction)
            m_Trans = CType(value, SqlCeTransaction)
        End Set
    End Property

    Public Shadows ReadOnly Property Parameters() As SqlCeParameterCollection
        Get
            Return m_Params
        End Get
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
        Get
            Return m_Params
        End Get
    End Property

    ''' <summary>
    ''' The index whose order a TableDirect command reads the table in.
    ''' </summary>
    Public Property IndexName() As String
        Get
            Return m_IndexName
        End Get
        Set(ByVal value As String)
            m_IndexName = value
        End Set
    End Property

    Public Overrides Property DesignTimeVisible() As Boolean

    Public Overrides Property UpdatedRowSource() As UpdateRowSource
#End Region

#Region "Execution"
    ''' <summary>
    ''' Sets up the SQLite command with this command's connection, transaction, text and
    ''' parameters. TableDirect reads the whole table named by the text, in the order of the
    ''' index named by IndexName when one is named.
    ''' </summary>
    Private Function Prepared() As SQLiteCommand
        Dim trans As SQLiteTransaction = If(m_Trans Is Nothing, Nothing, m_Trans.Inner)
        m_Inner = m_Conn.LiveCommand(m_Inner)
        m_Inner.Parameters.Clear()
        m_Inner.Connection = m_Conn.Inner
        m_Inner.Transaction = trans
        m_Inner.CommandTimeout = m_Timeout
        If m_Type = CommandType.TableDirect Then
            m_Inner.CommandText = "select group_concat('""' || name || '""', ', ') from pragma_index_info(@idx)"
            m_Inner.Parameters.AddWithValue("@idx", If(m_IndexName, ""))
            Dim orderBy As Object = m_Inner.ExecuteScalar()
            m_Inner.Parameters.Clear()
            m_Inner.CommandText = "select * from [" & m_Text & "]" & If(TypeOf orderBy Is String, " order by " & CStr(orderBy), "")
        Else
            If m_Text.ToUpper.Contains("INFORMATION_SCHEMA") Then m_Conn.RefreshSchema(trans)
            m_Inner.CommandText = Translated()
            For Each p As SqlCeParameter In m_Params
                m_Inner.Parameters.Add(p.ToSQLite())
            Next
        End If
        Return m_Inner
    End Function

    ''' <summary>
    ''' The text in SQLite's forms: @@IDENTITY is the connection's last inserted key; "Select Top n
    ''' ..." becomes "Select ... limit n"; + beside a quoted text joins with ||; x's day
    ''' cast(floor(cast(x as float)) as datetime) is date(x), and that + n is n days after it
    ''' (+ .99999: 23:59:59.136 of the day; + 1: the next midnight, without fraction), as SQLite
    ''' holds dates (yyyy-MM-dd HH:mm:ss).
    ''' </summary>
    Private Function Translated() As String
        Dim sql As String = Regex.Replace(m_Text, "@@IDENTITY\b", "last_insert_rowid()", RegexOptions.IgnoreCase)
        sql = Regex.Replace(sql, "^(\s*select\s+)top\s+(\d+)\s+(.*)$", "$1$3 limit $2", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        sql = Regex.Replace(sql, "(\+\s*)?('(?:[^']|'')*')(\s*\+)?", Function(m) If(m.Groups(1).Success, "|| ", "") & m.Groups(2).Value & If(m.Groups(3).Success, " ||", ""))
        Dim day As String = "cast\(floor\(cast\(([^()]+) as float\)\) as datetime\)"
        sql = Regex.Replace(sql, day & "\s*\+\s*(\d*\.?\d+)", Function(m) "strftime('%Y-%m-%d %H:%M:" & If(m.Groups(2).Value.Contains("."), "%f", "%S") & "', date(" & m.Groups(1).Value & "), '+" & m.Groups(2).Value & " days')", RegexOptions.IgnoreCase)
        Return Regex.Replace(sql, day, "date($1)", RegexOptions.IgnoreCase)
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        Return Prepared().ExecuteNonQuery()
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Return Prepared().ExecuteScalar()
    End Function

    Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
        Return Prepared().ExecuteReader(behavior)
    End Function

    ''' <summary>
    ''' Reads the rows of the command, forward only, whatever the options ask.
    ''' </summary>
    Public Function ExecuteResultSet(ByVal options As ResultSetOptions) As SqlCeResultSet
        Return New SqlCeResultSet(Prepared().ExecuteReader())
    End Function

    Public Overrides Sub Cancel()
        m_Inner.Cancel()
    End Sub

    Public Overrides Sub Prepare()
    End Sub

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New SqlCeParameter
    End Function
#End Region
End Class

''' <summary>
''' How a result set may be moved through and changed.
''' </summary>
<Flags()>
Public Enum ResultSetOptions
    None = 0
    Updatable = 1
    Scrollable = 2
End Enum

''' <summary>
''' The rows a result set command read, one at a time.
''' </summary>
Public Class SqlCeResultSet
    Private m_r As SQLiteDataReader

    Friend Sub New(ByVal reader As SQLiteDataReader)
        m_r = reader
    End Sub

    Public Function Read() As Boolean
        Return m_r.Read()
    End Function

    Default Public ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return m_r(name)
        End Get
    End Property

    Public Sub Close()
        m_r.Close()
    End Sub
End Class
