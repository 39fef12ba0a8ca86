' Sends report queries and saves for a set of inventory, vendor and sales report views to a remote
' service, with one region per view, and every method follows the same request recipe. Each method
' fills a request envelope with the caller's UserAuth plus one of three payloads: a DataQuery for
' list queries, a Decimal Id for by-Id lookups, or a DTO array for updates. Json.NET serializes
' that envelope as the body of a urlrequest that also names the route, then serializes the wrapper
' again and passes it to SendRequest along with a per-view key string. The JSON text that comes
' back is deserialized into the view's list wrapper type, and the list under the matching property
' is the result. No state is kept between calls, so the methods can be called in any order and
' each call stands alone.
Imports PosCommon

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports Newtonsoft.Json
Imports GalriVik
Imports System.Net.Http
Partial Public Class EmitterDataService


#Region "v_InventoryAdjustSummary Entities"

    ''' <summary>
    ''' Runs the list query for the adjust-summary view. The DataQuery and UserAuth ride together in
    ''' a Request, so any filtering or paging is whatever dq carries. Nothing is checked or
    ''' defaulted here, so a Nothing dq or ua goes into the envelope unchanged.
    ''' </summary>
    Public Function GetV_InventoryAdjustSummaryReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryAdjustSummaryReport)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryadjustsummaryreports/GetV_InventoryAdjustSummaryReports"
        ' The inner Request becomes a JSON string before it is stored in body. When urlr is
        ' serialized on the next line, body is therefore written as one escaped string rather than
        ' as a nested object: text such as {"x":1} appears as "{\"x\":1}" inside the outer JSON.
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        ' In a VB literal a doubled quote is one quote character, so arg2 holds the text
        ' v_inventoryadjustsummaryreports": with the collection name followed by a quote and a
        ' colon. Those are the characters that close a JSON property name, and the name is the one
        ' used in the route and in the list property read two lines below. The three spellings
        ' agree in every method of this file.
        Dim arg2 As String = "v_inventoryadjustsummaryreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        ' If jstr is the JSON literal null, list is Nothing and the next line throws
        ' NullReferenceException. Exceptions from SendRequest or from malformed JSON are not
        ' caught anywhere in this file and reach the caller.
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryAdjustSummaryReportlist)(jstr)
        ' Assigning to the function name sets VB's implicit return value. The caller gets the list
        ' object created by deserialization, not a copy kept anywhere in this class.
        GetV_InventoryAdjustSummaryReports = list.v_inventoryadjustsummaryreports

    End Function
    ''' <summary>
    ''' Uses RequestwithDetails instead of Request, so the envelope carries a single Decimal Id
    ''' rather than a DataQuery. The answer is still unwrapped from the same list wrapper, so the
    ''' caller receives a List and must read its record from it; nothing here checks whether that
    ''' list holds zero, one or several entries.
    ''' </summary>
    Public Function GetV_InventoryAdjustSummaryReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryAdjustSummaryReport)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryadjustsummaryreports/GetV_InventoryAdjustSummaryReportWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryadjustsummaryreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryAdjustSummaryReportlist)(jstr)
        GetV_InventoryAdjustSummaryReportWithDetails = list.v_inventoryadjustsummaryreports

    End Function
    ''' <summary>
    ''' Sends the caller's DTO array as updatelist and returns the list the service answers with,
    ''' deserialized exactly as a query result would be. The array is not checked, copied or
    ''' filtered first: an empty array serializes as [] and still makes the round trip. The returned
    ''' list is a separate object from the array passed in, so callers that want the saved values
    ''' must read them from the result.
    ''' </summary>
    Public Function UpdateV_InventoryAdjustSummaryReports(dto() As PosCommon.dtoV_InventoryAdjustSummaryReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryAdjustSummaryReport)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryadjustsummaryreports/UpdateV_InventoryAdjustSummaryReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryadjustsummaryreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryAdjustSummaryReportlist)(jstr)
        UpdateV_InventoryAdjustSummaryReports = list.v_inventoryadjustsummaryreports

    End Function

#End Region

