' Stand-in for System.Data.SqlServerCe.SqlCeConnection and SqlCeTransaction (SQL Server Compact,
' not served here). The connection's Data Source names an SQLite database file.

''' <summary>
''' A connection to the SQLite database named by "Data Source". "Mode = Exclusive" locks the file
''' for this connection. INFORMATION_SCHEMA.Indexes lists each table's indexes (TABLE_NAME,
''' INDEX_NAME, PRIMARY_KEY 'True' or 'False').
''' </summary>
Public Class SqlCeConnection
    Inherits DbConnection

    Private m_ConnStr As String = ""
    Private m_Exclusive As Boolean = False
    Private m_Inner As New SQLiteConnection
    Private m_Commands As New List(Of SQLiteCommand)

#Region "Constructors"
    Public Sub New()
    End Sub

    Public Sub New(ByVal connectionString As String)
        Me.ConnectionString = connectionString
    End Sub
#End Region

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
            m_Exclusive = b.ContainsKey("mode") AndAlso CStr(b("mode")).Trim.ToLower = "exclusive"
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
        m_Inner.Open()
        Using cmd As New SQLiteCommand("ATTACH ':memory:' AS INFORMATION_SCHEMA; CREATE TABLE INFORMATION_SCHEMA.Indexes (TABLE_NAME, INDEX_NAME, PRIMARY_KEY);", m_Inner)
            If m_Exclusive Then cmd.CommandText &= " PRAGMA main.locking_mode = EXCLUSIVE;"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Fills INFORMATION_SCHEMA.Indexes from the database's tables as they are now.
    ''' </summary>
    Friend Sub RefreshSchema(ByVal trans As SQLiteTransaction)
        Using cmd As New SQLiteCommand("DELETE FROM INFORMATION_SCHEMA.Indexes; INSERT INTO INFORMATION_SCHEMA.Indexes SELECT m.name, i.name, CASE i.origin WHEN 'pk' THEN 'True' ELSE 'False' END FROM main.sqlite_master m, pragma_index_list(m.name) i WHERE m.type = 'table';", m_Inner, trans)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' cmd when it is one of this connection's live SQLite commands, else a new one. Close
    ''' disposes them all, so no statement left prepared keeps the file (and its lock) once closed.
    ''' </summary>
    Friend Function LiveCommand(ByVal cmd As SQLiteCommand) As SQLiteCommand
        If m_Commands.Contains(cmd) Then Return cmd
        cmd = New SQLiteCommand(m_Inner)
        m_Commands.Add(cmd)
        Return cmd
    End Function

    Public Overrides Sub Close()
        For Each cmd As SQLiteCommand In m_Commands
            cmd.Dispose()
        Next
        m_Commands.Clear()
        m_Inner.Close()
    End Sub

    Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
        m_Inner.ChangeDatabase(databaseName)
    End Sub

    Public Shadows Function BeginTransaction() As SqlCeTransaction
        Return New SqlCeTransaction(Me, m_Inner.BeginTransaction())
    End Function

    Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
        If isolationLevel = IsolationLevel.Unspecified Then Return BeginTransaction()
        Return New SqlCeTransaction(Me, m_Inner.BeginTransaction(isolationLevel))
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Dim cmd As New SqlCeCommand
        cmd.Connection = Me
        Return cmd
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then m_Inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>
''' An SQLite transaction on the connection.
''' </summary>
Public Class SqlCeTransaction
    Inherits DbTransaction

    Private m_Conn As SqlCeConnection
    Private m_Inner As SQLiteTransaction

    Friend Sub New(ByVal conn As SqlCeConnection, ByVal inner As SQLiteTransaction)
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
