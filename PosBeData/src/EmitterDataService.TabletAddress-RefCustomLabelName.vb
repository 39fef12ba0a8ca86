' Client calls for several back-end record kinds, all built the same way. A Request or
' RequestwithDetails carrying the caller's UserAuth, plus a DataQuery, an Id or an array of
' records, is serialized to JSON and stored as the body of a urlrequest with a fixed path. That
' wrapper is serialized again and handed to SendRequest. The reply text is deserialized into a
' per-kind list wrapper, and that wrapper's list property is returned. The methods here hold only
' local variables and need no call order, but within each kind the path segment, the reply key and
' the wrapper's property name are written as separate literals and must agree.
Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class EmitterDataService

#Region "tabletaddress" '--------------------------------------------------------------------------------------------------

    'GetTabletAddressWithDetails. 
    Public Function GetTabletAddressWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoTabletAddress)
        ' Fetches by Id with details. Id and ua go into a RequestwithDetails instead of a Request,
        ' so the server gets an Id rather than a DataQuery. The result is still a list, so a
        ' caller wanting one record should check Count before reading the first element.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletaddresss/GetTabletAddressWithDetails"
        ' The request is serialized first and kept as a string, so when ur is serialized on the
        ' next line the body becomes an escaped JSON string inside the outer JSON, roughly
        ' {"url":"/tabletaddresss/GetTabletAddressWithDetails","body":"{\"Id\":5,...}"}, rather
        ' than a nested object.
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        ' The second argument to SendRequest is the reply key followed by a quote and a colon,
        ' i.e. the text tabletaddresss": as it appears in JSON. The same name is the property read
        ' on the next line, so keep the two in step when renaming either.
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletaddresslist)(SendRequest(req, "tabletaddresss"":"))
        ' If DeserializeObject yields Nothing, this line throws NullReferenceException. If the
        ' reply has no tabletaddresss key, the value returned is whatever the wrapper's property
        ' holds when no value is read for it.
        Return dtos.tabletaddresss
    End Function

    'UpdateTabletAddress. 
    Public Function UpdateTabletAddresss(dto() As dtoTabletAddress, ua As UserAuth) As List(Of dtoTabletAddress)

        'send and receive tabletaddresss dto
        Dim ro As New Request
        ' updatelist takes the whole dto array. Nothing here rejects an empty or Nothing array, so
        ' either is serialized and sent as it is.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletaddresss/UpdateTabletAddresss"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        ' The list returned is the server's reply under tabletaddresss, not the array passed in,
        ' so callers should read any server-side changes from this result rather than from their
        ' own array.
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletaddresslist)(SendRequest(req, "tabletaddresss"":"))
        Return dtos.tabletaddresss

    End Function

#End Region

#Region "tabletwarehouse" '--------------------------------------------------------------------------------------------------

    'GetTabletWarehouses. 
    Public Function GetTabletWarehouses(dq As DataQuery, ua As UserAuth) As List(Of dtoTabletWarehouse)
        ' The local is named Request like its type, so inside this method Request means the local
        ' instance. It carries the DataQuery dq and ua, and updatelist is not assigned.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletwarehouses/GetTabletWarehouses"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        ' The reply key tabletwarehouses is also the path segment on the url line and the wrapper
        ' property returned below. All three are separate literals.
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletwarehouselist)(SendRequest(req, "tabletwarehouses"":"))
        Return dtos.tabletwarehouses
    End Function

    'GetTabletWarehouseWithDetails. 
    Public Function GetTabletWarehouseWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoTabletWarehouse)
        ' Id is serialized as a JSON number without any local range or existence check. What comes
        ' back for an Id with no record is decided by the server, and this code returns whatever
        ' list it gets.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletwarehouses/GetTabletWarehouseWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletwarehouselist)(SendRequest(req, "tabletwarehouses"":"))
        Return dtos.tabletwarehouses
    End Function

    'UpdateTabletWarehouse. 
    Public Function UpdateTabletWarehouses(dto() As dtoTabletWarehouse, ua As UserAuth) As List(Of dtoTabletWarehouse)

        'send and receive tabletwarehouses dto
        Dim ro As New Request
        ' Update shape: only updatelist and ua are set, while the query methods set dq instead.
        ' The one Request type serves both reads and writes depending on which member is filled.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletwarehouses/UpdateTabletWarehouses"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletwarehouselist)(SendRequest(req, "tabletwarehouses"":"))
        Return dtos.tabletwarehouses

    End Function

