' SQL Server Compact version of BaseQuery that opens connections only when needed and gives
' direct, updatable access to a table. GetResultSet asks INFORMATION_SCHEMA for the table's
' primary-key index name, then opens a scrollable, updatable TableDirect result set through that
' index. It joins the connection's transaction when one is set. OpenConn and CloseConn pair
' through a flag, so a connection that was already open before OpenConn is left open.
Imports System.Data.SqlServerCe
Imports System.Data


Public Class SqlCeBaseQuery
    Inherits BaseQuery

    Private m_ConnOpenedByMe As Boolean = False

    Private Function getSQLCE_PrimaryIndex(ByVal conn As IDBConn, ByVal TableName As String) As String
        If TableName <> String.Empty Then
            Dim cmd As New SqlCeCommand

            cmd.Connection = CType(conn.GetConn, System.Data.SqlServerCe.SqlCeConnection)
            cmd.CommandText = "Select INDEX_NAME FROM INFORMATION_SCHEMA.Indexes where TABLE_NAME = @P1 and PRIMARY_KEY = 'True'"
            cmd.Parameters.Add(New SqlCeParameter("@P1", SqlDbType.NVarChar))
            cmd.Parameters("@P1").Value = TableName


            If conn.ConnTrans IsNot Nothing Then
                cmd.Transaction = CType(conn.ConnTrans, System.Data.SqlServerCe.SqlCeTransaction)
            End If
            ' Records whether the connection was already open, so the Finally block closes it only
            ' when this method opened it, even if the query throws.
            Dim connopened As Boolean = True
            If cmd.Connection.State <> ConnectionState.Open Then
                cmd.Connection.Open()
                connopened = False
            End If
            Dim ret As String
            Try
                ' ExecuteScalar returns Nothing when no row matches, so a table without a
                ' primary-key index yields Nothing rather than String.Empty.
                ret = CType(cmd.ExecuteScalar, String)
            Finally
                If Not connopened Then
                    cmd.Connection.Close()
                End If
            End Try

            Return ret

        Else
            Return String.Empty
        End If

    End Function

    Public Function GetResultSet(ByVal conn As IDBConn, ByVal TableName As String) As SqlCeResultSet

        If TableName <> String.Empty Then

            Dim cmd As New SqlCeCommand
            If conn.ConnTrans IsNot Nothing Then
                cmd.Transaction = CType(conn.ConnTrans, System.Data.SqlServerCe.SqlCeTransaction)
            End If
            cmd.Connection = CType(conn.GetConn, System.Data.SqlServerCe.SqlCeConnection)
            ' TableDirect opens the table by name and reads it through the index named in
            ' IndexName.
            cmd.CommandType = CommandType.TableDirect
            ' The index lookup may open and close the connection itself. ExecuteResultSet still
            ' needs it open, which is up to the caller, for example through OpenConn.
            cmd.IndexName = getSQLCE_PrimaryIndex(conn, TableName)
            cmd.CommandText = TableName
            Return cmd.ExecuteResultSet(ResultSetOptions.Updatable Or ResultSetOptions.Scrollable)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' The flag is reset first, so calling this on an already open connection drops any earlier
    ''' ownership, and a later CloseConn leaves the connection open.
    ''' </summary>
    Public Overrides Sub OpenConn(ByVal conn As IDBConn)
        m_ConnOpenedByMe = False
        If conn.GetConn().State <> ConnectionState.Open Then
            conn.GetConn().Open()
            m_ConnOpenedByMe = True
        End If
    End Sub
    ''' <summary>
    ''' Closes only a connection that OpenConn opened. The flag holds just the last
    ''' OpenConn call on this instance.
    ''' </summary>
    Public Overrides Sub CloseConn(ByVal conn As IDBConn)
        If m_ConnOpenedByMe = True Then
            If conn.GetConn().State <> ConnectionState.Closed Then
                conn.GetConn().Close()
            End If
            m_ConnOpenedByMe = False
        End If

    End Sub
End Class
