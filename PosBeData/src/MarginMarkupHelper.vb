' Turns a cost and a percentage into a target price, using margin or markup according to the
' DefaultPriceCalc setting. Both functions test the same setting, so the caption and the computed
' value always match.
Imports GalriVik
Imports PosCommon

Public Class MarginMarkupHelper
    Public Shared Function MarginMarkupCaption(ByVal m_dataManager As DataManager) As String
        Dim mMarginMarkupCaption As String
        If m_dataManager.Settings.DefaultPriceCalc = "MARGIN" Then
            mMarginMarkupCaption = "Target Margin"
        Else
            mMarginMarkupCaption = "Target Markup"
        End If
        Return mMarginMarkupCaption
    End Function

    ''' <summary>
    ''' The percentage is a fraction. A cost of 60 at 0.4 gives 60 / 0.6 = 100 as margin, or 60 + 24
    ''' = 84 as markup. A margin of 1 divides a Decimal by zero and throws.
    ''' </summary>
    Public Shared Function MarginMarkupValue(ByVal m_dataManager As DataManager, ByVal cost As Decimal, ByVal MarginMarkup As Decimal) As Decimal
        Dim MarkupValue As Decimal

        If m_dataManager.Settings.DefaultPriceCalc = "MARGIN" Then
            ' Margin: price = cost / (1 - pct)
            MarkupValue = cost / (1 - MarginMarkup)


        Else
            ' Markup: price = cost + (cost * pct)
            MarkupValue = (cost + (cost * MarginMarkup))
        End If
        Return MarkupValue
    End Function
End Class
