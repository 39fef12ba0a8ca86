' Calls a remote JSON service for reading and updating custom label names, time periods, eight
' numbered custom user dropdowns, item options, options categories and options values. Every
' public method follows the same three steps. It fills a request object with the user auth plus
' either a query, an Id or an update array. It serializes that request into the body of a url
' wrapper, serializes the wrapper again, and passes the text to SendRequest with a key marker. It
' then deserializes the reply into a list holder and returns that holder's list. No state is
' shared between calls, and no call order is required.
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports Newtonsoft.Json
Imports System.Web
Imports PosCommon

Partial Public Class EmitterDataService


	''' <summary>
	''' Asks the service for the label name whose Id is given, with its details, and returns
	''' whatever list the reply holds; a single Id can still give back zero or several entries.
	''' </summary>
	Public Function GetRefCustomLabelNameWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefCustomLabelName)
		' RequestwithDetails carries a single Id, while the list and update methods below use
		' Request, which carries either a query or an update array.
		Dim request As New RequestwithDetails
		request.Id = Id

		' The user auth goes inside the body of every call, so each call carries its own
		' credentials and nothing is cached on the class between calls.
		request.ua = ua
		Dim wrapper As New urlrequest
		' The path is the lowercase plural collection name followed by the method name. It must
		' match the service route exactly, because nothing here checks or rewrites it.
		wrapper.url = "/refcustomlabelnames/GetRefCustomLabelNameWithDetails"
		' The request is serialized on its own first, so the body becomes a JSON string value
		' inside the wrapper rather than a nested object. The wrapper therefore carries it with
		' its quotes escaped: a body starting with {" appears as "{\" in the outer text.
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		' Formatting.None gives compact JSON with no line breaks or indentation. This is the only
		' text handed to SendRequest.
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		' The second argument is the JSON key of the reply list followed by a quote and a colon.
		' It must name the same key that the holder's list property is read from. An empty reply
		' makes DeserializeObject return Nothing, so reading the list property then throws
		' NullReferenceException. Malformed JSON throws JsonReaderException, which nothing here
		' catches.
		Return JsonConvert.DeserializeObject(Of dtorefcustomlabelnamelist)(SendRequest(req, "refcustomlabelnames"":")).refcustomlabelnames
	End Function

	''' <summary>
	''' Sends the whole array of label name records in one call and returns the list the service
	''' sends back. It does not return the array that was passed in.
	''' </summary>
	Public Function UpdateRefCustomLabelNames(dto() As dtoRefCustomLabelName, ua As UserAuth) As List(Of dtoRefCustomLabelName)
		Dim request As New Request
		' The array goes in as given, with no check here for Nothing, an empty array or duplicate
		' records.
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomlabelnames/UpdateRefCustomLabelNames"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		' The returned records are new objects built from the reply text, so the caller's dto
		' instances are not updated in place; to see server-set values, read the returned list.
		Return JsonConvert.DeserializeObject(Of dtorefcustomlabelnamelist)(SendRequest(req, "refcustomlabelnames"":")).refcustomlabelnames
	End Function

	''' <summary>
	''' The query object is passed through untouched. Any filtering, paging or sorting is done by
	''' the service; nothing in this method trims or checks the result.
	''' </summary>
	Public Function GetTimePeriods(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoTimePeriod)
		Dim request As New Request
		' dq is serialized together with the user auth, so every public value on the query object
		' becomes part of the body text.
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/timeperiods/GetTimePeriods"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		' The holder type and the key must stay paired: dtotimeperiodlist is read through its
		' timeperiods property, and the marker text uses the same timeperiods spelling.
		Return JsonConvert.DeserializeObject(Of dtotimeperiodlist)(SendRequest(req, "timeperiods"":")).timeperiods
	End Function

	''' <summary>
	''' An Id held as Decimal is written by Newtonsoft with a decimal point, so an Id of 12 shows up
	''' as 12.0 inside the body text.
	''' </summary>
	Public Function GetTimePeriodWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoTimePeriod)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/timeperiods/GetTimePeriodWithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		' An unknown Id gives back whatever list the service returns, possibly empty, so check
		' Count before indexing the result.
		Return JsonConvert.DeserializeObject(Of dtotimeperiodlist)(SendRequest(req, "timeperiods"":")).timeperiods
	End Function

	''' <summary>
	''' Whether the records are inserted or changed depends on the service; this method only
	''' forwards the array and returns the reply list.
	''' </summary>
	Public Function UpdateTimePeriods(dto() As dtoTimePeriod, ua As UserAuth) As List(Of dtoTimePeriod)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/timeperiods/UpdateTimePeriods"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		' The reply is read through the same timeperiods key as the two methods above, so all
		' three time period calls expect the same reply shape.
		Return JsonConvert.DeserializeObject(Of dtotimeperiodlist)(SendRequest(req, "timeperiods"":")).timeperiods
	End Function

	''' <summary>
	''' The eight numbered dropdown groups differ only in their digit, which appears in the url
	''' segment, the marker key, the holder type and the record type. Any change to one group has to
	''' be copied to all four places in each of the others.
	''' </summary>
	Public Function GetRefCustomUserDropdown1s(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefCustomUserDropdown1)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown1s/GetRefCustomUserDropdown1s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		' If the holder type and the marker key here carry different digits from the url, the
		' reply list would be read from the wrong key.
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown1list)(SendRequest(req, "refcustomuserdropdown1s"":")).refcustomuserdropdown1s
	End Function

	''' <summary>
	''' Same Id lookup as the other WithDetails methods, aimed at the first dropdown collection.
	''' </summary>
	Public Function GetRefCustomUserDropdown1WithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefCustomUserDropdown1)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown1s/GetRefCustomUserDropdown1WithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown1list)(SendRequest(req, "refcustomuserdropdown1s"":")).refcustomuserdropdown1s
	End Function

	''' <summary>
	''' A reply with no matching key gives back whatever the holder's list property holds after
	''' construction, not an exception.
	''' </summary>
	Public Function UpdateRefCustomUserDropdown1s(dto() As dtoRefCustomUserDropdown1, ua As UserAuth) As List(Of dtoRefCustomUserDropdown1)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown1s/UpdateRefCustomUserDropdown1s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown1list)(SendRequest(req, "refcustomuserdropdown1s"":")).refcustomuserdropdown1s
	End Function

	''' <summary>
	''' Lists the entries of the second dropdown collection matching dq, using the same request and
	''' reply steps as dropdown 1.
	''' </summary>
	Public Function GetRefCustomUserDropdown2s(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefCustomUserDropdown2)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown2s/GetRefCustomUserDropdown2s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown2list)(SendRequest(req, "refcustomuserdropdown2s"":")).refcustomuserdropdown2s
	End Function

	''' <summary>
	''' The Id lookup for dropdown 2 differs from its neighbours only in the digit within the url,
	''' key and types.
	''' </summary>
	Public Function GetRefCustomUserDropdown2WithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefCustomUserDropdown2)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown2s/GetRefCustomUserDropdown2WithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown2list)(SendRequest(req, "refcustomuserdropdown2s"":")).refcustomuserdropdown2s
	End Function

	''' <summary>
	''' The update array for dropdown 2 is sent whole in a single call; nothing splits it into
	''' batches.
	''' </summary>
	Public Function UpdateRefCustomUserDropdown2s(dto() As dtoRefCustomUserDropdown2, ua As UserAuth) As List(Of dtoRefCustomUserDropdown2)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown2s/UpdateRefCustomUserDropdown2s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown2list)(SendRequest(req, "refcustomuserdropdown2s"":")).refcustomuserdropdown2s
	End Function

	''' <summary>
	''' Third dropdown collection. The url path, the marker and the list property all use the plural
	''' refcustomuserdropdown3s.
	''' </summary>
	Public Function GetRefCustomUserDropdown3s(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefCustomUserDropdown3)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown3s/GetRefCustomUserDropdown3s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown3list)(SendRequest(req, "refcustomuserdropdown3s"":")).refcustomuserdropdown3s
	End Function

	''' <summary>
	''' Reply handling matches the other WithDetails calls, so an unmatched Id yields an empty or
	''' default list, not Nothing from this method itself.
	''' </summary>
	Public Function GetRefCustomUserDropdown3WithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefCustomUserDropdown3)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown3s/GetRefCustomUserDropdown3WithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown3list)(SendRequest(req, "refcustomuserdropdown3s"":")).refcustomuserdropdown3s
	End Function

	''' <summary>
	''' Updates for dropdown 3 return the service's view of the records after the call.
	''' </summary>
	Public Function UpdateRefCustomUserDropdown3s(dto() As dtoRefCustomUserDropdown3, ua As UserAuth) As List(Of dtoRefCustomUserDropdown3)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown3s/UpdateRefCustomUserDropdown3s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown3list)(SendRequest(req, "refcustomuserdropdown3s"":")).refcustomuserdropdown3s
	End Function

	''' <summary>
	''' Fourth dropdown collection, listed through the given query.
	''' </summary>
	Public Function GetRefCustomUserDropdown4s(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefCustomUserDropdown4)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown4s/GetRefCustomUserDropdown4s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown4list)(SendRequest(req, "refcustomuserdropdown4s"":")).refcustomuserdropdown4s
	End Function

	''' <summary>
	''' Id lookup for dropdown 4. The Decimal Id is serialized with a decimal point, the same as in
	''' the other lookups.
	''' </summary>
	Public Function GetRefCustomUserDropdown4WithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefCustomUserDropdown4)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown4s/GetRefCustomUserDropdown4WithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown4list)(SendRequest(req, "refcustomuserdropdown4s"":")).refcustomuserdropdown4s
	End Function

	''' <summary>
	''' The array reference is placed in updatelist and serialized straight away, so later changes
	''' to the caller's array do not affect the request.
	''' </summary>
	Public Function UpdateRefCustomUserDropdown4s(dto() As dtoRefCustomUserDropdown4, ua As UserAuth) As List(Of dtoRefCustomUserDropdown4)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown4s/UpdateRefCustomUserDropdown4s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown4list)(SendRequest(req, "refcustomuserdropdown4s"":")).refcustomuserdropdown4s
	End Function

	''' <summary>
	''' Fifth dropdown collection, listed through the given query.
	''' </summary>
	Public Function GetRefCustomUserDropdown5s(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefCustomUserDropdown5)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown5s/GetRefCustomUserDropdown5s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown5list)(SendRequest(req, "refcustomuserdropdown5s"":")).refcustomuserdropdown5s
	End Function

	''' <summary>
	''' Id lookup for dropdown 5.
	''' </summary>
	Public Function GetRefCustomUserDropdown5WithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefCustomUserDropdown5)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown5s/GetRefCustomUserDropdown5WithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown5list)(SendRequest(req, "refcustomuserdropdown5s"":")).refcustomuserdropdown5s
	End Function

	''' <summary>
	''' Update for dropdown 5. Any error raised while serializing, sending or parsing passes
	''' straight to the caller, because none of these methods uses Try.
	''' </summary>
	Public Function UpdateRefCustomUserDropdown5s(dto() As dtoRefCustomUserDropdown5, ua As UserAuth) As List(Of dtoRefCustomUserDropdown5)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown5s/UpdateRefCustomUserDropdown5s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown5list)(SendRequest(req, "refcustomuserdropdown5s"":")).refcustomuserdropdown5s
	End Function

	''' <summary>
	''' Sixth dropdown collection, listed through the given query.
	''' </summary>
	Public Function GetRefCustomUserDropdown6s(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefCustomUserDropdown6)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown6s/GetRefCustomUserDropdown6s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown6list)(SendRequest(req, "refcustomuserdropdown6s"":")).refcustomuserdropdown6s
	End Function

	''' <summary>
	''' Id lookup for dropdown 6.
	''' </summary>
	Public Function GetRefCustomUserDropdown6WithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefCustomUserDropdown6)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown6s/GetRefCustomUserDropdown6WithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown6list)(SendRequest(req, "refcustomuserdropdown6s"":")).refcustomuserdropdown6s
	End Function

	''' <summary>
	''' Update for dropdown 6.
	''' </summary>
	Public Function UpdateRefCustomUserDropdown6s(dto() As dtoRefCustomUserDropdown6, ua As UserAuth) As List(Of dtoRefCustomUserDropdown6)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown6s/UpdateRefCustomUserDropdown6s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown6list)(SendRequest(req, "refcustomuserdropdown6s"":")).refcustomuserdropdown6s
	End Function

	''' <summary>
	''' Seventh dropdown collection, listed through the given query.
	''' </summary>
	Public Function GetRefCustomUserDropdown7s(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefCustomUserDropdown7)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown7s/GetRefCustomUserDropdown7s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown7list)(SendRequest(req, "refcustomuserdropdown7s"":")).refcustomuserdropdown7s
	End Function

	''' <summary>
	''' Id lookup for dropdown 7.
	''' </summary>
	Public Function GetRefCustomUserDropdown7WithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefCustomUserDropdown7)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown7s/GetRefCustomUserDropdown7WithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown7list)(SendRequest(req, "refcustomuserdropdown7s"":")).refcustomuserdropdown7s
	End Function

	''' <summary>
	''' Update for dropdown 7.
	''' </summary>
	Public Function UpdateRefCustomUserDropdown7s(dto() As dtoRefCustomUserDropdown7, ua As UserAuth) As List(Of dtoRefCustomUserDropdown7)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown7s/UpdateRefCustomUserDropdown7s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown7list)(SendRequest(req, "refcustomuserdropdown7s"":")).refcustomuserdropdown7s
	End Function

	''' <summary>
	''' Eighth and last numbered dropdown collection; there is no ninth group.
	''' </summary>
	Public Function GetRefCustomUserDropdown8s(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoRefCustomUserDropdown8)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown8s/GetRefCustomUserDropdown8s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown8list)(SendRequest(req, "refcustomuserdropdown8s"":")).refcustomuserdropdown8s
	End Function

	''' <summary>
	''' Id lookup for dropdown 8.
	''' </summary>
	Public Function GetRefCustomUserDropdown8WithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoRefCustomUserDropdown8)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown8s/GetRefCustomUserDropdown8WithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown8list)(SendRequest(req, "refcustomuserdropdown8s"":")).refcustomuserdropdown8s
	End Function

	''' <summary>
	''' Update for dropdown 8.
	''' </summary>
	Public Function UpdateRefCustomUserDropdown8s(dto() As dtoRefCustomUserDropdown8, ua As UserAuth) As List(Of dtoRefCustomUserDropdown8)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/refcustomuserdropdown8s/UpdateRefCustomUserDropdown8s"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtorefcustomuserdropdown8list)(SendRequest(req, "refcustomuserdropdown8s"":")).refcustomuserdropdown8s
	End Function

	''' <summary>
	''' Item options use the collection name itemoptions in the url, the marker key and the holder
	''' property.
	''' </summary>
	Public Function GetItemOptions(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoItemOption)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/itemoptions/GetItemOptions"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		' dtoitemoptionlist is read through its itemoptions property, which matches the marker
		' passed just before it.
		Return JsonConvert.DeserializeObject(Of dtoitemoptionlist)(SendRequest(req, "itemoptions"":")).itemoptions
	End Function

	''' <summary>
	''' Id lookup for item options; the result is a list even though a single Id is given.
	''' </summary>
	Public Function GetItemOptionWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoItemOption)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/itemoptions/GetItemOptionWithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtoitemoptionlist)(SendRequest(req, "itemoptions"":")).itemoptions
	End Function

	''' <summary>
	''' Sends the item option records in one call and returns the reply list.
	''' </summary>
	Public Function UpdateItemOptions(dto() As dtoItemOption, ua As UserAuth) As List(Of dtoItemOption)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/itemoptions/UpdateItemOptions"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtoitemoptionlist)(SendRequest(req, "itemoptions"":")).itemoptions
	End Function

	''' <summary>
	''' Options categories are addressed as optionscategorys in the url and the key. This spelling
	''' has to stay exactly as it is to match the service route and the reply property.
	''' </summary>
	Public Function GetOptionsCategorys(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoOptionsCategory)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/optionscategorys/GetOptionsCategorys"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		' The reply list is read from the optionscategorys property of dtooptionscategorylist.
		Return JsonConvert.DeserializeObject(Of dtooptionscategorylist)(SendRequest(req, "optionscategorys"":")).optionscategorys
	End Function

	''' <summary>
	''' Id lookup for options categories.
	''' </summary>
	Public Function GetOptionsCategoryWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoOptionsCategory)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/optionscategorys/GetOptionsCategoryWithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtooptionscategorylist)(SendRequest(req, "optionscategorys"":")).optionscategorys
	End Function

	''' <summary>
	''' Update for options categories; the array is passed through without checks.
	''' </summary>
	Public Function UpdateOptionsCategorys(dto() As dtoOptionsCategory, ua As UserAuth) As List(Of dtoOptionsCategory)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/optionscategorys/UpdateOptionsCategorys"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtooptionscategorylist)(SendRequest(req, "optionscategorys"":")).optionscategorys
	End Function

	''' <summary>
	''' Options values use the plural optionsvaluess, with a double s, in the method name, the url,
	''' the marker key and the holder property, and all four must agree.
	''' </summary>
	Public Function GetOptionsValuess(dq As GalriVik.DataQuery, ua As UserAuth) As List(Of dtoOptionsValues)
		Dim request As New Request
		request.dq = dq

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/optionsvaluess/GetOptionsValuess"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		' The marker text and the optionsvaluess property read here carry the same double-s
		' spelling as the url.
		Return JsonConvert.DeserializeObject(Of dtooptionsvalueslist)(SendRequest(req, "optionsvaluess"":")).optionsvaluess
	End Function

	''' <summary>
	''' The method name uses the singular OptionsValues, but the url segment and the reply key still
	''' use optionsvaluess.
	''' </summary>
	Public Function GetOptionsValuesWithDetails(Id As Decimal, ua As UserAuth) As List(Of dtoOptionsValues)
		Dim request As New RequestwithDetails
		request.Id = Id

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/optionsvaluess/GetOptionsValuesWithDetails"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		' An empty reply makes the holder Nothing, so this line would throw NullReferenceException
		' just as the others do.
		Return JsonConvert.DeserializeObject(Of dtooptionsvalueslist)(SendRequest(req, "optionsvaluess"":")).optionsvaluess
	End Function

	''' <summary>
	''' Sends the options values array in one call and returns the service's list, built from the
	''' reply text rather than from the caller's records.
	''' </summary>
	Public Function UpdateOptionsValuess(dto() As dtoOptionsValues, ua As UserAuth) As List(Of dtoOptionsValues)
		Dim request As New Request
		request.updatelist = dto

		request.ua = ua
		Dim wrapper As New urlrequest
		wrapper.url = "/optionsvaluess/UpdateOptionsValuess"
		wrapper.body = JsonConvert.SerializeObject(request, Newtonsoft.Json.Formatting.None)
		Dim req As String = JsonConvert.SerializeObject(wrapper, Newtonsoft.Json.Formatting.None)
		Return JsonConvert.DeserializeObject(Of dtooptionsvalueslist)(SendRequest(req, "optionsvaluess"":")).optionsvaluess
	End Function

End Class
