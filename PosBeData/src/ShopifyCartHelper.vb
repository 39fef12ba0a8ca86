''' <summary>
''' Keeps one Shopify shop in step with the back office through the shop's Admin REST API, at the
''' integration's WebCartUrl and with its WebCartAPIaccesstoken on every request. Web items go up
''' as products of one variant each (the UPC is the variant's SKU) with their on-hand quantity, and
''' orders come down as invoices. The product, variant and inventory item ids the shop gives back
''' are kept on the item (Web_Link_ID, Web_Variant_Item_ID, Web_Inventory_Item_ID).
''' </summary>
Public Class ShopifyCartHelper
    Private Const ApiVersion As String = "2024-01"
    ' Shopify hands out at most 250 rows a page.
    Private Const PageSize As Integer = 250

    Private m_Datamanager As DataManager
    Private m_WebIntegration As String
    Private m_WebIntegrationID As Integer
    Private m_LocationID As String

    ''' <summary>
    ''' An empty IntegrationName, or one with no active integration row, reads the global web
    ''' cart settings and keeps its order stamp in the bare "WebSyncOrders" row.
    ''' </summary>
    Public Sub New(dm As DataManager, IntegrationName As String)
        m_Datamanager = dm
        m_WebIntegration = String.Empty
        If Not String.IsNullOrEmpty(IntegrationName) Then
            Dim webInteg As New WebIntegrationCollection(m_Datamanager)
            webInteg.Query.SetWhere_Integration_Name_TX_Equals(IntegrationName)
            webInteg.Query.SetWhere_Activ_YN_Equals("Y")
            webInteg.LoadDataUsingQuery()
            If webInteg.Count > 0 Then
                m_WebIntegration = webInteg(0).Integration_Name_TX
                m_WebIntegrationID = Convert.ToInt32(webInteg(0).Web_Integration_ID.Value)
            End If
        End If
    End Sub

#Region " Public Methods "

    ''' <summary>
    ''' Orders come down first, so the stock sent up afterwards already leaves out what they
    ''' invoiced.
    ''' </summary>
    Public Sub SyncWebsite()
        DownloadWebsiteOrders()
        UploadWebsiteItems()
    End Sub

    Public Sub SyncWebsiteOrdersOnly()
        DownloadWebsiteOrders()
    End Sub

    ''' <summary>
    ''' Reads every product of the shop and links each variant whose SKU is an active UPC to that
    ''' item, so products made in the shop by hand, or links lost locally, are updated instead of
    ''' made twice; then sends every web item up.
    ''' </summary>
    Public Sub SyncFullCompareWebsite()
        If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) = String.Empty Then Exit Sub
        Dim sinceID As String = "0"
        Do
            Dim products As Newtonsoft.Json.Linq.JArray = Request("GET", "products.json?limit=" & PageSize & "&fields=id,variants&since_id=" & sinceID, Nothing)("products")
            For Each product As Newtonsoft.Json.Linq.JObject In products
                sinceID = product.Value(Of String)("id")
                For Each productVariant As Newtonsoft.Json.Linq.JObject In product("variants")
                    Dim itemID As Decimal? = FindItemID(productVariant.Value(Of String)("sku"))
                    If itemID.HasValue Then
                        SaveLinks(itemID.Value, product.Value(Of Decimal)("id"), productVariant.Value(Of Decimal)("id"), productVariant.Value(Of String)("inventory_item_id"))
                    End If
                Next
            Next
            If products.Count < PageSize Then Exit Do
        Loop
        UploadWebsiteItems()
    End Sub

#End Region

