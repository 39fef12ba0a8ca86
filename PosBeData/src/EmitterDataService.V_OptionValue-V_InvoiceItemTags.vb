' Gives callers typed query, single-Id detail and update calls for thirteen record kinds, all
' built on one pipeline. Each call fills a request object, serializes it to one-line JSON, stores
' that text as the body of an outer url/body object, serializes the outer object again, and hands
' the result to SendRequest with the collection key. The reply text is deserialized into the
' matching list wrapper, and the list under that same key is returned. The methods keep no fields
' in this file and need no call order; each call is one independent round trip.
Imports GalriVik
Imports Newtonsoft.Json
Imports PosCommon


Partial Public Class EmitterDataService
    ''' <summary>
    ''' Runs a filtered read for option values. dq and ua go out unchanged, and the caller gets back
    ''' the list the server returns under v_optionvalues. No exception is caught here, so a failure
    ''' in SendRequest or in parsing reaches the caller.
    ''' </summary>
    Public Function GetV_OptionValues(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_OptionValue)

        ' Request is the same type the update calls use. Here only dq and ua are set, so
        ' updatelist keeps whatever default Request gives it.
        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        ' The path is the collection segment followed by the method name. That segment also
        ' appears in the key passed to SendRequest and in the property read at the end, so
        ' renaming the collection means changing all three places together.
        myurlrequest.url = "/v_optionvalues/GetV_OptionValues"
        ' First serialization: Formatting.None writes compact JSON with no line breaks, and the
        ' result is kept as a plain string field rather than as a nested object.
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        ' Second serialization: body is a string, so Newtonsoft writes it as a quoted JSON string
        ' with its inner quotes escaped. An inner {"ua":…} therefore appears as
        ' "body":"{\"ua\":…}", and the receiver has to parse twice to reach dq and ua.
        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' The doubled quote is VB's escape, so the second argument is the text v_optionvalues":
        ' (the key, a double quote, then a colon). That is how the key appears inside a JSON
        ' object.
        Dim response = SendRequest(serializedrequest, "v_optionvalues"":")
        ' Newtonsoft matches JSON keys to property names without regard to case. A reply such as
        ' {"v_optionvalues":[{…},{…}]} fills the wrapper with a two-item list. If the reply parses
        ' to Nothing, the next line throws NullReferenceException.
        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_OptionValueList)(response)

        ' Returns the wrapper's list object itself. If the key is missing from the reply, what
        ' this returns depends on how dtoV_OptionValueList initialises the property.
        Return mylist.v_optionvalues


    End Function
    ''' <summary>
    ''' Fetches option values for one Id. The return type is still a list, so callers must check its
    ''' count or index into it. This code passes an empty list or a list with several items through
    ''' unchanged.
    ''' </summary>
    Public Function GetV_OptionValueWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_OptionValue)

        ' RequestwithDetails carries an Id instead of a DataQuery. Every later step matches the
        ' query call.
        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_optionvalues/GetV_OptionValueWithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "v_optionvalues"":")

        ' Uses the same wrapper type as GetV_OptionValues, so detail and query replies are parsed
        ' identically.
        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_OptionValueList)(response)

        Return mylist.v_optionvalues


    End Function
    ''' <summary>
    ''' Sends the given option values as an update and returns the list the server replies with, not
    ''' the dto array passed in. Nothing in this method writes back into dto.
    ''' </summary>
    Public Function UpdateV_OptionValues(dto() As PosCommon.dtoV_OptionValue, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_OptionValue)

        Dim myrequest = New Request
        ' The array is assigned as given. This code does not check for Nothing or for an empty
        ' array before sending it.
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_optionvalues/UpdateV_OptionValues"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        ' Each record in updatelist has already been serialized inside body. In this outer text
        ' its quotes therefore appear escaped once more.
        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "v_optionvalues"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_OptionValueList)(response)

        ' The caller should take the returned list as the result of the update. This code does not
        ' compare it with the records that were sent.
        Return mylist.v_optionvalues


    End Function
    ''' <summary>
    ''' Same query pipeline for punch-date records. The collection name v_punchdatess, with its
    ''' doubled s, is used identically in the path, in the SendRequest key and in the returned
    ''' property.
    ''' </summary>
    Public Function GetV_PunchDatess(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_PunchDates)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        ' The url is fixed text. Only the body changes between calls, through dq and ua.
        myurlrequest.url = "/v_punchdatess/GetV_PunchDatess"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' Passes the key text v_punchdatess": alongside the twice-serialized request.
        Dim response = SendRequest(serializedrequest, "v_punchdatess"":")
        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_PunchDatesList)(response)

        ' Reads the list from the wrapper property that matches the key sent above.
        Return mylist.v_punchdatess


    End Function
    ''' <summary>
    ''' Single-Id read for punch-date records. The result has the same list shape as
    ''' GetV_PunchDatess.
    ''' </summary>
    Public Function GetV_PunchDatesWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_PunchDates)

        Dim myrequest = New RequestwithDetails
        ' The Id is a Decimal and is sent exactly as given. Nothing here rounds it or checks its
        ' range.
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_punchdatess/GetV_PunchDatesWithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "v_punchdatess"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_PunchDatesList)(response)

        ' An empty list and a missing key are told apart only by the wrapper's defaults, not by
        ' this code.
        Return mylist.v_punchdatess


    End Function
    ''' <summary>
    ''' Update call for punch-date records. Only updatelist and ua are filled, and the server's
    ''' reply list is returned.
    ''' </summary>
    Public Function UpdateV_PunchDatess(dto() As PosCommon.dtoV_PunchDates, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_PunchDates)

        Dim myrequest = New Request
        ' The caller's array is referenced, not copied, so changing it before this line runs
        ' changes what is sent.
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_punchdatess/UpdateV_PunchDatess"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "v_punchdatess"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_PunchDatesList)(response)

        ' Returns the reply list, which may differ from dto in count and content.
        Return mylist.v_punchdatess


    End Function
    ''' <summary>
    ''' Query call for manager sessions, built with the same Request, urlrequest and SendRequest
    ''' steps as the calls above.
    ''' </summary>
    Public Function GetManagerSessions(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoManagerSession)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/managersessions/GetManagerSessions"
        ' The body holds only dq and ua. Filtering happens wherever the DataQuery is interpreted,
        ' not here.
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "managersessions"":")
        ' For example, a reply of {"managersessions":[{…},{…},{…}]} yields three dtoManagerSession
        ' items.
        Dim mylist = JsonConvert.DeserializeObject(Of dtoManagerSessionList)(response)

        Return mylist.managersessions


    End Function
    ''' <summary>
    ''' Detail read for one manager session, returned as a list like the query call.
    ''' </summary>
    Public Function GetManagerSessionWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoManagerSession)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/managersessions/GetManagerSessionWithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' The key matches the query and update calls, so all three manager-session methods share
        ' dtoManagerSessionList.
        Dim response = SendRequest(serializedrequest, "managersessions"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoManagerSessionList)(response)

        Return mylist.managersessions


    End Function
    ''' <summary>
    ''' Sends manager-session changes. The reply is parsed with the same wrapper and key as the
    ''' reads.
    ''' </summary>
    Public Function UpdateManagerSessions(dto() As PosCommon.dtoManagerSession, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoManagerSession)

        Dim myrequest = New Request
        ' A Nothing array is serialized as-is. Whether that counts as a valid update is decided by
        ' the receiver.
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/managersessions/UpdateManagerSessions"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "managersessions"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoManagerSessionList)(response)

        ' The reply list is returned directly, with no merge into dto.
        Return mylist.managersessions


    End Function
    ''' <summary>
    ''' Query call for user-contact records. The underscores in v_user_contacts are kept in the
    ''' path, the key and the property.
    ''' </summary>
    Public Function GetV_User_Contacts(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_User_Contact)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_user_contacts/GetV_User_Contacts"
        ' The same DataQuery object may be reused between calls. This method only reads it,
        ' through serialization.
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' The key text here is v_user_contacts": and must match the wrapper's property name, apart
        ' from case, for the list to be filled.
        Dim response = SendRequest(serializedrequest, "v_user_contacts"":")
        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_User_ContactList)(response)

        Return mylist.v_user_contacts


    End Function
    ''' <summary>
    ''' Detail read for one user contact by Decimal Id, returned as a list.
    ''' </summary>
    Public Function GetV_User_ContactWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_User_Contact)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_user_contacts/GetV_User_ContactWithDetails"
        ' The inner JSON carries Id and ua. The outer JSON adds only url and body.
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "v_user_contacts"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_User_ContactList)(response)

        ' An empty returned list means the reply carried no items under the key.
        Return mylist.v_user_contacts


    End Function
    ''' <summary>
    ''' Update for user contacts. Its request layout matches every other Update method in this
    ''' class.
    ''' </summary>
    Public Function UpdateV_User_Contacts(dto() As PosCommon.dtoV_User_Contact, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_User_Contact)

        Dim myrequest = New Request
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_user_contacts/UpdateV_User_Contacts"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' SendRequest gets the same key as the reads, so update replies are parsed like query
        ' replies.
        Dim response = SendRequest(serializedrequest, "v_user_contacts"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_User_ContactList)(response)

        Return mylist.v_user_contacts


    End Function
    ''' <summary>
    ''' Query call for custom dropdown 13 records. The lowercase "ref" prefix is used consistently
    ''' in the path, the types and the key.
    ''' </summary>
    Public Function GetrefCustomUserDropdown13s(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown13)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        ' The path and the key both use refcustomuserdropdown13s, all lowercase, while the method
        ' segment keeps its mixed case.
        myurlrequest.url = "/refcustomuserdropdown13s/GetrefCustomUserDropdown13s"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown13s"":")
        ' Newtonsoft's case-insensitive matching lets the lowercase JSON key fill the wrapper
        ' property read on the next line.
        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown13List)(response)

        Return mylist.refcustomuserdropdown13s


    End Function
    ''' <summary>
    ''' Detail read for one dropdown 13 record by Id.
    ''' </summary>
    Public Function GetrefCustomUserDropdown13WithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown13)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown13s/GetrefCustomUserDropdown13WithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' The same key is used as in the query call, so both parse the same reply shape.
        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown13s"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown13List)(response)

        Return mylist.refcustomuserdropdown13s


    End Function
    ''' <summary>
    ''' Update for dropdown 13 records. It returns the server's list rather than the array sent.
    ''' </summary>
    Public Function UpdaterefCustomUserDropdown13s(dto() As PosCommon.dtorefCustomUserDropdown13, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown13)

        Dim myrequest = New Request
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown13s/UpdaterefCustomUserDropdown13s"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown13s"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown13List)(response)

        ' The returned list is separate from dto unless the deserializer produces the same object,
        ' which it does not for newly parsed JSON.
        Return mylist.refcustomuserdropdown13s


    End Function
    ''' <summary>
    ''' Query call for dropdown 14 records. Apart from the number in each name, it is identical to
    ''' the dropdown 13 query.
    ''' </summary>
    Public Function GetrefCustomUserDropdown14s(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown14)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown14s/GetrefCustomUserDropdown14s"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' The marker text is refcustomuserdropdown14s": and it must change together with the url
        ' and the property if the collection is renamed.
        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown14s"":")
        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown14List)(response)

        Return mylist.refcustomuserdropdown14s


    End Function
    ''' <summary>
    ''' Detail read for one dropdown 14 record, returned as a list.
    ''' </summary>
    Public Function GetrefCustomUserDropdown14WithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown14)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown14s/GetrefCustomUserDropdown14WithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown14s"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown14List)(response)

        Return mylist.refcustomuserdropdown14s


    End Function
    ''' <summary>
    ''' Update for dropdown 14 records, serialized twice like every other request here.
    ''' </summary>
    Public Function UpdaterefCustomUserDropdown14s(dto() As PosCommon.dtorefCustomUserDropdown14, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown14)

        Dim myrequest = New Request
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown14s/UpdaterefCustomUserDropdown14s"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' The key is shared with the two reads above so that all three use
        ' dtorefCustomUserDropdown14List.
        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown14s"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown14List)(response)

        Return mylist.refcustomuserdropdown14s


    End Function
    ''' <summary>
    ''' Query call for dropdown 17 records, following the same three-part naming.
    ''' </summary>
    Public Function GetrefCustomUserDropdown17s(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown17)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown17s/GetrefCustomUserDropdown17s"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown17s"":")
        ' The reply is parsed into dtorefCustomUserDropdown17List, whose refcustomuserdropdown17s
        ' property supplies the result.
        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown17List)(response)

        Return mylist.refcustomuserdropdown17s


    End Function
    ''' <summary>
    ''' Detail read for one dropdown 17 record.
    ''' </summary>
    Public Function GetrefCustomUserDropdown17WithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown17)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown17s/GetrefCustomUserDropdown17WithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown17s"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown17List)(response)

        Return mylist.refcustomuserdropdown17s


    End Function
    ''' <summary>
    ''' Update for dropdown 17 records. ua travels with the list in the same inner body.
    ''' </summary>
    Public Function UpdaterefCustomUserDropdown17s(dto() As PosCommon.dtorefCustomUserDropdown17, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown17)

        Dim myrequest = New Request
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown17s/UpdaterefCustomUserDropdown17s"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown17s"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown17List)(response)

        Return mylist.refcustomuserdropdown17s


    End Function
    ''' <summary>
    ''' Query call for dropdown 27 records. The method and item type use a capital R, while the
    ''' wrapper type dtorefCustomUserDropdown27List does not. VB identifiers ignore case, so both
    ''' refer to the declared types.
    ''' </summary>
    Public Function GetRefCustomUserDropdown27s(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefCustomUserDropdown27)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        ' The url keeps the capital R in its method segment, while the collection segment is
        ' lowercase like the key.
        myurlrequest.url = "/refcustomuserdropdown27s/GetRefCustomUserDropdown27s"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown27s"":")
        ' Parsing relies on the wrapper's refcustomuserdropdown27s property matching the key
        ' passed to SendRequest.
        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown27List)(response)

        Return mylist.refcustomuserdropdown27s


    End Function
    ''' <summary>
    ''' Detail read for one dropdown 27 record. Its return type matches the query call.
    ''' </summary>
    Public Function GetRefCustomUserDropdown27WithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefCustomUserDropdown27)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown27s/GetRefCustomUserDropdown27WithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown27s"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown27List)(response)

        Return mylist.refcustomuserdropdown27s


    End Function
    ''' <summary>
    ''' Update for dropdown 27 records. The reply is read through the same lowercase key.
    ''' </summary>
    Public Function UpdateRefCustomUserDropdown27s(dto() As PosCommon.dtoRefCustomUserDropdown27, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefCustomUserDropdown27)

        Dim myrequest = New Request
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown27s/UpdateRefCustomUserDropdown27s"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown27s"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown27List)(response)

        Return mylist.refcustomuserdropdown27s


    End Function
    ''' <summary>
    ''' Query call for dropdown 28 records, with the same pipeline and naming pattern as dropdowns
    ''' 13, 14 and 17.
    ''' </summary>
    Public Function GetrefCustomUserDropdown28s(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown28)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown28s/GetrefCustomUserDropdown28s"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' The marker text for this collection is refcustomuserdropdown28s": as passed here.
        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown28s"":")
        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown28List)(response)

        Return mylist.refcustomuserdropdown28s


    End Function
    ''' <summary>
    ''' Detail read for one dropdown 28 record by Decimal Id.
    ''' </summary>
    Public Function GetrefCustomUserDropdown28WithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown28)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown28s/GetrefCustomUserDropdown28WithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown28s"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown28List)(response)

        Return mylist.refcustomuserdropdown28s


    End Function
    ''' <summary>
    ''' Update for dropdown 28 records. The return value comes from the reply, not from dto.
    ''' </summary>
    Public Function UpdaterefCustomUserDropdown28s(dto() As PosCommon.dtorefCustomUserDropdown28, ua As PosCommon.UserAuth) As List(Of PosCommon.dtorefCustomUserDropdown28)

        Dim myrequest = New Request
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refcustomuserdropdown28s/UpdaterefCustomUserDropdown28s"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refcustomuserdropdown28s"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefCustomUserDropdown28List)(response)

        Return mylist.refcustomuserdropdown28s


    End Function
    ''' <summary>
    ''' Query call for punch reference records. The item type is dtoRefPunch, while the wrapper is
    ''' written dtorefPunchList. VB resolves both regardless of case.
    ''' </summary>
    Public Function GetRefPunchs(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefPunch)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        ' The collection segment refpunchs appears in the path, the key and the property read
        ' below.
        myurlrequest.url = "/refpunchs/GetRefPunchs"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refpunchs"":")
        ' A reply like {"refpunchs":[]} gives an empty list rather than Nothing, provided the key
        ' is present.
        Dim mylist = JsonConvert.DeserializeObject(Of dtorefPunchList)(response)

        Return mylist.refpunchs


    End Function
    ''' <summary>
    ''' Detail read for one punch reference record, returned as a list.
    ''' </summary>
    Public Function GetRefPunchWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefPunch)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refpunchs/GetRefPunchWithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refpunchs"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefPunchList)(response)

        Return mylist.refpunchs


    End Function
    ''' <summary>
    ''' Update for punch reference records. Only updatelist and ua are set on the Request.
    ''' </summary>
    Public Function UpdateRefPunchs(dto() As PosCommon.dtoRefPunch, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefPunch)

        Dim myrequest = New Request
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/refpunchs/UpdateRefPunchs"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "refpunchs"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtorefPunchList)(response)

        ' Returns the reply's refpunchs list.
        Return mylist.refpunchs


    End Function
    ''' <summary>
    ''' Query call for customer notes, using the standard dq-plus-ua request.
    ''' </summary>
    Public Function GetCustomerNotes(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoCustomerNote)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/customernotes/GetCustomerNotes"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' The key text is customernotes": and matches the wrapper property read two lines later.
        Dim response = SendRequest(serializedrequest, "customernotes"":")
        Dim mylist = JsonConvert.DeserializeObject(Of dtoCustomerNoteList)(response)

        Return mylist.customernotes


    End Function
    ''' <summary>
    ''' Detail read for one customer note. A single Id still yields a list.
    ''' </summary>
    Public Function GetCustomerNoteWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoCustomerNote)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/customernotes/GetCustomerNoteWithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "customernotes"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoCustomerNoteList)(response)

        Return mylist.customernotes


    End Function
    ''' <summary>
    ''' Update for customer notes. The array and ua are nested inside body before the outer
    ''' serialization.
    ''' </summary>
    Public Function UpdateCustomerNotes(dto() As PosCommon.dtoCustomerNote, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoCustomerNote)

        Dim myrequest = New Request
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/customernotes/UpdateCustomerNotes"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "customernotes"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoCustomerNoteList)(response)

        ' Callers wanting the stored state should use this returned list rather than their own dto
        ' array.
        Return mylist.customernotes


    End Function
    ''' <summary>
    ''' Query call for custom label names. The collection name v_customlabelnames is used across all
    ''' three of its methods.
    ''' </summary>
    Public Function GetV_CustomLabelNames(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_CustomLabelName)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_customlabelnames/GetV_CustomLabelNames"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "v_customlabelnames"":")
        ' Parses the reply into dtoV_CustomLabelNameList and reads v_customlabelnames from it.
        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_CustomLabelNameList)(response)

        Return mylist.v_customlabelnames


    End Function
    ''' <summary>
    ''' Detail read for one custom label name by Id.
    ''' </summary>
    Public Function GetV_CustomLabelNameWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_CustomLabelName)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_customlabelnames/GetV_CustomLabelNameWithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "v_customlabelnames"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_CustomLabelNameList)(response)

        Return mylist.v_customlabelnames


    End Function
    ''' <summary>
    ''' Update for custom label names, returning the server's list.
    ''' </summary>
    Public Function UpdateV_CustomLabelNames(dto() As PosCommon.dtoV_CustomLabelName, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_CustomLabelName)

        Dim myrequest = New Request
        myrequest.updatelist = dto
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_customlabelnames/UpdateV_CustomLabelNames"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        Dim response = SendRequest(serializedrequest, "v_customlabelnames"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_CustomLabelNameList)(response)

        Return mylist.v_customlabelnames


    End Function
    ''' <summary>
    ''' Query call for invoice item tags. The item name already ends in s, so the collection adds
    ''' another, giving v_invoiceitemtagss.
    ''' </summary>
    Public Function GetV_InvoiceItemTagss(dq As GalriVik.DataQuery, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InvoiceItemTags)

        Dim myrequest = New Request
        myrequest.dq = dq
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        ' The doubled s must be kept in the url, the SendRequest key and the property so that all
        ' three agree.
        myurlrequest.url = "/v_invoiceitemtagss/GetV_InvoiceItemTagss"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)


        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' The key text is v_invoiceitemtagss": for this collection.
        Dim response = SendRequest(serializedrequest, "v_invoiceitemtagss"":")
        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_InvoiceItemTagsList)(response)

        Return mylist.v_invoiceitemtagss


    End Function
    ''' <summary>
    ''' Detail read for one invoice item tags record. This collection has a query call and this
    ''' detail call but no update call in this class.
    ''' </summary>
    Public Function GetV_InvoiceItemTagsWithDetails(Id As Decimal, ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_InvoiceItemTags)

        Dim myrequest = New RequestwithDetails
        myrequest.Id = Id
        myrequest.ua = ua

        Dim myurlrequest = New urlrequest
        myurlrequest.url = "/v_invoiceitemtagss/GetV_InvoiceItemTagsWithDetails"
        myurlrequest.body = JsonConvert.SerializeObject(myrequest, Formatting.None)

        Dim serializedrequest = JsonConvert.SerializeObject(myurlrequest, Formatting.None)

        ' Uses the same key as GetV_InvoiceItemTagss, so both parse into dtoV_InvoiceItemTagsList.
        Dim response = SendRequest(serializedrequest, "v_invoiceitemtagss"":")

        Dim mylist = JsonConvert.DeserializeObject(Of dtoV_InvoiceItemTagsList)(response)

        ' Returns the v_invoiceitemtagss list from the wrapper. It throws NullReferenceException
        ' if the reply parsed to Nothing.
        Return mylist.v_invoiceitemtagss


    End Function


End Class