#Region "v_InventoryChangeByAccountSet Entities"

    ''' <summary>
    ''' Applies the same query recipe to the account-set change view. Only the route, the key string
    ''' and the wrapper type differ from the adjust-summary region above, so a change to the
    ''' envelope shape has to be made in every region alike.
    ''' </summary>
    Public Function GetV_InventoryChangeByAccountSetReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryChangeByAccountSetReport)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        ' The route is the lower-case collection segment, a slash, and the method name in its
        ' original casing. It travels inside the serialized urlrequest rather than as a separate
        ' argument, so SendRequest receives it only as part of arg1.
        urlr.url = "/v_inventorychangebyaccountsetreports/GetV_InventoryChangeByAccountSetReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        ' Worked example of the doubled-quote literal: the source text
        ' "v_inventorychangebyaccountsetreports"":" yields a 38-character value, the 36-character
        ' name plus one quote and one colon.
        Dim arg2 As String = "v_inventorychangebyaccountsetreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryChangeByAccountSetReportlist)(jstr)
        GetV_InventoryChangeByAccountSetReports = list.v_inventorychangebyaccountsetreports

    End Function
    ''' <summary>
    ''' Takes an Id for the account-set change view. Id is a Decimal, so integer keys are widened
    ''' before the call and fractional values are sent as given, with no rounding or range check
    ''' here.
    ''' </summary>
    Public Function GetV_InventoryChangeByAccountSetReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryChangeByAccountSetReport)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventorychangebyaccountsetreports/GetV_InventoryChangeByAccountSetReportWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventorychangebyaccountsetreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryChangeByAccountSetReportlist)(jstr)
        GetV_InventoryChangeByAccountSetReportWithDetails = list.v_inventorychangebyaccountsetreports

    End Function
    ''' <summary>
    ''' Sends account-set change rows back with the caller's UserAuth. Because ua is attached on
    ''' every call and nothing is cached, a caller whose credentials change simply passes the new
    ''' UserAuth on the next call.
    ''' </summary>
    Public Function UpdateV_InventoryChangeByAccountSetReports(dto() As PosCommon.dtoV_InventoryChangeByAccountSetReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryChangeByAccountSetReport)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventorychangebyaccountsetreports/UpdateV_InventoryChangeByAccountSetReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventorychangebyaccountsetreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        ' The wrapper type dtoV_InventoryChangeByAccountSetReportlist must expose a property
        ' spelled v_inventorychangebyaccountsetreports for the next line to compile. Json.NET
        ' fills it by matching the incoming JSON property name, so a differently named field in
        ' the response leaves it at whatever default the wrapper gives it.
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryChangeByAccountSetReportlist)(jstr)
        UpdateV_InventoryChangeByAccountSetReports = list.v_inventorychangebyaccountsetreports

    End Function

#End Region

#Region "v_InventoryActivity Entities"

    ''' <summary>
    ''' Runs the list query for the inventory activity view, built exactly like the adjust-summary
    ''' query: Request with dq and ua, then route, double serialization, SendRequest, and unwrap.
    ''' </summary>
    Public Function GetV_InventoryActivityReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryActivityReport)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryactivityreports/GetV_InventoryActivityReports"
        urlr.body = JsonConvert.SerializeObject(r)
        ' arg1 is the whole urlrequest as JSON text, holding the url and the already-serialized
        ' body. Reordering these lines so that urlr is serialized before body is set would send an
        ' empty or Nothing body.
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryactivityreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryActivityReportlist)(jstr)
        GetV_InventoryActivityReports = list.v_inventoryactivityreports

    End Function
    ''' <summary>
    ''' Runs the by-Id lookup for the activity view. Its route ends in WithDetails, but the response
    ''' is read into the same list wrapper used by the plain list query, so both calls return the
    ''' same DTO type.
    ''' </summary>
    Public Function GetV_InventoryActivityReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryActivityReport)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryactivityreports/GetV_InventoryActivityReportWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryactivityreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryActivityReportlist)(jstr)
        GetV_InventoryActivityReportWithDetails = list.v_inventoryactivityreports

    End Function
    ''' <summary>
    ''' Updates activity rows. The request is a Request, not RequestwithDetails, with only
    ''' updatelist and ua set, so dq is left at whatever the Request type defaults it to.
    ''' </summary>
    Public Function UpdateV_InventoryActivityReports(dto() As PosCommon.dtoV_InventoryActivityReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryActivityReport)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryactivityreports/UpdateV_InventoryActivityReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryactivityreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryActivityReportlist)(jstr)
        UpdateV_InventoryActivityReports = list.v_inventoryactivityreports

    End Function

