' Wraps calls to a remote service for fourteen record collections. Each collection except the
' first gets a list read by DataQuery, a read by Decimal Id, and a batch update; the first gets
' only the update. Every method puts its input and the caller's UserAuth into a Request or
' RequestwithDetails and serializes that to JSON. It places that text as the body of a urlrequest
' whose url is "/collection/MethodName", then serializes the envelope as well. SendRequest gets
' that JSON plus a marker naming the collection's reply key, and the reply is deserialized into
' the matching list wrapper, whose same-named property is returned.
Imports PosCommon 'this includes all dtos

Imports System.ServiceModel
Imports Newtonsoft.Json
Imports Emitter

Imports System.Net.Http
Imports System.Net.Http.Headers

Imports PosBeData.BaseDataService
Imports GalriVik

Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports StoreLiveWebXChange


Partial Public Class EmitterDataService

    ''' <summary>
    ''' Sends the given rows in one call to /v_invoiceitemtagss/UpdateV_InvoiceItemTagss and returns
    ''' the v_invoiceitemtagss list read from the reply. It is the only method here for this
    ''' collection, with no read counterpart.
    ''' </summary>
    Public Function UpdateV_InvoiceItemTagss(ByVal dto As dtoV_InvoiceItemTags() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_InvoiceItemTags)

        ' Only updatelist and ua are set, so dq stays at whatever default Request gives it.
        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        ' The Request is turned into JSON text before the envelope exists. When r is serialized on
        ' the next line, Newtonsoft writes body as an escaped string such as
        ' "{\"updatelist\":...}" rather than a nested object, so the receiving side has to parse
        ' it a second time.
        Dim r As New urlrequest With { _
            .url = "/v_invoiceitemtagss/UpdateV_InvoiceItemTagss",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        ' Formatting.None keeps both layers compact, with no indentation or line breaks in either.
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' ChrW(34) is the double quote, so the marker is the text v_invoiceitemtagss": which is
        ' the collection key as it is written in JSON, closed by quote and colon. It equals the
        ' property name read two lines below, and each method pairs its marker with its wrapper
        ' this way.
        Dim jres As String = SendRequest(jsonreq, "v_invoiceitemtagss"+ChrW(34) + ":")
        ' DeserializeObject throws ArgumentNullException if jres is Nothing. If the reply is the
        ' JSON literal null, jo is Nothing and the next line throws NullReferenceException. If the
        ' key is missing, Newtonsoft leaves the property at the wrapper type's own default.
        Dim jo As dtoV_InvoiceItemTagsList = JsonConvert.DeserializeObject(Of dtoV_InvoiceItemTagsList)(jres)
        Return jo.v_invoiceitemtagss
    End Function

    ''' <summary>
    ''' Reads v_customerpymts rows for the given DataQuery. The query travels unchanged inside
    ''' Request.dq, and the rows come back under the v_customerpymts key.
    ''' </summary>
    Public Function GetV_CustomerPymts(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_CustomerPymt)

        ' Request is the same type the update methods use. Here only dq and ua are filled, so
        ' updatelist keeps its default.
        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_customerpymts/GetV_CustomerPymts",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' All three v_customerpymts methods pass this same marker and parse dtoV_CustomerPymtList,
        ' so the list read, the id read and the update expect one reply shape.
        Dim jres As String = SendRequest(jsonreq, "v_customerpymts"+ChrW(34) + ":")
        Dim jo As dtoV_CustomerPymtList = JsonConvert.DeserializeObject(Of dtoV_CustomerPymtList)(jres)
        Return jo.v_customerpymts
    End Function

    ''' <summary>
    ''' Asks for a single Id, yet returns a List, so the caller takes its row from that list. An
    ''' unknown Id gives whatever the service sends back, which may be an empty list.
    ''' </summary>
    Public Function GetV_CustomerPymtWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_CustomerPymt)

        ' RequestwithDetails is used only by the WithDetails methods. Only Id and ua are set on
        ' it.
        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        ' The url's first segment is the lowercase collection name and the second repeats this
        ' method's name, e.g. /v_customerpymts/GetV_CustomerPymtWithDetails.
        Dim r As New urlrequest With { _
            .url = "/v_customerpymts/GetV_CustomerPymtWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "v_customerpymts"+ChrW(34) + ":")
        Dim jo As dtoV_CustomerPymtList = JsonConvert.DeserializeObject(Of dtoV_CustomerPymtList)(jres)
        Return jo.v_customerpymts
    End Function

    ''' <summary>
    ''' Sends the whole array in one request. The returned list is built fresh from the reply, so it
    ''' is a different set of objects from the dto array passed in.
    ''' </summary>
    Public Function UpdateV_CustomerPymts(ByVal dto As dtoV_CustomerPymt() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_CustomerPymt)

        ' An empty array still produces a request, with updatelist serialized as [], and a Nothing
        ' array is written as null.
        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_customerpymts/UpdateV_CustomerPymts",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "v_customerpymts"+ChrW(34) + ":")
        Dim jo As dtoV_CustomerPymtList = JsonConvert.DeserializeObject(Of dtoV_CustomerPymtList)(jres)
        Return jo.v_customerpymts
    End Function

    ''' <summary>
    ''' Reads appointment rows for the given DataQuery from /appointments/GetAppointments. It
    ''' follows the same two-layer envelope as the methods above.
    ''' </summary>
    Public Function GetAppointments(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoAppointment)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/appointments/GetAppointments",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' Here the marker is appointments": with no v_ prefix, since the key follows the
        ' collection name exactly as written in the url.
        Dim jres As String = SendRequest(jsonreq, "appointments"+ChrW(34) + ":")
        ' Parsed into dtoAppointmentList, whose appointments property must match the marker key
        ' for the rows to be filled.
        Dim jo As dtoAppointmentList = JsonConvert.DeserializeObject(Of dtoAppointmentList)(jres)
        Return jo.appointments
    End Function

    ''' <summary>
    ''' Single-Id read for appointments. If Id is 7, the inner body carries Id 7 with ua, and the
    ''' url is /appointments/GetAppointmentWithDetails.
    ''' </summary>
    Public Function GetAppointmentWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoAppointment)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/appointments/GetAppointmentWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "appointments"+ChrW(34) + ":")
        Dim jo As dtoAppointmentList = JsonConvert.DeserializeObject(Of dtoAppointmentList)(jres)
        Return jo.appointments
    End Function

    ''' <summary>
    ''' Batch update for appointments. The reply is parsed the same way as the two reads, so it too
    ''' must carry an appointments key.
    ''' </summary>
    Public Function UpdateAppointments(ByVal dto As dtoAppointment() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoAppointment)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/appointments/UpdateAppointments",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "appointments"+ChrW(34) + ":")
        Dim jo As dtoAppointmentList = JsonConvert.DeserializeObject(Of dtoAppointmentList)(jres)
        Return jo.appointments
    End Function

    ''' <summary>
    ''' Reads v_pymtdtls rows for the given DataQuery. The dq object is serialized as it stands, so
    ''' whatever members it exposes reach the service unchanged.
    ''' </summary>
    Public Function GetV_PymtDtls(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_PymtDtl)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_pymtdtls/GetV_PymtDtls",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' Marker v_pymtdtls": is shared by all three v_pymtdtls methods.
        Dim jres As String = SendRequest(jsonreq, "v_pymtdtls"+ChrW(34) + ":")
        Dim jo As dtoV_PymtDtlList = JsonConvert.DeserializeObject(Of dtoV_PymtDtlList)(jres)
        Return jo.v_pymtdtls
    End Function

    ''' <summary>
    ''' Single-Id read for v_pymtdtls. The Id is a Decimal, not an Integer, and is serialized as a
    ''' JSON number inside the inner body string.
    ''' </summary>
    Public Function GetV_PymtDtlWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_PymtDtl)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_pymtdtls/GetV_PymtDtlWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "v_pymtdtls"+ChrW(34) + ":")
        Dim jo As dtoV_PymtDtlList = JsonConvert.DeserializeObject(Of dtoV_PymtDtlList)(jres)
        Return jo.v_pymtdtls
    End Function

    ''' <summary>
    ''' Batch update for v_pymtdtls. Any failure inside SendRequest or deserialization propagates to
    ''' the caller, since no method here catches exceptions.
    ''' </summary>
    Public Function UpdateV_PymtDtls(ByVal dto As dtoV_PymtDtl() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_PymtDtl)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_pymtdtls/UpdateV_PymtDtls",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "v_pymtdtls"+ChrW(34) + ":")
        Dim jo As dtoV_PymtDtlList = JsonConvert.DeserializeObject(Of dtoV_PymtDtlList)(jres)
        Return jo.v_pymtdtls
    End Function

    ''' <summary>
    ''' Reads appointmentresources rows for the given DataQuery from
    ''' /appointmentresources/GetAppointmentResources.
    ''' </summary>
    Public Function GetAppointmentResources(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoAppointmentResource)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/appointmentresources/GetAppointmentResources",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' The marker and the wrapper property are both appointmentresources, all lowercase, while
        ' the method segment of the url keeps mixed case.
        Dim jres As String = SendRequest(jsonreq, "appointmentresources"+ChrW(34) + ":")
        Dim jo As dtoAppointmentResourceList = JsonConvert.DeserializeObject(Of dtoAppointmentResourceList)(jres)
        Return jo.appointmentresources
    End Function

    ''' <summary>
    ''' Single-Id read for appointmentresources. It builds a RequestwithDetails, so nothing from a
    ''' DataQuery is sent.
    ''' </summary>
    Public Function GetAppointmentResourceWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoAppointmentResource)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/appointmentresources/GetAppointmentResourceWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "appointmentresources"+ChrW(34) + ":")
        Dim jo As dtoAppointmentResourceList = JsonConvert.DeserializeObject(Of dtoAppointmentResourceList)(jres)
        Return jo.appointmentresources
    End Function

    ''' <summary>
    ''' Batch update for appointmentresources. The rows go in updatelist, and the reply is read back
    ''' as dtoAppointmentResourceList.
    ''' </summary>
    Public Function UpdateAppointmentResources(ByVal dto As dtoAppointmentResource() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoAppointmentResource)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/appointmentresources/UpdateAppointmentResources",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "appointmentresources"+ChrW(34) + ":")
        Dim jo As dtoAppointmentResourceList = JsonConvert.DeserializeObject(Of dtoAppointmentResourceList)(jres)
        Return jo.appointmentresources
    End Function

    ''' <summary>
    ''' Reads v_productions rows for the given DataQuery. The method is stateless apart from the
    ''' shared SendRequest call, and both of its arguments go into the request.
    ''' </summary>
    Public Function GetV_Productions(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_Production)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_productions/GetV_Productions",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' The marker is v_productions": and the parsed property is v_productions; changing one
        ' without the other breaks the pairing.
        Dim jres As String = SendRequest(jsonreq, "v_productions"+ChrW(34) + ":")
        Dim jo As dtoV_ProductionList = JsonConvert.DeserializeObject(Of dtoV_ProductionList)(jres)
        Return jo.v_productions
    End Function

    ''' <summary>
    ''' Single-Id read for v_productions, returning a list rather than one object, like every
    ''' WithDetails method here.
    ''' </summary>
    Public Function GetV_ProductionWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_Production)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_productions/GetV_ProductionWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "v_productions"+ChrW(34) + ":")
        Dim jo As dtoV_ProductionList = JsonConvert.DeserializeObject(Of dtoV_ProductionList)(jres)
        Return jo.v_productions
    End Function

    ''' <summary>
    ''' Batch update for v_productions, posted to /v_productions/UpdateV_Productions with the array
    ''' in updatelist.
    ''' </summary>
    Public Function UpdateV_Productions(ByVal dto As dtoV_Production() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_Production)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_productions/UpdateV_Productions",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "v_productions"+ChrW(34) + ":")
        Dim jo As dtoV_ProductionList = JsonConvert.DeserializeObject(Of dtoV_ProductionList)(jres)
        Return jo.v_productions
    End Function

    ''' <summary>
    ''' Reads v_unpaidinvoices rows for the given DataQuery. The inner body holds dq and ua, and the
    ''' outer envelope holds url and body.
    ''' </summary>
    Public Function GetV_UnpaidInvoices(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_UnpaidInvoice)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_unpaidinvoices/GetV_UnpaidInvoices",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' Marker v_unpaidinvoices": is the same for the read, the id read and the update of this
        ' collection.
        Dim jres As String = SendRequest(jsonreq, "v_unpaidinvoices"+ChrW(34) + ":")
        Dim jo As dtoV_UnpaidInvoiceList = JsonConvert.DeserializeObject(Of dtoV_UnpaidInvoiceList)(jres)
        Return jo.v_unpaidinvoices
    End Function

    ''' <summary>
    ''' Single-Id read for v_unpaidinvoices via /v_unpaidinvoices/GetV_UnpaidInvoiceWithDetails.
    ''' </summary>
    Public Function GetV_UnpaidInvoiceWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_UnpaidInvoice)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_unpaidinvoices/GetV_UnpaidInvoiceWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "v_unpaidinvoices"+ChrW(34) + ":")
        Dim jo As dtoV_UnpaidInvoiceList = JsonConvert.DeserializeObject(Of dtoV_UnpaidInvoiceList)(jres)
        Return jo.v_unpaidinvoices
    End Function

    ''' <summary>
    ''' Batch update for v_unpaidinvoices. An update method exists for this collection just as for
    ''' the others, and it uses the same Request and updatelist path.
    ''' </summary>
    Public Function UpdateV_UnpaidInvoices(ByVal dto As dtoV_UnpaidInvoice() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_UnpaidInvoice)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_unpaidinvoices/UpdateV_UnpaidInvoices",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "v_unpaidinvoices"+ChrW(34) + ":")
        Dim jo As dtoV_UnpaidInvoiceList = JsonConvert.DeserializeObject(Of dtoV_UnpaidInvoiceList)(jres)
        Return jo.v_unpaidinvoices
    End Function

    ''' <summary>
    ''' Reads v_customerlookups rows for the given DataQuery. The reply must hold a
    ''' v_customerlookups key for any rows to come back.
    ''' </summary>
    Public Function GetV_CustomerLookups(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_CustomerLookup)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_customerlookups/GetV_CustomerLookups",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' Marker v_customerlookups": matches dtoV_CustomerLookupList.v_customerlookups.
        Dim jres As String = SendRequest(jsonreq, "v_customerlookups"+ChrW(34) + ":")
        Dim jo As dtoV_CustomerLookupList = JsonConvert.DeserializeObject(Of dtoV_CustomerLookupList)(jres)
        Return jo.v_customerlookups
    End Function

    ''' <summary>
    ''' Single-Id read for v_customerlookups. The Id goes in RequestwithDetails.Id and nowhere in
    ''' the url, which stays fixed for every Id.
    ''' </summary>
    Public Function GetV_CustomerLookupWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_CustomerLookup)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_customerlookups/GetV_CustomerLookupWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "v_customerlookups"+ChrW(34) + ":")
        Dim jo As dtoV_CustomerLookupList = JsonConvert.DeserializeObject(Of dtoV_CustomerLookupList)(jres)
        Return jo.v_customerlookups
    End Function

    ''' <summary>
    ''' Batch update for v_customerlookups. The return value comes only from the reply text, never
    ''' from the passed array.
    ''' </summary>
    Public Function UpdateV_CustomerLookups(ByVal dto As dtoV_CustomerLookup() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_CustomerLookup)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_customerlookups/UpdateV_CustomerLookups",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "v_customerlookups"+ChrW(34) + ":")
        Dim jo As dtoV_CustomerLookupList = JsonConvert.DeserializeObject(Of dtoV_CustomerLookupList)(jres)
        Return jo.v_customerlookups
    End Function

    ''' <summary>
    ''' Reads v_qbemployees rows for the given DataQuery from /v_qbemployees/GetV_QBEmployees.
    ''' </summary>
    Public Function GetV_QBEmployees(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_QBEmployee)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_qbemployees/GetV_QBEmployees",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' In the marker, the collection name is lowercase even though the method name spells QB in
        ' capitals, giving v_qbemployees": exactly as the wrapper property is named.
        Dim jres As String = SendRequest(jsonreq, "v_qbemployees"+ChrW(34) + ":")
        Dim jo As dtoV_QBEmployeeList = JsonConvert.DeserializeObject(Of dtoV_QBEmployeeList)(jres)
        Return jo.v_qbemployees
    End Function

    ''' <summary>
    ''' Single-Id read for v_qbemployees. If the reply key is missing, the result depends on
    ''' dtoV_QBEmployeeList's default for that property.
    ''' </summary>
    Public Function GetV_QBEmployeeWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_QBEmployee)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_qbemployees/GetV_QBEmployeeWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "v_qbemployees"+ChrW(34) + ":")
        Dim jo As dtoV_QBEmployeeList = JsonConvert.DeserializeObject(Of dtoV_QBEmployeeList)(jres)
        Return jo.v_qbemployees
    End Function

    ''' <summary>
    ''' Batch update for v_qbemployees. It is sent as one Request with updatelist and ua, so the dto
    ''' array is serialized in full into the inner body string.
    ''' </summary>
    Public Function UpdateV_QBEmployees(ByVal dto As dtoV_QBEmployee() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_QBEmployee)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_qbemployees/UpdateV_QBEmployees",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "v_qbemployees"+ChrW(34) + ":")
        Dim jo As dtoV_QBEmployeeList = JsonConvert.DeserializeObject(Of dtoV_QBEmployeeList)(jres)
        Return jo.v_qbemployees
    End Function

    ''' <summary>
    ''' Reads v_itemminmaxs rows for the given DataQuery. The plural s is appended to the whole
    ''' name, giving v_itemminmaxs in url, marker and property alike.
    ''' </summary>
    Public Function GetV_ItemMinMaxs(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_ItemMinMax)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_itemminmaxs/GetV_ItemMinMaxs",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' Marker v_itemminmaxs": pairs with dtoV_ItemMinMaxList.v_itemminmaxs.
        Dim jres As String = SendRequest(jsonreq, "v_itemminmaxs"+ChrW(34) + ":")
        Dim jo As dtoV_ItemMinMaxList = JsonConvert.DeserializeObject(Of dtoV_ItemMinMaxList)(jres)
        Return jo.v_itemminmaxs
    End Function

    ''' <summary>
    ''' Single-Id read for v_itemminmaxs via /v_itemminmaxs/GetV_ItemMinMaxWithDetails.
    ''' </summary>
    Public Function GetV_ItemMinMaxWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_ItemMinMax)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_itemminmaxs/GetV_ItemMinMaxWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "v_itemminmaxs"+ChrW(34) + ":")
        Dim jo As dtoV_ItemMinMaxList = JsonConvert.DeserializeObject(Of dtoV_ItemMinMaxList)(jres)
        Return jo.v_itemminmaxs
    End Function

    ''' <summary>
    ''' Batch update for v_itemminmaxs. The request is built the same way as the list read, but
    ''' updatelist carries the rows instead of dq.
    ''' </summary>
    Public Function UpdateV_ItemMinMaxs(ByVal dto As dtoV_ItemMinMax() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_ItemMinMax)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_itemminmaxs/UpdateV_ItemMinMaxs",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "v_itemminmaxs"+ChrW(34) + ":")
        Dim jo As dtoV_ItemMinMaxList = JsonConvert.DeserializeObject(Of dtoV_ItemMinMaxList)(jres)
        Return jo.v_itemminmaxs
    End Function

    ''' <summary>
    ''' Reads reportparams rows for the given DataQuery from /reportparams/GetReportParams.
    ''' </summary>
    Public Function GetReportParams(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoReportParam)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/reportparams/GetReportParams",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' Marker reportparams": is shared by the three reportparams methods, which all parse
        ' dtoReportParamList.
        Dim jres As String = SendRequest(jsonreq, "reportparams"+ChrW(34) + ":")
        Dim jo As dtoReportParamList = JsonConvert.DeserializeObject(Of dtoReportParamList)(jres)
        Return jo.reportparams
    End Function

    ''' <summary>
    ''' Single-Id read for reportparams. It returns jo.reportparams, so a Nothing jo throws here as
    ''' in every method.
    ''' </summary>
    Public Function GetReportParamWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoReportParam)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/reportparams/GetReportParamWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "reportparams"+ChrW(34) + ":")
        Dim jo As dtoReportParamList = JsonConvert.DeserializeObject(Of dtoReportParamList)(jres)
        Return jo.reportparams
    End Function

    ''' <summary>
    ''' Batch update for reportparams. The array is sent once, and the same key is expected back in
    ''' the reply.
    ''' </summary>
    Public Function UpdateReportParams(ByVal dto As dtoReportParam() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoReportParam)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/reportparams/UpdateReportParams",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "reportparams"+ChrW(34) + ":")
        Dim jo As dtoReportParamList = JsonConvert.DeserializeObject(Of dtoReportParamList)(jres)
        Return jo.reportparams
    End Function

    ''' <summary>
    ''' Reads refpunchtypes rows for the given DataQuery from /refpunchtypes/GetRefPunchTypes.
    ''' </summary>
    Public Function GetRefPunchTypes(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoRefPunchType)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/refpunchtypes/GetRefPunchTypes",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' The marker refpunchtypes": matches the wrapper property refpunchtypes read next.
        Dim jres As String = SendRequest(jsonreq, "refpunchtypes"+ChrW(34) + ":")
        Dim jo As dtoRefPunchTypeList = JsonConvert.DeserializeObject(Of dtoRefPunchTypeList)(jres)
        Return jo.refpunchtypes
    End Function

    ''' <summary>
    ''' Single-Id read for refpunchtypes. Id and ua are the only values set on the
    ''' RequestwithDetails.
    ''' </summary>
    Public Function GetRefPunchTypeWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoRefPunchType)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/refpunchtypes/GetRefPunchTypeWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "refpunchtypes"+ChrW(34) + ":")
        Dim jo As dtoRefPunchTypeList = JsonConvert.DeserializeObject(Of dtoRefPunchTypeList)(jres)
        Return jo.refpunchtypes
    End Function

    ''' <summary>
    ''' Batch update for refpunchtypes, posted to /refpunchtypes/UpdateRefPunchTypes.
    ''' </summary>
    Public Function UpdateRefPunchTypes(ByVal dto As dtoRefPunchType() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoRefPunchType)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/refpunchtypes/UpdateRefPunchTypes",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "refpunchtypes"+ChrW(34) + ":")
        Dim jo As dtoRefPunchTypeList = JsonConvert.DeserializeObject(Of dtoRefPunchTypeList)(jres)
        Return jo.refpunchtypes
    End Function

    ''' <summary>
    ''' Reads v_partslists rows for the given DataQuery. The wrapper type is named
    ''' dtoV_PartsListList because the list suffix follows the row type name.
    ''' </summary>
    Public Function GetV_PartsLists(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_PartsList)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_partslists/GetV_PartsLists",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' Marker v_partslists": and property v_partslists keep the same spelling as the url
        ' segment.
        Dim jres As String = SendRequest(jsonreq, "v_partslists"+ChrW(34) + ":")
        Dim jo As dtoV_PartsListList = JsonConvert.DeserializeObject(Of dtoV_PartsListList)(jres)
        Return jo.v_partslists
    End Function

    ''' <summary>
    ''' Single-Id read for v_partslists via /v_partslists/GetV_PartsListWithDetails.
    ''' </summary>
    Public Function GetV_PartsListWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_PartsList)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_partslists/GetV_PartsListWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "v_partslists"+ChrW(34) + ":")
        Dim jo As dtoV_PartsListList = JsonConvert.DeserializeObject(Of dtoV_PartsListList)(jres)
        Return jo.v_partslists
    End Function

    ''' <summary>
    ''' Batch update for v_partslists. The rows go in updatelist, and the reply is read into
    ''' dtoV_PartsListList.
    ''' </summary>
    Public Function UpdateV_PartsLists(ByVal dto As dtoV_PartsList() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoV_PartsList)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/v_partslists/UpdateV_PartsLists",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        Dim jres As String = SendRequest(jsonreq, "v_partslists"+ChrW(34) + ":")
        Dim jo As dtoV_PartsListList = JsonConvert.DeserializeObject(Of dtoV_PartsListList)(jres)
        Return jo.v_partslists
    End Function

    ''' <summary>
    ''' Reads refarchivedbs rows for the given DataQuery from /refarchivedbs/GetRefArchiveDBs. The
    ''' DB capitals in the name become lowercase in url segment, marker and property.
    ''' </summary>
    Public Function GetRefArchiveDBs(ByVal dq As DataQuery _
        , ByVal ua As UserAuth _
    ) As List(Of dtoRefArchiveDB)

        Dim d As New Request
        d.dq = dq
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/refarchivedbs/GetRefArchiveDBs",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' Marker refarchivedbs": matches dtoRefArchiveDBList.refarchivedbs.
        Dim jres As String = SendRequest(jsonreq, "refarchivedbs"+ChrW(34) + ":")
        Dim jo As dtoRefArchiveDBList = JsonConvert.DeserializeObject(Of dtoRefArchiveDBList)(jres)
        Return jo.refarchivedbs
    End Function

    ''' <summary>
    ''' Single-Id read for refarchivedbs. The result is a list even when one record is asked for.
    ''' </summary>
    Public Function GetRefArchiveDBWithDetails(ByVal Id As Decimal _
        , ByVal ua As UserAuth _
    ) As List(Of dtoRefArchiveDB)

        Dim d As New RequestwithDetails
        d.Id = Id
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/refarchivedbs/GetRefArchiveDBWithDetails",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)

        Dim jres As String = SendRequest(jsonreq, "refarchivedbs"+ChrW(34) + ":")
        Dim jo As dtoRefArchiveDBList = JsonConvert.DeserializeObject(Of dtoRefArchiveDBList)(jres)
        Return jo.refarchivedbs
    End Function

    ''' <summary>
    ''' Batch update for refarchivedbs. It is the last collection in the class and follows the same
    ''' build, send and parse order as every other update.
    ''' </summary>
    Public Function UpdateRefArchiveDBs(ByVal dto As dtoRefArchiveDB() _
        , ByVal ua As UserAuth _
    ) As List(Of dtoRefArchiveDB)

        Dim d As New Request
        d.updatelist = dto
        d.ua = ua

        Dim r As New urlrequest With { _
            .url = "/refarchivedbs/UpdateRefArchiveDBs",
            .body = JsonConvert.SerializeObject(d, Formatting.None)
        }
        Dim jsonreq As String = JsonConvert.SerializeObject(r, Formatting.None)


        ' This is the same marker as both refarchivedbs reads, so all three expect the reply in
        ' one shape.
        Dim jres As String = SendRequest(jsonreq, "refarchivedbs"+ChrW(34) + ":")
        Dim jo As dtoRefArchiveDBList = JsonConvert.DeserializeObject(Of dtoRefArchiveDBList)(jres)
        Return jo.refarchivedbs
    End Function


End Class
