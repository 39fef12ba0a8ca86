' Forwards vendor invoice, invoice detail and expense, reference table, purchase tool, order kit,
' vendor change and cost change operations to a remote endpoint as JSON. Each entity has three
' methods: a filtered fetch that takes a DataQuery, a fetch by Id, and a batch save. Every method
' builds a request holding the UserAuth and serializes it into the body of a urlrequest. That
' urlrequest also names a route "/<plural>/<Method>". The whole envelope is serialized again and
' passed to SendRequest along with the response key, and the reply is deserialized into the
' matching list wrapper whose list is returned. None of the methods keep state between calls, so
' they can be called in any order.
Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json

Partial Public Class EmitterDataService


#Region "dtoVendorInvoice"


    ''' <summary>
    ''' Get dtoVendorInvoice with VendorInvoiceDtls
    ''' </summary>

    Public Function GetVendorInvoiceWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoVendorInvoice)
        ' RequestwithDetails carries one Id instead of a DataQuery, so the server chooses the rows
        ' by key; the reply still comes back as a list, so callers check its count rather than
        ' expecting a single invoice.
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        ' The first path segment is the same lower-case plural used as the response key further
        ' down; renaming the endpoint means changing both places and the list property read at the
        ' end.
        url.url = "/vendorinvoices/GetVendorInvoiceWithDetails"
        ' Formatting.None keeps the inner JSON on one line. Because body holds it as a string,
        ' serializing the envelope on the next line escapes its quotes with backslashes instead of
        ' nesting it as an object.
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The second argument is the response property name followed by a closing quote and a
        ' colon, which is how that key appears in raw JSON text. If the response text is the JSON
        ' literal null, Json.NET yields Nothing here and the return below throws
        ' NullReferenceException.
        Dim vendorinvoicelist As dtoVendorInvoiceList = JsonConvert.DeserializeObject(Of dtoVendorInvoiceList)(SendRequest(json, "vendorinvoices"":"))
        Return vendorinvoicelist.vendorinvoices
    End Function

    ''' <summary>
    ''' Saves the changes to VendorInvoices
    ''' Calls InsertVendorInvoice and UpdateVendorInvoice on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdateVendorInvoices(ByVal dto() As dtoVendorInvoice, ByVal ua As UserAuth) As List(Of dtoVendorInvoice)
        ' A save uses the plain Request type with updatelist filled and dq left unset, which is
        ' the opposite of the filtered fetch methods, where dq is set and updatelist is not.
        Dim request As New Request
        ' The caller's array goes out as given: an empty array serializes as [] and is still
        ' posted, and Nothing serializes as a null updatelist, because nothing here checks the
        ' input.
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/vendorinvoices/UpdateVendorInvoices"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The return value is the deserialized reply, not the array passed in, so any values the
        ' server changes reach the caller only through this list.
        Dim vendorinvoicelist As dtoVendorInvoiceList = JsonConvert.DeserializeObject(Of dtoVendorInvoiceList)(SendRequest(json, "vendorinvoices"":"))
        Return vendorinvoicelist.vendorinvoices
    End Function
#End Region

