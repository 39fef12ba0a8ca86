' Sends record queries, single-record lookups and batch updates to a remote service, and returns
' the typed lists it answers with, using one group of three methods per record kind. Every method
' takes the same path: put the caller's DataQuery, Id or update array together with the UserAuth
' into a request object, serialize it to compact JSON, and store that text as the body of a
' urlrequest beside a route path. The wrapper is then serialized and handed to SendRequest, which
' lives elsewhere in this partial class. The reply text is deserialized into a per-kind list
' wrapper, and that wrapper's list property is returned. These methods keep no state of their own
' between calls.
Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json

Partial Public Class EmitterDataService

#Region "V_QBCustomer"
					''' <summary>
					''' Query read: whatever dq holds is passed through untouched, and any filtering
					''' happens on the receiving side. This method applies no criteria itself and
					''' returns the rows in whatever order the response lists them.
					''' </summary>
					Public Function GetV_QBCustomers(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_QBCustomer)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_qbcustomers/GetV_QBCustomers"
						' The request is serialized first and stored as a string in urreq.body.
						' When the wrapper is serialized on the next line, Json.NET writes that
						' body as an escaped, quoted string, not as a nested object. Reading it
						' back therefore takes two JSON parses.
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						' The marker is the list key with a closing quote and colon appended, so
						' it reads v_qbcustomers followed by ": in the text. Its spelling matches
						' the route segment and the dtov_qbcustomerlist property read below, so
						' all three must be renamed together.
						Dim result = SendRequest(rawText, "v_qbcustomers"":")
						' Nothing in this method catches exceptions, so a failure in SendRequest
						' or a reply that cannot be parsed into the wrapper surfaces to the caller
						' as an exception.
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_qbcustomerlist)(result)
						' The list is returned exactly as parsed. Whether it is empty or Nothing
						' depends only on the reply text, so callers should test for both before
						' indexing.
						Return cdl.v_qbcustomers

					End Function
				
					''' <summary>
					''' Keyed lookup: RequestwithDetails carries an Id in place of a DataQuery. The
					''' reply is still read into the same list wrapper as the query call, so the
					''' caller gets a list and should check Count before taking element 0.
					''' </summary>
					Public Function GetV_QBCustomerWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_QBCustomer)
						Dim req As New RequestwithDetails
						' Id is a Decimal, so Json.NET writes it as a JSON number rather than a
						' quoted string.
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_qbcustomers/GetV_QBCustomerWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_qbcustomers"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_qbcustomerlist)(result)
						Return cdl.v_qbcustomers

					End Function

					''' <summary>
					''' Batch update: the whole array goes out in one request. The list returned is
					''' the one parsed from the reply, not the dto array passed in, so the caller's
					''' array is not refreshed by this call.
					''' </summary>
					Public Function UpdateV_QBCustomers(dto As PosCommon.dtoV_QBCustomer(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_QBCustomer)
						Dim req As New Request
						' The array is assigned by reference, and nothing checks its length or
						' whether it is Nothing. An empty array is sent as [], and Nothing is sent
						' as JSON null under Json.NET's default null handling.
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_qbcustomers/UpdateV_QBCustomers"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_qbcustomers"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_qbcustomerlist)(result)
						Return cdl.v_qbcustomers

					End Function
				
#End Region
#Region "VendorCategory"
					''' <summary>
					''' Query read for vendor categories. It has the same shape as the other query
					''' methods, with only the route, marker and wrapper type changed.
					''' </summary>
					Public Function GetVendorCategorys(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoVendorCategory)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						' A route is a leading slash, a lower-case plural segment and the method
						' name. The segment must stay identical to the marker passed to
						' SendRequest and to the property of dtovendorcategorylist.
						urreq.url = "/vendorcategorys/GetVendorCategorys"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "vendorcategorys"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtovendorcategorylist)(result)
						Return cdl.vendorcategorys

					End Function
				
					''' <summary>
					''' Keyed lookup for one vendor category. The answer still arrives as a list in
					''' the vendorcategorys wrapper.
					''' </summary>
					Public Function GetVendorCategoryWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoVendorCategory)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/vendorcategorys/GetVendorCategoryWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "vendorcategorys"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtovendorcategorylist)(result)
						Return cdl.vendorcategorys

					End Function

					''' <summary>
					''' Sends the given vendor categories as one batch and returns the list the
					''' reply carries.
					''' </summary>
					Public Function UpdateVendorCategorys(dto As PosCommon.dtoVendorCategory(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoVendorCategory)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/vendorcategorys/UpdateVendorCategorys"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "vendorcategorys"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtovendorcategorylist)(result)
						Return cdl.vendorcategorys

					End Function
				
#End Region
#Region "V_VendorCatalog"
					''' <summary>
					''' Query read for vendor catalog rows. The DataQuery and UserAuth are the only
					''' values placed in the Request.
					''' </summary>
					Public Function GetV_VendorCatalogs(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorCatalog)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_vendorcatalogs/GetV_VendorCatalogs"
						' Formatting.None writes no indentation or line breaks. This keeps the
						' body short, which matters because every quote in it gains an escape
						' character when the wrapper is serialized.
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						' The marker v_vendorcatalogs": must keep the same spelling as the route
						' segment and the dtov_vendorcatalogs list property used below.
						Dim result = SendRequest(rawText, "v_vendorcatalogs"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_vendorcataloglist)(result)
						Return cdl.v_vendorcatalogs

					End Function
				
					''' <summary>
					''' Keyed lookup for a vendor catalog row. Only Id and ua are set on
					''' RequestwithDetails.
					''' </summary>
					Public Function GetV_VendorCatalogWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorCatalog)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_vendorcatalogs/GetV_VendorCatalogWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_vendorcatalogs"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_vendorcataloglist)(result)
						Return cdl.v_vendorcatalogs

					End Function

					''' <summary>
					''' Batch update for vendor catalog rows. The return value is parsed from the
					''' reply, independent of the dto array supplied.
					''' </summary>
					Public Function UpdateV_VendorCatalogs(dto As PosCommon.dtoV_VendorCatalog(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorCatalog)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_vendorcatalogs/UpdateV_VendorCatalogs"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_vendorcatalogs"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_vendorcataloglist)(result)
						Return cdl.v_vendorcatalogs

					End Function
				
#End Region
#Region "V_Last_Order_Date"
					''' <summary>
					''' Query read for last-order-date rows. The result is parsed into
					''' dtov_last_order_datelist.
					''' </summary>
					Public Function GetV_Last_Order_Dates(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Last_Order_Date)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_last_order_dates/GetV_Last_Order_Dates"
						' The inner serialization must happen before the outer one, because the
						' wrapper needs the finished body string. Serializing urreq first would
						' send an empty body.
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_last_order_dates"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_last_order_datelist)(result)
						Return cdl.v_last_order_dates

					End Function
				
					''' <summary>
					''' Keyed lookup for last-order-date data. Its route differs from the query
					''' route only in the method name.
					''' </summary>
					Public Function GetV_Last_Order_DateWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Last_Order_Date)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_last_order_dates/GetV_Last_Order_DateWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_last_order_dates"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_last_order_datelist)(result)
						Return cdl.v_last_order_dates

					End Function

					''' <summary>
					''' Batch update for last-order-date rows. Each element of dto goes out in the
					''' single updatelist field.
					''' </summary>
					Public Function UpdateV_Last_Order_Dates(dto As PosCommon.dtoV_Last_Order_Date(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Last_Order_Date)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_last_order_dates/UpdateV_Last_Order_Dates"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_last_order_dates"":")
						' The wrapper type here is dtov_last_order_datelist, and its
						' v_last_order_dates property supplies the return value.
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_last_order_datelist)(result)
						Return cdl.v_last_order_dates

					End Function
				
#End Region
#Region "V_ScaleItemsWithAllPrices"
					''' <summary>
					''' Query read for scale items with prices. The route segment, the marker and
					''' the wrapper property all use the spelling v_scaleitemswithallpricess, and
					''' they must stay identical.
					''' </summary>
					Public Function GetV_ScaleItemsWithAllPricess(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_ScaleItemsWithAllPrices)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_scaleitemswithallpricess/GetV_ScaleItemsWithAllPricess"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						' If the marker's spelling drifted from the route segment and wrapper
						' property, the three would no longer name the same key.
						Dim result = SendRequest(rawText, "v_scaleitemswithallpricess"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_scaleitemswithallpriceslist)(result)
						Return cdl.v_scaleitemswithallpricess

					End Function
				
					''' <summary>
					''' Keyed lookup for a scale item with prices. The method name in the route
					''' differs from the query method's name, while the route segment is shared.
					''' </summary>
					Public Function GetV_ScaleItemsWithAllPricesWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_ScaleItemsWithAllPrices)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_scaleitemswithallpricess/GetV_ScaleItemsWithAllPricesWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_scaleitemswithallpricess"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_scaleitemswithallpriceslist)(result)
						Return cdl.v_scaleitemswithallpricess

					End Function

					''' <summary>
					''' Batch update for scale items with prices. The dto array and ua are the only
					''' members set on Request.
					''' </summary>
					Public Function UpdateV_ScaleItemsWithAllPricess(dto As PosCommon.dtoV_ScaleItemsWithAllPrices(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_ScaleItemsWithAllPrices)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_scaleitemswithallpricess/UpdateV_ScaleItemsWithAllPricess"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_scaleitemswithallpricess"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_scaleitemswithallpriceslist)(result)
						Return cdl.v_scaleitemswithallpricess

					End Function
				
