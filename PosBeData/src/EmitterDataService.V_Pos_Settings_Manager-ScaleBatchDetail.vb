' Wraps remote record collections as typed client functions. Each function puts the caller's
' UserAuth into a Request or RequestwithDetails, together with one of three things: a DataQuery, a
' single Id, or an array of records to update. It serializes that request as the body of a
' urlrequest whose route has the form "/collection/FunctionName", then serializes the urlrequest
' too. SendRequest receives the result along with the collection's key, and the reply text is
' turned back into the collection's list wrapper. No function keeps state between calls;
' everything lives in locals, so the functions do not depend on being called in any order.
Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json
Imports Emitter
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Web.Services.Description
Imports System.Net.Http
Imports System.Collections.Concurrent
Imports com.StoreLive.Payload

Partial Public Class EmitterDataService

#Region "v_pos_settings_manager"
    '2020-01-11
    Public Function UpdateV_Pos_Settings_Managers(dto() As dtoV_Pos_Settings_Manager, ua As UserAuth) As List(Of dtoV_Pos_Settings_Manager)
        ' The update path sends the caller's records in updatelist and returns a list built
        ' freshly from the reply JSON, not the array that was passed in, so any values the reply
        ' carries show up only in the returned objects.
        Dim r As New Request
        ' The array is assigned as it is, with no check first, so an empty array or Nothing is
        ' still serialized and sent.
        r.updatelist = dto
        ' The credentials are placed inside the serialized body next to the data, so every single
        ' request carries its own UserAuth.
        r.ua = ua
        Dim urlparams As New urlrequest
        ' The route is a path, not a full address, made of "/", the lower-case collection name,
        ' "/" and the function's name. Renaming the function does not change this string, so the
        ' two have to be edited together.
        urlparams.url = "/v_pos_settings_managers/UpdateV_Pos_Settings_Managers"
        ' The request is turned into text first and stored in body. When the wrapper is serialized
        ' next, the body appears as a JSON string value with its quotes escaped, not as a nested
        ' object; for example, body text {"a":1} becomes "{\"a\":1}" inside the outer text.
        urlparams.body = JsonConvert.SerializeObject(r)
        ' This second serialization builds the one string handed to SendRequest, holding both the
        ' route and the escaped request body.
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        ' SendRequest returns a String rather than a task, so this call blocks until the reply
        ' text is available. The second argument is the collection key followed by a closing quote
        ' and a colon, the same form as the property the result list is read from below.
        Dim jr As String = SendRequest(jrequest, "v_pos_settings_managers"":")
        ' Deserialization builds new objects from the reply text. Text that is not valid JSON
        ' makes Json.NET throw, and the JSON literal null leaves rxx as Nothing, so the next line
        ' raises a NullReferenceException.
        Dim rxx As dtov_pos_settings_managerlist = JsonConvert.DeserializeObject(Of dtov_pos_settings_managerlist)(jr)
        ' The list is returned as it stands. There is no Try block anywhere in these functions, so
        ' errors from SendRequest or from deserialization reach the caller unchanged.
        Return rxx.v_pos_settings_managers
    End Function
