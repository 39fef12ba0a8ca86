' Builds and sends a uniform set of remote calls for security logs, settings, subcategorys,
' v_sales, v_itemsales, v_itemmonthsales, POS admin settings, the regbal family, key maps and
' regs. Each method fills a Request or RequestwithDetails with the caller's UserAuth plus a
' DataQuery, an Id or an array of records. It serializes that object to JSON and sets the text as
' the body of a urlrequest that names a route. It then serializes the urlrequest again and hands
' the resulting string to SendRequest, parses the reply into a per-entity list wrapper and returns
' the wrapper's collection. None of these methods reads or writes a field, so each result depends
' only on its arguments and on SendRequest.
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports StoreLiveWebXChange
Imports FileHelpers
Imports StoreLiveXChange
Imports Renci.SshNet
Imports System.Net.Http
Imports System.Net.Http.Headers

Partial Public Class EmitterDataService

    ''' <summary>
    ''' Posts the given records to the UpdateSecurityLogs route and returns the collection found in
    ''' the reply. That list is built by parsing the response, so its objects are not the ones in
    ''' dto and its count may differ.
    ''' </summary>
    Public Function UpdateSecurityLogs(ByVal dto() As dtoSecurityLog, ByVal ua As UserAuth) As List(Of dtoSecurityLog)
        ' Request serves both list queries and updates. Updates fill only updatelist and queries
        ' fill only dq, so the unused member keeps whatever default a new Request has when it is
        ' serialized.
        Dim req As New Request

        ' dto is sent as given. Nothing here checks it for Nothing or for zero length, so an empty
        ' array still produces a full round trip.
        req.updatelist = dto
        ' The UserAuth travels inside the inner body rather than on the envelope, and none is kept
        ' between calls, so every method needs it passed each time.
        req.ua = ua

        ' The url follows /<lowercase plural>/<method name>, here
        ' /securitylogs/UpdateSecurityLogs. Formatting.None writes the body as one compact line
        ' with no indentation or line breaks.
        Dim rr As New urlrequest With {.url = "/securitylogs/UpdateSecurityLogs", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        ' Serializing the envelope turns the body, which is already JSON text, into an escaped
        ' string value. For example, a body of {"a":1} appears in rrstring as "body":"{\"a\":1}",
        ' so the receiver has to parse the body string a second time to reach the request fields.
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        ' The VB literal doubles the quote, so the text passed is securitylogs": with no opening
        ' quote. That is the reply's collection property name followed by its closing quote and a
        ' colon, and it names the same property that is returned below.
        Dim result As String = SendRequest(rrstring, "securitylogs"":")
        ' DeserializeObject throws ArgumentNullException if result is Nothing and a Json exception
        ' on text it cannot parse. For the JSON literal null it returns Nothing, and the next line
        ' then throws NullReferenceException. Nothing in this method catches, so all of these
        ' reach the caller.
        Dim dtores As dtosecurityloglist = JsonConvert.DeserializeObject(Of dtosecurityloglist)(result)
        ' An empty array in the reply yields an empty list. If the reply lacks a securitylogs
        ' property, the wrapper's own default for that property is what gets returned.
        Return dtores.securitylogs
    End Function

    ''' <summary>
    ''' Filtered read of settings. dq is serialized as is and never inspected here, so whatever it
    ''' selects is decided by the handler of /settings/GetSettings.
    ''' </summary>
    Public Function GetSettings(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoSetting)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/settings/GetSettings", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        ' The call blocks until SendRequest returns a string. Invoking this from a Windows Forms
        ' event handler therefore holds the UI thread for the whole exchange.
        Dim result As String = SendRequest(rrstring, "settings"":")
        Dim dtores As dtosettinglist = JsonConvert.DeserializeObject(Of dtosettinglist)(result)
        Return dtores.settings
    End Function

    ''' <summary>
    ''' Looks up one Id but still returns a list, parsed from the same settings wrapper as
    ''' GetSettings. Callers cannot assume exactly one entry; the count is whatever the reply
    ''' carries, possibly zero.
    ''' </summary>
    Public Function GetSettingWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoSetting)
        ' RequestwithDetails, not Request, is the type every WithDetails method here sends. It is
        ' given Id and ua and no DataQuery.
        Dim req As New RequestwithDetails

        ' Id is a Decimal with no range check here, so zero, negative or fractional values go out
        ' unchanged.
        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/settings/GetSettingWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        ' The read, detail and update calls for settings all pass settings": and parse
        ' dtosettinglist, so all three replies are read through one wrapper shape.
        Dim result As String = SendRequest(rrstring, "settings"":")
        Dim dtores As dtosettinglist = JsonConvert.DeserializeObject(Of dtosettinglist)(result)
        Return dtores.settings
    End Function

    ''' <summary>
    ''' Update for dtoSetting records. Two settings passed in become the updatelist array inside the
    ''' body posted to /settings/UpdateSettings, and the reply's settings array, not the input, is
    ''' what comes back.
    ''' </summary>
    Public Function UpdateSettings(ByVal dto() As dtoSetting, ByVal ua As UserAuth) As List(Of dtoSetting)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/settings/UpdateSettings", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "settings"":")
        Dim dtores As dtosettinglist = JsonConvert.DeserializeObject(Of dtosettinglist)(result)
        Return dtores.settings
    End Function

    ''' <summary>
    ''' Query for subcategorys. That spelling is used unchanged in the route segment, the marker
    ''' text and the dtosubcategorylist property, so renaming any one of the three puts it out of
    ''' step with the others.
    ''' </summary>
    Public Function GetSubCategorys(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoSubCategory)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/subcategorys/GetSubCategorys", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "subcategorys"":")
        Dim dtores As dtosubcategorylist = JsonConvert.DeserializeObject(Of dtosubcategorylist)(result)
        Return dtores.subcategorys
    End Function

    ''' <summary>
    ''' Detail read by Id. The route path keeps the plural subcategorys while the method segment is
    ''' GetSubCategoryWithDetails, and the reply is parsed with the same wrapper as the list query.
    ''' </summary>
    Public Function GetSubCategoryWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoSubCategory)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/subcategorys/GetSubCategoryWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "subcategorys"":")
        Dim dtores As dtosubcategorylist = JsonConvert.DeserializeObject(Of dtosubcategorylist)(result)
        Return dtores.subcategorys
    End Function

    ''' <summary>
    ''' Sends dtoSubCategory records as updatelist to /subcategorys/UpdateSubCategorys. The
    ''' parameter is an array, while the result is a List(Of dtoSubCategory) built from the reply.
    ''' </summary>
    Public Function UpdateSubCategorys(ByVal dto() As dtoSubCategory, ByVal ua As UserAuth) As List(Of dtoSubCategory)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/subcategorys/UpdateSubCategorys", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "subcategorys"":")
        Dim dtores As dtosubcategorylist = JsonConvert.DeserializeObject(Of dtosubcategorylist)(result)
        Return dtores.subcategorys
    End Function

    ''' <summary>
    ''' Query on v_sales, with the underscore kept in every piece: the route /v_sales/GetV_Sales,
    ''' the marker text v_sales": and the wrapper property v_sales on dtov_salelist.
    ''' </summary>
    Public Function GetV_Sales(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_Sale)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/v_sales/GetV_Sales", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "v_sales"":")
        Dim dtores As dtov_salelist = JsonConvert.DeserializeObject(Of dtov_salelist)(result)
        Return dtores.v_sales
    End Function

    ''' <summary>
    ''' Detail read on v_sales for one Id. Like every WithDetails call, it sends no DataQuery, only
    ''' the Id and the UserAuth.
    ''' </summary>
    Public Function GetV_SaleWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_Sale)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/v_sales/GetV_SaleWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "v_sales"":")
        Dim dtores As dtov_salelist = JsonConvert.DeserializeObject(Of dtov_salelist)(result)
        Return dtores.v_sales
    End Function

    ''' <summary>
    ''' Posts dtoV_Sale records to /v_sales/UpdateV_Sales through the same two-stage serialization.
    ''' Exceptions from serializing, from SendRequest or from parsing are not caught here.
    ''' </summary>
    Public Function UpdateV_Sales(ByVal dto() As dtoV_Sale, ByVal ua As UserAuth) As List(Of dtoV_Sale)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/v_sales/UpdateV_Sales", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "v_sales"":")
        Dim dtores As dtov_salelist = JsonConvert.DeserializeObject(Of dtov_salelist)(result)
        Return dtores.v_sales
    End Function

    ''' <summary>
    ''' Query on v_itemsales, with its own route segment, marker text v_itemsales": and wrapper
    ''' dtov_itemsalelist. It shares only the request shape with GetV_Sales.
    ''' </summary>
    Public Function GetV_ItemSales(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_ItemSale)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/v_itemsales/GetV_ItemSales", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "v_itemsales"":")
        Dim dtores As dtov_itemsalelist = JsonConvert.DeserializeObject(Of dtov_itemsalelist)(result)
        Return dtores.v_itemsales
    End Function

    ''' <summary>
    ''' Detail read on v_itemsales. The Id goes through RequestwithDetails to
    ''' /v_itemsales/GetV_ItemSaleWithDetails, and the reply is read through the same v_itemsales
    ''' property as the list query.
    ''' </summary>
    Public Function GetV_ItemSaleWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_ItemSale)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/v_itemsales/GetV_ItemSaleWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "v_itemsales"":")
        Dim dtores As dtov_itemsalelist = JsonConvert.DeserializeObject(Of dtov_itemsalelist)(result)
        Return dtores.v_itemsales
    End Function

    ''' <summary>
    ''' Update for dtoV_ItemSale records. As with the other updates, this code only serializes the
    ''' input array, and the result is whatever list the reply holds.
    ''' </summary>
    Public Function UpdateV_ItemSales(ByVal dto() As dtoV_ItemSale, ByVal ua As UserAuth) As List(Of dtoV_ItemSale)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/v_itemsales/UpdateV_ItemSales", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "v_itemsales"":")
        Dim dtores As dtov_itemsalelist = JsonConvert.DeserializeObject(Of dtov_itemsalelist)(result)
        Return dtores.v_itemsales
    End Function

    ''' <summary>
    ''' Query on v_itemmonthsales. The route is /v_itemmonthsales/GetV_ItemMonthSales, and the reply
    ''' is read from the v_itemmonthsales property of dtov_itemmonthsalelist.
    ''' </summary>
    Public Function GetV_ItemMonthSales(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoV_ItemMonthSale)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/v_itemmonthsales/GetV_ItemMonthSales", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "v_itemmonthsales"":")
        Dim dtores As dtov_itemmonthsalelist = JsonConvert.DeserializeObject(Of dtov_itemmonthsalelist)(result)
        Return dtores.v_itemmonthsales
    End Function

    ''' <summary>
    ''' Detail read for one v_itemmonthsales Id. It passes the same marker text, v_itemmonthsales":,
    ''' as the list and update calls.
    ''' </summary>
    Public Function GetV_ItemMonthSaleWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoV_ItemMonthSale)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/v_itemmonthsales/GetV_ItemMonthSaleWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "v_itemmonthsales"":")
        Dim dtores As dtov_itemmonthsalelist = JsonConvert.DeserializeObject(Of dtov_itemmonthsalelist)(result)
        Return dtores.v_itemmonthsales
    End Function

    ''' <summary>
    ''' Posts dtoV_ItemMonthSale records to /v_itemmonthsales/UpdateV_ItemMonthSales. An empty array
    ''' is still posted, and if the reply's v_itemmonthsales array is empty, an empty list comes
    ''' back.
    ''' </summary>
    Public Function UpdateV_ItemMonthSales(ByVal dto() As dtoV_ItemMonthSale, ByVal ua As UserAuth) As List(Of dtoV_ItemMonthSale)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/v_itemmonthsales/UpdateV_ItemMonthSales", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "v_itemmonthsales"":")
        Dim dtores As dtov_itemmonthsalelist = JsonConvert.DeserializeObject(Of dtov_itemmonthsalelist)(result)
        Return dtores.v_itemmonthsales
    End Function

    ''' <summary>
    ''' Query on posadminsettings. The type name PosAdminSetting is lowercased and given a trailing
    ''' s to form posadminsettings, which serves as the route segment, the marker text and the
    ''' wrapper property alike.
    ''' </summary>
    Public Function GetPosAdminSettings(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoPosAdminSetting)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/posadminsettings/GetPosAdminSettings", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "posadminsettings"":")
        Dim dtores As dtoposadminsettinglist = JsonConvert.DeserializeObject(Of dtoposadminsettinglist)(result)
        Return dtores.posadminsettings
    End Function

    ''' <summary>
    ''' Detail read of POS admin settings for one Id. It is posted to
    ''' /posadminsettings/GetPosAdminSettingWithDetails and parsed through dtoposadminsettinglist.
    ''' </summary>
    Public Function GetPosAdminSettingWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoPosAdminSetting)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/posadminsettings/GetPosAdminSettingWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "posadminsettings"":")
        Dim dtores As dtoposadminsettinglist = JsonConvert.DeserializeObject(Of dtoposadminsettinglist)(result)
        Return dtores.posadminsettings
    End Function

    ''' <summary>
    ''' Update for dtoPosAdminSetting records. The returned list comes from the reply's
    ''' posadminsettings array rather than from the array that was passed in.
    ''' </summary>
    Public Function UpdatePosAdminSettings(ByVal dto() As dtoPosAdminSetting, ByVal ua As UserAuth) As List(Of dtoPosAdminSetting)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/posadminsettings/UpdatePosAdminSettings", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "posadminsettings"":")
        Dim dtores As dtoposadminsettinglist = JsonConvert.DeserializeObject(Of dtoposadminsettinglist)(result)
        Return dtores.posadminsettings
    End Function

    ''' <summary>
    ''' Query on regbalsummarys. It uses a separate route, marker and wrapper from the regbals calls
    ''' below, even though the names share a prefix.
    ''' </summary>
    Public Function GetRegBalSummarys(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRegBalSummary)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalsummarys/GetRegBalSummarys", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalsummarys"":")
        Dim dtores As dtoregbalsummarylist = JsonConvert.DeserializeObject(Of dtoregbalsummarylist)(result)
        Return dtores.regbalsummarys
    End Function

    ''' <summary>
    ''' Detail read of regbalsummarys by Id via /regbalsummarys/GetRegBalSummaryWithDetails. Any
    ''' number of entries may come back.
    ''' </summary>
    Public Function GetRegBalSummaryWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRegBalSummary)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalsummarys/GetRegBalSummaryWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalsummarys"":")
        Dim dtores As dtoregbalsummarylist = JsonConvert.DeserializeObject(Of dtoregbalsummarylist)(result)
        Return dtores.regbalsummarys
    End Function

    ''' <summary>
    ''' Update for dtoRegBalSummary records through /regbalsummarys/UpdateRegBalSummarys. It returns
    ''' the regbalsummarys list parsed from the reply.
    ''' </summary>
    Public Function UpdateRegBalSummarys(ByVal dto() As dtoRegBalSummary, ByVal ua As UserAuth) As List(Of dtoRegBalSummary)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalsummarys/UpdateRegBalSummarys", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalsummarys"":")
        Dim dtores As dtoregbalsummarylist = JsonConvert.DeserializeObject(Of dtoregbalsummarylist)(result)
        Return dtores.regbalsummarys
    End Function

    ''' <summary>
    ''' Query on regbals, traced end to end: the route is /regbals/GetRegBals, SendRequest receives
    ''' the marker text regbals":, and the result is dtoregballist.regbals.
    ''' </summary>
    Public Function GetRegBals(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRegBal)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbals/GetRegBals", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbals"":")
        Dim dtores As dtoregballist = JsonConvert.DeserializeObject(Of dtoregballist)(result)
        Return dtores.regbals
    End Function

    ''' <summary>
    ''' Detail read on regbals for one Decimal Id. It uses RequestwithDetails and the same
    ''' dtoregballist wrapper as GetRegBals.
    ''' </summary>
    Public Function GetRegBalWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRegBal)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbals/GetRegBalWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbals"":")
        Dim dtores As dtoregballist = JsonConvert.DeserializeObject(Of dtoregballist)(result)
        Return dtores.regbals
    End Function

    ''' <summary>
    ''' Update for dtoRegBal records. Like every update here, it uses a Request with updatelist set
    ''' and dq left at its default.
    ''' </summary>
    Public Function UpdateRegBals(ByVal dto() As dtoRegBal, ByVal ua As UserAuth) As List(Of dtoRegBal)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbals/UpdateRegBals", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbals"":")
        Dim dtores As dtoregballist = JsonConvert.DeserializeObject(Of dtoregballist)(result)
        Return dtores.regbals
    End Function

    ''' <summary>
    ''' Query on regbalbillbreakdowns. The segment regbalbillbreakdowns is RegBalBillBreakDown
    ''' lowercased with an s added, and it is reused as the marker text and the wrapper property.
    ''' </summary>
    Public Function GetRegBalBillBreakDowns(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRegBalBillBreakDown)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalbillbreakdowns/GetRegBalBillBreakDowns", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalbillbreakdowns"":")
        Dim dtores As dtoregbalbillbreakdownlist = JsonConvert.DeserializeObject(Of dtoregbalbillbreakdownlist)(result)
        Return dtores.regbalbillbreakdowns
    End Function

    ''' <summary>
    ''' Detail read on regbalbillbreakdowns. It posts Id and ua to
    ''' /regbalbillbreakdowns/GetRegBalBillBreakDownWithDetails and returns the regbalbillbreakdowns
    ''' list from the reply.
    ''' </summary>
    Public Function GetRegBalBillBreakDownWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRegBalBillBreakDown)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalbillbreakdowns/GetRegBalBillBreakDownWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalbillbreakdowns"":")
        Dim dtores As dtoregbalbillbreakdownlist = JsonConvert.DeserializeObject(Of dtoregbalbillbreakdownlist)(result)
        Return dtores.regbalbillbreakdowns
    End Function

    ''' <summary>
    ''' Update for dtoRegBalBillBreakDown records via
    ''' /regbalbillbreakdowns/UpdateRegBalBillBreakDowns. The body carries only updatelist and ua,
    ''' with dq left at its default.
    ''' </summary>
    Public Function UpdateRegBalBillBreakDowns(ByVal dto() As dtoRegBalBillBreakDown, ByVal ua As UserAuth) As List(Of dtoRegBalBillBreakDown)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalbillbreakdowns/UpdateRegBalBillBreakDowns", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalbillbreakdowns"":")
        Dim dtores As dtoregbalbillbreakdownlist = JsonConvert.DeserializeObject(Of dtoregbalbillbreakdownlist)(result)
        Return dtores.regbalbillbreakdowns
    End Function

    ''' <summary>
    ''' Query on keymaps: the route is /keymaps/GetKeyMaps, the marker text is keymaps": and the
    ''' result is dtokeymaplist.keymaps.
    ''' </summary>
    Public Function GetKeyMaps(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoKeyMap)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/keymaps/GetKeyMaps", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "keymaps"":")
        Dim dtores As dtokeymaplist = JsonConvert.DeserializeObject(Of dtokeymaplist)(result)
        Return dtores.keymaps
    End Function

    ''' <summary>
    ''' Detail read of key maps by Id. The result list is empty when the reply's keymaps array is
    ''' empty, so an empty list does not by itself mean an error.
    ''' </summary>
    Public Function GetKeyMapWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoKeyMap)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/keymaps/GetKeyMapWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "keymaps"":")
        Dim dtores As dtokeymaplist = JsonConvert.DeserializeObject(Of dtokeymaplist)(result)
        Return dtores.keymaps
    End Function

    ''' <summary>
    ''' Update for dtoKeyMap records posted to /keymaps/UpdateKeyMaps. It returns the keymaps list
    ''' from the reply rather than the input array.
    ''' </summary>
    Public Function UpdateKeyMaps(ByVal dto() As dtoKeyMap, ByVal ua As UserAuth) As List(Of dtoKeyMap)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/keymaps/UpdateKeyMaps", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "keymaps"":")
        Dim dtores As dtokeymaplist = JsonConvert.DeserializeObject(Of dtokeymaplist)(result)
        Return dtores.keymaps
    End Function

    ''' <summary>
    ''' Query on regbalchecks through /regbalchecks/GetRegBalChecks, with the reply parsed via
    ''' dtoregbalchecklist.
    ''' </summary>
    Public Function GetRegBalChecks(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRegBalCheck)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalchecks/GetRegBalChecks", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalchecks"":")
        Dim dtores As dtoregbalchecklist = JsonConvert.DeserializeObject(Of dtoregbalchecklist)(result)
        Return dtores.regbalchecks
    End Function

    ''' <summary>
    ''' Detail read of regbalchecks for one Id. Only the Id and the UserAuth go into the inner body.
    ''' </summary>
    Public Function GetRegBalCheckWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRegBalCheck)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalchecks/GetRegBalCheckWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalchecks"":")
        Dim dtores As dtoregbalchecklist = JsonConvert.DeserializeObject(Of dtoregbalchecklist)(result)
        Return dtores.regbalchecks
    End Function

    ''' <summary>
    ''' Update for dtoRegBalCheck records sent to /regbalchecks/UpdateRegBalChecks. The array
    ''' travels inside the escaped body string of the envelope.
    ''' </summary>
    Public Function UpdateRegBalChecks(ByVal dto() As dtoRegBalCheck, ByVal ua As UserAuth) As List(Of dtoRegBalCheck)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalchecks/UpdateRegBalChecks", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalchecks"":")
        Dim dtores As dtoregbalchecklist = JsonConvert.DeserializeObject(Of dtoregbalchecklist)(result)
        Return dtores.regbalchecks
    End Function

    ''' <summary>
    ''' Query on regbalnoncardpymts, with the route /regbalnoncardpymts/GetRegBalNonCardPymts and
    ''' the wrapper property regbalnoncardpymts on dtoregbalnoncardpymtlist.
    ''' </summary>
    Public Function GetRegBalNonCardPymts(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRegBalNonCardPymt)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalnoncardpymts/GetRegBalNonCardPymts", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalnoncardpymts"":")
        Dim dtores As dtoregbalnoncardpymtlist = JsonConvert.DeserializeObject(Of dtoregbalnoncardpymtlist)(result)
        Return dtores.regbalnoncardpymts
    End Function

    ''' <summary>
    ''' Detail read of regbalnoncardpymts for one Id. As with every call here, a reply of the JSON
    ''' literal null makes the Return throw NullReferenceException.
    ''' </summary>
    Public Function GetRegBalNonCardPymtWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRegBalNonCardPymt)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalnoncardpymts/GetRegBalNonCardPymtWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalnoncardpymts"":")
        Dim dtores As dtoregbalnoncardpymtlist = JsonConvert.DeserializeObject(Of dtoregbalnoncardpymtlist)(result)
        Return dtores.regbalnoncardpymts
    End Function

    ''' <summary>
    ''' Update for dtoRegBalNonCardPymt records through
    ''' /regbalnoncardpymts/UpdateRegBalNonCardPymts. The result comes from the regbalnoncardpymts
    ''' array in the reply.
    ''' </summary>
    Public Function UpdateRegBalNonCardPymts(ByVal dto() As dtoRegBalNonCardPymt, ByVal ua As UserAuth) As List(Of dtoRegBalNonCardPymt)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalnoncardpymts/UpdateRegBalNonCardPymts", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalnoncardpymts"":")
        Dim dtores As dtoregbalnoncardpymtlist = JsonConvert.DeserializeObject(Of dtoregbalnoncardpymtlist)(result)
        Return dtores.regbalnoncardpymts
    End Function

    ''' <summary>
    ''' Query on regbalcardpymts. Its marker text regbalcardpymts": and its wrapper
    ''' dtoregbalcardpymtlist are distinct from those of the regbalnoncardpymts calls above.
    ''' </summary>
    Public Function GetRegBalCardPymts(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoRegBalCardPymt)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalcardpymts/GetRegBalCardPymts", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalcardpymts"":")
        Dim dtores As dtoregbalcardpymtlist = JsonConvert.DeserializeObject(Of dtoregbalcardpymtlist)(result)
        Return dtores.regbalcardpymts
    End Function

    ''' <summary>
    ''' Detail read of regbalcardpymts for one Id via /regbalcardpymts/GetRegBalCardPymtWithDetails,
    ''' returning a list whose length is set by the reply.
    ''' </summary>
    Public Function GetRegBalCardPymtWithDetails(ByVal Id As Decimal, ByVal ua As UserAuth) As List(Of dtoRegBalCardPymt)
        Dim req As New RequestwithDetails

        req.Id = Id
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalcardpymts/GetRegBalCardPymtWithDetails", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalcardpymts"":")
        Dim dtores As dtoregbalcardpymtlist = JsonConvert.DeserializeObject(Of dtoregbalcardpymtlist)(result)
        Return dtores.regbalcardpymts
    End Function

    ''' <summary>
    ''' Update for dtoRegBalCardPymt records. The input array goes out as updatelist, and the
    ''' returned list is parsed from the reply.
    ''' </summary>
    Public Function UpdateRegBalCardPymts(ByVal dto() As dtoRegBalCardPymt, ByVal ua As UserAuth) As List(Of dtoRegBalCardPymt)
        Dim req As New Request

        req.updatelist = dto
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regbalcardpymts/UpdateRegBalCardPymts", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regbalcardpymts"":")
        Dim dtores As dtoregbalcardpymtlist = JsonConvert.DeserializeObject(Of dtoregbalcardpymtlist)(result)
        Return dtores.regbalcardpymts
    End Function

    ''' <summary>
    ''' Query on regs: the route is /regs/GetRegs, the marker text is regs": and the result is
    ''' dtoreglist.regs. dq is passed through without inspection.
    ''' </summary>
    Public Function GetRegs(ByVal dq As DataQuery, ByVal ua As UserAuth) As List(Of dtoReg)
        Dim req As New Request

        req.dq = dq
        req.ua = ua

        Dim rr As New urlrequest With {.url = "/regs/GetRegs", .body = JsonConvert.SerializeObject(req, Formatting.None)}
        Dim rrstring As String = JsonConvert.SerializeObject(rr, Formatting.None)
        Dim result As String = SendRequest(rrstring, "regs"":")
        Dim dtores As dtoreglist = JsonConvert.DeserializeObject(Of dtoreglist)(result)
        Return dtores.regs
    End Function

End Class