#End Region

#Region "refnutritionfacts" '--------------------------------------------------------------------------------------------------

    'GetRefNutritionFactss. 
    Public Function GetRefNutritionFactss(dq As DataQuery, ua As UserAuth) As List(Of dtoRefNutritionFacts)
        ' Each kind's three calls differ only in request type and path: a list query here, a by-Id
        ' read and a batch update. All three deserialize into dtorefnutritionfactslist and read
        ' refnutritionfactss, so a change to that wrapper affects all of them.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/refnutritionfactss/GetRefNutritionFactss"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        ' Worked example of the marker literal: in VB a doubled quote stands for one quote, so
        ' "refnutritionfactss"":" is the 20-character string refnutritionfactss": (18 letters,
        ' then a quote and a colon).
        Dim dtos = JsonConvert.DeserializeObject(Of dtorefnutritionfactslist)(SendRequest(req, "refnutritionfactss"":"))
        Return dtos.refnutritionfactss
    End Function

    'GetRefNutritionFactsWithDetails. 
    Public Function GetRefNutritionFactsWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefNutritionFacts)
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/refnutritionfactss/GetRefNutritionFactsWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        ' Json.NET maps reply keys to dtorefnutritionfactslist members, and under default settings
        ' keys with no matching member are ignored. So only refnutritionfactss matters to the
        ' value returned.
        Dim dtos = JsonConvert.DeserializeObject(Of dtorefnutritionfactslist)(SendRequest(req, "refnutritionfactss"":"))
        Return dtos.refnutritionfactss
    End Function

    'UpdateRefNutritionFacts. 
    Public Function UpdateRefNutritionFactss(dto() As dtoRefNutritionFacts, ua As UserAuth) As List(Of dtoRefNutritionFacts)

        'send and receive refnutritionfactss dto
        Dim ro As New Request
        ' The parameter is an array, not a List, so a caller holding a List(Of
        ' dtoRefNutritionFacts) must pass its ToArray() result.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/refnutritionfactss/UpdateRefNutritionFactss"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtorefnutritionfactslist)(SendRequest(req, "refnutritionfactss"":"))
        Return dtos.refnutritionfactss

    End Function

#End Region

#Region "v_nutritionfact" '--------------------------------------------------------------------------------------------------

    'GetV_NutritionFacts. 
    Public Function GetV_NutritionFacts(dq As DataQuery, ua As UserAuth) As List(Of dtoV_NutritionFact)
        ' dq is only serialized here and never inspected, so what its contents mean is settled
        ' wherever the body is read. A Nothing dq is passed on without a local check.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_nutritionfacts/GetV_NutritionFacts"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        ' Any reply that is not valid JSON makes DeserializeObject throw before the list is read.
        ' No method in this class part catches exceptions, so errors from SendRequest or
        ' JsonConvert reach the caller.
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_nutritionfactlist)(SendRequest(req, "v_nutritionfacts"":"))
        Return dtos.v_nutritionfacts
    End Function

    'GetV_NutritionFactWithDetails. 
    Public Function GetV_NutritionFactWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_NutritionFact)
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_nutritionfacts/GetV_NutritionFactWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        ' The by-Id reply uses the same key and wrapper as the list query, so both return the same
        ' record type, dtoV_NutritionFact.
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_nutritionfactlist)(SendRequest(req, "v_nutritionfacts"":"))
        Return dtos.v_nutritionfacts
    End Function

    'UpdateV_NutritionFact. 
    Public Function UpdateV_NutritionFacts(dto() As dtoV_NutritionFact, ua As UserAuth) As List(Of dtoV_NutritionFact)

        'send and receive v_nutritionfacts dto
        Dim ro As New Request
        ' The path /v_nutritionfacts/UpdateV_NutritionFacts is a literal, so if the server route
        ' is renamed it has to be changed here by hand, like the reply key below.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_nutritionfacts/UpdateV_NutritionFacts"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_nutritionfactlist)(SendRequest(req, "v_nutritionfacts"":"))
        Return dtos.v_nutritionfacts

    End Function

