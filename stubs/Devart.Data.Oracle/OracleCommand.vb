' Stand-in for Devart.Data.Oracle.OracleCommand, OracleDataReader and OracleDataAdapter (the Oracle
' driver, not served here). The SQL text (its Oracle forms put in SQLite's) and parameters are run
' on the SQLite database of the command's connection; SQLite errors come out as OracleException.

''' <summary>
''' A command on an OracleConnection. A StoredProcedure command runs "select name(inputs...)" and
''' puts the result into its ReturnValue parameter.
''' </summary>
Public Class OracleCommand
    Inherits DbCommand

    Private m_Text As String = ""
    Private m_Type As CommandType = CommandType.Text
    Private m_Timeout As Integer = 30
    Private m_Conn As OracleConnection
    Private m_Trans As OracleTransaction
    Private m_Params As New OracleParameterCollection
    Private m_Inner As New SQLiteCommand

#Region "Constructors"
    Public Sub New()
    End Sub

    Public Sub New(ByVal commandText As String, ByVal conn As OracleConnection)
        m_Text = commandText
        m_Conn = conn
    End Sub
#End Region

#Region "Properties"
    Public Overrides Property CommandText() As String
        Get
            Return m_Text
        End Get
        Set(ByVal value As String)
            m_Text = value
        End Set
    End Property

    Public Overrides Property CommandTimeout() As Integer
        Get
            Return m_Timeout
        End Get
        Set(ByVal value As Integer)
            m_Timeout = value
        End Set
    End Property

    Public Overrides Property CommandType() As CommandType
        Get
            Return m_Type
        End Get
        Set(ByVal value As CommandType)
            m_Type = value
        End Set
    End Property

    Public Shadows Property Connection() As OracleConnection
        Get
            Return m_Conn
        End Get
        Set(ByVal value As OracleConnection)
            m_Conn = value
        End Set
    End Property

    Protected Overrides Property DbConnection() As DbConnection
        Get
            Return m_Conn
        End Get
        Set(ByVal value As DbConnection)
            m_Conn = CType(value, OracleConnection)
        End Set
    End Property

    Public Shadows Property Transaction() As OracleTransaction
        Get
            Return m_Trans
        End Get
        Set(ByVal value As OracleTransaction)
            m_Trans = value
        End Set
    End Property

    Protected Overrides Property DbTransaction() As DbTransaction
        Get
            Return m_Trans
        End Get
        Set(ByVal value As DbTransaction)
            m_Trans = CType(value, OracleTransaction)
        End Set
    End Property

    Public Shadows ReadOnly Property Parameters() As OracleParameterCollection
        Get
            Return m_Params
        End Get
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
        Get
            Return m_Params
        End Get
    End Property

    Public Overrides Property DesignTimeVisible() As Boolean

    Public Overrides Property UpdatedRowSource() As UpdateRowSource
#End Region

