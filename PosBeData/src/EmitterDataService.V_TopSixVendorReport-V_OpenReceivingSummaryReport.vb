' Provides client-side calls for a set of report and cost views. Each call turns a typed argument
' into a JSON request, sends it through the class's shared SendRequest helper, and reads a typed
' list back. Every method follows the same order: fill a Request or RequestwithDetails with the
' payload plus the caller's UserAuth, serialize it, and wrap that text with a server route in a
' urlrequest. The wrapper is then serialized and sent, and the reply is deserialized into the
' view's list type, whose single list property is returned. Query methods send a
' GalriVik.DataQuery, detail methods send a record id as text, and update methods send an array of
' rows. Nothing is kept between calls, so each result depends only on the arguments and on what
' SendRequest returns.
Imports Newtonsoft.Json
Imports System.Web
Imports PosCommon

Partial Public Class EmitterDataService
    ''' <summary>
    ''' Asks the top-six-vendor report route for the rows tied to one id. The result is still a
    ''' list, because the reply is parsed through the same list wrapper the update method uses, so a
    ''' caller wanting one row picks it out itself. An id with no match comes back as whatever the
    ''' reply holds under the key: an empty list for an empty JSON array, or Nothing for null or no
    ''' key.
    ''' </summary>
    Public Function GetV_TopSixVendorReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_TopSixVendorReport)
        Dim request As New RequestwithDetails
        ' The Decimal id travels as text. CStr(42D) gives "42", and Decimal keeps its scale, so
        ' 42.50D gives "42.50" under a culture whose decimal separator is a period.
        request.Id = CStr(Id)
        request.ua = ua
        ' The request is serialized on its own first, because the wrapper on the next line carries
        ' it as a plain string value rather than as a nested object.
        Dim body = JsonConvert.SerializeObject(request)
        ' Serializing the urlrequest puts the route and the already-serialized body into one JSON
        ' text. Every quote inside the body is escaped there; for example, a fragment "42" in the
        ' body appears in the outer text as \"42\". The route is a relative path with no host, and
        ' its first segment is the same lowercase name used as the response key below.
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_topsixvendorreports/GetV_TopSixVendorReportWithDetails", .body = body})
        ' The second argument is the literal text v_topsixvendorreports": because the doubled
        ' quote in a VB string yields one quote, so the key is followed by a quote and a colon. In
        ' every method here, that name matches the route's first segment and the list property
        ' read on return, and all three have to be changed together.
        Dim responseStr = SendRequest(url, "v_topsixvendorreports"":")
        ' Json.NET returns Nothing for an empty response string, and reading the property on the
        ' next line would then throw a NullReferenceException. A reply that parses but has no such
        ' key leaves the list property Nothing instead.
        Dim result = JsonConvert.DeserializeObject(Of dtoV_TopSixVendorReportList)(responseStr)
        Return result.v_topsixvendorreports
    End Function
    ''' <summary>
    ''' Sends edited top-six-vendor rows to the server and returns the list it replies with. The
    ''' returned rows are new objects built by deserialization, not the entries of the dto array
    ''' passed in, so values the server changed appear only in the result.
    ''' </summary>
    Public Function UpdateV_TopSixVendorReports(ByVal dto() As dtoV_TopSixVendorReport, ByVal ua As UserAuth) As List(Of dtoV_TopSixVendorReport)
        Dim request As New Request
        ' The array goes onto updatelist as given, and dq is left unset. An empty array is still
        ' serialized and sent, since nothing here skips the call when there are zero rows.
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_topsixvendorreports/UpdateV_TopSixVendorReports", .body = body})
        Dim responseStr = SendRequest(url, "v_topsixvendorreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_TopSixVendorReportList)(responseStr)
        Return result.v_topsixvendorreports
    End Function
    ''' <summary>
    ''' Runs a filtered read against the top-six vendor item report view. The GalriVik.DataQuery
    ''' goes into the request untouched, so any selection it carries is applied by the server and
    ''' not by this method.
    ''' </summary>
    Public Function GetV_TopSixVendorItemReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_TopSixVendorItemReport)
        Dim request As New Request
        ' Only dq is filled alongside ua. The same Request type carries updatelist in the update
        ' methods, and here the route is what names the operation.
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_topsixvendoritemreports/GetV_TopSixVendorItemReports", .body = body})
        ' This key differs from the vendor report key by the item segment. The two views are
        ' therefore read through different list wrappers, and their rows are not interchangeable.
        Dim responseStr = SendRequest(url, "v_topsixvendoritemreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_TopSixVendorItemReportList)(responseStr)
        Return result.v_topsixvendoritemreports
    End Function
    ''' <summary>
    ''' Fetches vendor item report rows for one id. It uses RequestwithDetails instead of Request
    ''' because the payload is an id string, not a query or rows; for example, 7D is sent as "7".
    ''' </summary>
    Public Function GetV_TopSixVendorItemReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_TopSixVendorItemReport)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_topsixvendoritemreports/GetV_TopSixVendorItemReportWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_topsixvendoritemreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_TopSixVendorItemReportList)(responseStr)
        Return result.v_topsixvendoritemreports
    End Function
    ''' <summary>
    ''' Posts edited vendor item report rows and returns the server's list under the same key. A
    ''' reply without that key yields Nothing rather than an empty list, so callers iterating the
    ''' result see the difference.
    ''' </summary>
    Public Function UpdateV_TopSixVendorItemReports(ByVal dto() As dtoV_TopSixVendorItemReport, ByVal ua As UserAuth) As List(Of dtoV_TopSixVendorItemReport)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_topsixvendoritemreports/UpdateV_TopSixVendorItemReports", .body = body})
        Dim responseStr = SendRequest(url, "v_topsixvendoritemreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_TopSixVendorItemReportList)(responseStr)
        Return result.v_topsixvendoritemreports
    End Function
    ''' <summary>
    ''' Queries the sales tax report view with a DataQuery. A dq of Nothing is not rejected here:
    ''' the request still goes out with that field Nothing, and the server decides what comes back.
    ''' </summary>
    Public Function GetV_SalesTaxReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_SalesTaxReport)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_salestaxreports/GetV_SalesTaxReports", .body = body})
        Dim responseStr = SendRequest(url, "v_salestaxreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_SalesTaxReportList)(responseStr)
        Return result.v_salestaxreports
    End Function
    ''' <summary>
    ''' Reads sales tax report rows for one id. Because Id is Decimal, fractional or negative values
    ''' pass straight through CStr without range checks; for example, -3D is sent as "-3".
    ''' </summary>
    Public Function GetV_SalesTaxReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_SalesTaxReport)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_salestaxreports/GetV_SalesTaxReportWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_salestaxreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_SalesTaxReportList)(responseStr)
        Return result.v_salestaxreports
    End Function
    ''' <summary>
    ''' Sends edited sales tax report rows. The whole array travels in one request, so a large
    ''' update becomes one large escaped body rather than several calls.
    ''' </summary>
    Public Function UpdateV_SalesTaxReports(ByVal dto() As dtoV_SalesTaxReport, ByVal ua As UserAuth) As List(Of dtoV_SalesTaxReport)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_salestaxreports/UpdateV_SalesTaxReports", .body = body})
        Dim responseStr = SendRequest(url, "v_salestaxreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_SalesTaxReportList)(responseStr)
        Return result.v_salestaxreports
    End Function
    ''' <summary>
    ''' Queries the sales tax total report view. It uses a separate route, key and list type from
    ''' the sales tax report above, even though the request shape is identical.
    ''' </summary>
    Public Function GetV_SalesTaxTotalReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_SalesTaxTotalReport)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_salestaxtotalreports/GetV_SalesTaxTotalReports", .body = body})
        Dim responseStr = SendRequest(url, "v_salestaxtotalreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_SalesTaxTotalReportList)(responseStr)
        Return result.v_salestaxtotalreports
    End Function
    ''' <summary>
    ''' Reads sales tax total rows for one id. CStr uses no grouping separators, so 1000D is sent as
    ''' "1000".
    ''' </summary>
    Public Function GetV_SalesTaxTotalReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_SalesTaxTotalReport)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_salestaxtotalreports/GetV_SalesTaxTotalReportWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_salestaxtotalreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_SalesTaxTotalReportList)(responseStr)
        Return result.v_salestaxtotalreports
    End Function
    ''' <summary>
    ''' Sends edited sales tax total rows and returns the reply list. In every method here, ua is
    ''' set next to the payload, so the credentials and the rows go out in the same serialized body.
    ''' </summary>
    Public Function UpdateV_SalesTaxTotalReports(ByVal dto() As dtoV_SalesTaxTotalReport, ByVal ua As UserAuth) As List(Of dtoV_SalesTaxTotalReport)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_salestaxtotalreports/UpdateV_SalesTaxTotalReports", .body = body})
        Dim responseStr = SendRequest(url, "v_salestaxtotalreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_SalesTaxTotalReportList)(responseStr)
        Return result.v_salestaxtotalreports
    End Function
    ''' <summary>
    ''' Queries the customer-sales-by-salesperson view. The route segment, the response key and the
    ''' returned property all spell v_customersalesbysalespersonreports in lowercase with no
    ''' separators between words, and they must match exactly.
    ''' </summary>
    Public Function GetV_CustomerSalesBySalesPersonReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_CustomerSalesBySalesPersonReport)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_customersalesbysalespersonreports/GetV_CustomerSalesBySalesPersonReports", .body = body})
        Dim responseStr = SendRequest(url, "v_customersalesbysalespersonreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CustomerSalesBySalesPersonReportList)(responseStr)
        Return result.v_customersalesbysalespersonreports
    End Function
    ''' <summary>
    ''' Fetches customer-sales-by-salesperson rows for one id. It reuses the same list wrapper as
    ''' the query, so the result is a list even when one record is expected.
    ''' </summary>
    Public Function GetV_CustomerSalesBySalesPersonReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_CustomerSalesBySalesPersonReport)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_customersalesbysalespersonreports/GetV_CustomerSalesBySalesPersonReportWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_customersalesbysalespersonreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CustomerSalesBySalesPersonReportList)(responseStr)
        Return result.v_customersalesbysalespersonreports
    End Function
    ''' <summary>
    ''' Posts edited customer-sales-by-salesperson rows. The caller's array is only read for
    ''' serialization and is not changed here, and the returned list holds fresh objects.
    ''' </summary>
    Public Function UpdateV_CustomerSalesBySalesPersonReports(ByVal dto() As dtoV_CustomerSalesBySalesPersonReport, ByVal ua As UserAuth) As List(Of dtoV_CustomerSalesBySalesPersonReport)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_customersalesbysalespersonreports/UpdateV_CustomerSalesBySalesPersonReports", .body = body})
        Dim responseStr = SendRequest(url, "v_customersalesbysalespersonreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CustomerSalesBySalesPersonReportList)(responseStr)
        Return result.v_customersalesbysalespersonreports
    End Function
    ''' <summary>
    ''' Queries the discount summary report view with a DataQuery. Any paging or filtering comes
    ''' entirely from dq, since this method adds nothing beyond ua.
    ''' </summary>
    Public Function GetV_DiscountSummaryReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_DiscountSummaryReport)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_discountsummaryreports/GetV_DiscountSummaryReports", .body = body})
        Dim responseStr = SendRequest(url, "v_discountsummaryreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_DiscountSummaryReportList)(responseStr)
        Return result.v_discountsummaryreports
    End Function
    ''' <summary>
    ''' Reads discount summary rows for one id, which is sent as CStr text; for example, 15D becomes
    ''' "15".
    ''' </summary>
    Public Function GetV_DiscountSummaryReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_DiscountSummaryReport)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_discountsummaryreports/GetV_DiscountSummaryReportWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_discountsummaryreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_DiscountSummaryReportList)(responseStr)
        Return result.v_discountsummaryreports
    End Function
    ''' <summary>
    ''' Sends edited discount summary rows under the discount summary update route. The reply is
    ''' read with the same marker and wrapper as the reads for this view.
    ''' </summary>
    Public Function UpdateV_DiscountSummaryReports(ByVal dto() As dtoV_DiscountSummaryReport, ByVal ua As UserAuth) As List(Of dtoV_DiscountSummaryReport)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_discountsummaryreports/UpdateV_DiscountSummaryReports", .body = body})
        Dim responseStr = SendRequest(url, "v_discountsummaryreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_DiscountSummaryReportList)(responseStr)
        Return result.v_discountsummaryreports
    End Function
    ''' <summary>
    ''' Queries the prices starting-ending report view. The route and key use the lowercase form
    ''' v_pricesstartingendingreports, with the words run together.
    ''' </summary>
    Public Function GetV_PricesStartingEndingReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_PricesStartingEndingReport)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_pricesstartingendingreports/GetV_PricesStartingEndingReports", .body = body})
        Dim responseStr = SendRequest(url, "v_pricesstartingendingreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_PricesStartingEndingReportList)(responseStr)
        Return result.v_pricesstartingendingreports
    End Function
    ''' <summary>
    ''' Fetches prices starting-ending rows for one id. It differs from the query above only in the
    ''' request type, the route's final segment and the id payload.
    ''' </summary>
    Public Function GetV_PricesStartingEndingReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_PricesStartingEndingReport)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_pricesstartingendingreports/GetV_PricesStartingEndingReportWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_pricesstartingendingreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_PricesStartingEndingReportList)(responseStr)
        Return result.v_pricesstartingendingreports
    End Function
    ''' <summary>
    ''' Posts edited prices starting-ending rows and returns what the server sends back under
    ''' v_pricesstartingendingreports, or Nothing if that key is absent.
    ''' </summary>
    Public Function UpdateV_PricesStartingEndingReports(ByVal dto() As dtoV_PricesStartingEndingReport, ByVal ua As UserAuth) As List(Of dtoV_PricesStartingEndingReport)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_pricesstartingendingreports/UpdateV_PricesStartingEndingReports", .body = body})
        Dim responseStr = SendRequest(url, "v_pricesstartingendingreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_PricesStartingEndingReportList)(responseStr)
        Return result.v_pricesstartingendingreports
    End Function
    ''' <summary>
    ''' Queries the open register balancing report view, passing dq and ua unchanged inside a
    ''' Request.
    ''' </summary>
    Public Function GetV_OpenRegisterBalancingReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_OpenRegisterBalancingReport)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_openregisterbalancingreports/GetV_OpenRegisterBalancingReports", .body = body})
        Dim responseStr = SendRequest(url, "v_openregisterbalancingreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_OpenRegisterBalancingReportList)(responseStr)
        Return result.v_openregisterbalancingreports
    End Function
    ''' <summary>
    ''' Reads open register balancing rows for one id. A reply that holds an empty JSON array gives
    ''' an empty list, and a null value gives Nothing, so callers should test for both.
    ''' </summary>
    Public Function GetV_OpenRegisterBalancingReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_OpenRegisterBalancingReport)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_openregisterbalancingreports/GetV_OpenRegisterBalancingReportWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_openregisterbalancingreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_OpenRegisterBalancingReportList)(responseStr)
        Return result.v_openregisterbalancingreports
    End Function
    ''' <summary>
    ''' Sends edited open register balancing rows in one request and returns the server's list of
    ''' rows.
    ''' </summary>
    Public Function UpdateV_OpenRegisterBalancingReports(ByVal dto() As dtoV_OpenRegisterBalancingReport, ByVal ua As UserAuth) As List(Of dtoV_OpenRegisterBalancingReport)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_openregisterbalancingreports/UpdateV_OpenRegisterBalancingReports", .body = body})
        Dim responseStr = SendRequest(url, "v_openregisterbalancingreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_OpenRegisterBalancingReportList)(responseStr)
        Return result.v_openregisterbalancingreports
    End Function
    ''' <summary>
    ''' Queries the customer sales report view. Its key is a prefix of the customer sales detail key
    ''' further down, but the two are separate strings passed to different calls.
    ''' </summary>
    Public Function GetV_CustomerSalesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_CustomerSalesReport)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_customersalesreports/GetV_CustomerSalesReports", .body = body})
        Dim responseStr = SendRequest(url, "v_customersalesreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CustomerSalesReportList)(responseStr)
        Return result.v_customersalesreports
    End Function
    ''' <summary>
    ''' Fetches customer sales report rows for one id through the customer sales detail-by-id route.
    ''' </summary>
    Public Function GetV_CustomerSalesReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_CustomerSalesReport)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_customersalesreports/GetV_CustomerSalesReportWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_customersalesreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CustomerSalesReportList)(responseStr)
        Return result.v_customersalesreports
    End Function
    ''' <summary>
    ''' Posts edited customer sales report rows. Any exception from SendRequest or from
    ''' deserialization is not caught here and reaches the caller.
    ''' </summary>
    Public Function UpdateV_CustomerSalesReports(ByVal dto() As dtoV_CustomerSalesReport, ByVal ua As UserAuth) As List(Of dtoV_CustomerSalesReport)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_customersalesreports/UpdateV_CustomerSalesReports", .body = body})
        Dim responseStr = SendRequest(url, "v_customersalesreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CustomerSalesReportList)(responseStr)
        Return result.v_customersalesreports
    End Function
    ''' <summary>
    ''' Queries the customer sales detail view. Its key v_customersalesdetailreports differs from
    ''' the customer sales key by the detail segment, so the two resources never share a wrapper.
    ''' </summary>
    Public Function GetV_CustomerSalesDetailReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_CustomerSalesDetailReport)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_customersalesdetailreports/GetV_CustomerSalesDetailReports", .body = body})
        Dim responseStr = SendRequest(url, "v_customersalesdetailreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CustomerSalesDetailReportList)(responseStr)
        Return result.v_customersalesdetailreports
    End Function
    ''' <summary>
    ''' Fetches customer sales detail rows for one id. The id goes through CStr exactly as in the
    ''' other detail-by-id calls; for example, 3D is sent as "3".
    ''' </summary>
    Public Function GetV_CustomerSalesDetailReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_CustomerSalesDetailReport)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_customersalesdetailreports/GetV_CustomerSalesDetailReportWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_customersalesdetailreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CustomerSalesDetailReportList)(responseStr)
        Return result.v_customersalesdetailreports
    End Function
    ''' <summary>
    ''' Sends edited customer sales detail rows and returns the reply list from
    ''' dtoV_CustomerSalesDetailReportList.
    ''' </summary>
    Public Function UpdateV_CustomerSalesDetailReports(ByVal dto() As dtoV_CustomerSalesDetailReport, ByVal ua As UserAuth) As List(Of dtoV_CustomerSalesDetailReport)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_customersalesdetailreports/UpdateV_CustomerSalesDetailReports", .body = body})
        Dim responseStr = SendRequest(url, "v_customersalesdetailreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CustomerSalesDetailReportList)(responseStr)
        Return result.v_customersalesdetailreports
    End Function
    ''' <summary>
    ''' Queries the cost view. Unlike the report views, its route segment and response key are the
    ''' short name v_costs, and the reply is read into dtoV_CostList.
    ''' </summary>
    Public Function GetV_Costs(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_Cost)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_costs/GetV_Costs", .body = body})
        Dim responseStr = SendRequest(url, "v_costs"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CostList)(responseStr)
        Return result.v_costs
    End Function
    ''' <summary>
    ''' Reads cost rows for one id. The route is /v_costs/GetV_CostWithDetails, in the singular,
    ''' while the query route ends in the plural GetV_Costs.
    ''' </summary>
    Public Function GetV_CostWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_Cost)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_costs/GetV_CostWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_costs"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CostList)(responseStr)
        Return result.v_costs
    End Function
    ''' <summary>
    ''' Sends edited cost rows under /v_costs/UpdateV_Costs and returns the costs list from the
    ''' reply.
    ''' </summary>
    Public Function UpdateV_Costs(ByVal dto() As dtoV_Cost, ByVal ua As UserAuth) As List(Of dtoV_Cost)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_costs/UpdateV_Costs", .body = body})
        Dim responseStr = SendRequest(url, "v_costs"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_CostList)(responseStr)
        Return result.v_costs
    End Function
    ''' <summary>
    ''' Queries the prompt-for-description sale detail report view, using the abbreviated lowercase
    ''' name v_promptfordescsaledtlreports for both the route and the key.
    ''' </summary>
    Public Function GetV_PromptForDescSaleDtlReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_PromptForDescSaleDtlReport)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_promptfordescsaledtlreports/GetV_PromptForDescSaleDtlReports", .body = body})
        Dim responseStr = SendRequest(url, "v_promptfordescsaledtlreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_PromptForDescSaleDtlReportList)(responseStr)
        Return result.v_promptfordescsaledtlreports
    End Function
    ''' <summary>
    ''' Fetches prompt-for-description sale detail rows for one id. The id is sent as text inside a
    ''' RequestwithDetails.
    ''' </summary>
    Public Function GetV_PromptForDescSaleDtlReportWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_PromptForDescSaleDtlReport)
        Dim request As New RequestwithDetails
        request.Id = CStr(Id)
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_promptfordescsaledtlreports/GetV_PromptForDescSaleDtlReportWithDetails", .body = body})
        Dim responseStr = SendRequest(url, "v_promptfordescsaledtlreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_PromptForDescSaleDtlReportList)(responseStr)
        Return result.v_promptfordescsaledtlreports
    End Function
    ''' <summary>
    ''' Posts edited prompt-for-description sale detail rows and returns the server's reply list, or
    ''' Nothing if the reply has no matching key.
    ''' </summary>
    Public Function UpdateV_PromptForDescSaleDtlReports(ByVal dto() As dtoV_PromptForDescSaleDtlReport, ByVal ua As UserAuth) As List(Of dtoV_PromptForDescSaleDtlReport)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_promptfordescsaledtlreports/UpdateV_PromptForDescSaleDtlReports", .body = body})
        Dim responseStr = SendRequest(url, "v_promptfordescsaledtlreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_PromptForDescSaleDtlReportList)(responseStr)
        Return result.v_promptfordescsaledtlreports
    End Function
    ''' <summary>
    ''' Queries the open receiving summary view with a DataQuery and the caller's UserAuth. It
    ''' returns the rows under v_openreceivingsummaryreports, or Nothing if the reply lacks that
    ''' key.
    ''' </summary>
    Public Function GetV_OpenReceivingSummaryReports(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoV_OpenReceivingSummaryReport)
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim body = JsonConvert.SerializeObject(request)
        Dim url = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_openreceivingsummaryreports/GetV_OpenReceivingSummaryReports", .body = body})
        Dim responseStr = SendRequest(url, "v_openreceivingsummaryreports"":")
        Dim result = JsonConvert.DeserializeObject(Of dtoV_OpenReceivingSummaryReportList)(responseStr)
        Return result.v_openreceivingsummaryreports
    End Function
End Class
