' Wraps a family of server endpoints as typed calls for scale batch details, several V_ views,
' warehouse item details and promo items. Each method packs its input and the caller's UserAuth
' into a request object, serializes it to compact JSON, places that JSON as the body string of a
' urlrequest naming the endpoint path, and hands the serialized wrapper to SendRequest. The reply
' string is deserialized into an entity-specific list class, and only that class's collection
' property is returned. Three request shapes recur: a DataQuery for plain Get calls, a single Id
' for WithDetails calls, and an array for Update calls. No state is kept between calls. For each
' entity, the path segment, the SendRequest marker and the returned property all spell the same
' lowercase collection name, and all three must change together.
Imports PosCommon
Imports GalriVik
Imports Newtonsoft.Json
Imports FileHelpers
Imports System.Xml.Serialization
Imports StoreLive.XChange

Partial Public Class EmitterDataService


    ''' <summary>
    ''' Fetches by one Id instead of a DataQuery, using RequestwithDetails for the body. The result
    ''' is still typed as a list, so callers read from the collection or check Count rather than
    ''' expecting a single object.
    ''' </summary>
    Public Overloads Function GetScaleBatchDetailWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoScaleBatchDetail)
        Dim rb As New RequestwithDetails
        ' Id is a Decimal, and Json.NET writes it as a JSON number. A value such as 1234 goes out
        ' unchanged, with no rounding through a floating-point type.
        rb.Id = Id
        ' The UserAuth travels inside the inner body next to the Id, so every endpoint receives
        ' the caller's credentials with the payload itself.
        rb.ua = ua

        ' The path is relative, and its first segment matches the collection name used for the
        ' marker and the returned property below.
        Dim url = "/scalebatchdetails/GetScaleBatchDetailWithDetails"

        Dim u As New urlrequest
        u.url = url
        ' Formatting.None emits JSON without indentation or line breaks, which keeps the string
        ' small before it is embedded and escaped a second time.
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        ' The outer serialization turns the already-serialized body into a string value, so its
        ' quotes arrive escaped. With Id 5, the wrapper carries the body as one quoted string
        ' holding the escaped inner object, not as a nested JSON object. The receiving side must
        ' therefore parse the body a second time.
        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' In VB a doubled quote inside a literal is one quote character, so the marker passed here
        ' is scalebatchdetails followed by a quote and a colon. That is the tail of the JSON key
        ' as it appears in text, and it must stay identical to the property name read on the
        ' return line.
        Dim us As String = SendRequest(rc, "scalebatchdetails"":")

        ' The reply is read into the list wrapper class, and only its scalebatchdetails collection
        ' is passed back. If the key in the reply and this property name diverge, Json.NET leaves
        ' the property at whatever value the class gives it.
        Return (JsonConvert.DeserializeObject(Of dtoscalebatchdetaillist)(us)).scalebatchdetails
    End Function

    ''' <summary>
    ''' Sends the whole array in one request under updatelist. The returned list comes from the
    ''' server's reply rather than from the input array, so values assigned by the server are
    ''' visible only in the result.
    ''' </summary>
    Public Overloads Function UpdateScaleBatchDetails(dto As dtoScaleBatchDetail(), ua As PosCommon.UserAuth) As List(Of dtoScaleBatchDetail)
        Dim rb As New Request
        ' Request serves both query and update calls. Here only updatelist and ua are assigned,
        ' and the url path is what selects the update operation.
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/scalebatchdetails/UpdateScaleBatchDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' Update calls share the same marker as the Get calls for this entity, because the reply
        ' is parsed into the same list wrapper.
        Dim us As String = SendRequest(rc, "scalebatchdetails"":")

        Return (JsonConvert.DeserializeObject(Of dtoscalebatchdetaillist)(us)).scalebatchdetails
    End Function


    ''' <summary>
    ''' Runs a DataQuery against the inventory transfer activity view. The query object is embedded
    ''' as-is, so whatever filter it carries is interpreted by the server, not here.
    ''' </summary>
    Public Overloads Function GetV_InventoryTransferActivitys(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_InventoryTransferActivity)
        Dim rb As New Request
        ' dq is set and updatelist is left untouched, which is the reverse of the Update methods'
        ' use of this same Request type.
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_inventorytransferactivitys/GetV_InventoryTransferActivitys"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' The doubled quote yields v_inventorytransferactivitys followed by a quote and a colon,
        ' keeping the marker aligned with the property on the next line.
        Dim us As String = SendRequest(rc, "v_inventorytransferactivitys"":")

        Return (JsonConvert.DeserializeObject(Of dtov_inventorytransferactivitylist)(us)).v_inventorytransferactivitys
    End Function

    ''' <summary>
    ''' Single-Id lookup for the transfer activity view, built the same way as the other WithDetails
    ''' calls. Only the path and the list type differ.
    ''' </summary>
    Public Overloads Function GetV_InventoryTransferActivityWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_InventoryTransferActivity)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_inventorytransferactivitys/GetV_InventoryTransferActivityWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_inventorytransferactivitys"":")

        Return (JsonConvert.DeserializeObject(Of dtov_inventorytransferactivitylist)(us)).v_inventorytransferactivitys
    End Function

    ''' <summary>
    ''' Posts an array of transfer activity rows and returns whatever list the reply contains.
    ''' Passing an empty array still sends a request, with an empty updatelist.
    ''' </summary>
    Public Overloads Function UpdateV_InventoryTransferActivitys(dto As dtoV_InventoryTransferActivity(), ua As PosCommon.UserAuth) As List(Of dtoV_InventoryTransferActivity)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/v_inventorytransferactivitys/UpdateV_InventoryTransferActivitys"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_inventorytransferactivitys"":")

        ' The returned list is a fresh object from deserialization, so changing it does not alter
        ' the dto array the caller passed in.
        Return (JsonConvert.DeserializeObject(Of dtov_inventorytransferactivitylist)(us)).v_inventorytransferactivitys
    End Function


    ''' <summary>
    ''' Query call for the scale batch view. The collection name v_scalebatchs is used in the path,
    ''' the marker and the property alike.
    ''' </summary>
    Public Overloads Function GetV_ScaleBatchs(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_ScaleBatch)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_scalebatchs/GetV_ScaleBatchs"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' If the collection name ever changes, this literal, the path above and the property below
        ' must be edited together, because nothing derives one from another.
        Dim us As String = SendRequest(rc, "v_scalebatchs"":")

        Return (JsonConvert.DeserializeObject(Of dtov_scalebatchlist)(us)).v_scalebatchs
    End Function

    ''' <summary>
    ''' Id lookup for a scale batch. A DataQuery cannot be passed here, since RequestwithDetails
    ''' carries only Id and ua.
    ''' </summary>
    Public Overloads Function GetV_ScaleBatchWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_ScaleBatch)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_scalebatchs/GetV_ScaleBatchWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_scalebatchs"":")

        Return (JsonConvert.DeserializeObject(Of dtov_scalebatchlist)(us)).v_scalebatchs
    End Function

    ''' <summary>
    ''' Update for scale batch view rows. The array argument is serialized whole, so every element
    ''' ends up in a single JSON body.
    ''' </summary>
    Public Overloads Function UpdateV_ScaleBatchs(dto As dtoV_ScaleBatch(), ua As PosCommon.UserAuth) As List(Of dtoV_ScaleBatch)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/v_scalebatchs/UpdateV_ScaleBatchs"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_scalebatchs"":")

        Return (JsonConvert.DeserializeObject(Of dtov_scalebatchlist)(us)).v_scalebatchs
    End Function


    ''' <summary>
    ''' Query against the item depreciation view. The path and the property both use
    ''' v_itemdepreciations, and the result type is the view's dto list.
    ''' </summary>
    Public Overloads Function GetV_ItemDepreciations(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_ItemDepreciation)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_itemdepreciations/GetV_ItemDepreciations"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' The marker text here is v_itemdepreciations followed by a quote and a colon, built by
        ' the same doubled-quote escape.
        Dim us As String = SendRequest(rc, "v_itemdepreciations"":")

        Return (JsonConvert.DeserializeObject(Of dtov_itemdepreciationlist)(us)).v_itemdepreciations
    End Function

    ''' <summary>
    ''' Id-based fetch for depreciation rows, mirroring the other WithDetails methods apart from the
    ''' route and list class.
    ''' </summary>
    Public Overloads Function GetV_ItemDepreciationWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_ItemDepreciation)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_itemdepreciations/GetV_ItemDepreciationWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_itemdepreciations"":")

        Return (JsonConvert.DeserializeObject(Of dtov_itemdepreciationlist)(us)).v_itemdepreciations
    End Function

    ''' <summary>
    ''' Sends item depreciation rows for update and returns the parsed reply list, not the input
    ''' array.
    ''' </summary>
    Public Overloads Function UpdateV_ItemDepreciations(dto As dtoV_ItemDepreciation(), ua As PosCommon.UserAuth) As List(Of dtoV_ItemDepreciation)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/v_itemdepreciations/UpdateV_ItemDepreciations"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_itemdepreciations"":")

        Return (JsonConvert.DeserializeObject(Of dtov_itemdepreciationlist)(us)).v_itemdepreciations
    End Function


    ''' <summary>
    ''' DataQuery call for the inventory receive activity view. The caller's query and auth are both
    ''' nested in the escaped body string.
    ''' </summary>
    Public Overloads Function GetV_InventoryReceiveActivitys(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_InventoryReceiveActivity)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_inventoryreceiveactivitys/GetV_InventoryReceiveActivitys"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' The marker must match the key v_inventoryreceiveactivitys that the next line reads from
        ' the deserialized wrapper.
        Dim us As String = SendRequest(rc, "v_inventoryreceiveactivitys"":")

        Return (JsonConvert.DeserializeObject(Of dtov_inventoryreceiveactivitylist)(us)).v_inventoryreceiveactivitys
    End Function

    ''' <summary>
    ''' Single-Id request for receive activity. The Decimal Id is written as a plain JSON number in
    ''' the inner body.
    ''' </summary>
    Public Overloads Function GetV_InventoryReceiveActivityWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_InventoryReceiveActivity)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_inventoryreceiveactivitys/GetV_InventoryReceiveActivityWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_inventoryreceiveactivitys"":")

        Return (JsonConvert.DeserializeObject(Of dtov_inventoryreceiveactivitylist)(us)).v_inventoryreceiveactivitys
    End Function

    ''' <summary>
    ''' Bulk update of receive activity rows in one round trip. Its success or failure is whatever
    ''' SendRequest and deserialization produce, with no checks added here.
    ''' </summary>
    Public Overloads Function UpdateV_InventoryReceiveActivitys(dto As dtoV_InventoryReceiveActivity(), ua As PosCommon.UserAuth) As List(Of dtoV_InventoryReceiveActivity)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/v_inventoryreceiveactivitys/UpdateV_InventoryReceiveActivitys"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_inventoryreceiveactivitys"":")

        Return (JsonConvert.DeserializeObject(Of dtov_inventoryreceiveactivitylist)(us)).v_inventoryreceiveactivitys
    End Function


    ''' <summary>
    ''' Query for scale batch detail rows through the v_scalebatchdtls route. This route is separate
    ''' from the scalebatchdetails route used by the first two methods.
    ''' </summary>
    Public Overloads Function GetV_ScaleBatchDtls(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_ScaleBatchDtl)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_scalebatchdtls/GetV_ScaleBatchDtls"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' This marker spells dtls, not details, to match this view's collection name. Swapping in
        ' the other spelling would pair it with the wrong key.
        Dim us As String = SendRequest(rc, "v_scalebatchdtls"":")

        Return (JsonConvert.DeserializeObject(Of dtov_scalebatchdtllist)(us)).v_scalebatchdtls
    End Function

    ''' <summary>
    ''' Id-based fetch for the scale batch detail view, returning its rows as a list.
    ''' </summary>
    Public Overloads Function GetV_ScaleBatchDtlWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_ScaleBatchDtl)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_scalebatchdtls/GetV_ScaleBatchDtlWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_scalebatchdtls"":")

        Return (JsonConvert.DeserializeObject(Of dtov_scalebatchdtllist)(us)).v_scalebatchdtls
    End Function

    ''' <summary>
    ''' Update for scale batch detail view rows. The array is sent under updatelist with the
    ''' caller's UserAuth.
    ''' </summary>
    Public Overloads Function UpdateV_ScaleBatchDtls(dto As dtoV_ScaleBatchDtl(), ua As PosCommon.UserAuth) As List(Of dtoV_ScaleBatchDtl)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/v_scalebatchdtls/UpdateV_ScaleBatchDtls"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_scalebatchdtls"":")

        Return (JsonConvert.DeserializeObject(Of dtov_scalebatchdtllist)(us)).v_scalebatchdtls
    End Function


    ''' <summary>
    ''' Query for warehouse item details. This entity has no V_ prefix, and its path, marker and
    ''' property all use warehouseitemdetails.
    ''' </summary>
    Public Overloads Function GetWarehouseItemDetails(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoWarehouseItemDetail)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/warehouseitemdetails/GetWarehouseItemDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' The marker is warehouseitemdetails followed by a quote and a colon, matching the
        ' property read on the return line.
        Dim us As String = SendRequest(rc, "warehouseitemdetails"":")

        Return (JsonConvert.DeserializeObject(Of dtowarehouseitemdetaillist)(us)).warehouseitemdetails
    End Function

    ''' <summary>
    ''' Single-Id request for warehouse item details, returned as a list of dtoWarehouseItemDetail.
    ''' </summary>
    Public Overloads Function GetWarehouseItemDetailWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoWarehouseItemDetail)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/warehouseitemdetails/GetWarehouseItemDetailWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "warehouseitemdetails"":")

        Return (JsonConvert.DeserializeObject(Of dtowarehouseitemdetaillist)(us)).warehouseitemdetails
    End Function

    ''' <summary>
    ''' Posts warehouse item detail rows for update and returns the list that the server's reply
    ''' deserializes to.
    ''' </summary>
    Public Overloads Function UpdateWarehouseItemDetails(dto As dtoWarehouseItemDetail(), ua As PosCommon.UserAuth) As List(Of dtoWarehouseItemDetail)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/warehouseitemdetails/UpdateWarehouseItemDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "warehouseitemdetails"":")

        Return (JsonConvert.DeserializeObject(Of dtowarehouseitemdetaillist)(us)).warehouseitemdetails
    End Function


    ''' <summary>
    ''' Query for the transfer pick sheet report view. The report rows are returned as plain dto
    ''' objects, with no formatting done here.
    ''' </summary>
    Public Overloads Function GetV_TransferPickSheetReports(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_TransferPickSheetReport)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_transferpicksheetreports/GetV_TransferPickSheetReports"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' Marker and property both use v_transferpicksheetreports, so the two stay in step when
        ' either is edited.
        Dim us As String = SendRequest(rc, "v_transferpicksheetreports"":")

        Return (JsonConvert.DeserializeObject(Of dtov_transferpicksheetreportlist)(us)).v_transferpicksheetreports
    End Function

    ''' <summary>
    ''' Fetches transfer pick sheet report rows for one Id through RequestwithDetails.
    ''' </summary>
    Public Overloads Function GetV_TransferPickSheetReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_TransferPickSheetReport)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_transferpicksheetreports/GetV_TransferPickSheetReportWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_transferpicksheetreports"":")

        Return (JsonConvert.DeserializeObject(Of dtov_transferpicksheetreportlist)(us)).v_transferpicksheetreports
    End Function

    ''' <summary>
    ''' Sends pick sheet report rows to the update route, in the same request shape as every other
    ''' Update call in this class.
    ''' </summary>
    Public Overloads Function UpdateV_TransferPickSheetReports(dto As dtoV_TransferPickSheetReport(), ua As PosCommon.UserAuth) As List(Of dtoV_TransferPickSheetReport)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/v_transferpicksheetreports/UpdateV_TransferPickSheetReports"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_transferpicksheetreports"":")

        Return (JsonConvert.DeserializeObject(Of dtov_transferpicksheetreportlist)(us)).v_transferpicksheetreports
    End Function


    ''' <summary>
    ''' Query for pick list details through the v_picklistdetails route, with the DataQuery passed
    ''' through untouched.
    ''' </summary>
    Public Overloads Function GetV_PickListDetails(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_PickListDetail)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_picklistdetails/GetV_PickListDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' The marker derives from the collection name v_picklistdetails plus the escaped quote and
        ' a colon.
        Dim us As String = SendRequest(rc, "v_picklistdetails"":")

        Return (JsonConvert.DeserializeObject(Of dtov_picklistdetaillist)(us)).v_picklistdetails
    End Function

    ''' <summary>
    ''' Id lookup for pick list details, returned as a list even though a single Id is sent.
    ''' </summary>
    Public Overloads Function GetV_PickListDetailWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_PickListDetail)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_picklistdetails/GetV_PickListDetailWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_picklistdetails"":")

        Return (JsonConvert.DeserializeObject(Of dtov_picklistdetaillist)(us)).v_picklistdetails
    End Function

    ''' <summary>
    ''' Bulk update for pick list detail rows. The caller gets back the reply's list, not the array
    ''' it supplied.
    ''' </summary>
    Public Overloads Function UpdateV_PickListDetails(dto As dtoV_PickListDetail(), ua As PosCommon.UserAuth) As List(Of dtoV_PickListDetail)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/v_picklistdetails/UpdateV_PickListDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_picklistdetails"":")

        Return (JsonConvert.DeserializeObject(Of dtov_picklistdetaillist)(us)).v_picklistdetails
    End Function


    ''' <summary>
    ''' Query for the PO receive sheet report view. The path uses lowercase v_poreceivesheetreports,
    ''' unlike the mixed-case method name.
    ''' </summary>
    Public Overloads Function GetV_POReceiveSheetReports(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_POReceiveSheetReport)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_poreceivesheetreports/GetV_POReceiveSheetReports"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' Marker text and the property on the next line share the lowercase key
        ' v_poreceivesheetreports.
        Dim us As String = SendRequest(rc, "v_poreceivesheetreports"":")

        Return (JsonConvert.DeserializeObject(Of dtov_poreceivesheetreportlist)(us)).v_poreceivesheetreports
    End Function

    ''' <summary>
    ''' Id-based fetch of PO receive sheet report rows, in the same shape as the other WithDetails
    ''' methods.
    ''' </summary>
    Public Overloads Function GetV_POReceiveSheetReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_POReceiveSheetReport)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_poreceivesheetreports/GetV_POReceiveSheetReportWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_poreceivesheetreports"":")

        Return (JsonConvert.DeserializeObject(Of dtov_poreceivesheetreportlist)(us)).v_poreceivesheetreports
    End Function

    ''' <summary>
    ''' Update route for PO receive sheet report rows. The array is serialized whole inside the
    ''' inner body.
    ''' </summary>
    Public Overloads Function UpdateV_POReceiveSheetReports(dto As dtoV_POReceiveSheetReport(), ua As PosCommon.UserAuth) As List(Of dtoV_POReceiveSheetReport)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/v_poreceivesheetreports/UpdateV_POReceiveSheetReports"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_poreceivesheetreports"":")

        Return (JsonConvert.DeserializeObject(Of dtov_poreceivesheetreportlist)(us)).v_poreceivesheetreports
    End Function


    ''' <summary>
    ''' Query for POS journal locator rows. Each call builds fresh request objects, so concurrent
    ''' calls share nothing inside this class.
    ''' </summary>
    Public Overloads Function GetV_PosJournalLocators(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_PosJournalLocator)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_posjournallocators/GetV_PosJournalLocators"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' The marker is v_posjournallocators followed by a quote and a colon, matching the
        ' wrapper's property.
        Dim us As String = SendRequest(rc, "v_posjournallocators"":")

        Return (JsonConvert.DeserializeObject(Of dtov_posjournallocatorlist)(us)).v_posjournallocators
    End Function

    ''' <summary>
    ''' Single-Id lookup for POS journal locators, returned as a list of dtoV_PosJournalLocator.
    ''' </summary>
    Public Overloads Function GetV_PosJournalLocatorWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_PosJournalLocator)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_posjournallocators/GetV_PosJournalLocatorWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_posjournallocators"":")

        Return (JsonConvert.DeserializeObject(Of dtov_posjournallocatorlist)(us)).v_posjournallocators
    End Function

    ''' <summary>
    ''' Update call for POS journal locator rows, returning the list parsed from the reply.
    ''' </summary>
    Public Overloads Function UpdateV_PosJournalLocators(dto As dtoV_PosJournalLocator(), ua As PosCommon.UserAuth) As List(Of dtoV_PosJournalLocator)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/v_posjournallocators/UpdateV_PosJournalLocators"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_posjournallocators"":")

        Return (JsonConvert.DeserializeObject(Of dtov_posjournallocatorlist)(us)).v_posjournallocators
    End Function


    ''' <summary>
    ''' Query for inventory adjustment report rows, with the DataQuery and UserAuth nested in the
    ''' escaped body string.
    ''' </summary>
    Public Overloads Function GetV_InventoryAdjustmentReports(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_InventoryAdjustmentReport)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_inventoryadjustmentreports/GetV_InventoryAdjustmentReports"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' The marker and the property on the next line both use v_inventoryadjustmentreports and
        ' must be changed together.
        Dim us As String = SendRequest(rc, "v_inventoryadjustmentreports"":")

        Return (JsonConvert.DeserializeObject(Of dtov_inventoryadjustmentreportlist)(us)).v_inventoryadjustmentreports
    End Function

    ''' <summary>
    ''' Id lookup for inventory adjustment report rows through RequestwithDetails.
    ''' </summary>
    Public Overloads Function GetV_InventoryAdjustmentReportWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_InventoryAdjustmentReport)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_inventoryadjustmentreports/GetV_InventoryAdjustmentReportWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_inventoryadjustmentreports"":")

        Return (JsonConvert.DeserializeObject(Of dtov_inventoryadjustmentreportlist)(us)).v_inventoryadjustmentreports
    End Function

    ''' <summary>
    ''' Sends inventory adjustment report rows for update in one request and returns the parsed
    ''' reply list.
    ''' </summary>
    Public Overloads Function UpdateV_InventoryAdjustmentReports(dto As dtoV_InventoryAdjustmentReport(), ua As PosCommon.UserAuth) As List(Of dtoV_InventoryAdjustmentReport)
        Dim rb As New Request
        rb.updatelist = dto
        rb.ua = ua

        Dim url = "/v_inventoryadjustmentreports/UpdateV_InventoryAdjustmentReports"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_inventoryadjustmentreports"":")

        Return (JsonConvert.DeserializeObject(Of dtov_inventoryadjustmentreportlist)(us)).v_inventoryadjustmentreports
    End Function


    ''' <summary>
    ''' Query for promo items. The name ends in a doubled s because the entity name already ends in
    ''' s, and the route and property use the same v_promoitemss spelling.
    ''' </summary>
    Public Overloads Function GetV_PromoItemss(dq As DataQuery, ua As PosCommon.UserAuth) As List(Of dtoV_PromoItems)
        Dim rb As New Request
        rb.dq = dq
        rb.ua = ua

        Dim url = "/v_promoitemss/GetV_PromoItemss"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        ' The doubled s must appear in this marker as well. Dropping it would make the marker
        ' differ from the key v_promoitemss read below.
        Dim us As String = SendRequest(rc, "v_promoitemss"":")

        Return (JsonConvert.DeserializeObject(Of dtov_promoitemslist)(us)).v_promoitemss
    End Function

    ''' <summary>
    ''' Single-Id fetch for promo items. Unlike the Get method above, its name keeps a single s
    ''' before WithDetails, while the route still uses v_promoitemss.
    ''' </summary>
    Public Overloads Function GetV_PromoItemsWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of dtoV_PromoItems)
        Dim rb As New RequestwithDetails
        rb.Id = Id
        rb.ua = ua

        Dim url = "/v_promoitemss/GetV_PromoItemsWithDetails"

        Dim u As New urlrequest
        u.url = url
        u.body = JsonConvert.SerializeObject(rb, Formatting.None)

        Dim rc As String = JsonConvert.SerializeObject(u, Formatting.None)

        Dim us As String = SendRequest(rc, "v_promoitemss"":")

        ' The reply is parsed into dtov_promoitemslist, and its v_promoitemss collection is
        ' returned, following the same pattern as every other entity here.
        Return (JsonConvert.DeserializeObject(Of dtov_promoitemslist)(us)).v_promoitemss
    End Function


End Class
