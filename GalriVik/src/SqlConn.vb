' Wraps one SqlClient connection behind IDBConn and picks Windows, user-only or user-and-password
' login from which credentials are present. BeginTransaction opens the connection if needed and
' keeps the transaction in m_ConnTrans. CommitTransaction or RollBackTransaction ends it, clears
' the field and closes the connection. ClearConnectionPool is the one method among these wrappers
' that also clears the provider's pool.
Imports System.Data.Common
Imports System.Data.SqlClient

Public Class SqlConn
    Implements IDBConn

    Private m_conn As SqlConnection
    Private m_LastExecutionMessage As String
    ''' <summary>
    ''' Nothing when no transaction is active; commit and rollback check it before doing anything.
    ''' </summary>
    Private m_ConnTrans As SqlTransaction

    Public Sub New(user As String, pass As String, host As String, SID As String)
        SetConn(user, pass, host, SID)
    End Sub

    Public Sub New(ConnSettings As ConnectionSettings)
        If Not ConnSettings.Password Is Nothing Then
            Dim ptr As IntPtr = System.Runtime.InteropServices.Marshal.SecureStringToBSTR(ConnSettings.Password)
            ' The BSTR copy is zeroed and freed once the managed password string exists.
            Dim password As String = System.Runtime.InteropServices.Marshal.PtrToStringUni(ptr)
            System.Runtime.InteropServices.Marshal.ZeroFreeBSTR(ptr)
            SetConn(ConnSettings.Username, password, ConnSettings.Host, ConnSettings.Sid)
        Else
            SetConn(ConnSettings.Username, String.Empty, ConnSettings.Host, ConnSettings.Sid)
        End If

    End Sub

    Private Sub SetConn(user As String, pass As String, host As String, Database As String)
        ' In VB, comparing Nothing to String.Empty with "=" is True, so a Nothing user or password
        ' counts as empty. Examples: user "" with pass "" gives Integrated Security; user "app"
        ' with pass "" gives User ID only; any non-empty pass reaches the last branch.
        If (pass Is Nothing Or pass = String.Empty) AndAlso (user Is Nothing Or user = String.Empty) Then
            ' Integrated Security only goes to the instances of the Database, not the 'host'
            m_conn = New SqlConnection("Data Source=" & host & ";Initial Catalog=" & Database & ";Integrated Security=True;")
        ElseIf (pass Is Nothing Or pass = String.Empty) AndAlso user <> String.Empty Then
            ' This sections allows for Roles only if user exists
            Dim csb As New SqlConnectionStringBuilder("Data Source=" & host & ";Initial Catalog=" & Database & ";")
            csb.UserID = user
            m_conn = New SqlConnection(csb.ConnectionString)
        Else
            ' Default User/Pass Credentials
            Dim csb As New SqlConnectionStringBuilder("Data Source=" & host & ";Initial Catalog=" & Database & ";")
            ' If pass is set but user is Nothing, the User ID becomes an empty string rather than
            ' being left out.
            csb.UserID = If(user, String.Empty)
            csb.Password = pass
            ' PersistSecurityInfo keeps the password in ConnectionString after the connection is
            ' opened.
            csb.PersistSecurityInfo = True
            m_conn = New SqlConnection(csb.ConnectionString)
        End If

    End Sub

    Public Property ConnTrans() As DbTransaction Implements IDBConn.ConnTrans
        Get
            Return m_ConnTrans
        End Get
        Set(ByVal value As DbTransaction)
            ' The value is converted to SqlTransaction, so only Nothing or a SqlClient transaction
            ' is accepted.
            m_ConnTrans = value
        End Set
    End Property

    Public Function GetConn() As DbConnection Implements IDBConn.GetConn
        Return m_conn
    End Function

    Public Function isLoginValid() As Boolean Implements IDBConn.isLoginValid
        Try
            ' Any failure to open, whatever its cause, is returned as False.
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
        ' The connection stays open while the transaction lives; commit or rollback closes it.
        m_ConnTrans = m_conn.BeginTransaction()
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
            m_ConnTrans.Rollback()
            ' Disposing and clearing the field makes a repeated rollback or commit a no-op.
            m_ConnTrans.Dispose()
            m_ConnTrans = Nothing
            If m_conn.State = ConnectionState.Open Then
                m_conn.Close()
            End If
        End If
    End Sub

    Public Sub ClearConnectionPool() Implements IDBConn.ClearConnectionPool
        ' This closes this connection and clears the SqlClient pool that it belongs to.
        m_conn.Close()
        SqlConnection.ClearPool(m_conn)
    End Sub

End Class
