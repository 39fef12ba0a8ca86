' Runs ADO.NET commands for a data-access layer: insert, update and delete statements, stored
' procedures and readers, and fetching new keys from Oracle, SQL Server, PostgreSQL and SQLite
' sequences or identities. Most methods attach the IDBConn transaction and open the command's
' connection only if it is closed. They close it afterward only in that case, so a connection the
' caller already opened stays open. The synchronous command, reader and Oracle or stored-procedure
' sequence paths retry once after clearing the connection pool when an error message contains
' "ORA"; the async paths and the other key methods do not. getDataReader and DataReaderComplete
' share one instance flag, as do OpenConn and CloseConn, so each pair must be called in order on
' the same instance.
Imports System.Data.Common
Imports System.Data
Public Class BaseQuery
    Public DebugOn As Boolean = False

    Private m_StatementStr As String = ""
    Public UpdateRowWithDBValuesAfterInsertOrUpdate As Boolean = True
    Protected m_SelectStr As String = ""
    Protected GroupBy As String = ""

    ''' <summary>
    ''' The getter returns the latest statement. The setter also saves the first non-empty value
    ''' into m_SelectStr, which later assignments do not replace while it holds text.
    ''' </summary>
    Protected Property SelectStr As String
        Get
            Return m_StatementStr
        End Get
        Set(value As String)
            m_StatementStr = value
            If String.IsNullOrEmpty(m_SelectStr) Then
                m_SelectStr = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Copies each source column into the destination column of the same name, so the destination
    ''' table must contain every source column name, or the DataRow indexer throws. AcceptChanges
    ''' then marks the destination row as Unchanged, so the copied values are not seen as pending
    ''' edits.
    ''' </summary>
    Public Sub MergeRows(ByVal sourceRow As DataRow, ByVal DestinationRow As DataRow)
        For Each c As DataColumn In sourceRow.Table.Columns
            DestinationRow.Item(c.ColumnName) = sourceRow.Item(c.ColumnName)
        Next
        DestinationRow.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Enlists the command in the caller's open transaction when there is one. Otherwise the
    ''' command runs without a transaction.
    ''' </summary>
    Private Sub SetTransaction(ByVal cmd As DbCommand, ByVal conn As IDBConn)
        If conn.ConnTrans IsNot Nothing Then cmd.Transaction = conn.ConnTrans
    End Sub

    ''' <summary>
    ''' Requires cmd.Connection to be set already; unlike the sequence helpers, this method does not
    ''' assign it from conn. A stored procedure's count comes from its return value, and any other
    ''' command's count comes from ExecuteNonQuery.
    ''' </summary>
    Public Sub executeCRUD(ByVal cmd As DbCommand, ByVal conn As IDBConn)
        Dim connOpenedByMe As Boolean = False
        Dim i As Integer
        SetTransaction(cmd, conn)
        ' The flag is False when this method opened the connection, so the Finally block closes
        ' it. It is True when the connection was already open, and then the connection is left
        ' open.
        If cmd.Connection.State <> ConnectionState.Open Then
            cmd.Connection.Open()
            connOpenedByMe = False
        Else
            connOpenedByMe = True
        End If
        Try
        If cmd.CommandType = CommandType.StoredProcedure Then
            ' The return-value parameter is added only for this call and is removed afterward, so
            ' the same command can be run again without the parameter piling up.
            Dim p As DbParameter = cmd.CreateParameter
            p.Direction = ParameterDirection.ReturnValue
            cmd.Parameters.Add(p)
            Try
                cmd.ExecuteNonQuery()
                i = CInt(p.Value)
            Catch ex As Exception
                ' The retry runs once: close, clear the pool, reopen, and run again. A second
                ' failure is not caught and propagates to the caller.
                If ex.Message.ToUpper.Contains("ORA") Then 'This participates in repairing connection errors. Leave this alone!
                    cmd.Connection.Close()
                    conn.ClearConnectionPool()
                    If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
                    cmd.ExecuteNonQuery()
                    i = CInt(p.Value)
                Else
                    Throw ex
                End If
            End Try
            cmd.Parameters.Remove(p)
        Else
            Try
                i = cmd.ExecuteNonQuery
            Catch ex As Exception
                If ex.Message.ToUpper.Contains("ORA") Then 'This participates in repairing connection errors. Leave this alone!
                    cmd.Connection.Close()
                    conn.ClearConnectionPool()
                    If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
                    i = cmd.ExecuteNonQuery
                Else
                    Throw ex
                End If
            End Try
        End If
        Finally
            If Not connOpenedByMe Then cmd.Connection.Close()
        End Try
        ' Runs after the connection is closed. A result of 0 is treated as a concurrency failure.
        ' For example, an UPDATE whose WHERE clause matches no rows returns 0 and throws
        ' DBConcurrencyException. A stored procedure that returns 0 or a negative value throws the
        ' same way.
        If i < 1 Then
            Throw New DBConcurrencyException(cmd.CommandText & vbCrLf & "Database Operation Affected 0 Records!")
        End If
    End Sub

    ''' <summary>
    ''' Returns the procedure's return value rather than a row count, and has no zero-row check. The
    ''' parameter is removed in Finally even when execution throws.
    ''' </summary>
    Public Function ExecuteStoredProcedure(ByVal cmd As DbCommand, ByVal conn As IDBConn) As Integer
        Dim connOpenedByMe As Boolean = False
        SetTransaction(cmd, conn)
        If cmd.Connection.State <> ConnectionState.Open Then
            cmd.Connection.Open()
            connOpenedByMe = False
        Else
            connOpenedByMe = True
        End If
        Dim p As DbParameter = cmd.CreateParameter
        p.Direction = ParameterDirection.ReturnValue
        cmd.Parameters.Add(p)
        Dim i As Integer
        Try
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If ex.Message.ToUpper.Contains("ORA") Then 'This participates in repairing connection errors. Leave this alone!
                cmd.Connection.Close()
                conn.ClearConnectionPool()
                If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
                cmd.ExecuteNonQuery()
            Else
                Throw ex
            End If
        End Try

        ' Reads the return value after a successful run, whether on the first attempt or the
        ' retry.
        i = CInt(p.Value)
        Finally
            cmd.Parameters.Remove(p)
            If Not connOpenedByMe Then cmd.Connection.Close()
        End Try
        Return i
    End Function
    ''' <summary>
    ''' The reader is returned with its connection still open. The caller must pass the reader to
    ''' DataReaderComplete on this same instance before calling getDataReader again, because the
    ''' next call overwrites m_ConnOpenedByDr.
    ''' </summary>
    Public Function getDataReader(cmd As DbCommand, ByVal conn As IDBConn) As DbDataReader
        SetTransaction(cmd, conn)
        If cmd.Connection.State <> ConnectionState.Open Then
            cmd.Connection.Open()
            m_ConnOpenedByDr = True
        Else
            m_ConnOpenedByDr = False
        End If
        Dim dr As DbDataReader = Nothing
        Try
        Try
            dr = cmd.ExecuteReader
        Catch ex As Exception
            If ex.Message.ToUpper.Contains("ORA") Then 'This participates in repairing connection errors. Leave this alone!
                cmd.Connection.Close()
                conn.ClearConnectionPool()
                If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
                dr = cmd.ExecuteReader
            Else
                Throw ex
            End If
        End Try
        Catch
            If m_ConnOpenedByDr Then cmd.Connection.Close()
            Throw
        End Try
        Return dr
    End Function
    ''' <summary>
    ''' True only when the most recent reader call opened the connection. DataReaderComplete reads
    ''' it to decide whether to close the connection.
    ''' </summary>
    Private m_ConnOpenedByDr As Boolean = False
    ''' <summary>
    ''' Closes the reader first, then closes the connection only if the matching reader call opened
    ''' it.
    ''' </summary>
    Public Sub DataReaderComplete(ByVal dr As DbDataReader, ByVal cmd As DbCommand)
        dr.Close()
        If m_ConnOpenedByDr Then
            cmd.Connection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds an Oracle "nextval from dual" query by concatenating seqName into the SQL text, and
    ''' points cmd at conn's connection. The command's text and connection stay changed after the
    ''' call.
    ''' </summary>
    Public Function getSequence(ByVal seqName As String, ByVal conn As IDBConn, ByVal cmd As DbCommand) As Integer
        cmd.CommandText = "Select " & seqName & ".nextval from dual"
        cmd.Connection = conn.GetConn()
        If conn.ConnTrans IsNot Nothing Then cmd.Transaction = conn.ConnTrans
        ' Here the flag starts True and becomes False only when this method opens the connection.
        ' The Finally block therefore closes only connections opened here.
        Dim connOpenedByMe As Boolean = True
        If cmd.Connection.State <> ConnectionState.Open Then
            cmd.Connection.Open()
            connOpenedByMe = False
        End If
        Dim i As Integer
        Try
        Try
            i = CInt(cmd.ExecuteScalar)
        Catch ex As Exception
            If ex.Message.ToUpper.Contains("ORA") Then 'This participates in repairing connection errors. Leave this alone!
                cmd.Connection.Close()
                conn.ClearConnectionPool()
                If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
                i = CInt(cmd.ExecuteScalar)
            Else
                Throw ex
            End If
        End Try
        Finally
            If Not connOpenedByMe Then cmd.Connection.Close()
        End Try
        Return i
    End Function

    ''' <summary>
    ''' Treats seqName as the name of a stored procedure and returns its return value.
    ''' cmd.CommandType is left as StoredProcedure afterward, so a caller that reuses cmd for plain
    ''' SQL must reset it.
    ''' </summary>
    Public Function getSQLSequence(ByVal seqName As String, ByVal conn As IDBConn, ByVal cmd As DbCommand) As Integer
        cmd.CommandText = seqName
        cmd.Connection = conn.GetConn()
        cmd.CommandType = CommandType.StoredProcedure
        If conn.ConnTrans IsNot Nothing Then cmd.Transaction = conn.ConnTrans
        Dim connOpenedByMe As Boolean = True
        If cmd.Connection.State <> ConnectionState.Open Then
            cmd.Connection.Open()
            connOpenedByMe = False
        End If
        Dim p As DbParameter = cmd.CreateParameter
        p.Direction = ParameterDirection.ReturnValue
        cmd.Parameters.Add(p)
        Dim i As Integer
        Try
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If ex.Message.ToUpper.Contains("ORA") Then 'This participates in repairing connection errors. Leave this alone!
                cmd.Connection.Close()
                conn.ClearConnectionPool()
                If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
                cmd.ExecuteNonQuery()
            Else
                Throw ex
            End If
        End Try

        i = CInt(p.Value)
        Finally
            cmd.Parameters.Remove(p)
            If Not connOpenedByMe Then cmd.Connection.Close()
        End Try
        Return i
    End Function

    ''' <summary>
    ''' PostgreSQL variant. The name is placed inside the quoted nextval argument, and there is no
    ''' "ORA" retry.
    ''' </summary>
    Public Function getPostgreSequence(ByVal seqName As String, ByVal conn As IDBConn, ByVal cmd As DbCommand) As Integer
        cmd.CommandText = "Select nextval('" & seqName & "')"
        cmd.Connection = conn.GetConn()
        If conn.ConnTrans IsNot Nothing Then cmd.Transaction = conn.ConnTrans
        Dim connOpenedByMe As Boolean = True
        If cmd.Connection.State <> ConnectionState.Open Then
            cmd.Connection.Open()
            connOpenedByMe = False
        End If
        Dim i As Integer
        Try
            i = CInt(cmd.ExecuteScalar)
        Finally
            If Not connOpenedByMe Then cmd.Connection.Close()
        End Try
        Return i
    End Function


    Public Function getIdentity(ByVal conn As IDBConn, ByVal cmd As DbCommand) As Integer
        cmd.CommandText = "Select @@IDENTITY"
        cmd.Connection = conn.GetConn()
        If conn.ConnTrans IsNot Nothing Then cmd.Transaction = conn.ConnTrans
        Dim connOpenedByMe As Boolean = True
        If cmd.Connection.State <> ConnectionState.Open Then
            cmd.Connection.Open()
            connOpenedByMe = False
        End If
        Dim i As Integer
        Try
            i = CInt(cmd.ExecuteScalar)
        Finally
            If Not connOpenedByMe Then cmd.Connection.Close()
        End Try
        Return i
    End Function
    ''' <summary>
    ''' SCOPE_IDENTITY only sees inserts made on the same open session and scope. Opening a new
    ''' connection here would always find none, so a closed connection is rejected instead of
    ''' opened.
    ''' </summary>
    Public Function getScopeIdentity(ByVal conn As IDBConn, ByVal cmd As DbCommand) As Integer
        cmd.CommandText = "Select SCOPE_IDENTITY() as SCOPE_IDENTITY"
        cmd.Connection = conn.GetConn()
        If conn.ConnTrans IsNot Nothing Then cmd.Transaction = conn.ConnTrans
        If cmd.Connection.State <> ConnectionState.Open Then
            Throw New Exception("Connection Must Be Open for Scope Identity!")
        End If

        ' -1 marks that no value was found. The loop keeps the last non-null value, and if every
        ' row is null, or there are no rows, the method throws.
        Dim i As Integer = -1
        Dim dr As DbDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            If dr("SCOPE_IDENTITY") IsNot DBNull.Value Then
                i = CInt(dr("SCOPE_IDENTITY"))
            End If
        End While
        dr.Close()
        If i = -1 Then
            Throw New Exception("Unable to Retreive Scope Identity!")
        End If

        Return i
    End Function

    ''' <summary>
    ''' Seeded from a new GUID's hash, so instances created at the same moment still produce
    ''' different sequences.
    ''' </summary>
    Private m_Random As New Random(Guid.NewGuid().GetHashCode())
    ''' <summary>
    ''' Random.Next excludes its upper bound, so the first part is 00000 to 99998 and the last part
    ''' is 00000000 to 99999998. The result always has the 36-character shape
    ''' NNNNN-MMDDYYYY-HH:MM:SS:mmm-NNNNNNNN.
    ''' </summary>
    Public Function GetKey() As String
        Dim sKey As String = String.Empty
        sKey = m_Random.Next(99999).ToString.PadLeft(5, "0"c) _
        & "-" & DateTime.Now.Month.ToString.PadLeft(2, "0"c) _
        & DateTime.Now.Day.ToString.PadLeft(2, "0"c) _
        & DateTime.Now.Year.ToString.PadLeft(4, "0"c) _
        & "-" & DateTime.Now.Hour.ToString.PadLeft(2, "0"c) _
        & ":" & DateTime.Now.Minute.ToString.PadLeft(2, "0"c) _
        & ":" & DateTime.Now.Second.ToString.PadLeft(2, "0"c) _
        & ":" & DateTime.Now.Millisecond.ToString.PadLeft(3, "0"c) _
        & "-" & m_Random.Next(99999999).ToString.PadLeft(8, "0"c)

        Return sKey
    End Function

    ''' <summary>
    ''' Predicts the next AUTOINCREMENT value for the table named seqName by reading its current seq
    ''' and adding 1. For example, a seq of 41 gives "42". When the table has no row yet,
    ''' ExecuteScalar returns Nothing, CInt gives 0, and the result is "1". The value is read, not
    ''' reserved.
    ''' </summary>
    Public Function GetSQLiteNextKey(ByVal seqName As String, ByVal conn As IDBConn, ByVal cmd As DbCommand) As String
        cmd.CommandText = "SELECT seq FROM SQLITE_SEQUENCE WHERE name=@seqName;"
        cmd.Connection = conn.GetConn()
        If conn.ConnTrans IsNot Nothing Then cmd.Transaction = conn.ConnTrans
        Dim connOpenedByMe As Boolean = True
        If cmd.Connection.State <> ConnectionState.Open Then
            cmd.Connection.Open()
            connOpenedByMe = False
        End If
        Dim sp As DbParameter = cmd.CreateParameter
        sp.ParameterName = "@seqName"
        sp.Value = seqName
        cmd.Parameters.Add(sp)
        Dim i As Integer
        Try
            i = CInt(cmd.ExecuteScalar)
        Finally
            ' Removing the named parameter lets the same command be reused without a duplicate
            ' @seqName.
            cmd.Parameters.Remove(sp)
            If Not connOpenedByMe Then cmd.Connection.Close()
        End Try
        Return CStr(i + 1)
    End Function

    ''' <summary>
    ''' Set only when OpenConn or OpenConnAsync actually opened the connection. Calling OpenConn
    ''' again while the connection is open resets it to False, so a later CloseConn leaves that
    ''' connection open.
    ''' </summary>
    Private m_ConnOpenedByMe As Boolean = False
    Public Overridable Sub OpenConn(ByVal conn As IDBConn)
        m_ConnOpenedByMe = False
        If conn.GetConn.State <> ConnectionState.Open Then
            conn.GetConn.Open()
            m_ConnOpenedByMe = True
        End If
    End Sub
    ''' <summary>
    ''' Closes the connection only if the last OpenConn or OpenConnAsync opened it, and then clears
    ''' the flag, so a second CloseConn does nothing.
    ''' </summary>
    Public Overridable Sub CloseConn(ByVal conn As IDBConn)
        If m_ConnOpenedByMe Then
            If conn.GetConn.State <> ConnectionState.Closed Then
                conn.GetConn.Close()
            End If
            m_ConnOpenedByMe = False
        End If
    End Sub

    ''' <summary>
    ''' Async counterpart of executeCRUD with the same connection handling and zero-row
    ''' DBConcurrencyException, but with no "ORA" retry. Cancellation through the token propagates
    ''' as an exception after the Finally block closes a connection opened here.
    ''' </summary>
    Public Async Function executeCRUDAsync(ByVal cmd As DbCommand, ByVal conn As IDBConn, ByVal token As System.Threading.CancellationToken) As Task
        Dim connOpenedByMe As Boolean = False
        Dim i As Integer
        SetTransaction(cmd, conn)
        If cmd.Connection.State <> ConnectionState.Open Then
            Await cmd.Connection.OpenAsync(token)
            connOpenedByMe = False
        Else
            connOpenedByMe = True
        End If
        Try
        If cmd.CommandType = CommandType.StoredProcedure Then
            Dim p As DbParameter = cmd.CreateParameter
            p.Direction = ParameterDirection.ReturnValue
            cmd.Parameters.Add(p)
            Await cmd.ExecuteNonQueryAsync(token)
            ' The return-value parameter is removed only on success. If execution throws, it stays
            ' in cmd.Parameters.
            i = CInt(p.Value)
            cmd.Parameters.Remove(p)
        Else
            i = Await cmd.ExecuteNonQueryAsync(token)
        End If
        Finally
            If Not connOpenedByMe Then cmd.Connection.Close()
        End Try
        If i < 1 Then
            Throw New DBConcurrencyException(cmd.CommandText & vbCrLf & "Database Operation Affected 0 Records!")
        End If
    End Function

    ''' <summary>
    ''' Async counterpart of ExecuteStoredProcedure without the retry. The return-value parameter is
    ''' removed in Finally even on failure or cancellation.
    ''' </summary>
    Public Async Function ExecuteStoredProcedureAsync(ByVal cmd As DbCommand, ByVal conn As IDBConn, ByVal token As System.Threading.CancellationToken) As Task(Of Integer)
        Dim connOpenedByMe As Boolean = False
        SetTransaction(cmd, conn)
        If cmd.Connection.State <> ConnectionState.Open Then
            Await cmd.Connection.OpenAsync(token)
            connOpenedByMe = False
        Else
            connOpenedByMe = True
        End If
        Dim p As DbParameter = cmd.CreateParameter
        p.Direction = ParameterDirection.ReturnValue
        cmd.Parameters.Add(p)
        Dim i As Integer
        Try
            Await cmd.ExecuteNonQueryAsync(token)
            i = CInt(p.Value)
        Finally
            cmd.Parameters.Remove(p)
            If Not connOpenedByMe Then cmd.Connection.Close()
        End Try
        Return i
    End Function

    ''' <summary>
    ''' Sets the same m_ConnOpenedByDr flag as getDataReader, so its reader must also be finished
    ''' with DataReaderComplete on this instance.
    ''' </summary>
    Public Async Function getDataReaderAsync(cmd As DbCommand, ByVal conn As IDBConn, ByVal token As System.Threading.CancellationToken) As Task(Of DbDataReader)
        SetTransaction(cmd, conn)
        If cmd.Connection.State <> ConnectionState.Open Then
            Await cmd.Connection.OpenAsync(token)
            m_ConnOpenedByDr = True
        Else
            m_ConnOpenedByDr = False
        End If

        Dim dr As DbDataReader = Nothing
        Try
            dr = Await cmd.ExecuteReaderAsync(token)
        Catch
            If m_ConnOpenedByDr Then cmd.Connection.Close()
            Throw
        End Try
        Return dr
    End Function

    ''' <summary>
    ''' Async counterpart of getSQLSequence without the retry. It likewise leaves cmd set to
    ''' StoredProcedure.
    ''' </summary>
    Public Async Function getSQLSequenceAsync(ByVal seqName As String, ByVal conn As IDBConn, ByVal cmd As DbCommand, ByVal token As System.Threading.CancellationToken) As Task(Of Integer)
        cmd.CommandText = seqName
        cmd.Connection = conn.GetConn()
        cmd.CommandType = CommandType.StoredProcedure
        If conn.ConnTrans IsNot Nothing Then cmd.Transaction = conn.ConnTrans
        Dim connOpenedByMe As Boolean = True
        If cmd.Connection.State <> ConnectionState.Open Then
            Await cmd.Connection.OpenAsync(token)
            connOpenedByMe = False
        End If
        Dim p As DbParameter = cmd.CreateParameter
        p.Direction = ParameterDirection.ReturnValue
        cmd.Parameters.Add(p)
        Dim i As Integer
        Try
            Await cmd.ExecuteNonQueryAsync(token)
            i = CInt(p.Value)
        Finally
            cmd.Parameters.Remove(p)
            If Not connOpenedByMe Then cmd.Connection.Close()
        End Try
        Return i
    End Function

    ''' <summary>
    ''' Sets the same m_ConnOpenedByMe flag as OpenConn, so CloseConn undoes it.
    ''' </summary>
    Public Overridable Async Function OpenConnAsync(ByVal conn As IDBConn, ByVal token As System.Threading.CancellationToken) As Task
        m_ConnOpenedByMe = False
        If conn.GetConn.State <> ConnectionState.Open Then
            Await conn.GetConn.OpenAsync(token)
            m_ConnOpenedByMe = True
        End If
    End Function

End Class
