' Wraps one Npgsql connection behind IDBConn, building its connection string from plain arguments
' or from a ConnectionSettings whose SecureString password is first turned into a string. Callers
' get the connection through GetConn. BeginTransaction opens the connection if needed and keeps
' the transaction in m_ConnTrans. CommitTransaction or RollBackTransaction ends that transaction,
' clears the field and closes the connection, so the next BeginTransaction reopens it.
Imports System.Data.Common
Imports Npgsql

Public Class PostgresConn
    Implements IDBConn

    Private m_conn As NpgsqlConnection
    Private m_LastExecutionMessage As String
    ''' <summary>
    ''' Holds the transaction from BeginTransaction; Nothing means none is active, and commit and
    ''' rollback then do nothing.
    ''' </summary>
    Private m_ConnTrans As NpgsqlTransaction

    Public Sub New(user As String, pass As String, host As String, SID As String)
        SetConn(user, pass, host, SID)
    End Sub

    Public Sub New(ConnSettings As ConnectionSettings)
        If Not ConnSettings.Password Is Nothing Then
            ' The password is copied into an unmanaged BSTR and read back as a managed string, and
            ' the BSTR is zeroed and freed before SetConn runs.
            Dim ptr As IntPtr = System.Runtime.InteropServices.Marshal.SecureStringToBSTR(ConnSettings.Password)
            Dim password As String = System.Runtime.InteropServices.Marshal.PtrToStringUni(ptr)
            System.Runtime.InteropServices.Marshal.ZeroFreeBSTR(ptr)
            SetConn(ConnSettings.Username, password, ConnSettings.Host, ConnSettings.Sid)
        Else
            SetConn(ConnSettings.Username, String.Empty, ConnSettings.Host, ConnSettings.Sid)
        End If
    End Sub

    Private Sub SetConn(user As String, pass As String, host As String, Database As String)
        ' Without a password only the host reaches the connection string, so user and Database
        ' play no part. With a password the port is fixed at 5432, Database comes from the SID
        ' argument and pooling is turned off.
        If pass Is Nothing Or pass = String.Empty Then
            m_conn = New NpgsqlConnection("Server=" & host)
        Else
            Dim csb As New NpgsqlConnectionStringBuilder("Server=" & host & ";Port=5432;Database=" & Database & ";Pooling=False;")
            ' User and password go through the builder, which quotes them, while host and Database
            ' are joined into the string as given.
            csb.Username = user
            csb.Password = pass
            m_conn = New NpgsqlConnection(csb.ConnectionString)
        End If
    End Sub

    Public Property ConnTrans() As DbTransaction Implements IDBConn.ConnTrans
        Get
            Return m_ConnTrans
        End Get
        Set(ByVal value As DbTransaction)
            ' The value is converted to NpgsqlTransaction, so it must be Nothing or a transaction
            ' from this provider.
            m_ConnTrans = value
        End Set
    End Property

    Public Function GetConn() As DbConnection Implements IDBConn.GetConn
        Return m_conn
    End Function

    Public Function isLoginValid() As Boolean Implements IDBConn.isLoginValid
        Try
            ' Any exception from opening is caught and reported as False, so the cause is not
            ' passed on.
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
        m_ConnTrans = m_conn.BeginTransaction()
    End Sub

    Public Sub CommitTransaction() Implements IDBConn.CommitTransaction
        If Not m_ConnTrans Is Nothing Then
            m_ConnTrans.Commit()
            ' The transaction is disposed and the field cleared, so a second commit or rollback
            ' finds Nothing and returns.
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
        m_conn.Close()
    End Sub

End Class