#End Region
#Region "V_SaleDtlAccountStatementReports "
    '2016-05-02
    Public Function GetV_SaleDtlAccountStatementReports(dq As DataQuery, ua As UserAuth) As List(Of dtoV_SaleDtlAccountStatementReport)
        ' A query read puts a DataQuery in dq instead of an updatelist. This function does no
        ' filtering or sorting of its own; it forwards dq and returns whatever list the reply
        ' holds.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_saledtlaccountstatementreports/GetV_SaleDtlAccountStatementReports"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        ' The query, detail and update functions for this report use the same key and read the
        ' same list property, so one wrapper type, dtov_saledtlaccountstatementreportlist, serves
        ' all three replies.
        Dim jr As String = SendRequest(jrequest, "v_saledtlaccountstatementreports"":")
        Dim rxx As dtov_saledtlaccountstatementreportlist = JsonConvert.DeserializeObject(Of dtov_saledtlaccountstatementreportlist)(jr)
        Return rxx.v_saledtlaccountstatementreports
    End Function
    '2016-05-02
    Public Function GetV_SaleDtlAccountStatementReportWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_SaleDtlAccountStatementReport)
        ' The detail form swaps the DataQuery for a single Id but still returns a list, read from
        ' the same property as the query form, so callers index into the list rather than
        ' receiving a lone record.
        Dim r As New RequestwithDetails
        ' The Id is a Decimal and is serialized as a JSON number inside the body, not as quoted
        ' text.
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_saledtlaccountstatementreports/GetV_SaleDtlAccountStatementReportWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_saledtlaccountstatementreports"":")
        Dim rxx As dtov_saledtlaccountstatementreportlist = JsonConvert.DeserializeObject(Of dtov_saledtlaccountstatementreportlist)(jr)
        Return rxx.v_saledtlaccountstatementreports
    End Function
    '2016-05-02
    Public Function UpdateV_SaleDtlAccountStatementReports(dto() As dtoV_SaleDtlAccountStatementReport, ua As UserAuth) As List(Of dtoV_SaleDtlAccountStatementReport)
        ' Like the other update functions, this one sends an array of report rows and returns the
        ' rows found in the reply, typed by the same dto class as the rows that were sent.
        Dim r As New Request
        ' The typed array goes into updatelist, and the reply is read back through the
        ' collection's own list wrapper, so sent and returned rows share one record shape.
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_saledtlaccountstatementreports/UpdateV_SaleDtlAccountStatementReports"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_saledtlaccountstatementreports"":")
        Dim rxx As dtov_saledtlaccountstatementreportlist = JsonConvert.DeserializeObject(Of dtov_saledtlaccountstatementreportlist)(jr)
        Return rxx.v_saledtlaccountstatementreports
    End Function
#End Region
#Region "V_SubMenuDtls "
    '2016-03-31
    Public Function GetV_SubMenuDtls(dq As DataQuery, ua As UserAuth) As List(Of dtoV_SubMenuDtl)
        ' The DataQuery is serialized as part of the body while the function runs, so changes the
        ' caller makes to dq after the call returns do not touch a request that has already been
        ' sent.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_submenudtls/GetV_SubMenuDtls"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        ' For this collection the key passed on is v_submenudtls with a quote and colon appended,
        ' matching the v_submenudtls property of dtov_submenudtllist read on the next line.
        Dim jr As String = SendRequest(jrequest, "v_submenudtls"":")
        Dim rxx As dtov_submenudtllist = JsonConvert.DeserializeObject(Of dtov_submenudtllist)(jr)
        Return rxx.v_submenudtls
    End Function
    '2016-03-31
    Public Function GetV_SubMenuDtlWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_SubMenuDtl)
        ' Detail reads for menu lines use the same three-step pattern: fill the request, wrap it
        ' with a route, and send. Only the route and the request type differ from the query form
        ' above.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_submenudtls/GetV_SubMenuDtlWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_submenudtls"":")
        Dim rxx As dtov_submenudtllist = JsonConvert.DeserializeObject(Of dtov_submenudtllist)(jr)
        Return rxx.v_submenudtls
    End Function
    '2016-03-31
    Public Function UpdateV_SubMenuDtls(dto() As dtoV_SubMenuDtl, ua As UserAuth) As List(Of dtoV_SubMenuDtl)
        ' Menu line updates go out in one request for the whole array, so the rows of a call are
        ' sent together rather than one request per row.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_submenudtls/UpdateV_SubMenuDtls"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_submenudtls"":")
        Dim rxx As dtov_submenudtllist = JsonConvert.DeserializeObject(Of dtov_submenudtllist)(jr)
        Return rxx.v_submenudtls
    End Function
#End Region
#Region "SubMenuHeaders "
    '2016-03-31
    Public Function GetSubMenuHeaders(dq As DataQuery, ua As UserAuth) As List(Of dtoSubMenuHeader)
        ' Header records use a collection name without the v_ prefix, and that same name appears
        ' in the route, the key and the wrapper property, so all three stay identical in lower
        ' case.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/submenuheaders/GetSubMenuHeaders"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "submenuheaders"":")
        Dim rxx As dtosubmenuheaderlist = JsonConvert.DeserializeObject(Of dtosubmenuheaderlist)(jr)
        Return rxx.submenuheaders
    End Function
    '2016-03-31
    Public Function GetSubMenuHeaderWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoSubMenuHeader)
        ' A header detail read carries only the Id and ua; no DataQuery goes with it, so any
        ' narrowing beyond the Id is not expressed in this request.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/submenuheaders/GetSubMenuHeaderWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "submenuheaders"":")
        Dim rxx As dtosubmenuheaderlist = JsonConvert.DeserializeObject(Of dtosubmenuheaderlist)(jr)
        Return rxx.submenuheaders
    End Function
    '2016-03-31
    Public Function UpdateSubMenuHeaders(dto() As dtoSubMenuHeader, ua As UserAuth) As List(Of dtoSubMenuHeader)
        ' The header update returns the reply's submenuheaders list, which may hold a different
        ' number of entries than the array sent, since the count is taken from the reply, not from
        ' dto.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/submenuheaders/UpdateSubMenuHeaders"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "submenuheaders"":")
        Dim rxx As dtosubmenuheaderlist = JsonConvert.DeserializeObject(Of dtosubmenuheaderlist)(jr)
        Return rxx.submenuheaders
    End Function