#End Region

#Region "v_tabletitemtotal" '--------------------------------------------------------------------------------------------------

    'GetV_TabletItemTotals. 
    Public Function GetV_TabletItemTotals(dq As DataQuery, ua As UserAuth) As List(Of dtoV_TabletItemTotal)
        ' The outer urlrequest holds only url and body. ua travels inside the inner body, so it is
        ' escaped twice over along with dq.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_tabletitemtotals/GetV_TabletItemTotals"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_tabletitemtotallist)(SendRequest(req, "v_tabletitemtotals"":"))
        Return dtos.v_tabletitemtotals
    End Function

    'GetV_TabletItemTotalWithDetails. 
    Public Function GetV_TabletItemTotalWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_TabletItemTotal)
        ' By-Id reads pass no DataQuery, so nothing from a DataQuery reaches the server. Only Id
        ' and ua are sent.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_tabletitemtotals/GetV_TabletItemTotalWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_tabletitemtotallist)(SendRequest(req, "v_tabletitemtotals"":"))
        Return dtos.v_tabletitemtotals
    End Function

    'UpdateV_TabletItemTotal. 
    Public Function UpdateV_TabletItemTotals(dto() As dtoV_TabletItemTotal, ua As UserAuth) As List(Of dtoV_TabletItemTotal)

        'send and receive v_tabletitemtotals dto
        Dim ro As New Request
        ' For a batch of, say, 3 records, one updatelist array carries all three in a single round
        ' trip. This code does not compare the reply length with the number of records sent.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_tabletitemtotals/UpdateV_TabletItemTotals"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_tabletitemtotallist)(SendRequest(req, "v_tabletitemtotals"":"))
        Return dtos.v_tabletitemtotals

    End Function

#End Region

#Region "vendorcatalognutritionfacts" '--------------------------------------------------------------------------------------------------

    'GetVendorCatalogNutritionFacts. 
    Public Function GetVendorCatalogNutritionFacts(dq As DataQuery, ua As UserAuth) As List(Of dtoVendorCatalogNutritionFact)
        ' For this kind the path segment, reply key and wrapper property are all
        ' vendorcatalognutritionfacts, while the wrapper type name
        ' dtovendorcatalognutritionfactlist drops the final s. Match each name exactly when
        ' editing.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/vendorcatalognutritionfacts/GetVendorCatalogNutritionFacts"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtovendorcatalognutritionfactlist)(SendRequest(req, "vendorcatalognutritionfacts"":"))
        Return dtos.vendorcatalognutritionfacts
    End Function

    'GetVendorCatalogNutritionFactWithDetails. 
    Public Function GetVendorCatalogNutritionFactWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoVendorCatalogNutritionFact)
        ' Id is Decimal in every by-Id method here. A caller passing an Integer gets a widening
        ' conversion, e.g. 7 becomes 7D.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/vendorcatalognutritionfacts/GetVendorCatalogNutritionFactWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtovendorcatalognutritionfactlist)(SendRequest(req, "vendorcatalognutritionfacts"":"))
        Return dtos.vendorcatalognutritionfacts
    End Function

    'UpdateVendorCatalogNutritionFacts. 
    Public Function UpdateVendorCatalogNutritionFacts(dto() As dtoVendorCatalogNutritionFact, ua As UserAuth) As List(Of dtoVendorCatalogNutritionFact)

        'send and receive vendorcatalognutritionfacts dto
        Dim ro As New Request
        ' Records are sent in the order they appear in dto. Any ordering of the reply comes from
        ' the server, not from this method.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/vendorcatalognutritionfacts/UpdateVendorCatalogNutritionFacts"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtovendorcatalognutritionfactlist)(SendRequest(req, "vendorcatalognutritionfacts"":"))
        Return dtos.vendorcatalognutritionfacts

    End Function

#End Region

