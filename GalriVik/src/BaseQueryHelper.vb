''' <summary>
''' Keeps a set of query parameter collections and a DataQuery, so callers can build up a query
''' before running it. The collections are exposed through read-only properties that return the live
''' objects, not copies, so callers fill them by adding entries directly. GroupBy, OrderBy and
''' Timeout are not stored here; they read and write the current DataQuery. Clear empties everything
''' so one instance can be reused for the next query.
''' </summary>
Public Class BaseQueryHelper
    ''' <summary>
    ''' This class creates each collection once per instance and only empties it, never replaces it.
    ''' References handed out by the read-only properties therefore stay valid across Clear.
    ''' </summary>
    Protected m_params As New Hashtable()
    Protected m_inParams As New ArrayList()
    Protected m_StartsWithParams As New Hashtable()
    Protected m_StartsWithParamsNoUpper As New Hashtable()
    Protected m_ContainsParams As New Hashtable()
    Protected m_DateTruncParams As New Hashtable()
    Protected m_BetweenDateTruncParams As New ArrayList
    Protected m_GreaterThanParams As New Hashtable
    Protected m_IsNullParams As New List(Of String)
    Protected m_OverrideSelectStr As String = String.Empty
    Protected m_EndsWithParams As New Hashtable
    Protected m_EqualsUpper As New Hashtable
    Protected m_LessThanParams As New Hashtable

    Protected m_DateGreaterThanParams As New Hashtable
    Protected m_DateLessThanParmas As New Hashtable

    ''' <summary>
    ''' GroupBy, OrderBy and Timeout go through this object. Assigning a new DataQuery through the
    ''' DataQuery property changes the values those three properties report.
    ''' </summary>
    Protected m_DataQuery As New DataQuery
    Protected m_Timeout As Decimal = -1


    ''' <summary>
    ''' Returns the table itself, so additions made by the caller are what this helper holds.
    ''' </summary>
    Public ReadOnly Property Params() As Hashtable
        Get
            Return m_params
        End Get
    End Property


    Public ReadOnly Property InParams() As ArrayList
        Get
            Return m_inParams
        End Get
    End Property


    Public ReadOnly Property StartsWithParams() As Hashtable
        Get
            Return m_StartsWithParams
        End Get
    End Property

    Public ReadOnly Property EndsWithParams() As Hashtable
        Get
            Return m_EndsWithParams
        End Get
    End Property

    Public ReadOnly Property EqualsUpper() As Hashtable
        Get
            Return m_EqualsUpper
        End Get
    End Property

    Public ReadOnly Property StartsWithParamsNoUpper() As Hashtable
        Get
            Return m_StartsWithParamsNoUpper
        End Get
    End Property


    Public ReadOnly Property ContainsParams() As Hashtable
        Get
            Return m_ContainsParams
        End Get
    End Property


    Public ReadOnly Property DateTruncParams() As Hashtable
        Get
            Return m_DateTruncParams
        End Get
    End Property


    Public ReadOnly Property BetweenDateTruncParams() As ArrayList
        Get
            Return m_BetweenDateTruncParams
        End Get
    End Property


    Public ReadOnly Property GreaterThanParams() As Hashtable
        Get
            Return m_GreaterThanParams
        End Get
    End Property


    Public ReadOnly Property LessThanParams() As Hashtable
        Get
            Return m_LessThanParams
        End Get
    End Property


    Public ReadOnly Property IsNullParams() As List(Of String)
        Get
            Return m_IsNullParams
        End Get
    End Property


    ''' <summary>
    ''' Unlike the collections, this is a plain string; Clear resets it to String.Empty.
    ''' </summary>
    Public Property OverRideSelectStr() As String
        Get
            Return m_OverrideSelectStr
        End Get
        Set(ByVal value As String)
            m_OverrideSelectStr = value
        End Set
    End Property


    Public ReadOnly Property DateGreaterThanParams() As Hashtable
        Get
            Return m_DateGreaterThanParams
        End Get
    End Property


    Public ReadOnly Property DateLessThanParams() As Hashtable
        Get
            Return m_DateLessThanParmas
        End Get
    End Property


    Public Property GroupBy() As String
        Get
            Return m_DataQuery.GroupBy
        End Get
        Set(ByVal value As String)
            m_DataQuery.GroupBy = value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the caller's object, so later changes made through either reference are
    ''' seen by both.
    ''' </summary>
    Public Property DataQuery() As DataQuery
        Get
            Return m_DataQuery
        End Get
        Set(ByVal value As DataQuery)
            m_DataQuery = value
        End Set
    End Property

    Public Property OrderBy() As String
        Get
            Return Me.DataQuery.OrderBy
        End Get
        Set(ByVal value As String)
            Me.DataQuery.OrderBy = value
        End Set
    End Property

    ''' <summary>
    ''' Empties every collection in place and blanks grouping, ordering and criteria on the current
    ''' DataQuery. Its Timeout, MaxRecords and SelectStr keep their values.
    ''' </summary>
    Public Sub Clear()
        m_params.Clear()
        m_inParams.Clear()
        m_StartsWithParams.Clear()
        m_StartsWithParamsNoUpper.Clear()
        m_ContainsParams.Clear()
        m_DateTruncParams.Clear()
        m_BetweenDateTruncParams.Clear()
        m_GreaterThanParams.Clear()
        m_IsNullParams.Clear()
        m_OverrideSelectStr = String.Empty
        m_EndsWithParams.Clear()
        m_EqualsUpper.Clear()
        m_LessThanParams.Clear()
        m_DateGreaterThanParams.Clear()
        m_DateLessThanParmas.Clear()
        Me.DataQuery.GroupBy = String.Empty
        Me.DataQuery.OrderBy = String.Empty
        ' Empties the criteria list object itself, so any other DataQuery given the same list sees
        ' it emptied too.
        Me.DataQuery.Criteria.Clear()
    End Sub

    ''' <summary>
    ''' Reads and writes the DataQuery's timeout, which starts at -1.
    ''' </summary>
    Public Property Timeout() As Integer
        Get
            Return m_DataQuery.Timeout
        End Get
        Set(ByVal value As Integer)
            m_DataQuery.Timeout = value
        End Set
    End Property
End Class