#Region " Items "

    Private Sub UploadWebsiteItems()
        If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) = String.Empty Then Exit Sub
        Dim items As New V_ItemLocatorCollection(m_Datamanager)
        items.Query.SetWhere_Web_Item_YN_Equals("Y")
        items.Query.SetWhere_Activ_YN_Equals("Y")
        items.LoadDataUsingQuery()
        For Each Item As V_ItemLocator In items
            ' One failing product is logged and the others are still sent.
            Try
                UploadItem(Item)
            Catch ex As Exception
                Logging.WriteException("Shopify upload failed for item " & Item.UPC_TX, ex, m_Datamanager)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Creates the product when the item has no shop link yet, otherwise updates the linked
    ''' product and variant. Stock is then set at the shop's first active location to on-hand less
    ''' invoiced, except for NONINVEN items, which the shop does not track.
    ''' </summary>
    Private Sub UploadItem(Item As V_ItemLocator)
        Dim product As New Newtonsoft.Json.Linq.JObject
        product("title") = If(String.IsNullOrEmpty(Item.Website_Title_TX), Item.Name_TX, Item.Website_Title_TX)
        product("body_html") = Item.Web_Desc_TX
        product("product_type") = Item.WebCatName
        product("status") = If(Item.Web_Deactivate_YN = "Y", "draft", "active")
        If Not String.IsNullOrEmpty(Item.Website_Handle_TX) Then product("handle") = Item.Website_Handle_TX
        If Not String.IsNullOrEmpty(Item.SEO_Title_TX) Then product("metafields_global_title_tag") = Item.SEO_Title_TX
        If Not String.IsNullOrEmpty(Item.SEO_Desc_TX) Then product("metafields_global_description_tag") = Item.SEO_Desc_TX

        Dim productVariant As New Newtonsoft.Json.Linq.JObject
        productVariant("sku") = Item.UPC_TX
        productVariant("barcode") = Item.UPC_TX
        productVariant("price") = If(Item.Amnt_NR, 0D).ToString("F2", Globalization.CultureInfo.InvariantCulture)
        If Item.Shipping_Weight_NR.HasValue Then
            productVariant("weight") = Item.Shipping_Weight_NR.Value
            productVariant("weight_unit") = "lb"
        End If

        Dim inventoryItemID As String = Item.Web_Inventory_Item_ID
        If Item.Web_Link_ID.HasValue AndAlso Item.Web_Variant_Item_ID.HasValue Then
            Request("PUT", "products/" & Item.Web_Link_ID.Value.ToString("0") & ".json", New Newtonsoft.Json.Linq.JObject(New Newtonsoft.Json.Linq.JProperty("product", product)))
            Request("PUT", "variants/" & Item.Web_Variant_Item_ID.Value.ToString("0") & ".json", New Newtonsoft.Json.Linq.JObject(New Newtonsoft.Json.Linq.JProperty("variant", productVariant)))
        Else
            productVariant("inventory_management") = If(Item.Ref_Item_CD = "NONINVEN", Nothing, "shopify")
            product("variants") = New Newtonsoft.Json.Linq.JArray(productVariant)
            Dim created As Newtonsoft.Json.Linq.JToken = Request("POST", "products.json", New Newtonsoft.Json.Linq.JObject(New Newtonsoft.Json.Linq.JProperty("product", product)))("product")
            inventoryItemID = created("variants")(0).Value(Of String)("inventory_item_id")
            SaveLinks(Item.Item_ID.Value, created.Value(Of Decimal)("id"), created("variants")(0).Value(Of Decimal)("id"), inventoryItemID)
        End If

        If Item.Ref_Item_CD <> "NONINVEN" AndAlso Not String.IsNullOrEmpty(inventoryItemID) AndAlso Not String.IsNullOrEmpty(GetLocationID()) Then
            Dim level As New Newtonsoft.Json.Linq.JObject
            level("location_id") = GetLocationID()
            level("inventory_item_id") = inventoryItemID
            level("available") = CInt(If(Item.Inventory_Qty_NR, 0D) - If(Item.Invoice_Qty, 0D))
            Request("POST", "inventory_levels/set.json", level)
        End If
    End Sub

    ''' <summary>
    ''' The shop's first active location, read once per helper; Nothing when the shop has none.
    ''' </summary>
    Private Function GetLocationID() As String
        If m_LocationID Is Nothing Then
            For Each location As Newtonsoft.Json.Linq.JObject In Request("GET", "locations.json", Nothing)("locations")
                If location.Value(Of Boolean)("active") Then
                    m_LocationID = location.Value(Of String)("id")
                    Exit For
                End If
            Next
        End If
        Return m_LocationID
    End Function

    ''' <summary>
    ''' Writes the shop ids onto the item when they differ from what it holds.
    ''' </summary>
    Private Sub SaveLinks(Item_ID As Decimal, ProductID As Decimal, VariantID As Decimal, InventoryItemID As String)
        Dim itemCol As New ItemCollection(m_Datamanager)
        itemCol.Query.SetWhere_Item_ID_Equals(Item_ID)
        itemCol.LoadDataUsingQuery()
        If itemCol.Count > 0 Then
            itemCol(0).Web_Link_ID = ProductID
            itemCol(0).Web_Variant_Item_ID = VariantID
            itemCol(0).Web_Inventory_Item_ID = InventoryItemID
            If itemCol(0).HasChanges Then itemCol.Update()
        End If
    End Sub

    ''' <summary>
    ''' The item whose active UPC equals the SKU, or Nothing for an empty or unknown SKU.
    ''' </summary>
    Private Function FindItemID(Sku As String) As Decimal?
        If String.IsNullOrEmpty(Sku) Then Return Nothing
        Dim upcs As New UPCCollection(m_Datamanager)
        upcs.Query.SetWhere_Activ_YN_Equals("Y")
        upcs.Query.SetWhere_UPC_TX_Equals(Sku)
        upcs.LoadDataUsingQuery()
        If upcs.Count = 0 Then Return Nothing
        Return upcs(0).Item_ID
    End Function

