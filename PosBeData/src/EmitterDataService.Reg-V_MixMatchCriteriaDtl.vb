' Turns typed calls for each server route group into JSON requests and typed lists, all going
' through the class's SendRequest. Every method builds an inner payload, either a Request carrying
' a DataQuery or an update array, or a RequestwithDetails carrying one Id, and always adds the
' caller's UserAuth. It serializes that payload, sets it as the body of a urlrequest next to the
' route path, serializes the urlrequest again, and passes it to SendRequest with the reply's
' collection key. The reply text is deserialized into the route's list wrapper, and the list
' property named after the route is returned. No state is kept between calls, so they can run in
' any order; only the path, the key string and the wrapper type differ from one method to the
' next.
Imports Newtonsoft.Json
Imports PosCommon
Imports EMLong = Emitter.XConversion.emLong
Imports GalriVik
Imports FileHelpers
Imports System.Security.Cryptography.X509Certificates

Partial Public Class EmitterDataService

    ''' <summary>
    ''' Fetches the reg records for one Id. The result is still a list even though one Id is sent,
    ''' so callers must check what came back before reading an element.
    ''' </summary>
    Public Function GetRegWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoReg)
        ' Only Id and ua are set on this payload. Nothing else from the caller reaches the server
        ' on a detail fetch.
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/regs/GetRegWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        ' The doubled quote inside the interpolated string is VB's escape for one quote character.
        ' The second argument is the text regs": — the collection property name as it appears in
        ' the reply JSON, minus its opening quote.
        Dim res = SendRequest(urlrs, $"regs"":")
        ' SendRequest's text goes straight to Json.NET here. A Nothing reply makes
        ' DeserializeObject throw ArgumentNullException. A reply of literal null yields Nothing,
        ' so the next line throws NullReferenceException.
        Dim respobj = JsonConvert.DeserializeObject(Of dtoreglist)(res)
        Return respobj.regs
    End Function
    ''' <summary>
    ''' Sends the whole dto array in one request as updatelist, with dq left at its default. The
    ''' returned list is a separate object deserialized from the reply under regs, not the array
    ''' passed in, so callers wanting the server's values must use the return value.
    ''' </summary>
    Public Function UpdateRegs(dto() As dtoReg, ua As UserAuth) As List(Of dtoReg)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/regs/UpdateRegs"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"regs"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtoreglist)(res)
        Return respobj.regs
End Function
    ''' <summary>
    ''' Same shape as the other list fetches, except that it tolerates a Nothing reply from
    ''' SendRequest.
    ''' </summary>
    Public Function GetRefPOSAdminSettings(dq As DataQuery, ua As UserAuth) As List(Of dtoRefPOSAdminSetting)
        Dim req As New Request
        ' The DataQuery is passed through unchanged, and no filtering is applied on this side;
        ' updatelist stays at its default on read calls like this one.
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refposadminsettings/GetRefPOSAdminSettings"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refposadminsettings"":")
        Dim respobj = New dtorefposadminsettinglist
        If (res IsNot Nothing) Then
            respobj = JsonConvert.DeserializeObject(Of dtorefposadminsettinglist)(res)
        End If

        Return respobj.refposadminsettings
    End Function
    ''' <summary>
    ''' Unlike GetRefPOSAdminSettings, this detail fetch has no Nothing guard, so a missing reply
    ''' reaches the caller as an exception.
    ''' </summary>
    Public Function GetRefPOSAdminSettingWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefPOSAdminSetting)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refposadminsettings/GetRefPOSAdminSettingWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refposadminsettings"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefposadminsettinglist)(res)
        Return respobj.refposadminsettings
End Function
    ''' <summary>
    ''' All three admin-setting calls share the refposadminsettings key and the
    ''' dtorefposadminsettinglist wrapper, so reads and writes parse their replies identically.
    ''' </summary>
    Public Function UpdateRefPOSAdminSettings(dto() As dtoRefPOSAdminSetting, ua As UserAuth) As List(Of dtoRefPOSAdminSetting)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refposadminsettings/UpdateRefPOSAdminSettings"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refposadminsettings"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefposadminsettinglist)(res)
        Return respobj.refposadminsettings
End Function
    ''' <summary>
    ''' The route segment, the key passed to SendRequest and the property read from
    ''' dtorefsettinglist all spell refsettings. A new entity copied from this pattern needs all
    ''' three kept in step, or the returned list comes from the wrong property.
    ''' </summary>
    Public Function GetRefSettings(dq As DataQuery, ua As UserAuth) As List(Of dtoRefSetting)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refsettings/GetRefSettings"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refsettings"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefsettinglist)(res)
        Return respobj.refsettings
    End Function
    ''' <summary>
    ''' Although the route name ends in WithDetails, the reply is read into the same list wrapper as
    ''' the plain fetch. Any extra detail must therefore arrive inside the dtoRefSetting items
    ''' themselves.
    ''' </summary>
    Public Function GetRefSettingWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefSetting)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refsettings/GetRefSettingWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refsettings"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefsettinglist)(res)
        Return respobj.refsettings
    End Function
    ''' <summary>
    ''' The array is sent with no length check, so an empty array still produces a round trip with
    ''' an empty updatelist; how that is handled is decided by the server's reply.
    ''' </summary>
    Public Function UpdateRefSettings(dto() As dtoRefSetting, ua As UserAuth) As List(Of dtoRefSetting)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refsettings/UpdateRefSettings"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refsettings"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefsettinglist)(res)
        Return respobj.refsettings
    End Function
    ''' <summary>
    ''' Request serves both reads and writes. Here only dq and ua are set, mirroring how the Update
    ''' methods set only updatelist and ua.
    ''' </summary>
    Public Function GetRefKeyActions(dq As DataQuery, ua As UserAuth) As List(Of dtoRefKeyAction)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refkeyactions/GetRefKeyActions"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refkeyactions"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefkeyactionlist)(res)
        Return respobj.refkeyactions
    End Function
    ''' <summary>
    ''' The Decimal Id travels as a JSON number with no validation here. A zero or unknown Id is
    ''' sent as is, and the outcome depends entirely on what the server returns.
    ''' </summary>
    Public Function GetRefKeyActionWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefKeyAction)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refkeyactions/GetRefKeyActionWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refkeyactions"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefkeyactionlist)(res)
        Return respobj.refkeyactions
    End Function
    ''' <summary>
    ''' Each update is a single round trip with no retry or partial-failure handling. An exception
    ''' from SendRequest or Json.NET propagates to the caller, and no returned list is available in
    ''' that case.
    ''' </summary>
    Public Function UpdateRefKeyActions(dto() As dtoRefKeyAction, ua As UserAuth) As List(Of dtoRefKeyAction)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refkeyactions/UpdateRefKeyActions"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refkeyactions"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefkeyactionlist)(res)
        Return respobj.refkeyactions
    End Function
    ''' <summary>
    ''' Routes prefixed v_ use the same three-call pattern as the ref routes. The lowercase
    ''' v_submenus segment appears in the path, the key and the wrapper property alike.
    ''' </summary>
    Public Function GetV_SubMenus(dq As DataQuery, ua As UserAuth) As List(Of dtoV_SubMenu)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_submenus/GetV_SubMenus"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_submenus"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_submenulist)(res)
        Return respobj.v_submenus
    End Function
    ''' <summary>
    ''' Both serialization steps use Json.NET's default settings. Property names therefore go out as
    ''' declared on RequestwithDetails and urlrequest, unless those classes carry their own
    ''' attributes.
    ''' </summary>
    Public Function GetV_SubMenuWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_SubMenu)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_submenus/GetV_SubMenuWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_submenus"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_submenulist)(res)
        Return respobj.v_submenus
    End Function
    ''' <summary>
    ''' The UserAuth sits inside the inner body rather than on the urlrequest. Every call, writes
    ''' included, thus carries the caller's UserAuth within the escaped payload string.
    ''' </summary>
    Public Function UpdateV_SubMenus(dto() As dtoV_SubMenu, ua As UserAuth) As List(Of dtoV_SubMenu)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_submenus/UpdateV_SubMenus"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_submenus"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_submenulist)(res)
        Return respobj.v_submenus
    End Function
    ''' <summary>
    ''' The DataQuery decides which price-change rows come back. A Nothing dq is still sent,
    ''' serialized as null, and the reply is read under v_price_changes.
    ''' </summary>
    Public Function GetV_Price_Changes(dq As DataQuery, ua As UserAuth) As List(Of dtoV_Price_Change)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_price_changes/GetV_Price_Changes"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_price_changes"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_price_changelist)(res)
        Return respobj.v_price_changes
    End Function
    Public Function GetV_Price_ChangeWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Price_Change)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_price_changes/GetV_Price_ChangeWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_price_changes"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_price_changelist)(res)
        Return respobj.v_price_changes
    End Function
    ''' <summary>
    ''' No reply is checked for an error field before parsing. A reply that lacks v_price_changes
    ''' still deserializes, because Json.NET skips missing properties, and the method returns the
    ''' wrapper's default for that list.
    ''' </summary>
    Public Function UpdateV_Price_Changes(dto() As dtoV_Price_Change, ua As UserAuth) As List(Of dtoV_Price_Change)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_price_changes/UpdateV_Price_Changes"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_price_changes"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_price_changelist)(res)
        Return respobj.v_price_changes
    End Function
    ''' <summary>
    ''' The same Request type carries dq here and updatelist in UpdateV_VendorMfgs. A change to
    ''' Request's shape therefore alters the body of every Request-based call in this class at once.
    ''' </summary>
    Public Function GetV_VendorMfgs(dq As DataQuery, ua As UserAuth) As List(Of dtoV_VendorMfg)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_vendormfgs/GetV_VendorMfgs"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_vendormfgs"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_vendormfglist)(res)
        Return respobj.v_vendormfgs
    End Function
    Public Function GetV_VendorMfgWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_VendorMfg)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_vendormfgs/GetV_VendorMfgWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_vendormfgs"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_vendormfglist)(res)
        Return respobj.v_vendormfgs
    End Function
    ''' <summary>
    ''' The returned list reflects the server's reply after the write, so it can differ from the dto
    ''' array the caller supplied.
    ''' </summary>
    Public Function UpdateV_VendorMfgs(dto() As dtoV_VendorMfg, ua As UserAuth) As List(Of dtoV_VendorMfg)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_vendormfgs/UpdateV_VendorMfgs"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_vendormfgs"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_vendormfglist)(res)
        Return respobj.v_vendormfgs
    End Function
    ''' <summary>
    ''' Customer lookup by DataQuery. No filtering, sorting or trimming is applied here, and the
    ''' list received is returned exactly as deserialized.
    ''' </summary>
    Public Function GetV_Customers(dq As DataQuery, ua As UserAuth) As List(Of dtoV_Customer)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_customers/GetV_Customers"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_customers"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_customerlist)(res)
        Return respobj.v_customers
    End Function
    ''' <summary>
    ''' dtov_customerlist is shared by the list fetch, this detail fetch and the update. Renaming
    ''' its v_customers property affects all three methods.
    ''' </summary>
    Public Function GetV_CustomerWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_Customer)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_customers/GetV_CustomerWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_customers"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_customerlist)(res)
        Return respobj.v_customers
    End Function
    ''' <summary>
    ''' Json.NET serializes arrays in element order, so updatelist in the body lists the customers
    ''' in the same order as the caller's array.
    ''' </summary>
    Public Function UpdateV_Customers(dto() As dtoV_Customer, ua As UserAuth) As List(Of dtoV_Customer)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_customers/UpdateV_Customers"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_customers"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_customerlist)(res)
        Return respobj.v_customers
    End Function
    ''' <summary>
    ''' Customer cards follow the same key convention: the customercards": marker passed to
    ''' SendRequest and the property read from dtocustomercardlist name the same collection.
    ''' </summary>
    Public Function GetCustomerCards(dq As DataQuery, ua As UserAuth) As List(Of dtoCustomerCard)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/customercards/GetCustomerCards"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"customercards"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtocustomercardlist)(res)
        Return respobj.customercards
    End Function
    Public Function GetCustomerCardWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoCustomerCard)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/customercards/GetCustomerCardWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"customercards"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtocustomercardlist)(res)
        Return respobj.customercards
    End Function
    ''' <summary>
    ''' Card updates go out as a single request. Splitting a large array into several calls is left
    ''' to the caller, since nothing here limits the size.
    ''' </summary>
    Public Function UpdateCustomerCards(dto() As dtoCustomerCard, ua As UserAuth) As List(Of dtoCustomerCard)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/customercards/UpdateCustomerCards"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"customercards"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtocustomercardlist)(res)
        Return respobj.customercards
    End Function
    ''' <summary>
    ''' Filtered fetch for card companies. A reply of literal null ends in a NullReferenceException
    ''' at the Return, as in the other unguarded fetches.
    ''' </summary>
    Public Function GetRefCardCos(dq As DataQuery, ua As UserAuth) As List(Of dtoRefCardCo)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refcardcos/GetRefCardCos"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refcardcos"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefcardcolist)(res)
        Return respobj.refcardcos
    End Function
    Public Function GetRefCardCoWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefCardCo)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refcardcos/GetRefCardCoWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refcardcos"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefcardcolist)(res)
        Return respobj.refcardcos
    End Function
    Public Function UpdateRefCardCos(dto() As dtoRefCardCo, ua As UserAuth) As List(Of dtoRefCardCo)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/refcardcos/UpdateRefCardCos"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"refcardcos"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtorefcardcolist)(res)
        Return respobj.refcardcos
    End Function
    ''' <summary>
    ''' Even the date-summary route takes its filter only through the DataQuery. No date values are
    ''' added by this method, so any range must already be set in dq.
    ''' </summary>
    Public Function GetSalesSumByDates(dq As DataQuery, ua As UserAuth) As List(Of dtoSalesSumByDate)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/salessumbydates/GetSalesSumByDates"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"salessumbydates"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtosalessumbydatelist)(res)
        Return respobj.salessumbydates
    End Function
    Public Function GetSalesSumByDateWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoSalesSumByDate)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/salessumbydates/GetSalesSumByDateWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"salessumbydates"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtosalessumbydatelist)(res)
        Return respobj.salessumbydates
    End Function
    ''' <summary>
    ''' The summary route also accepts writes, using the same updatelist shape as the reference
    ''' routes.
    ''' </summary>
    Public Function UpdateSalesSumByDates(dto() As dtoSalesSumByDate, ua As UserAuth) As List(Of dtoSalesSumByDate)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/salessumbydates/UpdateSalesSumByDates"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"salessumbydates"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtosalessumbydatelist)(res)
        Return respobj.salessumbydates
    End Function
    ''' <summary>
    ''' Mix-match header records are fetched by DataQuery. The route segment mixmatchs is used
    ''' verbatim in the path, the key and the wrapper property.
    ''' </summary>
    Public Function GetMixMatchs(dq As DataQuery, ua As UserAuth) As List(Of dtoMixMatch)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/mixmatchs/GetMixMatchs"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"mixmatchs"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtomixmatchlist)(res)
        Return respobj.mixmatchs
    End Function
    ''' <summary>
    ''' Detail fetch for one mix-match Id. Whatever the server bundles as details has to fit inside
    ''' the dtoMixMatch items, since only the mixmatchs list is read.
    ''' </summary>
    Public Function GetMixMatchWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoMixMatch)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/mixmatchs/GetMixMatchWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"mixmatchs"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtomixmatchlist)(res)
        Return respobj.mixmatchs
    End Function
    ''' <summary>
    ''' Header updates send the dto array as given. Any link between these headers and their
    ''' criteria rows is not enforced here, so callers order related updates themselves.
    ''' </summary>
    Public Function UpdateMixMatchs(dto() As dtoMixMatch, ua As UserAuth) As List(Of dtoMixMatch)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/mixmatchs/UpdateMixMatchs"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"mixmatchs"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtomixmatchlist)(res)
        Return respobj.mixmatchs
    End Function
    ''' <summary>
    ''' Criteria rows are fetched through their own route rather than through the mix-match header
    ''' calls, with their own key mixmatchcriterias.
    ''' </summary>
    Public Function GetMixMatchCriterias(dq As DataQuery, ua As UserAuth) As List(Of dtoMixMatchCriteria)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/mixmatchcriterias/GetMixMatchCriterias"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"mixmatchcriterias"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtomixmatchcriterialist)(res)
        Return respobj.mixmatchcriterias
    End Function
    Public Function GetMixMatchCriteriaWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoMixMatchCriteria)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/mixmatchcriterias/GetMixMatchCriteriaWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"mixmatchcriterias"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtomixmatchcriterialist)(res)
        Return respobj.mixmatchcriterias
    End Function
    ''' <summary>
    ''' Criteria writes use UpdateMixMatchCriterias, separate from UpdateMixMatchs. Each call is an
    ''' independent round trip with no shared transaction on this side.
    ''' </summary>
    Public Function UpdateMixMatchCriterias(dto() As dtoMixMatchCriteria, ua As UserAuth) As List(Of dtoMixMatchCriteria)
        Dim req As New Request
        req.updatelist = dto
        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/mixmatchcriterias/UpdateMixMatchCriterias"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"mixmatchcriterias"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtomixmatchcriterialist)(res)
        Return respobj.mixmatchcriterias
    End Function
    ''' <summary>
    ''' Fetches the criteria detail rows by DataQuery under the v_mixmatchcriteriadtls key,
    ''' deserializing into dtov_mixmatchcriteriadtllist.
    ''' </summary>
    Public Function GetV_MixMatchCriteriaDtls(dq As DataQuery, ua As UserAuth) As List(Of dtoV_MixMatchCriteriaDtl)
        Dim req As New Request
        req.dq = dq

        req.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_mixmatchcriteriadtls/GetV_MixMatchCriteriaDtls"
        urlr.body = JsonConvert.SerializeObject(req)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_mixmatchcriteriadtls"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_mixmatchcriteriadtllist)(res)
        Return respobj.v_mixmatchcriteriadtls
    End Function
    ''' <summary>
    ''' Detail fetch by Id for criteria detail rows. Like the other unguarded methods, it throws if
    ''' SendRequest returns Nothing.
    ''' </summary>
    Public Function GetV_MixMatchCriteriaDtlWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoV_MixMatchCriteriaDtl)
        Dim rwd As New RequestwithDetails
        rwd.Id = Id
        rwd.ua = ua
        Dim urlr As New urlrequest
        urlr.url = $"/v_mixmatchcriteriadtls/GetV_MixMatchCriteriaDtlWithDetails"
        urlr.body = JsonConvert.SerializeObject(rwd)
        Dim urlrs = JsonConvert.SerializeObject(urlr)
        Dim res = SendRequest(urlrs, $"v_mixmatchcriteriadtls"":")
        Dim respobj = JsonConvert.DeserializeObject(Of dtov_mixmatchcriteriadtllist)(res)
        Return respobj.v_mixmatchcriteriadtls
    End Function

End Class
