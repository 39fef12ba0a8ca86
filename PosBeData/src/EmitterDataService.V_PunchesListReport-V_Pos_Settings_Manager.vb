' Wraps a set of remote view endpoints as typed calls. Each public function packs its arguments
' into a Request or a RequestwithDetails and serializes that to JSON. It nests that JSON as the
' body of a urlrequest naming the route, serializes the envelope again and passes it to
' SendRequest from another part of this partial class. The reply string is deserialized into a
' list wrapper type, and the method returns that wrapper's list property. Entities follow up to
' three shapes: a query by DataQuery, a fetch by decimal Id and an update that sends an array
' back. No state is kept between calls, and each call waits for its reply string before returning.
Imports PosCommon
Imports Newtonsoft.Json
Imports GalriVik


Partial Public Class EmitterDataService

    ''' <summary>
    ''' Fetches punch list report rows that match the DataQuery. Only dq and ua are set, so
    ''' updatelist keeps whatever default the Request type gives it. The result is the list the
    ''' server put under the v_puncheslistreports key, passed back without filtering or sorting
    ''' here.
    ''' </summary>
    Public Function GetV_PunchesListReports(dq As DataQuery, ua As UserAuth) As List(Of dtoV_PunchesListReport)
        ' A new Request per call means nothing from an earlier call carries into this one; the
        ' object is only used until it is serialized.
        Dim r As New Request
        r.dq = dq
        ' ua travels inside the serialized body on every call, so each request carries its own
        ' credentials and nothing about the user is cached here.
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        ' The path is relative and starts with a slash; no host or scheme is set in these methods.
        ' The route folder is lower case while the action keeps its mixed case, and both are sent
        ' literally.
        urlreq.url = "/v_puncheslistreports/GetV_PunchesListReports"
        ' Formatting.None keeps the inner JSON compact. Because this string becomes a property of
        ' urlreq, the next serialization escapes it a second time, e.g. a body of {"dq":{...}}
        ' travels as "body":"{\"dq\":{...}}" inside the envelope.
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        ' The envelope carries both the route and the body, so SendRequest receives one string and
        ' gets the route from inside it rather than as a separate argument.
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        ' The second argument is the reply key name followed by a double quote and a colon. It
        ' names the same JSON property the wrapper type is read through on the return line; how
        ' SendRequest uses it is decided inside that method.
        Dim server_res As String = SendRequest(domainreq, "v_puncheslistreports"":")
        ' Nothing here catches exceptions, so failures from SendRequest or from a malformed reply
        ' reach the caller. A reply that deserializes to Nothing makes the return line raise
        ' NullReferenceException.
        Dim res As dtov_puncheslistreportlist = JsonConvert.DeserializeObject(Of dtov_puncheslistreportlist)(server_res)
        ' If the reply lacks the v_puncheslistreports key, the property keeps whatever value the
        ' wrapper type starts with. Callers may then see Nothing rather than an empty list.
        Return res.v_puncheslistreports
    End Function



    ''' <summary>
    ''' Looks up by a single Id yet still returns a list, because the reply is read through the same
    ''' list wrapper as the query call. Callers expecting one record must take the first element and
    ''' handle an empty list.
    ''' </summary>
    Public Function GetV_PunchesListReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_PunchesListReport)
        ' RequestwithDetails carries only Id and ua, not a DataQuery. Json.NET writes a Decimal Id
        ' as a JSON number with a decimal place, e.g. 42 becomes 42.0.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_puncheslistreports/GetV_PunchesListReportWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_puncheslistreports"":")
        Dim res As dtov_puncheslistreportlist = JsonConvert.DeserializeObject(Of dtov_puncheslistreportlist)(server_res)
        Return res.v_puncheslistreports
    End Function

    ''' <summary>
    ''' Sends the given rows back for update and returns the list the server replies with, which can
    ''' differ from the input in count and values. The method does not compare the two, and an empty
    ''' array is still serialized and sent.
    ''' </summary>
    Public Function UpdateV_PunchesListReports(dto As dtoV_PunchesListReport(), ua As UserAuth) As List(Of dtoV_PunchesListReport)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_puncheslistreports/UpdateV_PunchesListReports"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        ' Update replies are read under the same key as query replies, so this call expects the
        ' same wrapper shape back.
        Dim server_res As String = SendRequest(domainreq, "v_puncheslistreports"":")
        Dim res As dtov_puncheslistreportlist = JsonConvert.DeserializeObject(Of dtov_puncheslistreportlist)(server_res)
        Return res.v_puncheslistreports
    End Function

     ''' <summary>
     ''' Suspended sale rows by query, using the same envelope as the punch report calls with only
     ''' the route and reply key changed. Adding an entity in this pattern means keeping three names
     ''' in step: the route, the key string and the wrapper property.
     ''' </summary>
     Public Function GetV_Sale_Suspends(dq As DataQuery, ua As UserAuth) As List(Of dtoV_Sale_Suspend)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_sale_suspends/GetV_Sale_Suspends"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        ' The compiler does not check this key string against
        ' dtov_sale_suspendlist.v_sale_suspends, so renaming one means renaming the other by hand.
        Dim server_res As String = SendRequest(domainreq, "v_sale_suspends"":")
        Dim res As dtov_sale_suspendlist = JsonConvert.DeserializeObject(Of dtov_sale_suspendlist)(server_res)
        Return res.v_sale_suspends
    End Function



    ''' <summary>
    ''' Single-Id fetch for suspended sales. The Id is sent as given, with no check here for zero or
    ''' negative values.
    ''' </summary>
    Public Function GetV_Sale_SuspendWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Sale_Suspend)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_sale_suspends/GetV_Sale_SuspendWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_sale_suspends"":")
        Dim res As dtov_sale_suspendlist = JsonConvert.DeserializeObject(Of dtov_sale_suspendlist)(server_res)
        Return res.v_sale_suspends
    End Function

     ''' <summary>
     ''' Update for suspended sales. Passing Nothing as dto sets updatelist to Nothing, and the
     ''' request is still sent.
     ''' </summary>
     Public Function UpdateV_Sale_Suspends(dto As dtoV_Sale_Suspend(), ua As UserAuth) As List(Of dtoV_Sale_Suspend)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_sale_suspends/UpdateV_Sale_Suspends"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_sale_suspends"":")
        Dim res As dtov_sale_suspendlist = JsonConvert.DeserializeObject(Of dtov_sale_suspendlist)(server_res)
        Return res.v_sale_suspends
    End Function

     ''' <summary>
     ''' Inventory locator query. The v_inventorylocators route folder is also used by the warehouse
     ''' calls further down, but this call reads the v_inventorylocators key.
     ''' </summary>
     Public Function GetV_InventoryLocators(dq As DataQuery, ua As UserAuth) As List(Of dtoV_InventoryLocator)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_inventorylocators/GetV_InventoryLocators"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_inventorylocators"":")
        ' The declared type of res decides which DTO class each element becomes; the property read
        ' on the next line decides which part of the reply is returned.
        Dim res As dtov_inventorylocatorlist = JsonConvert.DeserializeObject(Of dtov_inventorylocatorlist)(server_res)
        Return res.v_inventorylocators
    End Function



    ''' <summary>
    ''' Id fetch for inventory locators, posted to the same route folder and read under the same key
    ''' as the query.
    ''' </summary>
    Public Function GetV_InventoryLocatorWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_InventoryLocator)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_inventorylocators/GetV_InventoryLocatorWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_inventorylocators"":")
        Dim res As dtov_inventorylocatorlist = JsonConvert.DeserializeObject(Of dtov_inventorylocatorlist)(server_res)
        Return res.v_inventorylocators
    End Function

     ''' <summary>
     ''' Update for inventory locators. It returns the server's list rather than the array passed
     ''' in, so callers should use the result to see values as the server holds them.
     ''' </summary>
     Public Function UpdateV_InventoryLocators(dto As dtoV_InventoryLocator(), ua As UserAuth) As List(Of dtoV_InventoryLocator)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_inventorylocators/UpdateV_InventoryLocators"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_inventorylocators"":")
        Dim res As dtov_inventorylocatorlist = JsonConvert.DeserializeObject(Of dtov_inventorylocatorlist)(server_res)
        Return res.v_inventorylocators
    End Function


    ''' <summary>
    ''' Warehouse view of inventory locators. It posts to the v_inventorylocators route folder but
    ''' reads a different reply key, v_inventorylocatorwarehouses, into its own wrapper type.
    ''' </summary>
    Public Function GetV_InventoryLocatorWarehouses(dq As DataQuery, ua As UserAuth) As List(Of dtoV_InventoryLocatorWarehouse)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_inventorylocators/GetV_InventoryLocatorWarehouses"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        ' The key differs from the route folder here; it must match the property of
        ' dtov_inventorylocatorwarehouselist, not the route.
        Dim server_res As String = SendRequest(domainreq, "v_inventorylocatorwarehouses"":")
        Dim res As dtov_inventorylocatorwarehouselist = JsonConvert.DeserializeObject(Of dtov_inventorylocatorwarehouselist)(server_res)
        Return res.v_inventorylocatorwarehouses
    End Function

    ''' <summary>
    ''' Uses the same route folder and key pairing as the warehouse query, with the Id request
    ''' shape.
    ''' </summary>
    Public Function GetV_InventoryLocatorWarehouseWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_InventoryLocatorWarehouse)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_inventorylocators/GetV_InventoryLocatorWarehouseWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_inventorylocatorwarehouses"":")
        Dim res As dtov_inventorylocatorwarehouselist = JsonConvert.DeserializeObject(Of dtov_inventorylocatorwarehouselist)(server_res)
        Return res.v_inventorylocatorwarehouses
    End Function

    ''' <summary>
    ''' The public name UpdateV_InventoryWarehouseLocators orders its words differently from the
    ''' endpoint UpdateV_InventoryLocatorWarehouses it calls. Search by the URL string when tracing
    ''' which handler receives it.
    ''' </summary>
    Public Function UpdateV_InventoryWarehouseLocators(dto As dtoV_InventoryLocatorWarehouse(), ua As UserAuth) As List(Of dtoV_InventoryLocatorWarehouse)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        ' The server routes on this URL, so it decides which handler runs, whatever the method is
        ' called.
        urlreq.url = "/v_inventorylocators/UpdateV_InventoryLocatorWarehouses"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_inventorylocatorwarehouses"":")
        Dim res As dtov_inventorylocatorwarehouselist = JsonConvert.DeserializeObject(Of dtov_inventorylocatorwarehouselist)(server_res)
        Return res.v_inventorylocatorwarehouses
    End Function



    ''' <summary>
    ''' Sale detail lite rows by query. The DataQuery is serialized whole, and with no serializer
    ''' settings passed its null members are written as JSON nulls unless the type's own attributes
    ''' say otherwise.
    ''' </summary>
    Public Function GetV_SaleDtlLites(dq As DataQuery, ua As UserAuth) As List(Of dtoV_SaleDtlLite)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_saledtllites/GetV_SaleDtlLites"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_saledtllites"":")
        Dim res As dtov_saledtllitelist = JsonConvert.DeserializeObject(Of dtov_saledtllitelist)(server_res)
        Return res.v_saledtllites
    End Function



    ''' <summary>
    ''' Sale detail lite fetch by Id; it reads the same v_saledtllites key as the query, so both
    ''' calls share one wrapper type.
    ''' </summary>
    Public Function GetV_SaleDtlLiteWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_SaleDtlLite)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_saledtllites/GetV_SaleDtlLiteWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_saledtllites"":")
        Dim res As dtov_saledtllitelist = JsonConvert.DeserializeObject(Of dtov_saledtllitelist)(server_res)
        Return res.v_saledtllites
    End Function

    ''' <summary>
    ''' Update for sale detail lite rows; the array order is kept in the JSON updatelist, so rows
    ''' reach the server in the order the caller built them.
    ''' </summary>
    Public Function UpdateV_SaleDtlLites(dto As dtoV_SaleDtlLite(), ua As UserAuth) As List(Of dtoV_SaleDtlLite)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_saledtllites/UpdateV_SaleDtlLites"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_saledtllites"":")
        Dim res As dtov_saledtllitelist = JsonConvert.DeserializeObject(Of dtov_saledtllitelist)(server_res)
        Return res.v_saledtllites
    End Function

    ''' <summary>
    ''' Payment totals by query. Nothing here sums or checks amounts, so any totals are the values
    ''' as they arrive in the reply.
    ''' </summary>
    Public Function GetV_PaymentTotals(dq As DataQuery, ua As UserAuth) As List(Of dtoV_PaymentTotal)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_paymenttotals/GetV_PaymentTotals"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_paymenttotals"":")
        Dim res As dtov_paymenttotallist = JsonConvert.DeserializeObject(Of dtov_paymenttotallist)(server_res)
        Return res.v_paymenttotals
    End Function



    ''' <summary>
    ''' Payment total by Id. If the reply holds several rows, all of them are returned even though
    ''' only one Id was asked for.
    ''' </summary>
    Public Function GetV_PaymentTotalWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_PaymentTotal)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_paymenttotals/GetV_PaymentTotalWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_paymenttotals"":")
        Dim res As dtov_paymenttotallist = JsonConvert.DeserializeObject(Of dtov_paymenttotallist)(server_res)
        Return res.v_paymenttotals
    End Function

     ''' <summary>
     ''' Update for payment totals. Json.NET writes numbers with invariant culture, so the decimal
     ''' separator in the sent amounts does not depend on the machine's regional settings.
     ''' </summary>
     Public Function UpdateV_PaymentTotals(dto As dtoV_PaymentTotal(), ua As UserAuth) As List(Of dtoV_PaymentTotal)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_paymenttotals/UpdateV_PaymentTotals"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_paymenttotals"":")
        Dim res As dtov_paymenttotallist = JsonConvert.DeserializeObject(Of dtov_paymenttotallist)(server_res)
        Return res.v_paymenttotals
    End Function

    ''' <summary>
    ''' Department sales totals by query. A DataQuery of Nothing is written as a JSON null for dq
    ''' unless the Request type's attributes say otherwise, since no serializer settings are passed.
    ''' </summary>
    Public Function GetV_DeptSalesTotals(dq As DataQuery, ua As UserAuth) As List(Of dtoV_DeptSalesTotal)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_deptsalestotals/GetV_DeptSalesTotals"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_deptsalestotals"":")
        Dim res As dtov_deptsalestotallist = JsonConvert.DeserializeObject(Of dtov_deptsalestotallist)(server_res)
        Return res.v_deptsalestotals
    End Function



    ''' <summary>
    ''' Department sales total by Id. A fractional value such as 3.5 is sent as 3.5, with no
    ''' rounding here.
    ''' </summary>
    Public Function GetV_DeptSalesTotalWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_DeptSalesTotal)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_deptsalestotals/GetV_DeptSalesTotalWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_deptsalestotals"":")
        Dim res As dtov_deptsalestotallist = JsonConvert.DeserializeObject(Of dtov_deptsalestotallist)(server_res)
        Return res.v_deptsalestotals
    End Function

    ''' <summary>
    ''' Update for department sales totals; an array of three rows goes out as a three-element JSON
    ''' array in updatelist.
    ''' </summary>
    Public Function UpdateV_DeptSalesTotals(dto As dtoV_DeptSalesTotal(), ua As UserAuth) As List(Of dtoV_DeptSalesTotal)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_deptsalestotals/UpdateV_DeptSalesTotals"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_deptsalestotals"":")
        Dim res As dtov_deptsalestotallist = JsonConvert.DeserializeObject(Of dtov_deptsalestotallist)(server_res)
        Return res.v_deptsalestotals
    End Function

    ''' <summary>
    ''' Batch totals by query. Like the other calls here, it holds the calling thread until
    ''' SendRequest returns and the reply is parsed.
    ''' </summary>
    Public Function GetV_BatchTotals(dq As DataQuery, ua As UserAuth) As List(Of dtoV_BatchTotal)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_batchtotals/GetV_BatchTotals"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_batchtotals"":")
        Dim res As dtov_batchtotallist = JsonConvert.DeserializeObject(Of dtov_batchtotallist)(server_res)
        Return res.v_batchtotals
    End Function

    ''' <summary>
    ''' Batch total by Id. A zero Id gets no special handling and goes out as 0.0.
    ''' </summary>
    Public Function GetV_BatchTotalWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_BatchTotal)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_batchtotals/GetV_BatchTotalWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_batchtotals"":")
        Dim res As dtov_batchtotallist = JsonConvert.DeserializeObject(Of dtov_batchtotallist)(server_res)
        Return res.v_batchtotals
    End Function

    ''' <summary>
    ''' Update for batch totals. No status flag is read from the reply, so success here means only
    ''' that a list came back without an exception.
    ''' </summary>
    Public Function UpdateV_BatchTotals(dto As dtoV_BatchTotal(), ua As UserAuth) As List(Of dtoV_BatchTotal)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_batchtotals/UpdateV_BatchTotals"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_batchtotals"":")
        Dim res As dtov_batchtotallist = JsonConvert.DeserializeObject(Of dtov_batchtotallist)(server_res)
        Return res.v_batchtotals
    End Function


    ''' <summary>
    ''' Mfg discount rows by query, read from the v_mfgdiscounts key into dtov_mfgdiscountlist.
    ''' </summary>
    Public Function GetV_MfgDiscounts(dq As DataQuery, ua As UserAuth) As List(Of dtoV_MfgDiscount)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_mfgdiscounts/GetV_MfgDiscounts"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_mfgdiscounts"":")
        Dim res As dtov_mfgdiscountlist = JsonConvert.DeserializeObject(Of dtov_mfgdiscountlist)(server_res)
        Return res.v_mfgdiscounts
    End Function

    ''' <summary>
    ''' Mfg discount by Id. The wrapper dtov_mfgdiscountlist is shared with the query and update
    ''' calls, so a change to its shape affects all three.
    ''' </summary>
    Public Function GetV_MfgDiscountWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_MfgDiscount)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_mfgdiscounts/GetV_MfgDiscountWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_mfgdiscounts"":")
        Dim res As dtov_mfgdiscountlist = JsonConvert.DeserializeObject(Of dtov_mfgdiscountlist)(server_res)
        Return res.v_mfgdiscounts
    End Function

    ''' <summary>
    ''' Update for Mfg discounts. The DTO array is sent as the caller built it, with no defaults
    ''' filled in or fields cleared first.
    ''' </summary>
    Public Function UpdateV_MfgDiscounts(dto As dtoV_MfgDiscount(), ua As UserAuth) As List(Of dtoV_MfgDiscount)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_mfgdiscounts/UpdateV_MfgDiscounts"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_mfgdiscounts"":")
        Dim res As dtov_mfgdiscountlist = JsonConvert.DeserializeObject(Of dtov_mfgdiscountlist)(server_res)
        Return res.v_mfgdiscounts
    End Function


    ''' <summary>
    ''' Item last-sold lite rows by query. The DataQuery is serialized immediately and not stored,
    ''' so the caller may reuse or change it after the call returns.
    ''' </summary>
    Public Function GetV_ItemLastSoldLites(dq As DataQuery, ua As UserAuth) As List(Of dtoV_ItemLastSoldLite)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_itemlastsoldlites/GetV_ItemLastSoldLites"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_itemlastsoldlites"":")
        Dim res As dtov_itemlastsoldlitelist = JsonConvert.DeserializeObject(Of dtov_itemlastsoldlitelist)(server_res)
        Return res.v_itemlastsoldlites
    End Function

    ''' <summary>
    ''' Item last-sold lite by Id. The request and envelope objects stay local; only the
    ''' deserialized list leaves the method.
    ''' </summary>
    Public Function GetV_ItemLastSoldLiteWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_ItemLastSoldLite)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_itemlastsoldlites/GetV_ItemLastSoldLiteWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_itemlastsoldlites"":")
        Dim res As dtov_itemlastsoldlitelist = JsonConvert.DeserializeObject(Of dtov_itemlastsoldlitelist)(server_res)
        Return res.v_itemlastsoldlites
    End Function

    ''' <summary>
    ''' Update for item last-sold lite rows. The returned list is built from the reply, not from
    ''' dto, so edits to it do not change the caller's array.
    ''' </summary>
    Public Function UpdateV_ItemLastSoldLites(dto As dtoV_ItemLastSoldLite(), ua As UserAuth) As List(Of dtoV_ItemLastSoldLite)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_itemlastsoldlites/UpdateV_ItemLastSoldLites"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_itemlastsoldlites"":")
        Dim res As dtov_itemlastsoldlitelist = JsonConvert.DeserializeObject(Of dtov_itemlastsoldlitelist)(server_res)
        Return res.v_itemlastsoldlites
    End Function


    ''' <summary>
    ''' Item last-count lite rows by query. The whole reply string is parsed at once, so a large
    ''' result is briefly held in memory both as text and as objects.
    ''' </summary>
    Public Function GetV_ItemLastCountLites(dq As DataQuery, ua As UserAuth) As List(Of dtoV_ItemLastCountLite)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_itemlastcountlites/GetV_ItemLastCountLites"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_itemlastcountlites"":")
        Dim res As dtov_itemlastcountlitelist = JsonConvert.DeserializeObject(Of dtov_itemlastcountlitelist)(server_res)
        Return res.v_itemlastcountlites
    End Function

    ''' <summary>
    ''' Item last-count lite by Id. By default Json.NET matches reply property names to the
    ''' wrapper's members without regard to case, so a key differing only in case still fills
    ''' v_itemlastcountlites.
    ''' </summary>
    Public Function GetV_ItemLastCountLiteWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_ItemLastCountLite)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_itemlastcountlites/GetV_ItemLastCountLiteWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_itemlastcountlites"":")
        Dim res As dtov_itemlastcountlitelist = JsonConvert.DeserializeObject(Of dtov_itemlastcountlitelist)(server_res)
        Return res.v_itemlastcountlites
    End Function

    ''' <summary>
    ''' Update for item last-count lite rows. Json.NET's default settings ignore reply keys the
    ''' wrapper type lacks, so extra fields in the reply do not break this call.
    ''' </summary>
    Public Function UpdateV_ItemLastCountLites(dto As dtoV_ItemLastCountLite(), ua As UserAuth) As List(Of dtoV_ItemLastCountLite)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_itemlastcountlites/UpdateV_ItemLastCountLites"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_itemlastcountlites"":")
        Dim res As dtov_itemlastcountlitelist = JsonConvert.DeserializeObject(Of dtov_itemlastcountlitelist)(server_res)
        Return res.v_itemlastcountlites
    End Function


    ''' <summary>
    ''' Settings rows by query. No result is cached in this class part, so every read of settings
    ''' costs a server round trip.
    ''' </summary>
    Public Function GetV_Settings(dq As DataQuery, ua As UserAuth) As List(Of dtoV_Setting)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_settings/GetV_Settings"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_settings"":")
        Dim res As dtov_settinglist = JsonConvert.DeserializeObject(Of dtov_settinglist)(server_res)
        Return res.v_settings
    End Function



    ''' <summary>
    ''' Setting by Id. The returned list may be empty, so index access needs a count check first.
    ''' </summary>
    Public Function GetV_SettingWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Setting)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_settings/GetV_SettingWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_settings"":")
        Dim res As dtov_settinglist = JsonConvert.DeserializeObject(Of dtov_settinglist)(server_res)
        Return res.v_settings
    End Function

    ''' <summary>
    ''' Update for settings. The body is the same Request type the query uses, so only the route
    ''' marks this call as an update.
    ''' </summary>
    Public Function UpdateV_Settings(dto As dtoV_Setting(), ua As UserAuth) As List(Of dtoV_Setting)
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_settings/UpdateV_Settings"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_settings"":")
        Dim res As dtov_settinglist = JsonConvert.DeserializeObject(Of dtov_settinglist)(server_res)
        Return res.v_settings
    End Function

     ''' <summary>
     ''' Query for POS settings manager rows. The route folder, reply key and wrapper property all
     ''' use v_pos_settings_managers, so all three must change together if that name changes.
     ''' </summary>
     Public Function GetV_Pos_Settings_Managers(dq As DataQuery, ua As UserAuth) As List(Of dtoV_Pos_Settings_Manager)
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_pos_settings_managers/GetV_Pos_Settings_Managers"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_pos_settings_managers"":")
        Dim res As dtov_pos_settings_managerlist = JsonConvert.DeserializeObject(Of dtov_pos_settings_managerlist)(server_res)
        Return res.v_pos_settings_managers
    End Function



    ''' <summary>
    ''' Fetch by Id for POS settings manager rows. Like the other Id calls, it sends
    ''' RequestwithDetails and reads the result as a list under the v_pos_settings_managers key.
    ''' </summary>
    Public Function GetV_Pos_Settings_ManagerWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Pos_Settings_Manager)
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlreq As urlrequest = New urlrequest
        urlreq.url = "/v_pos_settings_managers/GetV_Pos_Settings_ManagerWithDetails"
        urlreq.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim domainreq As String = JsonConvert.SerializeObject(urlreq, Formatting.None)
        Dim server_res As String = SendRequest(domainreq, "v_pos_settings_managers"":")
        Dim res As dtov_pos_settings_managerlist = JsonConvert.DeserializeObject(Of dtov_pos_settings_managerlist)(server_res)
        Return res.v_pos_settings_managers
    End Function

End Class
