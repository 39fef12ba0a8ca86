' Client-side calls for report views, reference lists and web tag and variant collections, each
' turned into a two-layer JSON request and passed to SendRequest, which is defined elsewhere in
' this partial class. Every method takes the same path: fill a Request or RequestwithDetails with
' the caller's UserAuth plus a DataQuery filter, an array of rows to update, or a single Id;
' serialize it; put that text in the body of a urlrequest that carries the route; serialize again;
' send; then deserialize the reply into the matching list wrapper and return its list. The methods
' keep no fields here, so each call stands alone and they can be called in any order. For each
' collection, the route segment, the key text given to SendRequest and the wrapper property read
' at the end all name the same collection and must change together.
Imports System
Imports System.Collections.Generic
Imports System.Data.SQLite
Imports Newtonsoft.Json
Imports GalriVik
Imports PosCommon

Partial Public Class EmitterDataService
    ''' <summary>
    ''' Fetches the rows for one Id. The result is still a list because the reply goes through the
    ''' same list wrapper as a bulk query, so callers should not assume it holds exactly one
    ''' element.
    ''' </summary>
    Public Function GetV_OpenReceivingSummaryReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_OpenReceivingSummaryReport)
        ' Only Id and ua are filled on this request type; the route below names the action.
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        ' The route is relative. Its first segment names the collection, and the part after the
        ' slash matches this method's own name.
        request_master.url = "/v_openreceivingsummaryreports/GetV_OpenReceivingSummaryReportWithDetails"
        ' Formatting.None keeps the inner JSON compact. The resulting string becomes the body
        ' text, so it is escaped again when request_master is serialized on the next line: the
        ' outer JSON carries a body field whose value is itself a JSON string.
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        ' In VB a doubled quote inside a literal stands for one quote character. The second
        ' argument is therefore the collection name followed by a quote and a colon, which is how
        ' that key appears in raw JSON text.
        Dim message = SendRequest(serialized, "v_openreceivingsummaryreports"":")
        ' The reply text must be JSON for an object with a v_openreceivingsummaryreports member.
        ' Nothing is checked before the property is read, so a reply that deserializes to Nothing
        ' raises NullReferenceException in the caller, and text that is not JSON raises a Json.NET
        ' reader exception.
        Dim list = JsonConvert.DeserializeObject(Of dtoV_OpenReceivingSummaryReportList)(message)
        Return list.v_openreceivingsummaryreports
    End Function

    ''' <summary>
    ''' Sends the whole dto array as updatelist in one request and returns the list the server
    ''' replies with. The returned objects are new instances built by deserialization, not the ones
    ''' passed in, so any values set by the server are seen only in the return value.
    ''' </summary>
    Public Function UpdateV_OpenReceivingSummaryReports(dto() As dtoV_OpenReceivingSummaryReport, ua As UserAuth) As List(Of dtoV_OpenReceivingSummaryReport)
        Dim request As New Request()
        ' The array is assigned as given. An empty array is sent just like a full one, because no
        ' length check happens on this side.
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_openreceivingsummaryreports/UpdateV_OpenReceivingSummaryReports"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_openreceivingsummaryreports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_OpenReceivingSummaryReportList)(message)
        Return list.v_openreceivingsummaryreports
    End Function
    ''' <summary>
    ''' Query form. The DataQuery holds whatever filter the caller built and is serialized inside
    ''' the body next to ua; no filtering or paging happens on this side.
    ''' </summary>
    Public Function GetV_PaymentsReports(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_PaymentsReport)
        Dim request As New Request()
        ' Only dq and ua are set and updatelist is left untouched, so the same Request type serves
        ' both query and update calls, and the route tells which action is wanted.
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_paymentsreports/GetV_PaymentsReports"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_paymentsreports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_PaymentsReportList)(message)
        Return list.v_paymentsreports
    End Function

    ''' <summary>
    ''' For an Id such as 5, the inner object holds that Id and ua, and it travels as the body
    ''' string of an outer object whose url is the route below.
    ''' </summary>
    Public Function GetV_PaymentsReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_PaymentsReport)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_paymentsreports/GetV_PaymentsReportWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        ' The same key text as GetV_PaymentsReports is used, because both replies deserialize into
        ' dtoV_PaymentsReportList.
        Dim message = SendRequest(serialized, "v_paymentsreports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_PaymentsReportList)(message)
        Return list.v_paymentsreports
    End Function

    ''' <summary>
    ''' Same shape as the other update calls, here for payment rows. ua travels inside the inner
    ''' body and not on the outer urlrequest, so the caller's identity is found only by reading the
    ''' body.
    ''' </summary>
    Public Function UpdateV_PaymentsReports(dto() As dtoV_PaymentsReport, ua As UserAuth) As List(Of dtoV_PaymentsReport)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_paymentsreports/UpdateV_PaymentsReports"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_paymentsreports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_PaymentsReportList)(message)
        Return list.v_paymentsreports
    End Function
    ''' <summary>
    ''' Returns only after SendRequest hands back the reply text; nothing in this method runs
    ''' asynchronously.
    ''' </summary>
    Public Function GetV_PayoutsReports(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_PayoutsReport)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_payoutsreports/GetV_PayoutsReports"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_payoutsreports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_PayoutsReportList)(message)
        Return list.v_payoutsreports
    End Function

    ''' <summary>
    ''' The Id is sent as it is given. Because the parameter is Decimal, a fractional value also
    ''' type-checks, and no range or sign check is made here.
    ''' </summary>
    Public Function GetV_PayoutsReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_PayoutsReport)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_payoutsreports/GetV_PayoutsReportWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_payoutsreports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_PayoutsReportList)(message)
        Return list.v_payoutsreports
    End Function

    ''' <summary>
    ''' No Try block surrounds any step, so a transport error from SendRequest or a parse error on
    ''' the reply passes straight to the caller.
    ''' </summary>
    Public Function UpdateV_PayoutsReports(dto() As dtoV_PayoutsReport, ua As UserAuth) As List(Of dtoV_PayoutsReport)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_payoutsreports/UpdateV_PayoutsReports"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_payoutsreports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_PayoutsReportList)(message)
        Return list.v_payoutsreports
    End Function
    ''' <summary>
    ''' The long collection name appears three times below: in the route, in the SendRequest key and
    ''' in the property that is read. A typo in either string literal still compiles and only fails
    ''' when this call runs.
    ''' </summary>
    Public Function GetV_WarehouseItemsWithExpirationReports(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_WarehouseItemsWithExpirationReport)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_warehouseitemswithexpirationreports/GetV_WarehouseItemsWithExpirationReports"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_warehouseitemswithexpirationreports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WarehouseItemsWithExpirationReportList)(message)
        Return list.v_warehouseitemswithexpirationreports
    End Function

    ''' <summary>
    ''' The route segment and the key are the same as in the bulk query above; only the action name
    ''' after the slash differs.
    ''' </summary>
    Public Function GetV_WarehouseItemsWithExpirationReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_WarehouseItemsWithExpirationReport)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_warehouseitemswithexpirationreports/GetV_WarehouseItemsWithExpirationReportWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_warehouseitemswithexpirationreports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WarehouseItemsWithExpirationReportList)(message)
        Return list.v_warehouseitemswithexpirationreports
    End Function

    ''' <summary>
    ''' With Json.NET's default settings, reply members are matched to dto properties by name
    ''' without regard to case, and members with no matching property are skipped, so extra fields
    ''' in the reply are dropped silently.
    ''' </summary>
    Public Function UpdateV_WarehouseItemsWithExpirationReports(dto() As dtoV_WarehouseItemsWithExpirationReport, ua As UserAuth) As List(Of dtoV_WarehouseItemsWithExpirationReport)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_warehouseitemswithexpirationreports/UpdateV_WarehouseItemsWithExpirationReports"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_warehouseitemswithexpirationreports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WarehouseItemsWithExpirationReportList)(message)
        Return list.v_warehouseitemswithexpirationreports
    End Function
    ''' <summary>
    ''' This reference collection has no v_ prefix, and its key and wrapper property follow the
    ''' route segment refwebtemplates exactly.
    ''' </summary>
    Public Function GetRefWebTemplates(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefWebTemplate)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/refwebtemplates/GetRefWebTemplates"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "refwebtemplates"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoRefWebTemplateList)(message)
        Return list.refwebtemplates
    End Function

    ''' <summary>
    ''' Returns a list even though a single Id is asked for, because the reply is read through
    ''' dtoRefWebTemplateList like the bulk query.
    ''' </summary>
    Public Function GetRefWebTemplateWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefWebTemplate)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/refwebtemplates/GetRefWebTemplateWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "refwebtemplates"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoRefWebTemplateList)(message)
        Return list.refwebtemplates
    End Function

    ''' <summary>
    ''' To add another collection, copy a trio like this one and change five things together: the
    ''' route segment, the action name, the key literal, and the wrapper type with its property.
    ''' </summary>
    Public Function UpdateRefWebTemplates(dto() As dtoRefWebTemplate, ua As UserAuth) As List(Of dtoRefWebTemplate)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/refwebtemplates/UpdateRefWebTemplates"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "refwebtemplates"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoRefWebTemplateList)(message)
        Return list.refwebtemplates
    End Function
    ''' <summary>
    ''' The doubled s appears in the method name, the route and the key, and the wrapper property
    ''' read at the end has it too, so changing the spelling in one place alone breaks the call.
    ''' </summary>
    Public Function GetRefWebTagss(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefWebTags)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/refwebtagss/GetRefWebTagss"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "refwebtagss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoRefWebTagsList)(message)
        Return list.refwebtagss
    End Function

    ''' <summary>
    ''' The method name drops one s, but the route segment and the key keep refwebtagss.
    ''' </summary>
    Public Function GetRefWebTagsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefWebTags)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/refwebtagss/GetRefWebTagsWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "refwebtagss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoRefWebTagsList)(message)
        Return list.refwebtagss
    End Function

    ''' <summary>
    ''' Fresh request objects are built on each call, and the dto array is referenced only through
    ''' them, so nothing here holds on to it after the method returns.
    ''' </summary>
    Public Function UpdateRefWebTagss(dto() As dtoRefWebTags, ua As UserAuth) As List(Of dtoRefWebTags)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/refwebtagss/UpdateRefWebTagss"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "refwebtagss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoRefWebTagsList)(message)
        Return list.refwebtagss
    End Function
    ''' <summary>
    ''' ua is attached to every request, whether query or update. Passing Nothing puts a null ua
    ''' into the body, and how that is answered depends on the receiving side.
    ''' </summary>
    Public Function GetRefVariantTypess(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefVariantTypes)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/refvarianttypess/GetRefVariantTypess"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "refvarianttypess"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoRefVariantTypesList)(message)
        Return list.refvarianttypess
    End Function

    ''' <summary>
    ''' As with the tags trio, only this WithDetails method name loses the final s; its route
    ''' segment and key stay refvarianttypess.
    ''' </summary>
    Public Function GetRefVariantTypesWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefVariantTypes)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/refvarianttypess/GetRefVariantTypesWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "refvarianttypess"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoRefVariantTypesList)(message)
        Return list.refvarianttypess
    End Function

    ''' <summary>
    ''' The reply is parsed as dtoRefVariantTypesList whichever action ran, so the return value is
    ''' filled only when the update reply carries a refvarianttypess member.
    ''' </summary>
    Public Function UpdateRefVariantTypess(dto() As dtoRefVariantTypes, ua As UserAuth) As List(Of dtoRefVariantTypes)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/refvarianttypess/UpdateRefVariantTypess"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "refvarianttypess"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoRefVariantTypesList)(message)
        Return list.refvarianttypess
    End Function
    ''' <summary>
    ''' Web tags without the Ref prefix have their own route, webtagss, and their own wrapper,
    ''' dtoWebTagsList, separate from the refwebtagss calls.
    ''' </summary>
    Public Function GetWebTagss(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoWebTags)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/webtagss/GetWebTagss"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "webtagss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoWebTagsList)(message)
        Return list.webtagss
    End Function

    ''' <summary>
    ''' As with refwebtagss, the method name has a single s while the route and the key keep the
    ''' doubled form.
    ''' </summary>
    Public Function GetWebTagsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoWebTags)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/webtagss/GetWebTagsWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "webtagss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoWebTagsList)(message)
        Return list.webtagss
    End Function

    ''' <summary>
    ''' Two serializations and one deserialization happen on every call, so sending many small
    ''' updates repeats the full wrap-and-send cost each time, while one array sends them all at
    ''' once.
    ''' </summary>
    Public Function UpdateWebTagss(dto() As dtoWebTags, ua As UserAuth) As List(Of dtoWebTags)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/webtagss/UpdateWebTagss"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "webtagss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoWebTagsList)(message)
        Return list.webtagss
    End Function
    ''' <summary>
    ''' Variant rows for the web collection. dq may be any DataQuery the caller builds, and it is
    ''' sent without change.
    ''' </summary>
    Public Function GetWebVariantss(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoWebVariants)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/webvariantss/GetWebVariantss"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "webvariantss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoWebVariantsList)(message)
        Return list.webvariantss
    End Function

    ''' <summary>
    ''' The route again uses the doubled-s segment, webvariantss, under a single-s action name.
    ''' </summary>
    Public Function GetWebVariantsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoWebVariants)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/webvariantss/GetWebVariantsWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "webvariantss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoWebVariantsList)(message)
        Return list.webvariantss
    End Function

    ''' <summary>
    ''' The rows come back through dtoWebVariantsList.webvariantss, the same property the two
    ''' queries above read.
    ''' </summary>
    Public Function UpdateWebVariantss(dto() As dtoWebVariants, ua As UserAuth) As List(Of dtoWebVariants)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/webvariantss/UpdateWebVariantss"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "webvariantss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoWebVariantsList)(message)
        Return list.webvariantss
    End Function
    ''' <summary>
    ''' The v_ prefixed tag collection has its own route, key and wrapper, separate from the plain
    ''' webtagss calls, so the two trios cannot share strings.
    ''' </summary>
    Public Function GetV_WebTagss(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_WebTags)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_webtagss/GetV_WebTagss"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_webtagss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WebTagsList)(message)
        Return list.v_webtagss
    End Function

    ''' <summary>
    ''' A single Id is wrapped in RequestwithDetails, while the list reply is read through the same
    ''' v_webtagss key as the bulk query.
    ''' </summary>
    Public Function GetV_WebTagsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_WebTags)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_webtagss/GetV_WebTagsWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_webtagss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WebTagsList)(message)
        Return list.v_webtagss
    End Function

    ''' <summary>
    ''' The returned list replaces nothing in the caller's array; callers that want the server's
    ''' copy must use the return value.
    ''' </summary>
    Public Function UpdateV_WebTagss(dto() As dtoV_WebTags, ua As UserAuth) As List(Of dtoV_WebTags)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_webtagss/UpdateV_WebTagss"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_webtagss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WebTagsList)(message)
        Return list.v_webtagss
    End Function
    ''' <summary>
    ''' The query reply is read through dtoV_WebVariantsList, and the v_webvariantss key text must
    ''' match its property name.
    ''' </summary>
    Public Function GetV_WebVariantss(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_WebVariants)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_webvariantss/GetV_WebVariantss"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_webvariantss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WebVariantsList)(message)
        Return list.v_webvariantss
    End Function

    ''' <summary>
    ''' The action name has one s before WithDetails, and the route segment keeps v_webvariantss.
    ''' </summary>
    Public Function GetV_WebVariantsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_WebVariants)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_webvariantss/GetV_WebVariantsWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_webvariantss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WebVariantsList)(message)
        Return list.v_webvariantss
    End Function

    ''' <summary>
    ''' The whole array goes as one updatelist, so every row in it travels in a single request.
    ''' </summary>
    Public Function UpdateV_WebVariantss(dto() As dtoV_WebVariants, ua As UserAuth) As List(Of dtoV_WebVariants)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_webvariantss/UpdateV_WebVariantss"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_webvariantss"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_WebVariantsList)(message)
        Return list.v_webvariantss
    End Function
    ''' <summary>
    ''' Customer balance query. Any shaping of the balance rows is left to the DataQuery and the
    ''' server, because the method only wraps, sends and unwraps.
    ''' </summary>
    Public Function GetV_CustomerPaymentBalanceReports(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_CustomerPaymentBalanceReport)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_customerpaymentbalancereports/GetV_CustomerPaymentBalanceReports"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_customerpaymentbalancereports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_CustomerPaymentBalanceReportList)(message)
        Return list.v_customerpaymentbalancereports
    End Function

    ''' <summary>
    ''' One customer balance record is requested by Id, and the answer still comes back as a list of
    ''' dtoV_CustomerPaymentBalanceReport.
    ''' </summary>
    Public Function GetV_CustomerPaymentBalanceReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_CustomerPaymentBalanceReport)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_customerpaymentbalancereports/GetV_CustomerPaymentBalanceReportWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_customerpaymentbalancereports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_CustomerPaymentBalanceReportList)(message)
        Return list.v_customerpaymentbalancereports
    End Function

    ''' <summary>
    ''' Update form for the balance report collection. Its route, key and wrapper must agree with
    ''' the two queries above, or the returned list cannot be read.
    ''' </summary>
    Public Function UpdateV_CustomerPaymentBalanceReports(dto() As dtoV_CustomerPaymentBalanceReport, ua As UserAuth) As List(Of dtoV_CustomerPaymentBalanceReport)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_customerpaymentbalancereports/UpdateV_CustomerPaymentBalanceReports"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_customerpaymentbalancereports"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_CustomerPaymentBalanceReportList)(message)
        Return list.v_customerpaymentbalancereports
    End Function
    ''' <summary>
    ''' The shorter Pymt spelling is part of this collection's route, key and wrapper names and is
    ''' kept as it stands in all three.
    ''' </summary>
    Public Function GetV_CustomerPymtBalanceLites(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoV_CustomerPymtBalanceLite)
        Dim request As New Request()
        request.dq = dq
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_customerpymtbalancelites/GetV_CustomerPymtBalanceLites"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_customerpymtbalancelites"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_CustomerPymtBalanceLiteList)(message)
        Return list.v_customerpymtbalancelites
    End Function

    ''' <summary>
    ''' The route segment stays v_customerpymtbalancelites while the action name uses the singular
    ''' Lite form.
    ''' </summary>
    Public Function GetV_CustomerPymtBalanceLiteWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_CustomerPymtBalanceLite)
        Dim request As New RequestwithDetails()
        request.Id = Id
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_customerpymtbalancelites/GetV_CustomerPymtBalanceLiteWithDetails"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_customerpymtbalancelites"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_CustomerPymtBalanceLiteList)(message)
        Return list.v_customerpymtbalancelites
    End Function

    ''' <summary>
    ''' This is the last trio in the class. Like the others, it returns the list from the server's
    ''' reply and does not change the dto array that was passed in.
    ''' </summary>
    Public Function UpdateV_CustomerPymtBalanceLites(dto() As dtoV_CustomerPymtBalanceLite, ua As UserAuth) As List(Of dtoV_CustomerPymtBalanceLite)
        Dim request As New Request()
        request.updatelist = dto
        request.ua = ua
        Dim request_master As New urlrequest
        request_master.url = "/v_customerpymtbalancelites/UpdateV_CustomerPymtBalanceLites"
        request_master.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim serialized As String = JsonConvert.SerializeObject(request_master, Formatting.None)
        Dim message = SendRequest(serialized, "v_customerpymtbalancelites"":")
        Dim list = JsonConvert.DeserializeObject(Of dtoV_CustomerPymtBalanceLiteList)(message)
        Return list.v_customerpymtbalancelites
    End Function
End Class
