' Wraps a set of remote report endpoints as typed calls. Each public function fills a request
' object and packs it with an endpoint path into a urlrequest. It then hands the resulting JSON to
' SendRequest and turns the reply back into a typed list. The functions come in threes per report
' kind: one takes a DataQuery, one takes a single Decimal Id and one takes an array of rows, and
' every one also carries the caller's UserAuth. None of these functions keeps state of its own:
' each call builds fresh request objects, so they need no particular call order. Within a method,
' the path segment, the marker string given to SendRequest and the list property read from the
' reply all share one lowercase report name.
Partial Public Class EmitterDataService

	''' <summary>
	''' Returns the activity report rows described by dq. This function does no filtering, paging or
	''' sorting itself; dq is only serialized into the inner body and sent along.
	''' </summary>
	Public Function GetV_GiftCardActivityReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_GiftCardActivityReport)
		' Request serves both the query and the update functions. Here only dq and ua are set, so
		' updatelist keeps whatever value a new Request starts with.
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		' The path is the lowercase report segment followed by the method name as a literal,
		' giving "/v_giftcardactivityreports/GetV_GiftCardActivityReports". Renaming this function
		' does not change the path that is sent.
		urlreq.url = "/v_giftcardactivityreports/" & "GetV_GiftCardActivityReports"
		' Serializing twice nests one JSON text inside another. The request becomes a string here,
		' and when urlreq is serialized below, that string is escaped, so its quotes travel as \"
		' inside the outer text. Formatting.None keeps both texts compact, with no line breaks or
		' indentation.
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		' body is the only thing SendRequest receives about the call. It carries the path and the
		' already serialized request together in a single JSON text.
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' The second argument is the reply's property name followed by a double quote (Chr(34))
		' and a colon: here the 27 characters v_giftcardactivityreports": (25 for the name, plus
		' 2). It has the same spelling as the v_giftcardactivityreports property read on the next
		' line.
		Dim Result As dtoV_GiftCardActivityReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_GiftCardActivityReportList)(SendRequest(body, "v_giftcardactivityreports" & Chr(34) & ":"))
		' If the deserialized object is Nothing, this member access throws a
		' NullReferenceException. If only the property is Nothing, Nothing is returned to the
		' caller.
		Return Result.v_giftcardactivityreports
	End Function

	''' <summary>
	''' Fetches by one Id through RequestwithDetails instead of Request, so no DataQuery is sent.
	''' The reply is still read as a list, which may hold zero, one or several rows depending on
	''' what comes back.
	''' </summary>
	Public Function GetV_GiftCardActivityReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_GiftCardActivityReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_giftcardactivityreports/" & "GetV_GiftCardActivityReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' Uses the same list type and marker as the query call, so both calls depend on the reply
		' having the same outer shape.
		Dim Result As dtoV_GiftCardActivityReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_GiftCardActivityReportList)(SendRequest(body, "v_giftcardactivityreports" & Chr(34) & ":"))
		Return Result.v_giftcardactivityreports
	End Function

	''' <summary>
	''' Sends the caller's rows in one request. The function returns the list found in the reply,
	''' not the array it was given. A Nothing or empty array is not checked here and is sent as is.
	''' </summary>
	Public Function UpdateV_GiftCardActivityReports(dto() As PosCommon.dtoV_GiftCardActivityReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_GiftCardActivityReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		' Only updatelist and ua are filled for an update, so dq stays at the default of the new
		' Request, just as updatelist does in the query functions.
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_giftcardactivityreports/" & "UpdateV_GiftCardActivityReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_GiftCardActivityReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_GiftCardActivityReportList)(SendRequest(body, "v_giftcardactivityreports" & Chr(34) & ":"))
		Return Result.v_giftcardactivityreports
	End Function

	''' <summary>
	''' Queries the balances report. The Request, the double serialization and the reply handling
	''' match GetV_GiftCardActivityReports, differing only in the segment
	''' "/v_giftcardbalancesreports/", the marker and the list type dtoV_GiftCardBalancesReportList.
	''' </summary>
	Public Function GetV_GiftCardBalancesReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_GiftCardBalancesReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_giftcardbalancesreports/" & "GetV_GiftCardBalancesReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' The marker here is v_giftcardbalancesreports": with a trailing quote and colon. If the
		' reply carries no key that maps to the v_giftcardbalancesreports property, Newtonsoft
		' leaves that property at Nothing, and this function returns Nothing.
		Dim Result As dtoV_GiftCardBalancesReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_GiftCardBalancesReportList)(SendRequest(body, "v_giftcardbalancesreports" & Chr(34) & ":"))
		Return Result.v_giftcardbalancesreports
	End Function

	''' <summary>
	''' Single-Id lookup for balances. Id is a Decimal, so whole and fractional values alike are
	''' passed into the request as given, with no rounding or range check here.
	''' </summary>
	Public Function GetV_GiftCardBalancesReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_GiftCardBalancesReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_giftcardbalancesreports/" & "GetV_GiftCardBalancesReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_GiftCardBalancesReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_GiftCardBalancesReportList)(SendRequest(body, "v_giftcardbalancesreports" & Chr(34) & ":"))
		Return Result.v_giftcardbalancesreports
	End Function

	''' <summary>
	''' Update for balances rows. ua travels with the rows in the same inner body, so every update
	''' call sends the caller's UserAuth alongside the data.
	''' </summary>
	Public Function UpdateV_GiftCardBalancesReports(dto() As PosCommon.dtoV_GiftCardBalancesReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_GiftCardBalancesReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_giftcardbalancesreports/" & "UpdateV_GiftCardBalancesReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_GiftCardBalancesReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_GiftCardBalancesReportList)(SendRequest(body, "v_giftcardbalancesreports" & Chr(34) & ":"))
		Return Result.v_giftcardbalancesreports
	End Function

	''' <summary>
	''' Security log query. Only the dq and ua fields of a fresh Request are set, so each call
	''' starts from the request type's defaults rather than from an earlier call.
	''' </summary>
	Public Function GetV_SecurityLogs(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_SecurityLog)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_securitylogs/" & "GetV_SecurityLogs"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' The marker is the 16 characters v_securitylogs": (14 for the name, then a quote and a
		' colon).
		Dim Result As dtoV_SecurityLogList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_SecurityLogList)(SendRequest(body, "v_securitylogs" & Chr(34) & ":"))
		' Hands back the List(Of dtoV_SecurityLog) held by the deserialized wrapper; the caller
		' receives that list object itself.
		Return Result.v_securitylogs
	End Function

	''' <summary>
	''' Security log lookup by Id. The path "/v_securitylogs/GetV_SecurityLogWithDetails" uses the
	''' singular name, while the marker and the list property stay plural.
	''' </summary>
	Public Function GetV_SecurityLogWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_SecurityLog)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_securitylogs/" & "GetV_SecurityLogWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_SecurityLogList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_SecurityLogList)(SendRequest(body, "v_securitylogs" & Chr(34) & ":"))
		Return Result.v_securitylogs
	End Function

	''' <summary>
	''' Update call for security log rows. Like the other update functions, it builds a Request
	''' rather than a RequestwithDetails and leaves dq unset.
	''' </summary>
	Public Function UpdateV_SecurityLogs(dto() As PosCommon.dtoV_SecurityLog, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_SecurityLog)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_securitylogs/" & "UpdateV_SecurityLogs"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_SecurityLogList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_SecurityLogList)(SendRequest(body, "v_securitylogs" & Chr(34) & ":"))
		Return Result.v_securitylogs
	End Function

	''' <summary>
	''' MfgOrder report query, built the same way as the other query functions, with the segment
	''' "/v_mfgorderreports/".
	''' </summary>
	Public Function GetV_MfgOrderReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_MfgOrderReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_mfgorderreports/" & "GetV_MfgOrderReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' Deserialization is typed to dtoV_MfgOrderReportList. A reply that is not valid JSON for
		' that type makes DeserializeObject throw, and the exception reaches the caller because
		' nothing here catches it.
		Dim Result As dtoV_MfgOrderReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_MfgOrderReportList)(SendRequest(body, "v_mfgorderreports" & Chr(34) & ":"))
		Return Result.v_mfgorderreports
	End Function

	''' <summary>
	''' By-Id form for MfgOrder reports. It returns a list, not a single row, so callers must handle
	''' an empty or multi-row result themselves.
	''' </summary>
	Public Function GetV_MfgOrderReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_MfgOrderReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_mfgorderreports/" & "GetV_MfgOrderReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_MfgOrderReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_MfgOrderReportList)(SendRequest(body, "v_mfgorderreports" & Chr(34) & ":"))
		Return Result.v_mfgorderreports
	End Function

	''' <summary>
	''' Update form for MfgOrder reports. The array is serialized inside the inner body, so its rows
	''' are escaped once more when urlreq is serialized.
	''' </summary>
	Public Function UpdateV_MfgOrderReports(dto() As PosCommon.dtoV_MfgOrderReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_MfgOrderReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_mfgorderreports/" & "UpdateV_MfgOrderReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_MfgOrderReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_MfgOrderReportList)(SendRequest(body, "v_mfgorderreports" & Chr(34) & ":"))
		Return Result.v_mfgorderreports
	End Function

	''' <summary>
	''' PromoSalesByItem report query. Its segment, marker and property all use the name
	''' v_promosalesbyitemreports.
	''' </summary>
	Public Function GetV_PromoSalesByItemReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_PromoSalesByItemReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_promosalesbyitemreports/" & "GetV_PromoSalesByItemReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' Whatever SendRequest returns goes straight into DeserializeObject. Nothing between the
		' two calls alters the text, so any shaping of the reply happens inside SendRequest.
		Dim Result As dtoV_PromoSalesByItemReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_PromoSalesByItemReportList)(SendRequest(body, "v_promosalesbyitemreports" & Chr(34) & ":"))
		Return Result.v_promosalesbyitemreports
	End Function

	''' <summary>
	''' By-Id lookup for PromoSalesByItem rows, sent to the path ending in
	''' GetV_PromoSalesByItemReportWithDetails.
	''' </summary>
	Public Function GetV_PromoSalesByItemReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_PromoSalesByItemReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_promosalesbyitemreports/" & "GetV_PromoSalesByItemReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_PromoSalesByItemReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_PromoSalesByItemReportList)(SendRequest(body, "v_promosalesbyitemreports" & Chr(34) & ":"))
		Return Result.v_promosalesbyitemreports
	End Function

	''' <summary>
	''' Update form for PromoSalesByItem rows. Like every function here, its return value comes only
	''' from the reply's v_promosalesbyitemreports property.
	''' </summary>
	Public Function UpdateV_PromoSalesByItemReports(dto() As PosCommon.dtoV_PromoSalesByItemReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_PromoSalesByItemReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_promosalesbyitemreports/" & "UpdateV_PromoSalesByItemReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_PromoSalesByItemReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_PromoSalesByItemReportList)(SendRequest(body, "v_promosalesbyitemreports" & Chr(34) & ":"))
		Return Result.v_promosalesbyitemreports
	End Function

	''' <summary>
	''' ScannedLot report query with the segment "/v_scannedlotreports/". Apart from names, it
	''' matches the other query functions line for line.
	''' </summary>
	Public Function GetV_ScannedLotReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_ScannedLotReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_scannedlotreports/" & "GetV_ScannedLotReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' The marker is v_scannedlotreports": (19 characters for the name plus the quote and
		' colon, 21 in all).
		Dim Result As dtoV_ScannedLotReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_ScannedLotReportList)(SendRequest(body, "v_scannedlotreports" & Chr(34) & ":"))
		Return Result.v_scannedlotreports
	End Function

	''' <summary>
	''' By-Id form for ScannedLot reports. The Id and ua are the only data the inner body carries
	''' for this call.
	''' </summary>
	Public Function GetV_ScannedLotReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_ScannedLotReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_scannedlotreports/" & "GetV_ScannedLotReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_ScannedLotReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_ScannedLotReportList)(SendRequest(body, "v_scannedlotreports" & Chr(34) & ":"))
		Return Result.v_scannedlotreports
	End Function

	''' <summary>
	''' Update form for ScannedLot rows. The array passes through without validation, so rows of any
	''' content, including duplicates, are sent as given.
	''' </summary>
	Public Function UpdateV_ScannedLotReports(dto() As PosCommon.dtoV_ScannedLotReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_ScannedLotReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_scannedlotreports/" & "UpdateV_ScannedLotReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_ScannedLotReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_ScannedLotReportList)(SendRequest(body, "v_scannedlotreports" & Chr(34) & ":"))
		Return Result.v_scannedlotreports
	End Function

	''' <summary>
	''' VendorInvoice report query with the segment "/v_vendorinvoicereports/".
	''' </summary>
	Public Function GetV_VendorInvoiceReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorInvoiceReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_vendorinvoicereports/" & "GetV_VendorInvoiceReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' Both serializations happen before SendRequest is called. An error in serializing dq or
		' ua therefore throws before anything is sent.
		Dim Result As dtoV_VendorInvoiceReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_VendorInvoiceReportList)(SendRequest(body, "v_vendorinvoicereports" & Chr(34) & ":"))
		Return Result.v_vendorinvoicereports
	End Function

	''' <summary>
	''' By-Id form for VendorInvoice reports, read back through dtoV_VendorInvoiceReportList like
	''' the query form.
	''' </summary>
	Public Function GetV_VendorInvoiceReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorInvoiceReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_vendorinvoicereports/" & "GetV_VendorInvoiceReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_VendorInvoiceReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_VendorInvoiceReportList)(SendRequest(body, "v_vendorinvoicereports" & Chr(34) & ":"))
		Return Result.v_vendorinvoicereports
	End Function

	''' <summary>
	''' Update form for VendorInvoice rows, sent to the path ending in UpdateV_VendorInvoiceReports.
	''' </summary>
	Public Function UpdateV_VendorInvoiceReports(dto() As PosCommon.dtoV_VendorInvoiceReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorInvoiceReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_vendorinvoicereports/" & "UpdateV_VendorInvoiceReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_VendorInvoiceReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_VendorInvoiceReportList)(SendRequest(body, "v_vendorinvoicereports" & Chr(34) & ":"))
		Return Result.v_vendorinvoicereports
	End Function

	''' <summary>
	''' DeadStock report query with the segment "/v_deadstockreports/".
	''' </summary>
	Public Function GetV_DeadStockReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_DeadStockReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_deadstockreports/" & "GetV_DeadStockReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' The marker is v_deadstockreports": (18 characters for the name, 20 with the quote and
		' colon).
		Dim Result As dtoV_DeadStockReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_DeadStockReportList)(SendRequest(body, "v_deadstockreports" & Chr(34) & ":"))
		Return Result.v_deadstockreports
	End Function

	''' <summary>
	''' By-Id form for DeadStock reports. It returns the same list type as the query form.
	''' </summary>
	Public Function GetV_DeadStockReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_DeadStockReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_deadstockreports/" & "GetV_DeadStockReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_DeadStockReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_DeadStockReportList)(SendRequest(body, "v_deadstockreports" & Chr(34) & ":"))
		Return Result.v_deadstockreports
	End Function

	''' <summary>
	''' Update form for DeadStock rows. Only the list in the reply is returned; the array passed in
	''' is not handed back.
	''' </summary>
	Public Function UpdateV_DeadStockReports(dto() As PosCommon.dtoV_DeadStockReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_DeadStockReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_deadstockreports/" & "UpdateV_DeadStockReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_DeadStockReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_DeadStockReportList)(SendRequest(body, "v_deadstockreports" & Chr(34) & ":"))
		Return Result.v_deadstockreports
	End Function

	''' <summary>
	''' CurrentSpecialPrices report query with the segment "/v_currentspecialpricesreports/".
	''' </summary>
	Public Function GetV_CurrentSpecialPricesReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_CurrentSpecialPricesReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_currentspecialpricesreports/" & "GetV_CurrentSpecialPricesReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' The list type is dtoV_CurrentSpecialPricesReportList, and its
		' v_currentspecialpricesreports property is read on the next line, matching the marker's
		' spelling.
		Dim Result As dtoV_CurrentSpecialPricesReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_CurrentSpecialPricesReportList)(SendRequest(body, "v_currentspecialpricesreports" & Chr(34) & ":"))
		Return Result.v_currentspecialpricesreports
	End Function

	''' <summary>
	''' By-Id form for CurrentSpecialPrices reports.
	''' </summary>
	Public Function GetV_CurrentSpecialPricesReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_CurrentSpecialPricesReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_currentspecialpricesreports/" & "GetV_CurrentSpecialPricesReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_CurrentSpecialPricesReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_CurrentSpecialPricesReportList)(SendRequest(body, "v_currentspecialpricesreports" & Chr(34) & ":"))
		Return Result.v_currentspecialpricesreports
	End Function

	''' <summary>
	''' Update form for CurrentSpecialPrices rows. Request is used, so no Id is set even though the
	''' rows are sent.
	''' </summary>
	Public Function UpdateV_CurrentSpecialPricesReports(dto() As PosCommon.dtoV_CurrentSpecialPricesReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_CurrentSpecialPricesReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_currentspecialpricesreports/" & "UpdateV_CurrentSpecialPricesReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_CurrentSpecialPricesReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_CurrentSpecialPricesReportList)(SendRequest(body, "v_currentspecialpricesreports" & Chr(34) & ":"))
		Return Result.v_currentspecialpricesreports
	End Function

	''' <summary>
	''' InventoryReceipt report query with the segment "/v_inventoryreceiptreports/".
	''' </summary>
	Public Function GetV_InventoryReceiptReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryReceiptReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_inventoryreceiptreports/" & "GetV_InventoryReceiptReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' The marker is v_inventoryreceiptreports": (25 characters for the name plus the quote and
		' colon, 27 in all).
		Dim Result As dtoV_InventoryReceiptReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_InventoryReceiptReportList)(SendRequest(body, "v_inventoryreceiptreports" & Chr(34) & ":"))
		Return Result.v_inventoryreceiptreports
	End Function

	''' <summary>
	''' By-Id form for InventoryReceipt reports.
	''' </summary>
	Public Function GetV_InventoryReceiptReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryReceiptReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_inventoryreceiptreports/" & "GetV_InventoryReceiptReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_InventoryReceiptReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_InventoryReceiptReportList)(SendRequest(body, "v_inventoryreceiptreports" & Chr(34) & ":"))
		Return Result.v_inventoryreceiptreports
	End Function

	''' <summary>
	''' Update form for InventoryReceipt rows, sent to the path ending in
	''' UpdateV_InventoryReceiptReports.
	''' </summary>
	Public Function UpdateV_InventoryReceiptReports(dto() As PosCommon.dtoV_InventoryReceiptReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryReceiptReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_inventoryreceiptreports/" & "UpdateV_InventoryReceiptReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_InventoryReceiptReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_InventoryReceiptReportList)(SendRequest(body, "v_inventoryreceiptreports" & Chr(34) & ":"))
		Return Result.v_inventoryreceiptreports
	End Function

	''' <summary>
	''' InventoryAdjustDtl report query with the segment "/v_inventoryadjustdtlreports/".
	''' </summary>
	Public Function GetV_InventoryAdjustDtlReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryAdjustDtlReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_inventoryadjustdtlreports/" & "GetV_InventoryAdjustDtlReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' The name is spelled the same in the marker and in the v_inventoryadjustdtlreports
		' property read below, which differs from the ByAccountSet functions that follow.
		Dim Result As dtoV_InventoryAdjustDtlReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_InventoryAdjustDtlReportList)(SendRequest(body, "v_inventoryadjustdtlreports" & Chr(34) & ":"))
		Return Result.v_inventoryadjustdtlreports
	End Function

	''' <summary>
	''' By-Id form for InventoryAdjustDtl reports.
	''' </summary>
	Public Function GetV_InventoryAdjustDtlReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryAdjustDtlReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_inventoryadjustdtlreports/" & "GetV_InventoryAdjustDtlReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_InventoryAdjustDtlReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_InventoryAdjustDtlReportList)(SendRequest(body, "v_inventoryadjustdtlreports" & Chr(34) & ":"))
		Return Result.v_inventoryadjustdtlreports
	End Function

	''' <summary>
	''' Update form for InventoryAdjustDtl rows.
	''' </summary>
	Public Function UpdateV_InventoryAdjustDtlReports(dto() As PosCommon.dtoV_InventoryAdjustDtlReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryAdjustDtlReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_inventoryadjustdtlreports/" & "UpdateV_InventoryAdjustDtlReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_InventoryAdjustDtlReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_InventoryAdjustDtlReportList)(SendRequest(body, "v_inventoryadjustdtlreports" & Chr(34) & ":"))
		Return Result.v_inventoryadjustdtlreports
	End Function

	''' <summary>
	''' InventoryAdjustByAccountSet report query, the longest name here, with the segment
	''' "/v_inventoryadjustbyaccountsetreports/".
	''' </summary>
	Public Function GetV_InventoryAdjustByAccountSetReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryAdjustByAccountSetReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.dq = dq
		request.ua = ua
		urlreq.url = "/v_inventoryadjustbyaccountsetreports/" & "GetV_InventoryAdjustByAccountSetReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		' The marker is v_inventoryadjustbyaccountsetreports": (36 characters for the name, 38
		' with the quote and colon).
		Dim Result As dtoV_InventoryAdjustByAccountSetReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_InventoryAdjustByAccountSetReportList)(SendRequest(body, "v_inventoryadjustbyaccountsetreports" & Chr(34) & ":"))
		Return Result.v_inventoryadjustbyaccountsetreports
	End Function

	''' <summary>
	''' By-Id form for InventoryAdjustByAccountSet reports. It returns the same list type as the
	''' query form.
	''' </summary>
	Public Function GetV_InventoryAdjustByAccountSetReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryAdjustByAccountSetReport)
		Dim request As RequestwithDetails = New RequestwithDetails
		Dim urlreq As urlrequest = New urlrequest
		request.Id = Id
		request.ua = ua
		urlreq.url = "/v_inventoryadjustbyaccountsetreports/" & "GetV_InventoryAdjustByAccountSetReportWithDetails"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_InventoryAdjustByAccountSetReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_InventoryAdjustByAccountSetReportList)(SendRequest(body, "v_inventoryadjustbyaccountsetreports" & Chr(34) & ":"))
		Return Result.v_inventoryadjustbyaccountsetreports
	End Function

	''' <summary>
	''' Update form for InventoryAdjustByAccountSet rows. As in every update function here, the
	''' result is the reply's list, and a Nothing wrapper throws on the property access.
	''' </summary>
	Public Function UpdateV_InventoryAdjustByAccountSetReports(dto() As PosCommon.dtoV_InventoryAdjustByAccountSetReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryAdjustByAccountSetReport)
		Dim request As Request = New Request
		Dim urlreq As urlrequest = New urlrequest
		request.updatelist = dto
		request.ua = ua
		urlreq.url = "/v_inventoryadjustbyaccountsetreports/" & "UpdateV_InventoryAdjustByAccountSetReports"
		urlreq.body = Newtonsoft.Json.JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim body As String = Newtonsoft.Json.JsonConvert.SerializeObject(urlreq, Newtonsoft.Json.Formatting.None)
		Dim Result As dtoV_InventoryAdjustByAccountSetReportList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtoV_InventoryAdjustByAccountSetReportList)(SendRequest(body, "v_inventoryadjustbyaccountsetreports" & Chr(34) & ":"))
		Return Result.v_inventoryadjustbyaccountsetreports
	End Function
End Class