#Region " dtoVendorInvoiceDtl"

    ''' <summary>
    ''' Get dtoVendorInvoiceDtls for the parent VendorInvoice
    ''' </summary>

    Public Function GetVendorInvoiceDtls(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoVendorInvoiceDtl)
        ' The DataQuery is passed through untouched; filtering happens on the receiving side, and
        ' a Nothing dq is serialized as null rather than being omitted.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        ' Detail lines are served from their own route prefix, vendorinvoicedtls, separate from
        ' the parent invoices route.
        url.url = "/vendorinvoicedtls/GetVendorInvoiceDtls"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The key passed here and the vendorinvoicedtls property read next must describe the same
        ' JSON field; a mismatch would only show up at run time.
        Dim vendorinvoicedtllist As dtoVendorInvoiceDtlList = JsonConvert.DeserializeObject(Of dtoVendorInvoiceDtlList)(SendRequest(json, "vendorinvoicedtls"":"))
        Return vendorinvoicedtllist.vendorinvoicedtls
    End Function
    ''' <summary>
    ''' Fetches invoice detail rows by a single Decimal Id, which is written into the request as a
    ''' JSON number, using the same two-level envelope as every other fetch by Id.
    ''' </summary>
    Public Function GetVendorInvoiceDtlWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoVendorInvoiceDtl)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/vendorinvoicedtls/GetVendorInvoiceDtlWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' This method has no Try block, so an exception from SendRequest or from deserializing a
        ' malformed reply passes straight to the caller.
        Dim vendorinvoicedtllist As dtoVendorInvoiceDtlList = JsonConvert.DeserializeObject(Of dtoVendorInvoiceDtlList)(SendRequest(json, "vendorinvoicedtls"":"))
        Return vendorinvoicedtllist.vendorinvoicedtls
    End Function



    ''' <summary>
    ''' Saves the changes to VendorInvoiceDtls
    ''' Calls InsertVendorInvoiceDtl and UpdateVendorInvoiceDtl on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdateVendorInvoiceDtls(ByVal dto() As dtoVendorInvoiceDtl, ByVal ua As UserAuth) As List(Of dtoVendorInvoiceDtl)
        ' Detail rows are saved as a batch through one request; the parent invoice is not saved
        ' here, so it is saved separately with UpdateVendorInvoices.
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/vendorinvoicedtls/UpdateVendorInvoiceDtls"
        ' The request is serialized before the envelope exists; the order matters because body
        ' must already be a finished string when urlrequest is serialized.
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The reply is parsed as dtoVendorInvoiceDtlList, the same wrapper the two detail fetch
        ' methods use, so saves and fetches return the same element type.
        Dim vendorinvoicedtllist As dtoVendorInvoiceDtlList = JsonConvert.DeserializeObject(Of dtoVendorInvoiceDtlList)(SendRequest(json, "vendorinvoicedtls"":"))
        Return vendorinvoicedtllist.vendorinvoicedtls
    End Function
#End Region

#Region " dtoVendorInvoiceExpense"

    ''' <summary>
    '''  Get dtoVendorInvoiceExpenses for the parent VendorInvoice
    ''' </summary>

    Public Function GetVendorInvoiceExpenses(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoVendorInvoiceExpense)
        ' Expenses follow the same pattern as details: the DataQuery chooses which rows of the
        ' parent invoice come back, and ua goes along with every call.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        ' Each action is named by the last path segment, which matches the method name, so a new
        ' action only needs a new segment and a matching handler on the receiving side.
        url.url = "/vendorinvoiceexpenses/GetVendorInvoiceExpenses"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' A reply whose vendorinvoiceexpenses key is missing leaves the wrapper's list at whatever
        ' default the wrapper type has, so callers may get Nothing instead of an empty list.
        Dim vendorinvoiceexpenselist As dtoVendorInvoiceExpenseList = JsonConvert.DeserializeObject(Of dtoVendorInvoiceExpenseList)(SendRequest(json, "vendorinvoiceexpenses"":"))
        Return vendorinvoiceexpenselist.vendorinvoiceexpenses
    End Function
    ''' <summary>
    ''' Fetches expense rows by Id; like the other fetches by Id, it returns a list rather than a
    ''' single dto.
    ''' </summary>
    Public Function GetVendorInvoiceExpenseWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoVendorInvoiceExpense)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/vendorinvoiceexpenses/GetVendorInvoiceExpenseWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        ' The envelope sent here is a compact JSON object with url and body members, and body
        ' holds the escaped request text.
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim vendorinvoiceexpenselist As dtoVendorInvoiceExpenseList = JsonConvert.DeserializeObject(Of dtoVendorInvoiceExpenseList)(SendRequest(json, "vendorinvoiceexpenses"":"))
        Return vendorinvoiceexpenselist.vendorinvoiceexpenses
    End Function



    ''' <summary>
    ''' Saves the changes to VendorInvoiceExpenses
    ''' Calls InsertVendorInvoiceExpense and UpdateVendorInvoiceExpense on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdateVendorInvoiceExpenses(ByVal dto() As dtoVendorInvoiceExpense, ByVal ua As UserAuth) As List(Of dtoVendorInvoiceExpense)
        ' The array may mix rows of several invoices; nothing here groups or checks them before
        ' they are posted.
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/vendorinvoiceexpenses/UpdateVendorInvoiceExpenses"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' Only the list is taken from the reply wrapper; any other members the wrapper has are
        ' dropped by this method.
        Dim vendorinvoiceexpenselist As dtoVendorInvoiceExpenseList = JsonConvert.DeserializeObject(Of dtoVendorInvoiceExpenseList)(SendRequest(json, "vendorinvoiceexpenses"":"))
        Return vendorinvoiceexpenselist.vendorinvoiceexpenses
    End Function