#Region "itemimages" '--------------------------------------------------------------------------------------------------

    'GetItemImages. 
    Public Function GetItemImages(dq As DataQuery, ua As UserAuth) As List(Of dtoItemImage)
        ' The body is built with two serializations per call: the Request first, then the
        ' urlrequest holding it as text. Only the outer JSON string is passed on to SendRequest.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/itemimages/GetItemImages"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtoitemimagelist)(SendRequest(req, "itemimages"":"))
        Return dtos.itemimages
    End Function

    'GetItemImageWithDetails. 
    Public Function GetItemImageWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoItemImage)
        ' The result of a by-Id call can hold zero, one or several dtoItemImage entries, because
        ' the return type is a list and no count is enforced here.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/itemimages/GetItemImageWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtoitemimagelist)(SendRequest(req, "itemimages"":"))
        Return dtos.itemimages
    End Function

    'UpdateItemImage. 
    Public Function UpdateItemImages(dto() As dtoItemImage, ua As UserAuth) As List(Of dtoItemImage)

        'send and receive itemimages dto
        Dim ro As New Request
        ' An update returns a fresh list built from the reply. The dtoItemImage objects in the dto
        ' array are not changed by this method.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/itemimages/UpdateItemImages"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtoitemimagelist)(SendRequest(req, "itemimages"":"))
        Return dtos.itemimages

    End Function

#End Region

#Region "tabletinventorycountdtl" '--------------------------------------------------------------------------------------------------

    'GetTabletInventoryCountDtls. 
    Public Function GetTabletInventoryCountDtls(dq As DataQuery, ua As UserAuth) As List(Of dtoTabletInventoryCountDtl)
        ' Same list-query shape as the other kinds. The reply key tabletinventorycountdtls selects
        ' the list property of dtotabletinventorycountdtllist.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletinventorycountdtls/GetTabletInventoryCountDtls"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletinventorycountdtllist)(SendRequest(req, "tabletinventorycountdtls"":"))
        Return dtos.tabletinventorycountdtls
    End Function

    'GetTabletInventoryCountDtlWithDetails. 
    Public Function GetTabletInventoryCountDtlWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoTabletInventoryCountDtl)
        ' A RequestwithDetails is used here instead of Request, so no updatelist or dq member is
        ' set or sent by this call.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletinventorycountdtls/GetTabletInventoryCountDtlWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletinventorycountdtllist)(SendRequest(req, "tabletinventorycountdtls"":"))
        Return dtos.tabletinventorycountdtls
    End Function

    'UpdateTabletInventoryCountDtl. 
    Public Function UpdateTabletInventoryCountDtls(dto() As dtoTabletInventoryCountDtl, ua As UserAuth) As List(Of dtoTabletInventoryCountDtl)

        'send and receive tabletinventorycountdtls dto
        Dim ro As New Request
        ' Passing Nothing for ua is not checked locally. It is serialized with the records, and
        ' how it is treated depends on the receiving side.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletinventorycountdtls/UpdateTabletInventoryCountDtls"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletinventorycountdtllist)(SendRequest(req, "tabletinventorycountdtls"":"))
        Return dtos.tabletinventorycountdtls

    End Function

#End Region

#Region "v_picklistgetitem" '--------------------------------------------------------------------------------------------------

    'GetV_PickListGetItems. 
    Public Function GetV_PickListGetItems(dq As DataQuery, ua As UserAuth) As List(Of dtoV_PickListGetItem)
        ' The path segment v_picklistgetitems, the method name in the url and the reply key are
        ' all literals written out in this method. A rename of the server route needs edits in
        ' both the url and marker strings.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_picklistgetitems/GetV_PickListGetItems"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_picklistgetitemlist)(SendRequest(req, "v_picklistgetitems"":"))
        Return dtos.v_picklistgetitems
    End Function

    'GetV_PickListGetItemWithDetails. 
    Public Function GetV_PickListGetItemWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_PickListGetItem)
        ' Two calls with the same Id build identical request text, and nothing is cached, so each
        ' call makes its own SendRequest round trip.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_picklistgetitems/GetV_PickListGetItemWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_picklistgetitemlist)(SendRequest(req, "v_picklistgetitems"":"))
        Return dtos.v_picklistgetitems
    End Function

    'UpdateV_PickListGetItem. 
    Public Function UpdateV_PickListGetItems(dto() As dtoV_PickListGetItem, ua As UserAuth) As List(Of dtoV_PickListGetItem)

        'send and receive v_picklistgetitems dto
        Dim ro As New Request
        ' An empty dto array is serialized as an empty JSON array and still sent. The caller gets
        ' back whatever list the reply holds.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_picklistgetitems/UpdateV_PickListGetItems"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_picklistgetitemlist)(SendRequest(req, "v_picklistgetitems"":"))
        Return dtos.v_picklistgetitems

    End Function