#End Region
#Region "V_CustomerPymtBalances "
    '2016-03-18
    Public Function GetV_CustomerPymtBalances(dq As DataQuery, ua As UserAuth) As List(Of dtoV_CustomerPymtBalance)
        ' Balances come back exactly as the reply JSON gives them in dtoV_CustomerPymtBalance
        ' fields; nothing here converts, rounds or totals the amounts.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_customerpymtbalances/GetV_CustomerPymtBalances"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_customerpymtbalances"":")
        Dim rxx As dtov_customerpymtbalancelist = JsonConvert.DeserializeObject(Of dtov_customerpymtbalancelist)(jr)
        Return rxx.v_customerpymtbalances
    End Function
    '2016-03-18
    Public Function GetV_CustomerPymtBalanceWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_CustomerPymtBalance)
        ' The Decimal Id keeps large or fractional key values exactly as given, since no
        ' conversion to an integer type takes place before serialization.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_customerpymtbalances/GetV_CustomerPymtBalanceWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_customerpymtbalances"":")
        Dim rxx As dtov_customerpymtbalancelist = JsonConvert.DeserializeObject(Of dtov_customerpymtbalancelist)(jr)
        Return rxx.v_customerpymtbalances
    End Function
    '2016-03-18
    Public Function UpdateV_CustomerPymtBalances(dto() As dtoV_CustomerPymtBalance, ua As UserAuth) As List(Of dtoV_CustomerPymtBalance)
        ' Balance rows are sent for update the same way as any other collection. The function adds
        ' no checks on the amounts, so whatever the rows hold is serialized as it is.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_customerpymtbalances/UpdateV_CustomerPymtBalances"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_customerpymtbalances"":")
        Dim rxx As dtov_customerpymtbalancelist = JsonConvert.DeserializeObject(Of dtov_customerpymtbalancelist)(jr)
        Return rxx.v_customerpymtbalances
    End Function
#End Region
#Region "V_AccountingBatchInvoices "
    '2016-03-18
    Public Function GetV_AccountingBatchInvoices(dq As DataQuery, ua As UserAuth) As List(Of dtoV_AccountingBatchInvoice)
        ' The invoice query follows the shared shape; the only parts specific to this collection
        ' are the route, the key, the wrapper type dtov_accountingbatchinvoicelist and its
        ' property.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_accountingbatchinvoices/GetV_AccountingBatchInvoices"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_accountingbatchinvoices"":")
        Dim rxx As dtov_accountingbatchinvoicelist = JsonConvert.DeserializeObject(Of dtov_accountingbatchinvoicelist)(jr)
        Return rxx.v_accountingbatchinvoices
    End Function
    '2016-03-18
    Public Function GetV_AccountingBatchInvoiceWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_AccountingBatchInvoice)
        ' An invoice detail read returns a list, so callers that expect one record take it from
        ' the list and must allow for the list holding no entries.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_accountingbatchinvoices/GetV_AccountingBatchInvoiceWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_accountingbatchinvoices"":")
        Dim rxx As dtov_accountingbatchinvoicelist = JsonConvert.DeserializeObject(Of dtov_accountingbatchinvoicelist)(jr)
        Return rxx.v_accountingbatchinvoices
    End Function
    '2016-03-18
    Public Function UpdateV_AccountingBatchInvoices(dto() As dtoV_AccountingBatchInvoice, ua As UserAuth) As List(Of dtoV_AccountingBatchInvoice)
        ' Invoice updates carry the caller's ua next to the rows, so the same UserAuth goes with
        ' every row in the array.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_accountingbatchinvoices/UpdateV_AccountingBatchInvoices"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_accountingbatchinvoices"":")
        Dim rxx As dtov_accountingbatchinvoicelist = JsonConvert.DeserializeObject(Of dtov_accountingbatchinvoicelist)(jr)
        Return rxx.v_accountingbatchinvoices
    End Function
