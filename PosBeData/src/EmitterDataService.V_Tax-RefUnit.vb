Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Net.Http
Imports Newtonsoft
Imports Newtonsoft.Json
Imports System.Net.Http.Headers
Imports System.Net.NetworkInformation

Partial Public Class EmitterDataService

    ''' <summary>
    ''' Every method here follows one shape: build a request, serialize it, wrap it with a route,
    ''' send it, then read one named list from the reply. Keep three things in step when adding or
    ''' renaming an entity: the route segment, the marker passed to SendRequest, and the list
    ''' property read from the reply. All three use the same collection name.
    ''' </summary>
    Public Function GetV_TaxWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Tax)
        ' RequestwithDetails carries only the Id and the user, so no query is sent for
        ' single-record lookups.
        Dim mc As New RequestwithDetails
        ' No check is made on Id here. Zero or negative values are sent as given.
        mc.Id = Id
        ' Id and ua are both set on the same RequestwithDetails object, so the credentials travel
        ' inside the escaped body string. The outer urlrequest built below is given only url and
        ' body.
        mc.ua = ua
        ' The request is serialized twice. The inner JSON becomes the string value of body, so it
        ' travels as escaped text inside the outer object, not as a nested object. Passing mc
        ' itself as body would change that shape.
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_taxs/GetV_TaxWithDetails", .body = JsonConvert.SerializeObject(mc)})
        ' The second argument is the collection name followed by a quote and colon, e.g. v_taxs":.
        ' This is the same text as the JSON property of the list read here. If the reply
        ' deserializes to Nothing, reading .v_taxs throws a NullReferenceException rather than
        ' returning an empty list.
        Return JsonConvert.DeserializeObject(Of dtov_taxlist)(SendRequest(urlrequesttext, "v_taxs"":")).v_taxs
    End Function
    ''' <summary>
    ''' The list returned is the one deserialized from the reply, not the dto array passed in, so
    ''' callers should carry on with the returned objects.
    ''' </summary>
    Public Function UpdateV_Taxs(dto As PosCommon.dtoV_Tax(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Tax)
        ' ua goes into the same body as the records, so every update carries its own credentials.
        ' An empty dto array is not short-circuited; the request is still sent.
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        ' This route differs from the two Get routes only in its method segment. The v_taxs
        ' collection segment is shared by all three, so renaming the collection means editing each
        ' of them.
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_taxs/UpdateV_Taxs", .body = JsonConvert.SerializeObject(mc)})
        ' The reply is read through the same dtov_taxlist type and v_taxs property that the Get
        ' methods use. A change to that list type therefore affects lookups and updates alike.
        Return JsonConvert.DeserializeObject(Of dtov_taxlist)(SendRequest(urlrequesttext, "v_taxs"":")).v_taxs
    End Function

    ''' <summary>
    ''' This method does no filtering of its own. The result is whatever list the reply holds under
    ''' upcsearchs.
    ''' </summary>
    Public Function GetUPCSearchs(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUPCSearch)
        ' A Nothing dq is not rejected here; it is serialized along with the rest of the request.
        Dim mc As New Request With {.dq = dq}
        ' Setting ua after the initializer gives the same body as setting both inside it, as the
        ' Update methods do.
        mc.ua = ua
        ' The route is a relative path that starts with a slash. Here it is only a string field of
        ' the outer object, so nothing in this method checks that it names a real endpoint.
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/upcsearchs/GetUPCSearchs", .body = JsonConvert.SerializeObject(mc)})
        ' The string from SendRequest goes straight into DeserializeObject with no check in
        ' between. Any exception raised while sending or parsing reaches the caller unchanged.
        Return JsonConvert.DeserializeObject(Of dtoupcsearchlist)(SendRequest(urlrequesttext, "upcsearchs"":")).upcsearchs
    End Function
    ''' <summary>
    ''' The lookup is by a single Id, but the result is a list. Callers must handle zero or several
    ''' entries rather than assume exactly one.
    ''' </summary>
    Public Function GetUPCSearchWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUPCSearch)
        ' Lookups by Id use RequestwithDetails instead of Request, so their body carries Id and ua
        ' but no dq or updatelist.
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        ' The lower-case collection segment is followed by the Pascal-case method name, the same
        ' mix used by every route in this class.
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/upcsearchs/GetUPCSearchWithDetails", .body = JsonConvert.SerializeObject(mc)})
        ' Parsing mirrors GetUPCSearchs exactly. The same list type and upcsearchs property serve
        ' both the query and the Id lookup.
        Return JsonConvert.DeserializeObject(Of dtoupcsearchlist)(SendRequest(urlrequesttext, "upcsearchs"":")).upcsearchs
    End Function

    ''' <summary>
    ''' The update reuses Request, but sets updatelist where the query sets dq. The dq field is left
    ''' unset for updates.
    ''' </summary>
    Public Function UpdateUPCSearchs(dto As PosCommon.dtoUPCSearch(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUPCSearch)
        ' A Nothing dto array is not rejected. updatelist is simply assigned Nothing, and the
        ' request still goes out.
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/upcsearchs/UpdateUPCSearchs", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtoupcsearchlist)(SendRequest(urlrequesttext, "upcsearchs"":")).upcsearchs
    End Function

    ''' <summary>
    ''' Tracing the three-way match for this entity: the route segment is refcustoms, the marker
    ''' passed below reads refcustoms": and the property read from dtorefcustomlist is refcustoms.
    ''' </summary>
    Public Function GetRefCustoms(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefCustom)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refcustoms/GetRefCustoms", .body = JsonConvert.SerializeObject(mc)})
        ' The literal "refcustoms"":" becomes refcustoms": at run time, because a doubled quote
        ' inside a Visual Basic string is one quote character.
        Return JsonConvert.DeserializeObject(Of dtorefcustomlist)(SendRequest(urlrequesttext, "refcustoms"":")).refcustoms
    End Function
    ''' <summary>
    ''' Id is a Decimal, so a value such as 1.5 is sent as given; nothing here rounds or truncates
    ''' it before serializing.
    ''' </summary>
    Public Function GetRefCustomWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefCustom)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refcustoms/GetRefCustomWithDetails", .body = JsonConvert.SerializeObject(mc)})
        ' Because the lookup goes through the list wrapper, a missing record may surface as an
        ' empty or Nothing list rather than an exception, depending on what the reply holds.
        Return JsonConvert.DeserializeObject(Of dtorefcustomlist)(SendRequest(urlrequesttext, "refcustoms"":")).refcustoms
    End Function

    ''' <summary>
    ''' Each dto in the array is serialized with the request, so the size of the inner JSON string
    ''' grows with the array length.
    ''' </summary>
    Public Function UpdateRefCustoms(dto As PosCommon.dtoRefCustom(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefCustom)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refcustoms/UpdateRefCustoms", .body = JsonConvert.SerializeObject(mc)})
        ' The update and both reads parse the same dtorefcustomlist shape, so whatever the reply
        ' lists under refcustoms is what the caller gets back.
        Return JsonConvert.DeserializeObject(Of dtorefcustomlist)(SendRequest(urlrequesttext, "refcustoms"":")).refcustoms
    End Function

    ''' <summary>
    ''' Apart from its names, this query method matches every other dq-based Get here: dq is set in
    ''' the initializer, ua is set after, and the body is then serialized.
    ''' </summary>
    Public Function GetUserObjects(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUserObject)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/userobjects/GetUserObjects", .body = JsonConvert.SerializeObject(mc)})
        ' If the reply has no userobjects property, Newtonsoft leaves that field at its default.
        ' The result is then Nothing rather than an empty list.
        Return JsonConvert.DeserializeObject(Of dtouserobjectlist)(SendRequest(urlrequesttext, "userobjects"":")).userobjects
    End Function
    ''' <summary>
    ''' A zero Id is passed through like any other value, so whether it matches anything is decided
    ''' only by the reply.
    ''' </summary>
    Public Function GetUserObjectWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUserObject)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/userobjects/GetUserObjectWithDetails", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtouserobjectlist)(SendRequest(urlrequesttext, "userobjects"":")).userobjects
    End Function

    ''' <summary>
    ''' For the UserObject entity, updating goes through the userobjects segment and returns the
    ''' userobjects list from the reply.
    ''' </summary>
    Public Function UpdateUserObjects(dto As PosCommon.dtoUserObject(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUserObject)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/userobjects/UpdateUserObjects", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtouserobjectlist)(SendRequest(urlrequesttext, "userobjects"":")).userobjects
    End Function

    ''' <summary>
    ''' The setup records and their detail records have separate routes and methods. Each call sends
    ''' and parses on its own.
    ''' </summary>
    Public Function GetRegBalBatchSetups(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRegBalBatchSetup)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/regbalbatchsetups/GetRegBalBatchSetups", .body = JsonConvert.SerializeObject(mc)})
        ' The marker and property name regbalbatchsetups must match character for character. A
        ' typo in either one gives a mismatch that the compiler cannot catch, because both are
        ' plain strings or JSON names.
        Return JsonConvert.DeserializeObject(Of dtoregbalbatchsetuplist)(SendRequest(urlrequesttext, "regbalbatchsetups"":")).regbalbatchsetups
    End Function
    ''' <summary>
    ''' The dq field stays unset here, so no query travels with an Id lookup for setups either.
    ''' </summary>
    Public Function GetRegBalBatchSetupWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRegBalBatchSetup)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/regbalbatchsetups/GetRegBalBatchSetupWithDetails", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtoregbalbatchsetuplist)(SendRequest(urlrequesttext, "regbalbatchsetups"":")).regbalbatchsetups
    End Function

    ''' <summary>
    ''' Nothing in this method ties an update of setups to an update of their detail records. Saving
    ''' both takes two separate calls.
    ''' </summary>
    Public Function UpdateRegBalBatchSetups(dto As PosCommon.dtoRegBalBatchSetup(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRegBalBatchSetup)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/regbalbatchsetups/UpdateRegBalBatchSetups", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtoregbalbatchsetuplist)(SendRequest(urlrequesttext, "regbalbatchsetups"":")).regbalbatchsetups
    End Function

    ''' <summary>
    ''' Detail records use their own collection name, regbalbatchsetupdtls, in the route, the marker
    ''' and the reply property.
    ''' </summary>
    Public Function GetRegBalBatchSetupDtls(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRegBalBatchSetupDtl)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/regbalbatchsetupdtls/GetRegBalBatchSetupDtls", .body = JsonConvert.SerializeObject(mc)})
        ' The marker is the detail collection name, so it differs from the marker used by the
        ' setup methods above.
        Return JsonConvert.DeserializeObject(Of dtoregbalbatchsetupdtllist)(SendRequest(urlrequesttext, "regbalbatchsetupdtls"":")).regbalbatchsetupdtls
    End Function
    ''' <summary>
    ''' This lookup goes through the detail route, so it is answered under regbalbatchsetupdtls and
    ''' not under regbalbatchsetups.
    ''' </summary>
    Public Function GetRegBalBatchSetupDtlWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRegBalBatchSetupDtl)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/regbalbatchsetupdtls/GetRegBalBatchSetupDtlWithDetails", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtoregbalbatchsetupdtllist)(SendRequest(urlrequesttext, "regbalbatchsetupdtls"":")).regbalbatchsetupdtls
    End Function

    ''' <summary>
    ''' The updated detail records come back from the reply as new objects. The dto array passed in
    ''' is not changed by this method.
    ''' </summary>
    Public Function UpdateRegBalBatchSetupDtls(dto As PosCommon.dtoRegBalBatchSetupDtl(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRegBalBatchSetupDtl)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/regbalbatchsetupdtls/UpdateRegBalBatchSetupDtls", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtoregbalbatchsetupdtllist)(SendRequest(urlrequesttext, "regbalbatchsetupdtls"":")).regbalbatchsetupdtls
    End Function

    ''' <summary>
    ''' The lot methods follow the same three-call pattern. Their collection name is lots
    ''' throughout.
    ''' </summary>
    Public Function GetLots(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoLot)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/lots/GetLots", .body = JsonConvert.SerializeObject(mc)})
        ' The wrapper type dtolotlist exposes lots, and the marker text lots": names the same
        ' property.
        Return JsonConvert.DeserializeObject(Of dtolotlist)(SendRequest(urlrequesttext, "lots"":")).lots
    End Function
    ''' <summary>
    ''' The result is a list of dtoLot, even though the lookup uses a single Id.
    ''' </summary>
    Public Function GetLotWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoLot)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/lots/GetLotWithDetails", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtolotlist)(SendRequest(urlrequesttext, "lots"":")).lots
    End Function

    ''' <summary>
    ''' Both the updatelist and ua fields are filled inside one initializer, and then the request is
    ''' serialized once as the inner body.
    ''' </summary>
    Public Function UpdateLots(dto As PosCommon.dtoLot(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoLot)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/lots/UpdateLots", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtolotlist)(SendRequest(urlrequesttext, "lots"":")).lots
    End Function

    ''' <summary>
    ''' Lot details use the lotdtls collection. They are separate from lots in the route, the marker
    ''' and the reply type.
    ''' </summary>
    Public Function GetLotDtls(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoLotDtl)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/lotdtls/GetLotDtls", .body = JsonConvert.SerializeObject(mc)})
        ' Here the route segment, the marker and the property all read lotdtls. Changing only one
        ' of them would break the match the summary above describes.
        Return JsonConvert.DeserializeObject(Of dtolotdtllist)(SendRequest(urlrequesttext, "lotdtls"":")).lotdtls
    End Function
    ''' <summary>
    ''' The Id is serialized together with ua into the inner body, so this lookup carries its own
    ''' credentials just as updates do.
    ''' </summary>
    Public Function GetLotDtlWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoLotDtl)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/lotdtls/GetLotDtlWithDetails", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtolotdtllist)(SendRequest(urlrequesttext, "lotdtls"":")).lotdtls
    End Function

    ''' <summary>
    ''' An empty detail array still sends a full request, and the method returns whatever list the
    ''' reply holds.
    ''' </summary>
    Public Function UpdateLotDtls(dto As PosCommon.dtoLotDtl(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoLotDtl)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/lotdtls/UpdateLotDtls", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtolotdtllist)(SendRequest(urlrequesttext, "lotdtls"":")).lotdtls
    End Function

    ''' <summary>
    ''' The v_ prefix stays in lower case in the segment, the marker and the property, as v_lotdtls.
    ''' </summary>
    Public Function GetV_LotDtls(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_LotDtl)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_lotdtls/GetV_LotDtls", .body = JsonConvert.SerializeObject(mc)})
        ' This reads the v_lotdtls property through dtov_lotdtllist. That type is distinct from
        ' dtolotdtllist, which is used by the plain lot-detail methods.
        Return JsonConvert.DeserializeObject(Of dtov_lotdtllist)(SendRequest(urlrequesttext, "v_lotdtls"":")).v_lotdtls
    End Function
    ''' <summary>
    ''' This lookup has the same body shape as the other WithDetails methods. Only the route and the
    ''' list type change.
    ''' </summary>
    Public Function GetV_LotDtlWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_LotDtl)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_lotdtls/GetV_LotDtlWithDetails", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtov_lotdtllist)(SendRequest(urlrequesttext, "v_lotdtls"":")).v_lotdtls
    End Function

    ''' <summary>
    ''' The update goes through the v_lotdtls route and returns the list parsed from the reply, like
    ''' the other Update methods.
    ''' </summary>
    Public Function UpdateV_LotDtls(dto As PosCommon.dtoV_LotDtl(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_LotDtl)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_lotdtls/UpdateV_LotDtls", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtov_lotdtllist)(SendRequest(urlrequesttext, "v_lotdtls"":")).v_lotdtls
    End Function

    ''' <summary>
    ''' The route segment and marker both use v_lottotalss, which matches the property read from
    ''' dtov_lottotalslist. The doubled s must stay in all three places.
    ''' </summary>
    Public Function GetV_LotTotalss(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_LotTotals)
        ' In the request built here, only the initializer step differs between query and lookup
        ' methods. The Request type allows dq to be Nothing.
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_lottotalss/GetV_LotTotalss", .body = JsonConvert.SerializeObject(mc)})
        ' The marker literal "v_lottotalss"":" becomes v_lottotalss": at run time, with the
        ' doubled s kept.
        Return JsonConvert.DeserializeObject(Of dtov_lottotalslist)(SendRequest(urlrequesttext, "v_lottotalss"":")).v_lottotalss
    End Function
    ''' <summary>
    ''' The method name itself has a single s, but the list it returns and the marker it passes both
    ''' keep the doubled form.
    ''' </summary>
    Public Function GetV_LotTotalsWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_LotTotals)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        ' The method name in this route has a single s, while the segment keeps the doubled one.
        ' Both must match the remote route exactly.
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_lottotalss/GetV_LotTotalsWithDetails", .body = JsonConvert.SerializeObject(mc)})
        ' This reads v_lottotalss from dtov_lottotalslist, the same pair used by the query and
        ' update methods for this entity.
        Return JsonConvert.DeserializeObject(Of dtov_lottotalslist)(SendRequest(urlrequesttext, "v_lottotalss"":")).v_lottotalss
    End Function

    ''' <summary>
    ''' Both the method name and the route method segment end in a doubled s here, unlike the
    ''' WithDetails route.
    ''' </summary>
    Public Function UpdateV_LotTotalss(dto As PosCommon.dtoV_LotTotals(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_LotTotals)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_lottotalss/UpdateV_LotTotalss", .body = JsonConvert.SerializeObject(mc)})
        ' The updated totals come back as new dtoV_LotTotals objects parsed from the reply.
        Return JsonConvert.DeserializeObject(Of dtov_lottotalslist)(SendRequest(urlrequesttext, "v_lottotalss"":")).v_lottotalss
    End Function

    ''' <summary>
    ''' Gift cards use the giftcards collection name in all three places. For the query, the body
    ''' carries dq and ua.
    ''' </summary>
    Public Function GetGiftCards(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoGiftCard)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/giftcards/GetGiftCards", .body = JsonConvert.SerializeObject(mc)})
        ' If deserializing fails on a malformed reply, Newtonsoft throws before the giftcards
        ' property is read.
        Return JsonConvert.DeserializeObject(Of dtogiftcardlist)(SendRequest(urlrequesttext, "giftcards"":")).giftcards
    End Function
    ''' <summary>
    ''' This lookup has the same shape as the other WithDetails methods, with the giftcards route
    ''' and list.
    ''' </summary>
    Public Function GetGiftCardWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoGiftCard)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/giftcards/GetGiftCardWithDetails", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtogiftcardlist)(SendRequest(urlrequesttext, "giftcards"":")).giftcards
    End Function

    ''' <summary>
    ''' The update sends the dtoGiftCard array as updatelist. Its result is parsed from the reply,
    ''' not copied from the input.
    ''' </summary>
    Public Function UpdateGiftCards(dto As PosCommon.dtoGiftCard(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoGiftCard)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/giftcards/UpdateGiftCards", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtogiftcardlist)(SendRequest(urlrequesttext, "giftcards"":")).giftcards
    End Function

    ''' <summary>
    ''' Gift card details have their own giftcarddtls collection, separate from giftcards.
    ''' </summary>
    Public Function GetGiftCardDtls(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoGiftCardDtl)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/giftcarddtls/GetGiftCardDtls", .body = JsonConvert.SerializeObject(mc)})
        ' The marker and the property both read giftcarddtls, matching the route segment on the
        ' line above.
        Return JsonConvert.DeserializeObject(Of dtogiftcarddtllist)(SendRequest(urlrequesttext, "giftcarddtls"":")).giftcarddtls
    End Function
    ''' <summary>
    ''' The lookup goes through the detail route, so the reply is read under giftcarddtls.
    ''' </summary>
    Public Function GetGiftCardDtlWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoGiftCardDtl)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/giftcarddtls/GetGiftCardDtlWithDetails", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtogiftcarddtllist)(SendRequest(urlrequesttext, "giftcarddtls"":")).giftcarddtls
    End Function

    ''' <summary>
    ''' Saving cards and their details takes separate calls to UpdateGiftCards and this method.
    ''' </summary>
    Public Function UpdateGiftCardDtls(dto As PosCommon.dtoGiftCardDtl(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoGiftCardDtl)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/giftcarddtls/UpdateGiftCardDtls", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtogiftcarddtllist)(SendRequest(urlrequesttext, "giftcarddtls"":")).giftcarddtls
    End Function

    ''' <summary>
    ''' The v_lots collection keeps the lower-case v_ prefix in the route, the marker and the reply
    ''' property.
    ''' </summary>
    Public Function GetV_Lots(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Lot)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_lots/GetV_Lots", .body = JsonConvert.SerializeObject(mc)})
        ' The reply is parsed as dtov_lotlist, not dtolotlist, so the plain lot and v_ lot results
        ' come from different wrapper types.
        Return JsonConvert.DeserializeObject(Of dtov_lotlist)(SendRequest(urlrequesttext, "v_lots"":")).v_lots
    End Function
    ''' <summary>
    ''' The Id is sent in a RequestwithDetails body. The result is the v_lots list from the reply.
    ''' </summary>
    Public Function GetV_LotWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Lot)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_lots/GetV_LotWithDetails", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtov_lotlist)(SendRequest(urlrequesttext, "v_lots"":")).v_lots
    End Function

    ''' <summary>
    ''' The update sends dtoV_Lot records through the v_lots route.
    ''' </summary>
    Public Function UpdateV_Lots(dto As PosCommon.dtoV_Lot(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Lot)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_lots/UpdateV_Lots", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtov_lotlist)(SendRequest(urlrequesttext, "v_lots"":")).v_lots
    End Function

    ''' <summary>
    ''' Reference units use refunits in the route, the marker and the property.
    ''' </summary>
    Public Function GetRefUnits(ByVal dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefUnit)
        Dim mc As New Request With {.dq = dq}
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refunits/GetRefUnits", .body = JsonConvert.SerializeObject(mc)})
        ' A Nothing reply object makes reading refunits throw, just as for every other list read
        ' in this class.
        Return JsonConvert.DeserializeObject(Of dtorefunitlist)(SendRequest(urlrequesttext, "refunits"":")).refunits
    End Function
    ''' <summary>
    ''' This lookup by Id follows the same shape, with the refunits route and dtorefunitlist.
    ''' </summary>
    Public Function GetRefUnitWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefUnit)
        Dim mc As New RequestwithDetails
        mc.Id = Id
        mc.ua = ua
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refunits/GetRefUnitWithDetails", .body = JsonConvert.SerializeObject(mc)})
        Return JsonConvert.DeserializeObject(Of dtorefunitlist)(SendRequest(urlrequesttext, "refunits"":")).refunits
    End Function

    ''' <summary>
    ''' The update carries ua alongside the records, in the same body as the updatelist.
    ''' </summary>
    Public Function UpdateRefUnits(dto As PosCommon.dtoRefUnit(), ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefUnit)
        Dim mc As New Request With {.updatelist = dto, .ua = ua}
        Dim urlrequesttext As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refunits/UpdateRefUnits", .body = JsonConvert.SerializeObject(mc)})
        ' The returned refunits list is the reply's own content, so callers should use it instead
        ' of the array they passed in.
        Return JsonConvert.DeserializeObject(Of dtorefunitlist)(SendRequest(urlrequesttext, "refunits"":")).refunits
    End Function

End Class
