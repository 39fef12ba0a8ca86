' Wraps a set of server endpoints behind typed methods, one group per record kind, and every
' method follows the same path from arguments to a list of DTOs. Each method fills a request
' object with either a DataQuery (list reads), an Id (detail reads) or an array (updates), plus
' the caller's UserAuth. It serializes that object into the body of a urlrequest that also carries
' the endpoint path, serializes the envelope again, and passes it to SendRequest together with the
' reply's collection key. The reply text is deserialized into a list wrapper whose collection
' property is returned. None of these methods reads or writes a field, so the order of calls does
' not matter to this code.
Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json
Partial Public Class EmitterDataService

    ''' <summary>
    ''' Reads by key. The Id travels in a RequestwithDetails instead of a DataQuery, but the result
    ''' is still a list, so callers look for the record in the returned list rather than receiving a
    ''' single object.
    ''' </summary>
    Public Function GetRefWarehouseLocTypeWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefWarehouseLocType)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        ' The url holds only a path starting with a slash. Its first segment is always the same
        ' lowercase word as the collection key passed to SendRequest, here refwarehouseloctypes,
        ' and the second segment is the method's own name.
        Dim ur As New urlrequest
        ur.url = "/refwarehouseloctypes/GetRefWarehouseLocTypeWithDetails"
        ' The inner request is turned into JSON text first, and that text becomes the string value
        ' of body. When the envelope is serialized on the next line, the body is therefore escaped
        ' as a quoted string rather than nested as an object. Formatting.None keeps both layers
        ' compact, with no indentation or line breaks.
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The second argument is the word refwarehouseloctypes followed by a double quote and a
        ' colon, written in VB by doubling the quote. This is the collection name as it appears as
        ' a JSON key, and it is the same name as the property returned two lines below.
        Dim jsonret As String = SendRequest(json, "refwarehouseloctypes"":")
        ' Nothing checks the reply between SendRequest and this line. Whatever text comes back is
        ' parsed as dtorefwarehouseloctypelist, and Json.NET throws if that text is not valid JSON
        ' or cannot map onto the type.
        Dim f = JsonConvert.DeserializeObject(Of dtorefwarehouseloctypelist)(jsonret)
        ' The list is handed back exactly as parsed. No copy, filtering or empty-list substitute
        ' is made here.
        Return f.refwarehouseloctypes
    End Function
    ''' <summary>
    ''' Sends the caller's array for the server to apply and returns whatever list the reply carries
    ''' under the refwarehouseloctypes key. The array goes into updatelist of a plain Request, and
    ''' dq is not assigned in this method.
    ''' </summary>
    Public Function UpdateRefWarehouseLocTypes(ByVal dto() As dtoRefWarehouseLocType, ByVal ua As UserAuth) As List(Of dtoRefWarehouseLocType)
        Dim upd As New Request
        ' An empty array or Nothing is still wrapped and sent. No check here stops the call when
        ' there are zero items.
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/refwarehouseloctypes/UpdateRefWarehouseLocTypes"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' Update replies are read with the same key and wrapper type as the reads, so the returned
        ' list has the same element type as GetRefWarehouseLocTypeWithDetails.
        Dim jsonret As String = SendRequest(json, "refwarehouseloctypes"":")
        Dim f = JsonConvert.DeserializeObject(Of dtorefwarehouseloctypelist)(jsonret)
        Return f.refwarehouseloctypes
    End Function
    ''' <summary>
    ''' List read for the v_inventoryitemsbylocations group. The DataQuery passes through untouched,
    ''' so any filtering or ordering it holds is chosen by the caller and not applied in this
    ''' method.
    ''' </summary>
    Public Function GetV_InventoryItemsByLocations(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_InventoryItemsByLocation)
        Dim req As New Request()
        ' A Nothing DataQuery is not rejected here; it is serialized like any other value.
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ' The path pairs the group word with the method name, for example
        ' v_inventoryitemsbylocations plus GetV_InventoryItemsByLocations.
        ur.url = "/v_inventoryitemsbylocations/GetV_InventoryItemsByLocations"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "v_inventoryitemsbylocations"":")
        Dim f = JsonConvert.DeserializeObject(Of dtov_inventoryitemsbylocationlist)(jsonret)
        Return f.v_inventoryitemsbylocations
    End Function
    ''' <summary>
    ''' Detail read for the same group as the list read above. Only the path and the request type
    ''' differ from it; the key and the wrapper type dtov_inventoryitemsbylocationlist are the same.
    ''' </summary>
    Public Function GetV_InventoryItemsByLocationWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_InventoryItemsByLocation)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_inventoryitemsbylocations/GetV_InventoryItemsByLocationWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "v_inventoryitemsbylocations"":")
        Dim f = JsonConvert.DeserializeObject(Of dtov_inventoryitemsbylocationlist)(jsonret)
        Return f.v_inventoryitemsbylocations
    End Function
    ''' <summary>
    ''' Update for v_inventoryitemsbylocations. Its body is a Request carrying updatelist and ua,
    ''' built the same way as UpdateRefWarehouseLocTypes.
    ''' </summary>
    Public Function UpdateV_InventoryItemsByLocations(ByVal dto() As dtoV_InventoryItemsByLocation, ByVal ua As UserAuth) As List(Of dtoV_InventoryItemsByLocation)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_inventoryitemsbylocations/UpdateV_InventoryItemsByLocations"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The reply key matches the one used by both reads in this group, so all three methods
        ' decode the same wrapper type.
        Dim jsonret As String = SendRequest(json, "v_inventoryitemsbylocations"":")
        Dim f = JsonConvert.DeserializeObject(Of dtov_inventoryitemsbylocationlist)(jsonret)
        Return f.v_inventoryitemsbylocations
    End Function
    ''' <summary>
    ''' List read for v_inventorylocationamounts. The singular DTO name,
    ''' dtoV_InventoryLocationAmount, is the element type, and dtov_inventorylocationamountlist
    ''' wraps the collection.
    ''' </summary>
    Public Function GetV_InventoryLocationAmounts(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_InventoryLocationAmount)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_inventorylocationamounts/GetV_InventoryLocationAmounts"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' Key and property both use the plural v_inventorylocationamounts, while the wrapper type
        ' name uses the singular followed by list.
        Dim jsonret As String = SendRequest(json, "v_inventorylocationamounts"":")
        Dim f = JsonConvert.DeserializeObject(Of dtov_inventorylocationamountlist)(jsonret)
        Return f.v_inventorylocationamounts
    End Function
    ''' <summary>
    ''' Detail read by Decimal Id for the v_inventorylocationamounts group; the result is a list of
    ''' dtoV_InventoryLocationAmount.
    ''' </summary>
    Public Function GetV_InventoryLocationAmountWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_InventoryLocationAmount)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_inventorylocationamounts/GetV_InventoryLocationAmountWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "v_inventorylocationamounts"":")
        Dim f = JsonConvert.DeserializeObject(Of dtov_inventorylocationamountlist)(jsonret)
        Return f.v_inventorylocationamounts
    End Function
    ''' <summary>
    ''' Update for v_inventorylocationamounts. It returns the reply's list instead of the array that
    ''' was passed in.
    ''' </summary>
    Public Function UpdateV_InventoryLocationAmounts(ByVal dto() As dtoV_InventoryLocationAmount, ByVal ua As UserAuth) As List(Of dtoV_InventoryLocationAmount)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_inventorylocationamounts/UpdateV_InventoryLocationAmounts"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "v_inventorylocationamounts"":")
        Dim f = JsonConvert.DeserializeObject(Of dtov_inventorylocationamountlist)(jsonret)
        Return f.v_inventorylocationamounts
    End Function
    ''' <summary>
    ''' List read for v_warehouse_inventorys. The group word ends in s after inventory, and that
    ''' exact spelling is repeated in the path, the key and the returned property.
    ''' </summary>
    Public Function GetV_Warehouse_Inventorys(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_Warehouse_Inventory)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_warehouse_inventorys/GetV_Warehouse_Inventorys"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The spelling v_warehouse_inventorys must appear identically here and in the property
        ' dtov_warehouse_inventorylist exposes below.
        Dim jsonret As String = SendRequest(json, "v_warehouse_inventorys"":")
        Dim f = JsonConvert.DeserializeObject(Of dtov_warehouse_inventorylist)(jsonret)
        Return f.v_warehouse_inventorys
    End Function
    ''' <summary>
    ''' Detail read by Id for v_warehouse_inventorys. Its method segment,
    ''' GetV_Warehouse_InventoryWithDetails, uses the singular form.
    ''' </summary>
    Public Function GetV_Warehouse_InventoryWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_Warehouse_Inventory)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_warehouse_inventorys/GetV_Warehouse_InventoryWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "v_warehouse_inventorys"":")
        Dim f = JsonConvert.DeserializeObject(Of dtov_warehouse_inventorylist)(jsonret)
        Return f.v_warehouse_inventorys
    End Function
    ''' <summary>
    ''' Update for v_warehouse_inventorys, sending the array as updatelist with the caller's
    ''' UserAuth.
    ''' </summary>
    Public Function UpdateV_Warehouse_Inventorys(ByVal dto() As dtoV_Warehouse_Inventory, ByVal ua As UserAuth) As List(Of dtoV_Warehouse_Inventory)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/v_warehouse_inventorys/UpdateV_Warehouse_Inventorys"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "v_warehouse_inventorys"":")
        Dim f = JsonConvert.DeserializeObject(Of dtov_warehouse_inventorylist)(jsonret)
        Return f.v_warehouse_inventorys
    End Function
    ''' <summary>
    ''' List read for custgroups, returning dtoCustGroup records decoded through dtocustgrouplist.
    ''' </summary>
    Public Function GetCustGroups(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoCustGroup)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ur.url = "/custgroups/GetCustGroups"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The custgroups key differs from the refcustgroups key used further down. Each method
        ' keeps its own group word in the path, the key and the property.
        Dim jsonret As String = SendRequest(json, "custgroups"":")
        Dim f = JsonConvert.DeserializeObject(Of dtocustgrouplist)(jsonret)
        Return f.custgroups
    End Function
    ''' <summary>
    ''' Detail read by Id for custgroups. The Id goes in a RequestwithDetails, so no DataQuery is
    ''' sent.
    ''' </summary>
    Public Function GetCustGroupWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoCustGroup)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/custgroups/GetCustGroupWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "custgroups"":")
        Dim f = JsonConvert.DeserializeObject(Of dtocustgrouplist)(jsonret)
        Return f.custgroups
    End Function
    ''' <summary>
    ''' Update for custgroups. An empty dto array still produces a request.
    ''' </summary>
    Public Function UpdateCustGroups(ByVal dto() As dtoCustGroup, ByVal ua As UserAuth) As List(Of dtoCustGroup)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/custgroups/UpdateCustGroups"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "custgroups"":")
        Dim f = JsonConvert.DeserializeObject(Of dtocustgrouplist)(jsonret)
        Return f.custgroups
    End Function
    ''' <summary>
    ''' List read for refcustgroups. It mirrors GetCustGroups, but with its own DTO type
    ''' dtoRefCustGroup and wrapper dtorefcustgrouplist.
    ''' </summary>
    Public Function GetRefCustGroups(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRefCustGroup)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ur.url = "/refcustgroups/GetRefCustGroups"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The refcustgroups key pairs with the f.refcustgroups property returned two lines below.
        Dim jsonret As String = SendRequest(json, "refcustgroups"":")
        Dim f = JsonConvert.DeserializeObject(Of dtorefcustgrouplist)(jsonret)
        Return f.refcustgroups
    End Function
    ''' <summary>
    ''' Detail read by Id for refcustgroups, returning a list even for a single key.
    ''' </summary>
    Public Function GetRefCustGroupWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRefCustGroup)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/refcustgroups/GetRefCustGroupWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "refcustgroups"":")
        Dim f = JsonConvert.DeserializeObject(Of dtorefcustgrouplist)(jsonret)
        Return f.refcustgroups
    End Function
    ''' <summary>
    ''' Update for refcustgroups. Its body carries updatelist and ua, and dq is not assigned.
    ''' </summary>
    Public Function UpdateRefCustGroups(ByVal dto() As dtoRefCustGroup, ByVal ua As UserAuth) As List(Of dtoRefCustGroup)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/refcustgroups/UpdateRefCustGroups"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "refcustgroups"":")
        Dim f = JsonConvert.DeserializeObject(Of dtorefcustgrouplist)(jsonret)
        Return f.refcustgroups
    End Function
    ''' <summary>
    ''' List read for tabletpurchaseorders, decoding through dtotabletpurchaseorderlist into
    ''' dtoTabletPurchaseOrder records.
    ''' </summary>
    Public Function GetTabletPurchaseOrders(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoTabletPurchaseOrder)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletpurchaseorders/GetTabletPurchaseOrders"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The tabletpurchaseorders key is distinct from tabletpurchaseorderdtls below, so the two
        ' groups stay separate despite the shared prefix.
        Dim jsonret As String = SendRequest(json, "tabletpurchaseorders"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletpurchaseorderlist)(jsonret)
        Return f.tabletpurchaseorders
    End Function
    ''' <summary>
    ''' Detail read by Id for tabletpurchaseorders; it uses the same reply key and wrapper as the
    ''' list read.
    ''' </summary>
    Public Function GetTabletPurchaseOrderWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoTabletPurchaseOrder)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletpurchaseorders/GetTabletPurchaseOrderWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletpurchaseorders"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletpurchaseorderlist)(jsonret)
        Return f.tabletpurchaseorders
    End Function
    ''' <summary>
    ''' Update for tabletpurchaseorders, sending the caller's array unchanged as updatelist.
    ''' </summary>
    Public Function UpdateTabletPurchaseOrders(ByVal dto() As dtoTabletPurchaseOrder, ByVal ua As UserAuth) As List(Of dtoTabletPurchaseOrder)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletpurchaseorders/UpdateTabletPurchaseOrders"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletpurchaseorders"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletpurchaseorderlist)(jsonret)
        Return f.tabletpurchaseorders
    End Function
    ''' <summary>
    ''' List read for tabletpurchaseorderdtls, a separate group with its own DTO
    ''' dtoTabletPurchaseOrderDtl and wrapper dtotabletpurchaseorderdtllist.
    ''' </summary>
    Public Function GetTabletPurchaseOrderDtls(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoTabletPurchaseOrderDtl)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ' The path segment is tabletpurchaseorderdtls, not tabletpurchaseorders, so this call
        ' reaches a different endpoint from GetTabletPurchaseOrders.
        ur.url = "/tabletpurchaseorderdtls/GetTabletPurchaseOrderDtls"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletpurchaseorderdtls"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletpurchaseorderdtllist)(jsonret)
        Return f.tabletpurchaseorderdtls
    End Function
    ''' <summary>
    ''' Detail read by Id for tabletpurchaseorderdtls, returning a list of
    ''' dtoTabletPurchaseOrderDtl.
    ''' </summary>
    Public Function GetTabletPurchaseOrderDtlWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoTabletPurchaseOrderDtl)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletpurchaseorderdtls/GetTabletPurchaseOrderDtlWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletpurchaseorderdtls"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletpurchaseorderdtllist)(jsonret)
        Return f.tabletpurchaseorderdtls
    End Function
    ''' <summary>
    ''' Update for tabletpurchaseorderdtls, built like the other updates.
    ''' </summary>
    Public Function UpdateTabletPurchaseOrderDtls(ByVal dto() As dtoTabletPurchaseOrderDtl, ByVal ua As UserAuth) As List(Of dtoTabletPurchaseOrderDtl)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletpurchaseorderdtls/UpdateTabletPurchaseOrderDtls"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletpurchaseorderdtls"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletpurchaseorderdtllist)(jsonret)
        Return f.tabletpurchaseorderdtls
    End Function
    ''' <summary>
    ''' List read for tabletprices, returning dtoTabletPrice records through dtotabletpricelist.
    ''' </summary>
    Public Function GetTabletPrices(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoTabletPrice)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletprices/GetTabletPrices"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletprices"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletpricelist)(jsonret)
        Return f.tabletprices
    End Function
    ''' <summary>
    ''' Detail read by Id for tabletprices; apart from the path, it shares its key and wrapper with
    ''' GetTabletPrices.
    ''' </summary>
    Public Function GetTabletPriceWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoTabletPrice)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletprices/GetTabletPriceWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletprices"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletpricelist)(jsonret)
        Return f.tabletprices
    End Function
    ''' <summary>
    ''' Update for tabletprices, sending the array as updatelist and returning the reply's
    ''' tabletprices list.
    ''' </summary>
    Public Function UpdateTabletPrices(ByVal dto() As dtoTabletPrice, ByVal ua As UserAuth) As List(Of dtoTabletPrice)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletprices/UpdateTabletPrices"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletprices"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletpricelist)(jsonret)
        Return f.tabletprices
    End Function
    ''' <summary>
    ''' List read for tabletupcs. The path keeps the mixed-case method name GetTabletUPCs after the
    ''' lowercase group word.
    ''' </summary>
    Public Function GetTabletUPCs(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoTabletUPC)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletupcs/GetTabletUPCs"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The key is lowercase tabletupcs even though the method and DTO names use UPC in
        ' capitals.
        Dim jsonret As String = SendRequest(json, "tabletupcs"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletupclist)(jsonret)
        Return f.tabletupcs
    End Function
    ''' <summary>
    ''' Detail read by Id for tabletupcs, returning a list of dtoTabletUPC.
    ''' </summary>
    Public Function GetTabletUPCWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoTabletUPC)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletupcs/GetTabletUPCWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletupcs"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletupclist)(jsonret)
        Return f.tabletupcs
    End Function
    ''' <summary>
    ''' Update for tabletupcs, with the same Request shape as the other updates.
    ''' </summary>
    Public Function UpdateTabletUPCs(ByVal dto() As dtoTabletUPC, ByVal ua As UserAuth) As List(Of dtoTabletUPC)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletupcs/UpdateTabletUPCs"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletupcs"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletupclist)(jsonret)
        Return f.tabletupcs
    End Function
    ''' <summary>
    ''' List read for tabletitems, returning dtoTabletItem records through dtotabletitemlist.
    ''' </summary>
    Public Function GetTabletItems(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoTabletItem)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletitems/GetTabletItems"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletitems"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletitemlist)(jsonret)
        Return f.tabletitems
    End Function
    ''' <summary>
    ''' Detail read by Id for tabletitems.
    ''' </summary>
    Public Function GetTabletItemWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoTabletItem)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletitems/GetTabletItemWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletitems"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletitemlist)(jsonret)
        Return f.tabletitems
    End Function
    ''' <summary>
    ''' Update for tabletitems. The reply list is returned as parsed.
    ''' </summary>
    Public Function UpdateTabletItems(ByVal dto() As dtoTabletItem, ByVal ua As UserAuth) As List(Of dtoTabletItem)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletitems/UpdateTabletItems"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletitems"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletitemlist)(jsonret)
        Return f.tabletitems
    End Function
    ''' <summary>
    ''' List read for tabletvendorpartnos, returning dtoTabletVendorPartNo records.
    ''' </summary>
    Public Function GetTabletVendorPartNos(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoTabletVendorPartNo)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletvendorpartnos/GetTabletVendorPartNos"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletvendorpartnos"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletvendorpartnolist)(jsonret)
        Return f.tabletvendorpartnos
    End Function
    ''' <summary>
    ''' Detail read by Id for tabletvendorpartnos, using the same key and wrapper as the list read.
    ''' </summary>
    Public Function GetTabletVendorPartNoWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoTabletVendorPartNo)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletvendorpartnos/GetTabletVendorPartNoWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletvendorpartnos"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletvendorpartnolist)(jsonret)
        Return f.tabletvendorpartnos
    End Function
    ''' <summary>
    ''' Update for tabletvendorpartnos, sending the array as updatelist.
    ''' </summary>
    Public Function UpdateTabletVendorPartNos(ByVal dto() As dtoTabletVendorPartNo, ByVal ua As UserAuth) As List(Of dtoTabletVendorPartNo)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletvendorpartnos/UpdateTabletVendorPartNos"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletvendorpartnos"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletvendorpartnolist)(jsonret)
        Return f.tabletvendorpartnos
    End Function
    ''' <summary>
    ''' List read for tabletvendorss. The element type dtoTabletVendors already ends in s, and the
    ''' method, group word, key and property each add another s.
    ''' </summary>
    Public Function GetTabletVendorss(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoTabletVendors)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ' The path repeats the doubled s in both segments, tabletvendorss and GetTabletVendorss.
        ur.url = "/tabletvendorss/GetTabletVendorss"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletvendorss"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletvendorslist)(jsonret)
        Return f.tabletvendorss
    End Function
    ''' <summary>
    ''' In this detail read the method segment, GetTabletVendorsWithDetails, has a single s after
    ''' Vendor, while the group word and the key keep tabletvendorss.
    ''' </summary>
    Public Function GetTabletVendorsWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoTabletVendors)
        Dim riwd As New RequestwithDetails()
        riwd.Id = Id
        riwd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletvendorss/GetTabletVendorsWithDetails"
        ur.body = JsonConvert.SerializeObject(riwd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletvendorss"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletvendorslist)(jsonret)
        Return f.tabletvendorss
    End Function
    ''' <summary>
    ''' Update for tabletvendorss. Its method segment, UpdateTabletVendorss, again uses the doubled
    ''' s.
    ''' </summary>
    Public Function UpdateTabletVendorss(ByVal dto() As dtoTabletVendors, ByVal ua As UserAuth) As List(Of dtoTabletVendors)
        Dim upd As New Request
        upd.updatelist = dto
        upd.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletvendorss/UpdateTabletVendorss"
        ur.body = JsonConvert.SerializeObject(upd, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        Dim jsonret As String = SendRequest(json, "tabletvendorss"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletvendorslist)(jsonret)
        Return f.tabletvendorss
    End Function
    ''' <summary>
    ''' List read for tabletaddresss, the only method in this group here; there is no detail read or
    ''' update for it in this code. The group word ends in three s characters.
    ''' </summary>
    Public Function GetTabletAddresss(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoTabletAddress)
        Dim req As New Request()
        req.dq = dq
        req.ua = ua
        Dim ur As New urlrequest
        ur.url = "/tabletaddresss/GetTabletAddresss"
        ur.body = JsonConvert.SerializeObject(req, Formatting.None)
        Dim json As String = JsonConvert.SerializeObject(ur, Formatting.None)
        ' The key tabletaddresss, with three s characters, matches the property
        ' dtotabletaddresslist exposes on the next line.
        Dim jsonret As String = SendRequest(json, "tabletaddresss"":")
        Dim f = JsonConvert.DeserializeObject(Of dtotabletaddresslist)(jsonret)
        ' Returns the tabletaddresss list from the parsed reply unchanged, the same as every other
        ' method in this class.
        Return f.tabletaddresss
    End Function
End Class
