' Derives the pricing figures for a cost change from current and new price and cost members:
' margins, gross profit dollars, selling and base price changes, per-unit base profits and case
' costs. The read-only properties compute their values on every read and hold no state of their
' own. Each "Change" or "Diff" property subtracts a current figure from its new counterpart built
' by a sibling property. Missing or zero inputs mostly yield 0 or fall back to a current figure
' instead of raising an error. Several figures are returned as Object, so the arithmetic on them
' is late-bound.
Imports GalriVik

Partial Public Class CostChange
    Inherits BaseBizDataObject

#Region "Member Variables"

#End Region


#Region "Properties"

    Public ReadOnly Property NewMargin As Decimal
        Get
            ' Any exception raised while evaluating the tiers makes the new margin 0 instead of
            ' propagating.
            Try
                ' A zero price falls through to the next tier, as does a break-even in the later
                ' two; a new price at the new total cost gives 0. New price with new cost comes first,
                ' then current price with new cost, then new price with current cost. Example:
                ' NewPrice 10 and NewTotalCost 7 give 0.3.
                If NewCost.HasValue AndAlso NewPrice.HasValue AndAlso NewPrice <> 0 Then
                    Return ((NewPrice - NewTotalCost) / NewPrice).Value
                ElseIf NewCost.HasValue AndAlso Amnt_NR.HasValue AndAlso Amnt_NR <> 0 AndAlso (Amnt_NR - NewTotalCost) <> 0 Then
                    Return ((Amnt_NR - NewTotalCost) / Amnt_NR).Value
                ElseIf NewPrice.HasValue AndAlso NewPrice <> 0 AndAlso (NewPrice - TotalCost) <> 0 Then
                    Return ((NewPrice - TotalCost) / NewPrice).Value
                Else
                    ' With no usable new figures the margin is unchanged, so MarginChange becomes
                    ' 0.
                    Return CurrentMargin
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property MarginChange As Decimal
        Get
            Return NewMargin - CurrentMargin
        End Get
    End Property

    Public ReadOnly Property TotalCostDiff As Decimal
        Get
            ' A missing or zero new cost counts as no cost change, so the result is 0 whatever
            ' NewTotalCost holds.
            If NewCost.HasValue AndAlso NewCost <> 0 Then
                Return NewTotalCost - TotalCost
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' A missing current price counts as 0, so the profit is minus the total cost. Example: Amnt_NR
    ''' 10 and TotalCost 7 give 3.
    ''' </summary>
    Public ReadOnly Property GrossProfitDollars As Object
        Get
            If Amnt_NR.HasValue Then
                Return Amnt_NR - TotalCost
            Else
                Return 0 - TotalCost
            End If
        End Get
    End Property

    Public ReadOnly Property NewGrossProfitDollars As Object
        Get
            Dim priceValue As Decimal = 0
            Dim costValue As Decimal = 0

            ' A new price wins only when it is set and nonzero. Otherwise the current price is
            ' used, and the price is 0 if neither is set.
            If NewPrice.HasValue AndAlso NewPrice <> 0 Then
                priceValue = NewPrice.Value
            ElseIf Amnt_NR.HasValue Then
                priceValue = Amnt_NR.Value
            End If

            ' A zero new total cost is read as no new cost, so the current total cost is used.
            ' Example: NewPrice unset, Amnt_NR 10 and NewTotalCost 8 give 2.
            If NewTotalCost <> 0 Then
                costValue = NewTotalCost
            Else
                costValue = TotalCost
            End If

            Return priceValue - costValue
        End Get
    End Property

    Public ReadOnly Property GrossProfitDollarsChange As Decimal
        Get
            ' Both operands are Object, so the subtraction is late-bound before CDec. Example: new
            ' 2 and current 3 give -1.
            Return CDec(NewGrossProfitDollars - GrossProfitDollars)
        End Get
    End Property

    Public ReadOnly Property SellingPriceChangeDollars As Decimal
        Get
            ' When the current price is missing, the whole new price is reported as the change. A
            ' NewPrice of 0 reaches the second branch and returns 0.
            If NewPrice.HasValue AndAlso NewPrice <> 0 AndAlso Amnt_NR.HasValue Then
                Return (NewPrice - Amnt_NR).Value
            ElseIf NewPrice.HasValue Then
                Return NewPrice.Value
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property SellingPriceChangePercent As Decimal
        Get
            ' The percent is a fraction of the current price. Example: NewPrice 11 and Amnt_NR 10
            ' give 1 / 10 = 0.1.
            If SellingPriceChangeDollars <> 0 AndAlso Amnt_NR.HasValue AndAlso Amnt_NR <> 0 Then
                Return (SellingPriceChangeDollars / Amnt_NR).Value
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property BaseGrossProfitDollars As Decimal
        Get
            ' Base figures are per unit: total cost is divided by case quantity. Example:
            ' Base_Price_Nr 2, TotalCost 12 and Case_Qty_NR 12 give 1. A zero total cost gives 0
            ' rather than the full base price.
            If Base_Price_Nr.HasValue AndAlso Case_Qty_NR.HasValue AndAlso TotalCost <> 0 AndAlso Case_Qty_NR <> 0 Then
                Return (Base_Price_Nr - (TotalCost / Case_Qty_NR)).Value
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property BaseNewGrossProfitDollars As Decimal
        Get
            Dim basePrice As Decimal = 0
            Dim costValue As Decimal = 0

            ' Here a NewBasePrice of 0 is still used, unlike the nonzero check on the case-level
            ' new price.
            If NewBasePrice.HasValue Then
                basePrice = NewBasePrice.Value
            ElseIf Base_Price_Nr.HasValue Then
                basePrice = Base_Price_Nr.Value
            End If

            ' Any NewCost value selects NewTotalCost, even when that total is 0. A zero total then
            ' makes the result 0.
            If NewCost.HasValue Then
                costValue = NewTotalCost
            Else
                costValue = TotalCost
            End If

            If Case_Qty_NR.HasValue AndAlso costValue <> 0 AndAlso Case_Qty_NR <> 0 Then
                Return (basePrice - (costValue / Case_Qty_NR)).Value
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property BaseGrossProfitDollarChange As Decimal
        Get
            Return BaseNewGrossProfitDollars - BaseGrossProfitDollars
        End Get
    End Property

    Public ReadOnly Property BaseMargin As Decimal
        Get
            ' Example: per-unit profit 1 on base price 2 gives 0.5. A zero profit gives 0.
            If BaseGrossProfitDollars <> 0 AndAlso Base_Price_Nr.HasValue AndAlso Base_Price_Nr <> 0 Then
                Return (BaseGrossProfitDollars / Base_Price_Nr).Value
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property BaseNewMargin As Decimal
        Get
            ' The new base price is the preferred divisor. The current base price is used when the
            ' new one is missing or 0.
            If BaseNewGrossProfitDollars <> 0 AndAlso NewBasePrice.HasValue AndAlso NewBasePrice <> 0 Then
                Return (BaseNewGrossProfitDollars / NewBasePrice).Value
            ElseIf BaseNewGrossProfitDollars <> 0 AndAlso Base_Price_Nr.HasValue AndAlso Base_Price_Nr <> 0 Then
                Return (BaseNewGrossProfitDollars / Base_Price_Nr).Value
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property BaseMarginChange As Decimal
        Get
            ' A zero new margin yields 0 rather than minus BaseMargin.
            If BaseNewMargin <> 0 Then
                Return BaseNewMargin - BaseMargin
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property BasePriceChangeDollars As Object
        Get
            If NewBasePrice.HasValue AndAlso NewBasePrice <> 0 AndAlso Base_Price_Nr.HasValue Then
                Return NewBasePrice - Base_Price_Nr
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property BasePriceChangePcnt As Object
        Get
            ' BasePriceChangeDollars is Object, so both the comparison and the division are
            ' late-bound.
            If BasePriceChangeDollars <> 0 AndAlso Base_Price_Nr.HasValue AndAlso Base_Price_Nr <> 0 Then
                Return BasePriceChangeDollars / Base_Price_Nr
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' NewCost holds a per-unit cost, which this property scales by Order_Qty_NR and the setter
    ''' divides back. Example: with Order_Qty_NR 12, setting 24 stores 2 and reading returns 24.
    ''' Without a nonzero quantity the value passes through unscaled.
    ''' </summary>
    Public Property NewCaseCost_NR As Decimal?
        Get
            If Order_Qty_NR.HasValue AndAlso Order_Qty_NR <> 0 Then
                Return NewCost * Order_Qty_NR
            Else
                Return NewCost
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Order_Qty_NR.HasValue AndAlso Order_Qty_NR <> 0 Then
                NewCost = value / Order_Qty_NR
            Else
                NewCost = value
            End If
        End Set
    End Property

    Public ReadOnly Property CaseCost As Decimal?
        Get
            ' Unlike NewCaseCost_NR, an Order_Qty_NR of 0 gives a case cost of 0 here. A missing
            ' Cost gives 0, not Nothing.
            If Order_Qty_NR.HasValue AndAlso Cost.HasValue Then
                Return Order_Qty_NR * Cost
            ElseIf Cost.HasValue Then
                Return Cost
            Else
                Return 0
            End If
        End Get
    End Property

    Public Property CustomerGroupPrices As Dictionary(Of Int32, Decimal)
        Get
            Return m_CustomerGroupPrices
        End Get
        Set(ByVal value As Dictionary(Of Integer, Decimal))
            m_CustomerGroupPrices = value
        End Set
    End Property
#End Region

#Region "Methods"

    Public Sub New()
        ' Every new instance runs LoadNew before any of these properties can be read.
        LoadNew()
    End Sub

#End Region

End Class
