' Wraps one OracleDataAdapter whose SelectCommand carries every statement the class runs: queries
' filled into a DataSet or DataTable, forward-only readers, stored procedures and functions, and
' insert, update or delete statements. A caller builds the command in a constructor, adds
' parameters with the positional setCmdParam family or the named Set*Param family, then calls an
' execute or fill method. The execute methods attach the optional transaction and open the
' connection only when it is closed. They close it again only in that case. On a lost-connection
' error each of them closes the connection, clears all connection pools and retries once.
' Remaining Oracle errors go to HandleOracleException, which sends a notification mail and always
' throws, and after a successful execute the bound CRUDDataRow, if any, has its changes accepted.
Imports System.Data
Imports Devart.Data.Oracle
Imports System.Data.Common
Imports System.Net.Mail


Public Class OracleSelect

    ''' <summary>
    ''' The one adapter for the instance; its SelectCommand is the command for every operation, not
    ''' only SELECT, so parameters added by any setter accumulate on it.
    ''' </summary>
    Dim da As OracleDataAdapter
    ''' <summary>
    ''' Shared by every getDataSet and getDataTable call on this instance; Fill without a table name
    ''' goes into the default table, so a second call adds its rows to the table already filled.
    ''' </summary>
    Dim ds As New DataSet
    Public DebugOn As Boolean = False

    ''' <summary>
    ''' Row tied to the statement: the *FromRow setters read column values from it, and the execute
    ''' methods call its AcceptChanges after success so its pending edits count as saved. It must be
    ''' set by a constructor before any *FromRow call.
    ''' </summary>
    Public CRUDDataRow As DataRow
    ''' <summary>
    ''' When set, SetTransaction attaches it to the command before each execute or fill, so the
    ''' statement runs inside the caller's transaction.
    ''' </summary>
    Public ConnTrans As OracleTransaction
    ''' <summary>
    ''' True when the connection was already open before the current call; the execute methods close
    ''' the connection at the end only when this is False, so a connection the caller opened stays
    ''' open.
    ''' </summary>
    Private ConnIsOpen As Boolean = False
    ''' <summary>
    ''' Tells DataReaderComplete whether getDataReader opened the connection. The retry paths of the
    ''' other methods also write it, so it holds the value from the last call on the instance.
    ''' </summary>
    Private ConnOpenedByDataReader As Boolean = False
    Private m_IgnoreConcurrErrors As Boolean = False
    Public Property IgnoreConCurrencyErrors() As Boolean
        Get
            Return m_IgnoreConcurrErrors
        End Get
        Set(ByVal value As Boolean)
            m_IgnoreConcurrErrors = value
        End Set
    End Property

    Public Sub New(ByVal commandtext As String, ByVal conn As OracleConnection)

        da = New OracleDataAdapter(commandtext, conn)
        ' Only a starting value; the execute methods set ConnIsOpen again from the connection
        ' state when they run.
        If conn.State = ConnectionState.Open Then ConnIsOpen = True

    End Sub


    ''' <summary>
    ''' Same as the two-argument form; a Nothing transaction leaves ConnTrans unset.
    ''' </summary>
    Public Sub New(ByVal commandtext As String, ByVal conn As OracleConnection, ByVal t As OracleTransaction)

        da = New OracleDataAdapter(commandtext, conn)
        If conn.State = ConnectionState.Open Then ConnIsOpen = True
        If t IsNot Nothing Then ConnTrans = t

    End Sub

    ''' <summary>
    ''' The command comes from query.ConvertQuery and is pointed at conn; ConnIsOpen is not set
    ''' here.
    ''' </summary>
    Public Sub New(ByVal query As OracleBaseQuery, ByVal conn As OracleConnection)

        da = New OracleDataAdapter()
        da.SelectCommand = query.ConvertQuery()
        da.SelectCommand.Connection = conn

    End Sub

    Public Sub New(ByVal query As OracleBaseQuery, ByVal conn As DbConnection)

        da = New OracleDataAdapter()
        da.SelectCommand = query.ConvertQuery()
        da.SelectCommand.Connection = conn

    End Sub
    ''' <summary>
    ''' For statements that write a row: dr becomes CRUDDataRow, the source for the *FromRow
    ''' parameters and the row accepted after a successful execute.
    ''' </summary>
    Public Sub New(ByVal commandtext As String, ByVal conn As OracleConnection, ByVal dr As DataRow)

        da = New OracleDataAdapter(commandtext, conn)
        CRUDDataRow = dr

    End Sub

    Public Sub New(ByVal commandtext As String, ByVal conn As OracleConnection, ByVal dr As DataRow, ByVal t As OracleTransaction)

        da = New OracleDataAdapter(commandtext, conn)
        CRUDDataRow = dr
        If t IsNot Nothing Then ConnTrans = t

    End Sub

    ''' <summary>
    ''' cmdType lets the command text name a stored procedure instead of holding SQL.
    ''' </summary>
    Public Sub New(ByVal commandtext As String, ByVal conn As OracleConnection, ByVal dr As DataRow, ByVal cmdType As CommandType)

        da = New OracleDataAdapter(commandtext, conn)
        CRUDDataRow = dr
        da.SelectCommand.CommandType = cmdType

    End Sub
    Public Sub New(ByVal commandtext As String, ByVal conn As OracleConnection, ByVal cmdType As CommandType)

        da = New OracleDataAdapter(commandtext, conn)
        da.SelectCommand.CommandType = cmdType

    End Sub

    Public Sub New(ByVal commandtext As String, ByVal conn As OracleConnection, ByVal cmdType As CommandType, ByVal t As OracleTransaction)

        da = New OracleDataAdapter(commandtext, conn)
        da.SelectCommand.CommandType = cmdType
        If t IsNot Nothing Then ConnTrans = t

    End Sub
    Public Sub New(ByVal commandtext As String, ByVal conn As OracleConnection, ByVal dr As DataRow, ByVal cmdType As CommandType, ByVal t As OracleTransaction)

        da = New OracleDataAdapter(commandtext, conn)
        CRUDDataRow = dr
        da.SelectCommand.CommandType = cmdType
        If t IsNot Nothing Then ConnTrans = t

    End Sub

    ''' <summary>
    ''' Positional binding: the name is ":" plus one more than the current parameter count, so calls
    ''' must follow the order of the placeholders in the text. Example: with two parameters already
    ''' added, this one is named ":3". Nothing or an empty string is sent as DBNull, i.e. SQL NULL.
    ''' </summary>
    Public Sub setCmdParam(ByVal value As String)
        Dim cmd As OracleCommand = da.SelectCommand
        Dim cnt As Integer = cmd.Parameters.Count + 1
        If Not String.IsNullOrEmpty(value) Then
            Dim param As New OracleParameter(":" & cnt.ToString, value)
            cmd.Parameters.Add(param)
        Else
            Dim param As New OracleParameter(":" & cnt.ToString, DBNull.Value)
            cmd.Parameters.Add(param)
        End If

    End Sub

    ''' <summary>
    ''' Same numbering as the string overload; a Nothing array is bound as DBNull.
    ''' </summary>
    Public Sub setCmdParam(ByVal value() As Byte)
        Dim cmd As OracleCommand = da.SelectCommand
        Dim cnt As Integer = cmd.Parameters.Count + 1
        If value IsNot Nothing Then
            Dim param As New OracleParameter(":" & cnt.ToString, value)
            cmd.Parameters.Add(param)
        Else
            Dim param As New OracleParameter(":" & cnt.ToString, DBNull.Value)
            cmd.Parameters.Add(param)
        End If

    End Sub
    ''' <summary>
    ''' Adds a named output parameter of the given size. It counts toward the positional numbering,
    ''' so if it is added first, the next setCmdParam call is named ":2". Read its value with
    ''' GetStringParamValue or GetNumericParamValue after executing.
    ''' </summary>
    Public Sub setOutParam(ByVal name As String, ByVal size As Integer)
        Dim cmd As OracleCommand = da.SelectCommand
        Dim param As New OracleParameter
        param.ParameterName = name
        param.Direction = ParameterDirection.Output
        param.Size = size
        cmd.Parameters.Add(param)
    End Sub

    ''' <summary>
    ''' A non-nullable Decimal is always bound as a value, never as NULL.
    ''' </summary>
    Public Sub setCmdParam(ByVal value As Decimal)
        Dim cmd As OracleCommand = da.SelectCommand
        Dim cnt As Integer = cmd.Parameters.Count + 1
        Dim param As New OracleParameter(":" & cnt.ToString, value)
        cmd.Parameters.Add(param)
    End Sub

    ''' <summary>
    ''' Without a value it binds DBNull; with one, the boxed nullable carries the Decimal itself.
    ''' </summary>
    Public Sub setCmdParam(ByVal value As Decimal?)
        Dim cmd As OracleCommand = da.SelectCommand
        Dim cnt As Integer = cmd.Parameters.Count + 1
        If value.HasValue Then
            Dim param As New OracleParameter(":" & cnt.ToString, value)
            cmd.Parameters.Add(param)
        Else
            Dim param As New OracleParameter(":" & cnt.ToString, DBNull.Value)
            cmd.Parameters.Add(param)
        End If

    End Sub
    ''' <summary>
    ''' Same rule for dates: an empty Date? becomes SQL NULL.
    ''' </summary>
    Public Sub setCmdParam(ByVal value As Date?)
        Dim cmd As OracleCommand = da.SelectCommand
        Dim cnt As Integer = cmd.Parameters.Count + 1
        If value.HasValue Then
            Dim param As New OracleParameter(":" & cnt.ToString, value)
            cmd.Parameters.Add(param)
        Else
            Dim param As New OracleParameter(":" & cnt.ToString, DBNull.Value)
            cmd.Parameters.Add(param)
        End If

    End Sub

    ''' <summary>
    ''' Runs getDataSet and returns its first table, which also holds rows from any earlier call on
    ''' this instance.
    ''' </summary>
    Public Function getDataTable() As DataTable

        Dim ds As DataSet = getDataSet()
        Return ds.Tables(0)

    End Function

    ''' <summary>
    ''' Returns the next value of the named sequence. The name is concatenated into the SQL text, so
    ''' it is first checked to contain only letters, digits, _, $, # and dots. "app.order_seq"
    ''' passes, while "seq;x" or Nothing raises ArgumentException before anything is sent.
    ''' </summary>
    Public Shared Function getSequence(ByVal seqName As String, ByVal conn As OracleConnection) As Integer
        Dim val_return As Integer
        Dim sql As String = String.Empty
        If seqName Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(seqName, "^[A-Za-z0-9_$#.]+$") Then
            Throw New ArgumentException("Invalid sequence name.", "seqName")
        End If
        ' Starts True and becomes False only when this method opens the connection, so only a
        ' connection opened here gets closed.
        Dim connIsOpen As Boolean = True
        Try
            Dim sqlCmd As New OracleCommand("Select " & seqName & ".nextval from dual", conn)
            sql = sqlCmd.CommandText
            If Not conn.State = ConnectionState.Open Then
                conn.Open()
                connIsOpen = False
            End If
            Dim val As Integer
            Try
                ' ExecuteScalar returns an Object that is converted implicitly to Integer, so a
                ' sequence value outside Integer range fails at this assignment.
                val = sqlCmd.ExecuteScalar
            Catch ex1 As OracleException
                ' On a lost-connection error the method closes the connection and clears all pools
                ' so no broken pooled session is reused. It then reopens and tries once more; a
                ' second failure goes to the outer handler.
                If IsOracleConnectionError(ex1) Then
                    sqlCmd.Connection.Close()
                    OracleConnection.ClearAllPools()
                    If Not conn.State = ConnectionState.Open Then
                        conn.Open()
                        connIsOpen = False
                    End If
                    val = sqlCmd.ExecuteScalar
                Else
                    Throw ex1
                End If
            End Try

            If Not connIsOpen Then conn.Close()
            val_return = val
        Catch ex As OracleException
            If Not connIsOpen Then conn.Close()
            ' Codes 1031 and 942 become DBPermissionsException carrying the SQL text; any other
            ' Oracle error is rethrown. Unlike the instance methods, no mail is sent here.
            If (ex.Code = 1031) Or (ex.Code = 942) Then
                Throw New DBPermissionsException(sql)
            Else
                Throw ex
            End If
        End Try

        Return val_return

    End Function

    ''' <summary>
    ''' Same as the overload above, except that the command joins t when t is given.
    ''' </summary>
    Public Shared Function getSequence(ByVal seqName As String, ByVal conn As OracleConnection, ByVal t As OracleTransaction) As Integer
        Dim val_return As Integer
        Dim sql As String = String.Empty
        If seqName Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(seqName, "^[A-Za-z0-9_$#.]+$") Then
            Throw New ArgumentException("Invalid sequence name.", "seqName")
        End If
        Dim connIsOpen As Boolean = True
        Try
            Dim sqlCmd As New OracleCommand("Select " & seqName & ".nextval from dual", conn)
            sql = sqlCmd.CommandText
            If t IsNot Nothing Then sqlCmd.Transaction = t
            If Not conn.State = ConnectionState.Open Then
                conn.Open()
                connIsOpen = False
            End If
            Dim val As Integer
            Try
                val = sqlCmd.ExecuteScalar

            Catch ex As OracleException
                If IsOracleConnectionError(ex) Then
                    conn.Close()
                    OracleConnection.ClearAllPools()
                    If Not conn.State = ConnectionState.Open Then
                        conn.Open()
                        connIsOpen = False
                    End If
                    val = sqlCmd.ExecuteScalar
                Else
                    Throw ex
                End If

            End Try

            If Not connIsOpen Then conn.Close()
            val_return = val
        Catch ex As OracleException
            If Not connIsOpen Then conn.Close()

            If (ex.Code = 1031) Or (ex.Code = 942) Then
                Throw New DBPermissionsException(sql)
            Else
                Throw ex
            End If
        End Try

        Return val_return

    End Function



    ''' <summary>
    ''' Attaches the transaction, fills the field DataSet and marks all its rows unchanged, so later
    ''' updates see only new edits. Fill opens and closes a closed connection on its own, so only
    ''' the retry path manages the connection explicitly.
    ''' </summary>
    Public Function getDataSet() As DataSet
        Dim sql As String = String.Empty
        Try
            SetTransaction(da.SelectCommand)

            sql = da.SelectCommand.CommandText
            Try
                da.Fill(ds)
            Catch ex2 As OracleException
                If IsOracleConnectionError(ex2) Then
                    da.SelectCommand.Connection.Close()
                    OracleConnection.ClearAllPools()
                    ' After Close the state is Closed, so the retry reopens the connection, fills
                    ' once more and closes it again.
                    ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
                    If Not ConnIsOpen Then
                        da.SelectCommand.Connection.Open()
                        ConnOpenedByDataReader = True
                    Else
                        ConnOpenedByDataReader = False
                    End If
                    da.Fill(ds)
                    If Not ConnIsOpen Then da.SelectCommand.Connection.Close()
                Else
                    Throw ex2
                End If
            End Try
            ds.AcceptChanges()
            Return ds

        Catch ex As OracleException

            ' HandleOracleException always throws, so the Return after it is never reached.
            HandleOracleException(ex, sql)
            Return ds

        End Try

    End Function
    ''' <summary>
    ''' Fills under the name of the caller's first table, so ds must already hold at least one
    ''' table; with an empty DataSet, Tables(0) throws. Rows are added to that existing table.
    ''' </summary>
    Public Sub FillDataSet(ByRef ds As DataSet)
        Dim sql As String = String.Empty
        Try
            SetTransaction(da.SelectCommand)

            sql = da.SelectCommand.CommandText
            Try
                da.Fill(ds, ds.Tables(0).TableName)
            Catch ex2 As OracleException
                If IsOracleConnectionError(ex2) Then
                    da.SelectCommand.Connection.Close()
                    OracleConnection.ClearAllPools()
                    ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
                    If Not ConnIsOpen Then
                        da.SelectCommand.Connection.Open()
                        ConnOpenedByDataReader = True
                    Else
                        ConnOpenedByDataReader = False
                    End If
                    da.Fill(ds, ds.Tables(0).TableName)
                    If Not ConnIsOpen Then da.SelectCommand.Connection.Close()
                Else
                    Throw ex2
                End If
            End Try
            ds.AcceptChanges()

        Catch ex As OracleException

            HandleOracleException(ex, sql)

        End Try


    End Sub

    ''' <summary>
    ''' Fills the caller's table directly, then accepts its changes so the new rows count as
    ''' unchanged.
    ''' </summary>
    Public Sub FillDataSet(ByRef dt As DataTable)
        Dim sql As String = String.Empty
        Try
            SetTransaction(da.SelectCommand)

            sql = da.SelectCommand.CommandText
            Try
                da.Fill(dt)
            Catch ex2 As OracleException
                If IsOracleConnectionError(ex2) Then
                    da.SelectCommand.Connection.Close()
                    OracleConnection.ClearAllPools()
                    ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
                    If Not ConnIsOpen Then
                        da.SelectCommand.Connection.Open()
                        ConnOpenedByDataReader = True
                    Else
                        ConnOpenedByDataReader = False
                    End If
                    da.Fill(dt)
                    If Not ConnIsOpen Then da.SelectCommand.Connection.Close()
                Else
                    Throw ex2
                End If
            End Try
            dt.AcceptChanges()

        Catch ex As OracleException

            HandleOracleException(ex, sql)

        End Try


    End Sub

    ''' <summary>
    ''' Opens the connection if needed and returns an open reader. The caller must pass the reader
    ''' to DataReaderComplete, which closes the reader and closes the connection only when this
    ''' method opened it.
    ''' </summary>
    Public Function getDataReader() As OracleDataReader
        Dim sql As String = String.Empty
        Try
            SetTransaction(da.SelectCommand)

            sql = da.SelectCommand.CommandText
            ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
            If Not ConnIsOpen Then
                da.SelectCommand.Connection.Open()
                ConnOpenedByDataReader = True
            Else
                ConnOpenedByDataReader = False
            End If

            Dim reader As OracleDataReader
            Try
                reader = da.SelectCommand.ExecuteReader
            Catch ex2 As OracleException
                If IsOracleConnectionError(ex2) Then
                    da.SelectCommand.Connection.Close()
                    OracleConnection.ClearAllPools()
                    ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
                    If Not ConnIsOpen Then
                        da.SelectCommand.Connection.Open()
                        ConnOpenedByDataReader = True
                    Else
                        ConnOpenedByDataReader = False
                    End If
                    ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
                    If Not ConnIsOpen Then
                        da.SelectCommand.Connection.Open()
                        ConnOpenedByDataReader = True
                    Else
                        ConnOpenedByDataReader = False
                    End If
                    reader = da.SelectCommand.ExecuteReader
                Else
                    Throw ex2
                End If
            End Try
            Return reader

        Catch ex As OracleException

            ' On failure, a connection this method opened is closed before the error is reported.
            If ConnOpenedByDataReader Then da.SelectCommand.Connection.Close()
            HandleOracleException(ex, sql)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Pairs with getDataReader; ConnOpenedByDataReader must still hold that call's value, so make
    ''' no other call on this instance in between.
    ''' </summary>
    Public Sub DataReaderComplete(ByVal dr As OracleDataReader)

        dr.Close()
        If ConnOpenedByDataReader Then da.SelectCommand.Connection.Close()

    End Sub


    ''' <summary>
    ''' Calls the command text as a stored function that returns a number. A ReturnValue parameter
    ''' named "return" is inserted at index 0 and the command type is forced to StoredProcedure. The
    ''' result is read back by name after execution. Parameters already added keep their names; the
    ''' insert only shifts their positions.
    ''' </summary>
    Public Function ExecuteNumericFunction() As DbNumber
        Dim sql As String = String.Empty
        Dim val As Object = Nothing
        Try
            Dim param1 As OracleParameter
            param1 = New OracleParameter
            param1.ParameterName = "return"
            param1.OracleDbType = OracleDbType.Number
            param1.Direction = ParameterDirection.ReturnValue

            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.Insert(0, param1)

            SetTransaction(da.SelectCommand)

            If da.SelectCommand.Connection.State <> ConnectionState.Open Then

                da.SelectCommand.Connection.Open()
                ConnIsOpen = False
            Else
                ConnIsOpen = True
            End If

            sql = da.SelectCommand.CommandText
            Try
                da.SelectCommand.ExecuteNonQuery()
            Catch ex2 As OracleException
                If IsOracleConnectionError(ex2) Then
                    da.SelectCommand.Connection.Close()
                    OracleConnection.ClearAllPools()
                    ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
                    If Not ConnIsOpen Then
                        da.SelectCommand.Connection.Open()
                        ConnOpenedByDataReader = True
                    Else
                        ConnOpenedByDataReader = False
                    End If
                    da.SelectCommand.ExecuteNonQuery()
                Else
                    Throw ex2
                End If
            End Try


            If Not ConnIsOpen Then da.SelectCommand.Connection.Close()

            ' Rows are accepted only after the call succeeded, so on error CRUDDataRow keeps its
            ' pending changes.
            If CRUDDataRow IsNot Nothing Then
                CRUDDataRow.AcceptChanges()
            End If
            ' The return value is read after the connection is closed; the parameter object still
            ' holds it.
            val = da.SelectCommand.Parameters("return").Value

            Return New DbNumber(val)
        Catch ex As OracleException

            ' Closes only a connection this method opened, then reports the error.
            If da.SelectCommand.Connection.State = ConnectionState.Open And Not ConnIsOpen Then da.SelectCommand.Connection.Close()
            HandleOracleException(ex, sql)
            Return New DbNumber(val)

        End Try

    End Function

    Private Sub SetTransaction(ByVal cmd As OracleCommand)
        If ConnTrans IsNot Nothing Then
            cmd.Transaction = ConnTrans
        End If

    End Sub

    ''' <summary>
    ''' Same stored-function pattern as ExecuteNumericFunction, with a VarChar return value of up to
    ''' 4000 characters.
    ''' </summary>
    Public Function ExecuteStringFunction() As String
        Dim sql As String = String.Empty
        Try
            Dim param1 As OracleParameter
            param1 = New OracleParameter
            param1.ParameterName = "return"
            param1.OracleDbType = OracleDbType.VarChar
            param1.Size = 4000
            param1.Direction = ParameterDirection.ReturnValue

            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.Insert(0, param1)

            SetTransaction(da.SelectCommand)

            If da.SelectCommand.Connection.State <> ConnectionState.Open Then

                da.SelectCommand.Connection.Open()
                ConnIsOpen = False

            Else

                ConnIsOpen = True

            End If

            sql = da.SelectCommand.CommandText
            Try
                da.SelectCommand.ExecuteNonQuery()
            Catch ex2 As OracleException
                If IsOracleConnectionError(ex2) Then
                    da.SelectCommand.Connection.Close()
                    OracleConnection.ClearAllPools()
                    ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
                    If Not ConnIsOpen Then
                        da.SelectCommand.Connection.Open()
                        ConnOpenedByDataReader = True
                    Else
                        ConnOpenedByDataReader = False
                    End If
                    da.SelectCommand.ExecuteNonQuery()
                Else
                    Throw ex2
                End If
            End Try


            If Not ConnIsOpen Then da.SelectCommand.Connection.Close()
            If CRUDDataRow IsNot Nothing Then
                CRUDDataRow.AcceptChanges()
            End If

            Dim DbStr As Object = da.SelectCommand.Parameters("return").Value
            ' A Nothing or DBNull return gives "", so callers cannot tell NULL from an empty
            ' string.
            If DbStr Is Nothing Or DbStr Is DBNull.Value Then Return ""
            ' The value becomes a String through ToString and is then turned into an OracleString
            ' by implicit conversion.
            Dim OraStr As OracleString = DbStr.ToString
            If OraStr.IsNull Then Return ""
            Return OraStr.Value

        Catch ex As OracleException

            If da.SelectCommand.Connection.State = ConnectionState.Open And Not ConnIsOpen Then da.SelectCommand.Connection.Close()
            HandleOracleException(ex, sql)
            Return String.Empty

        End Try

    End Function

    ''' <summary>
    ''' Same stored-function pattern with a Date return parameter, whose value is passed to DbDate.
    ''' </summary>
    Public Function ExecuteDateFunction() As DbDate
        Dim sql As String = String.Empty
        Try
            Dim param1 As OracleParameter
            param1 = New OracleParameter
            param1.ParameterName = "return"
            param1.OracleDbType = OracleDbType.Date
            param1.Direction = ParameterDirection.ReturnValue

            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.Insert(0, param1)

            SetTransaction(da.SelectCommand)

            If da.SelectCommand.Connection.State <> ConnectionState.Open Then

                da.SelectCommand.Connection.Open()
                ConnIsOpen = False

            Else

                ConnIsOpen = True

            End If

            sql = da.SelectCommand.CommandText
            Try
                da.SelectCommand.ExecuteNonQuery()
            Catch ex2 As OracleException
                If IsOracleConnectionError(ex2) Then
                    da.SelectCommand.Connection.Close()
                    OracleConnection.ClearAllPools()
                    ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
                    If Not ConnIsOpen Then
                        da.SelectCommand.Connection.Open()
                        ConnOpenedByDataReader = True
                    Else
                        ConnOpenedByDataReader = False
                    End If
                    da.SelectCommand.ExecuteNonQuery()
                Else
                    Throw ex2
                End If
            End Try


            If Not ConnIsOpen Then da.SelectCommand.Connection.Close()
            If CRUDDataRow IsNot Nothing Then
                CRUDDataRow.AcceptChanges()
            End If

            Return New DbDate(da.SelectCommand.Parameters("return").Value)

        Catch ex As OracleException

            If da.SelectCommand.Connection.State = ConnectionState.Open And Not ConnIsOpen Then da.SelectCommand.Connection.Close()
            HandleOracleException(ex, sql)
            ' Never reached, since HandleOracleException always throws.
            Return New DbDate

        End Try

    End Function
    ''' <summary>
    ''' Runs the command as it stands, with no return parameter added; set
    ''' CommandType.StoredProcedure in the constructor when the text is a procedure name. Output
    ''' parameters are read afterwards with the Get*ParamValue methods.
    ''' </summary>
    Public Sub ExecuteSP()
        Dim sql As String = String.Empty
        Try

            SetTransaction(da.SelectCommand)

            If da.SelectCommand.Connection.State <> ConnectionState.Open Then

                da.SelectCommand.Connection.Open()
                ConnIsOpen = False

            Else

                ConnIsOpen = True

            End If

            sql = da.SelectCommand.CommandText
            Try
                da.SelectCommand.ExecuteNonQuery()
            Catch ex2 As OracleException
                If IsOracleConnectionError(ex2) Then
                    da.SelectCommand.Connection.Close()
                    OracleConnection.ClearAllPools()
                    ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
                    If Not ConnIsOpen Then
                        da.SelectCommand.Connection.Open()
                        ConnOpenedByDataReader = True
                    Else
                        ConnOpenedByDataReader = False
                    End If
                    da.SelectCommand.ExecuteNonQuery()
                Else
                    Throw ex2
                End If
            End Try


            If Not ConnIsOpen Then da.SelectCommand.Connection.Close()
            If CRUDDataRow IsNot Nothing Then
                CRUDDataRow.AcceptChanges()
            End If


        Catch ex As OracleException

            ' Closes a connection this method opened before the error is reported and rethrown.
            ' The other execute methods do the same.
            If da.SelectCommand.Connection.State = ConnectionState.Open And Not ConnIsOpen Then da.SelectCommand.Connection.Close()

            HandleOracleException(ex, sql)


        End Try

    End Sub


    ''' <summary>
    ''' Runs an insert, update or delete and treats zero affected rows as a concurrency failure.
    ''' </summary>
    Public Sub executeCRUD()
        Dim sql As String = String.Empty
        Try
            SetTransaction(da.SelectCommand)

            If da.SelectCommand.Connection.State <> ConnectionState.Open Then

                da.SelectCommand.Connection.Open()
                ConnIsOpen = False

            Else

                ConnIsOpen = True

            End If

            Dim rows_affected As Integer
            sql = da.SelectCommand.CommandText
            Try
                rows_affected = da.SelectCommand.ExecuteNonQuery
            Catch ex2 As OracleException
                If IsOracleConnectionError(ex2) Then
                    da.SelectCommand.Connection.Close()
                    OracleConnection.ClearAllPools()
                    ConnIsOpen = da.SelectCommand.Connection.State = ConnectionState.Open
                    If Not ConnIsOpen Then
                        da.SelectCommand.Connection.Open()
                        ConnOpenedByDataReader = True
                    Else
                        ConnOpenedByDataReader = False
                    End If
                    rows_affected = da.SelectCommand.ExecuteNonQuery
                Else
                    Throw ex2
                End If
            End Try

            If Not ConnIsOpen Then da.SelectCommand.Connection.Close()
            ' The check runs after the connection is closed, so this exception leaves no
            ' connection open. DBConcurrencyException is not an OracleException, so it skips the
            ' handler, goes straight to the caller and leaves CRUDDataRow unaccepted. Example: an
            ' update whose WHERE clause matches no row returns 0 and throws here.
            If rows_affected < 1 Then
                Throw New DBConcurrencyException("Database Operation Affected 0 Records!")
            End If
            If CRUDDataRow IsNot Nothing Then
                CRUDDataRow.AcceptChanges()
            End If

        Catch ex As OracleException

            If da.SelectCommand.Connection.State = ConnectionState.Open And Not ConnIsOpen Then da.SelectCommand.Connection.Close()
            HandleOracleException(ex, sql)

        End Try


    End Sub
    ''' <summary>
    ''' Named parameter with an explicit Oracle type, added under ParamName rather than the
    ''' positional ":n" names.
    ''' </summary>
    Public Sub SetNumericParam(ByVal ParamName As String, ByVal ParamValue As Decimal)

        Dim param As OracleParameter
        param = da.SelectCommand.Parameters.Add(ParamName, OracleDbType.Number)
        param.Value = ParamValue
    End Sub

    Public Sub SetStringParam(ByVal ParamName As String, ByVal ParamValue As String)

        Dim param As OracleParameter
        param = da.SelectCommand.Parameters.Add(ParamName, OracleDbType.VarChar)
        param.Value = ParamValue

    End Sub

    ''' <summary>
    ''' Binds CRUDDataRow's current value of colName as the next positional parameter. The value is
    ''' passed as is, so a DBNull column goes as NULL.
    ''' </summary>
    Public Sub setCmdParamFromRow(ByVal colName As String)
        Dim cmd As OracleCommand = da.SelectCommand
        Dim cnt As Integer = cmd.Parameters.Count + 1
        Dim param As New OracleParameter(":" & cnt.ToString, CRUDDataRow(colName))
        cmd.Parameters.Add(param)

    End Sub
    ''' <summary>
    ''' ver picks the row version to bind, e.g. DataRowVersion.Original to match the row as it was
    ''' read.
    ''' </summary>
    Public Sub setCmdParamFromRow(ByVal colName As String, ByVal ver As DataRowVersion)
        Dim cmd As OracleCommand = da.SelectCommand
        Dim cnt As Integer = cmd.Parameters.Count + 1
        Dim param As New OracleParameter(":" & cnt.ToString, CRUDDataRow(colName, ver))
        cmd.Parameters.Add(param)

    End Sub
    ''' <summary>
    ''' Reads a parameter by name after execution, typically one added by setOutParam. The Object
    ''' value is converted implicitly to the return type, so a DBNull value fails the conversion.
    ''' </summary>
    Public Function GetStringParamValue(ByVal name As String) As String
        Return da.SelectCommand.Parameters(name).Value
    End Function

    Public Function GetNumericParamValue(ByVal name As String) As Decimal
        Return da.SelectCommand.Parameters(name).Value
    End Function

    ''' <summary>
    ''' Named stored-procedure parameter of the given type, taking its value from CRUDDataRow.
    ''' </summary>
    Public Sub SetSpParamFromRow(ByVal colName As String, ByVal oType As OracleDbType, ByVal ParamName As String)
        Dim param As OracleParameter
        param = da.SelectCommand.Parameters.Add(ParamName, oType)
        param.Value = CRUDDataRow(colName)
    End Sub
    Public Sub SetSpNumericParamFromRow(ByVal colName As String, ByVal ParamName As String)
        Dim param As OracleParameter
        param = da.SelectCommand.Parameters.Add(ParamName, OracleDbType.Number)
        param.Value = CRUDDataRow(colName)
    End Sub

    Public Sub SetSpStringParamFromRow(ByVal colName As String, ByVal ParamName As String)
        Dim param As OracleParameter
        param = da.SelectCommand.Parameters.Add(ParamName, OracleDbType.VarChar)
        param.Value = CRUDDataRow(colName)
    End Sub

    Public Sub SetSpDateParamFromRow(ByVal colName As String, ByVal ParamName As String)
        Dim param As OracleParameter
        param = da.SelectCommand.Parameters.Add(ParamName, OracleDbType.Date)
        param.Value = CRUDDataRow(colName)
    End Sub

    ''' <summary>
    ''' The value first goes through GetDBDateValue, so Nothing or anything that is not a date
    ''' becomes NULL.
    ''' </summary>
    Public Sub SetSpDateParam(ByVal value As Object, ByVal Paramname As String)

        Dim param As OracleParameter
        param = da.SelectCommand.Parameters.Add(Paramname, OracleDbType.Date)
        param.Value = GetDBDateValue(value)

    End Sub

    ''' <summary>
    ''' The value first goes through GetDBNumericValue, so Nothing or a non-number becomes NULL.
    ''' </summary>
    Public Sub SetSpNumericParam(ByVal value As Object, ByVal ParamName As String)
        Dim param As OracleParameter
        param = da.SelectCommand.Parameters.Add(ParamName, OracleDbType.Number)
        param.Value = GetDBNumericValue(value)
    End Sub


    ''' <summary>
    ''' The value first goes through GetDBStringValue, so Nothing or "" becomes NULL.
    ''' </summary>
    Public Sub SetSpStringParam(ByVal value As Object, ByVal ParamName As String)
        Dim param As OracleParameter
        param = da.SelectCommand.Parameters.Add(ParamName, OracleDbType.VarChar)
        param.Value = GetDBStringValue(value)
    End Sub

    ''' <summary>
    ''' Unlike the positional byte overload, Nothing is not replaced by DBNull here.
    ''' </summary>
    Public Sub SetSpRawParam(ByVal value() As Byte, ByVal ParamName As String)
        Dim param As OracleParameter
        param = da.SelectCommand.Parameters.Add(ParamName, OracleDbType.Raw)
        param.Value = value
    End Sub


    ''' <summary>
    ''' Maps Nothing, and anything that makes CDec throw InvalidCastException, to DBNull; otherwise
    ''' it returns the original object, not the Decimal. Example: "12.5" passes the check and is
    ''' returned as the string "12.5", while "abc" becomes DBNull. Other conversion exceptions, such
    ''' as overflow, propagate.
    ''' </summary>
    Public Function GetDBNumericValue(ByVal in_value As Object) As Object
        If in_value Is Nothing Then
            in_value = DBNull.Value
        Else
            Try
                Dim checkValue As Decimal = CDec(in_value)
            Catch ex As InvalidCastException
                in_value = DBNull.Value
            End Try
        End If
        Return in_value
    End Function
    ''' <summary>
    ''' Nothing and "" become DBNull, and so does a value whose comparison with a string throws
    ''' InvalidCastException; anything else is returned unchanged. OrElse keeps the comparison from
    ''' running on Nothing.
    ''' </summary>
    Public Function GetDBStringValue(ByVal in_value As Object) As Object
        Try
            If (in_value Is Nothing) OrElse (in_value = String.Empty) Then
                in_value = DBNull.Value
            End If
        Catch ex As InvalidCastException
            in_value = DBNull.Value
        End Try
        Return in_value
    End Function
    ''' <summary>
    ''' Same rule as GetDBNumericValue with CDate: "abc" becomes DBNull, while a valid date string
    ''' is returned as the original string.
    ''' </summary>
    Public Function GetDBDateValue(ByVal in_value As Object) As Object
        Try
            If (in_value Is Nothing) Then
                in_value = DBNull.Value
            Else
                Dim checkValue As Date = CDate(in_value)
            End If
        Catch ex As InvalidCastException
            in_value = DBNull.Value
        End Try
        Return in_value
    End Function

    ''' <summary>
    ''' Sends a notification mail with the message, stack trace and SQL text, ignoring any failure
    ''' to send it, then always throws. Codes 1031 and 942 become DBPermissionsException, and codes
    ''' strictly between 20000 and 30000 become DBAppErrorException with the Oracle message (20001
    ''' qualifies, 20000 does not). Any other error is rethrown as the original exception.
    ''' </summary>
    Private Sub HandleOracleException(ByVal ex As OracleException, ByVal cmdSql As String)
        Dim msg As New MailMessage("noreply@shop.example", "admin@shop.example")
        msg.Subject = "Unexpected Error"
        msg.Body = ex.Message & " " & ex.StackTrace & " " & cmdSql
        Try
            Dim client As New SmtpClient("mail.shop.example")
            client.Credentials = New System.Net.NetworkCredential("relayuser", "<SMTP_PASSWORD>")
            client.Send(msg)
        Catch ex1 As Exception
        End Try

        If (ex.Code = 1031) Or (ex.Code = 942) Then
            Throw New DBPermissionsException(cmdSql)
        ElseIf (ex.Code > 20000) And (ex.Code < 30000) Then
            Throw New GalriVik.DBAppErrorException(ex.Message)
        Else
            Throw ex
        End If

    End Sub
    ''' <summary>
    ''' Decides whether a retry path runs: true for code 3114 or when the message contains any of
    ''' the listed texts; every other error counts as an ordinary failure and is not retried.
    ''' </summary>
    Private Shared Function IsOracleConnectionError(ByVal ex As OracleException) As Boolean

        If ex.Code = 3114 OrElse ex.Message.Contains("ORA-03135") OrElse ex.Message.Contains("ORA-12571") _
        OrElse ex.Message.Contains("ORA-03114") OrElse ex.Message.Contains("3011") OrElse ex.Message.Contains("ORA-00028") Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
