''' <summary>
''' One order as a Parseur parser extracts it from an order mail; property names are the parser's
''' field names.
''' </summary>
Public Class ParseurOrder
    Public Property orderNumber As String
    Public Property confirmationCode As String
    Public Property confirmationLink As String
    Public Property source As String
    Public Property datetime As Nullable(Of Date)
    Public Property orderType As String
    Public Property orderSubType As String
    Public Property paymentMode As String
    Public Property deliveryMethod As String
    Public Property deliveryInstructions As String
    Public Property unitNumber As String
    Public Property pickupName As String

    Public Property dropoffName As String
    Public Property dropoffCompany As String
    Public Property dropoffEmail As String
    Public Property dropoffDescription As String
    Public Property dropoffEarliestTime As Nullable(Of Date)
    ''' <summary>
    ''' The address split into its parts, when the parser found them.
    ''' </summary>
    Public Property dropoffFullAddress As ParseurAddress
    Public Property dropoffAddress As String
    Public Property dropoffCity As String
    Public Property dropoffState As String
    Public Property dropoffZip As String
    Public Property dropoffCountry As String

    Public Property billingName As String
    Public Property billingCompany As String
    Public Property billingAddress As String
    Public Property billingCity As String
    Public Property billingState As String
    Public Property billingZip As String
    Public Property billingCountry As String

    Public Property items As New List(Of ParseurItem)
    Public Property tax As String
    Public Property Taxes As List(Of ParseurTax)
    Public Property tip As String
    Public Property discount As Nullable(Of Decimal)
    Public Property customerFee As Nullable(Of Decimal)
    Public Property serviceFee As Nullable(Of Decimal)
    Public Property shipAmount As Nullable(Of Decimal)
    Public Property grandTotal As Nullable(Of Decimal)
End Class

Public Class ParseurAddress
    Public Property address1 As String
    Public Property city As String
    Public Property state As String
    Public Property state_code As String
    Public Property zip As String
    Public Property country As String
End Class

''' <summary>
''' One ordered item; quantity and price are the text the mail showed.
''' </summary>
Public Class ParseurItem
    Public Property description As String
    Public Property quantity As String
    Public Property price As String
End Class

Public Class ParseurTax
    Public Property Amount As String
End Class
