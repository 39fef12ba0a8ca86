' Stand-in for Devart.Data.Oracle.OracleParameter, OracleParameterCollection and OracleDbType (the
' Oracle driver, not served here). Parameters are handed on to SQLite under their names, with ":"
' put before a name that has no prefix.

''' <summary>
''' The column types callers name. Numbered members carry the numbers callers cast.
''' </summary>
Public Enum OracleDbType
    [Date] = 8
    [Integer] = 11
    Number = 19
    VarChar = 28
    Int64 = 33
    Ref = 34
    Raw = 35
End Enum

''' <summary>
''' One named parameter of an OracleCommand.
''' </summary>
Public Class OracleParameter
    Inherits DbParameter

    Private m_Name As String = ""
    Private m_Value As Object
    Private m_Direction As ParameterDirection = ParameterDirection.Input
    Private m_Size As Integer
    Private m_Type As OracleDbType
    Private m_Typed As Boolean = False
    Private m_SourceColumn As String = ""
    Private m_SourceVersion As DataRowVersion = DataRowVersion.Current

#Region "Constructors"
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Callers name parameters by text or by number; a number becomes its text.
    ''' </summary>
    Public Sub New(ByVal name As Object, ByVal value As Object)
        m_Name = CStr(name)
        m_Value = value
    End Sub

    Public Sub New(ByVal name As Object, ByVal type As OracleDbType)
        m_Name = CStr(name)
        OracleDbType = type
    End Sub

    Public Sub New(ByVal name As Object, ByVal type As OracleDbType, ByVal direction As ParameterDirection)
        Me.New(name, type)
        m_Direction = direction
    End Sub
#End Region

    Public Property OracleDbType() As OracleDbType
        Get
            Return m_Type
        End Get
        Set(ByVal value As OracleDbType)
            m_Type = value
            m_Typed = True
        End Set
    End Property

    ''' <summary>
    ''' The DbType the parameter's OracleDbType stands for; Object (type taken from the value)
    ''' when no type was set.
    ''' </summary>
    Public Overrides Property DbType() As DbType
        Get
            If Not m_Typed Then Return DbType.Object
            Select Case m_Type
                Case OracleDbType.Date : Return DbType.DateTime
                Case OracleDbType.Integer : Return DbType.Int32
                Case OracleDbType.Number : Return DbType.Decimal
                Case OracleDbType.VarChar : Return DbType.String
                Case OracleDbType.Int64 : Return DbType.Int64
                Case Else : Return DbType.Object
            End Select
        End Get
        Set(ByVal value As DbType)
            Select Case value
                Case DbType.Date, DbType.DateTime : OracleDbType = OracleDbType.Date
                Case DbType.Int32, DbType.Int16 : OracleDbType = OracleDbType.Integer
                Case DbType.Int64 : OracleDbType = OracleDbType.Int64
                Case DbType.Decimal, DbType.Double : OracleDbType = OracleDbType.Number
                Case DbType.String, DbType.AnsiString : OracleDbType = OracleDbType.VarChar
                Case Else : m_Typed = False
            End Select
        End Set
    End Property

    Public Overrides Sub ResetDbType()
        m_Typed = False
    End Sub

    Public Overrides Property Direction() As ParameterDirection
        Get
            Return m_Direction
        End Get
        Set(ByVal value As ParameterDirection)
            m_Direction = value
        End Set
    End Property

    Public Overrides Property IsNullable() As Boolean

    Public Overrides Property ParameterName() As String
        Get
            Return m_Name
        End Get
        Set(ByVal value As String)
            m_Name = value
        End Set
    End Property

    Public Overrides Property Size() As Integer
        Get
            Return m_Size
        End Get
        Set(ByVal value As Integer)
            m_Size = value
        End Set
    End Property

    Public Overrides Property SourceColumn() As String
        Get
            Return m_SourceColumn
        End Get
        Set(ByVal value As String)
            m_SourceColumn = value
        End Set
    End Property

    Public Overrides Property SourceColumnNullMapping() As Boolean

    Public Overrides Property SourceVersion() As DataRowVersion
        Get
            Return m_SourceVersion
        End Get
        Set(ByVal value As DataRowVersion)
            m_SourceVersion = value
        End Set
    End Property

    Public Overrides Property Value() As Object
        Get
            Return m_Value
        End Get
        Set(ByVal value As Object)
            m_Value = value
        End Set
    End Property

    ''' <summary>
    ''' The name as written in SQL text: ":" goes before a name without a prefix.
    ''' </summary>
    Friend ReadOnly Property SqlName() As String
        Get
            If m_Name <> "" AndAlso ":@$".IndexOf(m_Name(0)) < 0 Then Return ":" & m_Name
            Return m_Name
        End Get
    End Property

    ''' <summary>
    ''' The SQLite parameter carrying this one's name, type and value.
    ''' </summary>
    Friend Function ToSQLite() As SQLiteParameter
        ' Only the name, type and value reach SQLite here: Direction and Size are kept but never
        ' passed on, so an output or return parameter gets no value back in this stub, unlike the
        ' Devart driver, which fills such parameters when the command runs.
        Dim p As New SQLiteParameter(SqlName, DbType)
        p.Value = If(m_Value, DBNull.Value)
        Return p
    End Function
End Class

''' <summary>
''' The parameters of one OracleCommand, found by position or by name.
''' </summary>
Public Class OracleParameterCollection
    Inherits DbParameterCollection

    Private m_List As New List(Of OracleParameter)

    Public Overloads Function Add(ByVal param As OracleParameter) As OracleParameter
        m_List.Add(param)
        Return param
    End Function

    Public Overloads Function Add(ByVal name As String, ByVal type As OracleDbType) As OracleParameter
        Return Add(New OracleParameter(name, type))
    End Function

    Default Public Shadows Property Item(ByVal index As Integer) As OracleParameter
        Get
            Return m_List(index)
        End Get
        Set(ByVal value As OracleParameter)
            m_List(index) = value
        End Set
    End Property

    Default Public Shadows Property Item(ByVal name As String) As OracleParameter
        Get
            Return m_List(IndexOf(name))
        End Get
        Set(ByVal value As OracleParameter)
            m_List(IndexOf(name)) = value
        End Set
    End Property

    Public Overrides ReadOnly Property Count() As Integer
        Get
            Return m_List.Count
        End Get
    End Property

    Public Overrides ReadOnly Property SyncRoot() As Object
        Get
            Return m_List
        End Get
    End Property

    Public Overrides Function Add(ByVal value As Object) As Integer
        m_List.Add(CType(value, OracleParameter))
        Return m_List.Count - 1
    End Function

    Public Overrides Sub AddRange(ByVal values As Array)
        For Each v As Object In values
            Add(v)
        Next
    End Sub

    Public Overrides Sub Clear()
        m_List.Clear()
    End Sub

    Public Overrides Function Contains(ByVal value As Object) As Boolean
        Return m_List.Contains(TryCast(value, OracleParameter))
    End Function

    Public Overrides Function Contains(ByVal value As String) As Boolean
        Return IndexOf(value) >= 0
    End Function

    Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
        CType(m_List, ICollection).CopyTo(array, index)
    End Sub

    Public Overrides Function GetEnumerator() As IEnumerator
        Return m_List.GetEnumerator()
    End Function

    Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
        Return m_List(index)
    End Function

    Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
        Return m_List(IndexOf(parameterName))
    End Function

    Public Overrides Function IndexOf(ByVal value As Object) As Integer
        Return m_List.IndexOf(TryCast(value, OracleParameter))
    End Function

    ''' <summary>
    ''' Names match without regard to case or a leading ":".
    ''' </summary>
    Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
        Return m_List.FindIndex(Function(p) String.Equals(p.SqlName, New OracleParameter(parameterName, Nothing).SqlName, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
        m_List.Insert(index, CType(value, OracleParameter))
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        m_List.Remove(CType(value, OracleParameter))
    End Sub

    Public Overrides Sub RemoveAt(ByVal index As Integer)
        m_List.RemoveAt(index)
    End Sub

    Public Overrides Sub RemoveAt(ByVal parameterName As String)
        m_List.RemoveAt(IndexOf(parameterName))
    End Sub

    Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
        m_List(index) = CType(value, OracleParameter)
    End Sub

    Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
        m_List(IndexOf(parameterName)) = CType(value, OracleParameter)
    End Sub
End Class
