' Wraps remote service routes as typed calls for inventory adjustment details, inventory counts
' and their details, several reference status tables, invoices and their details, manufacturing
' orders and their details, item costs, min/max records and vendor invoices. Most entities get a
' query call, a by-Id call and an update call, while inventory adjustment details have only an
' update and vendor invoices only a query. Every method fills a Request (a GalriVik.DataQuery or
' an update array, plus the UserAuth) or a RequestwithDetails (an Id plus the UserAuth). It
' serializes that as the JSON body of a urlrequest naming the route, serializes the urlrequest
' again, and hands the text to SendRequest with a marker string. The reply is deserialized into
' the matching list wrapper, and only its list is returned. In every method the route's first
' segment, the marker and the wrapper's list property share one lowercase name, and the methods
' keep no fields of their own.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Transactions
Imports FileHelpers
Imports PosBeData.EmitterEnumValue

Partial Public Class EmitterDataService

#Region "InventoryAdjustDtls"

    ''' <summary>
    ''' Sends the given inventory adjustment detail array in updatelist to
    ''' /inventoryadjustdtls/UpdateInventoryAdjustDtls and returns the list read back from the
    ''' reply. The dq member of the Request is left unset here, so only the array and the UserAuth
    ''' are filled in by this method.
    ''' </summary>
    Public Overloads Function UpdateInventoryAdjustDtls(ByVal dto() As dtoInventoryAdjustDtl, ByVal ua As UserAuth) As List(Of dtoInventoryAdjustDtl)
        ' The route carries no host, only a path whose first segment matches the marker and the
        ' list property used below, so this string alone does not say which server receives it.
        Dim requestedservice As String = "/inventoryadjustdtls/UpdateInventoryAdjustDtls"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        ' The Request is serialized on its own first, so body holds JSON text as a string. When
        ' the urlrequest is serialized next, that text is escaped inside it; for example, a body
        ' of {"ua":{...}} appears in input as "{\"ua\":{...}}".
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinventoryadjustdtllist

        ' The doubled quote in the VB literal yields inventoryadjustdtls": (the property name as
        ' written in JSON text, with its closing quote and colon), which goes to SendRequest
        ' alongside input. If the reply text is the JSON literal null, DeserializeObject returns
        ' Nothing and the next line throws a NullReferenceException rather than returning an empty
        ' list.
        result = JsonConvert.DeserializeObject(Of dtoinventoryadjustdtllist)(SendRequest(input, "inventoryadjustdtls"":"))
        ' Callers get the list alone, not the wrapper object that carried it.
        Return result.inventoryadjustdtls
    End Function
#End Region
#Region "InventoryCounts"

    ''' <summary>
    ''' Queries inventory counts by passing the GalriVik.DataQuery through unchanged in dq. This
    ''' method does no filtering or paging of its own; the rows returned are whatever the reply's
    ''' inventorycounts property holds.
    ''' </summary>
    Public Overloads Function GetInventoryCounts(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoInventoryCount)
        Dim requestedservice As String = "/inventorycounts/GetInventoryCounts"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinventorycountlist

        ' Uses the same marker and wrapper as the by-Id and update calls for inventory counts, so
        ' a change to the reply's property name touches all three methods.
        result = JsonConvert.DeserializeObject(Of dtoinventorycountlist)(SendRequest(input, "inventorycounts"":"))
        Return result.inventorycounts
    End Function

    ''' <summary>
    ''' Fetches by a single Id using RequestwithDetails instead of Request, yet still returns a
    ''' List(Of dtoInventoryCount), because the reply is read through the same dtoinventorycountlist
    ''' wrapper as the query call. Because Id is Decimal, Newtonsoft writes an Id of 42 as 42.0 in
    ''' the body.
    ''' </summary>
    Public Overloads Function GetInventoryCountWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoInventoryCount)
        Dim requestedservice As String = "/inventorycounts/GetInventoryCountWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinventorycountlist

        result = JsonConvert.DeserializeObject(Of dtoinventorycountlist)(SendRequest(input, "inventorycounts"":"))
        Return result.inventorycounts
    End Function

    ''' <summary>
    ''' Posts the dto array as updatelist to /inventorycounts/UpdateInventoryCounts. The returned
    ''' list comes from the reply, not from the array passed in, so its contents and count may
    ''' differ from the input.
    ''' </summary>
    Public Overloads Function UpdateInventoryCounts(ByVal dto() As dtoInventoryCount, ByVal ua As UserAuth) As List(Of dtoInventoryCount)
        Dim requestedservice As String = "/inventorycounts/UpdateInventoryCounts"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinventorycountlist

        result = JsonConvert.DeserializeObject(Of dtoinventorycountlist)(SendRequest(input, "inventorycounts"":"))
        Return result.inventorycounts
    End Function