#End Region
#Region "V_VendorPLUPartNo"
					''' <summary>
					''' Query read for vendor PLU part-number rows. It uses the v_vendorplupartnos
					''' route segment and list key.
					''' </summary>
					Public Function GetV_VendorPLUPartNos(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorPLUPartNo)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_vendorplupartnos/GetV_VendorPLUPartNos"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_vendorplupartnos"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_vendorplupartnolist)(result)
						Return cdl.v_vendorplupartnos

					End Function
				
					''' <summary>
					''' Keyed lookup for vendor PLU part-number data. The Decimal Id travels as a
					''' JSON number inside the escaped body.
					''' </summary>
					Public Function GetV_VendorPLUPartNoWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorPLUPartNo)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_vendorplupartnos/GetV_VendorPLUPartNoWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_vendorplupartnos"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_vendorplupartnolist)(result)
						Return cdl.v_vendorplupartnos

					End Function

					''' <summary>
					''' Batch update for vendor PLU part-number rows. It returns the list parsed
					''' from the reply, not the array passed in.
					''' </summary>
					Public Function UpdateV_VendorPLUPartNos(dto As PosCommon.dtoV_VendorPLUPartNo(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorPLUPartNo)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_vendorplupartnos/UpdateV_VendorPLUPartNos"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_vendorplupartnos"":")
						' Reading the list property of a wrapper that came back as Nothing raises
						' an exception here, and that exception reaches the caller.
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_vendorplupartnolist)(result)
						Return cdl.v_vendorplupartnos

					End Function
				