#Region "Execution"
    ''' <summary>
    ''' Sets up the SQLite command with this command's connection, transaction, text and input
    ''' parameters.
    ''' </summary>
    Private Function Prepared() As SQLiteCommand
        Dim inputs As New List(Of String)
        m_Inner.Parameters.Clear()
        For Each p As OracleParameter In m_Params
            If p.Direction = ParameterDirection.Input OrElse p.Direction = ParameterDirection.InputOutput Then
                m_Inner.Parameters.Add(p.ToSQLite())
                inputs.Add(p.SqlName)
            End If
        Next
        m_Inner.Connection = m_Conn.Inner
        m_Inner.Transaction = If(m_Trans Is Nothing, Nothing, m_Trans.Inner)
        m_Inner.CommandTimeout = m_Timeout
        If m_Type = CommandType.StoredProcedure Then
            ' A stored procedure is called as a scalar select of a function of that name, with the
            ' input parameters in collection order. Output parameters are neither passed nor
            ' filled afterwards, and only a ReturnValue parameter gets the result. The real driver
            ' runs the procedure on Oracle and fills its Output parameters.
            m_Inner.CommandText = "select " & m_Text & "(" & String.Join(", ", inputs) & ")"
        Else
            m_Inner.CommandText = Translated()
        End If
        Return m_Inner
    End Function

    ''' <summary>
    ''' The text in SQLite's forms: "select name.nextval from dual" steps the name's counter (from
    ''' 1) kept in the table ora_sequences; to_date(...) + n becomes add_days(to_date(...), n); a
    ''' closing "where rownum &lt; n" becomes a limit.
    ''' </summary>
    Private Function Translated() As String
        ' Sequences live in the ora_sequences table, starting at 1 and stepping by 1 on each call,
        ' whatever the sequence was created with in Oracle. A name seen for the first time gives 1
        ' and the next call gives 2.
        Dim m As Match = Regex.Match(m_Text, "^\s*select\s+([\w$#.]+)\.nextval\s+from\s+dual\s*$", RegexOptions.IgnoreCase)
        If m.Success Then
            m_Inner.Parameters.AddWithValue("@ora_seq", m.Groups(1).Value.ToUpper)
            Return "create table if not exists ora_sequences (name text primary key, value integer not null); " &
                "insert into ora_sequences values (@ora_seq, 1) on conflict (name) do update set value = value + 1 returning value"
        End If
        ' Only a date written directly as to_date(...) followed by + or - and a number becomes
        ' add_days. For example, to_date(x) - 0.5 gives add_days(to_date(x), -0.5). Oracle adds
        ' days to any date expression.
        Dim sql As String = Regex.Replace(m_Text, "\b(to_date\((?>[^()]+|\((?<d>)|\)(?<-d>))*(?(d)(?!))\))\s*([+-])\s*(\d*\.?\d+)", "add_days($1, $2$3)", RegexOptions.IgnoreCase)
        m = Regex.Match(sql, "\s+where\s+rownum\s*(<=?)\s*(\d+)\s*$", RegexOptions.IgnoreCase)
        ' Only a rownum test that ends the text is handled, and it becomes a limit: rownum < 5
        ' gives limit 4, and rownum <= 5 gives limit 5. Oracle accepts rownum anywhere in a
        ' condition.
        If m.Success Then sql = sql.Substring(0, m.Index) & " limit " & (CInt(m.Groups(2).Value) - If(m.Groups(1).Value = "<", 1, 0))
        Return sql
    End Function

    Private Function ReturnParam() As OracleParameter
        For Each p As OracleParameter In m_Params
            If p.Direction = ParameterDirection.ReturnValue Then Return p
        Next
        Return Nothing
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        Try
            If m_Type = CommandType.StoredProcedure Then
                Dim result As Object = Prepared().ExecuteScalar()
                If ReturnParam() IsNot Nothing Then ReturnParam().Value = result
                Return -1
            End If
            Return Prepared().ExecuteNonQuery()
        Catch ex As SQLiteException
            Throw New OracleException(ex)
        End Try
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Try
            Return Prepared().ExecuteScalar()
        Catch ex As SQLiteException
            Throw New OracleException(ex)
        End Try
    End Function

    Public Shadows Function ExecuteReader() As OracleDataReader
        Return CType(ExecuteDbDataReader(CommandBehavior.Default), OracleDataReader)
    End Function

    Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
        Try
            Return New OracleDataReader(Prepared().ExecuteReader(behavior))
        Catch ex As SQLiteException
            Throw New OracleException(ex)
        End Try
    End Function

    Public Overrides Sub Cancel()
        m_Inner.Cancel()
    End Sub

    ''' <summary>
    ''' Does nothing in this stub, whereas the real driver prepares the statement.
    ''' </summary>
    Public Overrides Sub Prepare()
    End Sub

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New OracleParameter
    End Function
#End Region
End Class

''' <summary>
''' Reads the rows of a command through the SQLite reader.
''' </summary>
Public Class OracleDataReader
    Inherits DbDataReader

    Private m_r As DbDataReader

    Friend Sub New(ByVal reader As DbDataReader)
        m_r = reader
    End Sub

    Public Overrides ReadOnly Property Depth() As Integer
        Get
            Return m_r.Depth
        End Get
    End Property

    Public Overrides ReadOnly Property FieldCount() As Integer
        Get
            Return m_r.FieldCount
        End Get
    End Property

    Public Overrides ReadOnly Property HasRows() As Boolean
        Get
            Return m_r.HasRows
        End Get
    End Property

    Public Overrides ReadOnly Property IsClosed() As Boolean
        Get
            Return m_r.IsClosed
        End Get
    End Property

    Public Overrides ReadOnly Property RecordsAffected() As Integer
        Get
            Return m_r.RecordsAffected
        End Get
    End Property

    Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
        Get
            Return m_r(ordinal)
        End Get
    End Property

    Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return m_r(name)
        End Get
    End Property

    Public Overrides Sub Close()
        m_r.Close()
    End Sub

    Public Overrides Function Read() As Boolean
        Return m_r.Read()
    End Function

    Public Overrides Function NextResult() As Boolean
        Return m_r.NextResult()
    End Function

    Public Overrides Function GetSchemaTable() As DataTable
        Return m_r.GetSchemaTable()
    End Function

    Public Overrides Function GetEnumerator() As IEnumerator
        Return New DbEnumerator(Me)
    End Function

    Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
        Return m_r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
    End Function

    Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
        Return m_r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
    End Function

    Public Overrides Function GetValues(ByVal values() As Object) As Integer
        Return m_r.GetValues(values)
    End Function

    Public Overrides Function GetOrdinal(ByVal name As String) As Integer
        Return m_r.GetOrdinal(name)
    End Function

    Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
        Return m_r.GetBoolean(ordinal)
    End Function

    Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
        Return m_r.GetByte(ordinal)
    End Function

    Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
        Return m_r.GetChar(ordinal)
    End Function

    Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
        Return m_r.GetDataTypeName(ordinal)
    End Function

    Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
        Return m_r.GetDateTime(ordinal)
    End Function

    Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
        Return m_r.GetDecimal(ordinal)
    End Function

    Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
        Return m_r.GetDouble(ordinal)
    End Function

    Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
        Return m_r.GetFieldType(ordinal)
    End Function

    Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
        Return m_r.GetFloat(ordinal)
    End Function

    Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
        Return m_r.GetGuid(ordinal)
    End Function

    Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
        Return m_r.GetInt16(ordinal)
    End Function

    Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
        Return m_r.GetInt32(ordinal)
    End Function

    Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
        Return m_r.GetInt64(ordinal)
    End Function

    Public Overrides Function GetName(ByVal ordinal As Integer) As String
        Return m_r.GetName(ordinal)
    End Function

    Public Overrides Function GetString(ByVal ordinal As Integer) As String
        Return m_r.GetString(ordinal)
    End Function

    Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
        Return m_r.GetValue(ordinal)
    End Function

    Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
        Return m_r.IsDBNull(ordinal)
    End Function
End Class

''' <summary>
''' Fills DataSets and DataTables through its SelectCommand.
''' </summary>
Public Class OracleDataAdapter
    Inherits DbDataAdapter

    Public Sub New()
    End Sub

    Public Sub New(ByVal commandText As String, ByVal conn As OracleConnection)
        SelectCommand = New OracleCommand(commandText, conn)
    End Sub

    Public Shadows Property SelectCommand() As OracleCommand
        Get
            Return CType(MyBase.SelectCommand, OracleCommand)
        End Get
        Set(ByVal value As OracleCommand)
            MyBase.SelectCommand = value
        End Set
    End Property
End Class
