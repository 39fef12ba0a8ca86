''' <summary>
''' The JSON objects of the shop REST API that CSCartHelper reads and writes; property names are
''' the API's member names.
''' </summary>
Namespace CSWebObjects

    ''' <summary>
    ''' A product as listed by /products and as sent to create or update one.
    ''' </summary>
    Public Class WebProduct
        Public Property product_id As Integer
        Public Property product_code As String
        Public Property product As String
        Public Property category_ids As List(Of String)
        Public Property main_category As Integer
        Public Property price As String
        ''' <summary>
        ''' "B" tracks the stock amount, "D" does not.
        ''' </summary>
        Public Property tracking As String
        Public Property amount As Integer
    End Class

    ''' <summary>
    ''' One order of the /orders list.
    ''' </summary>
    Public Class WebOrderList
        Public Property order_id As Integer
        Public Property status As String
    End Class

    ''' <summary>
    ''' One order as read from /orders/{id}.
    ''' </summary>
    Public Class WebOrder
        Public Property order_id As Integer
        Public Property user_id As Integer
        Public Property firstname As String
        Public Property lastname As String
        Public Property email As String
        Public Property phone As String
        Public Property notes As String
        Public Property b_firstname As String
        Public Property b_lastname As String
        Public Property b_address As String = String.Empty
        Public Property b_address_2 As String = String.Empty
        Public Property b_city As String
        Public Property b_state As String
        Public Property b_zipcode As String
        Public Property b_county As String
        Public Property s_firstname As String
        Public Property s_lastname As String
        Public Property s_address As String = String.Empty
        Public Property s_address_2 As String = String.Empty
        Public Property s_city As String
        Public Property s_state As String
        Public Property s_zipcode As String
        Public Property s_country As String
        Public Property tax_subtotal As Decimal
        Public Property shipping_cost As Decimal
    End Class

    ''' <summary>
    ''' One product line of an order.
    ''' </summary>
    Public Class WebOrderProduct
        Public Property item_id As String
        Public Property order_id As Integer
        Public Property product_code As String
        Public Property amount As Decimal
        Public Property price As Decimal
    End Class

    ''' <summary>
    ''' A shop user of the /users list.
    ''' </summary>
    Public Class WebUser
        Public Property user_id As Integer
        Public Property user_login As String
        ''' <summary>
        ''' "A" for an active user.
        ''' </summary>
        Public Property status As String
        Public Property firstname As String
        Public Property lastname As String
        Public Property email As String
    End Class

    ''' <summary>
    ''' A shipment posted to /shipments (the products map is added by the caller).
    ''' </summary>
    Public Class WebShipment
        Public Property order_id As Integer
        Public Property shipping_id As String
        Public Property tracking_number As String
    End Class

End Namespace
