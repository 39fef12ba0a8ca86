' Wraps a number read from the database as a Decimal together with an explicit null flag. Nothing
' or DBNull sets IsNull, and any other value is parsed from its text through OracleNumber.
' ToString gives "" for a null number.
Imports Devart.Data.Oracle

Public Class DbNumber
    Private m_Number As Decimal
    Private m_IsNull As Boolean = False

    Public Sub New(ByVal DbValue As Object)
        If DbValue Is Nothing OrElse DbValue Is DBNull.Value Then
            Me.IsNull = True
        Else
            ' The String is turned into an OracleNumber by the provider's conversion, so the value
            ' travels as text. For example, 12.5 passes as "12.5".
            Dim NumberVal As OracleNumber = DbValue.ToString
            If NumberVal.IsNull Then
                Me.IsNull = True
            Else
                Me.Value = NumberVal.Value
            End If
        End If
    End Sub

    Public Property Value() As Decimal
        Get
            Return m_Number
        End Get
        Set(ByVal value As Decimal)
            m_Number = value
        End Set
    End Property

    Public Property IsNull() As Boolean
        Get
            Return m_IsNull
        End Get
        Set(ByVal value As Boolean)
            m_IsNull = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Dim result As String = ""
        If IsNull = False Then
            Try
                result = Value.ToString
            Catch ex As InvalidCastException

            End Try
        End If
        Return result
    End Function

    Public Function ToInt() As Integer
        ' Convert.ToInt32 rounds halves to even, so 2.5 gives 2 and 3.5 gives 4. Values outside
        ' the Int32 range throw OverflowException.
        Return Convert.ToInt32(Value)
    End Function
End Class