#End Region
#Region "V_TransferAdminDtls "
    '2016-03-18
    Public Function GetV_TransferAdminDtls(dq As DataQuery, ua As UserAuth) As List(Of dtoV_TransferAdminDtl)
        ' Transfer detail rows are read by DataQuery; a dq of Nothing is not rejected here and is
        ' passed to the serializer along with ua.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_transferadmindtls/GetV_TransferAdminDtls"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_transferadmindtls"":")
        Dim rxx As dtov_transferadmindtllist = JsonConvert.DeserializeObject(Of dtov_transferadmindtllist)(jr)
        Return rxx.v_transferadmindtls
    End Function
    '2016-03-18
    Public Function GetV_TransferAdminDtlWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_TransferAdminDtl)
        ' The transfer detail read wraps the Id in RequestwithDetails, whose serialized text
        ' becomes the escaped body under the route for this function.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_transferadmindtls/GetV_TransferAdminDtlWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_transferadmindtls"":")
        Dim rxx As dtov_transferadmindtllist = JsonConvert.DeserializeObject(Of dtov_transferadmindtllist)(jr)
        Return rxx.v_transferadmindtls
    End Function
    '2016-03-18
    Public Function UpdateV_TransferAdminDtls(dto() As dtoV_TransferAdminDtl, ua As UserAuth) As List(Of dtoV_TransferAdminDtl)
        ' The transfer update hands the whole array to updatelist in one request and returns the
        ' list deserialized from the reply.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_transferadmindtls/UpdateV_TransferAdminDtls"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_transferadmindtls"":")
        Dim rxx As dtov_transferadmindtllist = JsonConvert.DeserializeObject(Of dtov_transferadmindtllist)(jr)
        Return rxx.v_transferadmindtls
    End Function
#End Region
#Region "V_MinMaxMassChanges "
    '2016-03-20
    Public Function GetV_MinMaxMassChanges(dq As DataQuery, ua As UserAuth) As List(Of dtoV_MinMaxMassChange)
        ' Min and max change rows are fetched through the same query path, and the returned list
        ' comes only from the v_minmaxmasschanges property of the reply wrapper.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_minmaxmasschanges/GetV_MinMaxMassChanges"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_minmaxmasschanges"":")
        Dim rxx As dtov_minmaxmasschangelist = JsonConvert.DeserializeObject(Of dtov_minmaxmasschangelist)(jr)
        Return rxx.v_minmaxmasschanges
    End Function
    '2016-03-20
    Public Function GetV_MinMaxMassChangeWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_MinMaxMassChange)
        ' Editing the route string here without editing the key on the SendRequest line would send
        ' one collection's route with another collection's key, because the two are written
        ' separately.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_minmaxmasschanges/GetV_MinMaxMassChangeWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_minmaxmasschanges"":")
        Dim rxx As dtov_minmaxmasschangelist = JsonConvert.DeserializeObject(Of dtov_minmaxmasschangelist)(jr)
        Return rxx.v_minmaxmasschanges
    End Function
    '2016-03-20
    Public Function UpdateV_MinMaxMassChanges(dto() As dtoV_MinMaxMassChange, ua As UserAuth) As List(Of dtoV_MinMaxMassChange)
        ' The reply to a min and max update is read with the same wrapper as a query reply, so
        ' callers get dtoV_MinMaxMassChange rows back, not a status value.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_minmaxmasschanges/UpdateV_MinMaxMassChanges"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_minmaxmasschanges"":")
        Dim rxx As dtov_minmaxmasschangelist = JsonConvert.DeserializeObject(Of dtov_minmaxmasschangelist)(jr)
        Return rxx.v_minmaxmasschanges
    End Function