#End Region
#Region "V_Vendor_Contact"
					''' <summary>
					''' Query read for vendor contact rows. The request body carries only the
					''' DataQuery and UserAuth.
					''' </summary>
					Public Function GetV_Vendor_Contacts(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Vendor_Contact)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_vendor_contacts/GetV_Vendor_Contacts"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_vendor_contacts"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_vendor_contactlist)(result)
						Return cdl.v_vendor_contacts

					End Function
				
					''' <summary>
					''' Keyed lookup for vendor contact data. The answer comes back as a list in the
					''' v_vendor_contacts wrapper.
					''' </summary>
					Public Function GetV_Vendor_ContactWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Vendor_Contact)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_vendor_contacts/GetV_Vendor_ContactWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_vendor_contacts"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_vendor_contactlist)(result)
						Return cdl.v_vendor_contacts

					End Function

					''' <summary>
					''' Batch update for vendor contact rows. The whole array is serialized into one
					''' request body.
					''' </summary>
					Public Function UpdateV_Vendor_Contacts(dto As PosCommon.dtoV_Vendor_Contact(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Vendor_Contact)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_vendor_contacts/UpdateV_Vendor_Contacts"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_vendor_contacts"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_vendor_contactlist)(result)
						Return cdl.v_vendor_contacts

					End Function
				