#End Region

#Region "v_InventoryExpirationReport Entities"

    ''' <summary>
    ''' Runs the list query for the expiration view, mirroring the other regions step for step.
    ''' </summary>
    Public Function GetV_InventoryExpirationReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryExpirationReport)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryexpirationreports/GetV_InventoryExpirationReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        ' The key string and the URL segment come from the same lower-case collection name, here
        ' v_inventoryexpirationreports. Changing one without the other breaks the agreement that
        ' every region keeps.
        Dim arg2 As String = "v_inventoryexpirationreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryExpirationReportlist)(jstr)
        GetV_InventoryExpirationReports = list.v_inventoryexpirationreports

    End Function
    ''' <summary>
    ''' Runs the by-Id lookup for the expiration view. As everywhere in this file, the result is a
    ''' List, and the call blocks until SendRequest returns its string.
    ''' </summary>
    Public Function GetV_InventoryExpirationReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryExpirationReport)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryexpirationreports/GetV_InventoryExpirationReportWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryexpirationreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryExpirationReportlist)(jstr)
        GetV_InventoryExpirationReportWithDetails = list.v_inventoryexpirationreports

    End Function
    ''' <summary>
    ''' Saves expiration rows and returns the service's answer as a new list. Passing an array of N
    ''' rows gives no promise here that N rows come back, because the count is whatever the
    ''' deserialized wrapper holds.
    ''' </summary>
    Public Function UpdateV_InventoryExpirationReports(dto() As PosCommon.dtoV_InventoryExpirationReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryExpirationReport)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryexpirationreports/UpdateV_InventoryExpirationReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryexpirationreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryExpirationReportlist)(jstr)
        UpdateV_InventoryExpirationReports = list.v_inventoryexpirationreports

    End Function

#End Region

#Region "v_WarehouseInventoryExpirationReport Entities"

    ''' <summary>
    ''' Runs the list query for the warehouse expiration view. It is a separate region from the
    ''' plain expiration view, with its own route segment, key string and DTO type, even though the
    ''' call sequence is identical.
    ''' </summary>
    Public Function GetV_WarehouseInventoryExpirationReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_WarehouseInventoryExpirationReport)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_warehouseinventoryexpirationreports/GetV_WarehouseInventoryExpirationReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        ' The value is v_warehouseinventoryexpirationreports followed by a quote and a colon. The
        ' same spelling appears in the route above and in the property read two lines below.
        Dim arg2 As String = "v_warehouseinventoryexpirationreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WarehouseInventoryExpirationReportlist)(jstr)
        GetV_WarehouseInventoryExpirationReports = list.v_warehouseinventoryexpirationreports

    End Function
    ''' <summary>
    ''' Runs the by-Id lookup for warehouse expiration rows, using RequestwithDetails so that only
    ''' Id and ua are set on the envelope.
    ''' </summary>
    Public Function GetV_WarehouseInventoryExpirationReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_WarehouseInventoryExpirationReport)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_warehouseinventoryexpirationreports/GetV_WarehouseInventoryExpirationReportWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_warehouseinventoryexpirationreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WarehouseInventoryExpirationReportlist)(jstr)
        GetV_WarehouseInventoryExpirationReportWithDetails = list.v_warehouseinventoryexpirationreports

    End Function
    ''' <summary>
    ''' Updates warehouse expiration rows. The dto parameter is an array, while the result is a List
    ''' of the same DTO type, so callers convert between the two shapes themselves.
    ''' </summary>
    Public Function UpdateV_WarehouseInventoryExpirationReports(dto() As PosCommon.dtoV_WarehouseInventoryExpirationReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_WarehouseInventoryExpirationReport)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_warehouseinventoryexpirationreports/UpdateV_WarehouseInventoryExpirationReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_warehouseinventoryexpirationreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WarehouseInventoryExpirationReportlist)(jstr)
        UpdateV_WarehouseInventoryExpirationReports = list.v_warehouseinventoryexpirationreports

    End Function

#End Region

#Region "v_InventoryValuationByAccount Entities"

    ''' <summary>
    ''' Runs the list query for valuation by account. Any grouping or totals come back already
    ''' inside the DTOs; this method only forwards the query and unwraps the list.
    ''' </summary>
    Public Function GetV_InventoryValuationByAccountReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryValuationByAccountReport)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryvaluationbyaccountreports/GetV_InventoryValuationByAccountReports"
        urlr.body = JsonConvert.SerializeObject(r)
        ' Serializing urlr a second time is what embeds the route and the escaped body together in
        ' the single string handed to SendRequest as its first argument.
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryvaluationbyaccountreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryValuationByAccountReportlist)(jstr)
        GetV_InventoryValuationByAccountReports = list.v_inventoryvaluationbyaccountreports

    End Function
    ''' <summary>
    ''' Runs the by-Id lookup for valuation by account. A Nothing ua is not rejected here and goes
    ''' into the envelope unchanged.
    ''' </summary>
    Public Function GetV_InventoryValuationByAccountReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryValuationByAccountReport)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryvaluationbyaccountreports/GetV_InventoryValuationByAccountReportWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryvaluationbyaccountreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryValuationByAccountReportlist)(jstr)
        GetV_InventoryValuationByAccountReportWithDetails = list.v_inventoryvaluationbyaccountreports

    End Function
    ''' <summary>
    ''' Sends valuation-by-account rows as updatelist and returns the deserialized answer. Failures
    ''' surface only as exceptions from SendRequest or the deserializer, because this method returns
    ''' no status flag.
    ''' </summary>
    Public Function UpdateV_InventoryValuationByAccountReports(dto() As PosCommon.dtoV_InventoryValuationByAccountReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryValuationByAccountReport)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryvaluationbyaccountreports/UpdateV_InventoryValuationByAccountReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryvaluationbyaccountreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryValuationByAccountReportlist)(jstr)
        UpdateV_InventoryValuationByAccountReports = list.v_inventoryvaluationbyaccountreports

    End Function

