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

    ''' <summary>
    ''' Opens the SQLite database and gives it Oracle's trunc and to_date, and add_days (Oracle's
    ''' date + n).
    ''' </summary>
    Public Overrides Sub Open()
        Try
            m_Inner.Open()
        Catch ex As SQLiteException
            Throw New OracleException(ex)
        End Try
        m_Inner.BindFunction(New SQLiteFunctionAttribute("trunc", 1, FunctionType.Scalar), New SQLiteInvokeDelegate(AddressOf Trunc), Nothing)
        m_Inner.BindFunction(New SQLiteFunctionAttribute("to_date", 1, FunctionType.Scalar), New SQLiteInvokeDelegate(AddressOf ToDate), Nothing)
        m_Inner.BindFunction(New SQLiteFunctionAttribute("add_days", 2, FunctionType.Scalar), New SQLiteInvokeDelegate(AddressOf AddDays), Nothing)
    End Sub

#Region "Oracle functions"
    ''' <summary>
    ''' trunc(date) gives the date's midnight, trunc(number) the number's whole part.
    ''' </summary>
    Private Shared Function Trunc(ByVal name As String, ByVal args() As Object) As Object
        If TypeOf args(0) Is String Then Return CDate(ToDate(name, args)).Date
        If TypeOf args(0) Is Double Then Return Math.Truncate(CDbl(args(0)))
        Return args(0)
    End Function

    ''' <summary>
    ''' to_date(text): the date written as SQLite holds dates (yyyy-MM-dd HH:mm:ss).
    ''' </summary>
    Private Shared Function ToDate(ByVal name As String, ByVal args() As Object) As Object
        If args(0) Is DBNull.Value Then Return DBNull.Value
        Return Date.Parse(CStr(args(0)), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' add_days(date, n): the date n days later, a fraction of a day counting.
    ''' </summary>
    Private Shared Function AddDays(ByVal name As String, ByVal args() As Object) As Object
        If args(0) Is DBNull.Value Then Return DBNull.Value
        Return CDate(ToDate(name, args)).AddDays(CDbl(args(1)))
    End Function
#End Region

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
