' Holds three independent helpers: a generic pair that converts implicitly from a tuple and to its
' outer value, a value type carrying either a result or an exception with several ways to extract
' it, and a tax record with a shared tax calculator. The calculator reads only its arguments,
' never the record's fields, so it needs no instance or set-up first. For code "PA" at 0.06 it
' taxes whole dollars by rate and cents by a bracket table; any other input gets a plain rounded
' percentage.
Imports System.ServiceModel

Public Class Nested(Of TOuter, TInner)

    Public Property OuterValue As TOuter

    Public Property InnerValue As TInner

    Public Sub New(ByVal outer As TOuter, ByVal inner As TInner)

        Me.OuterValue = outer

        Me.InnerValue = inner

    End Sub

    ' Implicit conversions for convenience

    Public Shared Widening Operator CType(ByVal n As Nested(Of TOuter, TInner)) As TOuter

        ' Converting to TOuter keeps only the outer value and drops the inner one.
        Return n.OuterValue

    End Operator

    ''' <summary>
    ''' Lets a tuple such as (a, b) be passed or assigned wherever a Nested is expected, with Item1
    ''' becoming the outer value.
    ''' </summary>
    Public Shared Widening Operator CType(ByVal t As (TOuter, TInner)) As Nested(Of TOuter, TInner)

        Return New Nested(Of TOuter, TInner)(t.Item1, t.Item2)

    End Operator

End Class

Public Structure Result(Of T)

    Private ReadOnly m_Value As T

    Private ReadOnly m_Exception As Exception

    Public Sub New(ByVal value As T, ByVal ex As Exception)

        m_Value = value

        m_Exception = ex

    End Sub

    Public Function Unwrap() As T

        ' Only a non-Nothing exception marks failure, so a default-constructed Result counts as
        ' success holding T's default.
        If m_Exception Is Nothing Then

            Return m_Value

        Else

            Throw m_Exception

        End If

    End Function

    Public Function UnwrapOrDefault() As T

        If m_Exception Is Nothing Then

            Return m_Value

        Else

            ' Nothing here yields T's default: zero for numeric types, Nothing for reference
            ' types.
            Return Nothing

        End If

    End Function

    Public Function UnwrapOrDefault(ByVal defaultValue As T) As T

        If m_Exception Is Nothing Then

            Return m_Value

        Else

            Return defaultValue

        End If

    End Function

    Public Function UnwrapException() As Exception

        Return m_Exception

    End Function

    Public Function UnwrapOrElse(ByVal defaultValue As Func(Of Exception, T)) As T

        If m_Exception Is Nothing Then

            Return m_Value

        Else

            ' The callback receives the stored exception, so the fallback can depend on what
            ' failed.
            Return defaultValue(m_Exception)

        End If

    End Function

    Public Shared Widening Operator CType(ByVal value As T) As Result(Of T)

        Return New Result(Of T)(value, Nothing)

    End Operator

    Public Shared Widening Operator CType(ByVal ex As Exception) As Result(Of T)

        Return New Result(Of T)(Nothing, ex)

    End Operator

End Structure

''' <summary>
''' GetTax is Shared and reads none of the fields below.
''' </summary>
Public Class Tax
    Dim m_Tax_ID As Integer
    Dim m_Tax_Code As String
    Dim m_Desciption As String
    Dim m_Tax_Rate As Decimal
    Dim m_Min_Taxable_NR As Decimal
    Dim m_Taxable_Sales_NR As Decimal
    Public Property Tax_ID As Integer
        Get
            Return m_Tax_ID
        End Get
        Set(value As Integer)
            m_Tax_ID = value
        End Set
    End Property
    Public Property TaxCode As String
        Get
            Return m_Tax_Code
        End Get
        Set(value As String)
            m_Tax_Code = value
        End Set
    End Property
    Public Property Desciption As String
        Get
            Return m_Desciption
        End Get
        Set(value As String)
            m_Desciption = value
        End Set
    End Property
    Public Property Tax_Rate As Decimal
        Get
            Return m_Tax_Rate
        End Get
        Set(value As Decimal)
            m_Tax_Rate = value
        End Set
    End Property
    Public Property Min_Taxable_NR As Decimal
        Get
            Return m_Min_Taxable_NR
        End Get
        Set(value As Decimal)
            m_Min_Taxable_NR = value
        End Set
    End Property
    Public Property Taxable_Sales_NR As Decimal
        Get
            Return m_Taxable_Sales_NR
        End Get
        Set(value As Decimal)
            m_Taxable_Sales_NR = value
        End Set
    End Property
    Public Shared Function GetTax(ByVal TaxableAmount As Decimal,
                                  ByVal taxCode As String, ByVal taxpcnt As Decimal) As Decimal
        Dim Dollars As Decimal
        Dim Change As Decimal
        Dim Tax As Decimal = 0.0

        ' Truncate rounds toward zero, so a negative amount splits into negative dollars and
        ' negative change: -12.40 gives -12 and -0.40.
        Dollars = TaxableAmount
        Dollars = System.Math.Truncate(Dollars)
        Change = TaxableAmount - Dollars

        ' Whole dollars are taxed by rate, and the cents portion adds a fixed amount from the
        ' brackets below.
        If taxCode = "PA" And taxpcnt = 0.06 Then
            If Dollars <> 0 Then
                Tax = System.Math.Round(taxpcnt * Dollars, 2, MidpointRounding.AwayFromZero)
            End If
            ' Change of magnitude 0.10 or less adds nothing, so an amount below 1.11 in magnitude
            ' is taxed zero.
            If Change > 0.1 Or Change < -0.1 Then
                ' Example: 12.40 gives Dollars 12 and Tax 0.72, and Change 0.40 falls in 0.35 to
                ' 0.5, adding 0.03 for 0.75; -12.40 gives -0.75 by the mirrored negative cases.
                Select Case Change

                    Case -0.17D To -0.11D
                        Tax += -0.01
                    Case -0.34D To -0.18D
                        Tax += -0.02
                    Case -0.5D To -0.35D
                        Tax += -0.03
                    Case -0.67D To -0.51D
                        Tax += -0.04
                    Case -0.84D To -0.68D
                        Tax += -0.05
                    Case -0.99D To -0.85D
                        Tax += -0.06
                    Case 0.11D To 0.17D
                        Tax += 0.01
                    Case 0.18D To 0.34D
                        Tax += 0.02
                    Case 0.35D To 0.5D
                        Tax += 0.03
                    Case 0.51D To 0.67D
                        Tax += 0.04
                    Case 0.68D To 0.84D
                        Tax += 0.05
                    Case 0.85D To 0.99D
                        Tax += 0.06
                End Select
            End If
        Else
            ' Any other code or rate applies the percentage to the full amount, rounding half away
            ' from zero: 10.25 at 0.07 is 0.7175, giving 0.72.
            Tax = System.Math.Round(taxpcnt * TaxableAmount, 2, MidpointRounding.AwayFromZero)
        End If
        Return Tax
    End Function


End Class