#End Region
#Region "V_ItemInventoryActivitys "
    '2016-05-02
    Public Function GetV_ItemInventoryActivitys(dq As DataQuery, ua As UserAuth) As List(Of dtoV_ItemInventoryActivity)
        ' Inventory activity rows come back in the order the reply lists them; this function does
        ' not sort or merge them.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_iteminventoryactivitys/GetV_ItemInventoryActivitys"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_iteminventoryactivitys"":")
        Dim rxx As dtov_iteminventoryactivitylist = JsonConvert.DeserializeObject(Of dtov_iteminventoryactivitylist)(jr)
        Return rxx.v_iteminventoryactivitys
    End Function
    '2016-05-02
    Public Function GetV_ItemInventoryActivityWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_ItemInventoryActivity)
        ' The inventory activity detail read shares the key v_iteminventoryactivitys with the
        ' query and update functions in this group.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_iteminventoryactivitys/GetV_ItemInventoryActivityWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_iteminventoryactivitys"":")
        Dim rxx As dtov_iteminventoryactivitylist = JsonConvert.DeserializeObject(Of dtov_iteminventoryactivitylist)(jr)
        Return rxx.v_iteminventoryactivitys
    End Function
    '2016-05-02
    Public Function UpdateV_ItemInventoryActivitys(dto() As dtoV_ItemInventoryActivity, ua As UserAuth) As List(Of dtoV_ItemInventoryActivity)
        ' Inventory activity updates are serialized twice before sending, first the request with
        ' its rows and then the url wrapper around that text.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/v_iteminventoryactivitys/UpdateV_ItemInventoryActivitys"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "v_iteminventoryactivitys"":")
        Dim rxx As dtov_iteminventoryactivitylist = JsonConvert.DeserializeObject(Of dtov_iteminventoryactivitylist)(jr)
        Return rxx.v_iteminventoryactivitys
    End Function
#End Region
#Region "RefScaleBatchStatuss "
    '2016-05-02
    Public Function GetRefScaleBatchStatuss(dq As DataQuery, ua As UserAuth) As List(Of dtoRefScaleBatchStatus)
        ' Status reference rows are read by DataQuery like any other collection; the function
        ' holds no cached copy, so each call sends a new request.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/refscalebatchstatuss/GetRefScaleBatchStatuss"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "refscalebatchstatuss"":")
        Dim rxx As dtorefscalebatchstatuslist = JsonConvert.DeserializeObject(Of dtorefscalebatchstatuslist)(jr)
        Return rxx.refscalebatchstatuss
    End Function
    '2016-05-02
    Public Function GetRefScaleBatchStatusWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefScaleBatchStatus)
        ' A status detail read serializes the Id inside RequestwithDetails and deserializes the
        ' reply with dtorefscalebatchstatuslist.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/refscalebatchstatuss/GetRefScaleBatchStatusWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "refscalebatchstatuss"":")
        Dim rxx As dtorefscalebatchstatuslist = JsonConvert.DeserializeObject(Of dtorefscalebatchstatuslist)(jr)
        Return rxx.refscalebatchstatuss
    End Function
    '2016-05-02
    Public Function UpdateRefScaleBatchStatuss(dto() As dtoRefScaleBatchStatus, ua As UserAuth) As List(Of dtoRefScaleBatchStatus)
        ' Status updates return the refscalebatchstatuss list from the reply wrapper, which is
        ' built fresh from the reply text.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/refscalebatchstatuss/UpdateRefScaleBatchStatuss"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "refscalebatchstatuss"":")
        Dim rxx As dtorefscalebatchstatuslist = JsonConvert.DeserializeObject(Of dtorefscalebatchstatuslist)(jr)
        Return rxx.refscalebatchstatuss
    End Function
#End Region
#Region "ScaleLocations "
    '2016-05-02
    Public Function GetScaleLocations(dq As DataQuery, ua As UserAuth) As List(Of dtoScaleLocation)
        ' Scale location reads send the caller's DataQuery unchanged under the route
        ' /scalelocations/GetScaleLocations.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/scalelocations/GetScaleLocations"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "scalelocations"":")
        Dim rxx As dtoscalelocationlist = JsonConvert.DeserializeObject(Of dtoscalelocationlist)(jr)
        Return rxx.scalelocations
    End Function
    '2016-05-02
    Public Function GetScaleLocationWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoScaleLocation)
        ' The location detail read returns every row the reply lists under scalelocations for the
        ' given Id, not only the first.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/scalelocations/GetScaleLocationWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "scalelocations"":")
        Dim rxx As dtoscalelocationlist = JsonConvert.DeserializeObject(Of dtoscalelocationlist)(jr)
        Return rxx.scalelocations
    End Function
    '2016-05-02
    Public Function UpdateScaleLocations(dto() As dtoScaleLocation, ua As UserAuth) As List(Of dtoScaleLocation)
        ' Location rows are updated as one batch, and the function returns the rows built from the
        ' reply rather than the dto array it was given.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/scalelocations/UpdateScaleLocations"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "scalelocations"":")
        Dim rxx As dtoscalelocationlist = JsonConvert.DeserializeObject(Of dtoscalelocationlist)(jr)
        Return rxx.scalelocations
    End Function
