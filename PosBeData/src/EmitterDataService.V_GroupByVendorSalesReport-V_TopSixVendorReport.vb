' Client-side methods that send report and view queries, detail lookups and updates to a remote
' service as JSON, and turn each reply back into a typed list. Every method follows the same path.
' It fills a request object with the user's authorization plus either a DataQuery, a single
' Decimal Id or an array of records. It serializes that object to compact JSON as the body of a
' urlrequest that also names the route, then serializes the wrapper again. It hands the result to
' SendRequest with a per-collection marker and returns one named collection from the deserialized
' reply. The shown methods keep no state between calls, so they can be called in any order, and
' each call is one independent round trip. For each collection the route's first segment, the
' marker text and the property read from the reply repeat one lowercase name, and all three must
' change together when a method is copied or renamed.
Imports Emitter
Imports GalriVik
Imports Newtonsoft.Json
Imports PosCommon
Imports StoreLiveXChange
Partial Public Class EmitterDataService


    ''' <summary>
    ''' Sends the given records for update under the user's authorization. It returns the list
    ''' parsed from the reply, not the array passed in. The returned objects are new instances built
    ''' by deserialization, so the caller's dto array is never changed by this call.
    ''' </summary>
    Public Function UpdateV_GroupByVendorSalesReports(dto() As dtoV_GroupByVendorSalesReport, ua As UserAuth) As List(Of dtoV_GroupByVendorSalesReport)
        ' Request is the shared body shape. Update calls fill updatelist and ua and leave dq
        ' unset, while query calls fill dq and ua and leave updatelist unset.
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        ' The route travels in urlrequest beside the body rather than inside it, so the body can
        ' be serialized on its own first and then carried as one string field.
        Dim rqm As New urlrequest
        rqm.url = "/v_groupbyvendorsalesreports/UpdateV_GroupByVendorSalesReports"
        ' This must run after both fields of rq are set. The body is a snapshot string, so
        ' changing rq afterwards would not reach the request. Formatting.None writes the JSON
        ' without indentation or line breaks.
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        ' Serializing rqm embeds the body as a JSON string value, so each double quote inside the
        ' body is escaped. A body fragment {"a":1}, for example, travels as "{\"a\":1}" inside the
        ' outer object, and the receiving side has to parse twice.
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        ' The marker is the collection name followed by Chr(34), a double quote, and a colon,
        ' which gives v_groupbyvendorsalesreports": here. That is the exact text that ends this
        ' property's key in a JSON object, and it must agree with the property read on the next
        ' line.
        Dim o = SendRequest(jsonm, "v_groupbyvendorsalesreports" + Chr(34) + ":")
        ' The reply is parsed into the list wrapper, and only its v_groupbyvendorsalesreports
        ' collection is returned. Anything else in the reply is dropped at this point.
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_groupbyvendorsalesreportlist)(o).v_groupbyvendorsalesreports
    End Function


    ''' <summary>
    ''' Runs a filtered read. The DataQuery is forwarded unchanged in rq.dq, so any filtering,
    ''' sorting or paging it describes is carried out by the service and not in this method.
    ''' </summary>
    Public Function GetV_WebItemsLites(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_WebItemsLite)
        Dim rq As New Request
        ' Only dq and ua are set. updatelist stays at its default, which is how this body differs
        ' from the update body built further down for the same collection.
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_webitemslites/GetV_WebItemsLites"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        ' Marker v_webitemslites": matches both the route segment above and the property read
        ' below. The query, detail and update calls for this collection all pass this same text.
        Dim o = SendRequest(jsonm, "v_webitemslites" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_webitemslitelist)(o).v_webitemslites
    End Function

    ''' <summary>
    ''' Fetches by a single Id instead of a query. RequestwithDetails carries the Id in place of dq.
    ''' The reply is still read as a list, so a caller gets zero, one or more entries back rather
    ''' than a single object.
    ''' </summary>
    Public Function GetV_WebItemsLiteWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_WebItemsLite)
        ' RequestwithDetails is a separate body type from Request, so detail calls never carry a
        ' dq or updatelist field of their own.
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_webitemslites/GetV_WebItemsLiteWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_webitemslites" + Chr(34) + ":")
        ' Deserializes into the same dtov_webitemslitelist wrapper as the plain query. The two
        ' reads differ only in route and body, not in how the reply is unpacked.
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_webitemslitelist)(o).v_webitemslites
    End Function
    ''' <summary>
    ''' Update for web item lites. The array goes into updatelist as given, with no local check for
    ''' Nothing or for zero length, so both cases are serialized and sent.
    ''' </summary>
    Public Function UpdateV_WebItemsLites(dto() As dtoV_WebItemsLite, ua As UserAuth) As List(Of dtoV_WebItemsLite)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_webitemslites/UpdateV_WebItemsLites"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_webitemslites" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_webitemslitelist)(o).v_webitemslites
    End Function

    ''' <summary>
    ''' Query for inventory amount summaries. The route segment, the marker and the property read
    ''' all use v_webinventoryamountsummarys, and that repeated name is what ties this method to its
    ''' collection.
    ''' </summary>
    Public Function GetV_WebInventoryAmountSummarys(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_WebInventoryAmountSummary)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_webinventoryamountsummarys/GetV_WebInventoryAmountSummarys"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_webinventoryamountsummarys" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_webinventoryamountsummarylist)(o).v_webinventoryamountsummarys
    End Function

    ''' <summary>
    ''' Detail read by Id for inventory amount summaries. The Decimal is passed through with no
    ''' rounding or range check here, so a fractional Id such as 12.5 is sent as given.
    ''' </summary>
    Public Function GetV_WebInventoryAmountSummaryWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_WebInventoryAmountSummary)
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_webinventoryamountsummarys/GetV_WebInventoryAmountSummaryWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_webinventoryamountsummarys" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_webinventoryamountsummarylist)(o).v_webinventoryamountsummarys
    End Function
    ''' <summary>
    ''' Update for inventory amount summaries. Its reply shape is the same
    ''' dtov_webinventoryamountsummarylist used by the two reads above, so one wrapper type serves
    ''' all three calls.
    ''' </summary>
    Public Function UpdateV_WebInventoryAmountSummarys(dto() As dtoV_WebInventoryAmountSummary, ua As UserAuth) As List(Of dtoV_WebInventoryAmountSummary)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_webinventoryamountsummarys/UpdateV_WebInventoryAmountSummarys"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_webinventoryamountsummarys" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_webinventoryamountsummarylist)(o).v_webinventoryamountsummarys
    End Function

    ''' <summary>
    ''' Query for the items-by-warehouse-location report. Whatever selection the dq describes, the
    ''' result is one flat list of dtoV_ItemsByWarehouseLocationReport with no grouping applied
    ''' locally.
    ''' </summary>
    Public Function GetV_ItemsByWarehouseLocationReports(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_ItemsByWarehouseLocationReport)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_itemsbywarehouselocationreports/GetV_ItemsByWarehouseLocationReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_itemsbywarehouselocationreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_itemsbywarehouselocationreportlist)(o).v_itemsbywarehouselocationreports
    End Function

    ''' <summary>
    ''' Detail read by Id for the warehouse location report. Only the route's final segment differs
    ''' from the query above, while the marker and reply property are shared.
    ''' </summary>
    Public Function GetV_ItemsByWarehouseLocationReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_ItemsByWarehouseLocationReport)
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_itemsbywarehouselocationreports/GetV_ItemsByWarehouseLocationReportWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_itemsbywarehouselocationreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_itemsbywarehouselocationreportlist)(o).v_itemsbywarehouselocationreports
    End Function
    ''' <summary>
    ''' Update for the warehouse location report. The posted array and the returned list have the
    ''' same element type, which lets a caller replace its local copy with the reply.
    ''' </summary>
    Public Function UpdateV_ItemsByWarehouseLocationReports(dto() As dtoV_ItemsByWarehouseLocationReport, ua As UserAuth) As List(Of dtoV_ItemsByWarehouseLocationReport)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_itemsbywarehouselocationreports/UpdateV_ItemsByWarehouseLocationReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_itemsbywarehouselocationreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_itemsbywarehouselocationreportlist)(o).v_itemsbywarehouselocationreports
    End Function

    ''' <summary>
    ''' Query for inventory receiving report rows, forwarded to /v_inventoryitemsreceivingreports.
    ''' The marker and reply property reuse that segment name.
    ''' </summary>
    Public Function GetV_InventoryItemsReceivingReports(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_InventoryItemsReceivingReport)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventoryitemsreceivingreports/GetV_InventoryItemsReceivingReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventoryitemsreceivingreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventoryitemsreceivingreportlist)(o).v_inventoryitemsreceivingreports
    End Function

    ''' <summary>
    ''' Detail read by Id for receiving report rows. It returns a list like every other detail call,
    ''' so a caller wanting one row must pick it from the list.
    ''' </summary>
    Public Function GetV_InventoryItemsReceivingReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_InventoryItemsReceivingReport)
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventoryitemsreceivingreports/GetV_InventoryItemsReceivingReportWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventoryitemsreceivingreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventoryitemsreceivingreportlist)(o).v_inventoryitemsreceivingreports
    End Function
    ''' <summary>
    ''' Update for receiving report rows. ua is attached to every body, update or read, so the
    ''' service receives the same authorization object for writes as for queries.
    ''' </summary>
    Public Function UpdateV_InventoryItemsReceivingReports(dto() As dtoV_InventoryItemsReceivingReport, ua As UserAuth) As List(Of dtoV_InventoryItemsReceivingReport)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventoryitemsreceivingreports/UpdateV_InventoryItemsReceivingReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventoryitemsreceivingreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventoryitemsreceivingreportlist)(o).v_inventoryitemsreceivingreports
    End Function

    ''' <summary>
    ''' Query for the system-adjusted-to-zero inventory report. The long collection name must be
    ''' typed identically in route, marker and property, because any mismatch between marker and
    ''' property breaks the pairing these methods depend on.
    ''' </summary>
    Public Function GetV_InventorySystemAdjustedToZeroReports(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_InventorySystemAdjustedToZeroReport)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventorysystemadjustedtozeroreports/GetV_InventorySystemAdjustedToZeroReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventorysystemadjustedtozeroreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventorysystemadjustedtozeroreportlist)(o).v_inventorysystemadjustedtozeroreports
    End Function

    ''' <summary>
    ''' Detail read by Id for the adjusted-to-zero report. The body holds only Id and ua, serialized
    ''' compactly like every other body in this class.
    ''' </summary>
    Public Function GetV_InventorySystemAdjustedToZeroReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_InventorySystemAdjustedToZeroReport)
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventorysystemadjustedtozeroreports/GetV_InventorySystemAdjustedToZeroReportWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventorysystemadjustedtozeroreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventorysystemadjustedtozeroreportlist)(o).v_inventorysystemadjustedtozeroreports
    End Function
    ''' <summary>
    ''' Update for the adjusted-to-zero report. Its steps are the same as the other updates: fill,
    ''' serialize body, serialize wrapper, send, parse.
    ''' </summary>
    Public Function UpdateV_InventorySystemAdjustedToZeroReports(dto() As dtoV_InventorySystemAdjustedToZeroReport, ua As UserAuth) As List(Of dtoV_InventorySystemAdjustedToZeroReport)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventorysystemadjustedtozeroreports/UpdateV_InventorySystemAdjustedToZeroReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventorysystemadjustedtozeroreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventorysystemadjustedtozeroreportlist)(o).v_inventorysystemadjustedtozeroreports
    End Function

    ''' <summary>
    ''' Query for inventory value by warehouse. Any totals come from the service, since this method
    ''' returns the parsed rows without summing anything.
    ''' </summary>
    Public Function GetV_InventoryValueByWarehouseReports(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_InventoryValueByWarehouseReport)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventoryvaluebywarehousereports/GetV_InventoryValueByWarehouseReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventoryvaluebywarehousereports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventoryvaluebywarehousereportlist)(o).v_inventoryvaluebywarehousereports
    End Function

    ''' <summary>
    ''' Detail read by Id for inventory value by warehouse. The route's final segment names the
    ''' method on the service side, and the first segment names the collection.
    ''' </summary>
    Public Function GetV_InventoryValueByWarehouseReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_InventoryValueByWarehouseReport)
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventoryvaluebywarehousereports/GetV_InventoryValueByWarehouseReportWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventoryvaluebywarehousereports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventoryvaluebywarehousereportlist)(o).v_inventoryvaluebywarehousereports
    End Function
    ''' <summary>
    ''' Update for inventory value by warehouse. The reply is taken from the
    ''' v_inventoryvaluebywarehousereports property, the same one the reads use.
    ''' </summary>
    Public Function UpdateV_InventoryValueByWarehouseReports(dto() As dtoV_InventoryValueByWarehouseReport, ua As UserAuth) As List(Of dtoV_InventoryValueByWarehouseReport)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventoryvaluebywarehousereports/UpdateV_InventoryValueByWarehouseReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventoryvaluebywarehousereports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventoryvaluebywarehousereportlist)(o).v_inventoryvaluebywarehousereports
    End Function

    ''' <summary>
    ''' Query for inventory items. The name v_inventory_itemss, with its doubled s, appears in the
    ''' route, the marker and the reply property alike. Changing it in one place alone would break
    ''' the match between marker and property.
    ''' </summary>
    Public Function GetV_Inventory_Itemss(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_Inventory_Items)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventory_itemss/GetV_Inventory_Itemss"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventory_itemss" + Chr(34) + ":")
        ' The wrapper type is dtov_inventory_itemslist, but the property read is
        ' v_inventory_itemss. Type name and property name are spelled independently, and both must
        ' be kept as they stand.
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventory_itemslist)(o).v_inventory_itemss
    End Function

    ''' <summary>
    ''' Detail read by Id for inventory items. The route's method segment is
    ''' GetV_Inventory_ItemsWithDetails, without the doubled s, while the collection segment keeps
    ''' it.
    ''' </summary>
    Public Function GetV_Inventory_ItemsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Inventory_Items)
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventory_itemss/GetV_Inventory_ItemsWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventory_itemss" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventory_itemslist)(o).v_inventory_itemss
    End Function
    ''' <summary>
    ''' Update for inventory items. It posts to UpdateV_Inventory_Itemss, and that route segment
    ''' keeps the doubled s like the query.
    ''' </summary>
    Public Function UpdateV_Inventory_Itemss(dto() As dtoV_Inventory_Items, ua As UserAuth) As List(Of dtoV_Inventory_Items)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventory_itemss/UpdateV_Inventory_Itemss"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventory_itemss" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventory_itemslist)(o).v_inventory_itemss
    End Function

    ''' <summary>
    ''' Query for inventory turns by category. Any per-category figures are whatever the service
    ''' returns in each dtoV_InventoryTurnsByCategoryReport, since nothing is computed here.
    ''' </summary>
    Public Function GetV_InventoryTurnsByCategoryReports(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_InventoryTurnsByCategoryReport)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventoryturnsbycategoryreports/GetV_InventoryTurnsByCategoryReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventoryturnsbycategoryreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventoryturnsbycategoryreportlist)(o).v_inventoryturnsbycategoryreports
    End Function

    ''' <summary>
    ''' Detail read by Id for inventory turns by category. It shares marker and wrapper with the
    ''' query above.
    ''' </summary>
    Public Function GetV_InventoryTurnsByCategoryReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_InventoryTurnsByCategoryReport)
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventoryturnsbycategoryreports/GetV_InventoryTurnsByCategoryReportWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventoryturnsbycategoryreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventoryturnsbycategoryreportlist)(o).v_inventoryturnsbycategoryreports
    End Function
    ''' <summary>
    ''' Update for inventory turns by category. The route, marker and property all follow the same
    ''' single name, v_inventoryturnsbycategoryreports.
    ''' </summary>
    Public Function UpdateV_InventoryTurnsByCategoryReports(dto() As dtoV_InventoryTurnsByCategoryReport, ua As UserAuth) As List(Of dtoV_InventoryTurnsByCategoryReport)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_inventoryturnsbycategoryreports/UpdateV_InventoryTurnsByCategoryReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_inventoryturnsbycategoryreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_inventoryturnsbycategoryreportlist)(o).v_inventoryturnsbycategoryreports
    End Function

    ''' <summary>
    ''' Query for miscellaneous item reports. The collection name v_miscitemreportss ends in a
    ''' doubled s in the route, the marker and the property.
    ''' </summary>
    Public Function GetV_MiscItemReportss(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_MiscItemReports)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_miscitemreportss/GetV_MiscItemReportss"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_miscitemreportss" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_miscitemreportslist)(o).v_miscitemreportss
    End Function

    ''' <summary>
    ''' Detail read by Id. The method segment GetV_MiscItemReportsWithDetails has a single s, while
    ''' the collection segment v_miscitemreportss keeps the doubled one. Both spellings must stay as
    ''' written to reach the same route.
    ''' </summary>
    Public Function GetV_MiscItemReportsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_MiscItemReports)
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_miscitemreportss/GetV_MiscItemReportsWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_miscitemreportss" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_miscitemreportslist)(o).v_miscitemreportss
    End Function
    ''' <summary>
    ''' Update for miscellaneous item reports. The reply is read from v_miscitemreportss into a list
    ''' of dtoV_MiscItemReports.
    ''' </summary>
    Public Function UpdateV_MiscItemReportss(dto() As dtoV_MiscItemReports, ua As UserAuth) As List(Of dtoV_MiscItemReports)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_miscitemreportss/UpdateV_MiscItemReportss"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_miscitemreportss" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_miscitemreportslist)(o).v_miscitemreportss
    End Function

    ''' <summary>
    ''' Query for web item images. Only the request and reply JSON pass through here, so whatever
    ''' image data the DTOs carry is serialized and parsed like any other field.
    ''' </summary>
    Public Function GetV_WebItemImages(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_WebItemImage)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_webitemimages/GetV_WebItemImages"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_webitemimages" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_webitemimagelist)(o).v_webitemimages
    End Function

    ''' <summary>
    ''' Detail read by Id for web item images. It reuses the v_webitemimages": marker from the
    ''' query.
    ''' </summary>
    Public Function GetV_WebItemImageWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_WebItemImage)
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_webitemimages/GetV_WebItemImageWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_webitemimages" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_webitemimagelist)(o).v_webitemimages
    End Function
    ''' <summary>
    ''' Update for web item images. A large image payload in the DTOs enlarges the body and is
    ''' escaped again in the outer JSON, since the body is serialized twice.
    ''' </summary>
    Public Function UpdateV_WebItemImages(dto() As dtoV_WebItemImage, ua As UserAuth) As List(Of dtoV_WebItemImage)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_webitemimages/UpdateV_WebItemImages"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_webitemimages" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_webitemimagelist)(o).v_webitemimages
    End Function

    ''' <summary>
    ''' Query for the sales summary with tax. The tax figures arrive in the returned DTOs and are
    ''' not recalculated in this method.
    ''' </summary>
    Public Function GetV_SalesSummaryWithTaxs(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_SalesSummaryWithTax)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_salessummarywithtaxs/GetV_SalesSummaryWithTaxs"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_salessummarywithtaxs" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_salessummarywithtaxlist)(o).v_salessummarywithtaxs
    End Function

    ''' <summary>
    ''' Detail read by Id for the sales summary with tax. The method segment is
    ''' GetV_SalesSummaryWithTaxWithDetails, where the word Tax is followed directly by WithDetails.
    ''' </summary>
    Public Function GetV_SalesSummaryWithTaxWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_SalesSummaryWithTax)
        Dim rq As New RequestwithDetails
        rq.Id = Id
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_salessummarywithtaxs/GetV_SalesSummaryWithTaxWithDetails"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_salessummarywithtaxs" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_salessummarywithtaxlist)(o).v_salessummarywithtaxs
    End Function
    ''' <summary>
    ''' Update for the sales summary with tax. The collection name v_salessummarywithtaxs, with its
    ''' trailing s, is used in all three places.
    ''' </summary>
    Public Function UpdateV_SalesSummaryWithTaxs(dto() As dtoV_SalesSummaryWithTax, ua As UserAuth) As List(Of dtoV_SalesSummaryWithTax)
        Dim rq As New Request
        rq.updatelist = dto
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_salessummarywithtaxs/UpdateV_SalesSummaryWithTaxs"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        Dim o = SendRequest(jsonm, "v_salessummarywithtaxs" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_salessummarywithtaxlist)(o).v_salessummarywithtaxs
    End Function

    ''' <summary>
    ''' Query for the top six vendor report. No count of six is enforced here, so the returned list
    ''' holds however many entries the reply's v_topsixvendorreports property contains.
    ''' </summary>
    Public Function GetV_TopSixVendorReports(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_TopSixVendorReport)
        Dim rq As New Request
        rq.dq = dq
        rq.ua = ua
        Dim rqm As New urlrequest
        rqm.url = "/v_topsixvendorreports/GetV_TopSixVendorReports"
        rqm.body = Newtonsoft.Json.JsonConvert.SerializeObject(rq, Formatting.None)
        Dim jsonm As String
        jsonm = Newtonsoft.Json.JsonConvert.SerializeObject(rqm, Formatting.None)
        ' Marker v_topsixvendorreports": matches the property read on the next line, following the
        ' same pairing as every other method in this class.
        Dim o = SendRequest(jsonm, "v_topsixvendorreports" + Chr(34) + ":")
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of dtov_topsixvendorreportlist)(o).v_topsixvendorreports
    End Function

End Class