#End Region

#Region "v_InventoryValuationByItem Entities"

    ''' <summary>
    ''' Runs the list query for valuation by item, using the account-valuation recipe with its own
    ''' item-specific route, key and wrapper.
    ''' </summary>
    Public Function GetV_InventoryValuationByItemReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryValuationByItemReport)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryvaluationbyitemreports/GetV_InventoryValuationByItemReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryvaluationbyitemreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        ' Deserialization targets dtoV_InventoryValuationByItemReportlist, and the generic
        ' argument fixes the result type, so a response shaped for another view would still parse
        ' but leave the expected property unset.
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryValuationByItemReportlist)(jstr)
        GetV_InventoryValuationByItemReports = list.v_inventoryvaluationbyitemreports

    End Function
    ''' <summary>
    ''' Runs the by-Id lookup for valuation by item, passing the Decimal Id inside
    ''' RequestwithDetails.
    ''' </summary>
    Public Function GetV_InventoryValuationByItemReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryValuationByItemReport)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryvaluationbyitemreports/GetV_InventoryValuationByItemReportWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryvaluationbyitemreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryValuationByItemReportlist)(jstr)
        GetV_InventoryValuationByItemReportWithDetails = list.v_inventoryvaluationbyitemreports

    End Function
    ''' <summary>
    ''' Updates valuation-by-item rows. The route, key and property must all stay
    ''' v_inventoryvaluationbyitemreports for this region to line up with the other two methods in
    ''' it.
    ''' </summary>
    Public Function UpdateV_InventoryValuationByItemReports(dto() As PosCommon.dtoV_InventoryValuationByItemReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryValuationByItemReport)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventoryvaluationbyitemreports/UpdateV_InventoryValuationByItemReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventoryvaluationbyitemreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryValuationByItemReportlist)(jstr)
        UpdateV_InventoryValuationByItemReports = list.v_inventoryvaluationbyitemreports

    End Function

#End Region

#Region "v_InventoryLocationAmountSummary Entities"

    ''' <summary>
    ''' Runs the list query for the location amount summary view. Unlike the report regions, its
    ''' names end in Summarys, and that exact spelling is used consistently in the route, key,
    ''' wrapper type and property.
    ''' </summary>
    Public Function GetV_InventoryLocationAmountSummarys(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryLocationAmountSummary)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventorylocationamountsummarys/GetV_InventoryLocationAmountSummarys"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        ' The key is v_inventorylocationamountsummarys followed by a quote and a colon, spelled
        ' exactly like the route segment above.
        Dim arg2 As String = "v_inventorylocationamountsummarys"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryLocationAmountSummarylist)(jstr)
        GetV_InventoryLocationAmountSummarys = list.v_inventorylocationamountsummarys

    End Function
    ''' <summary>
    ''' Runs the by-Id lookup for location amount summaries. The method name uses the singular
    ''' Summary before WithDetails, while the route segment and the returned property keep the
    ''' plural spelling.
    ''' </summary>
    Public Function GetV_InventoryLocationAmountSummaryWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryLocationAmountSummary)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventorylocationamountsummarys/GetV_InventoryLocationAmountSummaryWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventorylocationamountsummarys"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryLocationAmountSummarylist)(jstr)
        GetV_InventoryLocationAmountSummaryWithDetails = list.v_inventorylocationamountsummarys

    End Function
    ''' <summary>
    ''' Saves location amount summary rows and returns the service's list, unwrapped from the
    ''' v_inventorylocationamountsummarys property.
    ''' </summary>
    Public Function UpdateV_InventoryLocationAmountSummarys(dto() As PosCommon.dtoV_InventoryLocationAmountSummary, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InventoryLocationAmountSummary)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_inventorylocationamountsummarys/UpdateV_InventoryLocationAmountSummarys"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_inventorylocationamountsummarys"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_InventoryLocationAmountSummarylist)(jstr)
        UpdateV_InventoryLocationAmountSummarys = list.v_inventorylocationamountsummarys

    End Function

#End Region

#Region "v_VendorOrderFormReport Entities"

    ''' <summary>
    ''' Runs the list query for the vendor order form view, following the same envelope and unwrap
    ''' steps as every region above.
    ''' </summary>
    Public Function GetV_VendorOrderFormReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorOrderFormReport)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_vendororderformreports/GetV_VendorOrderFormReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        ' The key ties this call to v_vendororderformreports, the same name used as the route
        ' segment and as the property of the wrapper read below.
        Dim arg2 As String = "v_vendororderformreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_VendorOrderFormReportlist)(jstr)
        GetV_VendorOrderFormReports = list.v_vendororderformreports

    End Function
    ''' <summary>
    ''' Runs the by-Id lookup for vendor order form rows. Id identifies the record on the service
    ''' side; this method neither interprets nor validates it.
    ''' </summary>
    Public Function GetV_VendorOrderFormReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorOrderFormReport)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_vendororderformreports/GetV_VendorOrderFormReportWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_vendororderformreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_VendorOrderFormReportlist)(jstr)
        GetV_VendorOrderFormReportWithDetails = list.v_vendororderformreports

    End Function
    ''' <summary>
    ''' Sends vendor order form rows back. The returned list replaces nothing on the caller's side
    ''' unless the caller assigns it.
    ''' </summary>
    Public Function UpdateV_VendorOrderFormReports(dto() As PosCommon.dtoV_VendorOrderFormReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_VendorOrderFormReport)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_vendororderformreports/UpdateV_VendorOrderFormReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_vendororderformreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_VendorOrderFormReportlist)(jstr)
        UpdateV_VendorOrderFormReports = list.v_vendororderformreports

    End Function

#End Region

#Region "v_TopHundredReport Entities"

    ''' <summary>
    ''' Runs the list query for the top-hundred view. Nothing in this method limits or counts rows,
    ''' so the list size is whatever the service returns.
    ''' </summary>
    Public Function GetV_TopHundredReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_TopHundredReport)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_tophundredreports/GetV_TopHundredReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        ' Worked example: "v_tophundredreports"":" in source becomes the 21-character value made
        ' of the 19-character name, a quote and a colon.
        Dim arg2 As String = "v_tophundredreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_TopHundredReportlist)(jstr)
        GetV_TopHundredReports = list.v_tophundredreports

    End Function
    ''' <summary>
    ''' Runs the by-Id lookup for top-hundred rows, returning a List like the list query does.
    ''' </summary>
    Public Function GetV_TopHundredReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_TopHundredReport)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_tophundredreports/GetV_TopHundredReportWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_tophundredreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_TopHundredReportlist)(jstr)
        GetV_TopHundredReportWithDetails = list.v_tophundredreports

    End Function
    ''' <summary>
    ''' Updates top-hundred rows through the shared update recipe, with updatelist and ua set on a
    ''' fresh Request.
    ''' </summary>
    Public Function UpdateV_TopHundredReports(dto() As PosCommon.dtoV_TopHundredReport, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_TopHundredReport)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_tophundredreports/UpdateV_TopHundredReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_tophundredreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_TopHundredReportlist)(jstr)
        UpdateV_TopHundredReports = list.v_tophundredreports

    End Function

