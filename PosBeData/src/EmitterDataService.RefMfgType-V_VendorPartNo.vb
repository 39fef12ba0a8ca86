' Wraps remote service calls as typed methods, one trio per record type: a filtered list query
' sending a DataQuery, a lookup by Decimal Id, and a batch update sending an array of DTOs. Each
' method puts its arguments and the caller's UserAuth into a request object, serializes that to
' JSON, stores the JSON as the body string of a urlrequest, serializes that envelope again and
' hands it to SendRequest with a key marker. The reply text is parsed into a list wrapper whose
' matching property is returned. Only GetRefMfgTypes checks the reply for Nothing before parsing.
' The methods share no state and need no call order.
Imports PosCommon
Imports GalriVik
Imports Newtonsoft.Json
Imports Emitter

Partial Public Class EmitterDataService

    ''' <summary>
    ''' Returns whatever list the service sends back under refmfgtypes for the filter in dq, so the
    ''' contents and order of the rows come from the service, not from this method.
    ''' </summary>
    Public Function GetRefMfgTypes(dq As DataQuery, ua As UserAuth) As List(Of dtoRefMfgType)
        ' Request carries the filter in dq and the credentials in ua here; the update methods
        ' reuse the same type but fill updatelist instead and leave dq unset.
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        ' The payload is serialized twice. First v becomes a JSON string, then that string is
        ' stored as body and the envelope is serialized. The body therefore travels as one escaped
        ' string value, with its inner quotes written as \", not as a nested object. The url is
        ' always "/" plus the collection name, "/" and the method name, here
        ' "/refmfgtypes/GetRefMfgTypes".
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refmfgtypes/GetRefMfgTypes", .body = JsonConvert.SerializeObject(v)})
        ' The second argument is the collection key as it appears in JSON text: the property name
        ' followed by its closing quote and a colon, so the Visual Basic literal "refmfgtypes"":"
        ' yields refmfgtypes": with no leading quote. It matches the wrapper property read below.
        Dim sresp As String = SendRequest(sreq, "refmfgtypes"":")
        ' rv starts as a new wrapper so that a Nothing reply still leaves an object for the Return
        ' to read; what refmfgtypes holds in that case depends on how the wrapper initializes
        ' itself.
        Dim rv As New dtorefmfgtypelist
        ' Only a non-Nothing reply is parsed; if it is Nothing, the freshly created wrapper from
        ' the previous line is returned as is.
        If sresp IsNot Nothing Then
            rv = JsonConvert.DeserializeObject(Of dtorefmfgtypelist)(sresp)
        End If
        ' After a successful parse this is the list from the reply's refmfgtypes property, made of
        ' new objects built by the deserializer.
        Return rv.refmfgtypes
    End Function

    ''' <summary>
    ''' Looks up by one Decimal Id yet returns a List, so callers take the record from the list; for
    ''' example, Id 5 is sent as RequestwithDetails with Id = 5, and the caller reads item 0 of the
    ''' result if the service returned one.
    ''' </summary>
    Public Function GetRefMfgTypeWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefMfgType)
        ' RequestwithDetails carries only the Id and the credentials; no DataQuery is sent, so no
        ' extra filter can be applied through this method.
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refmfgtypes/GetRefMfgTypeWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refmfgtypes"":")
        ' The reply goes to DeserializeObject without a Nothing check, and Newtonsoft.Json throws
        ' ArgumentNullException for a Nothing string, so failures here reach the caller as
        ' exceptions.
        Dim rv As dtorefmfgtypelist = JsonConvert.DeserializeObject(Of dtorefmfgtypelist)(sresp)
        Return rv.refmfgtypes
    End Function

    ''' <summary>
    ''' Sends every DTO in dto in one request and returns the list read back under refmfgtypes. The
    ''' returned items are new objects built from the reply, not the instances passed in, so callers
    ''' that need server-assigned values must use the result.
    ''' </summary>
    Public Function UpdateRefMfgTypes(dto() As dtoRefMfgType, ua As UserAuth) As List(Of dtoRefMfgType)
        Dim v As New Request
        ' The array is assigned without any check, so an empty array or Nothing is passed on to
        ' the service as given.
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refmfgtypes/UpdateRefMfgTypes", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refmfgtypes"":")
        ' Same parse-and-return step as the query: the wrapper type and its refmfgtypes property
        ' must match the key named in the SendRequest call above.
        Dim rv As dtorefmfgtypelist = JsonConvert.DeserializeObject(Of dtorefmfgtypelist)(sresp)
        Return rv.refmfgtypes
    End Function

    ''' <summary>
    ''' Query for the v_mfg_lovs collection. Route segment, key marker and wrapper property all use
    ''' the name v_mfg_lovs, and the property must match the key in the reply JSON for
    ''' Newtonsoft.Json to fill it.
    ''' </summary>
    Public Function GetV_Mfg_Lovs(dq As DataQuery, ua As UserAuth) As List(Of dtoV_Mfg_Lov)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_mfg_lovs/GetV_Mfg_Lovs", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "v_mfg_lovs"":")
        Dim rv As dtov_mfg_lovlist = JsonConvert.DeserializeObject(Of dtov_mfg_lovlist)(sresp)
        Return rv.v_mfg_lovs
    End Function

    ''' <summary>
    ''' Id lookup against the /v_mfg_lovs route; the result is again a list, even for one Id.
    ''' </summary>
    Public Function GetV_Mfg_LovWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Mfg_Lov)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_mfg_lovs/GetV_Mfg_LovWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "v_mfg_lovs"":")
        Dim rv As dtov_mfg_lovlist = JsonConvert.DeserializeObject(Of dtov_mfg_lovlist)(sresp)
        Return rv.v_mfg_lovs
    End Function

    ''' <summary>
    ''' Batch update for v_mfg_lovs: dto goes out as updatelist, and the reply is read back from the
    ''' v_mfg_lovs property.
    ''' </summary>
    Public Function UpdateV_Mfg_Lovs(dto() As dtoV_Mfg_Lov, ua As UserAuth) As List(Of dtoV_Mfg_Lov)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_mfg_lovs/UpdateV_Mfg_Lovs", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "v_mfg_lovs"":")
        Dim rv As dtov_mfg_lovlist = JsonConvert.DeserializeObject(Of dtov_mfg_lovlist)(sresp)
        Return rv.v_mfg_lovs
    End Function

    ''' <summary>
    ''' Query for reference ticket types. The method name keeps its capitals in the url,
    ''' "/reftickettypes/GetRefTicketTypes", while the collection segment and the key are all lower
    ''' case.
    ''' </summary>
    Public Function GetRefTicketTypes(dq As DataQuery, ua As UserAuth) As List(Of dtoRefTicketType)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/reftickettypes/GetRefTicketTypes", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "reftickettypes"":")
        Dim rv As dtoreftickettypelist = JsonConvert.DeserializeObject(Of dtoreftickettypelist)(sresp)
        Return rv.reftickettypes
    End Function

    ''' <summary>
    ''' Id lookup for reftickettypes, built like the other WithDetails calls around a
    ''' RequestwithDetails.
    ''' </summary>
    Public Function GetRefTicketTypeWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefTicketType)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/reftickettypes/GetRefTicketTypeWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "reftickettypes"":")
        Dim rv As dtoreftickettypelist = JsonConvert.DeserializeObject(Of dtoreftickettypelist)(sresp)
        Return rv.reftickettypes
    End Function

    ''' <summary>
    ''' Batch update for reftickettypes; the returned list comes from the reply, not from dto.
    ''' </summary>
    Public Function UpdateRefTicketTypes(dto() As dtoRefTicketType, ua As UserAuth) As List(Of dtoRefTicketType)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/reftickettypes/UpdateRefTicketTypes", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "reftickettypes"":")
        Dim rv As dtoreftickettypelist = JsonConvert.DeserializeObject(Of dtoreftickettypelist)(sresp)
        Return rv.reftickettypes
    End Function

    ''' <summary>
    ''' Query for refpromotypes, following the same double-serialized request and key-marker pattern
    ''' as the methods above.
    ''' </summary>
    Public Function GetRefPromoTypes(dq As DataQuery, ua As UserAuth) As List(Of dtoRefPromoType)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refpromotypes/GetRefPromoTypes", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refpromotypes"":")
        Dim rv As dtorefpromotypelist = JsonConvert.DeserializeObject(Of dtorefpromotypelist)(sresp)
        Return rv.refpromotypes
    End Function

    ''' <summary>
    ''' Id lookup for refpromotypes; callers read the record from the returned list.
    ''' </summary>
    Public Function GetRefPromoTypeWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefPromoType)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refpromotypes/GetRefPromoTypeWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refpromotypes"":")
        Dim rv As dtorefpromotypelist = JsonConvert.DeserializeObject(Of dtorefpromotypelist)(sresp)
        Return rv.refpromotypes
    End Function

    ''' <summary>
    ''' Batch update for refpromotypes, sending the whole array in a single request.
    ''' </summary>
    Public Function UpdateRefPromoTypes(dto() As dtoRefPromoType, ua As UserAuth) As List(Of dtoRefPromoType)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refpromotypes/UpdateRefPromoTypes", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refpromotypes"":")
        Dim rv As dtorefpromotypelist = JsonConvert.DeserializeObject(Of dtorefpromotypelist)(sresp)
        Return rv.refpromotypes
    End Function

    ''' <summary>
    ''' Query for the v_itemlocators collection, whose name keeps the v_ prefix in the route, the
    ''' marker and the wrapper property alike.
    ''' </summary>
    Public Function GetV_ItemLocators(dq As DataQuery, ua As UserAuth) As List(Of dtoV_ItemLocator)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_itemlocators/GetV_ItemLocators", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "v_itemlocators"":")
        Dim rv As dtov_itemlocatorlist = JsonConvert.DeserializeObject(Of dtov_itemlocatorlist)(sresp)
        Return rv.v_itemlocators
    End Function

    ''' <summary>
    ''' Id lookup for v_itemlocators by Decimal Id.
    ''' </summary>
    Public Function GetV_ItemLocatorWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_ItemLocator)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_itemlocators/GetV_ItemLocatorWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "v_itemlocators"":")
        Dim rv As dtov_itemlocatorlist = JsonConvert.DeserializeObject(Of dtov_itemlocatorlist)(sresp)
        Return rv.v_itemlocators
    End Function

    ''' <summary>
    ''' Batch update for v_itemlocators; the reply list is read from the v_itemlocators property.
    ''' </summary>
    Public Function UpdateV_ItemLocators(dto() As dtoV_ItemLocator, ua As UserAuth) As List(Of dtoV_ItemLocator)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_itemlocators/UpdateV_ItemLocators", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "v_itemlocators"":")
        Dim rv As dtov_itemlocatorlist = JsonConvert.DeserializeObject(Of dtov_itemlocatorlist)(sresp)
        Return rv.v_itemlocators
    End Function

    ''' <summary>
    ''' Query for purchase order headers under the purchaseorders collection.
    ''' </summary>
    Public Function GetPurchaseOrders(dq As DataQuery, ua As UserAuth) As List(Of dtoPurchaseOrder)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/purchaseorders/GetPurchaseOrders", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "purchaseorders"":")
        Dim rv As dtopurchaseorderlist = JsonConvert.DeserializeObject(Of dtopurchaseorderlist)(sresp)
        Return rv.purchaseorders
    End Function

    ''' <summary>
    ''' Id lookup for one purchase order; detail lines come through a separate route,
    ''' purchaseorderdtls, and nothing in this method fetches them.
    ''' </summary>
    Public Function GetPurchaseOrderWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoPurchaseOrder)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/purchaseorders/GetPurchaseOrderWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "purchaseorders"":")
        Dim rv As dtopurchaseorderlist = JsonConvert.DeserializeObject(Of dtopurchaseorderlist)(sresp)
        Return rv.purchaseorders
    End Function

    ''' <summary>
    ''' Batch update for purchase order headers only; detail lines are updated through
    ''' UpdatePurchaseOrderDtls with its own request.
    ''' </summary>
    Public Function UpdatePurchaseOrders(dto() As dtoPurchaseOrder, ua As UserAuth) As List(Of dtoPurchaseOrder)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/purchaseorders/UpdatePurchaseOrders", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "purchaseorders"":")
        Dim rv As dtopurchaseorderlist = JsonConvert.DeserializeObject(Of dtopurchaseorderlist)(sresp)
        Return rv.purchaseorders
    End Function

    ''' <summary>
    ''' Query for purchase order detail lines. Linking lines to a header can only be expressed
    ''' through the DataQuery passed in dq, since no header Id is sent separately.
    ''' </summary>
    Public Function GetPurchaseOrderDtls(dq As DataQuery, ua As UserAuth) As List(Of dtoPurchaseOrderDtl)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/purchaseorderdtls/GetPurchaseOrderDtls", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "purchaseorderdtls"":")
        Dim rv As dtopurchaseorderdtllist = JsonConvert.DeserializeObject(Of dtopurchaseorderdtllist)(sresp)
        Return rv.purchaseorderdtls
    End Function

    ''' <summary>
    ''' Id lookup for purchaseorderdtls; the Id goes to the detail route,
    ''' "/purchaseorderdtls/GetPurchaseOrderDtlWithDetails", not to the header route.
    ''' </summary>
    Public Function GetPurchaseOrderDtlWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoPurchaseOrderDtl)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/purchaseorderdtls/GetPurchaseOrderDtlWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "purchaseorderdtls"":")
        Dim rv As dtopurchaseorderdtllist = JsonConvert.DeserializeObject(Of dtopurchaseorderdtllist)(sresp)
        Return rv.purchaseorderdtls
    End Function

    ''' <summary>
    ''' Batch update for detail lines; headers and lines go out in separate requests, so the call
    ''' order between the two update methods is left to the caller.
    ''' </summary>
    Public Function UpdatePurchaseOrderDtls(dto() As dtoPurchaseOrderDtl, ua As UserAuth) As List(Of dtoPurchaseOrderDtl)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/purchaseorderdtls/UpdatePurchaseOrderDtls", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "purchaseorderdtls"":")
        Dim rv As dtopurchaseorderdtllist = JsonConvert.DeserializeObject(Of dtopurchaseorderdtllist)(sresp)
        Return rv.purchaseorderdtls
    End Function

    ''' <summary>
    ''' Query for refterms, read back from the refterms property of dtoreftermlist.
    ''' </summary>
    Public Function GetRefTerms(dq As DataQuery, ua As UserAuth) As List(Of dtoRefTerm)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refterms/GetRefTerms", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refterms"":")
        Dim rv As dtoreftermlist = JsonConvert.DeserializeObject(Of dtoreftermlist)(sresp)
        Return rv.refterms
    End Function

    ''' <summary>
    ''' Id lookup for refterms.
    ''' </summary>
    Public Function GetRefTermWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefTerm)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refterms/GetRefTermWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refterms"":")
        Dim rv As dtoreftermlist = JsonConvert.DeserializeObject(Of dtoreftermlist)(sresp)
        Return rv.refterms
    End Function

    ''' <summary>
    ''' Batch update for refterms.
    ''' </summary>
    Public Function UpdateRefTerms(dto() As dtoRefTerm, ua As UserAuth) As List(Of dtoRefTerm)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refterms/UpdateRefTerms", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refterms"":")
        Dim rv As dtoreftermlist = JsonConvert.DeserializeObject(Of dtoreftermlist)(sresp)
        Return rv.refterms
    End Function

    ''' <summary>
    ''' The collection name is the type name RefPOSts plus s, so the route, the marker and the
    ''' wrapper property all read refpostss with a double s; a change to one spelling must be made
    ''' to all three, or the reply property will not be filled.
    ''' </summary>
    Public Function GetRefPOStss(dq As DataQuery, ua As UserAuth) As List(Of dtoRefPOSts)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refpostss/GetRefPOStss", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refpostss"":")
        Dim rv As dtorefpostslist = JsonConvert.DeserializeObject(Of dtorefpostslist)(sresp)
        Return rv.refpostss
    End Function

    ''' <summary>
    ''' Id lookup on the refpostss route; here the method name keeps the single s,
    ''' GetRefPOStsWithDetails.
    ''' </summary>
    Public Function GetRefPOStsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefPOSts)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refpostss/GetRefPOStsWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refpostss"":")
        Dim rv As dtorefpostslist = JsonConvert.DeserializeObject(Of dtorefpostslist)(sresp)
        Return rv.refpostss
    End Function

    ''' <summary>
    ''' Batch update for refpostss; the reply list is read from rv.refpostss.
    ''' </summary>
    Public Function UpdateRefPOStss(dto() As dtoRefPOSts, ua As UserAuth) As List(Of dtoRefPOSts)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refpostss/UpdateRefPOStss", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refpostss"":")
        Dim rv As dtorefpostslist = JsonConvert.DeserializeObject(Of dtorefpostslist)(sresp)
        Return rv.refpostss
    End Function

    ''' <summary>
    ''' Query for refshiptypes.
    ''' </summary>
    Public Function GetRefShipTypes(dq As DataQuery, ua As UserAuth) As List(Of dtoRefShipType)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refshiptypes/GetRefShipTypes", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refshiptypes"":")
        Dim rv As dtorefshiptypelist = JsonConvert.DeserializeObject(Of dtorefshiptypelist)(sresp)
        Return rv.refshiptypes
    End Function

    ''' <summary>
    ''' Id lookup for refshiptypes.
    ''' </summary>
    Public Function GetRefShipTypeWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefShipType)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refshiptypes/GetRefShipTypeWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refshiptypes"":")
        Dim rv As dtorefshiptypelist = JsonConvert.DeserializeObject(Of dtorefshiptypelist)(sresp)
        Return rv.refshiptypes
    End Function

    ''' <summary>
    ''' Batch update for refshiptypes.
    ''' </summary>
    Public Function UpdateRefShipTypes(dto() As dtoRefShipType, ua As UserAuth) As List(Of dtoRefShipType)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refshiptypes/UpdateRefShipTypes", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "refshiptypes"":")
        Dim rv As dtorefshiptypelist = JsonConvert.DeserializeObject(Of dtorefshiptypelist)(sresp)
        Return rv.refshiptypes
    End Function

    ''' <summary>
    ''' Query for vendor value lists. The method name spells LOV in capitals, but the route segment,
    ''' the marker and the property are all lower case, v_vendor_lovs.
    ''' </summary>
    Public Function GetV_Vendor_LOVs(dq As DataQuery, ua As UserAuth) As List(Of dtoV_Vendor_LOV)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_vendor_lovs/GetV_Vendor_LOVs", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "v_vendor_lovs"":")
        Dim rv As dtov_vendor_lovlist = JsonConvert.DeserializeObject(Of dtov_vendor_lovlist)(sresp)
        Return rv.v_vendor_lovs
    End Function

    ''' <summary>
    ''' Id lookup for v_vendor_lovs.
    ''' </summary>
    Public Function GetV_Vendor_LOVWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Vendor_LOV)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_vendor_lovs/GetV_Vendor_LOVWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "v_vendor_lovs"":")
        Dim rv As dtov_vendor_lovlist = JsonConvert.DeserializeObject(Of dtov_vendor_lovlist)(sresp)
        Return rv.v_vendor_lovs
    End Function

    ''' <summary>
    ''' Batch update for v_vendor_lovs, returning the list the service sends back.
    ''' </summary>
    Public Function UpdateV_Vendor_LOVs(dto() As dtoV_Vendor_LOV, ua As UserAuth) As List(Of dtoV_Vendor_LOV)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_vendor_lovs/UpdateV_Vendor_LOVs", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "v_vendor_lovs"":")
        Dim rv As dtov_vendor_lovlist = JsonConvert.DeserializeObject(Of dtov_vendor_lovlist)(sresp)
        Return rv.v_vendor_lovs
    End Function

    ''' <summary>
    ''' Query for vendorpartnos. This is a different route, key and wrapper from v_vendorpartnos
    ''' further down, so the two cannot be swapped even though their names differ only by the v_
    ''' prefix.
    ''' </summary>
    Public Function GetVendorPartNos(dq As DataQuery, ua As UserAuth) As List(Of dtoVendorPartNo)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/vendorpartnos/GetVendorPartNos", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "vendorpartnos"":")
        Dim rv As dtovendorpartnolist = JsonConvert.DeserializeObject(Of dtovendorpartnolist)(sresp)
        Return rv.vendorpartnos
    End Function

    ''' <summary>
    ''' Id lookup for vendorpartnos.
    ''' </summary>
    Public Function GetVendorPartNoWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoVendorPartNo)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/vendorpartnos/GetVendorPartNoWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "vendorpartnos"":")
        Dim rv As dtovendorpartnolist = JsonConvert.DeserializeObject(Of dtovendorpartnolist)(sresp)
        Return rv.vendorpartnos
    End Function

    ''' <summary>
    ''' Batch update for vendorpartnos; it writes through the vendorpartnos route, not the
    ''' v_vendorpartnos route.
    ''' </summary>
    Public Function UpdateVendorPartNos(dto() As dtoVendorPartNo, ua As UserAuth) As List(Of dtoVendorPartNo)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/vendorpartnos/UpdateVendorPartNos", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "vendorpartnos"":")
        Dim rv As dtovendorpartnolist = JsonConvert.DeserializeObject(Of dtovendorpartnolist)(sresp)
        Return rv.vendorpartnos
    End Function

    ''' <summary>
    ''' Query for itemlookups, returning the itemlookups property of the parsed wrapper.
    ''' </summary>
    Public Function GetItemLookups(dq As DataQuery, ua As UserAuth) As List(Of dtoItemLookup)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/itemlookups/GetItemLookups", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "itemlookups"":")
        Dim rv As dtoitemlookuplist = JsonConvert.DeserializeObject(Of dtoitemlookuplist)(sresp)
        Return rv.itemlookups
    End Function

    ''' <summary>
    ''' Id lookup for itemlookups.
    ''' </summary>
    Public Function GetItemLookupWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoItemLookup)
        Dim v As New RequestwithDetails
        v.Id = Id
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/itemlookups/GetItemLookupWithDetails", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "itemlookups"":")
        Dim rv As dtoitemlookuplist = JsonConvert.DeserializeObject(Of dtoitemlookuplist)(sresp)
        Return rv.itemlookups
    End Function

    ''' <summary>
    ''' Batch update for itemlookups.
    ''' </summary>
    Public Function UpdateItemLookups(dto() As dtoItemLookup, ua As UserAuth) As List(Of dtoItemLookup)
        Dim v As New Request
        v.updatelist = dto
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/itemlookups/UpdateItemLookups", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "itemlookups"":")
        Dim rv As dtoitemlookuplist = JsonConvert.DeserializeObject(Of dtoitemlookuplist)(sresp)
        Return rv.itemlookups
    End Function

    ''' <summary>
    ''' Filtered query on the v_vendorpartnos route, returning dtoV_VendorPartNo rows. The marker
    ''' "v_vendorpartnos"":" and the property v_vendorpartnos must match each other, and both differ
    ''' from the vendorpartnos key used by GetVendorPartNos.
    ''' </summary>
    Public Function GetV_VendorPartNos(dq As DataQuery, ua As UserAuth) As List(Of dtoV_VendorPartNo)
        Dim v As New Request
        v.dq = dq
        v.ua = ua
        Dim sreq As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_vendorpartnos/GetV_VendorPartNos", .body = JsonConvert.SerializeObject(v)})
        Dim sresp As String = SendRequest(sreq, "v_vendorpartnos"":")
        Dim rv As dtov_vendorpartnolist = JsonConvert.DeserializeObject(Of dtov_vendorpartnolist)(sresp)
        Return rv.v_vendorpartnos
    End Function

End Class