#End Region
#Region "RefScaleLocationTypes "
    '2016-05-02
    Public Function GetRefScaleLocationTypes(dq As DataQuery, ua As UserAuth) As List(Of dtoRefScaleLocationType)
        ' Location type reference rows are fetched with the same query shape; the key and the
        ' wrapper property are both refscalelocationtypes.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/refscalelocationtypes/GetRefScaleLocationTypes"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "refscalelocationtypes"":")
        Dim rxx As dtorefscalelocationtypelist = JsonConvert.DeserializeObject(Of dtorefscalelocationtypelist)(jr)
        Return rxx.refscalelocationtypes
    End Function
    '2016-05-02
    Public Function GetRefScaleLocationTypeWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefScaleLocationType)
        ' Like the other detail reads, this one builds a RequestwithDetails rather than a Request,
        ' so the body carries Id instead of dq.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/refscalelocationtypes/GetRefScaleLocationTypeWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "refscalelocationtypes"":")
        Dim rxx As dtorefscalelocationtypelist = JsonConvert.DeserializeObject(Of dtorefscalelocationtypelist)(jr)
        Return rxx.refscalelocationtypes
    End Function
    '2016-05-02
    Public Function UpdateRefScaleLocationTypes(dto() As dtoRefScaleLocationType, ua As UserAuth) As List(Of dtoRefScaleLocationType)
        ' Location type updates are sent as one array in updatelist, and the list read back is the
        ' refscalelocationtypes property of the reply wrapper.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/refscalelocationtypes/UpdateRefScaleLocationTypes"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "refscalelocationtypes"":")
        Dim rxx As dtorefscalelocationtypelist = JsonConvert.DeserializeObject(Of dtorefscalelocationtypelist)(jr)
        Return rxx.refscalelocationtypes
    End Function
#End Region
#Region "ScaleBatchs "
    '2016-05-02
    Public Function GetScaleBatchs(dq As DataQuery, ua As UserAuth) As List(Of dtoScaleBatch)
        ' Scale batch reads forward the DataQuery and return the scalebatchs list, which is built
        ' freshly from the reply on every call.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/scalebatchs/GetScaleBatchs"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "scalebatchs"":")
        Dim rxx As dtoscalebatchlist = JsonConvert.DeserializeObject(Of dtoscalebatchlist)(jr)
        Return rxx.scalebatchs
    End Function
    '2016-05-02
    Public Function GetScaleBatchWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoScaleBatch)
        ' The batch detail read sends the batch Id as a Decimal and reads the reply with
        ' dtoscalebatchlist, the same wrapper the batch query uses.
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/scalebatchs/GetScaleBatchWithDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "scalebatchs"":")
        Dim rxx As dtoscalebatchlist = JsonConvert.DeserializeObject(Of dtoscalebatchlist)(jr)
        Return rxx.scalebatchs
    End Function
    '2016-05-02
    Public Function UpdateScaleBatchs(dto() As dtoScaleBatch, ua As UserAuth) As List(Of dtoScaleBatch)
        ' Batch updates go through the same blocking SendRequest call as the reads, so the caller
        ' waits for the reply before receiving the updated rows.
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/scalebatchs/UpdateScaleBatchs"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "scalebatchs"":")
        Dim rxx As dtoscalebatchlist = JsonConvert.DeserializeObject(Of dtoscalebatchlist)(jr)
        Return rxx.scalebatchs
    End Function
#End Region
#Region "ScaleBatchDetails "
    '2016-05-02
    Public Function GetScaleBatchDetails(dq As DataQuery, ua As UserAuth) As List(Of dtoScaleBatchDetail)
        ' Batch detail lines are read by DataQuery, and the returned list is read from the
        ' scalebatchdetails property of dtoscalebatchdetaillist.
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim urlparams As New urlrequest
        urlparams.url = "/scalebatchdetails/GetScaleBatchDetails"
        urlparams.body = JsonConvert.SerializeObject(r)
        Dim jrequest As String = JsonConvert.SerializeObject(urlparams)
        Dim jr As String = SendRequest(jrequest, "scalebatchdetails"":")
        Dim rxx As dtoscalebatchdetaillist = JsonConvert.DeserializeObject(Of dtoscalebatchdetaillist)(jr)
        ' As everywhere in this class, a reply whose wrapper deserializes to Nothing raises a
        ' NullReferenceException here instead of returning an empty list.
        Return rxx.scalebatchdetails
    End Function
#End Region
End Class
