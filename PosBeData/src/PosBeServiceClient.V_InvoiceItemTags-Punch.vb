Imports GalriVik
Imports System.ServiceModel
Imports System.ServiceModel.Description

Partial Public Class PosBeServiceClient
    Inherits System.ServiceModel.ClientBase(Of PosBeService)
    Implements PosBeService

    ''' <summary>
    ''' Every member of this class forwards its arguments to MyBase.Channel unchanged and returns
    ''' whatever the service sends back. No validation, caching, retry or conversion happens here.
    ''' ClientBase opens the channel on the first call if it is not already open. Each call then
    ''' blocks until the reply arrives or the binding's send timeout expires. A communication
    ''' failure or service fault is raised as an exception from the channel. Once the channel is
    ''' faulted, every later call on this client fails too, so the caller has to abort it and create
    ''' a new client. The dq query is sent as it stands, so which rows come back, and how many,
    ''' depends only on the service. The doubled "s" in names such as GetV_InvoiceItemTagss matches
    ''' the contract member named in Implements and is kept as is.
    ''' </summary>
    Public Function GetV_InvoiceItemTagss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceItemTags() Implements PosBeService.GetV_InvoiceItemTagss
        ' The channel call is the entire body. dq and ua go out in the order the contract
        ' declares, and the reply is returned as it arrives. If the reply is null, the caller gets
        ' Nothing rather than an empty array.
        Return MyBase.Channel.GetV_InvoiceItemTagss(dq, ua)
    End Function

    ''' <summary>
    ''' Although one Id is passed, the result is an array. Callers read its length rather than
    ''' assume it holds exactly one record.
    ''' </summary>
    Public Function GetV_InvoiceItemTagsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceItemTags() Implements PosBeService.GetV_InvoiceItemTagsWithDetails
        ' Id is not range-checked here, so 0 or a negative value goes out as given. The service
        ' decides how many elements come back. Indexing element 0 of an empty reply throws
        ' IndexOutOfRangeException, and indexing a Nothing reply throws NullReferenceException.
        Return MyBase.Channel.GetV_InvoiceItemTagsWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' The array passed in is serialized to the service and is not updated in place on the client.
    ''' Anything the service changes or fills in reaches the caller only through the returned array.
    ''' If the call throws, no array is returned, and this client cannot tell which elements, if
    ''' any, the service stored.
    ''' </summary>
    Public Function UpdateV_InvoiceItemTagss(ByVal dto() As PosCommon.dtoV_InvoiceItemTags, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceItemTags() Implements PosBeService.UpdateV_InvoiceItemTagss
        ' This element type is also what GetV_InvoiceItemTagss returns, so rows read there can be
        ' edited and passed straight back here. The compiler rejects an array of any other dto
        ' type.
        Return MyBase.Channel.UpdateV_InvoiceItemTagss(dto, ua)
    End Function
    ''' <summary>
    ''' The count comes back as Integer, so it holds whole units only. NumberOfDays is forwarded
    ''' without any range check, so a zero or negative value reaches the service as given.
    ''' </summary>
    Public Function GetSalesForPastXDays(ByVal Item_ID As Integer, ByVal Warehouse_ID As Integer, ByVal NumberOfDays As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetSalesForPastXDays
        ' Item_ID, Warehouse_ID and NumberOfDays are all Integer and sit side by side, so swapping
        ' two of them still compiles. Named arguments, as in Item_ID:=5, Warehouse_ID:=2,
        ' NumberOfDays:=30, keep a call correct even when the order is misremembered.
        Return MyBase.Channel.GetSalesForPastXDays(Item_ID, Warehouse_ID, NumberOfDays, ua)
    End Function
    ''' <summary>
    ''' This variant takes an explicit StartDate and EndDate instead of a day count. Both are
    ''' DateTime values serialized with their Kind: a Local value carries the client's UTC offset
    ''' and an Unspecified one carries none, so the caller decides how the range is read. Nothing
    ''' here checks that StartDate comes before EndDate.
    ''' </summary>
    Public Function GetSalesForPastXDaysByDateRange(ByVal Item_ID As Integer, ByVal Warehouse_ID As Integer, ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetSalesForPastXDaysByDateRange
        ' StartDate and EndDate share one type, so passing them reversed compiles without
        ' complaint. The only guard against an inverted range is the order the caller writes them
        ' in.
        Return MyBase.Channel.GetSalesForPastXDaysByDateRange(Item_ID, Warehouse_ID, StartDate, EndDate, ua)
    End Function
    ''' <summary>
    ''' Implements ties this method to PosBeService.GetV_CustomerPymts through the clause, not
    ''' through the method's own name. The parameter list and return type must therefore match the
    ''' contract exactly, and changing either here alone stops the class compiling.
    ''' </summary>
    Public Function GetV_CustomerPymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymt() Implements PosBeService.GetV_CustomerPymts
        ' No result is cached. Two calls with the same dq are two separate requests, and rows
        ' changed on the service between them can make the two arrays differ.
        Return MyBase.Channel.GetV_CustomerPymts(dq, ua)
    End Function

    Public Function GetV_CustomerPymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymt() Implements PosBeService.GetV_CustomerPymtWithDetails
        ' Id is forwarded unchecked. Before indexing element 0, a caller has to confirm the reply
        ' is not Nothing and has a length above zero.
        Return MyBase.Channel.GetV_CustomerPymtWithDetails(Id, ua)
    End Function

    Public Function UpdateV_CustomerPymts(ByVal dto() As PosCommon.dtoV_CustomerPymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymt() Implements PosBeService.UpdateV_CustomerPymts
        ' A Nothing or empty dto array is forwarded without a check. A call with zero rows
        ' therefore still makes a full round trip to the service.
        Return MyBase.Channel.UpdateV_CustomerPymts(dto, ua)
    End Function

    ''' <summary>
    ''' The class declares no fields of its own, and the endpoint, binding and channel all belong to
    ''' ClientBase. A member like this one can be added without setup code, as long as the contract
    ''' has a matching member.
    ''' </summary>
    Public Function GetAppointments(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointment() Implements PosBeService.GetAppointments
        Return MyBase.Channel.GetAppointments(dq, ua)
    End Function

    Public Function GetAppointmentWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointment() Implements PosBeService.GetAppointmentWithDetails
        ' Each call reads by a single Id, so fetching several appointments this way costs one
        ' round trip per Id. When a DataQuery can describe the set, GetAppointments fetches it in
        ' one request.
        Return MyBase.Channel.GetAppointmentWithDetails(Id, ua)
    End Function

    Public Function UpdateAppointments(ByVal dto() As PosCommon.dtoAppointment, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointment() Implements PosBeService.UpdateAppointments
        ' The whole array travels in one request. Saving ten edited rows here costs one round
        ' trip, where ten one-element calls would cost ten.
        Return MyBase.Channel.UpdateAppointments(dto, ua)
    End Function

    ''' <summary>
    ''' dtoAppointmentResource is a different element type from dtoAppointment. The compiler rejects
    ''' passing an array from one of these groups to the other's Update, even though the call shapes
    ''' match.
    ''' </summary>
    Public Function GetAppointmentResources(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointmentResource() Implements PosBeService.GetAppointmentResources
        Return MyBase.Channel.GetAppointmentResources(dq, ua)
    End Function

    Public Function GetAppointmentResourceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointmentResource() Implements PosBeService.GetAppointmentResourceWithDetails
        Return MyBase.Channel.GetAppointmentResourceWithDetails(Id, ua)
    End Function

    Public Function UpdateAppointmentResources(ByVal dto() As PosCommon.dtoAppointmentResource, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointmentResource() Implements PosBeService.UpdateAppointmentResources
        ' Nothing on this side pairs returned elements with the ones sent. Matching them by
        ' position assumes the service keeps the input order and count.
        Return MyBase.Channel.UpdateAppointmentResources(dto, ua)
    End Function

    ''' <summary>
    ''' ua is forwarded on every call and stored nowhere on the client, so each caller must supply
    ''' it every time. A call made with Nothing goes out with Nothing.
    ''' </summary>
    Public Function GetV_PymtDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PymtDtl() Implements PosBeService.GetV_PymtDtls
        Return MyBase.Channel.GetV_PymtDtls(dq, ua)
    End Function

    Public Function GetV_PymtDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PymtDtl() Implements PosBeService.GetV_PymtDtlWithDetails
        ' This returns the same element type as GetV_PymtDtls, so code that displays either result
        ' can share one handler for dtoV_PymtDtl arrays.
        Return MyBase.Channel.GetV_PymtDtlWithDetails(Id, ua)
    End Function

    Public Function UpdateV_PymtDtls(ByVal dto() As PosCommon.dtoV_PymtDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PymtDtl() Implements PosBeService.UpdateV_PymtDtls
        ' No earlier Get is required. An array built from scratch is accepted just like one read
        ' from GetV_PymtDtls, and how the service treats rows it has not seen before is up to the
        ' service.
        Return MyBase.Channel.UpdateV_PymtDtls(dto, ua)
    End Function

    ''' <summary>
    ''' This method adds no paging, sorting or row limit of its own. Every such choice has to be
    ''' expressed in the DataQuery the caller builds.
    ''' </summary>
    Public Function GetV_Productions(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Production() Implements PosBeService.GetV_Productions
        Return MyBase.Channel.GetV_Productions(dq, ua)
    End Function

    Public Function GetV_ProductionWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Production() Implements PosBeService.GetV_ProductionWithDetails
        ' Like the other WithDetails members, this takes an Integer Id and returns an array. Code
        ' written for one of them can follow the same length check.
        Return MyBase.Channel.GetV_ProductionWithDetails(Id, ua)
    End Function

    Public Function UpdateV_Productions(ByVal dto() As PosCommon.dtoV_Production, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Production() Implements PosBeService.UpdateV_Productions
        ' If the channel throws, the caller is left holding the array it sent and no reply. A
        ' retry sends the same rows again.
        Return MyBase.Channel.UpdateV_Productions(dto, ua)
    End Function

    ''' <summary>
    ''' This group keeps the three-call shape. Its read, single-Id read and update all use
    ''' dtoV_CustomerLookup and nothing else.
    ''' </summary>
    Public Function GetV_CustomerLookups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerLookup() Implements PosBeService.GetV_CustomerLookups
        Return MyBase.Channel.GetV_CustomerLookups(dq, ua)
    End Function

    Public Function GetV_CustomerLookupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerLookup() Implements PosBeService.GetV_CustomerLookupWithDetails
        Return MyBase.Channel.GetV_CustomerLookupWithDetails(Id, ua)
    End Function

    Public Function UpdateV_CustomerLookups(ByVal dto() As PosCommon.dtoV_CustomerLookup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerLookup() Implements PosBeService.UpdateV_CustomerLookups
        ' The batch is sent as a single message. One very large array produces one large request
        ' rather than several smaller ones.
        Return MyBase.Channel.UpdateV_CustomerLookups(dto, ua)
    End Function

    ''' <summary>
    ''' Which rows come back is set entirely by dq and the service. The method itself narrows
    ''' nothing.
    ''' </summary>
    Public Function GetV_UnpaidInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnpaidInvoice() Implements PosBeService.GetV_UnpaidInvoices
        Return MyBase.Channel.GetV_UnpaidInvoices(dq, ua)
    End Function

    ''' <summary>
    ''' The Id is sent unchanged, so the same Integer a caller passes here is the value the service
    ''' sees.
    ''' </summary>
    Public Function GetV_UnpaidInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnpaidInvoice() Implements PosBeService.GetV_UnpaidInvoiceWithDetails
        Return MyBase.Channel.GetV_UnpaidInvoiceWithDetails(Id, ua)
    End Function

    Public Function UpdateV_UnpaidInvoices(ByVal dto() As PosCommon.dtoV_UnpaidInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnpaidInvoice() Implements PosBeService.UpdateV_UnpaidInvoices
        ' Element type, Implements target and channel method all carry the same name. Renaming the
        ' contract member means changing all three together.
        Return MyBase.Channel.UpdateV_UnpaidInvoices(dto, ua)
    End Function

    ''' <summary>
    ''' dtoV_QBEmployee is shared by this member and the two after it. Its name is used exactly as
    ''' the contract declares it.
    ''' </summary>
    Public Function GetV_QBEmployees(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBEmployee() Implements PosBeService.GetV_QBEmployees
        Return MyBase.Channel.GetV_QBEmployees(dq, ua)
    End Function

    Public Function GetV_QBEmployeeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBEmployee() Implements PosBeService.GetV_QBEmployeeWithDetails
        Return MyBase.Channel.GetV_QBEmployeeWithDetails(Id, ua)
    End Function

    Public Function UpdateV_QBEmployees(ByVal dto() As PosCommon.dtoV_QBEmployee, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBEmployee() Implements PosBeService.UpdateV_QBEmployees
        ' The returned array comes from the reply, not from the dto argument. Values the service
        ' sets reach the caller only by reading the result.
        Return MyBase.Channel.UpdateV_QBEmployees(dto, ua)
    End Function

    ''' <summary>
    ''' ua has no ByVal keyword, but Visual Basic passes by value by default, so it behaves as in
    ''' the other members. The Integer result comes from the service unchanged.
    ''' </summary>
    Public Function UpdateUserLastSyncTime(ByVal UserID As Integer, ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateUserLastSyncTime
        ' UserID and the result are both Integer, and nothing here ties the returned value back to
        ' UserID. What the number means rests on the service.
        Return MyBase.Channel.UpdateUserLastSyncTime(UserID, ua)
    End Function

    ''' <summary>
    ''' This follows the standard query shape. A caller wanting one item's row supplies a DataQuery
    ''' or uses the WithDetails member below.
    ''' </summary>
    Public Function GetV_ItemMinMaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMinMax() Implements PosBeService.GetV_ItemMinMaxs
        Return MyBase.Channel.GetV_ItemMinMaxs(dq, ua)
    End Function

    Public Function GetV_ItemMinMaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMinMax() Implements PosBeService.GetV_ItemMinMaxWithDetails
        Return MyBase.Channel.GetV_ItemMinMaxWithDetails(Id, ua)
    End Function

    Public Function UpdateV_ItemMinMaxs(ByVal dto() As PosCommon.dtoV_ItemMinMax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMinMax() Implements PosBeService.UpdateV_ItemMinMaxs
        ' A Nothing dto argument is not replaced with an empty array before sending. Any
        ' difference between Nothing and zero elements is handled on the service.
        Return MyBase.Channel.UpdateV_ItemMinMaxs(dto, ua)
    End Function

    ''' <summary>
    ''' These members work with dtoRefPunchType arrays, while Punch and AddPunches take refPunchType
    ''' as a plain String. This class does no conversion between the two forms.
    ''' </summary>
    Public Function GetRefPunchTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunchType() Implements PosBeService.GetRefPunchTypes
        Return MyBase.Channel.GetRefPunchTypes(dq, ua)
    End Function

    Public Function GetRefPunchTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunchType() Implements PosBeService.GetRefPunchTypeWithDetails
        Return MyBase.Channel.GetRefPunchTypeWithDetails(Id, ua)
    End Function

    Public Function UpdateRefPunchTypes(ByVal dto() As PosCommon.dtoRefPunchType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunchType() Implements PosBeService.UpdateRefPunchTypes
        ' Rows are sent as the caller built them, with no check for duplicate entries in the
        ' array. Duplicates reach the service as sent.
        Return MyBase.Channel.UpdateRefPunchTypes(dto, ua)
    End Function

    ''' <summary>
    ''' The query shape is the same as in the groups above. dq and ua are the only inputs, and
    ''' dtoReportParam is the only element type.
    ''' </summary>
    Public Function GetReportParams(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportParam() Implements PosBeService.GetReportParams
        Return MyBase.Channel.GetReportParams(dq, ua)
    End Function

    Public Function GetReportParamWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportParam() Implements PosBeService.GetReportParamWithDetails
        Return MyBase.Channel.GetReportParamWithDetails(Id, ua)
    End Function

    Public Function UpdateReportParams(ByVal dto() As PosCommon.dtoReportParam, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportParam() Implements PosBeService.UpdateReportParams
        ' As with every Update here, the method returns only after the reply is deserialized. The
        ' caller never receives a partially filled array.
        Return MyBase.Channel.UpdateReportParams(dto, ua)
    End Function

    ''' <summary>
    ''' A single refPunchType, hours and startDateTime value accompanies the whole userids array, so
    ''' per-user values cannot be sent in one call. An empty or Nothing userids array is forwarded
    ''' without a check. The method returns nothing, so the caller gets no count or IDs back for the
    ''' punches it asked for. createByUser is a Decimal while userids holds Integer values, and each
    ''' is forwarded in the type the contract declares.
    ''' </summary>
    Public Sub AddPunches(ByVal userids() As Integer, ByVal refPunchType As String, ByVal hours As Decimal, ByVal startDateTime As DateTime, ByVal client As String, ByVal ipaddress As String, ByVal createByUser As Decimal, ByVal ua As PosCommon.UserAuth) Implements PosBeService.AddPunches
        ' The channel call is the only statement. Returning without an exception is the sole sign
        ' the request went through, and there is no per-user success or failure report for the
        ' individual IDs.
        MyBase.Channel.AddPunches(userids, refPunchType, hours, startDateTime, client, ipaddress, createByUser, ua)
    End Sub

    ''' <summary>
    ''' inDate is serialized with its DateTime Kind, the same as the other date parameters, and the
    ''' Integer result is passed back as the service returns it.
    ''' </summary>
    Public Function spGetTimePeriod(ByVal inDate As DateTime, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.spGetTimePeriod
        ' This returns a single Integer, whereas GetTimePeriods returns dtoTimePeriod rows. The
        ' two are separate contract operations, and this class does not link them.
        Return MyBase.Channel.spGetTimePeriod(inDate, ua)
    End Function

    ''' <summary>
    ''' dtoV_PartsList is the element type for this member and the two after it, so one grid or list
    ''' can bind to any of their results.
    ''' </summary>
    Public Function GetV_PartsLists(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PartsList() Implements PosBeService.GetV_PartsLists
        Return MyBase.Channel.GetV_PartsLists(dq, ua)
    End Function

    Public Function GetV_PartsListWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PartsList() Implements PosBeService.GetV_PartsListWithDetails
        Return MyBase.Channel.GetV_PartsListWithDetails(Id, ua)
    End Function

    Public Function UpdateV_PartsLists(ByVal dto() As PosCommon.dtoV_PartsList, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PartsList() Implements PosBeService.UpdateV_PartsLists
        ' Update takes and returns the same element type, so the result can replace the caller's
        ' array in a single assignment.
        Return MyBase.Channel.UpdateV_PartsLists(dto, ua)
    End Function

    ''' <summary>
    ''' This group uses dtoRefArchiveDB throughout. dq selects the rows and ua is forwarded
    ''' unchanged.
    ''' </summary>
    Public Function GetRefArchiveDBs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefArchiveDB() Implements PosBeService.GetRefArchiveDBs
        Return MyBase.Channel.GetRefArchiveDBs(dq, ua)
    End Function

    Public Function GetRefArchiveDBWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefArchiveDB() Implements PosBeService.GetRefArchiveDBWithDetails
        Return MyBase.Channel.GetRefArchiveDBWithDetails(Id, ua)
    End Function

    Public Function UpdateRefArchiveDBs(ByVal dto() As PosCommon.dtoRefArchiveDB, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefArchiveDB() Implements PosBeService.UpdateRefArchiveDBs
        ' No local copy of the sent rows is kept. After a failed call, the caller's own array is
        ' the only record of what was attempted.
        Return MyBase.Channel.UpdateRefArchiveDBs(dto, ua)
    End Function

    ''' <summary>
    ''' The rows here are dtoV_PunchesListReport, a separate type from dtoPunch. Results from this
    ''' group cannot be passed to UpdatePunchs without converting them first.
    ''' </summary>
    Public Function GetV_PunchesListReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchesListReport() Implements PosBeService.GetV_PunchesListReports
        Return MyBase.Channel.GetV_PunchesListReports(dq, ua)
    End Function

    Public Function GetV_PunchesListReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchesListReport() Implements PosBeService.GetV_PunchesListReportWithDetails
        Return MyBase.Channel.GetV_PunchesListReportWithDetails(Id, ua)
    End Function

    Public Function UpdateV_PunchesListReports(ByVal dto() As PosCommon.dtoV_PunchesListReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchesListReport() Implements PosBeService.UpdateV_PunchesListReports
        ' Because the type differs from dtoPunch, only arrays of this report type compile as the
        ' argument here.
        Return MyBase.Channel.UpdateV_PunchesListReports(dto, ua)
    End Function

    ''' <summary>
    ''' The underscore in dtoV_Sale_Suspend and in the method names is part of the contract name and
    ''' must stay as written.
    ''' </summary>
    Public Function GetV_Sale_Suspends(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale_Suspend() Implements PosBeService.GetV_Sale_Suspends
        Return MyBase.Channel.GetV_Sale_Suspends(dq, ua)
    End Function

    Public Function GetV_Sale_SuspendWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale_Suspend() Implements PosBeService.GetV_Sale_SuspendWithDetails
        Return MyBase.Channel.GetV_Sale_SuspendWithDetails(Id, ua)
    End Function

    Public Function UpdateV_Sale_Suspends(ByVal dto() As PosCommon.dtoV_Sale_Suspend, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale_Suspend() Implements PosBeService.UpdateV_Sale_Suspends
        ' The array is sent whole. Removing an element before the call is the only way to keep
        ' that row out of the request.
        Return MyBase.Channel.UpdateV_Sale_Suspends(dto, ua)
    End Function

    ''' <summary>
    ''' Same three-call shape again. dq decides the rows and nothing on the client filters them
    ''' afterwards.
    ''' </summary>
    Public Function GetV_InventoryLocators(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocator() Implements PosBeService.GetV_InventoryLocators
        Return MyBase.Channel.GetV_InventoryLocators(dq, ua)
    End Function

    Public Function GetV_InventoryLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocator() Implements PosBeService.GetV_InventoryLocatorWithDetails
        Return MyBase.Channel.GetV_InventoryLocatorWithDetails(Id, ua)
    End Function

    Public Function UpdateV_InventoryLocators(ByVal dto() As PosCommon.dtoV_InventoryLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocator() Implements PosBeService.UpdateV_InventoryLocators
        ' Each element type is fixed at compile time, so only dtoV_InventoryLocator arrays can be
        ' passed here.
        Return MyBase.Channel.UpdateV_InventoryLocators(dto, ua)
    End Function

    ''' <summary>
    ''' dtoV_SaleDtlLite is a type of its own. Code that handles other sale rows cannot pass their
    ''' arrays into this group.
    ''' </summary>
    Public Function GetV_SaleDtlLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlLite() Implements PosBeService.GetV_SaleDtlLites
        Return MyBase.Channel.GetV_SaleDtlLites(dq, ua)
    End Function

    Public Function GetV_SaleDtlLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlLite() Implements PosBeService.GetV_SaleDtlLiteWithDetails
        Return MyBase.Channel.GetV_SaleDtlLiteWithDetails(Id, ua)
    End Function

    Public Function UpdateV_SaleDtlLites(ByVal dto() As PosCommon.dtoV_SaleDtlLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlLite() Implements PosBeService.UpdateV_SaleDtlLites
        ' The call is synchronous. A caller on a user-interface thread stays blocked until the
        ' reply arrives or the call throws.
        Return MyBase.Channel.UpdateV_SaleDtlLites(dto, ua)
    End Function

    ''' <summary>
    ''' Any totals in these rows come from the service as they are. This method performs no
    ''' arithmetic of its own.
    ''' </summary>
    Public Function GetV_PaymentTotals(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentTotal() Implements PosBeService.GetV_PaymentTotals
        Return MyBase.Channel.GetV_PaymentTotals(dq, ua)
    End Function

    Public Function GetV_PaymentTotalWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentTotal() Implements PosBeService.GetV_PaymentTotalWithDetails
        Return MyBase.Channel.GetV_PaymentTotalWithDetails(Id, ua)
    End Function

    Public Function UpdateV_PaymentTotals(ByVal dto() As PosCommon.dtoV_PaymentTotal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentTotal() Implements PosBeService.UpdateV_PaymentTotals
        ' Sending totals rows back follows the same batch rule: one array, one request, one
        ' returned array.
        Return MyBase.Channel.UpdateV_PaymentTotals(dto, ua)
    End Function

    ''' <summary>
    ''' Returns dtoV_DeptSalesTotal rows. Any grouping or summing is done by the service and carried
    ''' in dq, not here.
    ''' </summary>
    Public Function GetV_DeptSalesTotals(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DeptSalesTotal() Implements PosBeService.GetV_DeptSalesTotals
        Return MyBase.Channel.GetV_DeptSalesTotals(dq, ua)
    End Function

    Public Function GetV_DeptSalesTotalWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DeptSalesTotal() Implements PosBeService.GetV_DeptSalesTotalWithDetails
        Return MyBase.Channel.GetV_DeptSalesTotalWithDetails(Id, ua)
    End Function

    Public Function UpdateV_DeptSalesTotals(ByVal dto() As PosCommon.dtoV_DeptSalesTotal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DeptSalesTotal() Implements PosBeService.UpdateV_DeptSalesTotals
        Return MyBase.Channel.UpdateV_DeptSalesTotals(dto, ua)
    End Function

    ''' <summary>
    ''' The query shape is unchanged. Results are dtoV_BatchTotal arrays, returned as deserialized.
    ''' </summary>
    Public Function GetV_BatchTotals(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_BatchTotal() Implements PosBeService.GetV_BatchTotals
        Return MyBase.Channel.GetV_BatchTotals(dq, ua)
    End Function

    Public Function GetV_BatchTotalWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_BatchTotal() Implements PosBeService.GetV_BatchTotalWithDetails
        Return MyBase.Channel.GetV_BatchTotalWithDetails(Id, ua)
    End Function

    Public Function UpdateV_BatchTotals(ByVal dto() As PosCommon.dtoV_BatchTotal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_BatchTotal() Implements PosBeService.UpdateV_BatchTotals
        ' Like the other Updates, no element of the sent array is validated first. An invalid row
        ' surfaces only as a service fault.
        Return MyBase.Channel.UpdateV_BatchTotals(dto, ua)
    End Function

    ''' <summary>
    ''' dtoV_MfgDiscount is the element type for this member and the two following ones.
    ''' </summary>
    Public Function GetV_MfgDiscounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MfgDiscount() Implements PosBeService.GetV_MfgDiscounts
        Return MyBase.Channel.GetV_MfgDiscounts(dq, ua)
    End Function

    Public Function GetV_MfgDiscountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MfgDiscount() Implements PosBeService.GetV_MfgDiscountWithDetails
        Return MyBase.Channel.GetV_MfgDiscountWithDetails(Id, ua)
    End Function

    Public Function UpdateV_MfgDiscounts(ByVal dto() As PosCommon.dtoV_MfgDiscount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MfgDiscount() Implements PosBeService.UpdateV_MfgDiscounts
        ' A failed call leaves the caller unable to tell from this client alone which rows, if
        ' any, were kept.
        Return MyBase.Channel.UpdateV_MfgDiscounts(dto, ua)
    End Function

    ''' <summary>
    ''' Rows come back as dtoV_ItemLastSoldLite and are read with whatever filter dq carries.
    ''' </summary>
    Public Function GetV_ItemLastSoldLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSoldLite() Implements PosBeService.GetV_ItemLastSoldLites
        Return MyBase.Channel.GetV_ItemLastSoldLites(dq, ua)
    End Function

    Public Function GetV_ItemLastSoldLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSoldLite() Implements PosBeService.GetV_ItemLastSoldLiteWithDetails
        Return MyBase.Channel.GetV_ItemLastSoldLiteWithDetails(Id, ua)
    End Function

    Public Function UpdateV_ItemLastSoldLites(ByVal dto() As PosCommon.dtoV_ItemLastSoldLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSoldLite() Implements PosBeService.UpdateV_ItemLastSoldLites
        ' The same array-in, array-out rule applies. Code relying on values filled in by the
        ' service must read them from the result.
        Return MyBase.Channel.UpdateV_ItemLastSoldLites(dto, ua)
    End Function

    ''' <summary>
    ''' Settings rows are fetched on every call without caching. Code that reads them often pays a
    ''' round trip each time unless it keeps the result itself.
    ''' </summary>
    Public Function GetV_Settings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Setting() Implements PosBeService.GetV_Settings
        Return MyBase.Channel.GetV_Settings(dq, ua)
    End Function

    Public Function GetV_SettingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Setting() Implements PosBeService.GetV_SettingWithDetails
        Return MyBase.Channel.GetV_SettingWithDetails(Id, ua)
    End Function

    Public Function UpdateV_Settings(ByVal dto() As PosCommon.dtoV_Setting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Setting() Implements PosBeService.UpdateV_Settings
        ' An edited settings array is sent whole, so unchanged rows included in it travel too.
        Return MyBase.Channel.UpdateV_Settings(dto, ua)
    End Function

    ''' <summary>
    ''' The underscores in the type and member names belong to the contract names and are kept as
    ''' written.
    ''' </summary>
    Public Function GetV_Pos_Settings_Managers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Pos_Settings_Manager() Implements PosBeService.GetV_Pos_Settings_Managers
        Return MyBase.Channel.GetV_Pos_Settings_Managers(dq, ua)
    End Function

    Public Function GetV_Pos_Settings_ManagerWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Pos_Settings_Manager() Implements PosBeService.GetV_Pos_Settings_ManagerWithDetails
        Return MyBase.Channel.GetV_Pos_Settings_ManagerWithDetails(Id, ua)
    End Function

    Public Function UpdateV_Pos_Settings_Managers(ByVal dto() As PosCommon.dtoV_Pos_Settings_Manager, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Pos_Settings_Manager() Implements PosBeService.UpdateV_Pos_Settings_Managers
        ' Element type and contract member match exactly. A different dto array is rejected at
        ' compile time.
        Return MyBase.Channel.UpdateV_Pos_Settings_Managers(dto, ua)
    End Function

    ''' <summary>
    ''' This follows the standard query shape, returning dtoV_PickListItem arrays.
    ''' </summary>
    Public Function GetV_PickListItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListItem() Implements PosBeService.GetV_PickListItems
        Return MyBase.Channel.GetV_PickListItems(dq, ua)
    End Function

    Public Function GetV_PickListItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListItem() Implements PosBeService.GetV_PickListItemWithDetails
        Return MyBase.Channel.GetV_PickListItemWithDetails(Id, ua)
    End Function

    Public Function UpdateV_PickListItems(ByVal dto() As PosCommon.dtoV_PickListItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListItem() Implements PosBeService.UpdateV_PickListItems
        ' All rows go in one request. Splitting a large pick list across several calls is left to
        ' the caller.
        Return MyBase.Channel.UpdateV_PickListItems(dto, ua)
    End Function

    ''' <summary>
    ''' dtoTabletInventoryCount rows are returned unchanged. Any counts inside them come from the
    ''' service as they are.
    ''' </summary>
    Public Function GetTabletInventoryCounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCount() Implements PosBeService.GetTabletInventoryCounts
        Return MyBase.Channel.GetTabletInventoryCounts(dq, ua)
    End Function

    Public Function GetTabletInventoryCountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCount() Implements PosBeService.GetTabletInventoryCountWithDetails
        Return MyBase.Channel.GetTabletInventoryCountWithDetails(Id, ua)
    End Function

    Public Function UpdateTabletInventoryCounts(ByVal dto() As PosCommon.dtoTabletInventoryCount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCount() Implements PosBeService.UpdateTabletInventoryCounts
        ' Sending counts back uses one request for the whole array, and the returned array carries
        ' the service's version of each row.
        Return MyBase.Channel.UpdateTabletInventoryCounts(dto, ua)
    End Function

    ''' <summary>
    ''' The average arrives as Integer, so any fraction is gone before it reaches the client. For
    ''' example, 10 units over 4 days cannot arrive as 2.5, only as a whole number. NumberOfDays is
    ''' not checked here, so zero is forwarded as given.
    ''' </summary>
    Public Function GetAvgDailySalesForPastXDays(ByVal Item_ID As Integer, ByVal Warehouse_ID As Integer, ByVal NumberOfDays As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetAvgDailySalesForPastXDays
        ' Item_ID, Warehouse_ID and NumberOfDays follow the same order as in GetSalesForPastXDays,
        ' so a caller can switch between the two methods without reordering arguments.
        Return MyBase.Channel.GetAvgDailySalesForPastXDays(Item_ID, Warehouse_ID, NumberOfDays, ua)
    End Function

    ''' <summary>
    ''' GetPunchs, GetPunchWithDetails and UpdatePunchs work on dtoPunch arrays, while Punch,
    ''' AddPunches and DeactivatePunch take plain values. The two routes are separate contract
    ''' operations.
    ''' </summary>
    Public Function GetPunchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPunch() Implements PosBeService.GetPunchs
        Return MyBase.Channel.GetPunchs(dq, ua)
    End Function

    Public Function GetPunchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPunch() Implements PosBeService.GetPunchWithDetails
        Return MyBase.Channel.GetPunchWithDetails(Id, ua)
    End Function

    Public Function UpdatePunchs(ByVal dto() As PosCommon.dtoPunch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPunch() Implements PosBeService.UpdatePunchs
        ' UpdatePunchs sends whole dtoPunch rows, unlike Punch, which sends individual fields. The
        ' service receives different messages for the two paths.
        Return MyBase.Channel.UpdatePunchs(dto, ua)
    End Function

    ''' <summary>
    ''' dtoCustomLabelName and dtoRefCustomLabelName, the type of the next group, are distinct
    ''' types. Arrays from one group cannot be passed to the other's Update.
    ''' </summary>
    Public Function GetCustomLabelNames(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomLabelName() Implements PosBeService.GetCustomLabelNames
        Return MyBase.Channel.GetCustomLabelNames(dq, ua)
    End Function

    Public Function GetCustomLabelNameWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomLabelName() Implements PosBeService.GetCustomLabelNameWithDetails
        Return MyBase.Channel.GetCustomLabelNameWithDetails(Id, ua)
    End Function

    Public Function UpdateCustomLabelNames(ByVal dto() As PosCommon.dtoCustomLabelName, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomLabelName() Implements PosBeService.UpdateCustomLabelNames
        ' The array is forwarded as is, with no check for Nothing or empty.
        Return MyBase.Channel.UpdateCustomLabelNames(dto, ua)
    End Function

    ''' <summary>
    ''' This group mirrors the previous one but uses dtoRefCustomLabelName throughout.
    ''' </summary>
    Public Function GetRefCustomLabelNames(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomLabelName() Implements PosBeService.GetRefCustomLabelNames
        Return MyBase.Channel.GetRefCustomLabelNames(dq, ua)
    End Function

    Public Function GetRefCustomLabelNameWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomLabelName() Implements PosBeService.GetRefCustomLabelNameWithDetails
        Return MyBase.Channel.GetRefCustomLabelNameWithDetails(Id, ua)
    End Function

    Public Function UpdateRefCustomLabelNames(ByVal dto() As PosCommon.dtoRefCustomLabelName, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomLabelName() Implements PosBeService.UpdateRefCustomLabelNames
        ' The rows are sent whole and returned whole, so the caller swaps in the result to see
        ' service-set values.
        Return MyBase.Channel.UpdateRefCustomLabelNames(dto, ua)
    End Function

    ''' <summary>
    ''' Returns dtoTimePeriod rows chosen by dq. Unlike spGetTimePeriod, this reads rows rather than
    ''' a single number.
    ''' </summary>
    Public Function GetTimePeriods(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTimePeriod() Implements PosBeService.GetTimePeriods
        Return MyBase.Channel.GetTimePeriods(dq, ua)
    End Function

    Public Function GetTimePeriodWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTimePeriod() Implements PosBeService.GetTimePeriodWithDetails
        Return MyBase.Channel.GetTimePeriodWithDetails(Id, ua)
    End Function

    Public Function UpdateTimePeriods(ByVal dto() As PosCommon.dtoTimePeriod, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTimePeriod() Implements PosBeService.UpdateTimePeriods
        ' Update follows the usual rule: one request for the whole array, and the reply is a new
        ' array.
        Return MyBase.Channel.UpdateTimePeriods(dto, ua)
    End Function

    ''' <summary>
    ''' Dropdown1 through Dropdown8 are eight parallel groups with eight distinct dto types. Code
    ''' written for one number does not compile against another's members, so changing the number
    ''' means changing the dto type too.
    ''' </summary>
    Public Function GetRefCustomUserDropdown1s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown1() Implements PosBeService.GetRefCustomUserDropdown1s
        Return MyBase.Channel.GetRefCustomUserDropdown1s(dq, ua)
    End Function

    Public Function GetRefCustomUserDropdown1WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown1() Implements PosBeService.GetRefCustomUserDropdown1WithDetails
        Return MyBase.Channel.GetRefCustomUserDropdown1WithDetails(Id, ua)
    End Function

    Public Function UpdateRefCustomUserDropdown1s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown1, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown1() Implements PosBeService.UpdateRefCustomUserDropdown1s
        ' Only dtoRefCustomUserDropdown1 arrays compile here, even though the other seven Updates
        ' have the same shape.
        Return MyBase.Channel.UpdateRefCustomUserDropdown1s(dto, ua)
    End Function

    ''' <summary>
    ''' Same pattern as Dropdown1, with dtoRefCustomUserDropdown2 as the element type.
    ''' </summary>
    Public Function GetRefCustomUserDropdown2s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown2() Implements PosBeService.GetRefCustomUserDropdown2s
        Return MyBase.Channel.GetRefCustomUserDropdown2s(dq, ua)
    End Function

    Public Function GetRefCustomUserDropdown2WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown2() Implements PosBeService.GetRefCustomUserDropdown2WithDetails
        Return MyBase.Channel.GetRefCustomUserDropdown2WithDetails(Id, ua)
    End Function

    Public Function UpdateRefCustomUserDropdown2s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown2, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown2() Implements PosBeService.UpdateRefCustomUserDropdown2s
        Return MyBase.Channel.UpdateRefCustomUserDropdown2s(dto, ua)
    End Function

    ''' <summary>
    ''' Dropdown3 repeats the pattern, and its own dto type keeps its rows apart from the other
    ''' dropdown groups.
    ''' </summary>
    Public Function GetRefCustomUserDropdown3s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown3() Implements PosBeService.GetRefCustomUserDropdown3s
        Return MyBase.Channel.GetRefCustomUserDropdown3s(dq, ua)
    End Function

    Public Function GetRefCustomUserDropdown3WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown3() Implements PosBeService.GetRefCustomUserDropdown3WithDetails
        Return MyBase.Channel.GetRefCustomUserDropdown3WithDetails(Id, ua)
    End Function

    Public Function UpdateRefCustomUserDropdown3s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown3, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown3() Implements PosBeService.UpdateRefCustomUserDropdown3s
        Return MyBase.Channel.UpdateRefCustomUserDropdown3s(dto, ua)
    End Function

    ''' <summary>
    ''' Dropdown4 follows the identical three-call shape with its own element type.
    ''' </summary>
    Public Function GetRefCustomUserDropdown4s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown4() Implements PosBeService.GetRefCustomUserDropdown4s
        Return MyBase.Channel.GetRefCustomUserDropdown4s(dq, ua)
    End Function

    Public Function GetRefCustomUserDropdown4WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown4() Implements PosBeService.GetRefCustomUserDropdown4WithDetails
        Return MyBase.Channel.GetRefCustomUserDropdown4WithDetails(Id, ua)
    End Function

    Public Function UpdateRefCustomUserDropdown4s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown4, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown4() Implements PosBeService.UpdateRefCustomUserDropdown4s
        Return MyBase.Channel.UpdateRefCustomUserDropdown4s(dto, ua)
    End Function

    ''' <summary>
    ''' Dropdown5 uses dtoRefCustomUserDropdown5 for all three members.
    ''' </summary>
    Public Function GetRefCustomUserDropdown5s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown5() Implements PosBeService.GetRefCustomUserDropdown5s
        Return MyBase.Channel.GetRefCustomUserDropdown5s(dq, ua)
    End Function

    Public Function GetRefCustomUserDropdown5WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown5() Implements PosBeService.GetRefCustomUserDropdown5WithDetails
        Return MyBase.Channel.GetRefCustomUserDropdown5WithDetails(Id, ua)
    End Function

    Public Function UpdateRefCustomUserDropdown5s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown5, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown5() Implements PosBeService.UpdateRefCustomUserDropdown5s
        Return MyBase.Channel.UpdateRefCustomUserDropdown5s(dto, ua)
    End Function

    ''' <summary>
    ''' Dropdown6 follows the same shape. Only its type name differs from the groups above.
    ''' </summary>
    Public Function GetRefCustomUserDropdown6s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown6() Implements PosBeService.GetRefCustomUserDropdown6s
        Return MyBase.Channel.GetRefCustomUserDropdown6s(dq, ua)
    End Function

    Public Function GetRefCustomUserDropdown6WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown6() Implements PosBeService.GetRefCustomUserDropdown6WithDetails
        Return MyBase.Channel.GetRefCustomUserDropdown6WithDetails(Id, ua)
    End Function

    Public Function UpdateRefCustomUserDropdown6s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown6, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown6() Implements PosBeService.UpdateRefCustomUserDropdown6s
        Return MyBase.Channel.UpdateRefCustomUserDropdown6s(dto, ua)
    End Function

    ''' <summary>
    ''' Dropdown7 repeats the pattern with dtoRefCustomUserDropdown7.
    ''' </summary>
    Public Function GetRefCustomUserDropdown7s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown7() Implements PosBeService.GetRefCustomUserDropdown7s
        Return MyBase.Channel.GetRefCustomUserDropdown7s(dq, ua)
    End Function

    Public Function GetRefCustomUserDropdown7WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown7() Implements PosBeService.GetRefCustomUserDropdown7WithDetails
        Return MyBase.Channel.GetRefCustomUserDropdown7WithDetails(Id, ua)
    End Function

    Public Function UpdateRefCustomUserDropdown7s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown7, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown7() Implements PosBeService.UpdateRefCustomUserDropdown7s
        Return MyBase.Channel.UpdateRefCustomUserDropdown7s(dto, ua)
    End Function

    ''' <summary>
    ''' Dropdown8 is the last of the parallel groups. Adding a ninth would need a matching contract
    ''' member and dto type.
    ''' </summary>
    Public Function GetRefCustomUserDropdown8s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown8() Implements PosBeService.GetRefCustomUserDropdown8s
        Return MyBase.Channel.GetRefCustomUserDropdown8s(dq, ua)
    End Function

    Public Function GetRefCustomUserDropdown8WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown8() Implements PosBeService.GetRefCustomUserDropdown8WithDetails
        Return MyBase.Channel.GetRefCustomUserDropdown8WithDetails(Id, ua)
    End Function

    Public Function UpdateRefCustomUserDropdown8s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown8, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown8() Implements PosBeService.UpdateRefCustomUserDropdown8s
        ' As in every dropdown group, the reply array is what the caller keeps. The sent array is
        ' not refreshed.
        Return MyBase.Channel.UpdateRefCustomUserDropdown8s(dto, ua)
    End Function

    ''' <summary>
    ''' dtoItemOption rows are returned by dq. This group is separate from OptionsCategory and
    ''' OptionsValues, each with its own dto type.
    ''' </summary>
    Public Function GetItemOptions(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemOption() Implements PosBeService.GetItemOptions
        Return MyBase.Channel.GetItemOptions(dq, ua)
    End Function

    Public Function GetItemOptionWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemOption() Implements PosBeService.GetItemOptionWithDetails
        Return MyBase.Channel.GetItemOptionWithDetails(Id, ua)
    End Function

    Public Function UpdateItemOptions(ByVal dto() As PosCommon.dtoItemOption, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemOption() Implements PosBeService.UpdateItemOptions
        Return MyBase.Channel.UpdateItemOptions(dto, ua)
    End Function

    ''' <summary>
    ''' The name GetOptionsCategorys matches the contract member as written, and the Implements
    ''' clause requires that exact name.
    ''' </summary>
    Public Function GetOptionsCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsCategory() Implements PosBeService.GetOptionsCategorys
        Return MyBase.Channel.GetOptionsCategorys(dq, ua)
    End Function

    Public Function GetOptionsCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsCategory() Implements PosBeService.GetOptionsCategoryWithDetails
        Return MyBase.Channel.GetOptionsCategoryWithDetails(Id, ua)
    End Function

    Public Function UpdateOptionsCategorys(ByVal dto() As PosCommon.dtoOptionsCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsCategory() Implements PosBeService.UpdateOptionsCategorys
        Return MyBase.Channel.UpdateOptionsCategorys(dto, ua)
    End Function

    ''' <summary>
    ''' The doubled s in GetOptionsValuess comes from the contract member name, since the element
    ''' type dtoOptionsValues already ends in s.
    ''' </summary>
    Public Function GetOptionsValuess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsValues() Implements PosBeService.GetOptionsValuess
        Return MyBase.Channel.GetOptionsValuess(dq, ua)
    End Function

    Public Function GetOptionsValuesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsValues() Implements PosBeService.GetOptionsValuesWithDetails
        Return MyBase.Channel.GetOptionsValuesWithDetails(Id, ua)
    End Function

    Public Function UpdateOptionsValuess(ByVal dto() As PosCommon.dtoOptionsValues, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsValues() Implements PosBeService.UpdateOptionsValuess
        ' UpdateOptionsValuess keeps the same doubled s and the same array-in, array-out rule as
        ' the other Updates.
        Return MyBase.Channel.UpdateOptionsValuess(dto, ua)
    End Function

    ''' <summary>
    ''' PunchID, ClientNow and ApprovedYn are forwarded unchanged. Nothing is returned, so the
    ''' caller cannot read the punch's resulting state from this call and has to fetch it again, for
    ''' example with GetPunchWithDetails.
    ''' </summary>
    Public Sub DeactivatePunch(ByVal PunchID As Integer, ByVal ClientNow As Date, ByVal ApprovedYn As String, ByVal ua As PosCommon.UserAuth) Implements PosBeService.DeactivatePunch
        ' With the channel call as the only statement, returning normally is the only confirmation
        ' that the request was accepted. ClientNow is a Date, so it goes out with its DateTime
        ' Kind like the other date parameters.
        MyBase.Channel.DeactivatePunch(PunchID, ClientNow, ApprovedYn, ua)
    End Sub
    ''' <summary>
    ''' Unlike the other members, ua is not the last parameter here: refPunchType follows it, and
    ''' the call to the channel keeps that order. A positional caller that puts ua last will not
    ''' compile, because ua and refPunchType differ in type. Swapping refPunchCd, clientAddress,
    ''' clientTx, ApprovedYn or refPunchType, all String, compiles silently, and so does swapping
    ''' PunchDT and ClientNow, both Date, so named arguments are the safer way to call this.
    ''' Parameters written without ByVal are still passed by value, Visual Basic's default. The
    ''' Integer result is returned exactly as the service sends it.
    ''' </summary>
    Public Function Punch(ByVal UserID As Integer, ByVal PunchDT As Date, ByVal ClientNow As Date, refPunchCd As String, clientAddress As String, clientTx As String, ApprovedYn As String, ChangeFromId As Integer, ua As PosCommon.UserAuth, ByVal refPunchType As String) As Integer Implements PosBeService.Punch
        ' The argument order matches the declaration one for one, including ua before
        ' refPunchType. If the contract's Punch changes order, both the signature and this call
        ' must change together, or the class no longer compiles.
        Return MyBase.Channel.Punch(UserID, PunchDT, ClientNow, refPunchCd, clientAddress, clientTx, ApprovedYn, ChangeFromId, ua, refPunchType)
    End Function
End Class
