Imports PosCommon.ApplicationOptions
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports System.Data.SQLite
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports JWT
Imports FileHelpers
Imports GalriVik
Imports PosCommon

Partial Public Class EmitterDataService

    ''' <summary>
    ''' Every method in this class follows the same three steps. It builds a request object, wraps
    ''' that object's JSON in a urlrequest naming the server route, and unwraps the named list from
    ''' the reply. Update methods fill updatelist, list methods fill dq, and detail methods send a
    ''' single Id through RequestwithDetails.
    ''' </summary>
    Public Function UpdateSyncs(dto() As dtoSync, ua As UserAuth) As List(Of PosCommon.dtoSync)
        ' Request is the same type the list methods fill. An update sets only updatelist and ua,
        ' so dq keeps whatever default Request gives it and is serialized along with the members
        ' that were set.
        Dim request As New Request
        ' The array is sent exactly as given, including an empty array. Nothing here filters,
        ' validates or removes duplicate records before they reach the server.
        request.updatelist = dto
        ' Each method takes its own UserAuth and places it inside the request body, so every call
        ' must be given a current one. The credentials travel with the data, not as a separate
        ' argument to SendRequest.
        request.ua = ua

        ' The urlrequest is filled only once request is complete. Its body is a string taken at
        ' the moment of serialization, so a member set on request after that point would not reach
        ' the server.
        Dim requesturl As New urlrequest
        ' The url is a path only, leading slash included. Here it is carried as data inside the
        ' JSON rather than used to build an address.
        requesturl.url = "/syncs/UpdateSyncs"
        ' The body is serialized on its own first, so it travels as a JSON string inside the outer
        ' object rather than as a nested object. A body such as {"ua":...} is sent as
        ' "body":"{\"ua\":...}" with its quotes escaped, so the receiving side has to parse the
        ' body a second time.
        requesturl.body = JsonConvert.SerializeObject(request)
        ' The outer object carries both the route and the already-encoded body, and this single
        ' string is the only thing handed to SendRequest.
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        ' The second argument is the collection name followed by a closing quote and a colon,
        ' spelled exactly like the list property read two lines below. Renaming an entity means
        ' changing the route, this tag and the wrapper property together, or the reply will not be
        ' read into the list.
        Dim result As String = SendRequest(jsonrequest, "syncs"":")
        ' If the reply is the JSON literal null, DeserializeObject gives Nothing and the next line
        ' throws a NullReferenceException. No check is made here, so an empty or failed reply
        ' reaches the caller as an exception rather than as an empty list.
        Dim here As dtosynclist = JsonConvert.DeserializeObject(Of dtosynclist)(result)
        ' The list is returned as deserialized. If the reply has no syncs key, the value is
        ' whatever dtosynclist holds by default, which callers should not assume is an empty list.
        Return here.syncs

    End Function
    ''' <summary>
    ''' Sends a DataQuery to the accounting receives route and returns the matching records. The
    ''' route segment, the reply tag and the wrapper property all use the lowercase
    ''' v_accountingreceives, while the method name and record type keep their mixed case.
    ''' </summary>
    Public Function GetV_AccountingReceives(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingReceive)
        ' Each call builds a new Request and keeps nothing afterwards, so two calls with an
        ' identical query send two separate requests and return two separate lists.
        Dim request As New Request
        ' The DataQuery is passed through untouched. Any filtering or ordering it describes is
        ' applied by the server, not by this client.
        request.dq = dq
        ' The dq and ua assignments may come in either order, because nothing reads request until
        ' it is serialized below, once both are in place.
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingreceives/GetV_AccountingReceives"
        ' Neither SerializeObject call is given settings, so both layers are written with the
        ' Json.NET defaults, and the DataQuery is encoded from whatever members it exposes to that
        ' serializer.
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        ' The list, detail and update calls for one entity share this tag and wrapper type, so all
        ' three replies carry their records under the same key.
        Dim result As String = SendRequest(jsonrequest, "v_accountingreceives"":")
        ' By default Json.NET ignores reply members the wrapper does not declare and leaves record
        ' fields missing from the reply at their defaults. A reply whose records differ in shape
        ' from dtoV_AccountingReceive therefore yields records with empty fields rather than an
        ' exception.
        Dim here As dtov_accountingreceivelist = JsonConvert.DeserializeObject(Of dtov_accountingreceivelist)(result)
        ' The caller gets the list the deserializer built for this one reply, so sorting or
        ' editing it affects no other call.
        Return here.v_accountingreceives

    End Function
    ''' <summary>
    ''' Although a single Id is requested, the reply is read with the same list wrapper as the full
    ''' query, so the result is a list. Callers take its elements rather than one object, and an
    ''' unknown Id yields whatever list the server sends back.
    ''' </summary>
    Public Function GetV_AccountingReceiveWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingReceive)
        Dim request As New RequestwithDetails
        ' VB reads the left side as the request member and the right side as the parameter.
        ' Json.NET writes a whole Decimal with a decimal point, so an Id of 42 appears as 42.0
        ' inside the body string.
        request.Id =Id
        ' Only the Id and ua are set on the detail request. No DataQuery goes with it, so nothing
        ' beyond the Id describes which records are wanted.
        request.ua = ua

        Dim requesturl As New urlrequest
        ' The detail route sits under the same plural segment as the list and update routes, while
        ' the method part of the path is singular, as in GetV_AccountingReceiveWithDetails.
        requesturl.url = "/v_accountingreceives/GetV_AccountingReceiveWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingreceives"":")
        Dim here As dtov_accountingreceivelist = JsonConvert.DeserializeObject(Of dtov_accountingreceivelist)(result)
        Return here.v_accountingreceives

    End Function
    ''' <summary>
    ''' Returns the records the server sends back, not the array passed in. Callers that need
    ''' server-assigned values should read the result rather than reuse their own array.
    ''' </summary>
    Public Function UpdateV_AccountingReceives(dto() As dtoV_AccountingReceive, ua As UserAuth) As List(Of dtoV_AccountingReceive)
        Dim request As New Request
        ' The same updatelist member receives dtoSync records in UpdateSyncs and
        ' dtoV_AccountingReceive records here, so the record type matters only when the array is
        ' written to JSON.
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingreceives/UpdateV_AccountingReceives"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        ' An update reply is read with the same wrapper and key as a query reply, so the list
        ' returned has the record type of the array that was sent.
        Dim result As String = SendRequest(jsonrequest, "v_accountingreceives"":")
        Dim here As dtov_accountingreceivelist = JsonConvert.DeserializeObject(Of dtov_accountingreceivelist)(result)
        Return here.v_accountingreceives

    End Function
    ''' <summary>
    ''' Queries the vendor invoice view. It differs from GetV_AccountingReceives only in its route,
    ''' tag and wrapper type, the same pattern every later list method repeats with its own three
    ''' names.
    ''' </summary>
    Public Function GetV_AccountingVendorInvoices(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingVendorInvoice)
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        ' The route is a fixed literal. No part of the DataQuery goes into the path, so every
        ' query on this view, whatever it asks for, is sent to the same route.
        requesturl.url = "/v_accountingvendorinvoices/GetV_AccountingVendorInvoices"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingvendorinvoices"":")
        Dim here As dtov_accountingvendorinvoicelist = JsonConvert.DeserializeObject(Of dtov_accountingvendorinvoicelist)(result)
        Return here.v_accountingvendorinvoices

    End Function
    ''' <summary>
    ''' Requests one vendor invoice by Id and hands it back inside a list, read through the same
    ''' wrapper the full query uses.
    ''' </summary>
    Public Function GetV_AccountingVendorInvoiceWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingVendorInvoice)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingvendorinvoices/GetV_AccountingVendorInvoiceWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        ' A caller wanting a single invoice takes the first element itself. The list comes back as
        ' read, whether it holds zero, one or several records.
        Dim result As String = SendRequest(jsonrequest, "v_accountingvendorinvoices"":")
        Dim here As dtov_accountingvendorinvoicelist = JsonConvert.DeserializeObject(Of dtov_accountingvendorinvoicelist)(result)
        Return here.v_accountingvendorinvoices

    End Function
    ''' <summary>
    ''' Sends all the given vendor invoices in one request body. Because that body is JSON nested
    ''' inside a JSON string, each quote in it is escaped and takes two characters in the outer
    ''' string, so a large array grows accordingly.
    ''' </summary>
    Public Function UpdateV_AccountingVendorInvoices(dto() As dtoV_AccountingVendorInvoice, ua As UserAuth) As List(Of dtoV_AccountingVendorInvoice)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingvendorinvoices/UpdateV_AccountingVendorInvoices"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingvendorinvoices"":")
        Dim here As dtov_accountingvendorinvoicelist = JsonConvert.DeserializeObject(Of dtov_accountingvendorinvoicelist)(result)
        Return here.v_accountingvendorinvoices

    End Function
    ''' <summary>
    ''' Lists accounting transfers. As with the other list methods, the DataQuery is not checked, so
    ''' a dq of Nothing is not rejected here and goes into the body as it stands.
    ''' </summary>
    Public Function GetV_AccountingTransfers(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingTransfer)
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingtransfers/GetV_AccountingTransfers"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        ' With the quote and colon included, the tag reads v_accountingtransfers": and so cannot
        ' match the route text /v_accountingtransfers/, where the same letters are followed by a
        ' slash.
        Dim result As String = SendRequest(jsonrequest, "v_accountingtransfers"":")
        Dim here As dtov_accountingtransferlist = JsonConvert.DeserializeObject(Of dtov_accountingtransferlist)(result)
        Return here.v_accountingtransfers

    End Function
    ''' <summary>
    ''' Fetches one transfer by Id. The Id is a Decimal, so a value such as 12.5 is accepted and
    ''' sent unchanged. Nothing here rounds it or checks that it is whole or positive.
    ''' </summary>
    Public Function GetV_AccountingTransferWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingTransfer)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingtransfers/GetV_AccountingTransferWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingtransfers"":")
        Dim here As dtov_accountingtransferlist = JsonConvert.DeserializeObject(Of dtov_accountingtransferlist)(result)
        Return here.v_accountingtransfers

    End Function
    ''' <summary>
    ''' Updates transfers. A dto of Nothing is not caught here, so the request is still built and
    ''' sent with updatelist holding Nothing.
    ''' </summary>
    Public Function UpdateV_AccountingTransfers(dto() As dtoV_AccountingTransfer, ua As UserAuth) As List(Of dtoV_AccountingTransfer)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingtransfers/UpdateV_AccountingTransfers"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingtransfers"":")
        Dim here As dtov_accountingtransferlist = JsonConvert.DeserializeObject(Of dtov_accountingtransferlist)(result)
        Return here.v_accountingtransfers

    End Function
    ''' <summary>
    ''' Lists inventory counts. The reply key is the record name in lowercase with an s added, the
    ''' rule every key in this class follows. That rule is why ScaleItems later becomes
    ''' v_scaleitemss.
    ''' </summary>
    Public Function GetV_AccountingInventoryCounts(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingInventoryCount)
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinginventorycounts/GetV_AccountingInventoryCounts"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinginventorycounts"":")
        Dim here As dtov_accountinginventorycountlist = JsonConvert.DeserializeObject(Of dtov_accountinginventorycountlist)(result)
        Return here.v_accountinginventorycounts

    End Function
    Public Function GetV_AccountingInventoryCountWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingInventoryCount)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        ' The body here comes from RequestwithDetails rather than Request, and the only members
        ' this method sets on it are Id and ua.
        requesturl.url = "/v_accountinginventorycounts/GetV_AccountingInventoryCountWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinginventorycounts"":")
        Dim here As dtov_accountinginventorycountlist = JsonConvert.DeserializeObject(Of dtov_accountinginventorycountlist)(result)
        Return here.v_accountinginventorycounts

    End Function
    ''' <summary>
    ''' Records are sent in array order. Nothing here checks that the returned list matches the
    ''' array in order or in length.
    ''' </summary>
    Public Function UpdateV_AccountingInventoryCounts(dto() As dtoV_AccountingInventoryCount, ua As UserAuth) As List(Of dtoV_AccountingInventoryCount)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinginventorycounts/UpdateV_AccountingInventoryCounts"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinginventorycounts"":")
        Dim here As dtov_accountinginventorycountlist = JsonConvert.DeserializeObject(Of dtov_accountinginventorycountlist)(result)
        Return here.v_accountinginventorycounts

    End Function
    ''' <summary>
    ''' Lists inventory adjustments with the same build, wrap, send and unwrap steps as the views
    ''' above.
    ''' </summary>
    Public Function GetV_AccountingInventoryAdjusts(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingInventoryAdjust)
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinginventoryadjusts/GetV_AccountingInventoryAdjusts"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        ' The tag v_accountinginventoryadjusts": is shared by the list, detail and update calls
        ' for adjustments, so a change to it has to be made in all three.
        Dim result As String = SendRequest(jsonrequest, "v_accountinginventoryadjusts"":")
        Dim here As dtov_accountinginventoryadjustlist = JsonConvert.DeserializeObject(Of dtov_accountinginventoryadjustlist)(result)
        Return here.v_accountinginventoryadjusts

    End Function
    ''' <summary>
    ''' Fetches one adjustment by Id. An Id of zero or a negative value is passed on as given, since
    ''' no range check is made before sending.
    ''' </summary>
    Public Function GetV_AccountingInventoryAdjustWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingInventoryAdjust)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinginventoryadjusts/GetV_AccountingInventoryAdjustWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinginventoryadjusts"":")
        Dim here As dtov_accountinginventoryadjustlist = JsonConvert.DeserializeObject(Of dtov_accountinginventoryadjustlist)(result)
        Return here.v_accountinginventoryadjusts

    End Function
    ''' <summary>
    ''' Updates adjustments. An empty array is not skipped: it is still wrapped and handed to
    ''' SendRequest as a full request.
    ''' </summary>
    Public Function UpdateV_AccountingInventoryAdjusts(dto() As dtoV_AccountingInventoryAdjust, ua As UserAuth) As List(Of dtoV_AccountingInventoryAdjust)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinginventoryadjusts/UpdateV_AccountingInventoryAdjusts"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinginventoryadjusts"":")
        Dim here As dtov_accountinginventoryadjustlist = JsonConvert.DeserializeObject(Of dtov_accountinginventoryadjustlist)(result)
        Return here.v_accountinginventoryadjusts

    End Function
    ''' <summary>
    ''' Lists house charges. The route and tag are the only text that ties this method to its view
    ''' on the server. A typo in either one still compiles and shows up only when the call runs.
    ''' </summary>
    Public Function GetV_AccountingHouseCharges(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingHouseCharge)
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinghousecharges/GetV_AccountingHouseCharges"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinghousecharges"":")
        Dim here As dtov_accountinghousechargelist = JsonConvert.DeserializeObject(Of dtov_accountinghousechargelist)(result)
        Return here.v_accountinghousecharges

    End Function
    ''' <summary>
    ''' Fetches one house charge by Id, returned in a list read through
    ''' dtov_accountinghousechargelist.
    ''' </summary>
    Public Function GetV_AccountingHouseChargeWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingHouseCharge)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinghousecharges/GetV_AccountingHouseChargeWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinghousecharges"":")
        Dim here As dtov_accountinghousechargelist = JsonConvert.DeserializeObject(Of dtov_accountinghousechargelist)(result)
        Return here.v_accountinghousecharges

    End Function
    ''' <summary>
    ''' Updates house charges. The ua given is written into the body alongside the records, so the
    ''' same records sent with a different UserAuth make a different request body.
    ''' </summary>
    Public Function UpdateV_AccountingHouseCharges(dto() As dtoV_AccountingHouseCharge, ua As UserAuth) As List(Of dtoV_AccountingHouseCharge)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinghousecharges/UpdateV_AccountingHouseCharges"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinghousecharges"":")
        Dim here As dtov_accountinghousechargelist = JsonConvert.DeserializeObject(Of dtov_accountinghousechargelist)(result)
        Return here.v_accountinghousecharges

    End Function
    ''' <summary>
    ''' Lists house payment records. The shortened Pymt in the record name carries through unchanged
    ''' into the route, the tag and the wrapper property.
    ''' </summary>
    Public Function GetV_AccountingHousePymts(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingHousePymt)
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinghousepymts/GetV_AccountingHousePymts"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinghousepymts"":")
        Dim here As dtov_accountinghousepymtlist = JsonConvert.DeserializeObject(Of dtov_accountinghousepymtlist)(result)
        Return here.v_accountinghousepymts

    End Function
    ''' <summary>
    ''' Fetches one house payment record by Id, read with the same wrapper and key as the list call.
    ''' </summary>
    Public Function GetV_AccountingHousePymtWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingHousePymt)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinghousepymts/GetV_AccountingHousePymtWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinghousepymts"":")
        Dim here As dtov_accountinghousepymtlist = JsonConvert.DeserializeObject(Of dtov_accountinghousepymtlist)(result)
        Return here.v_accountinghousepymts

    End Function
    ''' <summary>
    ''' Updates house payment records and returns the records read back under
    ''' v_accountinghousepymts.
    ''' </summary>
    Public Function UpdateV_AccountingHousePymts(dto() As dtoV_AccountingHousePymt, ua As UserAuth) As List(Of dtoV_AccountingHousePymt)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountinghousepymts/UpdateV_AccountingHousePymts"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountinghousepymts"":")
        Dim here As dtov_accountinghousepymtlist = JsonConvert.DeserializeObject(Of dtov_accountinghousepymtlist)(result)
        Return here.v_accountinghousepymts

    End Function
    ''' <summary>
    ''' Lists V_AccountingRegBalSummary records. The plural is formed by adding s, giving Summarys
    ''' in the route, the tag and the wrapper property alike.
    ''' </summary>
    Public Function GetV_AccountingRegBalSummarys(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingRegBalSummary)
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingregbalsummarys/GetV_AccountingRegBalSummarys"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingregbalsummarys"":")
        Dim here As dtov_accountingregbalsummarylist = JsonConvert.DeserializeObject(Of dtov_accountingregbalsummarylist)(result)
        Return here.v_accountingregbalsummarys

    End Function
    ''' <summary>
    ''' The detail method name keeps the singular Summary while its route segment and tag use the
    ''' plural Summarys, so both spellings appear in this one method.
    ''' </summary>
    Public Function GetV_AccountingRegBalSummaryWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingRegBalSummary)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingregbalsummarys/GetV_AccountingRegBalSummaryWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingregbalsummarys"":")
        Dim here As dtov_accountingregbalsummarylist = JsonConvert.DeserializeObject(Of dtov_accountingregbalsummarylist)(result)
        Return here.v_accountingregbalsummarys

    End Function
    ''' <summary>
    ''' Updates RegBalSummary records with the whole array in one request and returns what the reply
    ''' lists under v_accountingregbalsummarys.
    ''' </summary>
    Public Function UpdateV_AccountingRegBalSummarys(dto() As dtoV_AccountingRegBalSummary, ua As UserAuth) As List(Of dtoV_AccountingRegBalSummary)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingregbalsummarys/UpdateV_AccountingRegBalSummarys"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingregbalsummarys"":")
        Dim here As dtov_accountingregbalsummarylist = JsonConvert.DeserializeObject(Of dtov_accountingregbalsummarylist)(result)
        Return here.v_accountingregbalsummarys

    End Function
    ''' <summary>
    ''' The route, the tag and the wrapper property all use the doubled trailing s, as in
    ''' v_scaleitemss. All three must stay spelled the same for the reply to be read.
    ''' </summary>
    Public Function GetV_ScaleItemss(dq As DataQuery, ua As UserAuth) As List(Of dtoV_ScaleItems)
        ' The list request is built exactly as for the accounting views. Only the doubled names
        ' below differ.
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_scaleitemss/GetV_ScaleItemss"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_scaleitemss"":")
        Dim here As dtov_scaleitemslist = JsonConvert.DeserializeObject(Of dtov_scaleitemslist)(result)
        Return here.v_scaleitemss

    End Function
    ''' <summary>
    ''' The method name has one trailing s, GetV_ScaleItemsWithDetails, yet its route segment and
    ''' tag keep the doubled v_scaleitemss, so the path shows both spellings side by side.
    ''' </summary>
    Public Function GetV_ScaleItemsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_ScaleItems)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_scaleitemss/GetV_ScaleItemsWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_scaleitemss"":")
        Dim here As dtov_scaleitemslist = JsonConvert.DeserializeObject(Of dtov_scaleitemslist)(result)
        Return here.v_scaleitemss

    End Function
    ''' <summary>
    ''' Updates scale items. The method name, route segment, tag and wrapper property all use the
    ''' doubled ss here, unlike the detail method above.
    ''' </summary>
    Public Function UpdateV_ScaleItemss(dto() As dtoV_ScaleItems, ua As UserAuth) As List(Of dtoV_ScaleItems)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_scaleitemss/UpdateV_ScaleItemss"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_scaleitemss"":")
        Dim here As dtov_scaleitemslist = JsonConvert.DeserializeObject(Of dtov_scaleitemslist)(result)
        Return here.v_scaleitemss

    End Function
    ''' <summary>
    ''' As with scale items, the doubled trailing s in v_accountingregbaldepositss appears in the
    ''' route, the tag and the wrapper property alike, and the three must agree.
    ''' </summary>
    Public Function GetV_AccountingRegBalDepositss(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingRegBalDeposits)
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingregbaldepositss/GetV_AccountingRegBalDepositss"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingregbaldepositss"":")
        Dim here As dtov_accountingregbaldepositslist = JsonConvert.DeserializeObject(Of dtov_accountingregbaldepositslist)(result)
        Return here.v_accountingregbaldepositss

    End Function
    ''' <summary>
    ''' As with scale items, the detail method name drops the doubled s while its route segment and
    ''' tag keep it.
    ''' </summary>
    Public Function GetV_AccountingRegBalDepositsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingRegBalDeposits)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingregbaldepositss/GetV_AccountingRegBalDepositsWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingregbaldepositss"":")
        Dim here As dtov_accountingregbaldepositslist = JsonConvert.DeserializeObject(Of dtov_accountingregbaldepositslist)(result)
        Return here.v_accountingregbaldepositss

    End Function
    ''' <summary>
    ''' Updates RegBalDeposits records. The returned list is read under the doubled key
    ''' v_accountingregbaldepositss.
    ''' </summary>
    Public Function UpdateV_AccountingRegBalDepositss(dto() As dtoV_AccountingRegBalDeposits, ua As UserAuth) As List(Of dtoV_AccountingRegBalDeposits)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingregbaldepositss/UpdateV_AccountingRegBalDepositss"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingregbaldepositss"":")
        Dim here As dtov_accountingregbaldepositslist = JsonConvert.DeserializeObject(Of dtov_accountingregbaldepositslist)(result)
        Return here.v_accountingregbaldepositss

    End Function
    ''' <summary>
    ''' Lists V_AccountingMfgWorkOrder records with no doubled letters: the record name ends in
    ''' Order and the key simply adds s.
    ''' </summary>
    Public Function GetV_AccountingMfgWorkOrders(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingMfgWorkOrder)
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingmfgworkorders/GetV_AccountingMfgWorkOrders"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingmfgworkorders"":")
        Dim here As dtov_accountingmfgworkorderlist = JsonConvert.DeserializeObject(Of dtov_accountingmfgworkorderlist)(result)
        Return here.v_accountingmfgworkorders

    End Function
    ''' <summary>
    ''' Fetches one MfgWorkOrder by Id through RequestwithDetails, returning a list like every other
    ''' detail method here.
    ''' </summary>
    Public Function GetV_AccountingMfgWorkOrderWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingMfgWorkOrder)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingmfgworkorders/GetV_AccountingMfgWorkOrderWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingmfgworkorders"":")
        Dim here As dtov_accountingmfgworkorderlist = JsonConvert.DeserializeObject(Of dtov_accountingmfgworkorderlist)(result)
        Return here.v_accountingmfgworkorders

    End Function
    ''' <summary>
    ''' Updates MfgWorkOrder records. Like each update method, it sends the entire array in one body
    ''' and returns the reply's list rather than the array given.
    ''' </summary>
    Public Function UpdateV_AccountingMfgWorkOrders(dto() As dtoV_AccountingMfgWorkOrder, ua As UserAuth) As List(Of dtoV_AccountingMfgWorkOrder)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/v_accountingmfgworkorders/UpdateV_AccountingMfgWorkOrders"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "v_accountingmfgworkorders"":")
        Dim here As dtov_accountingmfgworkorderlist = JsonConvert.DeserializeObject(Of dtov_accountingmfgworkorderlist)(result)
        Return here.v_accountingmfgworkorders

    End Function
    ''' <summary>
    ''' Unlike the views above, scale departments have no v_ prefix in the route, tag or wrapper
    ''' property. Copying one of the accounting methods as a template means dropping that prefix in
    ''' all three places.
    ''' </summary>
    Public Function GetRefScaleDepts(dq As DataQuery, ua As UserAuth) As List(Of dtoRefScaleDept)
        ' Apart from the names, the list request is the same as for the accounting views: a new
        ' Request holding dq and ua.
        Dim request As New Request
        request.dq = dq
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/refscaledepts/GetRefScaleDepts"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "refscaledepts"":")
        Dim here As dtorefscaledeptlist = JsonConvert.DeserializeObject(Of dtorefscaledeptlist)(result)
        Return here.refscaledepts

    End Function
    ''' <summary>
    ''' Fetches one scale department by Id. The route segment refscaledepts has no v_ prefix,
    ''' matching the list and update routes for this record.
    ''' </summary>
    Public Function GetRefScaleDeptWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefScaleDept)
        Dim request As New RequestwithDetails
        request.Id =Id
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/refscaledepts/GetRefScaleDeptWithDetails"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        Dim result As String = SendRequest(jsonrequest, "refscaledepts"":")
        Dim here As dtorefscaledeptlist = JsonConvert.DeserializeObject(Of dtorefscaledeptlist)(result)
        Return here.refscaledepts

    End Function
    ''' <summary>
    ''' Updates scale departments and returns the reply's list under refscaledepts.
    ''' </summary>
    Public Function UpdateRefScaleDepts(dto() As dtoRefScaleDept, ua As UserAuth) As List(Of dtoRefScaleDept)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua

        Dim requesturl As New urlrequest
        requesturl.url = "/refscaledepts/UpdateRefScaleDepts"
        requesturl.body = JsonConvert.SerializeObject(request)
        Dim jsonrequest As String = JsonConvert.SerializeObject(requesturl)

        ' The tag refscaledepts": matches the wrapper property read below, the same pairing that
        ' holds for every entity in this class.
        Dim result As String = SendRequest(jsonrequest, "refscaledepts"":")
        Dim here As dtorefscaledeptlist = JsonConvert.DeserializeObject(Of dtorefscaledeptlist)(result)
        ' No Try block surrounds these steps, so an exception thrown while serializing, inside
        ' SendRequest or while parsing reaches the caller unchanged.
        Return here.refscaledepts

    End Function
End Class