#End Region

#Region "dtoRefVendorInvoiceSts"


    ''' <summary>
    ''' Get a set of dtoRefVendorInvoiceStss using the where clause in
    ''' the DataQuery object. If dq is nothing, then all rows will be returned
    ''' </summary>

    Public Function GetRefVendorInvoiceStss(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefVendorInvoiceSts)
        ' A reference table lookup: the same Request and DataQuery path as the invoice fetches,
        ' with the route prefix refvendorinvoicestss, which carries a doubled plural ending.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/refvendorinvoicestss/GetRefVendorInvoiceStss"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The response key must keep that doubled ending exactly, because it is matched against
        ' JSON text rather than a type name.
        Dim refvendorinvoicestslist As dtoRefVendorInvoiceStsList = JsonConvert.DeserializeObject(Of dtoRefVendorInvoiceStsList)(SendRequest(json, "refvendorinvoicestss"":"))
        Return refvendorinvoicestslist.refvendorinvoicestss
    End Function

    ''' <summary>
    ''' Fetches one reference row by Id; the Id is a Decimal here as in every other fetch by Id in
    ''' this class.
    ''' </summary>
    Public Function GetRefVendorInvoiceStsWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefVendorInvoiceSts)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/refvendorinvoicestss/GetRefVendorInvoiceStsWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The same doubled-plural key is used for the fetch by Id, so all three reference methods
        ' depend on one spelling.
        Dim refvendorinvoicestslist As dtoRefVendorInvoiceStsList = JsonConvert.DeserializeObject(Of dtoRefVendorInvoiceStsList)(SendRequest(json, "refvendorinvoicestss"":"))
        Return refvendorinvoicestslist.refvendorinvoicestss
    End Function

    ''' <summary>
    ''' Saves the changes to RefVendorInvoiceStss
    ''' Calls InsertRefVendorInvoiceSts and UpdateRefVendorInvoiceSts on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdateRefVendorInvoiceStss(ByVal dto() As dtoRefVendorInvoiceSts, ByVal ua As UserAuth) As List(Of dtoRefVendorInvoiceSts)
        ' Saves reference rows in one batch; the list that comes back replaces, for the caller,
        ' the array that was sent.
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/refvendorinvoicestss/UpdateRefVendorInvoiceStss"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' A null reply makes the return below throw, as in the other methods; no fallback empty
        ' list is built.
        Dim refvendorinvoicestslist As dtoRefVendorInvoiceStsList = JsonConvert.DeserializeObject(Of dtoRefVendorInvoiceStsList)(SendRequest(json, "refvendorinvoicestss"":"))
        Return refvendorinvoicestslist.refvendorinvoicestss
    End Function
#End Region

#Region "dtoRefVendorInvoiceExpense"


    ''' <summary>
    ''' Get a set of dtoRefVendorInvoiceExpenses using the where clause in
    ''' the DataQuery object. If dq is nothing, then all rows will be returned
    ''' </summary>

    Public Function GetRefVendorInvoiceExpenses(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefVendorInvoiceExpense)
        ' Expense reference rows use their own route prefix, separate from the per-invoice expense
        ' rows handled earlier.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/refvendorinvoiceexpenses/GetRefVendorInvoiceExpenses"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The wrapper type and the property name must both match the refvendorinvoiceexpenses key
        ' in the reply.
        Dim refvendorinvoiceexpenselist As dtoRefVendorInvoiceExpenseList = JsonConvert.DeserializeObject(Of dtoRefVendorInvoiceExpenseList)(SendRequest(json, "refvendorinvoiceexpenses"":"))
        Return refvendorinvoiceexpenselist.refvendorinvoiceexpenses
    End Function

    ''' <summary>
    ''' Fetches reference expense rows by Id through the shared two-level request format.
    ''' </summary>
    Public Function GetRefVendorInvoiceExpenseWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefVendorInvoiceExpense)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/refvendorinvoiceexpenses/GetRefVendorInvoiceExpenseWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' SendRequest gets the finished envelope string and the key marker; it is the one outside
        ' call every method here depends on.
        Dim refvendorinvoiceexpenselist As dtoRefVendorInvoiceExpenseList = JsonConvert.DeserializeObject(Of dtoRefVendorInvoiceExpenseList)(SendRequest(json, "refvendorinvoiceexpenses"":"))
        Return refvendorinvoiceexpenselist.refvendorinvoiceexpenses
    End Function

    ''' <summary>
    ''' Saves the changes to RefVendorInvoiceExpenses
    ''' Calls InsertRefVendorInvoiceExpense and UpdateRefVendorInvoiceExpense on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdateRefVendorInvoiceExpenses(ByVal dto() As dtoRefVendorInvoiceExpense, ByVal ua As UserAuth) As List(Of dtoRefVendorInvoiceExpense)
        ' A batch save of expense reference rows; ua travels in the request, and nothing in this
        ' method checks it.
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/refvendorinvoiceexpenses/UpdateRefVendorInvoiceExpenses"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        Dim refvendorinvoiceexpenselist As dtoRefVendorInvoiceExpenseList = JsonConvert.DeserializeObject(Of dtoRefVendorInvoiceExpenseList)(SendRequest(json, "refvendorinvoiceexpenses"":"))
        ' The returned list comes from the reply, so an empty reply list means nothing was echoed
        ' back, not that the input was empty.
        Return refvendorinvoiceexpenselist.refvendorinvoiceexpenses
    End Function
#End Region

#Region "dtoRefImportType"


    ''' <summary>
    ''' Get a set of dtoRefImportTypes using the where clause in
    ''' the DataQuery object. If dq is nothing, then all rows will be returned
    ''' </summary>

    Public Function GetRefImportTypes(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefImportType)
        ' Import types are a reference table fetched by DataQuery; a Nothing dq still sends a
        ' request, with dq as null.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/refimporttypes/GetRefImportTypes"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The key refimporttypes names both the JSON field passed to SendRequest and the wrapper
        ' property read next.
        Dim refimporttypelist As dtoRefImportTypeList = JsonConvert.DeserializeObject(Of dtoRefImportTypeList)(SendRequest(json, "refimporttypes"":"))
        Return refimporttypelist.refimporttypes
    End Function

    ''' <summary>
    ''' Fetches import type rows by Id and returns them as a list, consistent with the other fetches
    ''' by Id.
    ''' </summary>
    Public Function GetRefImportTypeWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefImportType)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/refimporttypes/GetRefImportTypeWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The wrapper type must line up with the key, otherwise deserialization leaves the list
        ' unset.
        Dim refimporttypelist As dtoRefImportTypeList = JsonConvert.DeserializeObject(Of dtoRefImportTypeList)(SendRequest(json, "refimporttypes"":"))
        Return refimporttypelist.refimporttypes
    End Function

    ''' <summary>
    ''' Saves the changes to RefImportTypes
    ''' Calls InsertRefImportType and UpdateRefImportType on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdateRefImportTypes(ByVal dto() As dtoRefImportType, ByVal ua As UserAuth) As List(Of dtoRefImportType)
        ' Saves import types in one batch request; insert versus update is decided on the
        ' receiving side.
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/refimporttypes/UpdateRefImportTypes"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' As in every save here, the reply is parsed with the same wrapper type as the fetches.
        Dim refimporttypelist As dtoRefImportTypeList = JsonConvert.DeserializeObject(Of dtoRefImportTypeList)(SendRequest(json, "refimporttypes"":"))
        Return refimporttypelist.refimporttypes
    End Function
