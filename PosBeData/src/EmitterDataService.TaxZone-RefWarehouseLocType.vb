' Client-side proxy for remote table endpoints, one group of calls per record type, from tax zones
' and customers to warehouse location bins, levels, rows and types. Every method follows one path:
' it fills a request object with the caller's UserAuth plus a DataQuery, a Decimal Id or a DTO
' array, serializes that as the body of a urlrequest envelope naming the route, serializes the
' envelope, hands the text to SendRequest, and deserializes the reply into a list wrapper whose
' list it returns. No state is kept between calls, so they can run in any order.
Imports PosCommon
Imports Newtonsoft.Json
Imports GalriVik
Imports System.Net.Http.Headers
Imports SD = PosBeData.EmitterDataService.SyncUtility.SyncData


Partial Public Class EmitterDataService


    ''' <summary>
    ''' Query form for tax zones: the caller's DataQuery is passed through untouched, with no check
    ''' for Nothing, and the whole taxzones list from the reply is returned in the order the reply
    ''' lists it, whether it holds zero rows or many.
    ''' </summary>
    Public Function GetTaxZones(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoTaxZone)
        ' Request is shared by the query and update forms; on this path only dq and ua are set,
        ' and updatelist stays at its default.
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/taxzones/GetTaxZones"
        ' The body is serialized on its own first, so the envelope carries it as an escaped JSON
        ' string rather than a nested object: every quote inside the body text appears as a
        ' backslash and a quote in the outer text. Formatting.None keeps both layers on one line
        ' with no indentation.
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        ' This second serialization yields the text actually handed to SendRequest: the route and
        ' the already-serialized body together in one JSON object.
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' Chr(34) is a double quote, so the second argument is taxzones followed by a quote and a
        ' colon, the text that follows the opening quote of the taxzones key in a JSON reply. It
        ' must stay spelled like the route folder and the wrapper property read two lines down, or
        ' the three no longer name the same list.
        Dim resp As String = SendRequest(strJSON, "taxzones" & Chr(34) & ":")
        ' An empty resp makes DeserializeObject return Nothing, so the next line raises
        ' NullReferenceException; a Nothing resp makes DeserializeObject itself throw
        ' ArgumentNullException. Neither is caught here, so such failures reach the caller as
        ' exceptions, not as an empty list.
        Dim d As dtotaxzonelist = JsonConvert.DeserializeObject(Of dtotaxzonelist)(resp)
        Return d.taxzones

    End Function
    ''' <summary>
    ''' Detail form: one record Id is sent instead of a DataQuery, yet the result is still the list
    ''' read from the taxzones key, so a caller wanting a single zone must index it and allow for it
    ''' being empty.
    ''' </summary>
    Public Function GetTaxZoneWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoTaxZone)
        ' RequestwithDetails is a separate request type holding only Id and ua. Json.NET writes a
        ' Decimal with a decimal point, so an Id of 42 goes out as 42.0; zero or negative Ids are
        ' sent as they are.
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/taxzones/GetTaxZoneWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' Same marker and wrapper type as the query form, so both calls expect replies of the same
        ' shape.
        Dim resp As String = SendRequest(strJSON, "taxzones" & Chr(34) & ":")
        Dim d As dtotaxzonelist = JsonConvert.DeserializeObject(Of dtotaxzonelist)(resp)
        Return d.taxzones

    End Function

    ''' <summary>
    ''' Update form: the caller's array goes out whole, and the return value is a new list built
    ''' from the reply's taxzones key, not the array that was passed in.
    ''' </summary>
    Public Function UpdateTaxZones(ByVal dto() As dtoTaxZone, ByVal ua As UserAuth) As List(Of dtoTaxZone)
        Dim req As New Request
        ' dq is left unset on this path, so the update request carries only the rows and the
        ' UserAuth; an empty array is still sent.
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/taxzones/UpdateTaxZones"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' Reuses the query form's marker, so an update reply is read exactly like a query reply.
        Dim resp As String = SendRequest(strJSON, "taxzones" & Chr(34) & ":")
        Dim d As dtotaxzonelist = JsonConvert.DeserializeObject(Of dtotaxzonelist)(resp)
        Return d.taxzones

    End Function

    ''' <summary>
    ''' Route folder, marker and wrapper property all keep the doubled s of refaccountingpaycodess;
    ''' since each is literal text, renaming one of them alone breaks the link between the request,
    ''' the reply and the property read from it.
    ''' </summary>
    Public Function GetRefAccountingPayCodess(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefAccountingPayCodes)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refaccountingpaycodess/GetRefAccountingPayCodess"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The marker here is refaccountingpaycodess plus a quote and colon, matching the property
        ' read from dtorefaccountingpaycodeslist two lines down.
        Dim resp As String = SendRequest(strJSON, "refaccountingpaycodess" & Chr(34) & ":")
        Dim d As dtorefaccountingpaycodeslist = JsonConvert.DeserializeObject(Of dtorefaccountingpaycodeslist)(resp)
        Return d.refaccountingpaycodess

    End Function
    ''' <summary>
    ''' The method name is singular, but only the plural key refaccountingpaycodess appears in the
    ''' route and the marker, so the detail reply is read from the same list property as the query
    ''' reply.
    ''' </summary>
    Public Function GetRefAccountingPayCodesWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefAccountingPayCodes)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refaccountingpaycodess/GetRefAccountingPayCodesWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' As with tax zones, a detail call returns a list, so callers handle zero or several pay
        ' code rows.
        Dim resp As String = SendRequest(strJSON, "refaccountingpaycodess" & Chr(34) & ":")
        Dim d As dtorefaccountingpaycodeslist = JsonConvert.DeserializeObject(Of dtorefaccountingpaycodeslist)(resp)
        Return d.refaccountingpaycodess

    End Function

    ''' <summary>
    ''' Update form for pay codes: the dtoRefAccountingPayCodes array is sent in updatelist and the
    ''' reply's list is returned in its place.
    ''' </summary>
    Public Function UpdateRefAccountingPayCodess(ByVal dto() As dtoRefAccountingPayCodes, ByVal ua As UserAuth) As List(Of dtoRefAccountingPayCodes)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refaccountingpaycodess/UpdateRefAccountingPayCodess"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "refaccountingpaycodess" & Chr(34) & ":")
        Dim d As dtorefaccountingpaycodeslist = JsonConvert.DeserializeObject(Of dtorefaccountingpaycodeslist)(resp)
        Return d.refaccountingpaycodess

    End Function

    ''' <summary>
    ''' Query form for web categories; route folder, marker and the property of
    ''' dtorefwebcategorylist all use the key refwebcategorys.
    ''' </summary>
    Public Function GetRefWebCategorys(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefWebCategory)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refwebcategorys/GetRefWebCategorys"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The element type comes from the wrapper class passed to DeserializeObject, so
        ' dtorefwebcategorylist and the dtoRefWebCategory return type must agree for the return
        ' statement to compile.
        Dim resp As String = SendRequest(strJSON, "refwebcategorys" & Chr(34) & ":")
        Dim d As dtorefwebcategorylist = JsonConvert.DeserializeObject(Of dtorefwebcategorylist)(resp)
        Return d.refwebcategorys

    End Function
    ''' <summary>
    ''' Detail form for web categories: the Decimal Id goes out in a RequestwithDetails and the
    ''' reply list is returned as it is.
    ''' </summary>
    Public Function GetRefWebCategoryWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefWebCategory)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refwebcategorys/GetRefWebCategoryWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "refwebcategorys" & Chr(34) & ":")
        Dim d As dtorefwebcategorylist = JsonConvert.DeserializeObject(Of dtorefwebcategorylist)(resp)
        Return d.refwebcategorys

    End Function

    ''' <summary>
    ''' Update form for web categories: each call builds its own Request and urlrequest, so nothing
    ''' here is shared between calls running at once.
    ''' </summary>
    Public Function UpdateRefWebCategorys(ByVal dto() As dtoRefWebCategory, ByVal ua As UserAuth) As List(Of dtoRefWebCategory)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refwebcategorys/UpdateRefWebCategorys"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "refwebcategorys" & Chr(34) & ":")
        Dim d As dtorefwebcategorylist = JsonConvert.DeserializeObject(Of dtorefwebcategorylist)(resp)
        Return d.refwebcategorys

    End Function

    ''' <summary>
    ''' Query form for invoice kit detail rows under the invoicedtlkits key; the DataQuery is
    ''' forwarded as given and is not inspected here.
    ''' </summary>
    Public Function GetInvoiceDtlKits(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoInvoiceDtlKit)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/invoicedtlkits/GetInvoiceDtlKits"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' Marker and route folder share the lower-case invoicedtlkits spelling, while the DTO
        ' class keeps mixed case; only the lower-case form appears in the JSON text.
        Dim resp As String = SendRequest(strJSON, "invoicedtlkits" & Chr(34) & ":")
        Dim d As dtoinvoicedtlkitlist = JsonConvert.DeserializeObject(Of dtoinvoicedtlkitlist)(resp)
        Return d.invoicedtlkits

    End Function
    ''' <summary>
    ''' Detail form for invoice kit rows: one Id in, a list out, read from the same invoicedtlkits
    ''' key as the query.
    ''' </summary>
    Public Function GetInvoiceDtlKitWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoInvoiceDtlKit)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/invoicedtlkits/GetInvoiceDtlKitWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "invoicedtlkits" & Chr(34) & ":")
        Dim d As dtoinvoicedtlkitlist = JsonConvert.DeserializeObject(Of dtoinvoicedtlkitlist)(resp)
        Return d.invoicedtlkits

    End Function

    ''' <summary>
    ''' Update form for invoice kit rows: the array is assigned to updatelist by reference and
    ''' serialized a few lines later within this method, so its contents at that moment are what is
    ''' sent.
    ''' </summary>
    Public Function UpdateInvoiceDtlKits(ByVal dto() As dtoInvoiceDtlKit, ByVal ua As UserAuth) As List(Of dtoInvoiceDtlKit)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/invoicedtlkits/UpdateInvoiceDtlKits"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "invoicedtlkits" & Chr(34) & ":")
        Dim d As dtoinvoicedtlkitlist = JsonConvert.DeserializeObject(Of dtoinvoicedtlkitlist)(resp)
        Return d.invoicedtlkits

    End Function

    ''' <summary>
    ''' Query form for shipments; route folder, marker and property all keep the doubled s of
    ''' shipmentss as literal text.
    ''' </summary>
    Public Function GetShipmentss(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoShipments)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/shipmentss/GetShipmentss"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The marker text shipmentss, a quote and a colon must match the key the reply uses for
        ' the list read from dtoshipmentslist.
        Dim resp As String = SendRequest(strJSON, "shipmentss" & Chr(34) & ":")
        Dim d As dtoshipmentslist = JsonConvert.DeserializeObject(Of dtoshipmentslist)(resp)
        Return d.shipmentss

    End Function
    ''' <summary>
    ''' Detail form for shipments: RequestwithDetails carries only Id and ua, and the reply list may
    ''' hold zero or more shipments.
    ''' </summary>
    Public Function GetShipmentsWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoShipments)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/shipmentss/GetShipmentsWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "shipmentss" & Chr(34) & ":")
        Dim d As dtoshipmentslist = JsonConvert.DeserializeObject(Of dtoshipmentslist)(resp)
        Return d.shipmentss

    End Function

    ''' <summary>
    ''' Update form for shipments: the dtoShipments array travels in updatelist, and the list
    ''' returned is the one deserialized from the reply.
    ''' </summary>
    Public Function UpdateShipmentss(ByVal dto() As dtoShipments, ByVal ua As UserAuth) As List(Of dtoShipments)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/shipmentss/UpdateShipmentss"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "shipmentss" & Chr(34) & ":")
        Dim d As dtoshipmentslist = JsonConvert.DeserializeObject(Of dtoshipmentslist)(resp)
        Return d.shipmentss

    End Function

    ''' <summary>
    ''' Query form for customers under the refcustomers key; like every query here, it returns
    ''' whatever list the reply holds.
    ''' </summary>
    Public Function GetRefCustomers(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefCustomer)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refcustomers/GetRefCustomers"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The refcustomers marker and the property read from dtorefcustomerlist must carry the
        ' same key text.
        Dim resp As String = SendRequest(strJSON, "refcustomers" & Chr(34) & ":")
        Dim d As dtorefcustomerlist = JsonConvert.DeserializeObject(Of dtorefcustomerlist)(resp)
        Return d.refcustomers

    End Function
    ''' <summary>
    ''' Detail form for customers: the caller's Decimal Id is sent as given, and the list taken from
    ''' the reply is returned.
    ''' </summary>
    Public Function GetRefCustomerWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefCustomer)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refcustomers/GetRefCustomerWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "refcustomers" & Chr(34) & ":")
        Dim d As dtorefcustomerlist = JsonConvert.DeserializeObject(Of dtorefcustomerlist)(resp)
        Return d.refcustomers

    End Function

    ''' <summary>
    ''' Update form for customers: the full dtoRefCustomer array is sent in a single request,
    ''' whatever its length.
    ''' </summary>
    Public Function UpdateRefCustomers(ByVal dto() As dtoRefCustomer, ByVal ua As UserAuth) As List(Of dtoRefCustomer)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refcustomers/UpdateRefCustomers"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "refcustomers" & Chr(34) & ":")
        Dim d As dtorefcustomerlist = JsonConvert.DeserializeObject(Of dtorefcustomerlist)(resp)
        Return d.refcustomers

    End Function

    ''' <summary>
    ''' Query form for the v_last_rcvds rows; the underscores are part of the literal route, marker
    ''' and property text and must stay in all three.
    ''' </summary>
    Public Function GetV_Last_Rcvds(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_Last_Rcvd)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_last_rcvds/GetV_Last_Rcvds"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The marker is v_last_rcvds followed by a quote and a colon, the same key the next line's
        ' wrapper reads.
        Dim resp As String = SendRequest(strJSON, "v_last_rcvds" & Chr(34) & ":")
        Dim d As dtov_last_rcvdlist = JsonConvert.DeserializeObject(Of dtov_last_rcvdlist)(resp)
        Return d.v_last_rcvds

    End Function
    ''' <summary>
    ''' Detail form for v_last_rcvds rows: Id and ua only, with the reply list returned whole.
    ''' </summary>
    Public Function GetV_Last_RcvdWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_Last_Rcvd)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_last_rcvds/GetV_Last_RcvdWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "v_last_rcvds" & Chr(34) & ":")
        Dim d As dtov_last_rcvdlist = JsonConvert.DeserializeObject(Of dtov_last_rcvdlist)(resp)
        Return d.v_last_rcvds

    End Function

    ''' <summary>
    ''' Update form for v_last_rcvds rows: the array goes in updatelist and the reply's list comes
    ''' back.
    ''' </summary>
    Public Function UpdateV_Last_Rcvds(ByVal dto() As dtoV_Last_Rcvd, ByVal ua As UserAuth) As List(Of dtoV_Last_Rcvd)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_last_rcvds/UpdateV_Last_Rcvds"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "v_last_rcvds" & Chr(34) & ":")
        Dim d As dtov_last_rcvdlist = JsonConvert.DeserializeObject(Of dtov_last_rcvdlist)(resp)
        Return d.v_last_rcvds

    End Function

    ''' <summary>
    ''' Query form for the v_warehousechanges rows; the route folder, marker and wrapper property
    ''' share that one key.
    ''' </summary>
    Public Function GetV_WarehouseChanges(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_WarehouseChange)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_warehousechanges/GetV_WarehouseChanges"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' As in the other query forms, an empty resp leaves d as Nothing and the return line
        ' throws.
        Dim resp As String = SendRequest(strJSON, "v_warehousechanges" & Chr(34) & ":")
        Dim d As dtov_warehousechangelist = JsonConvert.DeserializeObject(Of dtov_warehousechangelist)(resp)
        Return d.v_warehousechanges

    End Function
    ''' <summary>
    ''' Detail form for v_warehousechanges rows: the result is a list even though only one Id is
    ''' sent.
    ''' </summary>
    Public Function GetV_WarehouseChangeWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_WarehouseChange)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_warehousechanges/GetV_WarehouseChangeWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "v_warehousechanges" & Chr(34) & ":")
        Dim d As dtov_warehousechangelist = JsonConvert.DeserializeObject(Of dtov_warehousechangelist)(resp)
        Return d.v_warehousechanges

    End Function

    ''' <summary>
    ''' Update form for v_warehousechanges rows: Request.dq stays unset and only updatelist and ua
    ''' are filled.
    ''' </summary>
    Public Function UpdateV_WarehouseChanges(ByVal dto() As dtoV_WarehouseChange, ByVal ua As UserAuth) As List(Of dtoV_WarehouseChange)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_warehousechanges/UpdateV_WarehouseChanges"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "v_warehousechanges" & Chr(34) & ":")
        Dim d As dtov_warehousechangelist = JsonConvert.DeserializeObject(Of dtov_warehousechangelist)(resp)
        Return d.v_warehousechanges

    End Function

    ''' <summary>
    ''' Query form for the v_warehouselocations rows, read back through dtov_warehouselocationlist.
    ''' </summary>
    Public Function GetV_WarehouseLocations(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_WarehouseLocation)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_warehouselocations/GetV_WarehouseLocations"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The v_warehouselocations marker must match the key read from the reply on the following
        ' two lines.
        Dim resp As String = SendRequest(strJSON, "v_warehouselocations" & Chr(34) & ":")
        Dim d As dtov_warehouselocationlist = JsonConvert.DeserializeObject(Of dtov_warehouselocationlist)(resp)
        Return d.v_warehouselocations

    End Function
    ''' <summary>
    ''' Detail form for v_warehouselocations rows: one Decimal Id out, a list read from the same key
    ''' back.
    ''' </summary>
    Public Function GetV_WarehouseLocationWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_WarehouseLocation)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_warehouselocations/GetV_WarehouseLocationWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "v_warehouselocations" & Chr(34) & ":")
        Dim d As dtov_warehouselocationlist = JsonConvert.DeserializeObject(Of dtov_warehouselocationlist)(resp)
        Return d.v_warehouselocations

    End Function

    ''' <summary>
    ''' Update form for v_warehouselocations rows: the reply list is a new object, separate from the
    ''' array passed in.
    ''' </summary>
    Public Function UpdateV_WarehouseLocations(ByVal dto() As dtoV_WarehouseLocation, ByVal ua As UserAuth) As List(Of dtoV_WarehouseLocation)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_warehouselocations/UpdateV_WarehouseLocations"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "v_warehouselocations" & Chr(34) & ":")
        Dim d As dtov_warehouselocationlist = JsonConvert.DeserializeObject(Of dtov_warehouselocationlist)(resp)
        Return d.v_warehouselocations

    End Function

    ''' <summary>
    ''' Query form for location bins under the reflocbins key; the DataQuery travels inside the body
    ''' string of the envelope.
    ''' </summary>
    Public Function GetRefLocBins(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefLocBin)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/reflocbins/GetRefLocBins"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The reflocbins marker pairs with the property read from dtoreflocbinlist on the next
        ' lines.
        Dim resp As String = SendRequest(strJSON, "reflocbins" & Chr(34) & ":")
        Dim d As dtoreflocbinlist = JsonConvert.DeserializeObject(Of dtoreflocbinlist)(resp)
        Return d.reflocbins

    End Function
    ''' <summary>
    ''' Detail form for location bins: Id and ua go out in RequestwithDetails.
    ''' </summary>
    Public Function GetRefLocBinWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefLocBin)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/reflocbins/GetRefLocBinWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "reflocbins" & Chr(34) & ":")
        Dim d As dtoreflocbinlist = JsonConvert.DeserializeObject(Of dtoreflocbinlist)(resp)
        Return d.reflocbins

    End Function

    ''' <summary>
    ''' Update form for location bins: the dtoRefLocBin array is sent in updatelist and the reply's
    ''' reflocbins list is returned.
    ''' </summary>
    Public Function UpdateRefLocBins(ByVal dto() As dtoRefLocBin, ByVal ua As UserAuth) As List(Of dtoRefLocBin)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/reflocbins/UpdateRefLocBins"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "reflocbins" & Chr(34) & ":")
        Dim d As dtoreflocbinlist = JsonConvert.DeserializeObject(Of dtoreflocbinlist)(resp)
        Return d.reflocbins

    End Function

    ''' <summary>
    ''' Query form for location levels under the refloclevels key, following the same two-step
    ''' serialization as the rest of the file.
    ''' </summary>
    Public Function GetRefLocLevels(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefLocLevel)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refloclevels/GetRefLocLevels"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The refloclevels marker matches the property read from dtorefloclevellist.
        Dim resp As String = SendRequest(strJSON, "refloclevels" & Chr(34) & ":")
        Dim d As dtorefloclevellist = JsonConvert.DeserializeObject(Of dtorefloclevellist)(resp)
        Return d.refloclevels

    End Function
    ''' <summary>
    ''' Detail form for location levels: the result is still a list from the refloclevels key.
    ''' </summary>
    Public Function GetRefLocLevelWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefLocLevel)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refloclevels/GetRefLocLevelWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "refloclevels" & Chr(34) & ":")
        Dim d As dtorefloclevellist = JsonConvert.DeserializeObject(Of dtorefloclevellist)(resp)
        Return d.refloclevels

    End Function

    ''' <summary>
    ''' Update form for location levels: the array is sent whole in one request.
    ''' </summary>
    Public Function UpdateRefLocLevels(ByVal dto() As dtoRefLocLevel, ByVal ua As UserAuth) As List(Of dtoRefLocLevel)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refloclevels/UpdateRefLocLevels"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "refloclevels" & Chr(34) & ":")
        Dim d As dtorefloclevellist = JsonConvert.DeserializeObject(Of dtorefloclevellist)(resp)
        Return d.refloclevels

    End Function

    ''' <summary>
    ''' Query form for location rows under the reflocrows key.
    ''' </summary>
    Public Function GetRefLocRows(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefLocRow)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/reflocrows/GetRefLocRows"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The reflocrows marker, route folder and property of dtoreflocrowlist all share one key.
        Dim resp As String = SendRequest(strJSON, "reflocrows" & Chr(34) & ":")
        Dim d As dtoreflocrowlist = JsonConvert.DeserializeObject(Of dtoreflocrowlist)(resp)
        Return d.reflocrows

    End Function
    ''' <summary>
    ''' Detail form for location rows: one Id in, the reply's list out.
    ''' </summary>
    Public Function GetRefLocRowWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefLocRow)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/reflocrows/GetRefLocRowWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "reflocrows" & Chr(34) & ":")
        Dim d As dtoreflocrowlist = JsonConvert.DeserializeObject(Of dtoreflocrowlist)(resp)
        Return d.reflocrows

    End Function

    ''' <summary>
    ''' Update form for location rows: the dtoRefLocRow array goes in updatelist and the reply list
    ''' is returned.
    ''' </summary>
    Public Function UpdateRefLocRows(ByVal dto() As dtoRefLocRow, ByVal ua As UserAuth) As List(Of dtoRefLocRow)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/reflocrows/UpdateRefLocRows"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "reflocrows" & Chr(34) & ":")
        Dim d As dtoreflocrowlist = JsonConvert.DeserializeObject(Of dtoreflocrowlist)(resp)
        Return d.reflocrows

    End Function

    ''' <summary>
    ''' Query form for the v_reflocbins rows; the v_ prefix belongs to the route, marker and
    ''' property text alike and is distinct from the reflocbins key used above.
    ''' </summary>
    Public Function GetV_RefLocBins(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_RefLocBin)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_reflocbins/GetV_RefLocBins"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' Mixing up the v_reflocbins and reflocbins markers would point this call at the other
        ' list's key text.
        Dim resp As String = SendRequest(strJSON, "v_reflocbins" & Chr(34) & ":")
        Dim d As dtov_reflocbinlist = JsonConvert.DeserializeObject(Of dtov_reflocbinlist)(resp)
        Return d.v_reflocbins

    End Function
    ''' <summary>
    ''' Detail form for v_reflocbins rows: the returned list comes from the same v_reflocbins key as
    ''' the query.
    ''' </summary>
    Public Function GetV_RefLocBinWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_RefLocBin)
        Dim req As New RequestwithDetails
        req.Id = Id
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_reflocbins/GetV_RefLocBinWithDetails"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "v_reflocbins" & Chr(34) & ":")
        Dim d As dtov_reflocbinlist = JsonConvert.DeserializeObject(Of dtov_reflocbinlist)(resp)
        Return d.v_reflocbins

    End Function

    ''' <summary>
    ''' Update form for v_reflocbins rows: the array travels in updatelist and the reply list is
    ''' returned.
    ''' </summary>
    Public Function UpdateV_RefLocBins(ByVal dto() As dtoV_RefLocBin, ByVal ua As UserAuth) As List(Of dtoV_RefLocBin)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/v_reflocbins/UpdateV_RefLocBins"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim resp As String = SendRequest(strJSON, "v_reflocbins" & Chr(34) & ":")
        Dim d As dtov_reflocbinlist = JsonConvert.DeserializeObject(Of dtov_reflocbinlist)(resp)
        Return d.v_reflocbins

    End Function

    ''' <summary>
    ''' Query form for warehouse location types under the refwarehouseloctypes key; it sends the
    ''' DataQuery and returns the reply list like the other query forms.
    ''' </summary>
    Public Function GetRefWarehouseLocTypes(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefWarehouseLocType)
        Dim req As New Request
        req.dq = dq
        req.ua = ua
        Dim url As New urlrequest
        url.url = "/refwarehouseloctypes/GetRefWarehouseLocTypes"
        url.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim strJSON As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The refwarehouseloctypes marker must match the property read from
        ' dtorefwarehouseloctypelist two lines down.
        Dim resp As String = SendRequest(strJSON, "refwarehouseloctypes" & Chr(34) & ":")
        Dim d As dtorefwarehouseloctypelist = JsonConvert.DeserializeObject(Of dtorefwarehouseloctypelist)(resp)
        Return d.refwarehouseloctypes

    End Function
End Class