#End Region
#Region "InventoryCountDtls"

    ''' <summary>
    ''' Queries inventory count detail rows through /inventorycountdtls/GetInventoryCountDtls. An
    ''' empty list in the reply reaches the caller as it is.
    ''' </summary>
    Public Overloads Function GetInventoryCountDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoInventoryCountDtl)
        Dim requestedservice As String = "/inventorycountdtls/GetInventoryCountDtls"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinventorycountdtllist

        ' Deserialization targets dtoinventorycountdtllist, the wrapper shared by the three
        ' inventory count detail methods, with the marker inventorycountdtls": passed alongside.
        result = JsonConvert.DeserializeObject(Of dtoinventorycountdtllist)(SendRequest(input, "inventorycountdtls"":"))
        Return result.inventorycountdtls
    End Function

    ''' <summary>
    ''' By-Id counterpart for inventory count details. The Id travels in RequestwithDetails.Id, and
    ''' the reply comes back as a list whatever number of rows it holds.
    ''' </summary>
    Public Overloads Function GetInventoryCountDtlWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoInventoryCountDtl)
        Dim requestedservice As String = "/inventorycountdtls/GetInventoryCountDtlWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinventorycountdtllist

        result = JsonConvert.DeserializeObject(Of dtoinventorycountdtllist)(SendRequest(input, "inventorycountdtls"":"))
        Return result.inventorycountdtls
    End Function

    ''' <summary>
    ''' Update call for inventory count details. Its route differs from the two methods above only
    ''' in the final segment, and it reads the reply through the same wrapper and marker.
    ''' </summary>
    Public Overloads Function UpdateInventoryCountDtls(ByVal dto() As dtoInventoryCountDtl, ByVal ua As UserAuth) As List(Of dtoInventoryCountDtl)
        Dim requestedservice As String = "/inventorycountdtls/UpdateInventoryCountDtls"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinventorycountdtllist

        result = JsonConvert.DeserializeObject(Of dtoinventorycountdtllist)(SendRequest(input, "inventorycountdtls"":"))
        Return result.inventorycountdtls
    End Function