#End Region

#Region "dtoOpenVendorInvoiceItem"


    ''' <summary>
    ''' Get a set of dtoOpenVendorInvoiceItems using the where clause in
    ''' the DataQuery object
    ''' </summary>

    Public Function GetOpenVendorInvoiceItems(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoOpenVendorInvoiceItem)
        ' Open invoice items are fetched by DataQuery through the same Request, dq and ua pattern
        ' as the invoice tables.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/openvendorinvoiceitems/GetOpenVendorInvoiceItems"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The key openvendorinvoiceitems is passed with the trailing quote and colon, matching how
        ' it appears in the raw reply.
        Dim openvendorinvoiceitemlist As dtoOpenVendorInvoiceItemList = JsonConvert.DeserializeObject(Of dtoOpenVendorInvoiceItemList)(SendRequest(json, "openvendorinvoiceitems"":"))
        Return openvendorinvoiceitemlist.openvendorinvoiceitems
    End Function

    ''' <summary>
    ''' Fetches open invoice items by a single Id, in the same way as the other fetches by Id.
    ''' </summary>
    Public Function GetOpenVendorInvoiceItemWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoOpenVendorInvoiceItem)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/openvendorinvoiceitems/GetOpenVendorInvoiceItemWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' No result check is made; a reply without the expected key passes whatever the wrapper
        ' holds on to the caller.
        Dim openvendorinvoiceitemlist As dtoOpenVendorInvoiceItemList = JsonConvert.DeserializeObject(Of dtoOpenVendorInvoiceItemList)(SendRequest(json, "openvendorinvoiceitems"":"))
        Return openvendorinvoiceitemlist.openvendorinvoiceitems
    End Function


    ''' <summary>
    ''' Posts a batch of open invoice items to UpdateOpenVendorInvoiceItems and returns the item
    ''' list from the reply; it uses the same envelope and key handling as the other saves.
    ''' </summary>
    Public Function UpdateOpenVendorInvoiceItems(ByVal dto() As dtoOpenVendorInvoiceItem, ByVal ua As UserAuth) As List(Of dtoOpenVendorInvoiceItem)
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/openvendorinvoiceitems/UpdateOpenVendorInvoiceItems"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The reply is parsed as dtoOpenVendorInvoiceItemList, so the caller gets the items the
        ' server returns, not the array passed in.
        Dim openvendorinvoiceitemlist As dtoOpenVendorInvoiceItemList = JsonConvert.DeserializeObject(Of dtoOpenVendorInvoiceItemList)(SendRequest(json, "openvendorinvoiceitems"":"))
        Return openvendorinvoiceitemlist.openvendorinvoiceitems
    End Function
#End Region

#Region "dtoPurchaseToolItemDtl"


    ''' <summary>
    ''' Get a set of dtoPurchaseToolItemDtls using the where clause in
    ''' the DataQuery object. If dq is nothing, then all rows will be returned
    ''' </summary>

    Public Function GetPurchaseToolItemDtls(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoPurchaseToolItemDtl)
        ' Purchase tool item detail rows are fetched by DataQuery; the route prefix
        ' purchasetoolitemdtls is reused for the key.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/purchasetoolitemdtls/GetPurchaseToolItemDtls"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The reply must carry a purchasetoolitemdtls field; a missing key leaves the list at its
        ' default.
        Dim purchasetoolitemdtllist As dtoPurchaseToolItemDtlList = JsonConvert.DeserializeObject(Of dtoPurchaseToolItemDtlList)(SendRequest(json, "purchasetoolitemdtls"":"))
        Return purchasetoolitemdtllist.purchasetoolitemdtls
    End Function

    ''' <summary>
    ''' Fetches purchase tool item detail rows by Id through the shared request format.
    ''' </summary>
    Public Function GetPurchaseToolItemDtlWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoPurchaseToolItemDtl)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/purchasetoolitemdtls/GetPurchaseToolItemDtlWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The deserialized wrapper is not checked for Nothing before its list is read.
        Dim purchasetoolitemdtllist As dtoPurchaseToolItemDtlList = JsonConvert.DeserializeObject(Of dtoPurchaseToolItemDtlList)(SendRequest(json, "purchasetoolitemdtls"":"))
        Return purchasetoolitemdtllist.purchasetoolitemdtls
    End Function

    ''' <summary>
    ''' Saves the changes to PurchaseToolItemDtls
    ''' Calls InsertPurchaseToolItemDtl and UpdatePurchaseToolItemDtl on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdatePurchaseToolItemDtls(ByVal dto() As dtoPurchaseToolItemDtl, ByVal ua As UserAuth) As List(Of dtoPurchaseToolItemDtl)
        ' Saves purchase tool item detail rows as one batch; all rows go in a single request.
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/purchasetoolitemdtls/UpdatePurchaseToolItemDtls"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The wrapper type here must match the one used by the two fetches so that callers get one
        ' element type.
        Dim purchasetoolitemdtllist As dtoPurchaseToolItemDtlList = JsonConvert.DeserializeObject(Of dtoPurchaseToolItemDtlList)(SendRequest(json, "purchasetoolitemdtls"":"))
        Return purchasetoolitemdtllist.purchasetoolitemdtls
    End Function
#End Region

#Region "dtoPurchaseToolWarehouseDtl"


    ''' <summary>
    ''' Get a set of dtoPurchaseToolWarehouseDtls using the where clause in
    ''' the DataQuery object. If dq is nothing, then all rows will be returned
    ''' </summary>

    Public Function GetPurchaseToolWarehouseDtls(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoPurchaseToolWarehouseDtl)
        ' Warehouse detail rows for the purchase tool are fetched by DataQuery through their own
        ' route prefix.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/purchasetoolwarehousedtls/GetPurchaseToolWarehouseDtls"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The key purchasetoolwarehousedtls is the only link between the reply text and the
        ' property read next.
        Dim purchasetoolwarehousedtllist As dtoPurchaseToolWarehouseDtlList = JsonConvert.DeserializeObject(Of dtoPurchaseToolWarehouseDtlList)(SendRequest(json, "purchasetoolwarehousedtls"":"))
        Return purchasetoolwarehousedtllist.purchasetoolwarehousedtls
    End Function

    ''' <summary>
    ''' Fetches warehouse detail rows by Id and returns them as a list.
    ''' </summary>
    Public Function GetPurchaseToolWarehouseDtlWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoPurchaseToolWarehouseDtl)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/purchasetoolwarehousedtls/GetPurchaseToolWarehouseDtlWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' Exceptions from the call or from parsing are not caught here and reach the caller
        ' unchanged.
        Dim purchasetoolwarehousedtllist As dtoPurchaseToolWarehouseDtlList = JsonConvert.DeserializeObject(Of dtoPurchaseToolWarehouseDtlList)(SendRequest(json, "purchasetoolwarehousedtls"":"))
        Return purchasetoolwarehousedtllist.purchasetoolwarehousedtls
    End Function

    ''' <summary>
    ''' Saves the changes to PurchaseToolWarehouseDtls
    ''' Calls InsertPurchaseToolWarehouseDtl and UpdatePurchaseToolWarehouseDtl on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdatePurchaseToolWarehouseDtls(ByVal dto() As dtoPurchaseToolWarehouseDtl, ByVal ua As UserAuth) As List(Of dtoPurchaseToolWarehouseDtl)
        ' Saves warehouse detail rows in one batch; the array goes out in its given order.
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/purchasetoolwarehousedtls/UpdatePurchaseToolWarehouseDtls"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The return value comes from the reply, so the caller reads any changed rows from it.
        Dim purchasetoolwarehousedtllist As dtoPurchaseToolWarehouseDtlList = JsonConvert.DeserializeObject(Of dtoPurchaseToolWarehouseDtlList)(SendRequest(json, "purchasetoolwarehousedtls"":"))
        Return purchasetoolwarehousedtllist.purchasetoolwarehousedtls
    End Function
#End Region

#Region "dtoPurchaseToolSaleDtl"


    ''' <summary>
    ''' Get a set of dtoPurchaseToolSaleDtls using the where clause in
    ''' the DataQuery object. If dq is nothing, then all rows will be returned
    ''' </summary>

    Public Function GetPurchaseToolSaleDtls(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoPurchaseToolSaleDtl)
        ' Sale detail rows for the purchase tool are fetched by DataQuery, following the same
        ' route and key pattern.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/purchasetoolsaledtls/GetPurchaseToolSaleDtls"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The key purchasetoolsaledtls must match both the route prefix and the wrapper property.
        Dim purchasetoolsaledtllist As dtoPurchaseToolSaleDtlList = JsonConvert.DeserializeObject(Of dtoPurchaseToolSaleDtlList)(SendRequest(json, "purchasetoolsaledtls"":"))
        Return purchasetoolsaledtllist.purchasetoolsaledtls
    End Function

    ''' <summary>
    ''' Fetches sale detail rows by Id; the result is a list even for a single key.
    ''' </summary>
    Public Function GetPurchaseToolSaleDtlWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoPurchaseToolSaleDtl)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/purchasetoolsaledtls/GetPurchaseToolSaleDtlWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' A reply of JSON null makes the return below throw NullReferenceException.
        Dim purchasetoolsaledtllist As dtoPurchaseToolSaleDtlList = JsonConvert.DeserializeObject(Of dtoPurchaseToolSaleDtlList)(SendRequest(json, "purchasetoolsaledtls"":"))
        Return purchasetoolsaledtllist.purchasetoolsaledtls
    End Function

    ''' <summary>
    ''' Saves the changes to PurchaseToolSaleDtls
    ''' Calls InsertPurchaseToolSaleDtl and UpdatePurchaseToolSaleDtl on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdatePurchaseToolSaleDtls(ByVal dto() As dtoPurchaseToolSaleDtl, ByVal ua As UserAuth) As List(Of dtoPurchaseToolSaleDtl)
        ' Saves sale detail rows as one batch request carrying ua.
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/purchasetoolsaledtls/UpdatePurchaseToolSaleDtls"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The reply is parsed with the same list wrapper as the fetches, so the two stay
        ' interchangeable for callers.
        Dim purchasetoolsaledtllist As dtoPurchaseToolSaleDtlList = JsonConvert.DeserializeObject(Of dtoPurchaseToolSaleDtlList)(SendRequest(json, "purchasetoolsaledtls"":"))
        Return purchasetoolsaledtllist.purchasetoolsaledtls
    End Function
#End Region
#Region "dtoOrderKit"


    ''' <summary>
    ''' Get a set of dtoOrderKits using the where clause in
    ''' the DataQuery object. If dq is nothing, then all rows will be returned
    ''' </summary>

    Public Function GetOrderKits(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoOrderKit)
        ' Order kits are fetched by DataQuery; the route prefix and response key are both
        ' orderkits.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/orderkits/GetOrderKits"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The key passed to SendRequest and the orderkits property must stay in step if either is
        ' renamed.
        Dim orderkitlist As dtoOrderKitList = JsonConvert.DeserializeObject(Of dtoOrderKitList)(SendRequest(json, "orderkits"":"))
        Return orderkitlist.orderkits
    End Function

    ''' <summary>
    ''' Fetches order kits by Id through the two-level request format.
    ''' </summary>
    Public Function GetOrderKitWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoOrderKit)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/orderkits/GetOrderKitWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' Only the orderkits list is returned; the wrapper object itself is discarded.
        Dim orderkitlist As dtoOrderKitList = JsonConvert.DeserializeObject(Of dtoOrderKitList)(SendRequest(json, "orderkits"":"))
        Return orderkitlist.orderkits
    End Function

    ''' <summary>
    ''' Saves the changes to OrderKits
    ''' Calls InsertOrderKit and UpdateOrderKit on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdateOrderKits(ByVal dto() As dtoOrderKit, ByVal ua As UserAuth) As List(Of dtoOrderKit)
        ' Saves order kits in one batch; an empty array is still posted as [].
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/orderkits/UpdateOrderKits"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The caller receives the reply's kit list, which may differ from the array that was sent.
        Dim orderkitlist As dtoOrderKitList = JsonConvert.DeserializeObject(Of dtoOrderKitList)(SendRequest(json, "orderkits"":"))
        Return orderkitlist.orderkits
    End Function
#End Region

#Region "dtoVendorChange"


    ''' <summary>
    ''' Get a set of dtoVendorChanges using the where clause in
    ''' the DataQuery object. If dq is nothing, then all rows will be returned
    ''' </summary>

    Public Function GetVendorChanges(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoVendorChange)
        ' Vendor changes are fetched by DataQuery through the vendorchanges route.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/vendorchanges/GetVendorChanges"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The key vendorchanges identifies the reply field and the wrapper property read next.
        Dim vendorchangelist As dtoVendorChangeList = JsonConvert.DeserializeObject(Of dtoVendorChangeList)(SendRequest(json, "vendorchanges"":"))
        Return vendorchangelist.vendorchanges
    End Function

    ''' <summary>
    ''' Fetches vendor changes by Id and returns them as a list.
    ''' </summary>
    Public Function GetVendorChangeWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoVendorChange)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/vendorchanges/GetVendorChangeWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' No Try block surrounds this call, so a failed request or malformed reply throws to the
        ' caller.
        Dim vendorchangelist As dtoVendorChangeList = JsonConvert.DeserializeObject(Of dtoVendorChangeList)(SendRequest(json, "vendorchanges"":"))
        Return vendorchangelist.vendorchanges
    End Function

    ''' <summary>
    ''' Saves the changes to VendorChanges
    ''' Calls InsertVendorChange and UpdateVendorChange on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdateVendorChanges(ByVal dto() As dtoVendorChange, ByVal ua As UserAuth) As List(Of dtoVendorChange)
        ' Saves vendor changes as one batch request.
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/vendorchanges/UpdateVendorChanges"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The returned list comes from the reply, not from the dto array passed in.
        Dim vendorchangelist As dtoVendorChangeList = JsonConvert.DeserializeObject(Of dtoVendorChangeList)(SendRequest(json, "vendorchanges"":"))
        Return vendorchangelist.vendorchanges
    End Function
#End Region

#Region "dtoCostChange"


    ''' <summary>
    ''' Get a set of dtoCostChanges using the where clause in
    ''' the DataQuery object. If dq is nothing, then all rows will be returned
    ''' </summary>

    Public Function GetCostChanges(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoCostChange)
        ' Cost changes are fetched by DataQuery through the costchanges route, the last entity
        ' group in this class.
        Dim request As New Request
        request.dq = dq
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/costchanges/GetCostChanges"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The key costchanges must match both the route prefix and the wrapper property.
        Dim costchangelist As dtoCostChangeList = JsonConvert.DeserializeObject(Of dtoCostChangeList)(SendRequest(json, "costchanges"":"))
        Return costchangelist.costchanges
    End Function

    ''' <summary>
    ''' Fetches cost changes by Id through the shared envelope; the result is a list.
    ''' </summary>
    Public Function GetCostChangeWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoCostChange)
        Dim request As New RequestwithDetails
        request.Id = Id
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/costchanges/GetCostChangeWithDetails"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' A JSON null reply yields Nothing here, and reading costchanges from it then throws.
        Dim costchangelist As dtoCostChangeList = JsonConvert.DeserializeObject(Of dtoCostChangeList)(SendRequest(json, "costchanges"":"))
        Return costchangelist.costchanges
    End Function

    ''' <summary>
    ''' Saves the changes to CostChanges
    ''' Calls InsertCostChange and UpdateCostChange on the BusinessLogic Layer
    ''' If the id is 0, the row will be inserted, otherwise its udpated
    ''' </summary>

    Public Function UpdateCostChanges(ByVal dto() As dtoCostChange, ByVal ua As UserAuth) As List(Of dtoCostChange)
        ' Saves cost changes as one batch; the dto array is sent as given, with no validation
        ' here.
        Dim request As New Request
        request.updatelist = dto
        request.ua = ua
        Dim url As New urlrequest
        url.url = "/costchanges/UpdateCostChanges"
        url.body = JsonConvert.SerializeObject(request, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(url, Formatting.None)
        ' The reply is parsed as dtoCostChangeList, and its list, rather than the input array, is
        ' what the caller receives.
        Dim costchangelist As dtoCostChangeList = JsonConvert.DeserializeObject(Of dtoCostChangeList)(SendRequest(json, "costchanges"":"))
        Return costchangelist.costchanges
    End Function
#End Region

End Class