#End Region

#Region "v_Sales Entities"

    ''' <summary>
    ''' Runs the list query for the v_Sales view. The method, route, key and property all use the
    ''' Saless spelling, and they must match each other exactly for the unwrap to succeed.
    ''' </summary>
    Public Function GetV_Saless(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Sales)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_saless/GetV_Saless"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        ' arg2 here is the 10-character text v_saless": made of the 8-character name, a quote and
        ' a colon.
        Dim arg2 As String = "v_saless"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_Saleslist)(jstr)
        GetV_Saless = list.v_saless

    End Function
    ''' <summary>
    ''' Runs the by-Id lookup for sales rows. The method and route name use GetV_SalesWithDetails,
    ''' while the key and the returned property stay v_saless.
    ''' </summary>
    Public Function GetV_SalesWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Sales)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_saless/GetV_SalesWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_saless"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_Saleslist)(jstr)
        GetV_SalesWithDetails = list.v_saless

    End Function
    ''' <summary>
    ''' Updates sales rows. The call is synchronous, so the caller's thread waits for SendRequest to
    ''' return before deserialization starts.
    ''' </summary>
    Public Function UpdateV_Saless(dto() As PosCommon.dtoV_Sales, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Sales)

        Dim r As New Request()
        r.updatelist = dto
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_saless/UpdateV_Saless"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_saless"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_Saleslist)(jstr)
        UpdateV_Saless = list.v_saless

    End Function

