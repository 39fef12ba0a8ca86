' Pulls customers and orders from a web cart into local records. Customers are matched or created
' by Web_Link_ID, and each new order becomes an invoice with item, shipping and tax details. The
' constructor resolves the integration name and ID once; every cart setting and the sync row key
' depend on them. SyncWebsite runs customers before orders, because an order is imported only when
' its cart customer already exists locally. Orders are fetched from a watermark kept in a Sync
' row, and that watermark is moved to the run's start time once all orders are processed.
Imports GalriVik
Imports PosCommon
Imports StoreLiveWebXChange

Public Class ThreeDCartHelper
    Dim m_Datamanager As DataManager
    ''' <summary>
    ''' Key for every cart setting lookup. It is empty when no name was given, and Nothing when a
    ''' name was given but matched no active integration.
    ''' </summary>
    Dim m_WebIntegration As String
    ''' <summary>
    ''' Stays zero unless an active integration matched. A non-zero value is appended to the sync
    ''' row key, so each integration keeps its own order watermark.
    ''' </summary>
    Dim m_WebIntegrationID As Integer

    ''' <summary>
    ''' Later methods reuse the stored name and ID and never query the integration table again.
    ''' </summary>
    Sub New(ByVal dm As DataManager, ByVal IntegrationName As String)
        m_Datamanager = dm

        ' Only active integrations are considered; when several share the name, the first one
        ' loaded is used.
        If String.IsNullOrEmpty(IntegrationName) = False Then
            Dim webInteg As New WebIntegrationCollection(m_Datamanager)
            webInteg.Query.SetWhere_Integration_Name_TX_Equals(IntegrationName)
            webInteg.Query.SetWhere_Activ_YN_Equals("Y")
            webInteg.LoadDataUsingQuery()
            If webInteg.Count > 0 Then
                m_WebIntegration = webInteg(0).Integration_Name_TX
                m_WebIntegrationID = Convert.ToInt32(webInteg(0).Web_Integration_ID.Value)
            End If
        Else
            m_WebIntegration = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Customers are synced first so that orders from newly created cart customers find a local
    ''' customer record in the same run.
    ''' </summary>
    Public Sub SyncWebsite()
        Logging.WriteMessage("Sync Customer Step #1", m_Datamanager)
        DownloadWebsiteCustomers()
        DownloadWebsiteOrders()
    End Sub

    ''' <summary>
    ''' Handler for the cart client's log event; it forwards client messages into the application
    ''' log.
    ''' </summary>
    Private Sub WriteLog(ByVal Message As String)
        Logging.WriteMessage(Message, m_Datamanager)
    End Sub

    Public Sub DownloadWebsiteCustomers()
        ' An empty cart URL for this integration skips the whole download without writing a log
        ' entry.
        If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) <> String.Empty Then
            Logging.WriteMessage("Sync Customer Step #2", m_Datamanager)
            ' The client is built from the integration's URL, user and API key settings.
            Dim threeDCart As New ThreeDCart(m_Datamanager.Settings.WebCartUrl(m_WebIntegration),
                                                m_Datamanager.Settings.WebCartUser(m_WebIntegration),
                                                m_Datamanager.Settings.WebCartAPIKey(m_WebIntegration))

            AddHandler threeDCart.WriteLogMessage, AddressOf WriteLog
            threeDCart.Debug = False
            Logging.WriteMessage("Sync Customer Step #3", m_Datamanager)

            Dim threeDCartCustomers As ThreeDCartWebObjects.CustomerList = threeDCart.DownloadWebsiteCustomers()
            For Each ThreeDCartCustomer In threeDCartCustomers.customers
                ' Cart customers without a positive id are ignored, because that id is the only
                ' link to a local record.
                If ThreeDCartCustomer.CustomerID > 0 Then
                    Dim customers As New V_CustomerCollection(m_Datamanager)
                    customers.Query.SetWhere_Web_Link_ID_Equals(ThreeDCartCustomer.CustomerID)
                    customers.Query.SetWhere_Activ_YN_Equals("Y")
                    customers.LoadDataUsingQuery()
                    ' An existing active match is refreshed whether or not the cart still marks
                    ' the customer enabled. A new record is created only for enabled cart
                    ' customers.
                    If customers.Count > 0 Then
                        Dim customer As V_Customer = customers(0)
                        customer.Web_Link_ID = ThreeDCartCustomer.CustomerID
                        customer.First_Name_TX = ThreeDCartCustomer.ShippingFirstName
                        customer.Last_Name_TX = ThreeDCartCustomer.ShippingLastName
                        customer.Company_Name_TX = ThreeDCartCustomer.ShippingCompany
                        customer.Email_TX = ThreeDCartCustomer.Email
                        customer.Home_Phone = ThreeDCartCustomer.ShippingPhoneNumber
                        ' Address fields are overwritten only when the cart supplies a first
                        ' address line, so a missing cart address keeps the stored one. The second
                        ' line is appended after a CRLF unless it is empty; VB string comparison
                        ' treats Nothing as equal to empty, so a Nothing second line is skipped
                        ' too.
                        If ThreeDCartCustomer.ShippingAddress1 IsNot Nothing Then
                            customer.Address_TX = ThreeDCartCustomer.ShippingAddress1
                            If ThreeDCartCustomer.ShippingAddress2 <> String.Empty Then
                                customer.Address_TX += vbCrLf + ThreeDCartCustomer.ShippingAddress2
                            End If
                            customer.City_TX = ThreeDCartCustomer.ShippingCity
                            customer.State_TX = ThreeDCartCustomer.ShippingState
                            customer.Zip_TX = ThreeDCartCustomer.ShippingZipCode
                            customer.Country_TX = ThreeDCartCustomer.ShippingCountry
                        End If
                        ' Each customer is saved on its own, so records processed before a failure
                        ' stay saved.
                        customers.Update()
                    ElseIf customers.Count = 0 And ThreeDCartCustomer.Enabled = True Then
                        ' New records use the same field mapping as updates, including the address
                        ' rule above.
                        Dim customer As V_Customer = customers.NewV_Customer
                        customer.Web_Link_ID = ThreeDCartCustomer.CustomerID
                        customer.First_Name_TX = ThreeDCartCustomer.ShippingFirstName
                        customer.Last_Name_TX = ThreeDCartCustomer.ShippingLastName
                        customer.Company_Name_TX = ThreeDCartCustomer.ShippingCompany
                        customer.Email_TX = ThreeDCartCustomer.Email
                        customer.Home_Phone = ThreeDCartCustomer.ShippingPhoneNumber
                        If ThreeDCartCustomer.ShippingAddress1 IsNot Nothing Then
                            customer.Address_TX = ThreeDCartCustomer.ShippingAddress1
                            If ThreeDCartCustomer.ShippingAddress2 <> String.Empty Then
                                customer.Address_TX += vbCrLf + ThreeDCartCustomer.ShippingAddress2
                            End If
                            customer.City_TX = ThreeDCartCustomer.ShippingCity
                            customer.State_TX = ThreeDCartCustomer.ShippingState
                            customer.Zip_TX = ThreeDCartCustomer.ShippingZipCode
                            customer.Country_TX = ThreeDCartCustomer.ShippingCountry
                        End If
                        customers.Update()
                    End If
                End If
            Next
        End If
    End Sub

    Public Sub DownloadWebsiteOrders()
        If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) <> String.Empty Then
            Dim LastUpdate As DateTime
            ' The time is taken before the download, so the next run starts from this run's start.
            ' Orders changed during the run are fetched again and then stopped by the duplicate
            ' check below.
            LastUpdate = Now

            Dim threeDCart As New ThreeDCart(m_Datamanager.Settings.WebCartUrl(m_WebIntegration), m_Datamanager.Settings.WebCartUser(m_WebIntegration), m_Datamanager.Settings.WebCartAPIKey(m_WebIntegration))
            AddHandler threeDCart.WriteLogMessage, AddressOf WriteLog
            Dim Syncs As New SyncCollection(m_Datamanager)
            ' Sync key example: integration ID 7 gives "WebSyncOrders7"; with no integration the
            ' key is plain "WebSyncOrders".
            If m_WebIntegrationID > 0 Then
                Syncs.Query.SetWhere_SyncTable_TX_Equals("WebSyncOrders" & m_WebIntegrationID.ToString)
            Else
                Syncs.Query.SetWhere_SyncTable_TX_Equals("WebSyncOrders")
            End If

            Syncs.LoadDataUsingQuery()
            ' On the first run for an integration, its sync row is seeded with a fixed start date
            ' and saved, so the download below starts from that date.
            If Syncs.Count = 0 AndAlso (m_WebIntegrationID > 0) Then
                Dim sync As Sync = Syncs.NewSync
                sync.SyncTable_TX = "WebSyncOrders" & m_WebIntegrationID.ToString
                sync.LastUpdate_DT = CType("01/01/2018", DateTime)
                Syncs.Update()
            End If

            Dim threeDCartOrders As ThreeDCartWebObjects.WebOrders
            ' The literal date in the else branch is used only when no integration ID matched and
            ' no unsuffixed sync row exists yet.
            If Syncs.Count > 0 Then
                threeDCartOrders = threeDCart.DownloadWebsiteOrders(Syncs.Item(0).LastUpdate_DT)
            Else
                threeDCartOrders = threeDCart.DownloadWebsiteOrders(Convert.ToDateTime("02/01/2018"))
            End If


            For Each ThreeDCartOrder In threeDCartOrders.orders
                ' Orders without a positive id cannot be tied to an invoice and are skipped.
                If ThreeDCartOrder.OrderID > 0 Then
                    Dim invoices As New InvoiceCollection(m_Datamanager)
                    invoices.Query.SetWhere_Web_Link_ID_Equals(ThreeDCartOrder.OrderID)
                    invoices.Query.SetWhere_Activ_YN_Equals("Y")
                    invoices.LoadDataUsingQuery()
                    ' Orders that already have an active invoice are skipped silently. The second
                    ' query drops the active filter, so a deactivated invoice also blocks
                    ' re-import, and that case is logged.
                    If invoices.Count = 0 Then
                        Dim existingInvoices As New InvoiceCollection(m_Datamanager)
                        existingInvoices.Query.Clear()
                        existingInvoices.Query.SetWhere_Web_Link_ID_Equals(ThreeDCartOrder.OrderID)
                        existingInvoices.LoadDataUsingQuery()
                        If existingInvoices.Count = 0 Then
                            ' The order's cart customer id must match an active local customer.
                            ' Otherwise Cust_ID stays 0 and no invoice is created, with nothing
                            ' logged.
                            Dim customers As New V_CustomerCollection(m_Datamanager)
                            customers.Query.SetWhere_Web_Link_ID_Equals(ThreeDCartOrder.CustomerID)
                            customers.Query.SetWhere_Activ_YN_Equals("Y")
                            customers.LoadDataUsingQuery()
                            Dim Cust_ID As Integer = 0
                            Dim Cust_Card_ID As Integer = 0
                            If customers.Count > 0 Then
                                ' Contact details come from the first shipment when there is one,
                                ' otherwise from billing. A blank first address line leaves only
                                ' the second line; otherwise both lines are joined by CRLF.
                                If ThreeDCartOrder.ShipmentList.Count > 0 Then
                                    customers.Item(0).Email_TX = ThreeDCartOrder.ShipmentList(0).ShipmentEmail
                                    If String.IsNullOrWhiteSpace(ThreeDCartOrder.ShipmentList(0).ShipmentAddress) Then
                                        customers(0).Address_TX = ThreeDCartOrder.ShipmentList(0).ShipmentAddress2
                                    Else
                                        customers(0).Address_TX = String.Concat(ThreeDCartOrder.ShipmentList(0).ShipmentAddress, vbCrLf, ThreeDCartOrder.ShipmentList(0).ShipmentAddress2)
                                    End If
                                    customers(0).City_TX = ThreeDCartOrder.ShipmentList(0).ShipmentCity
                                    customers(0).State_TX = ThreeDCartOrder.ShipmentList(0).ShipmentState
                                    customers(0).Zip_TX = ThreeDCartOrder.ShipmentList(0).ShipmentZipCode
                                Else
                                    customers.Item(0).Email_TX = ThreeDCartOrder.BillingEmail
                                    If String.IsNullOrWhiteSpace(ThreeDCartOrder.BillingAddress) Then
                                        customers(0).Address_TX = ThreeDCartOrder.BillingAddress2
                                    Else
                                        customers(0).Address_TX = String.Concat(ThreeDCartOrder.BillingAddress, vbCrLf, ThreeDCartOrder.BillingAddress2)
                                    End If
                                    customers(0).City_TX = ThreeDCartOrder.BillingCity
                                    customers(0).State_TX = ThreeDCartOrder.BillingState
                                    customers(0).Zip_TX = ThreeDCartOrder.BillingZipCode
                                End If
                                ' The contact changes are saved before Cust_ID is read and the
                                ' invoice is built.
                                customers.Update()
                                Cust_ID = customers.Item(0).Cust_ID
                                ' The customer's first card on file is used. A customer with no
                                ' card gets a new active card named after the billing first and
                                ' last name, with the cart customer id as its card text. The
                                ' collection is then saved, and the new card is read back from the
                                ' first position, since it is the only card.
                                If customers.Item(0).Cards.Count > 0 Then
                                    Cust_Card_ID = customers.Item(0).Cards.Item(0).Cust_Card_ID
                                Else
                                    Dim card As CustomerCard = customers.Item(0).Cards.NewCustomerCard
                                    card.Activ_YN = "Y"
                                    card.Card_Name_TX = String.Concat(ThreeDCartOrder.BillingFirstName, " ", ThreeDCartOrder.BillingLastName)
                                    card.Card_TX = ThreeDCartOrder.CustomerID
                                    customers.Update()
                                    Cust_Card_ID = customers.Item(0).Cards.Item(0).Cust_Card_ID
                                End If
                            End If

                            ' The invoice is added to existingInvoices, which the check above
                            ' found empty for this order id.
                            If Cust_ID <> 0 Then
                                Dim invoice As Invoice = existingInvoices.NewInvoice
                                invoice.Cust_ID = Cust_ID
                                invoice.Cust_Card_ID = Cust_Card_ID
                                invoice.Web_Link_ID = ThreeDCartOrder.OrderID
                                ' The invoice number is the integration's prefix setting followed
                                ' by the order id; for example, prefix P and order 1234 give
                                ' P1234.
                                invoice.InvoiceNo_TX = String.Concat(m_Datamanager.Settings.WebOrderInvoicePrefix(m_WebIntegration), ThreeDCartOrder.OrderID)


                                invoice.Order_Notes_TX = ThreeDCartOrder.CustomerComments
                                ' The bill-to name prefers the billing company and falls back to
                                ' first and last name joined by a space.
                                If ThreeDCartOrder.BillingCompany <> String.Empty Then
                                    invoice.Bill_To_Name_TX = ThreeDCartOrder.BillingCompany
                                Else
                                    invoice.Bill_To_Name_TX = String.Concat(ThreeDCartOrder.BillingFirstName, " ", ThreeDCartOrder.BillingLastName)
                                End If
                                invoice.Bill_To_Address_TX = ThreeDCartOrder.BillingAddress
                                If Not String.IsNullOrWhiteSpace(ThreeDCartOrder.BillingAddress2) Then
                                    invoice.Bill_To_Address_TX += vbCrLf + ThreeDCartOrder.BillingAddress2
                                End If
                                invoice.Bill_To_City_TX = ThreeDCartOrder.BillingCity
                                invoice.Bill_To_State_TX = ThreeDCartOrder.BillingState
                                invoice.Bill_To_Zip_TX = ThreeDCartOrder.BillingZipCode
                                invoice.Bill_To_Country_TX = ThreeDCartOrder.BillingCountry
                                ' Ship-to uses the first shipment only when one exists and its
                                ' address is not Nothing. Otherwise the billing details are
                                ' copied, so every imported invoice has a ship-to.
                                If ThreeDCartOrder.ShipmentList.Count > 0 AndAlso ThreeDCartOrder.ShipmentList(0).ShipmentAddress IsNot Nothing Then
                                    invoice.Ship_To_Name_TX = String.Concat(ThreeDCartOrder.ShipmentList(0).ShipmentFirstName, " ", ThreeDCartOrder.ShipmentList(0).ShipmentLastName)
                                    invoice.Ship_To_Address_TX = ThreeDCartOrder.ShipmentList(0).ShipmentAddress
                                    If Not String.IsNullOrWhiteSpace(ThreeDCartOrder.ShipmentList(0).ShipmentAddress2) Then
                                        invoice.Ship_To_Address_TX += vbCrLf + ThreeDCartOrder.ShipmentList(0).ShipmentAddress2
                                    End If
                                    invoice.Ship_To_City_TX = ThreeDCartOrder.ShipmentList(0).ShipmentCity
                                    invoice.Ship_To_State_TX = ThreeDCartOrder.ShipmentList(0).ShipmentState
                                    invoice.Ship_To_Zip_TX = ThreeDCartOrder.ShipmentList(0).ShipmentZipCode
                                    invoice.Ship_To_Country_TX = ThreeDCartOrder.ShipmentList(0).ShipmentCountry
                                    invoice.Ship_Contact_TX = String.Concat(ThreeDCartOrder.ShipmentList(0).ShipmentFirstName, " ", ThreeDCartOrder.ShipmentList(0).ShipmentLastName)
                                Else
                                    invoice.Ship_To_Name_TX = String.Concat(ThreeDCartOrder.BillingFirstName, " ", ThreeDCartOrder.BillingLastName)
                                    invoice.Ship_To_Address_TX = ThreeDCartOrder.BillingAddress
                                    If Not String.IsNullOrWhiteSpace(ThreeDCartOrder.BillingAddress2) Then
                                        invoice.Ship_To_Address_TX += vbCrLf + ThreeDCartOrder.BillingAddress2
                                    End If
                                    invoice.Ship_To_City_TX = ThreeDCartOrder.BillingCity
                                    invoice.Ship_To_State_TX = ThreeDCartOrder.BillingState
                                    invoice.Ship_To_Zip_TX = ThreeDCartOrder.BillingZipCode
                                    invoice.Ship_To_Country_TX = ThreeDCartOrder.BillingCountry
                                    invoice.Ship_Contact_TX = String.Concat(ThreeDCartOrder.BillingFirstName, " ", ThreeDCartOrder.BillingLastName)
                                End If

                                ' The cart's tax amount is stored as given, and CalcTax_YN is set
                                ' to N.
                                invoice.Tax_NR = ThreeDCartOrder.SalesTax
                                invoice.CalcTax_YN = "N"

                                'Order Items
                                For Each ThreeDCartOrderItem In ThreeDCartOrder.OrderItemList
                                    ' Each cart item id is looked up as an active UPC, and the
                                    ' first match supplies the local item.
                                    Dim productUpcs As New UPCCollection(m_Datamanager)
                                    productUpcs.Query.SetWhere_Activ_YN_Equals("Y")
                                    productUpcs.Query.SetWhere_UPC_TX_Equals(ThreeDCartOrderItem.ItemID)
                                    productUpcs.LoadDataUsingQuery()

                                    If productUpcs.Count > 0 Then
                                        Dim products As New ItemCollection(m_Datamanager)
                                        products.Query.SetWhere_Item_ID_Equals(productUpcs(0).Item_ID.Value)
                                        products.LoadDataUsingQuery()

                                        ' The stock location comes from the current user's
                                        ' warehouse through the data service. Finally closes the
                                        ' service whether or not the call throws.
                                        Dim users As New UserCollection(m_Datamanager)
                                        users.Query.SetWhere_UserId_Equals(m_Datamanager.UserInfo.UserId)
                                        users.LoadDataUsingQuery()
                                        Dim Loc_ID As Integer = 0
                                        If users.Count > 0 Then
                                            With m_Datamanager.DataService
                                                Try
                                                    Loc_ID = .GetLocationFromWarehouse(users(0).Warehouse_ID.Value, products(0).Item_ID.Value, String.Empty, "Y", m_Datamanager.UserAuth)
                                                Finally
                                                    .Close()
                                                End Try
                                            End With
                                        End If

                                        ' A line is added only when both the item and a location
                                        ' were found. A missing user or location drops the item
                                        ' without a log entry; only a missing UPC is logged, in
                                        ' the else branch.
                                        If products.Count > 0 AndAlso Loc_ID <> 0 Then
                                            Dim invoiceItems As InvoiceDtl = invoice.InvoiceDtls.NewInvoiceDtl
                                            invoiceItems.Item_ID = products(0).Item_ID
                                            invoiceItems.Item_Name_TX = products.Item(0).Name_TX
                                            ' Quantity and unit price come straight from the cart,
                                            ' and Order_Qty_NR repeats the same quantity.
                                            invoiceItems.Qty_NR = ThreeDCartOrderItem.ItemQuantity
                                            invoiceItems.Amnt_NR = ThreeDCartOrderItem.ItemUnitPrice
                                            invoiceItems.Web_Link_ID = ThreeDCartOrderItem.CatalogID
                                            invoiceItems.Location_ID = Loc_ID
                                            invoiceItems.Tax_YN = "N"
                                            ' A line is taxed only when the order carried positive
                                            ' tax and the local item is taxable. For example, an
                                            ' order with tax 0 leaves every line untaxed.
                                            If ThreeDCartOrder.SalesTax > 0 AndAlso products.Item(0).Tax_YN = "Y" Then
                                                invoiceItems.Tax_YN = "Y"
                                            End If

                                            invoiceItems.Activ_YN = "Y"
                                            invoiceItems.Order_Qty_NR = ThreeDCartOrderItem.ItemQuantity
                                        End If
                                    Else
                                        Logging.WriteMessage("Unable To Find Matching Product: " & ThreeDCartOrderItem.ItemID & " for order " & ThreeDCartOrder.OrderID, m_Datamanager)
                                    End If
                                Next
                                'Shipping Items
                                Dim ShipmentCost As Decimal = 0
                                ' The costs of all shipments are summed into one charge; for
                                ' example, 5.00 and 7.50 become a single line of 12.50 at quantity
                                ' 1.
                                For Each Shipment In ThreeDCartOrder.ShipmentList
                                    ShipmentCost += Shipment.ShipmentCost
                                Next
                                ' A shipping line needs a non-zero total and a ShippingItemNo
                                ' setting. That setting is looked up as a UPC, just like a cart
                                ' item. If the UPC, user or location is not found, no shipping
                                ' line is added and nothing is logged.
                                If ShipmentCost <> 0 AndAlso m_Datamanager.Settings.ShippingItemNo <> String.Empty Then
                                    Dim productUpcs As New UPCCollection(m_Datamanager)
                                    productUpcs.Query.SetWhere_Activ_YN_Equals("Y")
                                    productUpcs.Query.SetWhere_UPC_TX_Equals(m_Datamanager.Settings.ShippingItemNo)
                                    productUpcs.LoadDataUsingQuery()

                                    If productUpcs.Count > 0 Then
                                        Dim products As New ItemCollection(m_Datamanager)
                                        products.Query.SetWhere_Item_ID_Equals(productUpcs(0).Item_ID.Value)
                                        products.LoadDataUsingQuery()

                                        Dim users As New UserCollection(m_Datamanager)
                                        users.Query.SetWhere_UserId_Equals(m_Datamanager.UserInfo.UserId)
                                        users.LoadDataUsingQuery()
                                        Dim Loc_ID As Integer = 0
                                        If users.Count > 0 Then
                                            With m_Datamanager.DataService
                                                Try
                                                    Loc_ID = .GetLocationFromWarehouse(users(0).Warehouse_ID.Value, products(0).Item_ID.Value, String.Empty, "Y", m_Datamanager.UserAuth)
                                                Finally
                                                    .Close()
                                                End Try
                                            End With
                                        End If

                                        If products.Count > 0 AndAlso Loc_ID <> 0 Then
                                            Dim invoiceItems As InvoiceDtl = invoice.InvoiceDtls.NewInvoiceDtl
                                            invoiceItems.Item_ID = products(0).Item_ID
                                            invoiceItems.Item_Name_TX = products.Item(0).Name_TX
                                            invoiceItems.Qty_NR = 1
                                            invoiceItems.Amnt_NR = ShipmentCost
                                            invoiceItems.Location_ID = Loc_ID
                                            invoiceItems.Tax_YN = "N"
                                            If ThreeDCartOrder.SalesTax > 0 AndAlso products.Item(0).Tax_YN = "Y" Then
                                                invoiceItems.Tax_YN = "Y"
                                            End If
                                            invoiceItems.Activ_YN = "Y"
                                            invoiceItems.Order_Qty_NR = 1
                                        End If
                                    End If

                                End If

                                ' Totals are computed from the lines just added before the invoice
                                ' collection is saved.
                                invoice.UpdateTotals()
                                existingInvoices.Update()

                            End If

                        Else
                            Logging.WriteMessage("Order " & ThreeDCartOrder.OrderID & " already exists and will not be imported.", m_Datamanager)
                        End If

                    End If
                End If
            Next

            ' The watermark moves to the run's start time even when some orders were skipped. When
            ' no row exists yet, a new one is created with the same key rule as above and
            ' Last_Request_ID 0.
            If Syncs.Count > 0 Then
                Syncs.Item(0).LastUpdate_DT = LastUpdate
                Syncs.Update()
            Else
                Dim SyncInfo As Sync = Syncs.NewSync
                SyncInfo.SyncTable_TX = "WebSyncOrders"
                If m_WebIntegrationID > 0 Then
                    SyncInfo.SyncTable_TX += m_WebIntegrationID.ToString
                End If
                SyncInfo.LastUpdate_DT = LastUpdate
                SyncInfo.Last_Request_ID = 0
                Syncs.Update()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Splits haystack at each occurrence of needle, scanning one character at a time. The loop
    ''' runs i up to haystack.Length so the final piece is added on the last pass. With
    ''' RemoveSplitChars, i is advanced past the needle, and the loop supplies the last step of 1.
    ''' For example, needle "," on "a,b" gives "a" and "b", or "a," and "b" when the flag is False.
    ''' Adjacent needles produce empty pieces, and an empty haystack returns one empty string.
    ''' </summary>
    Private Function SplitonString(ByVal needle As String, ByVal haystack As String, ByVal RemoveSplitChars As Boolean) As List(Of String)
        Dim ret As New List(Of String)
        Dim tmp As String = String.Empty
        For i As Integer = 0 To haystack.Length
            If haystack.Length >= i + needle.Length AndAlso haystack.Substring(i, needle.Length) = needle Then
                If RemoveSplitChars Then
                    i = i + needle.Length - 1
                Else
                    tmp &= haystack.Substring(i, 1)
                End If
                ret.Add(tmp)
                tmp = String.Empty
            Else
                If i = haystack.Length Then
                    ret.Add(tmp)
                    tmp = String.Empty
                Else
                    tmp &= haystack.Substring(i, 1)
                End If
            End If
        Next
        Return ret
    End Function

End Class
