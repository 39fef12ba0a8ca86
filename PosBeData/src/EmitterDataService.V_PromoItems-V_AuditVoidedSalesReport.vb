' Typed client calls for a set of point-of-sale entities and report views: each method sends one
' JSON request and turns the JSON reply back into a typed list. Every method takes the same path.
' It fills a Request (a DataQuery or an update array) or a RequestwithDetails (one Id), adding the
' caller's UserAuth. It serializes that as the body of a urlrequest whose url names the route,
' then serializes the envelope again. SendRequest receives the envelope and the reply key, and the
' reply is deserialized into the entity's list wrapper. The methods keep no fields of their own,
' and each call builds fresh request objects.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Imports PosCommon
Imports GalriVik

Partial Public Class EmitterDataService

  ''' <summary>
  ''' Sends the given rows in updatelist and returns the list the reply carries under v_promoitemss.
  ''' The caller therefore receives the rows as they come back in the reply, not the array it passed
  ''' in.
  ''' </summary>
  Public Function UpdateV_PromoItemss(dto() As PosCommon.dtoV_PromoItems, ua As UserAuth) As List(Of dtoV_PromoItems)
    ' Only updatelist and ua are set on an update request; dq keeps its default value, so no query
    ' goes with the rows.
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_promoitemss/UpdateV_PromoItemss"
    ' The request is serialized to a string before it is stored, so in the envelope the body is a
    ' quoted, escaped JSON string rather than a nested object; a body of {"a":1} travels as
    ' "{\"a\":1}". Formatting.None keeps both layers on one line without indentation.
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    ' This second serialization produces the whole envelope, url plus body. Apart from the reply
    ' key, it is the only thing SendRequest receives.
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    ' The second argument is the reply property name followed by a closing quote and a colon, and
    ' it matches the member read on the next line. A rename must keep the route, this key and the
    ' wrapper member in step. If the reply deserializes to Nothing, that member access throws
    ' NullReferenceException.
    Dim res As dtov_promoitemslist = JsonConvert.DeserializeObject(Of dtov_promoitemslist)(SendRequest(json, "v_promoitemss"":"))
    Return res.v_promoitemss
  End Function

  ''' <summary>
  ''' Query variant: the DataQuery goes in dq and updatelist stays at its default. The result is
  ''' whatever list the reply holds under v_housepymtsaledtls.
  ''' </summary>
  Public Function GetV_HousePymtSaleDtls(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoV_HousePymtSaleDtl)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    ' The url is a path only, collection segment then method name. Anything that turns it into a
    ' full address is outside this method.
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_housepymtsaledtls/GetV_HousePymtSaleDtls"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_housepymtsaledtllist = JsonConvert.DeserializeObject(Of dtov_housepymtsaledtllist)(SendRequest(json, "v_housepymtsaledtls"":"))
    Return res.v_housepymtsaledtls
  End Function

  ''' <summary>
  ''' Detail variant: it sends one Decimal Id in a RequestwithDetails instead of a DataQuery, but
  ''' still returns a list. Callers take the row from the list rather than receiving a single
  ''' object.
  ''' </summary>
  Public Function GetV_HousePymtSaleDtlWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoV_HousePymtSaleDtl)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    ' url_request_Conflict serves the same envelope role that url_request serves in the other
    ' methods; only the variable name differs.
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/v_housepymtsaledtls/GetV_HousePymtSaleDtlWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    ' This uses the same reply key and list wrapper as the query method above, so both routes must
    ' answer with the same reply shape.
    Dim res As dtov_housepymtsaledtllist = JsonConvert.DeserializeObject(Of dtov_housepymtsaledtllist)(SendRequest(json, "v_housepymtsaledtls"":"))
    Return res.v_housepymtsaledtls
  End Function

  ''' <summary>
  ''' No check is made for a Nothing or empty array; it goes into updatelist unchanged, and whatever
  ''' the reply holds is returned.
  ''' </summary>
  Public Function UpdateV_HousePymtSaleDtls(ByVal dto() As dtoV_HousePymtSaleDtl, ua As UserAuth) As List(Of dtoV_HousePymtSaleDtl)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_housepymtsaledtls/UpdateV_HousePymtSaleDtls"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_housepymtsaledtllist = JsonConvert.DeserializeObject(Of dtov_housepymtsaledtllist)(SendRequest(json, "v_housepymtsaledtls"":"))
    Return res.v_housepymtsaledtls
  End Function

  ''' <summary>
  ''' The route segment and reply key for sub menus have no v_ prefix: the route is /submenus/ and
  ''' the key is submenus.
  ''' </summary>
  Public Function GetSubMenus(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoSubMenu)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/submenus/GetSubMenus"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    ' The wrapper type dtosubmenulist must expose a member named submenus, because that member is
    ' what is returned. The key string passed to SendRequest spells the same name.
    Dim res As dtosubmenulist = JsonConvert.DeserializeObject(Of dtosubmenulist)(SendRequest(json, "submenus"":"))
    Return res.submenus
  End Function

  ''' <summary>
  ''' The Id is a Decimal, so whole-number keys are sent in the JSON with Decimal's formatting
  ''' rather than as Integer values.
  ''' </summary>
  Public Function GetSubMenuWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoSubMenu)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/submenus/GetSubMenuWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtosubmenulist = JsonConvert.DeserializeObject(Of dtosubmenulist)(SendRequest(json, "submenus"":"))
    Return res.submenus
  End Function

  ''' <summary>
  ''' The reply list may contain server-side values that differ from the dto array sent, so callers
  ''' should use the returned list after an update.
  ''' </summary>
  Public Function UpdateSubMenus(ByVal dto() As dtoSubMenu, ua As UserAuth) As List(Of dtoSubMenu)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/submenus/UpdateSubMenus"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtosubmenulist = JsonConvert.DeserializeObject(Of dtosubmenulist)(SendRequest(json, "submenus"":"))
    Return res.submenus
  End Function

  ''' <summary>
  ''' The route, the reply key and the returned member are all the lowercase plural
  ''' v_itemoptionslites. A change to one of them needs the same change in the other two.
  ''' </summary>
  Public Function GetV_ItemOptionsLites(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoV_ItemOptionsLite)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_itemoptionslites/GetV_ItemOptionsLites"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    ' Deserialization binds by member name, so only the v_itemoptionslites property of the reply
    ' is kept; other top-level properties in the reply are not read here.
    Dim res As dtov_itemoptionslitelist = JsonConvert.DeserializeObject(Of dtov_itemoptionslitelist)(SendRequest(json, "v_itemoptionslites"":"))
    Return res.v_itemoptionslites
  End Function

  ''' <summary>
  ''' Same detail pattern: the single Id and ua are the only request fields set, and the reply key
  ''' is shared with GetV_ItemOptionsLites.
  ''' </summary>
  Public Function GetV_ItemOptionsLiteWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoV_ItemOptionsLite)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/v_itemoptionslites/GetV_ItemOptionsLiteWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtov_itemoptionslitelist = JsonConvert.DeserializeObject(Of dtov_itemoptionslitelist)(SendRequest(json, "v_itemoptionslites"":"))
    Return res.v_itemoptionslites
  End Function

  ''' <summary>
  ''' The update goes to /v_itemoptionslites/UpdateV_ItemOptionsLites. The caller's UserAuth travels
  ''' inside the serialized body, not as a separate envelope field.
  ''' </summary>
  Public Function UpdateV_ItemOptionsLites(ByVal dto() As dtoV_ItemOptionsLite, ua As UserAuth) As List(Of dtoV_ItemOptionsLite)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_itemoptionslites/UpdateV_ItemOptionsLites"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_itemoptionslitelist = JsonConvert.DeserializeObject(Of dtov_itemoptionslitelist)(SendRequest(json, "v_itemoptionslites"":"))
    Return res.v_itemoptionslites
  End Function

  ''' <summary>
  ''' Report query: the filtering in dq is applied by whatever handles the route. This method only
  ''' forwards dq and ua and returns the list from the reply.
  ''' </summary>
  Public Function GetV_InventoryCountReports(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoV_InventoryCountReport)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_inventorycountreports/GetV_InventoryCountReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    ' The generic argument and the returned member both come from the inventory count report list
    ' wrapper. Swapping in a wrapper from another entity would compile but read a different
    ' member.
    Dim res As dtov_inventorycountreportlist = JsonConvert.DeserializeObject(Of dtov_inventorycountreportlist)(SendRequest(json, "v_inventorycountreports"":"))
    Return res.v_inventorycountreports
  End Function

  ''' <summary>
  ''' The detail route for inventory count reports returns the same list type as the query route,
  ''' even when it is asked for one Id.
  ''' </summary>
  Public Function GetV_InventoryCountReportWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoV_InventoryCountReport)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/v_inventorycountreports/GetV_InventoryCountReportWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtov_inventorycountreportlist = JsonConvert.DeserializeObject(Of dtov_inventorycountreportlist)(SendRequest(json, "v_inventorycountreports"":"))
    Return res.v_inventorycountreports
  End Function

  ''' <summary>
  ''' This is the update route for the inventory count report rows. The returned list comes from the
  ''' reply, not from the dto array.
  ''' </summary>
  Public Function UpdateV_InventoryCountReports(ByVal dto() As dtoV_InventoryCountReport, ua As UserAuth) As List(Of dtoV_InventoryCountReport)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_inventorycountreports/UpdateV_InventoryCountReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_inventorycountreportlist = JsonConvert.DeserializeObject(Of dtov_inventorycountreportlist)(SendRequest(json, "v_inventorycountreports"":"))
    Return res.v_inventorycountreports
  End Function

  ''' <summary>
  ''' The Tbl_ prefix of the type name is kept, lowercased, in the route segment and reply key
  ''' tbl_inventoryreceivedtls.
  ''' </summary>
  Public Function GetTbl_InventoryReceiveDtls(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoTbl_InventoryReceiveDtl)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/tbl_inventoryreceivedtls/GetTbl_InventoryReceiveDtls"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    ' The key passed to SendRequest ends with a quote and a colon, which is the form a JSON
    ' property name takes just before its value.
    Dim res As dtotbl_inventoryreceivedtllist = JsonConvert.DeserializeObject(Of dtotbl_inventoryreceivedtllist)(SendRequest(json, "tbl_inventoryreceivedtls"":"))
    Return res.tbl_inventoryreceivedtls
  End Function

  ''' <summary>
  ''' Detail lookup of receive detail rows by a single Decimal Id. The list that comes back is read
  ''' under the same key as the query route.
  ''' </summary>
  Public Function GetTbl_InventoryReceiveDtlWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoTbl_InventoryReceiveDtl)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/tbl_inventoryreceivedtls/GetTbl_InventoryReceiveDtlWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtotbl_inventoryreceivedtllist = JsonConvert.DeserializeObject(Of dtotbl_inventoryreceivedtllist)(SendRequest(json, "tbl_inventoryreceivedtls"":"))
    Return res.tbl_inventoryreceivedtls
  End Function

  ''' <summary>
  ''' The receive detail rows are sent in updatelist, and the rows in the reply are returned under
  ''' tbl_inventoryreceivedtls.
  ''' </summary>
  Public Function UpdateTbl_InventoryReceiveDtls(ByVal dto() As dtoTbl_InventoryReceiveDtl, ua As UserAuth) As List(Of dtoTbl_InventoryReceiveDtl)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/tbl_inventoryreceivedtls/UpdateTbl_InventoryReceiveDtls"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtotbl_inventoryreceivedtllist = JsonConvert.DeserializeObject(Of dtotbl_inventoryreceivedtllist)(SendRequest(json, "tbl_inventoryreceivedtls"":"))
    Return res.tbl_inventoryreceivedtls
  End Function

  ''' <summary>
  ''' The plural adds an s to a name that already ends in s, giving GetV_OpenReceivingDocss and the
  ''' key v_openreceivingdocss. These must be kept exactly as spelled, because the route, the key
  ''' and the member all use the doubled form.
  ''' </summary>
  Public Function GetV_OpenReceivingDocss(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoV_OpenReceivingDocs)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_openreceivingdocss/GetV_OpenReceivingDocss"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_openreceivingdocslist = JsonConvert.DeserializeObject(Of dtov_openreceivingdocslist)(SendRequest(json, "v_openreceivingdocss"":"))
    Return res.v_openreceivingdocss
  End Function

  ''' <summary>
  ''' The detail method drops the doubled s in its own name, GetV_OpenReceivingDocsWithDetails. The
  ''' route segment and reply key still use v_openreceivingdocss.
  ''' </summary>
  Public Function GetV_OpenReceivingDocsWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoV_OpenReceivingDocs)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/v_openreceivingdocss/GetV_OpenReceivingDocsWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtov_openreceivingdocslist = JsonConvert.DeserializeObject(Of dtov_openreceivingdocslist)(SendRequest(json, "v_openreceivingdocss"":"))
    Return res.v_openreceivingdocss
  End Function

  ''' <summary>
  ''' The update method for open receiving documents keeps the doubled s in its name, its route and
  ''' its reply key.
  ''' </summary>
  Public Function UpdateV_OpenReceivingDocss(ByVal dto() As dtoV_OpenReceivingDocs, ua As UserAuth) As List(Of dtoV_OpenReceivingDocs)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_openreceivingdocss/UpdateV_OpenReceivingDocss"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_openreceivingdocslist = JsonConvert.DeserializeObject(Of dtov_openreceivingdocslist)(SendRequest(json, "v_openreceivingdocss"":"))
    Return res.v_openreceivingdocss
  End Function

  ''' <summary>
  ''' Query for active location check rows. It follows the same two-layer serialization, so dq must
  ''' be serializable by Json.NET.
  ''' </summary>
  Public Function GetV_ActiveLocChecks(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoV_ActiveLocCheck)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_activelocchecks/GetV_ActiveLocChecks"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    ' A reply without the v_activelocchecks member leaves that member at whatever default the
    ' wrapper gives it, and the method returns that value.
    Dim res As dtov_activelocchecklist = JsonConvert.DeserializeObject(Of dtov_activelocchecklist)(SendRequest(json, "v_activelocchecks"":"))
    Return res.v_activelocchecks
  End Function

  ''' <summary>
  ''' The Id is passed through without validation, so a zero or negative Id is sent as is.
  ''' </summary>
  Public Function GetV_ActiveLocCheckWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoV_ActiveLocCheck)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/v_activelocchecks/GetV_ActiveLocCheckWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtov_activelocchecklist = JsonConvert.DeserializeObject(Of dtov_activelocchecklist)(SendRequest(json, "v_activelocchecks"":"))
    Return res.v_activelocchecks
  End Function

  ''' <summary>
  ''' Update for active location check rows. The array goes in updatelist, and the reply list under
  ''' v_activelocchecks is returned.
  ''' </summary>
  Public Function UpdateV_ActiveLocChecks(ByVal dto() As dtoV_ActiveLocCheck, ua As UserAuth) As List(Of dtoV_ActiveLocCheck)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_activelocchecks/UpdateV_ActiveLocChecks"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_activelocchecklist = JsonConvert.DeserializeObject(Of dtov_activelocchecklist)(SendRequest(json, "v_activelocchecks"":"))
    Return res.v_activelocchecks
  End Function

  ''' <summary>
  ''' The audit report methods below repeat the same three routes per report: query, detail and
  ''' update. Only the segment, the key and the list types change.
  ''' </summary>
  Public Function GetV_AuditLargeDiscountReports(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoV_AuditLargeDiscountReport)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_auditlargediscountreports/GetV_AuditLargeDiscountReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    ' The reply key v_auditlargediscountreports must match the wrapper member on the next line, or
    ' deserialization leaves that member unfilled.
    Dim res As dtov_auditlargediscountreportlist = JsonConvert.DeserializeObject(Of dtov_auditlargediscountreportlist)(SendRequest(json, "v_auditlargediscountreports"":"))
    Return res.v_auditlargediscountreports
  End Function

  ''' <summary>
  ''' This is the detail route for one large-discount report row, requested by Decimal Id and
  ''' returned as a list.
  ''' </summary>
  Public Function GetV_AuditLargeDiscountReportWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoV_AuditLargeDiscountReport)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/v_auditlargediscountreports/GetV_AuditLargeDiscountReportWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtov_auditlargediscountreportlist = JsonConvert.DeserializeObject(Of dtov_auditlargediscountreportlist)(SendRequest(json, "v_auditlargediscountreports"":"))
    Return res.v_auditlargediscountreports
  End Function

  ''' <summary>
  ''' Even report views get an update route here. Its rows are sent and returned exactly as in the
  ''' entity updates above.
  ''' </summary>
  Public Function UpdateV_AuditLargeDiscountReports(ByVal dto() As dtoV_AuditLargeDiscountReport, ua As UserAuth) As List(Of dtoV_AuditLargeDiscountReport)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_auditlargediscountreports/UpdateV_AuditLargeDiscountReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_auditlargediscountreportlist = JsonConvert.DeserializeObject(Of dtov_auditlargediscountreportlist)(SendRequest(json, "v_auditlargediscountreports"":"))
    Return res.v_auditlargediscountreports
  End Function

  ''' <summary>
  ''' Price override report query. The reply key and the returned member are both
  ''' v_auditpriceoverridesreports.
  ''' </summary>
  Public Function GetV_AuditPriceOverridesReports(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoV_AuditPriceOverridesReport)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_auditpriceoverridesreports/GetV_AuditPriceOverridesReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_auditpriceoverridesreportlist = JsonConvert.DeserializeObject(Of dtov_auditpriceoverridesreportlist)(SendRequest(json, "v_auditpriceoverridesreports"":"))
    Return res.v_auditpriceoverridesreports
  End Function

  ''' <summary>
  ''' This detail route shares the reply shape of the query route for price override reports, a list
  ''' under the same key.
  ''' </summary>
  Public Function GetV_AuditPriceOverridesReportWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoV_AuditPriceOverridesReport)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/v_auditpriceoverridesreports/GetV_AuditPriceOverridesReportWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtov_auditpriceoverridesreportlist = JsonConvert.DeserializeObject(Of dtov_auditpriceoverridesreportlist)(SendRequest(json, "v_auditpriceoverridesreports"":"))
    Return res.v_auditpriceoverridesreports
  End Function

  ''' <summary>
  ''' The update route for price override report rows sends the array in updatelist and returns the
  ''' list from the reply.
  ''' </summary>
  Public Function UpdateV_AuditPriceOverridesReports(ByVal dto() As dtoV_AuditPriceOverridesReport, ua As UserAuth) As List(Of dtoV_AuditPriceOverridesReport)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_auditpriceoverridesreports/UpdateV_AuditPriceOverridesReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_auditpriceoverridesreportlist = JsonConvert.DeserializeObject(Of dtov_auditpriceoverridesreportlist)(SendRequest(json, "v_auditpriceoverridesreports"":"))
    Return res.v_auditpriceoverridesreports
  End Function

  ''' <summary>
  ''' Removed-items report query. Its route segment, reply key and list member all use
  ''' v_auditremoveditemsreports.
  ''' </summary>
  Public Function GetV_AuditRemovedItemsReports(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoV_AuditRemovedItemsReport)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_auditremoveditemsreports/GetV_AuditRemovedItemsReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_auditremoveditemsreportlist = JsonConvert.DeserializeObject(Of dtov_auditremoveditemsreportlist)(SendRequest(json, "v_auditremoveditemsreports"":"))
    Return res.v_auditremoveditemsreports
  End Function

  ''' <summary>
  ''' A detail lookup by Id for removed-items report rows. It reads the same list member as the
  ''' query route.
  ''' </summary>
  Public Function GetV_AuditRemovedItemsReportWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoV_AuditRemovedItemsReport)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/v_auditremoveditemsreports/GetV_AuditRemovedItemsReportWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtov_auditremoveditemsreportlist = JsonConvert.DeserializeObject(Of dtov_auditremoveditemsreportlist)(SendRequest(json, "v_auditremoveditemsreports"":"))
    Return res.v_auditremoveditemsreports
  End Function

  ''' <summary>
  ''' The removed-items report update returns the reply list rather than echoing the array it sent.
  ''' </summary>
  Public Function UpdateV_AuditRemovedItemsReports(ByVal dto() As dtoV_AuditRemovedItemsReport, ua As UserAuth) As List(Of dtoV_AuditRemovedItemsReport)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_auditremoveditemsreports/UpdateV_AuditRemovedItemsReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_auditremoveditemsreportlist = JsonConvert.DeserializeObject(Of dtov_auditremoveditemsreportlist)(SendRequest(json, "v_auditremoveditemsreports"":"))
    Return res.v_auditremoveditemsreports
  End Function

  ''' <summary>
  ''' Return-sales report query. dq and ua are the only request fields set.
  ''' </summary>
  Public Function GetV_AuditReturnSalesReports(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoV_AuditReturnSalesReport)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_auditreturnsalesreports/GetV_AuditReturnSalesReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_auditreturnsalesreportlist = JsonConvert.DeserializeObject(Of dtov_auditreturnsalesreportlist)(SendRequest(json, "v_auditreturnsalesreports"":"))
    Return res.v_auditreturnsalesreports
  End Function

  ''' <summary>
  ''' The Id for a return-sales report detail travels in RequestwithDetails, and the result is a
  ''' list under v_auditreturnsalesreports.
  ''' </summary>
  Public Function GetV_AuditReturnSalesReportWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoV_AuditReturnSalesReport)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/v_auditreturnsalesreports/GetV_AuditReturnSalesReportWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtov_auditreturnsalesreportlist = JsonConvert.DeserializeObject(Of dtov_auditreturnsalesreportlist)(SendRequest(json, "v_auditreturnsalesreports"":"))
    Return res.v_auditreturnsalesreports
  End Function

  ''' <summary>
  ''' The return-sales report update sends updatelist with ua and reads its result under the same
  ''' key as the two methods above.
  ''' </summary>
  Public Function UpdateV_AuditReturnSalesReports(ByVal dto() As dtoV_AuditReturnSalesReport, ua As UserAuth) As List(Of dtoV_AuditReturnSalesReport)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_auditreturnsalesreports/UpdateV_AuditReturnSalesReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_auditreturnsalesreportlist = JsonConvert.DeserializeObject(Of dtov_auditreturnsalesreportlist)(SendRequest(json, "v_auditreturnsalesreports"":"))
    Return res.v_auditreturnsalesreports
  End Function

  ''' <summary>
  ''' Voided-sales report query. Its route segment and reply key are v_auditvoidedsalesreports.
  ''' </summary>
  Public Function GetV_AuditVoidedSalesReports(ByVal dq As DataQuery, ua As UserAuth) As List(Of dtoV_AuditVoidedSalesReport)
    Dim rqst As Request = New Request
    rqst.dq = dq
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_auditvoidedsalesreports/GetV_AuditVoidedSalesReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_auditvoidedsalesreportlist = JsonConvert.DeserializeObject(Of dtov_auditvoidedsalesreportlist)(SendRequest(json, "v_auditvoidedsalesreports"":"))
    Return res.v_auditvoidedsalesreports
  End Function

  ''' <summary>
  ''' Detail lookup for voided-sales report rows. It uses the same envelope variable name as the
  ''' other detail methods and the same reply key as the query route above.
  ''' </summary>
  Public Function GetV_AuditVoidedSalesReportWithDetails(ByVal Id As Decimal, ua As UserAuth) As List(Of dtoV_AuditVoidedSalesReport)
    Dim rqst As RequestwithDetails = New RequestwithDetails
    rqst.Id = Id
    rqst.ua = ua
    Dim url_request_Conflict As urlrequest = New urlrequest()
    url_request_Conflict.url = "/v_auditvoidedsalesreports/GetV_AuditVoidedSalesReportWithDetails"
    url_request_Conflict.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request_Conflict, Formatting.None)
    Dim res As dtov_auditvoidedsalesreportlist = JsonConvert.DeserializeObject(Of dtov_auditvoidedsalesreportlist)(SendRequest(json, "v_auditvoidedsalesreports"":"))
    Return res.v_auditvoidedsalesreports
  End Function

  ''' <summary>
  ''' Update for voided-sales report rows, built like every other update here. If the reply
  ''' deserializes to Nothing, reading v_auditvoidedsalesreports throws.
  ''' </summary>
  Public Function UpdateV_AuditVoidedSalesReports(ByVal dto() As dtoV_AuditVoidedSalesReport, ua As UserAuth) As List(Of dtoV_AuditVoidedSalesReport)
    Dim rqst As Request = New Request
    rqst.updatelist = dto
    rqst.ua = ua
    Dim url_request As urlrequest = New urlrequest()
    url_request.url = "/v_auditvoidedsalesreports/UpdateV_AuditVoidedSalesReports"
    url_request.body = JsonConvert.SerializeObject(rqst, Formatting.None)
    Dim json As String = JsonConvert.SerializeObject(url_request, Formatting.None)
    Dim res As dtov_auditvoidedsalesreportlist = JsonConvert.DeserializeObject(Of dtov_auditvoidedsalesreportlist)(SendRequest(json, "v_auditvoidedsalesreports"":"))
    Return res.v_auditvoidedsalesreports
  End Function

End Class
