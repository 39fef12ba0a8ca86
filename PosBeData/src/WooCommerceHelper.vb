''' <summary>
''' Keeps one WooCommerce shop in step with the back office through its REST API (wp-json/wc/v3
''' under the integration's WebCartUrl), authenticating every request with HTTP Basic credentials
''' built from WebCartUser (consumer key) and WebCartAPIKey (consumer secret). Web items go up as
''' simple products keyed by UPC as SKU, and orders in the statuses of WebCartDownloadOrderStatuses
''' come down as invoices.
''' </summary>
Public Class WooCommerceHelper
    ' WooCommerce hands out at most 100 rows a page.
    Private Const PageSize As Integer = 100

    Private m_Datamanager As DataManager
    Private m_WebIntegration As String
    Private m_WebIntegrationID As Integer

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
    ''' Reads the shop's orders in the download statuses (all of them, or with
    ''' WebCartUseLastSyncDate only those made since the last run) and makes an invoice of each
    ''' one that no invoice carries yet. The stamp is taken before the download and written after
    ''' it, so an order placed during a run is read again next time and found by its Web_Link_ID.
    ''' </summary>
    Public Sub DownloadWebsiteOrders()
        If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) = String.Empty Then Exit Sub
        Dim LastUpdate As DateTime = Now
        Dim syncName As String = "WebSyncOrders" & If(m_WebIntegrationID > 0, m_WebIntegrationID.ToString, String.Empty)
        Dim Syncs As New SyncCollection(m_Datamanager)
        Syncs.Query.SetWhere_SyncTable_TX_Equals(syncName)
        Syncs.LoadDataUsingQuery()

        Dim path As String = "orders?order=asc&per_page=" & PageSize
        Dim statuses As String = m_Datamanager.Settings.WebCartDownloadOrderStatuses(m_WebIntegration)
        If statuses <> String.Empty Then path &= "&status=" & Uri.EscapeDataString(statuses)
        If m_Datamanager.Settings.WebCartUseLastSyncDate(m_WebIntegration) AndAlso Syncs.Count > 0 AndAlso Syncs(0).LastUpdate_DT.HasValue Then
            path &= "&after=" & Uri.EscapeDataString(Syncs(0).LastUpdate_DT.Value.ToString("yyyy-MM-ddTHH:mm:ss", Globalization.CultureInfo.InvariantCulture))
        End If
        Dim page As Integer = 1
        Do
            Dim orders As Newtonsoft.Json.Linq.JArray = Request("GET", path & "&page=" & page, Nothing)
            For Each order As Newtonsoft.Json.Linq.JObject In orders
                AddOrderInvoice(order)
            Next
            If orders.Count < PageSize Then Exit Do
            page += 1
        Loop

        If Syncs.Count = 0 Then
            Dim sync As Sync = Syncs.NewSync
            sync.SyncTable_TX = syncName
            sync.Last_Request_ID = 0
        End If
        Syncs(0).LastUpdate_DT = LastUpdate
        Syncs.Update()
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
                Logging.WriteException("WooCommerce upload failed for item " & Item.UPC_TX, ex, m_Datamanager)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Updates the linked product, or the shop product with the item's UPC as SKU (linking it),
    ''' or else creates one. Stock is on-hand less invoiced; NONINVEN items are not stock-managed.
    ''' </summary>
    Private Sub UploadItem(Item As V_ItemLocator)
        Dim product As New Newtonsoft.Json.Linq.JObject
        product("name") = If(String.IsNullOrEmpty(Item.Website_Title_TX), Item.Name_TX, Item.Website_Title_TX)
        product("sku") = Item.UPC_TX
        product("regular_price") = If(Item.Amnt_NR, 0D).ToString("F2", Globalization.CultureInfo.InvariantCulture)
        product("description") = Item.Web_Desc_TX
        product("status") = If(Item.Web_Deactivate_YN = "Y", "draft", "publish")
        If Not String.IsNullOrEmpty(Item.Website_Handle_TX) Then product("slug") = Item.Website_Handle_TX
        If Item.Shipping_Weight_NR.HasValue Then product("weight") = Item.Shipping_Weight_NR.Value.ToString(Globalization.CultureInfo.InvariantCulture)
        product("manage_stock") = Item.Ref_Item_CD <> "NONINVEN"
        If Item.Ref_Item_CD <> "NONINVEN" Then product("stock_quantity") = CInt(If(Item.Inventory_Qty_NR, 0D) - If(Item.Invoice_Qty, 0D))

        Dim productID As String = Nothing
        If Item.Web_Link_ID.HasValue Then
            productID = Item.Web_Link_ID.Value.ToString("0")
        Else
            Dim found As Newtonsoft.Json.Linq.JArray = Request("GET", "products?sku=" & Uri.EscapeDataString(Item.UPC_TX), Nothing)
            If found.Count > 0 Then productID = found(0).Value(Of String)("id")
        End If
        If productID IsNot Nothing Then
            Request("PUT", "products/" & productID, product)
        Else
            product("type") = "simple"
            productID = Request("POST", "products", product).Value(Of String)("id")
        End If

        If Not Item.Web_Link_ID.HasValue Then
            Dim itemCol As New ItemCollection(m_Datamanager)
            itemCol.Query.SetWhere_Item_ID_Equals(Item.Item_ID.Value)
            itemCol.LoadDataUsingQuery()
            If itemCol.Count > 0 Then
                itemCol(0).Web_Link_ID = CDec(productID)
                itemCol.Update()
            End If
        End If
    End Sub