#End Region

#Region " Orders "

    ''' <summary>
    ''' Reads the shop's orders, oldest first, and makes an invoice of each one that no invoice
    ''' carries yet; cancelled orders are left out. With WebCartUseLastSyncDate only orders made
    ''' since the last run are read. The stamp is taken before the download and written after it,
    ''' so an order placed during a run is read again next time and found by its Web_Link_ID.
    ''' </summary>
    Private Sub DownloadWebsiteOrders()
        If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) = String.Empty Then Exit Sub
        Dim LastUpdate As DateTime = Now
        Dim syncName As String = "WebSyncOrders" & If(m_WebIntegrationID > 0, m_WebIntegrationID.ToString, String.Empty)
        Dim Syncs As New SyncCollection(m_Datamanager)
        Syncs.Query.SetWhere_SyncTable_TX_Equals(syncName)
        Syncs.LoadDataUsingQuery()

        Dim path As String = "orders.json?status=any&limit=" & PageSize
        If m_Datamanager.Settings.WebCartUseLastSyncDate(m_WebIntegration) AndAlso Syncs.Count > 0 AndAlso Syncs(0).LastUpdate_DT.HasValue Then
            path &= "&created_at_min=" & Uri.EscapeDataString(New DateTimeOffset(Syncs(0).LastUpdate_DT.Value).ToString("yyyy-MM-ddTHH:mm:sszzz", Globalization.CultureInfo.InvariantCulture))
        End If
        Dim sinceID As String = "0"
        Do
            Dim orders As Newtonsoft.Json.Linq.JArray = Request("GET", path & "&since_id=" & sinceID, Nothing)("orders")
            For Each order As Newtonsoft.Json.Linq.JObject In orders
                sinceID = order.Value(Of String)("id")
                If order("cancelled_at") Is Nothing OrElse order("cancelled_at").Type = Newtonsoft.Json.Linq.JTokenType.Null Then
                    AddOrderInvoice(order)
                End If
            Next
            If orders.Count < PageSize Then Exit Do
        Loop

        If Syncs.Count = 0 Then
            Dim sync As Sync = Syncs.NewSync
            sync.SyncTable_TX = syncName
            sync.Last_Request_ID = 0
        End If
        Syncs(0).LastUpdate_DT = LastUpdate
        Syncs.Update()
    End Sub

    ''' <summary>
    ''' An order is imported once: any invoice, active or not, carrying its id stops it. The
    ''' order's customer is found by its shop id, or made from the order when missing; an order
    ''' without a customer is logged and skipped. Lines are matched by SKU against active UPCs;
    ''' the tax is the shop's, and shipping becomes one line of the ShippingItemNo item.
    ''' </summary>
    Private Sub AddOrderInvoice(order As Newtonsoft.Json.Linq.JObject)
        Dim orderID As String = order.Value(Of String)("id")
        Dim invoices As New InvoiceCollection(m_Datamanager)
        invoices.Query.SetWhere_Web_Link_ID_Equals(orderID)
        invoices.LoadDataUsingQuery()
        If invoices.Count > 0 Then Exit Sub

        Dim customer As Newtonsoft.Json.Linq.JToken = order("customer")
        If customer Is Nothing OrElse customer.Type = Newtonsoft.Json.Linq.JTokenType.Null Then
            Logging.WriteMessage("Order " & order.Value(Of String)("name") & " has no customer and will not be imported.", m_Datamanager)
            Exit Sub
        End If
        Dim billing As Newtonsoft.Json.Linq.JToken = If(order("billing_address"), New Newtonsoft.Json.Linq.JObject)
        If billing.Type = Newtonsoft.Json.Linq.JTokenType.Null Then billing = New Newtonsoft.Json.Linq.JObject
        Dim shipping As Newtonsoft.Json.Linq.JToken = order("shipping_address")
        If shipping Is Nothing OrElse shipping.Type = Newtonsoft.Json.Linq.JTokenType.Null Then shipping = billing

        Dim customers As New V_CustomerCollection(m_Datamanager)
        customers.Query.SetWhere_Web_Link_ID_Equals(customer.Value(Of String)("id"))
        customers.Query.SetWhere_Activ_YN_Equals("Y")
        customers.LoadDataUsingQuery()
        If customers.Count = 0 Then
            Dim newCustomer As V_Customer = customers.NewV_Customer
            newCustomer.Web_Link_ID = customer.Value(Of String)("id")
            newCustomer.First_Name_TX = customer.Value(Of String)("first_name")
            newCustomer.Last_Name_TX = customer.Value(Of String)("last_name")
            newCustomer.Company_Name_TX = billing.Value(Of String)("company")
        End If
        customers(0).Email_TX = If(order.Value(Of String)("email"), customers(0).Email_TX)
        customers(0).Home_Phone = If(billing.Value(Of String)("phone"), customers(0).Home_Phone)
        customers(0).Address_TX = JoinLines(billing.Value(Of String)("address1"), billing.Value(Of String)("address2"))
        customers(0).City_TX = billing.Value(Of String)("city")
        customers(0).State_TX = billing.Value(Of String)("province_code")
        customers(0).Zip_TX = billing.Value(Of String)("zip")
        customers(0).Country_TX = billing.Value(Of String)("country_code")
        customers.Update()
        If customers(0).Cards.Count = 0 Then
            Dim card As CustomerCard = customers(0).Cards.NewCustomerCard
            card.Activ_YN = "Y"
            card.Card_Name_TX = customers(0).First_Name_TX & " " & customers(0).Last_Name_TX
            card.Card_TX = customer.Value(Of String)("id")
            customers.Update()
        End If

        Dim invoice As Invoice = invoices.NewInvoice
        invoice.Cust_ID = customers(0).Cust_ID
        invoice.Cust_Card_ID = customers(0).Cards(0).Cust_Card_ID
        invoice.Web_Link_ID = orderID
        ' For example, prefix "W" and order number 1024 give "W1024".
        invoice.InvoiceNo_TX = m_Datamanager.Settings.WebOrderInvoicePrefix(m_WebIntegration) & order.Value(Of String)("order_number")
        invoice.Order_Notes_TX = order.Value(Of String)("note")
        invoice.Bill_To_Name_TX = If(String.IsNullOrEmpty(billing.Value(Of String)("company")), billing.Value(Of String)("name"), billing.Value(Of String)("company"))
        invoice.Bill_To_Address_TX = JoinLines(billing.Value(Of String)("address1"), billing.Value(Of String)("address2"))
        invoice.Bill_To_City_TX = billing.Value(Of String)("city")
        invoice.Bill_To_State_TX = billing.Value(Of String)("province_code")
        invoice.Bill_To_Zip_TX = billing.Value(Of String)("zip")
        invoice.Bill_To_Country_TX = billing.Value(Of String)("country_code")
        invoice.Ship_To_Name_TX = shipping.Value(Of String)("name")
        invoice.Ship_To_Address_TX = JoinLines(shipping.Value(Of String)("address1"), shipping.Value(Of String)("address2"))
        invoice.Ship_To_City_TX = shipping.Value(Of String)("city")
        invoice.Ship_To_State_TX = shipping.Value(Of String)("province_code")
        invoice.Ship_To_Zip_TX = shipping.Value(Of String)("zip")
        invoice.Ship_To_Country_TX = shipping.Value(Of String)("country_code")
        invoice.Ship_Contact_TX = shipping.Value(Of String)("name")
        invoice.Tax_NR = order.Value(Of Decimal)("total_tax")
        invoice.CalcTax_YN = "N"

        Dim taxed As Boolean = invoice.Tax_NR > 0
        For Each line As Newtonsoft.Json.Linq.JObject In order("line_items")
            If Not AddInvoiceLine(invoice, line.Value(Of String)("sku"), line.Value(Of Decimal)("quantity"), line.Value(Of Decimal)("price"), line.Value(Of String)("id"), taxed AndAlso line.Value(Of Boolean)("taxable")) Then
                Logging.WriteMessage("Unable To Find Matching Product: " & line.Value(Of String)("sku") & " for order " & order.Value(Of String)("name"), m_Datamanager)
            End If
        Next
        Dim shippingCost As Decimal = 0
        For Each shippingLine As Newtonsoft.Json.Linq.JObject In order("shipping_lines")
            shippingCost += shippingLine.Value(Of Decimal)("price")
        Next
        If shippingCost <> 0 AndAlso m_Datamanager.Settings.ShippingItemNo <> String.Empty Then
            AddInvoiceLine(invoice, m_Datamanager.Settings.ShippingItemNo, 1, shippingCost, Nothing, taxed)
        End If

        invoice.UpdateTotals()
        invoices.Update()
    End Sub

    ''' <summary>
    ''' Adds a line for the item whose active UPC is Upc, at the location the current user's
    ''' warehouse gives it. Returns False when no such item exists; a found item with no location
    ''' gets no line.
    ''' </summary>
    Private Function AddInvoiceLine(invoice As Invoice, Upc As String, Qty As Decimal, Price As Decimal, WebLinkID As String, Taxed As Boolean) As Boolean
        Dim itemID As Decimal? = FindItemID(Upc)
        If Not itemID.HasValue Then Return False
        Dim products As New ItemCollection(m_Datamanager)
        products.Query.SetWhere_Item_ID_Equals(itemID.Value)
        products.LoadDataUsingQuery()
        Dim users As New UserCollection(m_Datamanager)
        users.Query.SetWhere_UserId_Equals(m_Datamanager.UserInfo.UserId)
        users.LoadDataUsingQuery()
        Dim Loc_ID As Integer = 0
        If products.Count > 0 AndAlso users.Count > 0 Then
            Using ds As PosBeServiceClient = m_Datamanager.DataService
                Loc_ID = ds.GetLocationFromWarehouse(users(0).Warehouse_ID.Value, products(0).Item_ID.Value, String.Empty, "Y", m_Datamanager.UserAuth)
            End Using
        End If
        If Loc_ID <> 0 Then
            Dim dtl As InvoiceDtl = invoice.InvoiceDtls.NewInvoiceDtl
            dtl.Item_ID = products(0).Item_ID
            dtl.Item_Name_TX = products(0).Name_TX
            dtl.Qty_NR = Qty
            dtl.Order_Qty_NR = Qty
            dtl.Amnt_NR = Price
            dtl.Web_Link_ID = WebLinkID
            dtl.Location_ID = Loc_ID
            dtl.Tax_YN = If(Taxed AndAlso products(0).Tax_YN = "Y", "Y", "N")
            dtl.Activ_YN = "Y"
        End If
        Return True
    End Function

#End Region

#Region " Shop Requests "

    ''' <summary>
    ''' Sends one request to the Admin API and returns its JSON answer. A Nothing body makes a GET.
    ''' </summary>
    Private Function Request(method As String, path As String, body As Newtonsoft.Json.Linq.JObject) As Newtonsoft.Json.Linq.JObject
        Dim url As String = m_Datamanager.Settings.WebCartUrl(m_WebIntegration).TrimEnd("/"c) & "/admin/api/" & ApiVersion & "/" & path
        Using client As New System.Net.WebClient()
            client.Encoding = System.Text.Encoding.UTF8
            client.Headers.Add("X-Shopify-Access-Token", m_Datamanager.Settings.WebCartAPIaccesstoken(m_WebIntegration))
            Dim reply As String
            If body Is Nothing Then
                reply = client.DownloadString(url)
            Else
                client.Headers.Add("Content-Type", "application/json")
                reply = client.UploadString(url, method, body.ToString(Newtonsoft.Json.Formatting.None))
            End If
            Return Newtonsoft.Json.Linq.JObject.Parse(reply)
        End Using
    End Function

    ''' <summary>
    ''' "1 Main St" and "Apt 2" give the two on separate lines; a blank second line is left off.
    ''' </summary>
    Private Shared Function JoinLines(Line1 As String, Line2 As String) As String
        If String.IsNullOrWhiteSpace(Line2) Then Return Line1
        Return Line1 & vbCrLf & Line2
    End Function

#End Region

End Class
