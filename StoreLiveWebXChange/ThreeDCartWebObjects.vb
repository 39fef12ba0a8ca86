''' <summary>
''' The JSON objects of the shop REST API that ThreeDCart reads; property names are the API's member
''' names.
''' </summary>
Namespace ThreeDCartWebObjects

    ''' <summary>
    ''' The customers of one download.
    ''' </summary>
    Public Class CustomerList
        ''' <summary>
        ''' Starts as an empty list, so a CustomerList that nothing fills reports no customers
        ''' rather than Nothing.
        ''' </summary>
        Public Property customers As New List(Of Customer)
    End Class

    Public Class Customer
        Public Property CustomerID As Integer
        Public Property Email As String
        Public Property Enabled As Boolean
        Public Property ShippingFirstName As String
        Public Property ShippingLastName As String
        Public Property ShippingCompany As String
        Public Property ShippingPhoneNumber As String
        Public Property ShippingAddress1 As String
        Public Property ShippingAddress2 As String
        Public Property ShippingCity As String
        Public Property ShippingState As String
        Public Property ShippingZipCode As String
        Public Property ShippingCountry As String
    End Class

    ''' <summary>
    ''' The orders of one download.
    ''' </summary>
    Public Class WebOrders
        ''' <summary>
        ''' Starts as an empty list, as CustomerList.customers does, so a WebOrders that nothing
        ''' fills can be looped over without a check for Nothing.
        ''' </summary>
        Public Property orders As New List(Of Order)
    End Class

    Public Class Order
        Public Property OrderID As Integer
        Public Property CustomerID As Integer
        Public Property CustomerComments As String
        Public Property BillingFirstName As String
        Public Property BillingLastName As String
        Public Property BillingCompany As String
        Public Property BillingEmail As String
        ''' <summary>
        ''' The two billing address lines start as empty strings, while the other billing strings
        ''' stay Nothing until set. So only these two can be joined or trimmed without a check for
        ''' Nothing.
        ''' </summary>
        Public Property BillingAddress As String = String.Empty
        Public Property BillingAddress2 As String = String.Empty
        Public Property BillingCity As String
        Public Property BillingState As String
        Public Property BillingZipCode As String
        Public Property BillingCountry As String
        ''' <summary>
        ''' Zero when nothing sets it, as for the other Decimal and Integer members.
        ''' </summary>
        Public Property SalesTax As Decimal
        ''' <summary>
        ''' Both lists start empty, so an order with no shipments or items loops over them zero
        ''' times.
        ''' </summary>
        Public Property ShipmentList As New List(Of Shipment)
        Public Property OrderItemList As New List(Of OrderItem)
    End Class

    Public Class Shipment
        Public Property ShipmentFirstName As String
        Public Property ShipmentLastName As String
        Public Property ShipmentEmail As String
        ''' <summary>
        ''' As on Order, the two address lines start as empty strings and the other shipment strings
        ''' start as Nothing.
        ''' </summary>
        Public Property ShipmentAddress As String = String.Empty
        Public Property ShipmentAddress2 As String = String.Empty
        Public Property ShipmentCity As String
        Public Property ShipmentState As String
        Public Property ShipmentZipCode As String
        Public Property ShipmentCountry As String
        Public Property ShipmentCost As Decimal
    End Class

    Public Class OrderItem
        ''' <summary>
        ''' The shop's item code, matched against local UPCs.
        ''' </summary>
        Public Property ItemID As String
        Public Property CatalogID As Integer
        ''' <summary>
        ''' Held as a Decimal, so a fractional quantity such as 1.5 is kept exactly.
        ''' </summary>
        Public Property ItemQuantity As Decimal
        Public Property ItemUnitPrice As Decimal
    End Class

End Namespace