#End Region

#Region "v_picklistitem" '--------------------------------------------------------------------------------------------------

    'GetV_PickListItems. 
    Public Function GetV_PickListItems(dq As DataQuery, ua As UserAuth) As List(Of dtoV_PickListItem)
        ' List query for v_picklistitems. The reply is read through dtov_picklistitemlist, a
        ' different wrapper from the v_picklistgetitems kind above even though the names are
        ' close.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_picklistitems/GetV_PickListItems"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_picklistitemlist)(SendRequest(req, "v_picklistitems"":"))
        Return dtos.v_picklistitems
    End Function

    'GetV_PickListItemWithDetails. 
    Public Function GetV_PickListItemWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_PickListItem)
        ' The by-Id path /v_picklistitems/GetV_PickListItemWithDetails shares its segment with the
        ' list and update paths of this kind.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_picklistitems/GetV_PickListItemWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_picklistitemlist)(SendRequest(req, "v_picklistitems"":"))
        Return dtos.v_picklistitems
    End Function

    'UpdateV_PickListItem. 
    Public Function UpdateV_PickListItems(dto() As dtoV_PickListItem, ua As UserAuth) As List(Of dtoV_PickListItem)

        'send and receive v_picklistitems dto
        Dim ro As New Request
        ' updatelist receives dtoV_PickListItem records. The reply is read under v_picklistitems,
        ' not under the name of the request member.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_picklistitems/UpdateV_PickListItems"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtov_picklistitemlist)(SendRequest(req, "v_picklistitems"":"))
        Return dtos.v_picklistitems

    End Function

#End Region

#Region "tabletinventorycount" '--------------------------------------------------------------------------------------------------

    'GetTabletInventoryCounts. 
    Public Function GetTabletInventoryCounts(dq As DataQuery, ua As UserAuth) As List(Of dtoTabletInventoryCount)
        ' Header-level counterpart of the tabletinventorycountdtl calls above, with its own path
        ' segment tabletinventorycounts and its own wrapper dtotabletinventorycountlist. Neither
        ' kind's calls invoke the other's.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletinventorycounts/GetTabletInventoryCounts"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletinventorycountlist)(SendRequest(req, "tabletinventorycounts"":"))
        Return dtos.tabletinventorycounts
    End Function

    'GetTabletInventoryCountWithDetails. 
    Public Function GetTabletInventoryCountWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoTabletInventoryCount)
        ' With-details read: the Id is the only selector sent, so what "details" covers is set by
        ' the server's GetTabletInventoryCountWithDetails handler.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletinventorycounts/GetTabletInventoryCountWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletinventorycountlist)(SendRequest(req, "tabletinventorycounts"":"))
        Return dtos.tabletinventorycounts
    End Function

    'UpdateTabletInventoryCount. 
    Public Function UpdateTabletInventoryCounts(dto() As dtoTabletInventoryCount, ua As UserAuth) As List(Of dtoTabletInventoryCount)

        'send and receive tabletinventorycounts dto
        Dim ro As New Request
        ' A batch update of counts goes through the same single round trip as the other kinds,
        ' with every record in one updatelist array.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletinventorycounts/UpdateTabletInventoryCounts"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtotabletinventorycountlist)(SendRequest(req, "tabletinventorycounts"":"))
        Return dtos.tabletinventorycounts

    End Function

#End Region