#End Region

#Region "v_GroupByVendorSalesReport Entities"

    ''' <summary>
    ''' Runs the list query for the vendor-grouped sales view. The region offers the list query and
    ''' the by-Id lookup, both reading the v_groupbyvendorsalesreports property of the same wrapper.
    ''' </summary>
    Public Function GetV_GroupByVendorSalesReports(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_GroupByVendorSalesReport)

        Dim r As New Request()
        r.dq = dq
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_groupbyvendorsalesreports/GetV_GroupByVendorSalesReports"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        ' The key matches the route segment v_groupbyvendorsalesreports and the wrapper property
        ' read on the next two lines.
        Dim arg2 As String = "v_groupbyvendorsalesreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        Dim list = JsonConvert.DeserializeObject(Of dtoV_GroupByVendorSalesReportlist)(jstr)
        GetV_GroupByVendorSalesReports = list.v_groupbyvendorsalesreports

    End Function
    ''' <summary>
    ''' Runs the by-Id lookup for vendor-grouped sales. It builds RequestwithDetails with Id and ua,
    ''' posts it through the same double-serialized urlrequest, and returns the list found in the
    ''' response.
    ''' </summary>
    Public Function GetV_GroupByVendorSalesReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_GroupByVendorSalesReport)

        Dim r As New RequestwithDetails()
        r.Id = Id
        r.ua = ua
        Dim urlr As New urlrequest
        urlr.url = "/v_groupbyvendorsalesreports/GetV_GroupByVendorSalesReportWithDetails"
        urlr.body = JsonConvert.SerializeObject(r)
        Dim arg1 = JsonConvert.SerializeObject(urlr)
        Dim arg2 As String = "v_groupbyvendorsalesreports"":"
        Dim jstr As String = SendRequest(arg1, arg2)
        ' As in every method here, a response that deserializes to Nothing makes the next line
        ' throw. There is no fallback to an empty list.
        Dim list = JsonConvert.DeserializeObject(Of dtoV_GroupByVendorSalesReportlist)(jstr)
        GetV_GroupByVendorSalesReportWithDetails = list.v_groupbyvendorsalesreports

    End Function

#End Region


End Class