#End Region
#Region "V_Customer_Contact"
					''' <summary>
					''' Query read for customer contact rows. The reply is parsed into
					''' dtov_customer_contactlist.
					''' </summary>
					Public Function GetV_Customer_Contacts(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Customer_Contact)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_customer_contacts/GetV_Customer_Contacts"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_customer_contacts"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_customer_contactlist)(result)
						Return cdl.v_customer_contacts

					End Function
				
					''' <summary>
					''' Keyed lookup for customer contact data. Its route and marker share the
					''' v_customer_contacts segment.
					''' </summary>
					Public Function GetV_Customer_ContactWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Customer_Contact)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_customer_contacts/GetV_Customer_ContactWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_customer_contacts"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_customer_contactlist)(result)
						Return cdl.v_customer_contacts

					End Function

					''' <summary>
					''' Batch update for customer contact rows. The return value comes from the
					''' reply's v_customer_contacts list.
					''' </summary>
					Public Function UpdateV_Customer_Contacts(dto As PosCommon.dtoV_Customer_Contact(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Customer_Contact)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/v_customer_contacts/UpdateV_Customer_Contacts"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "v_customer_contacts"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtov_customer_contactlist)(result)
						Return cdl.v_customer_contacts

					End Function
				
#End Region
#Region "CaseCostTool"
					''' <summary>
					''' Query read for case cost tool rows. The route segment and list key are both
					''' casecosttools.
					''' </summary>
					Public Function GetCaseCostTools(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoCaseCostTool)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/casecosttools/GetCaseCostTools"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "casecosttools"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtocasecosttoollist)(result)
						Return cdl.casecosttools

					End Function
				
					''' <summary>
					''' Keyed lookup for case cost tool data. The result is a list, even though it
					''' is fetched by a single Id.
					''' </summary>
					Public Function GetCaseCostToolWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoCaseCostTool)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/casecosttools/GetCaseCostToolWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "casecosttools"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtocasecosttoollist)(result)
						Return cdl.casecosttools

					End Function

					''' <summary>
					''' Batch update for case cost tool rows. The caller's array is assigned to
					''' updatelist by reference, without a copy made here.
					''' </summary>
					Public Function UpdateCaseCostTools(dto As PosCommon.dtoCaseCostTool(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoCaseCostTool)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/casecosttools/UpdateCaseCostTools"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "casecosttools"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtocasecosttoollist)(result)
						Return cdl.casecosttools

					End Function
				
#End Region
#Region "RefDiscountType"
					''' <summary>
					''' Query read for discount type reference rows. The filtering in dq is left
					''' entirely to the receiving side.
					''' </summary>
					Public Function GetRefDiscountTypes(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefDiscountType)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refdiscounttypes/GetRefDiscountTypes"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refdiscounttypes"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefdiscounttypelist)(result)
						Return cdl.refdiscounttypes

					End Function
				
					''' <summary>
					''' Keyed lookup for a discount type. It uses RequestwithDetails, so no
					''' DataQuery is sent.
					''' </summary>
					Public Function GetRefDiscountTypeWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefDiscountType)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refdiscounttypes/GetRefDiscountTypeWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refdiscounttypes"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefdiscounttypelist)(result)
						Return cdl.refdiscounttypes

					End Function

					''' <summary>
					''' Batch update for discount types. The list returned is parsed from the reply
					''' into dtorefdiscounttypelist.
					''' </summary>
					Public Function UpdateRefDiscountTypes(dto As PosCommon.dtoRefDiscountType(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefDiscountType)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refdiscounttypes/UpdateRefDiscountTypes"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refdiscounttypes"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefdiscounttypelist)(result)
						Return cdl.refdiscounttypes

					End Function
				
