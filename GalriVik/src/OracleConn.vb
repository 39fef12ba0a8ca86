' Implements IDBConn over one OracleConnection, built from either plain credentials or
' ConnectionSettings. BeginTransaction opens the connection if needed and keeps the transaction in
' m_ConnTrans. CommitTransaction or RollBackTransaction then ends it, disposes it, clears the
' field and closes the connection; with no transaction both do nothing. isLoginValid tests the
' credentials by opening and closing once.
Imports Devart.Data.Oracle
Imports System.Data.Common

Public Class OracleConn : Implements IDBConn

    Private m_conn As OracleConnection
    Public Sub New(ByVal user As String, ByVal pass As String, ByVal host As String, ByVal SID As String)
        SetConn(user, pass, host, SID)
    End Sub

    Public Sub New(ByVal ConnSettings As ConnectionSettings)
        ' The password is copied into a BSTR and read into a managed string. The BSTR is then
        ' zeroed and freed, but plainPw stays in managed memory.
        Dim bstr As IntPtr = Runtime.InteropServices.Marshal.SecureStringToBSTR(ConnSettings.Password)
        Dim plainPw As String = Runtime.InteropServices.Marshal.PtrToStringUni(bstr)
        Runtime.InteropServices.Marshal.ZeroFreeBSTR(bstr)

        SetConn(ConnSettings.Username, plainPw, ConnSettings.Host, ConnSettings.Sid)
    End Sub

    Private Sub SetConn(ByVal user As String, ByVal pass As String, ByVal host As String, ByVal SId As String)
        Dim csb As New DbConnectionStringBuilder()
        ' Host and SID are joined into the connection text as they are, with a fixed port.
        csb.ConnectionString = "data source=" & host & ";port = 1521;" & _
        "SID=" & SId & "; Direct=true;"
        ' User and password go through the builder's indexer, which quotes them as needed.
        csb("user id") = user
        csb("password") = pass
        m_conn = New OracleConnection(csb.ConnectionString)

    End Sub

    Private m_LastExecutionMessage As String

    Private m_ConnTrans As Devart.Data.Oracle.OracleTransaction

    Public Property ConnTrans() As System.Data.Common.DbTransaction Implements IDBConn.ConnTrans
        Get
            Return m_ConnTrans
        End Get
        Set(ByVal value As System.Data.Common.DbTransaction)
            m_ConnTrans = value
        End Set
    End Property

    Public Function GetConn() As DbConnection Implements IDBConn.GetConn
        Return m_conn
    End Function

    ''' <summary>
    ''' Any exception counts as a failed login, and no error detail is kept.
    ''' </summary>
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
        m_ConnTrans = m_conn.BeginTransaction()
    End Sub

    Public Sub CommitTransaction() Implements IDBConn.CommitTransaction
        If m_ConnTrans IsNot Nothing Then
            m_ConnTrans.Commit()
            m_ConnTrans.Dispose()
            m_ConnTrans = Nothing
            If m_conn.State = ConnectionState.Open Then
                m_conn.Close()
            End If
        End If
    End Sub

    Public Sub RollBackTransaction() Implements IDBConn.RollBackTransaction
        If m_ConnTrans IsNot Nothing Then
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
        ' ClearAllPools clears every pool of this provider in the process, not only this
        ' connection's pool.
        OracleConnection.ClearAllPools()
    End Sub

End Class
