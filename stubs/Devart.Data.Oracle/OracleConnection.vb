' Stand-in for Devart.Data.Oracle.OracleConnection and OracleTransaction (the Oracle driver, not
' served here).
' The connection's data source names an SQLite database file; every other key is ignored.

''' <summary>
''' A connection that opens the SQLite database named by "data source".
''' </summary>
Public Class OracleConnection
    Inherits DbConnection

    Private m_ConnStr As String = ""
    Private m_Inner As New SQLiteConnection

#Region "Constructors"
    Public Sub New()
    End Sub

    Public Sub New(ByVal connectionString As String)
        Me.ConnectionString = connectionString
    End Sub
#End Region

    ''' <summary>
    ''' The SQLite connection that runs this connection's commands.
    ''' </summary>
    Friend ReadOnly Property Inner() As SQLiteConnection
        Get
            Return m_Inner
        End Get
    End Property

    Public Overrides Property ConnectionString() As String
        Get
            Return m_ConnStr
        End Get
        Set(ByVal value As String)
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = value
            m_ConnStr = value
            m_Inner.ConnectionString = "Data Source=" & CStr(b("data source"))
        End Set
    End Property

    Public Overrides ReadOnly Property Database() As String
        Get
            Return m_Inner.Database
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource() As String
        Get
            Return m_Inner.DataSource
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion() As String
        Get
            Return m_Inner.ServerVersion
        End Get
    End Property

    Public Overrides ReadOnly Property State() As ConnectionState
        Get
            Return m_Inner.State
        End Get
    End Property

    Public Overrides Sub Open()
        Try
            m_Inner.Open()
        Catch ex As SQLiteException
            Throw New OracleException(ex)
        End Try
    End Sub

    Public Overrides Sub Close()
        m_Inner.Close()
    End Sub

    Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
        m_Inner.ChangeDatabase(databaseName)
    End Sub

    Public Shadows Function BeginTransaction() As OracleTransaction
        Return New OracleTransaction(Me, m_Inner.BeginTransaction())
    End Function

    Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
        If isolationLevel = IsolationLevel.Unspecified Then Return BeginTransaction()
        Return New OracleTransaction(Me, m_Inner.BeginTransaction(isolationLevel))
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New OracleCommand("", Me)
    End Function

    ''' <summary>
    ''' Empties every connection pool of the process.
    ''' </summary>
    Public Shared Sub ClearAllPools()
        SQLiteConnection.ClearAllPools()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then m_Inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>
''' An SQLite transaction on the connection.
''' </summary>
Public Class OracleTransaction
    Inherits DbTransaction

    Private m_Conn As OracleConnection
    Private m_Inner As SQLiteTransaction

    Friend Sub New(ByVal conn As OracleConnection, ByVal inner As SQLiteTransaction)
        m_Conn = conn
        m_Inner = inner
    End Sub

    Friend ReadOnly Property Inner() As SQLiteTransaction
        Get
            Return m_Inner
        End Get
    End Property

    Protected Overrides ReadOnly Property DbConnection() As DbConnection
        Get
            Return m_Conn
        End Get
    End Property

    Public Overrides ReadOnly Property IsolationLevel() As IsolationLevel
        Get
            Return m_Inner.IsolationLevel
        End Get
    End Property

    Public Overrides Sub Commit()
        m_Inner.Commit()
    End Sub

    Public Overrides Sub Rollback()
        m_Inner.Rollback()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then m_Inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
