Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json

Partial Public Class EmitterDataService

    ''' <summary>
    ''' Updates the listed v_mixmatchcriteriadtls
    ''' </summary>
    ''' <param name="dto">The v_mixmatchcriteriadtls to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the v_mixmatchcriteriadtls</param>
    ''' <returns>The updated v_mixmatchcriteriadtls - with new ids for added v_mixmatchcriteriadtls</returns>
    Public Function UpdateV_MixMatchCriteriaDtls(dto() As dtoV_MixMatchCriteriaDtl, ua As UserAuth) As List(Of dtoV_MixMatchCriteriaDtl)
        ' Every method here takes the same four steps in this order: build the request object,
        ' serialize it into the body string, serialize the url and body together, then send and
        ' read one named list from the reply. The body must already be a string before the outer
        ' object is serialized.
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/v_mixmatchcriteriadtls/UpdateV_MixMatchCriteriaDtls"
        ' The body is stored as a JSON string, not as a nested object, so the outer serialization
        ' escapes its quotes. The sent text looks like
        ' {"url":"/v_mixmatchcriteriadtls/UpdateV_MixMatchCriteriaDtls","body":"{\"...\":...}"}.
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' The second argument is the reply's list key followed by its closing quote and a colon.
        ' It spells the same name as the property returned two lines below, so change both
        ' together if the endpoint renames its list.
        Dim resp = SendRequest(sr, "v_mixmatchcriteriadtls"":")
        ' A Nothing reply makes DeserializeObject throw ArgumentNullException. An empty reply
        ' deserializes to Nothing, and the Return below then throws NullReferenceException. A
        ' reply without this key leaves the list property at whatever the list type sets by
        ' default.
        Dim fromJson As dtov_mixmatchcriteriadtllist = JsonConvert.DeserializeObject(Of dtov_mixmatchcriteriadtllist)(resp)
        Return fromJson.v_mixmatchcriteriadtls
    End Function
    ''' <summary>
    ''' Gets the list of refitems
    ''' </summary>
    ''' <param name="dq">Conditions to filter refitems</param>
    ''' <param name="ua">The user authorization for getting the refitems</param>
    ''' <returns>List of refitems</returns>
    Public Function GetRefItems(dq As DataQuery, ua As UserAuth) As List(Of dtoRefItem)
        ' Get methods fill dq and leave updatelist unset, and Update methods do the reverse, so
        ' one Request type serves both. The filter travels unchanged inside the body.
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/refitems/GetRefItems"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Get, WithDetails and Update for refitems all read the reply under the same "refitems"
        ' key, so dtorefitemlist must stay usable for all three.
        Dim resp = SendRequest(sr, "refitems"":")
        Dim fromJson As dtorefitemlist = JsonConvert.DeserializeObject(Of dtorefitemlist)(resp)
        Return fromJson.refitems
    End Function
    ''' <summary>
    ''' Gets the list of refitems
    ''' </summary>
    ''' <param name="Id">Identifier for the refitems</param>
    ''' <param name="ua">The user authorization for getting the refitems</param>
    ''' <returns>List of refitems</returns>
    Public Function GetRefItemWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefItem)
        ' RequestwithDetails carries a single id as text instead of a DataQuery filter.
        Dim r = New RequestwithDetails()
        ' CStr formats the Decimal with the current culture and keeps its scale. 42D gives "42"
        ' and 42.0D gives "42.0". Under a culture with a decimal comma, 12.5D gives "12,5". Only
        ' whole ids without trailing zeros give a plain digit string.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/refitems/GetRefItemWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "refitems"":")
        Dim fromJson As dtorefitemlist = JsonConvert.DeserializeObject(Of dtorefitemlist)(resp)
        ' This returns a list even though one id is sent, so a caller that wants one record must
        ' handle a list with no entries or a Nothing list.
        Return fromJson.refitems
    End Function
    ''' <summary>
    ''' Updates the listed refitems
    ''' </summary>
    ''' <param name="dto">The refitems to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the refitems</param>
    ''' <returns>The updated refitems - with new ids for added refitems</returns>
    Public Function UpdateRefItems(dto() As dtoRefItem, ua As UserAuth) As List(Of dtoRefItem)
        ' The whole array goes into updatelist in one request, and the reply is read back under
        ' the same key the Get methods use.
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/refitems/UpdateRefItems"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "refitems"":")
        Dim fromJson As dtorefitemlist = JsonConvert.DeserializeObject(Of dtorefitemlist)(resp)
        ' The returned list is deserialized from the reply, so records added by the server appear
        ' here and not in the dto array passed in.
        Return fromJson.refitems
    End Function
    ''' <summary>
    ''' Gets the list of taxs
    ''' </summary>
    ''' <param name="dq">Conditions to filter taxs</param>
    ''' <param name="ua">The user authorization for getting the taxs</param>
    ''' <returns>List of taxs</returns>
    Public Function GetTaxs(dq As DataQuery, ua As UserAuth) As List(Of dtoTax)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/taxs/GetTaxs"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' The key "taxs" is distinct from "v_taxs" used by GetV_Taxs, which returns dtoV_Tax
        ' records through a different list type.
        Dim resp = SendRequest(sr, "taxs"":")
        Dim fromJson As dtotaxlist = JsonConvert.DeserializeObject(Of dtotaxlist)(resp)
        Return fromJson.taxs
    End Function
    ''' <summary>
    ''' Gets the list of taxs
    ''' </summary>
    ''' <param name="Id">Identifier for the taxs</param>
    ''' <param name="ua">The user authorization for getting the taxs</param>
    ''' <returns>List of taxs</returns>
    Public Function GetTaxWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoTax)
        Dim r = New RequestwithDetails()
        ' Same culture and scale rule as the other WithDetails methods: 7D gives "7", 7.00D gives
        ' "7.00".
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/taxs/GetTaxWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' This reads the same "taxs" key as GetTaxs, so both share dtotaxlist.
        Dim resp = SendRequest(sr, "taxs"":")
        Dim fromJson As dtotaxlist = JsonConvert.DeserializeObject(Of dtotaxlist)(resp)
        Return fromJson.taxs
    End Function
    ''' <summary>
    ''' Updates the listed taxs
    ''' </summary>
    ''' <param name="dto">The taxs to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the taxs</param>
    ''' <returns>The updated taxs - with new ids for added taxs</returns>
    Public Function UpdateTaxs(dto() As dtoTax, ua As UserAuth) As List(Of dtoTax)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/taxs/UpdateTaxs"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' The reply key and list property match GetTaxs, so a change to dtotaxlist affects all
        ' three tax methods.
        Dim resp = SendRequest(sr, "taxs"":")
        Dim fromJson As dtotaxlist = JsonConvert.DeserializeObject(Of dtotaxlist)(resp)
        Return fromJson.taxs
    End Function
    ''' <summary>
    ''' Gets the list of refmixmatchs
    ''' </summary>
    ''' <param name="dq">Conditions to filter refmixmatchs</param>
    ''' <param name="ua">The user authorization for getting the refmixmatchs</param>
    ''' <returns>List of refmixmatchs</returns>
    Public Function GetRefMixMatchs(dq As DataQuery, ua As UserAuth) As List(Of dtoRefMixMatch)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/refmixmatchs/GetRefMixMatchs"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' This key and the property refmixmatchs returned below must name the same list.
        Dim resp = SendRequest(sr, "refmixmatchs"":")
        Dim fromJson As dtorefmixmatchlist = JsonConvert.DeserializeObject(Of dtorefmixmatchlist)(resp)
        Return fromJson.refmixmatchs
    End Function
    ''' <summary>
    ''' Gets the list of refmixmatchs
    ''' </summary>
    ''' <param name="Id">Identifier for the refmixmatchs</param>
    ''' <param name="ua">The user authorization for getting the refmixmatchs</param>
    ''' <returns>List of refmixmatchs</returns>
    Public Function GetRefMixMatchWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefMixMatch)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/refmixmatchs/GetRefMixMatchWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "refmixmatchs"":")
        Dim fromJson As dtorefmixmatchlist = JsonConvert.DeserializeObject(Of dtorefmixmatchlist)(resp)
        Return fromJson.refmixmatchs
    End Function
    ''' <summary>
    ''' Updates the listed refmixmatchs
    ''' </summary>
    ''' <param name="dto">The refmixmatchs to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the refmixmatchs</param>
    ''' <returns>The updated refmixmatchs - with new ids for added refmixmatchs</returns>
    Public Function UpdateRefMixMatchs(dto() As dtoRefMixMatch, ua As UserAuth) As List(Of dtoRefMixMatch)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/refmixmatchs/UpdateRefMixMatchs"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "refmixmatchs" key as the Get methods.
        Dim resp = SendRequest(sr, "refmixmatchs"":")
        Dim fromJson As dtorefmixmatchlist = JsonConvert.DeserializeObject(Of dtorefmixmatchlist)(resp)
        Return fromJson.refmixmatchs
    End Function
    ''' <summary>
    ''' Gets the list of promos
    ''' </summary>
    ''' <param name="dq">Conditions to filter promos</param>
    ''' <param name="ua">The user authorization for getting the promos</param>
    ''' <returns>List of promos</returns>
    Public Function GetPromos(dq As DataQuery, ua As UserAuth) As List(Of dtoPromo)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/promos/GetPromos"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' This key and the property promos returned below must name the same list.
        Dim resp = SendRequest(sr, "promos"":")
        Dim fromJson As dtopromolist = JsonConvert.DeserializeObject(Of dtopromolist)(resp)
        Return fromJson.promos
    End Function
    ''' <summary>
    ''' Gets the list of promos
    ''' </summary>
    ''' <param name="Id">Identifier for the promos</param>
    ''' <param name="ua">The user authorization for getting the promos</param>
    ''' <returns>List of promos</returns>
    Public Function GetPromoWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoPromo)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/promos/GetPromoWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "promos"":")
        Dim fromJson As dtopromolist = JsonConvert.DeserializeObject(Of dtopromolist)(resp)
        Return fromJson.promos
    End Function
    ''' <summary>
    ''' Updates the listed promos
    ''' </summary>
    ''' <param name="dto">The promos to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the promos</param>
    ''' <returns>The updated promos - with new ids for added promos</returns>
    Public Function UpdatePromos(dto() As dtoPromo, ua As UserAuth) As List(Of dtoPromo)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/promos/UpdatePromos"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "promos" key as the Get methods.
        Dim resp = SendRequest(sr, "promos"":")
        Dim fromJson As dtopromolist = JsonConvert.DeserializeObject(Of dtopromolist)(resp)
        Return fromJson.promos
    End Function
    ''' <summary>
    ''' Gets the list of promoitems
    ''' </summary>
    ''' <param name="dq">Conditions to filter promoitems</param>
    ''' <param name="ua">The user authorization for getting the promoitems</param>
    ''' <returns>List of promoitems</returns>
    Public Function GetPromoItems(dq As DataQuery, ua As UserAuth) As List(Of dtoPromoItem)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/promoitems/GetPromoItems"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' "promoitems" is its own key and list type, separate from "promos".
        Dim resp = SendRequest(sr, "promoitems"":")
        Dim fromJson As dtopromoitemlist = JsonConvert.DeserializeObject(Of dtopromoitemlist)(resp)
        Return fromJson.promoitems
    End Function
    ''' <summary>
    ''' Gets the list of promoitems
    ''' </summary>
    ''' <param name="Id">Identifier for the promoitems</param>
    ''' <param name="ua">The user authorization for getting the promoitems</param>
    ''' <returns>List of promoitems</returns>
    Public Function GetPromoItemWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoPromoItem)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/promoitems/GetPromoItemWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "promoitems"":")
        Dim fromJson As dtopromoitemlist = JsonConvert.DeserializeObject(Of dtopromoitemlist)(resp)
        Return fromJson.promoitems
    End Function
    ''' <summary>
    ''' Updates the listed promoitems
    ''' </summary>
    ''' <param name="dto">The promoitems to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the promoitems</param>
    ''' <returns>The updated promoitems - with new ids for added promoitems</returns>
    Public Function UpdatePromoItems(dto() As dtoPromoItem, ua As UserAuth) As List(Of dtoPromoItem)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/promoitems/UpdatePromoItems"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "promoitems" key as the Get methods.
        Dim resp = SendRequest(sr, "promoitems"":")
        Dim fromJson As dtopromoitemlist = JsonConvert.DeserializeObject(Of dtopromoitemlist)(resp)
        Return fromJson.promoitems
    End Function
    ''' <summary>
    ''' Gets the list of reportcategorys
    ''' </summary>
    ''' <param name="dq">Conditions to filter reportcategorys</param>
    ''' <param name="ua">The user authorization for getting the reportcategorys</param>
    ''' <returns>List of reportcategorys</returns>
    Public Function GetReportCategorys(dq As DataQuery, ua As UserAuth) As List(Of dtoReportCategory)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/reportcategorys/GetReportCategorys"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' The key keeps the spelling "reportcategorys" used by the url and by the list property.
        ' All three must match.
        Dim resp = SendRequest(sr, "reportcategorys"":")
        Dim fromJson As dtoreportcategorylist = JsonConvert.DeserializeObject(Of dtoreportcategorylist)(resp)
        Return fromJson.reportcategorys
    End Function
    ''' <summary>
    ''' Gets the list of reportcategorys
    ''' </summary>
    ''' <param name="Id">Identifier for the reportcategorys</param>
    ''' <param name="ua">The user authorization for getting the reportcategorys</param>
    ''' <returns>List of reportcategorys</returns>
    Public Function GetReportCategoryWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoReportCategory)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/reportcategorys/GetReportCategoryWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "reportcategorys"":")
        Dim fromJson As dtoreportcategorylist = JsonConvert.DeserializeObject(Of dtoreportcategorylist)(resp)
        Return fromJson.reportcategorys
    End Function
    ''' <summary>
    ''' Updates the listed reportcategorys
    ''' </summary>
    ''' <param name="dto">The reportcategorys to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the reportcategorys</param>
    ''' <returns>The updated reportcategorys - with new ids for added reportcategorys</returns>
    Public Function UpdateReportCategorys(dto() As dtoReportCategory, ua As UserAuth) As List(Of dtoReportCategory)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/reportcategorys/UpdateReportCategorys"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "reportcategorys" key as the Get methods.
        Dim resp = SendRequest(sr, "reportcategorys"":")
        Dim fromJson As dtoreportcategorylist = JsonConvert.DeserializeObject(Of dtoreportcategorylist)(resp)
        Return fromJson.reportcategorys
    End Function
    ''' <summary>
    ''' Gets the list of reportnames
    ''' </summary>
    ''' <param name="dq">Conditions to filter reportnames</param>
    ''' <param name="ua">The user authorization for getting the reportnames</param>
    ''' <returns>List of reportnames</returns>
    Public Function GetReportNames(dq As DataQuery, ua As UserAuth) As List(Of dtoReportName)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/reportnames/GetReportNames"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' This key and the property reportnames returned below must name the same list.
        Dim resp = SendRequest(sr, "reportnames"":")
        Dim fromJson As dtoreportnamelist = JsonConvert.DeserializeObject(Of dtoreportnamelist)(resp)
        Return fromJson.reportnames
    End Function
    ''' <summary>
    ''' Gets the list of reportnames
    ''' </summary>
    ''' <param name="Id">Identifier for the reportnames</param>
    ''' <param name="ua">The user authorization for getting the reportnames</param>
    ''' <returns>List of reportnames</returns>
    Public Function GetReportNameWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoReportName)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/reportnames/GetReportNameWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "reportnames"":")
        Dim fromJson As dtoreportnamelist = JsonConvert.DeserializeObject(Of dtoreportnamelist)(resp)
        Return fromJson.reportnames
    End Function
    ''' <summary>
    ''' Updates the listed reportnames
    ''' </summary>
    ''' <param name="dto">The reportnames to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the reportnames</param>
    ''' <returns>The updated reportnames - with new ids for added reportnames</returns>
    Public Function UpdateReportNames(dto() As dtoReportName, ua As UserAuth) As List(Of dtoReportName)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/reportnames/UpdateReportNames"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "reportnames" key as the Get methods.
        Dim resp = SendRequest(sr, "reportnames"":")
        Dim fromJson As dtoreportnamelist = JsonConvert.DeserializeObject(Of dtoreportnamelist)(resp)
        Return fromJson.reportnames
    End Function
    ''' <summary>
    ''' Gets the list of securityobjects
    ''' </summary>
    ''' <param name="dq">Conditions to filter securityobjects</param>
    ''' <param name="ua">The user authorization for getting the securityobjects</param>
    ''' <returns>List of securityobjects</returns>
    Public Function GetSecurityObjects(dq As DataQuery, ua As UserAuth) As List(Of dtoSecurityObject)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/securityobjects/GetSecurityObjects"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' This key and the property securityobjects returned below must name the same list.
        Dim resp = SendRequest(sr, "securityobjects"":")
        Dim fromJson As dtosecurityobjectlist = JsonConvert.DeserializeObject(Of dtosecurityobjectlist)(resp)
        Return fromJson.securityobjects
    End Function
    ''' <summary>
    ''' Gets the list of securityobjects
    ''' </summary>
    ''' <param name="Id">Identifier for the securityobjects</param>
    ''' <param name="ua">The user authorization for getting the securityobjects</param>
    ''' <returns>List of securityobjects</returns>
    Public Function GetSecurityObjectWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoSecurityObject)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/securityobjects/GetSecurityObjectWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "securityobjects"":")
        Dim fromJson As dtosecurityobjectlist = JsonConvert.DeserializeObject(Of dtosecurityobjectlist)(resp)
        Return fromJson.securityobjects
    End Function
    ''' <summary>
    ''' Updates the listed securityobjects
    ''' </summary>
    ''' <param name="dto">The securityobjects to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the securityobjects</param>
    ''' <returns>The updated securityobjects - with new ids for added securityobjects</returns>
    Public Function UpdateSecurityObjects(dto() As dtoSecurityObject, ua As UserAuth) As List(Of dtoSecurityObject)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/securityobjects/UpdateSecurityObjects"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "securityobjects" key as the Get methods.
        Dim resp = SendRequest(sr, "securityobjects"":")
        Dim fromJson As dtosecurityobjectlist = JsonConvert.DeserializeObject(Of dtosecurityobjectlist)(resp)
        Return fromJson.securityobjects
    End Function
    ''' <summary>
    ''' Gets the list of useractions
    ''' </summary>
    ''' <param name="dq">Conditions to filter useractions</param>
    ''' <param name="ua">The user authorization for getting the useractions</param>
    ''' <returns>List of useractions</returns>
    Public Function GetUserActions(dq As DataQuery, ua As UserAuth) As List(Of dtoUserAction)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/useractions/GetUserActions"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' This key and the property useractions returned below must name the same list.
        Dim resp = SendRequest(sr, "useractions"":")
        Dim fromJson As dtouseractionlist = JsonConvert.DeserializeObject(Of dtouseractionlist)(resp)
        Return fromJson.useractions
    End Function
    ''' <summary>
    ''' Gets the list of useractions
    ''' </summary>
    ''' <param name="Id">Identifier for the useractions</param>
    ''' <param name="ua">The user authorization for getting the useractions</param>
    ''' <returns>List of useractions</returns>
    Public Function GetUserActionWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoUserAction)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/useractions/GetUserActionWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "useractions"":")
        Dim fromJson As dtouseractionlist = JsonConvert.DeserializeObject(Of dtouseractionlist)(resp)
        Return fromJson.useractions
    End Function
    ''' <summary>
    ''' Updates the listed useractions
    ''' </summary>
    ''' <param name="dto">The useractions to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the useractions</param>
    ''' <returns>The updated useractions - with new ids for added useractions</returns>
    Public Function UpdateUserActions(dto() As dtoUserAction, ua As UserAuth) As List(Of dtoUserAction)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/useractions/UpdateUserActions"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "useractions" key as the Get methods.
        Dim resp = SendRequest(sr, "useractions"":")
        Dim fromJson As dtouseractionlist = JsonConvert.DeserializeObject(Of dtouseractionlist)(resp)
        Return fromJson.useractions
    End Function
    ''' <summary>
    ''' Gets the list of v_regs
    ''' </summary>
    ''' <param name="dq">Conditions to filter v_regs</param>
    ''' <param name="ua">The user authorization for getting the v_regs</param>
    ''' <returns>List of v_regs</returns>
    Public Function GetV_Regs(dq As DataQuery, ua As UserAuth) As List(Of dtoV_Reg)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/v_regs/GetV_Regs"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' The key keeps the underscore and lower case of "v_regs", matching the url segment and
        ' the list property.
        Dim resp = SendRequest(sr, "v_regs"":")
        Dim fromJson As dtov_reglist = JsonConvert.DeserializeObject(Of dtov_reglist)(resp)
        Return fromJson.v_regs
    End Function
    ''' <summary>
    ''' Gets the list of v_regs
    ''' </summary>
    ''' <param name="Id">Identifier for the v_regs</param>
    ''' <param name="ua">The user authorization for getting the v_regs</param>
    ''' <returns>List of v_regs</returns>
    Public Function GetV_RegWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Reg)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/v_regs/GetV_RegWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "v_regs"":")
        Dim fromJson As dtov_reglist = JsonConvert.DeserializeObject(Of dtov_reglist)(resp)
        Return fromJson.v_regs
    End Function
    ''' <summary>
    ''' Updates the listed v_regs
    ''' </summary>
    ''' <param name="dto">The v_regs to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the v_regs</param>
    ''' <returns>The updated v_regs - with new ids for added v_regs</returns>
    Public Function UpdateV_Regs(dto() As dtoV_Reg, ua As UserAuth) As List(Of dtoV_Reg)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/v_regs/UpdateV_Regs"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "v_regs" key as the Get methods.
        Dim resp = SendRequest(sr, "v_regs"":")
        Dim fromJson As dtov_reglist = JsonConvert.DeserializeObject(Of dtov_reglist)(resp)
        Return fromJson.v_regs
    End Function
    ''' <summary>
    ''' Gets the list of regbalbatchsettles
    ''' </summary>
    ''' <param name="dq">Conditions to filter regbalbatchsettles</param>
    ''' <param name="ua">The user authorization for getting the regbalbatchsettles</param>
    ''' <returns>List of regbalbatchsettles</returns>
    Public Function GetRegBalBatchSettles(dq As DataQuery, ua As UserAuth) As List(Of dtoRegBalBatchSettle)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/regbalbatchsettles/GetRegBalBatchSettles"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' "regbalbatchsettles" and "regbalbatchdeposits" are separate keys with separate list
        ' types, despite the shared prefix.
        Dim resp = SendRequest(sr, "regbalbatchsettles"":")
        Dim fromJson As dtoregbalbatchsettlelist = JsonConvert.DeserializeObject(Of dtoregbalbatchsettlelist)(resp)
        Return fromJson.regbalbatchsettles
    End Function
    ''' <summary>
    ''' Gets the list of regbalbatchsettles
    ''' </summary>
    ''' <param name="Id">Identifier for the regbalbatchsettles</param>
    ''' <param name="ua">The user authorization for getting the regbalbatchsettles</param>
    ''' <returns>List of regbalbatchsettles</returns>
    Public Function GetRegBalBatchSettleWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRegBalBatchSettle)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/regbalbatchsettles/GetRegBalBatchSettleWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "regbalbatchsettles"":")
        Dim fromJson As dtoregbalbatchsettlelist = JsonConvert.DeserializeObject(Of dtoregbalbatchsettlelist)(resp)
        Return fromJson.regbalbatchsettles
    End Function
    ''' <summary>
    ''' Updates the listed regbalbatchsettles
    ''' </summary>
    ''' <param name="dto">The regbalbatchsettles to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the regbalbatchsettles</param>
    ''' <returns>The updated regbalbatchsettles - with new ids for added regbalbatchsettles</returns>
    Public Function UpdateRegBalBatchSettles(dto() As dtoRegBalBatchSettle, ua As UserAuth) As List(Of dtoRegBalBatchSettle)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/regbalbatchsettles/UpdateRegBalBatchSettles"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "regbalbatchsettles" key as the Get methods.
        Dim resp = SendRequest(sr, "regbalbatchsettles"":")
        Dim fromJson As dtoregbalbatchsettlelist = JsonConvert.DeserializeObject(Of dtoregbalbatchsettlelist)(resp)
        Return fromJson.regbalbatchsettles
    End Function
    ''' <summary>
    ''' Gets the list of regbalbatchdeposits
    ''' </summary>
    ''' <param name="dq">Conditions to filter regbalbatchdeposits</param>
    ''' <param name="ua">The user authorization for getting the regbalbatchdeposits</param>
    ''' <returns>List of regbalbatchdeposits</returns>
    Public Function GetRegBalBatchDeposits(dq As DataQuery, ua As UserAuth) As List(Of dtoRegBalBatchDeposit)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/regbalbatchdeposits/GetRegBalBatchDeposits"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' This key and the property regbalbatchdeposits returned below must name the same list.
        Dim resp = SendRequest(sr, "regbalbatchdeposits"":")
        Dim fromJson As dtoregbalbatchdepositlist = JsonConvert.DeserializeObject(Of dtoregbalbatchdepositlist)(resp)
        Return fromJson.regbalbatchdeposits
    End Function
    ''' <summary>
    ''' Gets the list of regbalbatchdeposits
    ''' </summary>
    ''' <param name="Id">Identifier for the regbalbatchdeposits</param>
    ''' <param name="ua">The user authorization for getting the regbalbatchdeposits</param>
    ''' <returns>List of regbalbatchdeposits</returns>
    Public Function GetRegBalBatchDepositWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRegBalBatchDeposit)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/regbalbatchdeposits/GetRegBalBatchDepositWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "regbalbatchdeposits"":")
        Dim fromJson As dtoregbalbatchdepositlist = JsonConvert.DeserializeObject(Of dtoregbalbatchdepositlist)(resp)
        Return fromJson.regbalbatchdeposits
    End Function
    ''' <summary>
    ''' Updates the listed regbalbatchdeposits
    ''' </summary>
    ''' <param name="dto">The regbalbatchdeposits to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the regbalbatchdeposits</param>
    ''' <returns>The updated regbalbatchdeposits - with new ids for added regbalbatchdeposits</returns>
    Public Function UpdateRegBalBatchDeposits(dto() As dtoRegBalBatchDeposit, ua As UserAuth) As List(Of dtoRegBalBatchDeposit)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/regbalbatchdeposits/UpdateRegBalBatchDeposits"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "regbalbatchdeposits" key as the Get methods.
        Dim resp = SendRequest(sr, "regbalbatchdeposits"":")
        Dim fromJson As dtoregbalbatchdepositlist = JsonConvert.DeserializeObject(Of dtoregbalbatchdepositlist)(resp)
        Return fromJson.regbalbatchdeposits
    End Function
    ''' <summary>
    ''' Gets the list of cashiertimes
    ''' </summary>
    ''' <param name="dq">Conditions to filter cashiertimes</param>
    ''' <param name="ua">The user authorization for getting the cashiertimes</param>
    ''' <returns>List of cashiertimes</returns>
    Public Function GetCashierTimes(dq As DataQuery, ua As UserAuth) As List(Of dtoCashierTime)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/cashiertimes/GetCashierTimes"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' This key and the property cashiertimes returned below must name the same list.
        Dim resp = SendRequest(sr, "cashiertimes"":")
        Dim fromJson As dtocashiertimelist = JsonConvert.DeserializeObject(Of dtocashiertimelist)(resp)
        Return fromJson.cashiertimes
    End Function
    ''' <summary>
    ''' Gets the list of cashiertimes
    ''' </summary>
    ''' <param name="Id">Identifier for the cashiertimes</param>
    ''' <param name="ua">The user authorization for getting the cashiertimes</param>
    ''' <returns>List of cashiertimes</returns>
    Public Function GetCashierTimeWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoCashierTime)
        Dim r = New RequestwithDetails()
        ' CStr follows the current culture and keeps any trailing zeros of the Decimal.
        r.Id = CStr(Id)
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/cashiertimes/GetCashierTimeWithDetails"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        Dim resp = SendRequest(sr, "cashiertimes"":")
        Dim fromJson As dtocashiertimelist = JsonConvert.DeserializeObject(Of dtocashiertimelist)(resp)
        Return fromJson.cashiertimes
    End Function
    ''' <summary>
    ''' Updates the listed cashiertimes
    ''' </summary>
    ''' <param name="dto">The cashiertimes to update (must be array)</param>
    ''' <param name="ua">The user authorization for updating the cashiertimes</param>
    ''' <returns>The updated cashiertimes - with new ids for added cashiertimes</returns>
    Public Function UpdateCashierTimes(dto() As dtoCashierTime, ua As UserAuth) As List(Of dtoCashierTime)
        Dim r = New Request()
        r.updatelist = dto
        r.ua = ua
        Dim u = New urlrequest()
        u.url = "/cashiertimes/UpdateCashierTimes"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' Update replies are read under the same "cashiertimes" key as the Get methods.
        Dim resp = SendRequest(sr, "cashiertimes"":")
        Dim fromJson As dtocashiertimelist = JsonConvert.DeserializeObject(Of dtocashiertimelist)(resp)
        Return fromJson.cashiertimes
    End Function
    ''' <summary>
    ''' Gets the list of v_taxs
    ''' </summary>
    ''' <param name="dq">Conditions to filter v_taxs</param>
    ''' <param name="ua">The user authorization for getting the v_taxs</param>
    ''' <returns>List of v_taxs</returns>
    Public Function GetV_Taxs(dq As DataQuery, ua As UserAuth) As List(Of dtoV_Tax)
        Dim r = New Request()
        r.dq = dq
        r.ua = ua
        Dim u = New urlrequest()
        ' This url sits under "/v_taxs", not "/taxs", so it reaches a different endpoint from
        ' GetTaxs.
        u.url = "/v_taxs/GetV_Taxs"
        u.body = JsonConvert.SerializeObject(r, Formatting.None)
        Dim sr = JsonConvert.SerializeObject(u, Formatting.None)
        ' This key and the property v_taxs returned below must name the same list, which is read
        ' through dtov_taxlist, not dtotaxlist.
        Dim resp = SendRequest(sr, "v_taxs"":")
        Dim fromJson As dtov_taxlist = JsonConvert.DeserializeObject(Of dtov_taxlist)(resp)
        Return fromJson.v_taxs
    End Function
End Class
