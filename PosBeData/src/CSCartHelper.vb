' Keeps a local point-of-sale database and a web cart's REST API under "/stores/1/" in step.
' SyncWebsite runs five steps: it pulls customers, pulls orders into invoices, pushes items,
' pushes shipment tracking, then pushes order statuses. Each request builds its own WebClient
' whose Basic Authorization header comes from authInfo, which the constructor sets. List replies
' are not parsed as whole JSON: SplitonString cuts them on "},{", and each piece is rewrapped in
' braces before Json.NET turns it into a CSWebObjects type. Local records are matched to web
' records through their Web_Link_ID columns, so the order of the steps matters.
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports GalriVik
Imports StoreLiveWebXChange
Imports StoreLiveWebXChange.CSWebObjects
Public Class CSCartHelper
	Private m_Datamanager As DataManager
	''' <summary>
	''' Key passed to every Settings lookup, so one DataManager can serve several cart integrations;
	''' a null or empty name becomes String.Empty.
	''' </summary>
	Private m_WebIntegration As String

	''' <summary>
	''' Holds "user:apikey". Every request Base64-encodes it as ASCII into a Basic header, and it is
	''' read once here, so a credential change needs a new instance.
	''' </summary>
	Private authInfo As String

	Public Sub New(dm As DataManager, IntegrationName As String)
		m_Datamanager = dm
		If Not String.IsNullOrEmpty(IntegrationName) Then
			m_WebIntegration = IntegrationName
		Else
			m_WebIntegration = String.Empty
		End If

		authInfo = m_Datamanager.Settings.WebCartUser(m_WebIntegration) & ":" & m_Datamanager.Settings.WebCartAPIKey(m_WebIntegration)
	End Sub

	''' <summary>
	''' Customers come first so that AddOrderInvoice can find an order's buyer by Web_Link_ID, and
	''' tracking is sent before statuses. Nothing is caught here, so an exception in one step skips
	''' all later steps.
	''' </summary>
	Public Sub SyncWebsite()
		Me.DownloadWebsiteCustomers()
		Me.DownloadWebsiteOrders()
		Me.UploadWebsiteItems()
		Me.UploadTrackingNumbers()
		Me.UploadOrderStatuses()
	End Sub

	''' <summary>
	''' Pushes every active, web-enabled local item that has a web category. Items already on the
	''' cart, matched by UPC as product_code, are updated by the cart's product id; the rest are
	''' inserted.
	''' </summary>
	Public Sub UploadWebsiteItems()
		Dim items As New V_ItemLocatorCollection(m_Datamanager)
		items.Query.DataQuery.SelectStr = "Select * from v_item_locator_store"
		' These three Store_ID criteria are meant to form one parenthesised OR group: the
		' configured web store, store 0, or a null store. Items with no store of their own
		' therefore qualify too.
		Dim dNewqueryCriteriaOR As DataQueryCriteria = items.Query.DataQuery.NewQueryCriteria()
		dNewqueryCriteriaOR.colname = "Store_ID"
		dNewqueryCriteriaOR.op = DataqueryOps._Equals
		dNewqueryCriteriaOR.value = m_Datamanager.Settings.WebStoreID(m_WebIntegration)
		dNewqueryCriteriaOR.StartParen = True
		dNewqueryCriteriaOR.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
		Dim NewqueryCriteriaWhereItemgotweb_0 As DataQueryCriteria = items.Query.DataQuery.NewQueryCriteria()
		NewqueryCriteriaWhereItemgotweb_0.colname = "Store_ID"
		NewqueryCriteriaWhereItemgotweb_0.op = DataqueryOps._Equals
		NewqueryCriteriaWhereItemgotweb_0.value = 0
		NewqueryCriteriaWhereItemgotweb_0.EndParen = False
		NewqueryCriteriaWhereItemgotweb_0.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
		Dim NewqueryCriteriaWhereItemgotweb_4 As DataQueryCriteria = items.Query.DataQuery.NewQueryCriteria()
		NewqueryCriteriaWhereItemgotweb_4.colname = "Store_ID"
		NewqueryCriteriaWhereItemgotweb_4.op = DataqueryOps.IsNull
		NewqueryCriteriaWhereItemgotweb_4.EndParen = True
		items.Query.SetWhere_Web_Item_YN_Equals("Y")
		items.Query.DataQuery.AddCriteria("Ref_Web_Category_ID", Nothing, DataqueryOps.IsNotNull)
		items.Query.SetWhere_Activ_YN_Equals("Y")
		items.LoadDataUsingQuery()
		If items.Count > 0 Then
			For Each Item As V_ItemLocator In items
				' Each existing item costs two GET calls, one in ItemExsist and one in GetItemID,
				' plus the PUT. ItemExsist may also delete duplicate cart products before
				' GetItemID picks one.
				If Not Me.ItemExsist(Item.UPC_TX) Then
					Me.InsertItemDatatoCSCart(Item)
				Else
					Dim Item_ID As Integer = Me.GetItemID(Item.UPC_TX)
					Me.UpdateItemDatatoCSCart(Item, Item_ID)
				End If
			Next

		End If
	End Sub

	''' <summary>
	''' Only active shipments with no Web_Link_ID are considered, meaning those not yet uploaded.
	''' Sending also needs the invoice's web order id, a web shipping code and a tracking number;
	''' shipments missing any of these stay unlinked and are tried again on the next run.
	''' </summary>
	Public Sub UploadTrackingNumbers()
		If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) <> String.Empty Then
			Dim shipmentList As New ShipmentsCollection(m_Datamanager)
			shipmentList.Query.SetWhere_Web_Link_ID_IsNull()
			shipmentList.Query.SetWhere_Activ_YN_Equals("Y")
			shipmentList.LoadDataUsingQuery()
			If shipmentList.Count > 0 Then
				For Each Shipment As Shipments In shipmentList

					If Shipment.Invoice_Web_Link_ID.HasValue AndAlso Shipment.Web_Ship_CD <> String.Empty AndAlso Shipment.Track_TX <> String.Empty Then
						Dim client As New WebClient()
						client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo)))
						client.Headers.Add("Content-Type", "application/json")
						Dim oShipment As New StoreLiveWebXChange.CSWebObjects.WebShipment
						oShipment.order_id = Shipment.Invoice_Web_Link_ID
						oShipment.shipping_id = Shipment.Web_Ship_CD
						oShipment.tracking_number = Shipment.Track_TX
						Dim ProductJSON As String = String.Empty
						Dim InvoiceDtls As New InvoiceDtlCollection(m_Datamanager)
						InvoiceDtls.Query.SetWhere_Invoice_ID_Equals(Shipment.Invoice_ID)
						InvoiceDtls.Query.SetWhere_Activ_YN_Equals("Y")
						InvoiceDtls.LoadDataUsingQuery()
						If InvoiceDtls.Count > 0 Then
							' Builds a products map of web line id to quantity, both as strings.
							' For example, lines linked 11 (qty 2) and 12 (qty 1) give
							' {"11":"2","12":"1"}; lines without a Web_Link_ID are left out.
							ProductJSON = "{"
							For Each Item As InvoiceDtl In InvoiceDtls
								If Item.Web_Link_ID <> String.Empty Then
									If ProductJSON <> "{" Then ProductJSON += ","
									ProductJSON &= """" & Item.Web_Link_ID & """:""" & Item.Qty_NR & """"
								End If
							Next
						End If
						' With no detail rows ProductJSON is still empty, and with rows but no
						' linked lines it is just "{". Both cases end as a well-formed object:
						' "{}" in the first, "{" + "}" in the second.
						If ProductJSON.StartsWith("{") Then ProductJSON &= "}" Else ProductJSON = "{}"
						Dim json As String = JsonConvert.SerializeObject(oShipment)
						' Drops the serialized shipment's closing brace so the products object can
						' be spliced in. For example, {"order_id":5,...} becomes
						' {"order_id":5,...,"products":{...}}.
						json = json.Substring(0, json.Length - 1)
						json &= ",""products"":" & ProductJSON & "}"

						Dim data As Byte() = Encoding.UTF8.GetBytes(json)
						Dim reply() As Byte = client.UploadData(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/shipments", "POST", data)
						Dim uploadReply As String
						uploadReply = (New UTF8Encoding).GetString(reply)
						If uploadReply.IndexOf("{""shipment_id"":") >= 0 Then
							' Takes the text after the 15-character marker {"shipment_id": up to
							' the last brace. A reply of {"shipment_id":42} gives "42"; CDec below
							' needs that text to be a bare number.
							Shipment.Ship_ID_TX = uploadReply.Substring(uploadReply.IndexOf("{""shipment_id"":") + 15, uploadReply.LastIndexOf("}") - (uploadReply.IndexOf("{""shipment_id"":") + 15))
							Shipment.Web_Link_ID = CDec(uploadReply.Substring(uploadReply.IndexOf("{""shipment_id"":") + 15, uploadReply.LastIndexOf("}") - (uploadReply.IndexOf("{""shipment_id"":") + 15)))
						End If

					End If
				Next
				' One Update saves every linked shipment after the loop, so an exception partway
				' through leaves none of this run's links saved.
				shipmentList.Update()
			End If
		End If
	End Sub

	''' <summary>
	''' For each web order that has an active local invoice, a status that differs ignoring case is
	''' overwritten on the cart with the local Web_Status_CD in upper case. The local value always
	''' wins, and the PUT reply is read but not used.
	''' </summary>
	Public Sub UploadOrderStatuses()

		If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) <> String.Empty Then
			Dim client As New WebClient()
			client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo)))
			Dim returned As String = String.Empty
			Try
				returned = client.DownloadString(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/orders")
			Catch ex As Exception
				If ex.Message.IndexOf("404") >= 0 Then
					returned = False
				Else
					Throw
				End If
			End Try
			' A 404 or an empty list holds no entry to split.
			If returned.IndexOf("}]") < 0 Then Return
			' Turns the list reply into one JSON object per entry. For example,
			' [{"order_id":1},{"order_id":2}] splits into [{"order_id":1 and "order_id":2}]; the
			' first loses "[{", the last is cut at "}]", and both are rewrapped as {"order_id":1}
			' and {"order_id":2}.
			Dim cList As List(Of String) = Me.SplitonString("},{", returned, True)
			cList(0) = cList(0).Replace("[{", "")
			cList(cList.Count - 1) = cList(cList.Count - 1).Substring(0, cList(cList.Count - 1).IndexOf("}]"))
			For i As Integer = 0 To cList.Count - 1
				cList(i) = "{" & cList(i) & "}"
			Next
			For Each jsoncall In cList
				Dim CSOrder As WebOrderList = JsonConvert.DeserializeObject(Of WebOrderList)(jsoncall)

				' Entries whose order_id is not positive are skipped, and so are orders with no
				' active local invoice linked to them.
				If CSOrder.order_id > 0 Then
					'* Check for upload invoice
					Dim Invoices As New InvoiceCollection(m_Datamanager)
					Invoices.Query.SetWhere_Web_Link_ID_Equals(CSOrder.order_id)
					Invoices.Query.SetWhere_Activ_YN_Equals("Y")
					Invoices.LoadDataUsingQuery()
					If Invoices.Count > 0 Then
						If Invoices(0).Web_Status_CD.ToUpper <> CSOrder.status.ToUpper Then
							'*Update Status 
							Dim json As String = "{""status"":""" & Invoices(0).Web_Status_CD.ToUpper & """}"
							Dim data As Byte() = Encoding.UTF8.GetBytes(json)
							client.Headers.Add("Content-Type", "application/json")
							Dim reply() As Byte = client.UploadData(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/orders/" & CSOrder.order_id, "PUT", data)
							Dim uploadReply As String
							uploadReply = (New UTF8Encoding).GetString(reply)
						End If
					End If
				End If

			Next
		End If
	End Sub

	''' <summary>
	''' Creates a local customer for each web user whose status is "A" and whose user_id no active
	''' customer has as Web_Link_ID. Customers that already exist are never changed here.
	''' </summary>
	Public Sub DownloadWebsiteCustomers()
		If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) <> String.Empty Then
			Dim client As New WebClient()
			client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo)))
			Dim returned As String = String.Empty
			Try
				returned = client.DownloadString(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/users")
			Catch ex As Exception
				If ex.Message.IndexOf("404") >= 0 Then
					returned = False
				Else
					Throw
				End If
			End Try
			' A 404 or an empty list holds no entry to split.
			If returned.IndexOf("}]") < 0 Then Return
			' The same split-and-rewrap parsing as UploadOrderStatuses, applied to the user list.
			Dim cList As List(Of String) = Me.SplitonString("},{", returned, True)
			cList(0) = cList(0).Replace("[{", "")
			cList(cList.Count - 1) = cList(cList.Count - 1).Substring(0, cList(cList.Count - 1).IndexOf("}]"))
			For i As Integer = 0 To cList.Count - 1
				cList(i) = "{" & cList(i) & "}"
			Next
			For Each jsoncall In cList
				Dim CSUser As WebUser = JsonConvert.DeserializeObject(Of WebUser)(jsoncall)

				If CSUser.user_id > 0 Then
					Dim Customers As New V_CustomerCollection(m_Datamanager)
					Customers.Query.SetWhere_Web_Link_ID_Equals(CSUser.user_id)
					Customers.Query.SetWhere_Activ_YN_Equals("Y")
					Customers.LoadDataUsingQuery()
					If Customers.Count = 0 And CSUser.status = "A" Then
						Dim customer As V_Customer = Customers.NewV_Customer
						customer.Web_Link_ID = CSUser.user_id
						customer.First_Name_TX = CSUser.firstname
						customer.Last_Name_TX = CSUser.lastname
						customer.Email_TX = CSUser.email
						' The web login name is kept only inside the notes text, since the
						' customer record has no login field here.
						customer.Notes_TX = "UserName: " & CSUser.user_login
						' Saved once per new user, so customers created before a later failure
						' stay saved.
						Customers.Update()
					End If
				End If

			Next
		End If
	End Sub

	''' <summary>
	''' Works in two passes: first it collects the ids of web orders that have no active local
	''' invoice, then it fetches and imports each one in full. Only new orders cost the extra
	''' request.
	''' </summary>
	Public Sub DownloadWebsiteOrders()
		If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) <> String.Empty Then
			Dim client As New WebClient()
			client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo)))
			Dim returned As String = String.Empty
			Try
				returned = client.DownloadString(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/orders")
			Catch ex As Exception
				If ex.Message.IndexOf("404") >= 0 Then
					returned = False
				Else
					Throw
				End If
			End Try
			' A 404 or an empty list holds no entry to split.
			If returned.IndexOf("}]") < 0 Then Return
			Dim cList As List(Of String) = Me.SplitonString("},{", returned, True)
			cList(0) = cList(0).Replace("[{", "")
			cList(cList.Count - 1) = cList(cList.Count - 1).Substring(0, cList(cList.Count - 1).IndexOf("}]"))
			For i As Integer = 0 To cList.Count - 1
				cList(i) = "{" & cList(i) & "}"
			Next
			Dim NewOrderList As New List(Of Integer)
			For Each jsoncall In cList
				Dim CSOrder As WebOrderList = JsonConvert.DeserializeObject(Of WebOrderList)(jsoncall)
				If CSOrder.order_id > 0 Then
					'* Check for an existing invoice
					Dim Invoices As New InvoiceCollection(m_Datamanager)
					Invoices.Query.SetWhere_Web_Link_ID_Equals(CSOrder.order_id)
					Invoices.Query.SetWhere_Activ_YN_Equals("Y")
					Invoices.LoadDataUsingQuery()
					If Invoices.Count = 0 Then
						NewOrderList.Add(CSOrder.order_id)
					End If
				End If

			Next

			For Each order As Integer In NewOrderList
				' An exception in AddOrderInvoice ends the loop, so later new orders wait for the
				' next run.
				Me.AddOrderInvoice(order)
			Next
		End If

	End Sub

	''' <summary>
	''' Builds a local invoice from one web order. It does not check WebCartUrl itself;
	''' DownloadWebsiteOrders, its only caller here, checks it first.
	''' </summary>
	Private Sub AddOrderInvoice(Order_ID As Integer)
		Dim client As New WebClient()
		client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo)))
		Dim returned As String = String.Empty
		Try
			returned = client.DownloadString(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/orders/" & Order_ID)
		Catch ex As Exception
			If ex.Message.IndexOf("404") >= 0 Then
				returned = False
			End If
		End Try
		Dim CSOrder As WebOrder = JsonConvert.DeserializeObject(Of WebOrder)(returned)
		Dim Items As New List(Of WebOrderProduct)
		Dim ItemString As String
		' Product objects are searched only in the text before the last "product_groups" key. If
		' that key is missing, LastIndexOf gives -1 and Substring throws.
		ItemString = returned.Substring(0, returned.LastIndexOf("""product_groups"":"))
		Dim Sp As Integer
		Dim depth As Integer

		Do While Not ItemString.IndexOf("{""item_id"":") < 0
			' Sp starts one past the opening brace of an item. Depth counts nested braces, so the
			' scan stops at the brace that closes the item itself: in {"item_id":7,"x":{"a":1}}
			' the inner pair raises depth to 1 and back to 0 before the final brace.
			Sp = ItemString.IndexOf("{""item_id"":") + 1
			depth = 0
			Do While Not (ItemString(Sp) = "}" And depth = 0)
				If ItemString(Sp) = "{" Then depth += 1
				If ItemString(Sp) = "}" Then depth -= 1
				Sp += 1
			Loop
			Dim cItem As WebOrderProduct
			' The length Sp - start + 1 includes the closing brace, so the substring is the
			' complete item object.
			cItem = JsonConvert.DeserializeObject(Of WebOrderProduct)(ItemString.Substring(ItemString.IndexOf("{""item_id"":"), Sp - ItemString.IndexOf("{""item_id"":") + 1))
			'** If it parses right then add the product
			If Not cItem Is Nothing Then Items.Add(cItem)
			'* This strips off processed data to get ready for the next loop.
			ItemString = ItemString.Substring(Sp + 1)
		Loop
		Dim NewInvoices As New InvoiceCollection(m_Datamanager)
		NewInvoices.Query.Clear()
		' Unlike the caller's check, this one has no Activ_YN filter, so even an inactive invoice
		' with this link blocks the import and is logged below.
		NewInvoices.Query.SetWhere_Web_Link_ID_Equals(CSOrder.order_id)
		NewInvoices.LoadDataUsingQuery()
		If NewInvoices.Count = 0 Then
			Dim Customers As New V_CustomerCollection(m_Datamanager)
			Customers.Query.SetWhere_Web_Link_ID_Equals(CSOrder.user_id)
			Customers.Query.SetWhere_Activ_YN_Equals("Y")
			Customers.LoadDataUsingQuery()
			Dim Cust_ID As Integer = 0
			Dim Cust_Card_ID As Integer = 0
			If Customers.Count > 0 Then
				Customers(0).Email_TX = CSOrder.email
				Customers(0).Home_Phone = CSOrder.phone
				If String.IsNullOrWhiteSpace(CSOrder.b_address_2) Then
					Customers(0).Address_TX = CSOrder.b_address
				Else
					Customers(0).Address_TX = CSOrder.b_address & vbCrLf & CSOrder.b_address_2
				End If

				Customers(0).City_TX = CSOrder.b_city
				Customers(0).State_TX = CSOrder.b_state
				Customers(0).Zip_TX = CSOrder.b_zipcode

				Customers.Update()
				Cust_ID = Convert.ToInt32(Customers(0).Cust_ID.Value)

				' The customer's first card is reused. Otherwise a card is created with the order
				' name and with the phone as card text, and its id is read only after Update saves
				' it.
				If Customers(0).Cards.Count > 0 Then
					Cust_Card_ID = Convert.ToInt32(Customers(0).Cards(0).Cust_Card_ID.Value)
				Else
					Dim custCard As CustomerCard = Customers(0).Cards.NewCustomerCard
					custCard.Activ_YN = "Y"
					custCard.Card_Name_TX = CSOrder.firstname & " " & CSOrder.lastname
					custCard.Card_TX = CSOrder.phone
					Customers.Update()
					Cust_Card_ID = Convert.ToInt32(Customers(0).Cards(0).Cust_Card_ID.Value)
				End If
			End If

			' An order whose buyer has no active local customer gets no invoice and no log entry.
			' Since nothing links it, DownloadWebsiteOrders offers it again on every run.
			If Cust_ID <> 0 Then
				Dim NewInvoice As Invoice = NewInvoices.NewInvoice
				NewInvoice.Cust_ID = Cust_ID
				NewInvoice.Cust_Card_ID = Cust_Card_ID
				NewInvoice.Web_Link_ID = CSOrder.order_id
				' For example, prefix "W" and order 1234 give invoice number "W1234".
				NewInvoice.InvoiceNo_TX = m_Datamanager.Settings.WebOrderInvoicePrefix(m_WebIntegration) & CSOrder.order_id
				NewInvoice.Order_Notes_TX = CSOrder.notes
				NewInvoice.Bill_To_Name_TX = CSOrder.b_firstname & " " & CSOrder.b_lastname
				NewInvoice.Bill_To_Address_TX = CSOrder.b_address
				If Not String.IsNullOrWhiteSpace(CSOrder.b_address_2) Then NewInvoice.Bill_To_Address_TX &= vbCrLf & CSOrder.b_address_2
				NewInvoice.Bill_To_City_TX = CSOrder.b_city
				NewInvoice.Bill_To_State_TX = CSOrder.b_state
				NewInvoice.Bill_To_Zip_TX = CSOrder.b_zipcode
				NewInvoice.Bill_To_Country_TX = CSOrder.b_county
				NewInvoice.Ship_To_Name_TX = CSOrder.s_firstname & " " & CSOrder.s_lastname
				NewInvoice.Ship_To_Address_TX = CSOrder.s_address
				If Not String.IsNullOrWhiteSpace(CSOrder.s_address_2) Then NewInvoice.Ship_To_Address_TX &= vbCrLf & CSOrder.s_address_2
				NewInvoice.Ship_To_City_TX = CSOrder.s_city
				NewInvoice.Ship_To_State_TX = CSOrder.s_state
				NewInvoice.Ship_To_Zip_TX = CSOrder.s_zipcode
				NewInvoice.Ship_To_Country_TX = CSOrder.s_country
				NewInvoice.Ship_Contact_TX = CSOrder.s_firstname & " " & CSOrder.s_lastname
				NewInvoice.Order_Notes_TX = CSOrder.notes
				' The tax amount is taken as-is from the web order, and CalcTax_YN is "N"; the
				' per-line Tax_YN flags below are only "Y" when the order has tax and the item is
				' taxable.
				NewInvoice.Tax_NR = CSOrder.tax_subtotal

				NewInvoice.CalcTax_YN = "N"

				' Each product must belong to this order and match an active UPC by product_code.
				' Its stock location comes from the current user's warehouse through the data
				' service, which is closed in Finally even if the lookup throws. Only a missing
				' UPC is logged; a missing item or a zero location drops the line silently.
				For Each item As WebOrderProduct In Items
					If Not item Is Nothing Then
						If item.order_id = CSOrder.order_id Then
							Dim UPCs As New UPCCollection(m_Datamanager)
							UPCs.Query.SetWhere_Activ_YN_Equals("Y")
							UPCs.Query.SetWhere_UPC_TX_Equals(item.product_code)
							UPCs.LoadDataUsingQuery()
							If UPCs.Count > 0 Then
								Dim Itemcol As New ItemCollection(m_Datamanager)
								Itemcol.Query.SetWhere_Item_ID_Equals(UPCs(0).Item_ID.Value)
								Itemcol.LoadDataUsingQuery()
								Dim warehouseUser As New UserCollection(m_Datamanager)
								warehouseUser.Query.SetWhere_UserId_Equals(m_Datamanager.UserInfo.UserId)
								warehouseUser.LoadDataUsingQuery()
								Dim LocID As Integer = 0
								If warehouseUser.Count > 0 Then
									With m_Datamanager.DataService
										Try
										    LocID = .GetLocationFromWarehouse(warehouseUser(0).Warehouse_ID, Itemcol(0).Item_ID.Value, String.Empty, "Y", m_Datamanager.UserAuth)
										Finally
										    .Close()
										End Try
									End With
								End If
								If Itemcol.Count > 0 AndAlso LocID <> 0 Then
									Dim dtl As InvoiceDtl = NewInvoice.InvoiceDtls.NewInvoiceDtl
									dtl.Item_ID = Itemcol(0).Item_ID
									dtl.Item_Name_TX = Itemcol(0).Name_TX

									dtl.Qty_NR = item.amount
									dtl.Amnt_NR = item.price
									dtl.Web_Link_ID = item.item_id
									dtl.Location_ID = CDec(LocID)
									dtl.Tax_YN = "N"
									If CSOrder.tax_subtotal > 0 AndAlso Itemcol(0).Tax_YN = "Y" Then
										dtl.Tax_YN = "Y"
									End If
									dtl.Activ_YN = "Y"
									dtl.Order_Qty_NR = item.amount
								End If
							Else
								Logging.WriteMessage("Unable To Find Matching Product: " & item.product_code & " for order " & CSOrder.order_id, m_Datamanager)
							End If
						End If
					End If
				Next

				' Shipping becomes one extra line when the order has a non-zero shipping cost and
				' ShippingItemNo is configured. It has quantity 1 and an amount equal to the cost,
				' and uses the same item and location lookup as the product lines.
				If CSOrder.shipping_cost <> 0 Then
					If m_Datamanager.Settings.ShippingItemNo <> String.Empty Then
						Dim UPCs As New UPCCollection(m_Datamanager)
						UPCs.Query.SetWhere_Activ_YN_Equals("Y")
						UPCs.Query.SetWhere_UPC_TX_Equals(m_Datamanager.Settings.ShippingItemNo)
						UPCs.LoadDataUsingQuery()
						If UPCs.Count > 0 Then
							Dim Itemcol As New ItemCollection(m_Datamanager)
							Itemcol.Query.SetWhere_Item_ID_Equals(UPCs(0).Item_ID.Value)
							Itemcol.LoadDataUsingQuery()
							Dim warehouseUser As New UserCollection(m_Datamanager)
							warehouseUser.Query.SetWhere_UserId_Equals(m_Datamanager.UserInfo.UserId)
							warehouseUser.LoadDataUsingQuery()
							Dim LocID As Integer = 0
							If warehouseUser.Count > 0 Then
								With m_Datamanager.DataService
									Try
									    LocID = .GetLocationFromWarehouse(warehouseUser(0).Warehouse_ID, Itemcol(0).Item_ID.Value, String.Empty, "Y", m_Datamanager.UserAuth)
									Finally
									    .Close()
									End Try
								End With
							End If
							If Itemcol.Count > 0 AndAlso LocID <> 0 Then
								Dim dtl As InvoiceDtl = NewInvoice.InvoiceDtls.NewInvoiceDtl
								dtl.Item_ID = Itemcol(0).Item_ID
								dtl.Item_Name_TX = Itemcol(0).Name_TX

								dtl.Qty_NR = 1
								dtl.Amnt_NR = CSOrder.shipping_cost
								dtl.Location_ID = CDec(LocID)
								dtl.Tax_YN = "N"
								If CSOrder.tax_subtotal > 0 AndAlso Itemcol(0).Tax_YN = "Y" Then
									dtl.Tax_YN = "Y"
								End If
								dtl.Activ_YN = "Y"
								dtl.Order_Qty_NR = 1
							End If
						End If
					End If
				End If

				' Totals are computed from the detail lines just added, before the invoice and its
				' lines are saved together.
				NewInvoice.UpdateTotals()
				NewInvoices.Update()
			End If
		Else
			Logging.WriteMessage("Order " & CSOrder.order_id & " already exists and will not be imported.", m_Datamanager)

		End If

	End Sub

	''' <summary>
	''' Searches the cart by product code, keeping only entries whose product_code equals ItemNum
	''' exactly. Returns True when at least one entry matches; when several match, all but one are
	''' deleted first.
	''' </summary>
	Private Function ItemExsist(ItemNum As String) As Boolean
		If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) <> String.Empty Then
			Dim client As New WebClient()
			client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo)))

			Dim returned As String = String.Empty
			Try
				returned = client.DownloadString(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/products?pcode=" & ItemNum)
			Catch ex As Exception
				If ex.Message.IndexOf("404") >= 0 Then
					returned = False
				End If
			End Try

			Dim Items As New List(Of WebProduct)
			Dim FullItems As New List(Of String)

			' A reply such as
			' {"products":[{"product_id":"5",...},{"product_id":"6",...}],"params":{...}} is
			' split. The first piece loses {"products":[{ and the last is cut at "}],", leaving
			' one object per product.
			If returned.IndexOf("{""products"":[]") = -1 Then
				Dim ItemStrings As List(Of String) = Me.SplitonString("},{", returned, True)
				ItemStrings(0) = ItemStrings(0).Replace("{""products"":[{", "")
				ItemStrings(ItemStrings.Count - 1) = ItemStrings(ItemStrings.Count - 1).Substring(0, ItemStrings(ItemStrings.Count - 1).IndexOf("}],"))
				For i As Integer = 0 To ItemStrings.Count - 1
					ItemStrings(i) = "{" & ItemStrings(i) & "}"
					Dim cItem As WebProduct = JsonConvert.DeserializeObject(Of WebProduct)(ItemStrings(i))
					If cItem.product_code = ItemNum Then
						Items.Add(cItem)
						FullItems.Add(ItemStrings(i))
					End If
				Next
			End If

			If Items.Count > 0 Then
				If Items.Count > 1 Then
					Me.DeleteDupItems(Items, FullItems)
				End If
				Return True
			Else
				Return False
			End If
		Else
			Return False
		End If

	End Function

	''' <summary>
	''' items and FullItems are parallel lists: FullItems(i) is the raw JSON text of items(i).
	''' notdeleted counts the DELETE calls sent. Each call is sent only while more than one entry
	''' would remain by that count, and a one-element byte array serves as the request body.
	''' </summary>
	Private Sub DeleteDupItems(items As List(Of WebProduct), FullItems As List(Of String))
		Dim client As New WebClient()
		client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo)))

		Dim data(0) As Byte

		Dim notdeleted As Integer = 0

		For i As Integer = 0 To items.Count - 1
			' delete the items without an image reference first
			If FullItems(i).IndexOf("image_id") < 0 Then
				If items.Count > notdeleted + 1 Then
					Dim reply() As Byte = client.UploadData(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/products/" & items(i).product_id, "DELETE", data)
					Dim uploadReply As String
					uploadReply = (New UTF8Encoding).GetString(reply)
					notdeleted += 1
				End If
			End If
		Next


		' Second pass: runs only if more than one entry still counts as left, deleting from the
		' start of the list until one remains by count.
		If items.Count > notdeleted + 1 Then
			For i As Integer = 0 To items.Count - 1
				If items.Count > notdeleted + 1 Then
					Dim reply() As Byte = client.UploadData(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/products/" & items(i).product_id, "DELETE", data)
					Dim uploadReply As String
					uploadReply = (New UTF8Encoding).GetString(reply)
					notdeleted += 1
				End If
			Next
		End If

	End Sub

	''' <summary>
	''' Runs the same product-code search as ItemExsist and returns the product_id of the first
	''' exact match, or 0 when none matches. A failed request is ignored.
	''' </summary>
	Private Function GetItemID(ItemNum As String) As Integer
		If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) <> String.Empty Then
			Dim client As New WebClient()
			client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo)))
			Dim returned As String = String.Empty
			Try
				returned = client.DownloadString(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/products?pcode=" & ItemNum)
			Catch ex As Exception
			End Try
			Dim Itm_ID As Integer = 0
			Dim cList As List(Of String) = Me.SplitonString("},{", returned, True)
			Dim iList As New List(Of KeyValuePair(Of String, String))
			cList(0) = cList(0).Replace("{""products"":[{", "")
			cList(cList.Count - 1) = cList(cList.Count - 1).Substring(0, cList(cList.Count - 1).IndexOf("}],"))
			For i As Integer = 0 To cList.Count - 1
				cList(i) = "{" & cList(i) & "}"
				Dim cItem As WebProduct = JsonConvert.DeserializeObject(Of WebProduct)(cList(i))
				Dim jsonItem As New KeyValuePair(Of String, String)(cItem.product_id, cItem.product_code)

				iList.Add(jsonItem)
				If cItem.product_code = ItemNum Then
					Itm_ID = CInt(cItem.product_id)
					Exit For
				End If

			Next
			Return Itm_ID
		Else
			Return "FAILED"
		End If

	End Function

	''' <summary>
	''' Creates a cart product from a local item, using the local Item_ID as product_id and the web
	''' category as both sole and main category. Price is formatted with two decimals, so 4.5
	''' becomes "4.50".
	''' </summary>
	Private Function InsertItemDatatoCSCart(Item As V_ItemLocator) As String
		If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) <> String.Empty Then
			Dim client As New WebClient()
			client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo)))
			client.Headers.Add("Content-Type", "application/json")
			Dim ToServer As New WebProduct
			ToServer.product_id = Item.Item_ID.Value
			ToServer.product_code = Item.UPC_TX
			ToServer.product = Item.Name_TX
			ToServer.category_ids = New List(Of String)
			ToServer.category_ids.Add(Item.Ref_Web_Category_ID.Value)
			ToServer.main_category = Item.Ref_Web_Category_ID.Value
			ToServer.price = Item.Amnt_NR.Value.ToString("F2")
			' NONINVEN items are sent with tracking "D" and no amount. All others use "B" with the
			' on-hand quantity, which CInt rounds to a whole number.
			If Item.Ref_Item_CD = "NONINVEN" Then
				ToServer.tracking = "D"
			Else
				ToServer.tracking = "B"
				ToServer.amount = CInt(Item.Inventory_Qty_NR.Value)
			End If

			Dim json As String = JsonConvert.SerializeObject(ToServer)
			Dim data As Byte() = Encoding.UTF8.GetBytes(json)
			Dim reply() As Byte = client.UploadData(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/products", "POST", data)
			Dim uploadReply As String
			uploadReply = (New UTF8Encoding).GetString(reply)
			Return uploadReply
		Else
			Return "FAILED"
		End If

	End Function

	''' <summary>
	''' Overwrites an existing cart product, addressed by the cart's own id, with the same fields
	''' that InsertItemDatatoCSCart sends.
	''' </summary>
	Private Function UpdateItemDatatoCSCart(Item As V_ItemLocator, Item_ID As Integer) As String
		If m_Datamanager.Settings.WebCartUrl(m_WebIntegration) <> String.Empty Then
			Dim client As New WebClient()
			client.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo)))
			client.Headers.Add("Content-Type", "application/json")
			Dim ToServer As New WebProduct
			ToServer.product_id = Item_ID
			ToServer.product_code = Item.UPC_TX
			ToServer.product = Item.Name_TX
			ToServer.category_ids = New List(Of String)
			ToServer.category_ids.Add(Item.Ref_Web_Category_ID.Value)
			ToServer.main_category = Item.Ref_Web_Category_ID.Value
			ToServer.price = Item.Amnt_NR.Value.ToString("F2")
			If Item.Ref_Item_CD = "NONINVEN" Then
				ToServer.tracking = "D"
			Else
				ToServer.tracking = "B"
				ToServer.amount = CInt(Item.Inventory_Qty_NR.Value)
				' Unlike insert, the stock sent here is on-hand less quantity already on invoices:
				' 10 on hand with 3 invoiced sends 7.
				If Item.Invoice_Qty <> 0 Then ToServer.amount = CInt(ToServer.amount - Item.Invoice_Qty)
			End If


			Dim json As String = JsonConvert.SerializeObject(ToServer)
			Dim data As Byte() = Encoding.UTF8.GetBytes(json)
			Dim reply() As Byte = client.UploadData(m_Datamanager.Settings.WebCartUrl(m_WebIntegration) & "/stores/1/products/" & Item_ID, "PUT", data)
			Dim uploadReply As String
			uploadReply = (New UTF8Encoding).GetString(reply)
			Return uploadReply
		Else
			Return "FAILED"
		End If

	End Function

	''' <summary>
	''' Splits haystack on every occurrence of needle. With RemoveSplitChars True, "a},{b" on "},{"
	''' gives ["a","b"]; with False, only the needle's first character ends the piece and the rest
	''' starts the next, giving ["a}", ",{b"]. Every caller here passes True.
	''' </summary>
	Private Function SplitonString(needle As String, haystack As String, RemoveSplitChars As Boolean) As List(Of String)
		Dim outList As New List(Of String)
		Dim TempStr As String = String.Empty
		' The loop runs one step past the last character so that the final iteration can flush the
		' trailing piece.
		For i As Integer = 0 To haystack.Length
			' The length check stops Substring from reading past the end when fewer characters
			' than the needle remain.
			If haystack.Length >= i + needle.Length AndAlso haystack.Substring(i, needle.Length) = needle Then
				If RemoveSplitChars Then
					' Jumps to the needle's last character; the For step then moves past it, so no
					' needle character enters the next piece.
					i = i + needle.Length - 1
				Else
					TempStr &= haystack.Substring(i, 1)
				End If
				outList.Add(TempStr)
				TempStr = String.Empty
			Else
				If i = haystack.Length Then
					outList.Add(TempStr)
					TempStr = String.Empty
				Else
					TempStr &= haystack.Substring(i, 1)
				End If
			End If
		Next
		Return outList
	End Function
End Class
