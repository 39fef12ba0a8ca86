' These classes hold one UPC lookup response: a result with a code, a total and an offset holds
' items, and each item holds image links and merchant offers. Every field is kept as a string, and
' only an offer adds derived values: a local update date and a total price. Option Strict Off lets
' those two properties turn strings into numbers implicitly.
Option Strict Off
Imports System

Public Class UpcItemDBImport
    Public Property code As String
    Public Property total As Integer
    Public Property offset As Integer
    Public Property items As New List(Of UpcItemDBImportItems)
End Class
Public Class UpcItemDBImportItems
    Public Property ean As String
    Public Property title As String
    Public Property description As String
    Public Property upc As String
    Public Property isbn As String
    Public Property brand As String
    Public Property publisher As String
    Public Property model As String
    Public Property color As String
    Public Property size As String
    Public Property dimension As String
    Public Property weight As String
    Public Property currency As String
    Public Property lowest_recorded_price As String
    Public Property highest_recorded_price As String
    Public Property images As New List(Of String)
    Public Property offers As New List(Of UpcItemDBImportOffers)
End Class
Public Class UpcItemDBImportOffers
    Public Property merchant As String
    Public Property domain As String
    Public Property title As String
    Public Property currency As String
    Public Property list_price As String
    Public Property price As String
    Public Property shipping As String
    Public Property condition As String
    Public Property availability As String
    Public Property link As String
    Public Property updated_t As String

    ReadOnly Property UpdatedDate As Date
        Get
            Dim result As Date
            ' Nothing also takes the else branch, because VB string comparison treats Nothing as
            ' equal to an empty string.
            If updated_t <> String.Empty Then
                ' updated_t is read as Unix seconds. For example, "86400" gives midnight UTC on 2
                ' January 1970, shown in local time. A non-numeric string throws on conversion.
                result = (New DateTime(1970, 1, 1, 0, 0, 0, 0, System.DateTimeKind.Utc)).AddSeconds(updated_t).ToLocalTime()
            Else
                ' Nothing for a Date is its minimum value, so a missing timestamp yields that
                ' value, not an error.
                result = Nothing
            End If

            Return result
        End Get
    End Property

    ReadOnly Property TotalPrice As Decimal
        Get
            Dim d As Decimal = Nothing
            ' Each part counts only when IsNumeric accepts it, so a missing or non-numeric part
            ' adds zero. For example, price "9.99" with shipping "" gives 9.99.
            If IsNumeric(shipping) Then
                d += shipping
            End If
            If IsNumeric(price) Then
                d += price
            End If
            Return d
        End Get
    End Property

End Class
