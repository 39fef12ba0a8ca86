' Wraps one SQLite connection behind IDBConn, with host used as the database file path and an
' optional password. BeginTransaction opens the connection if needed and keeps the transaction in
' m_ConnTrans. CommitTransaction or RollBackTransaction ends it, clears the field and closes the
' connection. ClearConnectionPool only closes the connection.
Imports System.Data.Common
Imports System.Data.SQLite

Public Class SqliteConn
    Implements IDBConn

    Private m_conn As SQLiteConnection
    Private m_LastExecutionMessage As String
    ''' <summary>
    ''' Holds the transaction from BeginTransaction until commit or rollback resets it to Nothing.
    ''' </summary>
    Private m_ConnTrans As SQLiteTransaction

    Public Sub New(user As String, pass As String, host As String, SID As String)
        SetConn(user, pass, host, SID)
    End Sub

    Public Sub New(ConnSettings As ConnectionSettings)
        If Not ConnSettings.Password Is Nothing Then
            Dim ptr As IntPtr = System.Runtime.InteropServices.Marshal.SecureStringToBSTR(ConnSettings.Password)
            ' The password is copied from the SecureString through a BSTR, which is zeroed and
            ' freed after the copy.
            Dim password As String = System.Runtime.InteropServices.Marshal.PtrToStringUni(ptr)
            System.Runtime.InteropServices.Marshal.ZeroFreeBSTR(ptr)
            SetConn(ConnSettings.Username, password, ConnSettings.Host, ConnSettings.Sid)
        Else
            SetConn(ConnSettings.Username, String.Empty, ConnSettings.Host, ConnSettings.Sid)
        End If

    End Sub

    Private Sub SetConn(user As String, pass As String, host As String, Database As String)
        ' Only host and pass shape the connection string, always with Version=3. For example, host
        ' "app.db" with no password gives "Data Source=app.db;Version=3".
        If pass Is Nothing Or pass = String.Empty Then
            m_conn = New SQLiteConnection("Data Source=" & host & ";Version=3")
        Else
            Dim csb As New SQLiteConnectionStringBuilder("Data Source=" & host & ";Version=3")
            ' The builder adds the password as its own quoted entry.
            csb.Password = pass
            m_conn = New SQLiteConnection(csb.ConnectionString)
        End If
    End Sub

    Public Property ConnTrans() As DbTransaction Implements IDBConn.ConnTrans
        Get
            Return m_ConnTrans
        End Get
        Set(ByVal value As DbTransaction)
            ' The value is converted to SQLiteTransaction, so it must be Nothing or a transaction
            ' of that type.
            m_ConnTrans = value
        End Set
    End Property

    Public Function GetConn() As System.Data.Common.DbConnection Implements IDBConn.GetConn
        Return m_conn
    End Function

    Public Function isLoginValid() As Boolean Implements IDBConn.isLoginValid
        Try
            ' Open and Close together test the settings, and any exception comes back as False.
            m_conn.Open()
            m_conn.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub BeginTransaction() Implements IDBConn.BeginTransaction
        If m_conn.State <> ConnectionState.Open Then
            m_conn.Open()
        End If
        m_ConnTrans = m_conn.BeginTransaction
    End Sub

    Public Sub CommitTransaction() Implements IDBConn.CommitTransaction
        If Not m_ConnTrans Is Nothing Then
            m_ConnTrans.Commit()
            m_ConnTrans.Dispose()
            m_ConnTrans = Nothing
            If m_conn.State = ConnectionState.Open Then
                m_conn.Close()
            End If
        End If
    End Sub

    Public Sub RollBackTransaction() Implements IDBConn.RollBackTransaction
        If Not m_ConnTrans Is Nothing Then
            ' Rollback runs before Dispose, and the field is cleared so later calls find no
            ' transaction.
            m_ConnTrans.Rollback()
            m_ConnTrans.Dispose()
            m_ConnTrans = Nothing
            If m_conn.State = ConnectionState.Open Then
                m_conn.Close()
            End If
        End If
    End Sub

    Public Sub ClearConnectionPool() Implements IDBConn.ClearConnectionPool
        m_conn.Close()
    End Sub
End Class
