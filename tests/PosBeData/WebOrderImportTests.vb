''' <summary>
''' Web orders becoming invoices against the PosBeService stand-in: CSVOrderImportHelper's file import
''' and CSCartHelper's download from a shop answered by a loopback responder, and its upload of web items and tracking.
''' </summary>
Public Class WebOrderImportTests
    Implements IClassFixture(Of PosBeStandIn)

    ''' <summary>
    ''' The one warehouse that NewShop gives to the DataManager's user info, to user 1 and to every
    ''' item location.
    ''' </summary>
    Private Const Warehouse As Decimal = 3D
    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    ''' <summary>
    ''' A started DataManager for user 1, whose warehouse is Warehouse, and one taxable item per UPC,
    ''' sellable at location 100 + its Item_ID of that warehouse.
    ''' </summary>
    Private Function NewShop(ByVal ParamArray upcs As String()) As PosBeData.DataManager
        ' The DataManager is returned open; each caller disposes it with Using.
        Dim dm = m_StandIn.NewDataManager()
        dm.LoadNewObjects()
        dm.UserInfo.Warehouse_ID = Warehouse
        Dim users As New PosBeData.UserCollection(dm)
        Dim user = users.NewUser()
        user.UserId = 1D
        user.Warehouse_ID = Warehouse
        users.Update()
        ' Each UPC gets its own item, UPC row and location, saved in that order so Item_ID exists
        ' before the UPC and the location point to it.
        For Each upc As String In upcs
            Dim items As New PosBeData.ItemCollection(dm)
            Dim item = items.NewItem()
            item.Name_TX = "Item " & upc
            item.Tax_YN = "Y"
            item.Activ_YN = "Y"
            items.Update()
            Dim codes As New PosBeData.UPCCollection(dm)
            Dim code = codes.NewUPC()
            code.UPC_TX = upc
            code.Item_ID = item.Item_ID
            codes.Update()
            Dim locations As New PosBeData.ItemLocationCollection(dm)
            Dim location = locations.NewItemLocation()
            location.Item_ID = item.Item_ID
            ' The location is 100 + Item_ID (item 7 gets 107), so StoredInvoice's Location_ID -
            ' Item_ID reads 100 whenever a line used the location made here.
            location.Location_ID = 100D + item.Item_ID
            location.Warehouse_ID = Warehouse
            location.Sale_YN = "Y"
            locations.Update()
        Next
        Return dm
    End Function

    ''' <summary>
    ''' The stored invoice numbered invoiceNo with its lines, each line read as "name qty price location-less-Item_ID tax" (100 for the location NewShop gave it).
    ''' </summary>
    Private Shared Function StoredInvoice(ByVal dm As PosBeData.DataManager, ByVal invoiceNo As String, ByRef lines As String()) As PosBeData.Invoice
        Dim found As New PosBeData.InvoiceCollection(dm)
        found.Query.SetWhere_InvoiceNo_TX_Equals(invoiceNo)
        found.LoadDataUsingQuery()
        ' Assert.Single fails unless exactly one invoice has the number. Its id then reloads that
        ' invoice with its lines.
        found.LoadDataWithDetails(Assert.Single(found).Invoice_ID.Value)
        ' Fields are joined with spaces, as in "Item C1 2 2.5 100 Y": name, quantity, amount,
        ' location less item id, tax flag.
        lines = found(0).InvoiceDtls.Select(Function(d) String.Join(" ", d.Item_Name_TX, d.Qty_NR, d.Amnt_NR, d.Location_ID - d.Item_ID, d.Tax_YN)).ToArray()
        Return found(0)
    End Function

    <Fact>
    Public Sub CsvOrdersBecomeInvoicesWithLinesAndTax()
        Using dm = NewShop("C1", "C2")
            Dim orders As New FileHelpers.FileHelperEngine(Of PosBeData.CSVOrderHeader)()
            Dim details As New FileHelpers.FileHelperEngine(Of PosBeData.CSVOrderDetail)()
            Dim file As String = IO.Path.GetTempFileName()
            ' One file holds the O header records followed by the D detail records, each written
            ' by its own FileHelpers engine from its class layout.
            IO.File.WriteAllText(file, orders.WriteString({
                New PosBeData.CSVOrderHeader With {.RecordType = "O", .OrderID = "5001", .BillingFirstname = "Ann", .BillingLastname = "Lee", .BillingStreetaddress1 = "1 Main St", .Taxamount = 0.4D},
                New PosBeData.CSVOrderHeader With {.RecordType = "O", .OrderID = "5002", .BillingFirstname = "Bob", .BillingLastname = "Ray", .BillingStreetaddress1 = "2 Elm St"}}) &
                details.WriteString({
                New PosBeData.CSVOrderDetail With {.RecordTypeIndicator = "D", .OrderID = "5001", .SKU = "C1", .Quantity = 2D, .Price = 2.5D},
                New PosBeData.CSVOrderDetail With {.RecordTypeIndicator = "D", .OrderID = "5002", .SKU = "C1", .Quantity = 1D, .Price = 2.5D},
                New PosBeData.CSVOrderDetail With {.RecordTypeIndicator = "D", .OrderID = "5002", .SKU = "C2", .Quantity = 3D, .Price = 1.25D}}))
            Try
                ' The same path goes in both file arguments, since one file holds both record
                ' kinds. Finally deletes the file even when the import throws.
                Call New PosBeData.CSVOrderImportHelper().ImportOrders(dm, file, file)
            Finally
                IO.File.Delete(file)
            End Try

            ' Tax is the file's amount; lines are taxable only on an order that has tax.
            Dim lines As String() = Nothing
            Dim first = StoredInvoice(dm, "5001", lines)
            ' Order 5001 carries Taxamount 0.4; 5002 sets none, so its tax is asserted as 0.
            Assert.Equal(0.4D, first.Tax_NR)
            Assert.Equal({"Item C1 2 2.5 100 Y"}, lines)
            Dim second = StoredInvoice(dm, "5002", lines)
            Assert.Equal(0D, second.Tax_NR)
            Assert.Equal({"Item C1 1 2.5 100 N", "Item C2 3 1.25 100 N"}, lines)
            ' Different billing names and addresses give each order its own customer.
            Assert.NotEqual(first.Cust_ID, second.Cust_ID)
        End Using
    End Sub

    <Fact>
    Public Sub ReturningCsvCustomerKeepsItsCard()
        Using dm = NewShop("R1")
            ' Two orders in separate files and separate imports, with the same billing name,
            ' street and postal code.
            For Each orderId As String In {"6001", "6002"}
                Dim file As String = IO.Path.GetTempFileName()
                IO.File.WriteAllText(file, New FileHelpers.FileHelperEngine(Of PosBeData.CSVOrderHeader)().WriteString({
                    New PosBeData.CSVOrderHeader With {.RecordType = "O", .OrderID = orderId, .BillingFirstname = "Cy", .BillingLastname = "Poe", .BillingStreetaddress1 = "3 Oak St", .BillingPostalcode = "12345"}}) &
                    New FileHelpers.FileHelperEngine(Of PosBeData.CSVOrderDetail)().WriteString({
                    New PosBeData.CSVOrderDetail With {.RecordTypeIndicator = "D", .OrderID = orderId, .SKU = "R1", .Quantity = 1D, .Price = 2D}}))
                Try
                    Call New PosBeData.CSVOrderImportHelper().ImportOrders(dm, file, file)
                Finally
                    IO.File.Delete(file)
                End Try
            Next

            ' The second order finds the customer the first one made, with its card.
            Dim lines As String() = Nothing
            Dim first = StoredInvoice(dm, "6001", lines)
            Dim second = StoredInvoice(dm, "6002", lines)
            Assert.Equal(first.Cust_Card_ID, second.Cust_Card_ID)
            Dim customers As New PosBeData.V_CustomerCollection(dm)
            customers.LoadDataWithDetails(second.Cust_ID.Value)
            ' One customer with exactly one card: the second import did not add another card.
            Assert.Single(Assert.Single(customers).Cards)
        End Using
    End Sub

    ''' <summary>
    ''' A CS-Cart product line of an order, as the shop lists it under "products".
    ''' </summary>
    Private Shared Function CsProduct(ByVal lineId As Integer, ByVal orderId As Integer, ByVal code As String, ByVal amount As String, ByVal price As String) As String
        ' Builds a member such as "1":{"item_id":"1","order_id":101,...}. It is keyed by line id,
        ' with item_id quoted and order_id, amount and price left as bare JSON numbers.
        Return """" & lineId & """:{""item_id"":""" & lineId & """,""order_id"":" & orderId & ",""product_code"":""" & code & """,""amount"":" & amount & ",""price"":" & price & "}"
    End Function

    <Fact>
    Public Sub CsCartOrdersFromTheIntegrationUrlBecomeInvoices()
        Using dm = NewShop("S1", "S2")
            ' Each value is an order's JSON from its tax_subtotal value onward, then an open
            ' products object with its lines; the responder closes it. For example, 101 gives tax
            ' 0.2 and one line of S1.
            Dim orders As New Dictionary(Of Integer, String) From {
                {101, "0.2," & """products"":{" & CsProduct(1, 101, "S1", "1", "3")},
                {102, "0," & """products"":{" & CsProduct(2, 102, "S1", "2", "3") & "," & CsProduct(3, 102, "S2", "1", "1.5")}}
            Using shop As New LoopbackResponder(
                Function(request, body)
                    ' The key holds only the method and path, so query parameters the helper adds
                    ' do not change the match.
                    If request = "GET /stores/1/users" Then Return "[{""user_id"":7,""user_login"":""ann"",""status"":""A"",""firstname"":""Ann"",""lastname"":""Lee""}]"
                    ' The list is rebuilt from the dictionary's keys on each call, so after
                    ' orders.Clear() it is [].
                    If request = "GET /stores/1/orders" Then Return "[" & String.Join(",", orders.Keys.Select(Function(o) "{""order_id"":" & o & ",""status"":""O""}")) & "]"
                    ' Every other request is read as an order detail. A path of another shape, or
                    ' an id no longer in orders, throws and is answered with 500.
                    Dim id As Integer = CInt(request.Substring("GET /stores/1/orders/".Length))
                    Return "{""order_id"":" & id & ",""user_id"":7,""b_firstname"":""Ann"",""b_lastname"":""Lee"",""shipping_cost"":0,""tax_subtotal"":" & orders(id) & "},""product_groups"":[]}"
                End Function)
                ' Only the integration names the shop's address; no general WebCartUrl setting.
                Dim integrations As New PosBeData.WebIntegrationCollection(dm)
                Dim cart = integrations.NewWebIntegration()
                cart.Integration_Name_TX = "Cart"
                cart.URL_TX = shop.Url
                ' Prefix CS forms the invoice numbers: shop order 101 becomes CS101.
                cart.Web_Order_Prefix_TX = "CS"
                integrations.Update()

                Dim helper As New PosBeData.CSCartHelper(dm, "Cart")
                ' Customers are downloaded before orders. Both orders name user_id 7 and end up
                ' with the same Cust_ID, as asserted below.
                helper.DownloadWebsiteCustomers()
                helper.DownloadWebsiteOrders()
                ' A shop with no order left lists none.
                orders.Clear()
                ' Runs after the clear, so the helper gets an empty order list back.
                helper.UploadOrderStatuses()
            End Using

            Dim lines As String() = Nothing
            Dim first = StoredInvoice(dm, "CS101", lines)
            ' Web_Link_ID keeps the shop's order id without the prefix.
            Assert.Equal("101", first.Web_Link_ID)
            Assert.Equal(0.2D, first.Tax_NR)
            ' Lines are taxable on order 101, which has tax 0.2, and not on 102, whose tax is 0.
            Assert.Equal({"Item S1 1 3 100 Y"}, lines)
            Dim second = StoredInvoice(dm, "CS102", lines)
            Assert.Equal({"Item S1 2 3 100 N", "Item S2 1 1.5 100 N"}, lines)
            Assert.Equal(first.Cust_ID, second.Cust_ID)
        End Using
    End Sub

    <Fact>
    Public Sub ParseurOrderOfANameWithTwoSpacesBecomesAnInvoice()
        ' No UPCs are given, so the shop has no items.
        Using dm = NewShop()
            ' Parser 9 has one document: an order of a customer whose name has two spaces in a row.
            Using parser As New LoopbackResponder(
                Function(request, body)
                    ' Any other request throws, and the responder answers it with 500.
                    If request <> "GET /parser/9/document_set" Then Throw New InvalidOperationException(request)
                    Return "{""results"":[{""id"":1,""result"":{""orderNumber"":""801"",""dropoffName"":""Mary  Smith"",""dropoffCity"":""Troy"",""dropoffState"":""NY"",""dropoffAddress"":""4 Elm St""}}],""next"":null}"
                End Function)
                Dim integrations As New PosBeData.WebIntegrationCollection(dm)
                Dim feed = integrations.NewWebIntegration()
                ' User_TX 9 is the parser id in the requested path, and prefix PS turns order 801
                ' into invoice PS801.
                feed.Integration_Name_TX = "Mail" : feed.Web_Type_CD = "PARSEUR" : feed.URL_TX = parser.Url : feed.User_TX = "9" : feed.Web_Order_Prefix_TX = "PS"
                integrations.Update()

                ' DownloadOrders, an Async Sub, runs on (off the test's context) after SyncWebsite returns; it ends by saving its sync date.
                Threading.Tasks.Task.Run(Sub() Call New PosBeData.EcommerceHelper("Mail").SyncWebsite(dm)).Wait()
                Dim synced As PosBeData.SyncCollection = Nothing
                ' Up to 300 tries 100 ms apart, about 30 seconds, stopping at the first
                ' ParseurSync row found.
                For tries As Integer = 1 To 300
                    synced = New PosBeData.SyncCollection(dm)
                    synced.Query.SetWhere_SyncTable_TX_Equals("ParseurSync")
                    synced.LoadDataUsingQuery()
                    If synced.Count > 0 Then Exit For
                    Threading.Thread.Sleep(100)
                Next
                ' Also fails if no row appeared within that time.
                Assert.Single(synced)
            End Using

            Dim lines As String() = Nothing
            Dim invoice = StoredInvoice(dm, "PS801", lines)
            ' The ship-to name keeps both spaces, while the customer's name splits into two parts
            ' with no empty part between them.
            Assert.Equal("Mary  Smith", invoice.Ship_To_Name_TX)
            Dim customers As New PosBeData.V_CustomerCollection(dm)
            customers.LoadDataWithDetails(invoice.Cust_ID.Value)
            Assert.Equal({"Mary", "Smith"}, {customers(0).First_Name_TX, customers(0).Last_Name_TX})
        End Using
    End Sub

    <Fact>
    Public Sub CsCartGetsTheWebItemsOfTheStoreView()
        Using dm = NewShop()
            Dim items As New PosBeData.V_ItemLocatorCollection(dm)
            For Each id As Integer In {1, 2, 3}
                Dim item = items.NewV_ItemLocator()
                item.Item_ID = id
                item.UPC_TX = "W" & id
                item.Name_TX = "Web " & id
                item.Web_Item_YN = "Y"
                item.Activ_YN = "Y"
                ' CType gives item 3 a null category; If(id = 3, Nothing, 9D) would be typed
                ' Decimal and give 0 instead.
                item.Ref_Web_Category_ID = If(id = 3, CType(Nothing, Decimal?), 9D)
                item.Amnt_NR = 2.5D
                item.Inventory_Qty_NR = 4D
            Next
            items.Update()
            ' Each product PUT or POST is recorded as the request plus its product_code. SyncLock
            ' is used because the responder answers on its own thread.
            Dim sent As New List(Of String)
            Dim shipped As String = Nothing
            ' The shop has W1 as its product 55; every product search lists it.
            Using shop As New LoopbackResponder(
                Function(request, body)
                    If request = "GET /stores/1/products" Then Return "{""products"":[{""product_id"":55,""product_code"":""W1""}],""params"":{}}"
                    ' The shipment body is kept for the last assert, and the reply gives shipment
                    ' id 42.
                    If request = "POST /stores/1/shipments" Then shipped = body : Return "{""shipment_id"":42}"
                    SyncLock sent
                        ' Any other body must be JSON with a product_code; otherwise the parse
                        ' throws and the request gets 500.
                        sent.Add(request & " " & Newtonsoft.Json.Linq.JObject.Parse(body)("product_code").ToString())
                    End SyncLock
                    Return "{}"
                End Function)
                Dim integrations As New PosBeData.WebIntegrationCollection(dm)
                Dim cart = integrations.NewWebIntegration()
                cart.Integration_Name_TX = "Items"
                cart.URL_TX = shop.Url
                ' Web_Store_ID is 2, yet the requests asserted below still use /stores/1.
                cart.Web_Store_ID = 2D
                integrations.Update()
                ' W1, already product 55, is expected to be updated by PUT and W2 posted as new.
                ' W3, which has no web category, is sent nothing.
                Call New PosBeData.CSCartHelper(dm, "Items").UploadWebsiteItems()
                ' An integration with no shop address finds no product and posts nothing.
                Call New PosBeData.CSCartHelper(dm, "NoShop").UploadWebsiteItems()

                ' A shipment of a web order whose invoice has no lines is posted with no products.
                Dim shipments As New PosBeData.ShipmentsCollection(dm)
                Dim shipment = shipments.NewShipments()
                ' Invoice 77 is never stored, so the shipment has no invoice lines.
                shipment.Invoice_ID = 77D : shipment.Invoice_Web_Link_ID = 5D : shipment.Web_Ship_CD = "1" : shipment.Track_TX = "Z9" : shipment.Activ_YN = "Y"
                shipments.Update()
                Call New PosBeData.CSCartHelper(dm, "Items").UploadTrackingNumbers()
            End Using
            ' Exactly these two requests, in this order; the NoShop call adds none.
            Assert.Equal({"PUT /stores/1/products/55 W1", "POST /stores/1/products W2"}, sent)
            ' The posted shipment ends with an empty products object.
            Assert.EndsWith(",""products"":{}}", shipped)
        End Using
    End Sub

    ''' <summary>
    ''' A stored customer with one card numbered cardNo, read back with its cards.
    ''' </summary>
    Private Shared Function StoredCustomerWithCard(ByVal dm As PosBeData.DataManager, ByVal cardNo As String) As PosBeData.V_Customer
        Dim customers As New PosBeData.V_CustomerCollection(dm)
        Dim customer = customers.NewV_Customer()
        customer.First_Name_TX = "Di"
        ' The card is made through the customer's Cards and saved by the one customers.Update.
        customer.Cards.NewCustomerCard().Card_TX = cardNo
        customers.Update()
        ' Read back in a new collection so the card comes from storage, with its stored number.
        Dim found As New PosBeData.V_CustomerCollection(dm)
        found.LoadDataWithDetails(customer.Cust_ID.Value)
        Return Assert.Single(found)
    End Function

    <Fact>
    Public Sub StoredCardTakesBackItsOwnNumber()
        Using dm = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim card = Assert.Single(StoredCustomerWithCard(dm, "555-0101").Cards)
            card.Card_TX = "555-0199"
            ' The number is changed away and then back to the stored value; the card must stay
            ' valid against its own stored number.
            card.Card_TX = "555-0101"
            Assert.True(card.IsValid)
        End Using
    End Sub

    <Fact>
    Public Sub CustomersCardsReloadByQuery()
        Using dm = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim customer = StoredCustomerWithCard(dm, "555-0102")
            ' Cards is reloaded by its own query on Cust_ID, passed as a string, and must still
            ' hold the one card.
            customer.Cards.Query.SetWhere_Cust_ID_Equals(customer.Cust_ID.ToString())
            customer.Cards.LoadDataUsingQuery()
            Assert.Equal("555-0102", Assert.Single(customer.Cards).Card_TX)
        End Using
    End Sub
End Class

''' <summary>
''' An HTTP service in the test on a free port of 127.0.0.1 (a shop or a payment gateway): each request
''' is answered with what answer gives for its "METHOD /path" and body; an answer that throws gives 500.
''' </summary>
Public Class LoopbackResponder
    Implements IDisposable

    Private ReadOnly m_Listener As New Net.HttpListener()
    ''' <summary>
    ''' FreeAddress yields an address ending in /PosBeService. Removing that part leaves the scheme,
    ''' host and a free port as Url, which is set before the constructor body runs.
    ''' </summary>
    Public ReadOnly Url As String = PosBeStandIn.FreeAddress().Replace("/PosBeService", "")

    Public Sub New(ByVal answer As Func(Of String, String, String))
        ' HttpListener prefixes must end in a slash.
        m_Listener.Prefixes.Add(Url & "/")
        m_Listener.Start()
        ' A background thread answers one request at a time and does not keep the process alive.
        Dim serve As New Threading.Thread(
            Sub()
                While m_Listener.IsListening
                    Dim context As Net.HttpListenerContext
                    Try
                        ' GetContext blocks until a request arrives. Once Dispose closes the
                        ' listener, it throws, which ends the loop.
                        context = m_Listener.GetContext()
                    Catch ex As Exception
                        Exit While
                    End Try
                    Dim reply As String
                    Try
                        ' The key is the method, a space and the path without its query string.
                        ' The body is read whole as text.
                        reply = answer(context.Request.HttpMethod & " " & context.Request.Url.AbsolutePath, New IO.StreamReader(context.Request.InputStream).ReadToEnd())
                    Catch ex As Exception
                        ' The exception's message is sent as the body, with status 500.
                        context.Response.StatusCode = 500
                        reply = ex.Message
                    End Try
                    ' Replies are sent as UTF-8, and closing the response completes it for the
                    ' client.
                    Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(reply)
                    context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                    context.Response.Close()
                End While
            End Sub) With {.IsBackground = True}
        serve.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing makes the pending GetContext throw, so the serving thread ends.
        m_Listener.Close()
    End Sub
End Class
