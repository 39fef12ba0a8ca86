' Stand-in for Devart.Data.Oracle.OracleDate, OracleNumber and OracleString (the Oracle driver, not
' served here): values that may be null.

''' <summary>
''' A date; a default OracleDate is null.
''' </summary>
Public Structure OracleDate
    Private m_Value As Date
    Private m_HasValue As Boolean

    Public Sub New(ByVal value As Date)
        m_Value = value
        m_HasValue = True
    End Sub

    Public ReadOnly Property IsNull() As Boolean
        Get
            Return Not m_HasValue
        End Get
    End Property

    Public ReadOnly Property Value() As Date
        Get
            Return m_Value
        End Get
    End Property
End Structure

''' <summary>
''' A number read from its text; Nothing or empty text is null.
''' </summary>
Public Structure OracleNumber
    Private m_Value As Decimal
    Private m_HasValue As Boolean

    Public Sub New(ByVal value As Decimal)
        m_Value = value
        m_HasValue = True
    End Sub

    Public Shared Widening Operator CType(ByVal text As String) As OracleNumber
        If String.IsNullOrEmpty(text) Then Return New OracleNumber
        Return New OracleNumber(Decimal.Parse(text, Globalization.NumberStyles.Any))
    End Operator

    Public ReadOnly Property IsNull() As Boolean
        Get
            Return Not m_HasValue
        End Get
    End Property

    Public ReadOnly Property Value() As Decimal
        Get
            Return m_Value
        End Get
    End Property
End Structure

''' <summary>
''' A string; Nothing is null.
''' </summary>
Public Structure OracleString
    Private m_Value As String

    Public Shared Widening Operator CType(ByVal text As String) As OracleString
        Dim s As New OracleString
        s.m_Value = text
        Return s
    End Operator

    Public ReadOnly Property IsNull() As Boolean
        Get
            Return m_Value Is Nothing
        End Get
    End Property

    Public ReadOnly Property Value() As String
        Get
            Return m_Value
        End Get
    End Property
End Structure
