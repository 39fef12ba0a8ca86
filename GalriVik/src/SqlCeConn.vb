' Wraps one SQL Server Compact connection behind IDBConn. The connection string names a data file
' through host and can ask for exclusive mode. As in the other IDBConn wrappers, BeginTransaction
' opens the connection on demand and stores the transaction in m_ConnTrans. CommitTransaction or
' RollBackTransaction ends it, clears the field and closes the connection. ClearConnectionPool
' here only closes the connection.
Imports System.Data.Common
Imports System.Data.SqlServerCe

Public Class SqlCeConn
    Implements IDBConn

    Private m_conn As SqlCeConnection
    Private m_LastExecutionMessage As String
    ''' <summary>
    ''' Set by BeginTransaction and cleared after commit or rollback; Nothing means no transaction
    ''' is open.
    ''' </summary>
    Private m_ConnTrans As SqlCeTransaction

    Public Sub New(user As String, pass As String, host As String, SID As String)
        ' Keeps the shared-access behaviour by passing False for IsExclusive.
        SetConn(user, pass, host, SID, False)
    End Sub

    Public Sub New(user As String, pass As String, host As String, SID As String, IsExclusive As Boolean)
        SetConn(user, pass, host, SID, IsExclusive)
    End Sub

    Public Sub New(ConnSettings As ConnectionSettings, IsExclusive As Boolean)
        If Not ConnSettings.Password Is Nothing Then
            ' The SecureString is copied out through a BSTR that is zeroed and freed straight
            ' after the managed copy is made.
            Dim ptr As IntPtr = System.Runtime.InteropServices.Marshal.SecureStringToBSTR(ConnSettings.Password)
            Dim password As String = System.Runtime.InteropServices.Marshal.PtrToStringUni(ptr)
            System.Runtime.InteropServices.Marshal.ZeroFreeBSTR(ptr)
            SetConn(ConnSettings.Username, password, ConnSettings.Host, ConnSettings.Sid, IsExclusive)
        Else
            SetConn(ConnSettings.Username, String.Empty, ConnSettings.Host, ConnSettings.Sid, IsExclusive)
        End If

    End Sub

    ''' <summary>
    ''' The connection string is built from host, used as the Data Source, and pass alone.
    ''' IsExclusive only adds "Mode = Exclusive". For example, host "data.sdf" with an empty
    ''' password and IsExclusive False gives the plain string with its buffer and size settings.
    ''' </summary>
    Private Sub SetConn(user As String, pass As String, host As String, SId As String, IsExclusive As Boolean)
        If IsExclusive Then
            If pass Is Nothing Or pass = String.Empty Then
                m_conn = New SqlCeConnection("Data Source=" & host & "; SSCE:Max Buffer Size=8192; Max Database Size=4000; Mode = Exclusive;")
            Else
                Dim csb As New DbConnectionStringBuilder()
                ' Persist Security Info=True keeps the password readable in ConnectionString after
                ' the connection opens.
                csb.ConnectionString = "Data Source=" & host & "; Persist Security Info=True; SSCE:Max Buffer Size=8192; Max Database Size=4000; Mode = Exclusive;"
                ' Setting the password through the builder's indexer quotes it, so characters such
                ' as ";" stay inside the value.
                csb("Password") = pass
                m_conn = New SqlCeConnection(csb.ConnectionString)
            End If
        Else
            If pass Is Nothing Or pass = String.Empty Then
                m_conn = New SqlCeConnection("Data Source=" & host & "; SSCE:Max Buffer Size=8192; Max Database Size=4000;")
            Else
                Dim csb As New DbConnectionStringBuilder()
                csb.ConnectionString = "Data Source=" & host & "; Persist Security Info=True; SSCE:Max Buffer Size=8192; Max Database Size=4000;"
                csb("Password") = pass
                m_conn = New SqlCeConnection(csb.ConnectionString)
            End If
        End If

    End Sub

    Public Property ConnTrans() As DbTransaction Implements IDBConn.ConnTrans
        Get
            Return m_ConnTrans
        End Get
        Set(ByVal value As DbTransaction)
            ' The value is converted to SqlCeTransaction, so only Nothing or a transaction of that
            ' type can be stored.
            m_ConnTrans = value
        End Set
    End Property

    Public Function GetConn() As System.Data.Common.DbConnection Implements IDBConn.GetConn
        Return m_conn
    End Function

    Public Function isLoginValid() As Boolean Implements IDBConn.isLoginValid
        Try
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
            ' Commit runs before Dispose, and the field is cleared so later commit or rollback
            ' calls do nothing.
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
            m_ConnTrans.Rollback()
            m_ConnTrans.Dispose()
            m_ConnTrans = Nothing
            If m_conn.State = ConnectionState.Open Then
                m_conn.Close()
            End If
        End If
    End Sub

    Public Sub ClearConnectionPool() Implements IDBConn.ClearConnectionPool
        ' No pool is cleared here; the call only closes this connection.
        m_conn.Close()
    End Sub

End Class
