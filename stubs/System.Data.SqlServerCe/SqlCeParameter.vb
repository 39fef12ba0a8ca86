' Stand-in for System.Data.SqlServerCe.SqlCeParameter and SqlCeParameterCollection (SQL Server
' Compact, not served here). Parameters are handed on to SQLite under their names.

''' <summary>
''' One named parameter of an SqlCeCommand.
''' </summary>
Public Class SqlCeParameter
    Inherits DbParameter

    Private m_Name As String = ""
    Private m_Value As Object
    Private m_Direction As ParameterDirection = ParameterDirection.Input
    Private m_Size As Integer
    Private m_Type As SqlDbType
    Private m_Typed As Boolean = False
    Private m_SourceColumn As String = ""
    Private m_SourceVersion As DataRowVersion = DataRowVersion.Current

#Region "Constructors"
    Public Sub New()
    End Sub

    Public Sub New(ByVal name As String, ByVal value As Object)
        m_Name = name
        m_Value = value
    End Sub

    Public Sub New(ByVal name As String, ByVal type As SqlDbType)
        m_Name = name
        SqlDbType = type
    End Sub
#End Region

    Public Property SqlDbType() As SqlDbType
        Get
            Return m_Type
        End Get
        Set(ByVal value As SqlDbType)
            m_Type = value
            m_Typed = True
        End Set
    End Property

    ''' <summary>
    ''' The DbType the parameter's SqlDbType stands for; Object (type taken from the value) when
    ''' no type was set.
    ''' </summary>
    Public Overrides Property DbType() As DbType
        Get
            If Not m_Typed Then Return DbType.Object
            Select Case m_Type
                Case SqlDbType.NVarChar, SqlDbType.NChar, SqlDbType.NText : Return DbType.String
                Case SqlDbType.Int : Return DbType.Int32
                Case SqlDbType.BigInt : Return DbType.Int64
                Case SqlDbType.Decimal : Return DbType.Decimal
                Case SqlDbType.DateTime : Return DbType.DateTime
                Case Else : Return DbType.Object
            End Select
        End Get
        Set(ByVal value As DbType)
            ' Only these five DbTypes set a type here. Any other, such as Boolean or Guid, leaves
            ' the parameter untyped in this stub, so it is read back as Object. SQL Server Compact
            ' instead maps such DbTypes to its own types, for example Bit and UniqueIdentifier.
            Select Case value
                Case DbType.String : SqlDbType = SqlDbType.NVarChar
                Case DbType.Int32 : SqlDbType = SqlDbType.Int
                Case DbType.Int64 : SqlDbType = SqlDbType.BigInt
                Case DbType.Decimal : SqlDbType = SqlDbType.Decimal
                Case DbType.DateTime : SqlDbType = SqlDbType.DateTime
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
    ''' The SQLite parameter carrying this one's name, type and value.
    ''' </summary>
    Friend Function ToSQLite() As SQLiteParameter
        Dim p As New SQLiteParameter(m_Name, DbType)
        p.Value = If(m_Value, DBNull.Value)
        Return p
    End Function
End Class

''' <summary>
''' The parameters of one SqlCeCommand, found by position or by name.
''' </summary>
Public Class SqlCeParameterCollection
    Inherits DbParameterCollection

    Private m_List As New List(Of SqlCeParameter)

    Public Overloads Function Add(ByVal param As SqlCeParameter) As SqlCeParameter
        m_List.Add(param)
        Return param
    End Function

    Default Public Shadows Property Item(ByVal index As Integer) As SqlCeParameter
        Get
            Return m_List(index)
        End Get
        Set(ByVal value As SqlCeParameter)
            m_List(index) = value
        End Set
    End Property

    Default Public Shadows Property Item(ByVal name As String) As SqlCeParameter
        Get
            Return m_List(IndexOf(name))
        End Get
        Set(ByVal value As SqlCeParameter)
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
        m_List.Add(CType(value, SqlCeParameter))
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
        Return m_List.Contains(TryCast(value, SqlCeParameter))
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
        Return m_List.IndexOf(TryCast(value, SqlCeParameter))
    End Function

    ''' <summary>
    ''' Names match without regard to case.
    ''' </summary>
    Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
        Return m_List.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
        m_List.Insert(index, CType(value, SqlCeParameter))
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        m_List.Remove(CType(value, SqlCeParameter))
    End Sub

    Public Overrides Sub RemoveAt(ByVal index As Integer)
        m_List.RemoveAt(index)
    End Sub

    Public Overrides Sub RemoveAt(ByVal parameterName As String)
        m_List.RemoveAt(IndexOf(parameterName))
    End Sub

    Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
        m_List(index) = CType(value, SqlCeParameter)
    End Sub

    Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
        m_List(IndexOf(parameterName)) = CType(value, SqlCeParameter)
    End Sub
End Class