#Region "punch" '--------------------------------------------------------------------------------------------------

    'GetPunchs. 
    Public Function GetPunchs(dq As DataQuery, ua As UserAuth) As List(Of dtoPunch)
        ' The path segment punchs and the reply key punchs are written as they stand. The reply
        ' must use that exact key for the marker and the wrapper property to line up.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/punchs/GetPunchs"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtopunchlist)(SendRequest(req, "punchs"":"))
        Return dtos.punchs
    End Function

    'GetPunchWithDetails. 
    Public Function GetPunchWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoPunch)
        ' By-Id read for punches: a RequestwithDetails with Id and ua is nested as text in the
        ' urlrequest body, like the other by-Id calls.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/punchs/GetPunchWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtopunchlist)(SendRequest(req, "punchs"":"))
        Return dtos.punchs
    End Function

    'UpdatePunch. 
    Public Function UpdatePunchs(dto() As dtoPunch, ua As UserAuth) As List(Of dtoPunch)

        'send and receive punchs dto
        Dim ro As New Request
        ' The returned list comes from the reply under punchs, so it may differ in count or
        ' content from the dto array sent.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/punchs/UpdatePunchs"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtopunchlist)(SendRequest(req, "punchs"":"))
        Return dtos.punchs

    End Function

#End Region

#Region "customlabelname" '--------------------------------------------------------------------------------------------------

    'GetCustomLabelNames. 
    Public Function GetCustomLabelNames(dq As DataQuery, ua As UserAuth) As List(Of dtoCustomLabelName)
        ' List query for custom label names, read through dtocustomlabelnamelist. The
        ' refcustomlabelname kind below uses separate paths and a separate wrapper.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/customlabelnames/GetCustomLabelNames"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtocustomlabelnamelist)(SendRequest(req, "customlabelnames"":"))
        Return dtos.customlabelnames
    End Function

    'GetCustomLabelNameWithDetails. 
    Public Function GetCustomLabelNameWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoCustomLabelName)
        ' Id is sent inside the escaped body string, e.g. \"Id\":12, never in the url, which stays
        ' fixed for every Id.
        Dim ro As New RequestwithDetails
        ro.Id = Id
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/customlabelnames/GetCustomLabelNameWithDetails"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtocustomlabelnamelist)(SendRequest(req, "customlabelnames"":"))
        Return dtos.customlabelnames
    End Function

    'UpdateCustomLabelName. 
    Public Function UpdateCustomLabelNames(dto() As dtoCustomLabelName, ua As UserAuth) As List(Of dtoCustomLabelName)

        'send and receive customlabelnames dto
        Dim ro As New Request
        ' Same update pattern: updatelist is the dto array, ua goes with it, and the reply list
        ' under customlabelnames is what the caller gets.
        ro.updatelist = dto
        ro.ua = ua
        Dim ur As New urlrequest
        ur.url = "/customlabelnames/UpdateCustomLabelNames"
        ur.body = JsonConvert.SerializeObject(ro)
        Dim req = JsonConvert.SerializeObject(ur)
        Dim dtos = JsonConvert.DeserializeObject(Of dtocustomlabelnamelist)(SendRequest(req, "customlabelnames"":"))
        Return dtos.customlabelnames

    End Function

#End Region

#Region "refcustomlabelname" '--------------------------------------------------------------------------------------------------

    'GetRefCustomLabelNames. 
    Public Function GetRefCustomLabelNames(dq As DataQuery, ua As UserAuth) As List(Of dtoRefCustomLabelName)
        ' This kind has only a list query in this file, unlike the kinds above, which each have a
        ' list, a by-Id and an update call.
        Dim Request As New Request
        Request.dq = dq
        Request.ua = ua
        Dim ur As New urlrequest
        ur.url = "/refcustomlabelnames/GetRefCustomLabelNames"
        ur.body = JsonConvert.SerializeObject(Request)
        Dim req = JsonConvert.SerializeObject(ur)
        ' Marker and property name are both refcustomlabelnames. The marker text passed is
        ' refcustomlabelnames":, 21 characters long.
        Dim dtos = JsonConvert.DeserializeObject(Of dtorefcustomlabelnamelist)(SendRequest(req, "refcustomlabelnames"":"))
        ' If the reply carries an empty refcustomlabelnames array, an empty list is returned
        ' rather than Nothing, because Json.NET fills the property from the JSON array.
        Return dtos.refcustomlabelnames
    End Function

#End Region

End Class