#End Region
#Region "RefAdjustStss"

    ''' <summary>
    ''' Queries the adjustment status reference rows at /refadjuststss/GetRefAdjustStss. The doubled
    ''' s in the names belongs to the plural form used in the route, the marker and the list
    ''' property alike.
    ''' </summary>
    Public Overloads Function GetRefAdjustStss(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoRefAdjustSts)
        Dim requestedservice As String = "/refadjuststss/GetRefAdjustStss"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefadjuststslist

        ' The marker refadjuststss": and the property read on the next line use the same spelling.
        result = JsonConvert.DeserializeObject(Of dtorefadjuststslist)(SendRequest(input, "refadjuststss"":"))
        Return result.refadjuststss
    End Function

    ''' <summary>
    ''' Fetches adjustment status reference rows for one Decimal Id, returning List(Of
    ''' dtoRefAdjustSts) rather than a single object.
    ''' </summary>
    Public Overloads Function GetRefAdjustStsWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefAdjustSts)
        Dim requestedservice As String = "/refadjuststss/GetRefAdjustStsWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefadjuststslist

        result = JsonConvert.DeserializeObject(Of dtorefadjuststslist)(SendRequest(input, "refadjuststss"":"))
        Return result.refadjuststss
    End Function

    ''' <summary>
    ''' Sends an array of dtoRefAdjustSts for update and returns the list from the reply's
    ''' refadjuststss property.
    ''' </summary>
    Public Overloads Function UpdateRefAdjustStss(ByVal dto() As dtoRefAdjustSts, ByVal ua As UserAuth) As List(Of dtoRefAdjustSts)
        Dim requestedservice As String = "/refadjuststss/UpdateRefAdjustStss"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefadjuststslist

        result = JsonConvert.DeserializeObject(Of dtorefadjuststslist)(SendRequest(input, "refadjuststss"":"))
        Return result.refadjuststss
    End Function
#End Region
#Region "RefCountStss"

    ''' <summary>
    ''' Queries the count status reference rows at /refcountstss/GetRefCountStss by forwarding the
    ''' GalriVik.DataQuery and UserAuth in a Request.
    ''' </summary>
    Public Overloads Function GetRefCountStss(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoRefCountSts)
        Dim requestedservice As String = "/refcountstss/GetRefCountStss"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefcountstslist

        result = JsonConvert.DeserializeObject(Of dtorefcountstslist)(SendRequest(input, "refcountstss"":"))
        Return result.refcountstss
    End Function

    ''' <summary>
    ''' By-Id fetch for count status reference rows. Only Id and ua are set on the
    ''' RequestwithDetails before it is serialized.
    ''' </summary>
    Public Overloads Function GetRefCountStsWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefCountSts)
        Dim requestedservice As String = "/refcountstss/GetRefCountStsWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefcountstslist

        ' Reads the reply into dtorefcountstslist; a reply that deserializes to Nothing makes the
        ' Return line throw.
        result = JsonConvert.DeserializeObject(Of dtorefcountstslist)(SendRequest(input, "refcountstss"":"))
        Return result.refcountstss
    End Function

    ''' <summary>
    ''' Update call for count status reference rows. The array is placed in updatelist unchanged and
    ''' the reply's list is returned.
    ''' </summary>
    Public Overloads Function UpdateRefCountStss(ByVal dto() As dtoRefCountSts, ByVal ua As UserAuth) As List(Of dtoRefCountSts)
        Dim requestedservice As String = "/refcountstss/UpdateRefCountStss"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefcountstslist

        result = JsonConvert.DeserializeObject(Of dtorefcountstslist)(SendRequest(input, "refcountstss"":"))
        Return result.refcountstss
    End Function
#End Region
#Region "RefAdjusts"

    ''' <summary>
    ''' Queries adjustment records at /refadjusts/GetRefAdjusts. Unlike the status tables above, the
    ''' plural here adds a single s to the entity name in the route, the marker and the property.
    ''' </summary>
    Public Overloads Function GetRefAdjusts(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoRefAdjust)
        Dim requestedservice As String = "/refadjusts/GetRefAdjusts"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefadjustlist

        result = JsonConvert.DeserializeObject(Of dtorefadjustlist)(SendRequest(input, "refadjusts"":"))
        Return result.refadjusts
    End Function

    ''' <summary>
    ''' Fetches adjustment records for one Id through /refadjusts/GetRefAdjustWithDetails, where the
    ''' route uses the singular entity name while the marker stays plural.
    ''' </summary>
    Public Overloads Function GetRefAdjustWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefAdjust)
        Dim requestedservice As String = "/refadjusts/GetRefAdjustWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefadjustlist

        result = JsonConvert.DeserializeObject(Of dtorefadjustlist)(SendRequest(input, "refadjusts"":"))
        Return result.refadjusts
    End Function

    ''' <summary>
    ''' Sends dtoRefAdjust rows in updatelist and returns the refadjusts list from the reply, which
    ''' may hold a different number of rows than were sent.
    ''' </summary>
    Public Overloads Function UpdateRefAdjusts(ByVal dto() As dtoRefAdjust, ByVal ua As UserAuth) As List(Of dtoRefAdjust)
        Dim requestedservice As String = "/refadjusts/UpdateRefAdjusts"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefadjustlist

        result = JsonConvert.DeserializeObject(Of dtorefadjustlist)(SendRequest(input, "refadjusts"":"))
        Return result.refadjusts
    End Function
#End Region
#Region "Invoices"

    ''' <summary>
    ''' Queries invoices by forwarding the GalriVik.DataQuery to /invoices/GetInvoices and returning
    ''' the reply's invoices list.
    ''' </summary>
    Public Overloads Function GetInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoInvoice)
        Dim requestedservice As String = "/invoices/GetInvoices"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinvoicelist

        ' The marker invoices": is also a suffix of the marker invoicedtls": used below, apart
        ' from the leading text; each method passes only its own marker.
        result = JsonConvert.DeserializeObject(Of dtoinvoicelist)(SendRequest(input, "invoices"":"))
        Return result.invoices
    End Function

    ''' <summary>
    ''' Fetches invoices for one Decimal Id through RequestwithDetails. The result is still a
    ''' List(Of dtoInvoice), read from the same dtoinvoicelist wrapper as the query call.
    ''' </summary>
    Public Overloads Function GetInvoiceWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoInvoice)
        Dim requestedservice As String = "/invoices/GetInvoiceWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinvoicelist

        result = JsonConvert.DeserializeObject(Of dtoinvoicelist)(SendRequest(input, "invoices"":"))
        Return result.invoices
    End Function

    ''' <summary>
    ''' Posts the dtoInvoice array as updatelist to /invoices/UpdateInvoices and returns whatever
    ''' list the reply's invoices property holds.
    ''' </summary>
    Public Overloads Function UpdateInvoices(ByVal dto() As dtoInvoice, ByVal ua As UserAuth) As List(Of dtoInvoice)
        Dim requestedservice As String = "/invoices/UpdateInvoices"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinvoicelist

        result = JsonConvert.DeserializeObject(Of dtoinvoicelist)(SendRequest(input, "invoices"":"))
        Return result.invoices
    End Function
#End Region
#Region "InvoiceDtls"

    ''' <summary>
    ''' Queries invoice detail rows at /invoicedtls/GetInvoiceDtls. Only dq and ua are set on the
    ''' Request.
    ''' </summary>
    Public Overloads Function GetInvoiceDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoInvoiceDtl)
        Dim requestedservice As String = "/invoicedtls/GetInvoiceDtls"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinvoicedtllist

        result = JsonConvert.DeserializeObject(Of dtoinvoicedtllist)(SendRequest(input, "invoicedtls"":"))
        Return result.invoicedtls
    End Function

    ''' <summary>
    ''' By-Id fetch for invoice detail rows. The Decimal Id is serialized with a decimal point, so 7
    ''' becomes 7.0 in the body.
    ''' </summary>
    Public Overloads Function GetInvoiceDtlWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoInvoiceDtl)
        Dim requestedservice As String = "/invoicedtls/GetInvoiceDtlWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinvoicedtllist

        ' Deserializes into dtoinvoicedtllist and passes the marker invoicedtls":, both shared
        ' with the other invoice detail calls.
        result = JsonConvert.DeserializeObject(Of dtoinvoicedtllist)(SendRequest(input, "invoicedtls"":"))
        Return result.invoicedtls
    End Function

    ''' <summary>
    ''' Update call for invoice detail rows. The dtoInvoiceDtl array is carried in updatelist and
    ''' the reply's list is returned in its place.
    ''' </summary>
    Public Overloads Function UpdateInvoiceDtls(ByVal dto() As dtoInvoiceDtl, ByVal ua As UserAuth) As List(Of dtoInvoiceDtl)
        Dim requestedservice As String = "/invoicedtls/UpdateInvoiceDtls"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoinvoicedtllist

        result = JsonConvert.DeserializeObject(Of dtoinvoicedtllist)(SendRequest(input, "invoicedtls"":"))
        Return result.invoicedtls
    End Function
#End Region
#Region "MfgOrderDtls"

    ''' <summary>
    ''' Queries manufacturing order detail rows at /mfgorderdtls/GetMfgOrderDtls with the
    ''' GalriVik.DataQuery passed through unchanged.
    ''' </summary>
    Public Overloads Function GetMfgOrderDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoMfgOrderDtl)
        Dim requestedservice As String = "/mfgorderdtls/GetMfgOrderDtls"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtomfgorderdtllist

        result = JsonConvert.DeserializeObject(Of dtomfgorderdtllist)(SendRequest(input, "mfgorderdtls"":"))
        Return result.mfgorderdtls
    End Function

    ''' <summary>
    ''' Fetches manufacturing order detail rows for one Id and returns them as List(Of
    ''' dtoMfgOrderDtl).
    ''' </summary>
    Public Overloads Function GetMfgOrderDtlWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoMfgOrderDtl)
        Dim requestedservice As String = "/mfgorderdtls/GetMfgOrderDtlWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtomfgorderdtllist

        result = JsonConvert.DeserializeObject(Of dtomfgorderdtllist)(SendRequest(input, "mfgorderdtls"":"))
        Return result.mfgorderdtls
    End Function

    ''' <summary>
    ''' Sends dtoMfgOrderDtl rows for update through /mfgorderdtls/UpdateMfgOrderDtls and returns
    ''' the mfgorderdtls list from the reply.
    ''' </summary>
    Public Overloads Function UpdateMfgOrderDtls(ByVal dto() As dtoMfgOrderDtl, ByVal ua As UserAuth) As List(Of dtoMfgOrderDtl)
        Dim requestedservice As String = "/mfgorderdtls/UpdateMfgOrderDtls"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtomfgorderdtllist

        result = JsonConvert.DeserializeObject(Of dtomfgorderdtllist)(SendRequest(input, "mfgorderdtls"":"))
        Return result.mfgorderdtls
    End Function
#End Region
#Region "MfgOrders"

    ''' <summary>
    ''' Queries manufacturing orders at /mfgorders/GetMfgOrders and returns the reply's mfgorders
    ''' list.
    ''' </summary>
    Public Overloads Function GetMfgOrders(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoMfgOrder)
        Dim requestedservice As String = "/mfgorders/GetMfgOrders"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtomfgorderlist

        ' The marker mfgorders": is the one the detail calls above use, minus the dtls part; each
        ' wrapper type is read only with its own marker.
        result = JsonConvert.DeserializeObject(Of dtomfgorderlist)(SendRequest(input, "mfgorders"":"))
        Return result.mfgorders
    End Function

    ''' <summary>
    ''' By-Id fetch for manufacturing orders using RequestwithDetails. The reply is read through
    ''' dtomfgorderlist, so it arrives as a list.
    ''' </summary>
    Public Overloads Function GetMfgOrderWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoMfgOrder)
        Dim requestedservice As String = "/mfgorders/GetMfgOrderWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtomfgorderlist

        result = JsonConvert.DeserializeObject(Of dtomfgorderlist)(SendRequest(input, "mfgorders"":"))
        Return result.mfgorders
    End Function

    ''' <summary>
    ''' Update call for manufacturing orders. The result comes from the reply rather than from the
    ''' dto array passed in.
    ''' </summary>
    Public Overloads Function UpdateMfgOrders(ByVal dto() As dtoMfgOrder, ByVal ua As UserAuth) As List(Of dtoMfgOrder)
        Dim requestedservice As String = "/mfgorders/UpdateMfgOrders"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtomfgorderlist

        result = JsonConvert.DeserializeObject(Of dtomfgorderlist)(SendRequest(input, "mfgorders"":"))
        Return result.mfgorders
    End Function
#End Region
#Region "RefMfgOrderStss"

    ''' <summary>
    ''' Queries the manufacturing order status reference rows at /refmfgorderstss/GetRefMfgOrderStss
    ''' by forwarding dq and ua.
    ''' </summary>
    Public Overloads Function GetRefMfgOrderStss(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoRefMfgOrderSts)
        Dim requestedservice As String = "/refmfgorderstss/GetRefMfgOrderStss"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefmfgorderstslist

        result = JsonConvert.DeserializeObject(Of dtorefmfgorderstslist)(SendRequest(input, "refmfgorderstss"":"))
        Return result.refmfgorderstss
    End Function

    ''' <summary>
    ''' Fetches manufacturing order status reference rows for one Decimal Id and returns them as a
    ''' list.
    ''' </summary>
    Public Overloads Function GetRefMfgOrderStsWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefMfgOrderSts)
        Dim requestedservice As String = "/refmfgorderstss/GetRefMfgOrderStsWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefmfgorderstslist

        result = JsonConvert.DeserializeObject(Of dtorefmfgorderstslist)(SendRequest(input, "refmfgorderstss"":"))
        Return result.refmfgorderstss
    End Function

    ''' <summary>
    ''' Posts dtoRefMfgOrderSts rows as updatelist and returns the refmfgorderstss list from the
    ''' reply.
    ''' </summary>
    Public Overloads Function UpdateRefMfgOrderStss(ByVal dto() As dtoRefMfgOrderSts, ByVal ua As UserAuth) As List(Of dtoRefMfgOrderSts)
        Dim requestedservice As String = "/refmfgorderstss/UpdateRefMfgOrderStss"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefmfgorderstslist

        result = JsonConvert.DeserializeObject(Of dtorefmfgorderstslist)(SendRequest(input, "refmfgorderstss"":"))
        Return result.refmfgorderstss
    End Function
#End Region
#Region "RefInvoiceStss"

    ''' <summary>
    ''' Queries the invoice status reference rows at /refinvoicestss/GetRefInvoiceStss, following
    ''' the same Request and urlrequest nesting as every query call here.
    ''' </summary>
    Public Overloads Function GetRefInvoiceStss(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoRefInvoiceSts)
        Dim requestedservice As String = "/refinvoicestss/GetRefInvoiceStss"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefinvoicestslist

        ' Deserializes the reply into dtorefinvoicestslist using the marker refinvoicestss":, the
        ' same spelling as the property read next.
        result = JsonConvert.DeserializeObject(Of dtorefinvoicestslist)(SendRequest(input, "refinvoicestss"":"))
        Return result.refinvoicestss
    End Function

    ''' <summary>
    ''' By-Id fetch for invoice status reference rows. Only Id and ua are set before the
    ''' RequestwithDetails is serialized into body.
    ''' </summary>
    Public Overloads Function GetRefInvoiceStsWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefInvoiceSts)
        Dim requestedservice As String = "/refinvoicestss/GetRefInvoiceStsWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefinvoicestslist

        result = JsonConvert.DeserializeObject(Of dtorefinvoicestslist)(SendRequest(input, "refinvoicestss"":"))
        Return result.refinvoicestss
    End Function

    ''' <summary>
    ''' Update call for invoice status reference rows. The dtoRefInvoiceSts array goes in updatelist
    ''' and the reply's list comes back.
    ''' </summary>
    Public Overloads Function UpdateRefInvoiceStss(ByVal dto() As dtoRefInvoiceSts, ByVal ua As UserAuth) As List(Of dtoRefInvoiceSts)
        Dim requestedservice As String = "/refinvoicestss/UpdateRefInvoiceStss"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtorefinvoicestslist

        result = JsonConvert.DeserializeObject(Of dtorefinvoicestslist)(SendRequest(input, "refinvoicestss"":"))
        Return result.refinvoicestss
    End Function
#End Region
#Region "ItemCosts"

    ''' <summary>
    ''' Queries item cost rows at /itemcosts/GetItemCosts and returns the itemcosts list of the
    ''' dtoitemcostlist wrapper.
    ''' </summary>
    Public Overloads Function GetItemCosts(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoItemCost)
        Dim requestedservice As String = "/itemcosts/GetItemCosts"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoitemcostlist

        result = JsonConvert.DeserializeObject(Of dtoitemcostlist)(SendRequest(input, "itemcosts"":"))
        Return result.itemcosts
    End Function

    ''' <summary>
    ''' Fetches item cost rows for one Id and returns them as a List(Of dtoItemCost), not as a
    ''' single record.
    ''' </summary>
    Public Overloads Function GetItemCostWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoItemCost)
        Dim requestedservice As String = "/itemcosts/GetItemCostWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoitemcostlist

        ' A reply that deserializes to Nothing makes the Return line below throw, as in every
        ' other method here.
        result = JsonConvert.DeserializeObject(Of dtoitemcostlist)(SendRequest(input, "itemcosts"":"))
        Return result.itemcosts
    End Function

    ''' <summary>
    ''' Sends dtoItemCost rows for update and returns the list the reply carries, which may differ
    ''' from the array sent.
    ''' </summary>
    Public Overloads Function UpdateItemCosts(ByVal dto() As dtoItemCost, ByVal ua As UserAuth) As List(Of dtoItemCost)
        Dim requestedservice As String = "/itemcosts/UpdateItemCosts"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtoitemcostlist

        result = JsonConvert.DeserializeObject(Of dtoitemcostlist)(SendRequest(input, "itemcosts"":"))
        Return result.itemcosts
    End Function
#End Region
#Region "MinMaxs"

    ''' <summary>
    ''' Queries min/max rows at /minmaxs/GetMinMaxs. The plural is formed by adding s, so the route,
    ''' marker and property all read minmaxs.
    ''' </summary>
    Public Overloads Function GetMinMaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoMinMax)
        Dim requestedservice As String = "/minmaxs/GetMinMaxs"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtominmaxlist

        result = JsonConvert.DeserializeObject(Of dtominmaxlist)(SendRequest(input, "minmaxs"":"))
        Return result.minmaxs
    End Function

    ''' <summary>
    ''' By-Id fetch for min/max rows through RequestwithDetails. A Decimal Id such as 3 is written
    ''' as 3.0 in the body.
    ''' </summary>
    Public Overloads Function GetMinMaxWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoMinMax)
        Dim requestedservice As String = "/minmaxs/GetMinMaxWithDetails"
        Dim r As New RequestwithDetails
        r.Id = Id
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtominmaxlist

        result = JsonConvert.DeserializeObject(Of dtominmaxlist)(SendRequest(input, "minmaxs"":"))
        Return result.minmaxs
    End Function

    ''' <summary>
    ''' Update call for min/max rows. The dtoMinMax array travels in updatelist and the minmaxs list
    ''' from the reply is returned.
    ''' </summary>
    Public Overloads Function UpdateMinMaxs(ByVal dto() As dtoMinMax, ByVal ua As UserAuth) As List(Of dtoMinMax)
        Dim requestedservice As String = "/minmaxs/UpdateMinMaxs"
        Dim r As New Request
        r.updatelist = dto
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtominmaxlist

        result = JsonConvert.DeserializeObject(Of dtominmaxlist)(SendRequest(input, "minmaxs"":"))
        Return result.minmaxs
    End Function
#End Region
#Region "VendorInvoices"

    ''' <summary>
    ''' Queries vendor invoices at /vendorinvoices/GetVendorInvoices. This is the only vendor
    ''' invoice call in this class section; no by-Id or update method sits beside it.
    ''' </summary>
    Public Overloads Function GetVendorInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As UserAuth) As List(Of dtoVendorInvoice)
        Dim requestedservice As String = "/vendorinvoices/GetVendorInvoices"
        Dim r As New Request
        r.dq = dq
        r.ua = ua
        Dim u As New urlrequest
        u.url = requestedservice
        u.body = JsonConvert.SerializeObject(r)
        Dim input As String = JsonConvert.SerializeObject(u)
        'Caching is not implemented for this api
        Dim result As dtovendorinvoicelist

        ' The marker vendorinvoices": and the wrapper property vendorinvoices use the same name,
        ' as they do in every method in this section.
        result = JsonConvert.DeserializeObject(Of dtovendorinvoicelist)(SendRequest(input, "vendorinvoices"":"))
        Return result.vendorinvoices
    End Function
#End Region
End Class