#End Region
#Region "RefMixMatchCriteria"
					''' <summary>
					''' Query read for mix-match criteria rows. The route segment, marker and
					''' wrapper property all spell refmixmatchcriterias.
					''' </summary>
					Public Function GetRefMixMatchCriterias(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefMixMatchCriteria)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refmixmatchcriterias/GetRefMixMatchCriterias"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refmixmatchcriterias"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefmixmatchcriterialist)(result)
						Return cdl.refmixmatchcriterias

					End Function
				
					''' <summary>
					''' Keyed lookup for mix-match criteria. Its reply shares the list wrapper with
					''' the query call.
					''' </summary>
					Public Function GetRefMixMatchCriteriaWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefMixMatchCriteria)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refmixmatchcriterias/GetRefMixMatchCriteriaWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refmixmatchcriterias"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefmixmatchcriterialist)(result)
						Return cdl.refmixmatchcriterias

					End Function

					''' <summary>
					''' Batch update for mix-match criteria. The empty and Nothing arrays are
					''' handled the same way as in the other update methods.
					''' </summary>
					Public Function UpdateRefMixMatchCriterias(dto As PosCommon.dtoRefMixMatchCriteria(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefMixMatchCriteria)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refmixmatchcriterias/UpdateRefMixMatchCriterias"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refmixmatchcriterias"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefmixmatchcriterialist)(result)
						Return cdl.refmixmatchcriterias

					End Function
				
#End Region
#Region "RefDiscountLevel"
					''' <summary>
					''' Query read for discount level rows. The reply is parsed into
					''' dtorefdiscountlevellist.
					''' </summary>
					Public Function GetRefDiscountLevels(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefDiscountLevel)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refdiscountlevels/GetRefDiscountLevels"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refdiscountlevels"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefdiscountlevellist)(result)
						Return cdl.refdiscountlevels

					End Function
				
					''' <summary>
					''' Keyed lookup for a discount level. Only the Id and UserAuth go into the
					''' request.
					''' </summary>
					Public Function GetRefDiscountLevelWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefDiscountLevel)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refdiscountlevels/GetRefDiscountLevelWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refdiscountlevels"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefdiscountlevellist)(result)
						Return cdl.refdiscountlevels

					End Function

					''' <summary>
					''' Batch update for discount levels. The whole array travels in a single
					''' request.
					''' </summary>
					Public Function UpdateRefDiscountLevels(dto As PosCommon.dtoRefDiscountLevel(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefDiscountLevel)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refdiscountlevels/UpdateRefDiscountLevels"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refdiscountlevels"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefdiscountlevellist)(result)
						Return cdl.refdiscountlevels

					End Function
				
#End Region
#Region "RefZone"
					''' <summary>
					''' Query read for zone reference rows. It follows the same build, wrap, send
					''' and parse order as every other method here.
					''' </summary>
					Public Function GetRefZones(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefZone)
						Dim req As New Request
						req.dq = dq
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refzones/GetRefZones"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refzones"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefzonelist)(result)
						Return cdl.refzones

					End Function
				
					''' <summary>
					''' Keyed lookup for a zone. The answer is a list taken from the refzones
					''' property.
					''' </summary>
					Public Function GetRefZoneWithDetails(ByVal Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefZone)
						Dim req As New RequestwithDetails
						req.Id = Id
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refzones/GetRefZoneWithDetails"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refzones"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefzonelist)(result)
						Return cdl.refzones

					End Function

					''' <summary>
					''' Batch update for zones. The reply, not the dto array, supplies the returned
					''' list.
					''' </summary>
					Public Function UpdateRefZones(dto As PosCommon.dtoRefZone(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefZone)
						Dim req As New Request
						req.updatelist = dto
						req.ua = ua

						Dim urreq As New urlrequest
						urreq.url = "/refzones/UpdateRefZones"
						urreq.body = JsonConvert.SerializeObject(req, Formatting.None)
						Dim rawText = JsonConvert.SerializeObject(urreq, Formatting.None)
						Dim result = SendRequest(rawText, "refzones"":")
						Dim cdl = JsonConvert.DeserializeObject(Of dtorefzonelist)(result)
						' The returned list is the only output of the update. Nothing here merges
						' it back into the array that was passed in.
						Return cdl.refzones

					End Function
				
#End Region

End Class