#End Region

#Region " Orders "

    ''' <summary>
    ''' An order is imported once: any invoice, active or not, carrying its id stops it. The
    ''' customer is found by the shop's customer id, or for a guest order by the billing email,
    ''' and made from the order when missing; a guest order without an email is logged and
    ''' skipped. Lines are matched by SKU against active UPCs; the tax is the shop's, and shipping
    ''' becomes one line of the ShippingItemNo item.
    ''' </summary>
    Private Sub AddOrderInvoice(order As Newtonsoft.Json.Linq.JObject)
        Dim orderID As String = order.Value(Of String)("id")
        Dim invoices As New InvoiceCollection(m_Datamanager)
        invoices.Query.SetWhere_Web_Link_ID_Equals(orderID)
        invoices.LoadDataUsingQuery()
        If invoices.Count > 0 Then Exit Sub

        Dim billing As Newtonsoft.Json.Linq.JToken = order("billing")
        Dim shipping As Newtonsoft.Json.Linq.JToken = order("shipping")
        If String.IsNullOrEmpty(shipping.Value(Of String)("address_1")) Then shipping = billing
        Dim customerID As String = order.Value(Of String)("customer_id")
        If customerID = "0" AndAlso String.IsNullOrEmpty(billing.Value(Of String)("email")) Then
            Logging.WriteMessage("Order " & order.Value(Of String)("number") & " has no customer and will not be imported.", m_Datamanager)
            Exit Sub
        End If

        Dim customers As New V_CustomerCollection(m_Datamanager)
        If customerID <> "0" Then
            customers.Query.SetWhere_Web_Link_ID_Equals(customerID)
        Else
            customers.Query.SetWhere_Email_TX_Equals(billing.Value(Of String)("email"))
        End If
        customers.Query.SetWhere_Activ_YN_Equals("Y")
        customers.LoadDataUsingQuery()
        If customers.Count = 0 Then
            Dim newCustomer As V_Customer = customers.NewV_Customer
            If customerID <> "0" Then newCustomer.Web_Link_ID = customerID
            newCustomer.First_Name_TX = billing.Value(Of String)("first_name")
            newCustomer.Last_Name_TX = billing.Value(Of String)("last_name")
            newCustomer.Company_Name_TX = billing.Value(Of String)("company")
        End If
        customers(0).Email_TX = billing.Value(Of String)("email")
        customers(0).Home_Phone = billing.Value(Of String)("phone")
        customers(0).Address_TX = JoinLines(billing.Value(Of String)("address_1"), billing.Value(Of String)("address_2"))
        customers(0).City_TX = billing.Value(Of String)("city")
        customers(0).State_TX = billing.Value(Of String)("state")
        customers(0).Zip_TX = billing.Value(Of String)("postcode")
        customers(0).Country_TX = billing.Value(Of String)("country")
        customers.Update()
        If customers(0).Cards.Count = 0 Then
            Dim card As CustomerCard = customers(0).Cards.NewCustomerCard
            card.Activ_YN = "Y"
            card.Card_Name_TX = billing.Value(Of String)("first_name") & " " & billing.Value(Of String)("last_name")
            card.Card_TX = billing.Value(Of String)("phone")
            customers.Update()
        End If

        Dim invoice As Invoice = invoices.NewInvoice
        invoice.Cust_ID = customers(0).Cust_ID
        invoice.Cust_Card_ID = customers(0).Cards(0).Cust_Card_ID
        invoice.Web_Link_ID = orderID
        invoice.Web_Status_CD = order.Value(Of String)("status")
        ' For example, prefix "W" and order number 1024 give "W1024".
        invoice.InvoiceNo_TX = m_Datamanager.Settings.WebOrderInvoicePrefix(m_WebIntegration) & order.Value(Of String)("number")
        invoice.Order_Notes_TX = order.Value(Of String)("customer_note")
        If String.IsNullOrEmpty(billing.Value(Of String)("company")) Then
            invoice.Bill_To_Name_TX = billing.Value(Of String)("first_name") & " " & billing.Value(Of String)("last_name")
        Else
            invoice.Bill_To_Name_TX = billing.Value(Of String)("company")
        End If
        invoice.Bill_To_Address_TX = JoinLines(billing.Value(Of String)("address_1"), billing.Value(Of String)("address_2"))
        invoice.Bill_To_City_TX = billing.Value(Of String)("city")
        invoice.Bill_To_State_TX = billing.Value(Of String)("state")
        invoice.Bill_To_Zip_TX = billing.Value(Of String)("postcode")
        invoice.Bill_To_Country_TX = billing.Value(Of String)("country")
        invoice.Ship_To_Name_TX = shipping.Value(Of String)("first_name") & " " & shipping.Value(Of String)("last_name")
        invoice.Ship_To_Address_TX = JoinLines(shipping.Value(Of String)("address_1"), shipping.Value(Of String)("address_2"))
        invoice.Ship_To_City_TX = shipping.Value(Of String)("city")
        invoice.Ship_To_State_TX = shipping.Value(Of String)("state")
        invoice.Ship_To_Zip_TX = shipping.Value(Of String)("postcode")
        invoice.Ship_To_Country_TX = shipping.Value(Of String)("country")
        invoice.Ship_Contact_TX = invoice.Ship_To_Name_TX
        invoice.Tax_NR = order.Value(Of Decimal)("total_tax")
        invoice.CalcTax_YN = "N"

        For Each line As Newtonsoft.Json.Linq.JObject In order("line_items")
            If Not AddInvoiceLine(invoice, line.Value(Of String)("sku"), line.Value(Of Decimal)("quantity"), line.Value(Of Decimal)("price"), line.Value(Of String)("id"), line.Value(Of Decimal)("total_tax") <> 0) Then
                Logging.WriteMessage("Unable To Find Matching Product: " & line.Value(Of String)("sku") & " for order " & order.Value(Of String)("number"), m_Datamanager)
            End If
        Next
        Dim shippingCost As Decimal = order.Value(Of Decimal)("shipping_total")
        If shippingCost <> 0 AndAlso m_Datamanager.Settings.ShippingItemNo <> String.Empty Then
            AddInvoiceLine(invoice, m_Datamanager.Settings.ShippingItemNo, 1, shippingCost, Nothing, order.Value(Of Decimal)("shipping_tax") <> 0)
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
        If String.IsNullOrEmpty(Upc) Then Return False
        Dim upcs As New UPCCollection(m_Datamanager)
        upcs.Query.SetWhere_Activ_YN_Equals("Y")
        upcs.Query.SetWhere_UPC_TX_Equals(Upc)
        upcs.LoadDataUsingQuery()
        If upcs.Count = 0 Then Return False
        Dim products As New ItemCollection(m_Datamanager)
        products.Query.SetWhere_Item_ID_Equals(upcs(0).Item_ID.Value)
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
    ''' Sends one request to the REST API and returns its JSON answer (an object, or an array for
    ''' lists). A Nothing body makes a GET.
    ''' </summary>
    Private Function Request(method As String, path As String, body As Newtonsoft.Json.Linq.JObject) As Newtonsoft.Json.Linq.JToken
        Dim url As String = m_Datamanager.Settings.WebCartUrl(m_WebIntegration).TrimEnd("/"c) & "/wp-json/wc/v3/" & path
        Dim authInfo As String = m_Datamanager.Settings.WebCartUser(m_WebIntegration) & ":" & m_Datamanager.Settings.WebCartAPIKey(m_WebIntegration)
        Using client As New System.Net.WebClient()
            client.Encoding = System.Text.Encoding.UTF8
            client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(authInfo)))
            Dim reply As String
            If body Is Nothing Then
                reply = client.DownloadString(url)
            Else
                client.Headers.Add("Content-Type", "application/json")
                reply = client.UploadString(url, method, body.ToString(Newtonsoft.Json.Formatting.None))
            End If
            Return Newtonsoft.Json.Linq.JToken.Parse(reply)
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
