Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports GalriVik
Imports PosCommon

Partial Public Class PosBeServiceClient
    Inherits System.ServiceModel.ClientBase(Of PosBeService)
    Implements PosBeService

    ''' <summary>
    ''' Every member of this class passes its arguments unchanged to the channel of the base
    ''' ClientBase and returns whatever the channel returns. Nothing here validates, caches, retries
    ''' or catches. A Nothing array, an empty filter or a Nothing user auth reaches the service
    ''' exactly as the caller passed it. A failed call reaches the caller as an exception thrown by
    ''' the channel, typically a FaultException, CommunicationException or TimeoutException. Once
    ''' the underlying channel faults, WCF leaves this client instance in the Faulted state and
    ''' later calls on it fail. Callers must then Abort the instance and create a new one rather
    ''' than retry on the same object. Disposing a faulted instance calls Close, which throws in
    ''' that state, so Abort is the way out.
    ''' </summary>
    Public Function UpdateNotifications(ByVal dto() As PosCommon.dtoNotification, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoNotification() Implements PosBeService.UpdateNotifications
        ' A client that was never opened explicitly is opened by its first call through Channel.
        ' So the first call of any method also pays the connection setup cost, and it can fail on
        ' endpoint or binding problems that have nothing to do with the operation itself.
        Return MyBase.Channel.UpdateNotifications(dto, ua)
    End Function

    ''' <summary>
    ''' This client never reads dq. Whatever selection it describes is applied, if at all, on the
    ''' service side. ua travels with every call and is likewise not checked here.
    ''' </summary>
    Public Function GetScales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScale() Implements PosBeService.GetScales
        ' The result is the array exactly as the channel produced it from the reply. An empty
        ' array and Nothing both reach the caller unchanged, because this class never substitutes
        ' a default, trims the list or copies it into another collection.
        Return MyBase.Channel.GetScales(dq, ua)
    End Function
    ''' <summary>
    ''' Although it takes a single Id, the WithDetails form returns an array of the same type as the
    ''' list query. Callers must index into the result and handle whatever length comes back,
    ''' including an empty array or Nothing, since the client passes the result through untouched.
    ''' This shape repeats for every WithDetails method here.
    ''' </summary>
    Public Function GetScaleWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScale() Implements PosBeService.GetScaleWithDetails
        ' Id is a 32-bit signed Integer, so any value from -2147483648 to 2147483647, including 0
        ' and negatives, is sent without a range check. For a result r of Length 1 the record is
        ' r(0). Reading r(0) from an empty array throws IndexOutOfRangeException in the caller,
        ' not in this class.
        Return MyBase.Channel.GetScaleWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Update calls send dto by serialization, so the service never touches the caller's objects.
    ''' Any values the service assigns come back only in the returned array. A caller that keeps
    ''' using the array it passed in holds the values from before the call. The same holds for every
    ''' Update method in this class.
    ''' </summary>
    Public Function UpdateScales(ByVal dto() As PosCommon.dtoScale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScale() Implements PosBeService.UpdateScales
        ' The returned array and its elements are new objects built from the reply, so
        ' ReferenceEquals between an element of the result and an element of dto is False. Callers
        ' that show the old elements in a grid or list must swap in the returned ones to see what
        ' the service assigned.
        Return MyBase.Channel.UpdateScales(dto, ua)
    End Function
    ''' <summary>
    ''' Starts the same three-call pattern as the Scale group: a list query taking a DataQuery, a
    ''' single-Id WithDetails query and an array Update. All three share dtoV_PromoLocator, so rows
    ''' read here can be edited and handed straight to UpdateV_PromoLocators without conversion.
    ''' </summary>
    Public Function GetV_PromoLocators(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoLocator() Implements PosBeService.GetV_PromoLocators
        ' The call is synchronous and blocks the calling thread until the reply arrives or the
        ' binding's send timeout elapses, at which point a TimeoutException comes up from the
        ' channel. Calling it from a UI thread freezes that thread for the whole round trip.
        Return MyBase.Channel.GetV_PromoLocators(dq, ua)
    End Function
    Public Function GetV_PromoLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoLocator() Implements PosBeService.GetV_PromoLocatorWithDetails
        ' Every WithDetails method takes a plain Integer, so an Id taken from another group, say a
        ' catalog item Id, still compiles here and is sent as a promo locator Id. Nothing in this
        ' class ties an Id to the group it came from.
        Return MyBase.Channel.GetV_PromoLocatorWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' A zero-length dto array is still sent as a full request. This class does not short-circuit
    ''' empty input, so the round trip and its cost happen even when there is nothing to update.
    ''' </summary>
    Public Function UpdateV_PromoLocators(ByVal dto() As PosCommon.dtoV_PromoLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoLocator() Implements PosBeService.UpdateV_PromoLocators
        Return MyBase.Channel.UpdateV_PromoLocators(dto, ua)
    End Function
    ''' <summary>
    ''' The dtoV_CatalogItem array returned here is the same type UpdateV_CatalogItems accepts, so a
    ''' read, edit and write cycle across these three calls needs no mapping step.
    ''' </summary>
    Public Function GetV_CatalogItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CatalogItem() Implements PosBeService.GetV_CatalogItems
        ' This class only passes dq along and never assigns to it or its members. The same
        ' DataQuery instance can therefore be reused across several Get calls without this client
        ' altering it between them.
        Return MyBase.Channel.GetV_CatalogItems(dq, ua)
    End Function
    ''' <summary>
    ''' A worked case: if the call returns an array of Length 1, the catalog item is at index 0. A
    ''' Length of 0 leaves nothing to read and must be tested before indexing, and a Nothing result
    ''' must be tested before reading Length at all.
    ''' </summary>
    Public Function GetV_CatalogItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CatalogItem() Implements PosBeService.GetV_CatalogItemWithDetails
        Return MyBase.Channel.GetV_CatalogItemWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The whole array travels in one message, so a bigger dto means a bigger request. If the
    ''' request is larger than the service binding accepts, the channel throws and nothing is split
    ''' into smaller batches here.
    ''' </summary>
    Public Function UpdateV_CatalogItems(ByVal dto() As PosCommon.dtoV_CatalogItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CatalogItem() Implements PosBeService.UpdateV_CatalogItems
        Return MyBase.Channel.UpdateV_CatalogItems(dto, ua)
    End Function
    ''' <summary>
    ''' Tax codes come back as dtoRefTaxCode, a type no report group in this class uses. They can
    ''' only go back through UpdateRefTaxCodes.
    ''' </summary>
    Public Function GetRefTaxCodes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTaxCode() Implements PosBeService.GetRefTaxCodes
        ' A large result must fit within the client binding's MaxReceivedMessageSize. Otherwise
        ' the channel throws a CommunicationException and no partial array is returned, so a
        ' narrower dq is the way to bring a result under that limit.
        Return MyBase.Channel.GetRefTaxCodes(dq, ua)
    End Function
    Public Function GetRefTaxCodeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTaxCode() Implements PosBeService.GetRefTaxCodeWithDetails
        ' The Id is sent by value, so a caller that changes its own variable after the call has no
        ' effect on the request already made.
        Return MyBase.Channel.GetRefTaxCodeWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' ua goes out as a reference and is serialized with each request. Nothing in this class
    ''' assigns to it, so one UserAuth object can be passed to many calls in turn.
    ''' </summary>
    Public Function UpdateRefTaxCodes(ByVal dto() As PosCommon.dtoRefTaxCode, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTaxCode() Implements PosBeService.UpdateRefTaxCodes
        Return MyBase.Channel.UpdateRefTaxCodes(dto, ua)
    End Function
    ''' <summary>
    ''' Report groups such as this one have the same Update shape as the table and reference groups.
    ''' This class treats them alike, so any difference in what updating a report row means lies
    ''' with the service.
    ''' </summary>
    Public Function GetV_ReadyForProductionReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReadyForProductionReport() Implements PosBeService.GetV_ReadyForProductionReports
        ' The service receives a serialized copy of dq. Changing dq after this call returns has no
        ' effect on the array already received.
        Return MyBase.Channel.GetV_ReadyForProductionReports(dq, ua)
    End Function
    Public Function GetV_ReadyForProductionReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReadyForProductionReport() Implements PosBeService.GetV_ReadyForProductionReportWithDetails
        ' No lookup is cached. Asking for the same Id twice makes two requests and may return two
        ' different arrays if the data changed in between.
        Return MyBase.Channel.GetV_ReadyForProductionReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' If the channel throws, no returned array exists. The caller then has no service-assigned
    ''' values for any row of this call and holds only its own dto, as it stood before the call.
    ''' </summary>
    Public Function UpdateV_ReadyForProductionReports(ByVal dto() As PosCommon.dtoV_ReadyForProductionReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReadyForProductionReport() Implements PosBeService.UpdateV_ReadyForProductionReports
        Return MyBase.Channel.UpdateV_ReadyForProductionReports(dto, ua)
    End Function
    ''' <summary>
    ''' Suspended sale detail rows come back as dtoV_SaleDtlSuspend. This type is separate from the
    ''' parameters of SuspendInvoice further down, which take plain Integer and Decimal values
    ''' rather than a dto.
    ''' </summary>
    Public Function GetV_SaleDtlSuspends(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlSuspend() Implements PosBeService.GetV_SaleDtlSuspends
        Return MyBase.Channel.GetV_SaleDtlSuspends(dq, ua)
    End Function
    ''' <summary>
    ''' The same single-Id, array-result shape applies here. A caller expecting one suspended line
    ''' must still index into the array.
    ''' </summary>
    Public Function GetV_SaleDtlSuspendWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlSuspend() Implements PosBeService.GetV_SaleDtlSuspendWithDetails
        Return MyBase.Channel.GetV_SaleDtlSuspendWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Order within dto is kept by serialization on the way out. Whether the returned array keeps
    ''' the same order or length is decided by the service, not by this class.
    ''' </summary>
    Public Function UpdateV_SaleDtlSuspends(ByVal dto() As PosCommon.dtoV_SaleDtlSuspend, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlSuspend() Implements PosBeService.UpdateV_SaleDtlSuspends
        Return MyBase.Channel.UpdateV_SaleDtlSuspends(dto, ua)
    End Function
    ''' <summary>
    ''' Settings types are a reference group with their own dto. Their rows have no type in common
    ''' with the report groups, so they cannot be mixed into another group's Update call.
    ''' </summary>
    Public Function GetRefSettingsTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSettingsType() Implements PosBeService.GetRefSettingsTypes
        Return MyBase.Channel.GetRefSettingsTypes(dq, ua)
    End Function
    Public Function GetRefSettingsTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSettingsType() Implements PosBeService.GetRefSettingsTypeWithDetails
        ' An Id of 0 is sent like any other value. This class does not treat 0 or negative numbers
        ' as "none" or "all".
        Return MyBase.Channel.GetRefSettingsTypeWithDetails(Id, ua)
    End Function
    Public Function UpdateRefSettingsTypes(ByVal dto() As PosCommon.dtoRefSettingsType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSettingsType() Implements PosBeService.UpdateRefSettingsTypes
        ' Like every Update here, this returns a typed array, so the caller gets the service's
        ' view of the rows directly without a follow-up Get.
        Return MyBase.Channel.UpdateRefSettingsTypes(dto, ua)
    End Function
    ''' <summary>
    ''' The rows returned here are dtoV_CustInfoForInvoice. They are unrelated by type to the
    ''' payment balance groups further down, even though both concern customers.
    ''' </summary>
    Public Function GetV_CustInfoForInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustInfoForInvoice() Implements PosBeService.GetV_CustInfoForInvoices
        Return MyBase.Channel.GetV_CustInfoForInvoices(dq, ua)
    End Function
    Public Function GetV_CustInfoForInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustInfoForInvoice() Implements PosBeService.GetV_CustInfoForInvoiceWithDetails
        ' A Nothing ua is sent as is. Whether a call without credentials is refused is decided by
        ' the service, and any refusal surfaces as an exception from the channel.
        Return MyBase.Channel.GetV_CustInfoForInvoiceWithDetails(Id, ua)
    End Function
    Public Function UpdateV_CustInfoForInvoices(ByVal dto() As PosCommon.dtoV_CustInfoForInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustInfoForInvoice() Implements PosBeService.UpdateV_CustInfoForInvoices
        ' Because every dto type is distinct, sending this group's array to another Update is a
        ' compile-time error rather than a runtime one. That holds for each group in this class.
        Return MyBase.Channel.UpdateV_CustInfoForInvoices(dto, ua)
    End Function
    ''' <summary>
    ''' dq shapes the request only on the service side. Sorting or filtering the returned array
    ''' again in the caller works on the local copy alone.
    ''' </summary>
    Public Function GetV_UsersActiveReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UsersActiveReport() Implements PosBeService.GetV_UsersActiveReports
        Return MyBase.Channel.GetV_UsersActiveReports(dq, ua)
    End Function
    Public Function GetV_UsersActiveReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UsersActiveReport() Implements PosBeService.GetV_UsersActiveReportWithDetails
        ' The returned array is fully materialized before this method returns. There is no lazy
        ' loading or paging cursor behind it, so its elements can be read after the client is
        ' closed.
        Return MyBase.Channel.GetV_UsersActiveReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_UsersActiveReports(ByVal dto() As PosCommon.dtoV_UsersActiveReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UsersActiveReport() Implements PosBeService.UpdateV_UsersActiveReports
        ' Sends the whole dto array in one request and returns one array. A partial result for
        ' only some rows would show up only as a shorter or differently filled reply, which this
        ' class does not check.
        Return MyBase.Channel.UpdateV_UsersActiveReports(dto, ua)
    End Function
    ''' <summary>
    ''' Transaction discount rows use dtoV_TransactionDiscountReport, while the discount summary
    ''' group further down uses dtoV_DiscountSummaryReport. The two are not interchangeable despite
    ''' covering related data.
    ''' </summary>
    Public Function GetV_TransactionDiscountReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransactionDiscountReport() Implements PosBeService.GetV_TransactionDiscountReports
        Return MyBase.Channel.GetV_TransactionDiscountReports(dq, ua)
    End Function
    Public Function GetV_TransactionDiscountReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransactionDiscountReport() Implements PosBeService.GetV_TransactionDiscountReportWithDetails
        ' The WithDetails call for this group returns the same row type as the list call, so code
        ' that renders list rows can render this result too.
        Return MyBase.Channel.GetV_TransactionDiscountReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_TransactionDiscountReports(ByVal dto() As PosCommon.dtoV_TransactionDiscountReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransactionDiscountReport() Implements PosBeService.UpdateV_TransactionDiscountReports
        ' An exception from the channel propagates straight through this line, because there is no
        ' Try block anywhere in this class.
        Return MyBase.Channel.UpdateV_TransactionDiscountReports(dto, ua)
    End Function
    ''' <summary>
    ''' Breakdown rows read here are typed dtoV_SalesTaxBreakdownReport from both the list and
    ''' WithDetails calls.
    ''' </summary>
    Public Function GetV_SalesTaxBreakdownReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxBreakdownReport() Implements PosBeService.GetV_SalesTaxBreakdownReports
        Return MyBase.Channel.GetV_SalesTaxBreakdownReports(dq, ua)
    End Function
    Public Function GetV_SalesTaxBreakdownReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxBreakdownReport() Implements PosBeService.GetV_SalesTaxBreakdownReportWithDetails
        ' A Length check on the result is the caller's only guard before indexing, because nothing
        ' here inspects the reply.
        Return MyBase.Channel.GetV_SalesTaxBreakdownReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' This Update takes and returns dtoV_SalesTaxTotalReport, not the dtoV_SalesTaxBreakdownReport
    ''' used by the two Get calls just above. Arrays read with those Get calls cannot be passed to
    ''' it.
    ''' </summary>
    Public Function UpdateV_SalesTaxTotalReports(ByVal dto() As PosCommon.dtoV_SalesTaxTotalReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxTotalReport() Implements PosBeService.UpdateV_SalesTaxTotalReports
        ' Any dtoV_SalesTaxBreakdownReport data meant for this call has to be copied field by
        ' field into dtoV_SalesTaxTotalReport instances by the caller first.
        Return MyBase.Channel.UpdateV_SalesTaxTotalReports(dto, ua)
    End Function
    ''' <summary>
    ''' Sales by salesperson rows have their own type, separate from the plain customer sales and
    ''' customer sales detail groups further down. Each of the three groups reads and writes only
    ''' its own type.
    ''' </summary>
    Public Function GetV_CustomerSalesBySalesPersonReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesBySalesPersonReport() Implements PosBeService.GetV_CustomerSalesBySalesPersonReports
        Return MyBase.Channel.GetV_CustomerSalesBySalesPersonReports(dq, ua)
    End Function
    Public Function GetV_CustomerSalesBySalesPersonReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesBySalesPersonReport() Implements PosBeService.GetV_CustomerSalesBySalesPersonReportWithDetails
        ' A single Integer Id selects the record. There is no overload here that takes a DataQuery
        ' for a detailed read, so filtering by other fields goes through the list call instead.
        Return MyBase.Channel.GetV_CustomerSalesBySalesPersonReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_CustomerSalesBySalesPersonReports(ByVal dto() As PosCommon.dtoV_CustomerSalesBySalesPersonReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesBySalesPersonReport() Implements PosBeService.UpdateV_CustomerSalesBySalesPersonReports
        ' Returns the reply array for this group only; arrays returned here cannot be passed to
        ' the customer sales or detail Update calls.
        Return MyBase.Channel.UpdateV_CustomerSalesBySalesPersonReports(dto, ua)
    End Function
    ''' <summary>
    ''' Discount summary rows come back typed as dtoV_DiscountSummaryReport. They cannot be merged
    ''' into arrays of transaction discount rows without conversion by the caller.
    ''' </summary>
    Public Function GetV_DiscountSummaryReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DiscountSummaryReport() Implements PosBeService.GetV_DiscountSummaryReports
        Return MyBase.Channel.GetV_DiscountSummaryReports(dq, ua)
    End Function
    Public Function GetV_DiscountSummaryReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DiscountSummaryReport() Implements PosBeService.GetV_DiscountSummaryReportWithDetails
        ' As with every WithDetails call, the result is an array even for one Id. The caller
        ' decides what to do when more than one element comes back.
        Return MyBase.Channel.GetV_DiscountSummaryReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_DiscountSummaryReports(ByVal dto() As PosCommon.dtoV_DiscountSummaryReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DiscountSummaryReport() Implements PosBeService.UpdateV_DiscountSummaryReports
        ' dto is sent by serialization, so edits made to dto after this call starts do not affect
        ' what was sent.
        Return MyBase.Channel.UpdateV_DiscountSummaryReports(dto, ua)
    End Function
    ''' <summary>
    ''' The returned array may be large for a broad dq. The caller can narrow dq before the call,
    ''' since nothing here limits row counts.
    ''' </summary>
    Public Function GetV_PricesStartingEndingReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PricesStartingEndingReport() Implements PosBeService.GetV_PricesStartingEndingReports
        Return MyBase.Channel.GetV_PricesStartingEndingReports(dq, ua)
    End Function
    Public Function GetV_PricesStartingEndingReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PricesStartingEndingReport() Implements PosBeService.GetV_PricesStartingEndingReportWithDetails
        ' The Id travels alone with ua. No DataQuery is involved, so options held in a DataQuery
        ' do not apply to this call.
        Return MyBase.Channel.GetV_PricesStartingEndingReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_PricesStartingEndingReports(ByVal dto() As PosCommon.dtoV_PricesStartingEndingReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PricesStartingEndingReport() Implements PosBeService.UpdateV_PricesStartingEndingReports
        ' The method holds no state between calls, so calling it twice with the same dto makes two
        ' separate requests.
        Return MyBase.Channel.UpdateV_PricesStartingEndingReports(dto, ua)
    End Function
    ''' <summary>
    ''' Register balancing rows use dtoV_OpenRegisterBalancingReport for the list, detail and update
    ''' calls alike.
    ''' </summary>
    Public Function GetV_OpenRegisterBalancingReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenRegisterBalancingReport() Implements PosBeService.GetV_OpenRegisterBalancingReports
        Return MyBase.Channel.GetV_OpenRegisterBalancingReports(dq, ua)
    End Function
    Public Function GetV_OpenRegisterBalancingReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenRegisterBalancingReport() Implements PosBeService.GetV_OpenRegisterBalancingReportWithDetails
        ' A failure here throws, and after certain channel failures the instance is left unusable.
        ' Code that loops over many Ids must be ready to replace the client partway through.
        Return MyBase.Channel.GetV_OpenRegisterBalancingReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_OpenRegisterBalancingReports(ByVal dto() As PosCommon.dtoV_OpenRegisterBalancingReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenRegisterBalancingReport() Implements PosBeService.UpdateV_OpenRegisterBalancingReports
        ' Each Update in this class returns the same element type it was given, so the caller can
        ' assign the result back to the same variable type without casting.
        Return MyBase.Channel.UpdateV_OpenRegisterBalancingReports(dto, ua)
    End Function
    ''' <summary>
    ''' Customer sales rows are typed dtoV_CustomerSalesReport. They are distinct from
    ''' dtoV_CustomerSalesDetailReport just below, so a summary row cannot be passed where a detail
    ''' row is expected.
    ''' </summary>
    Public Function GetV_CustomerSalesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesReport() Implements PosBeService.GetV_CustomerSalesReports
        Return MyBase.Channel.GetV_CustomerSalesReports(dq, ua)
    End Function
    Public Function GetV_CustomerSalesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesReport() Implements PosBeService.GetV_CustomerSalesReportWithDetails
        ' Whatever Id the caller passes is sent even if it came from a detail row of the next
        ' group. The compiler cannot catch that mix-up because both are Integer.
        Return MyBase.Channel.GetV_CustomerSalesReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_CustomerSalesReports(ByVal dto() As PosCommon.dtoV_CustomerSalesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesReport() Implements PosBeService.UpdateV_CustomerSalesReports
        ' No rows are merged or deduplicated before sending. Two elements with equal content in
        ' dto are both sent.
        Return MyBase.Channel.UpdateV_CustomerSalesReports(dto, ua)
    End Function
    ''' <summary>
    ''' Detail rows for customer sales have their own list, detail and update calls, all tied to
    ''' dtoV_CustomerSalesDetailReport.
    ''' </summary>
    Public Function GetV_CustomerSalesDetailReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesDetailReport() Implements PosBeService.GetV_CustomerSalesDetailReports
        Return MyBase.Channel.GetV_CustomerSalesDetailReports(dq, ua)
    End Function
    Public Function GetV_CustomerSalesDetailReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesDetailReport() Implements PosBeService.GetV_CustomerSalesDetailReportWithDetails
        ' Returns the reply untouched. Null elements inside the array, if the reply has any, reach
        ' the caller as Nothing entries.
        Return MyBase.Channel.GetV_CustomerSalesDetailReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_CustomerSalesDetailReports(ByVal dto() As PosCommon.dtoV_CustomerSalesDetailReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesDetailReport() Implements PosBeService.UpdateV_CustomerSalesDetailReports
        ' The request carries only what is in dto and ua. No other client state is added to it by
        ' this class.
        Return MyBase.Channel.UpdateV_CustomerSalesDetailReports(dto, ua)
    End Function
    ''' <summary>
    ''' Cost rows are typed dtoV_Cost. They are not the same type as the accounting inventory cost
    ''' adjustment rows further down.
    ''' </summary>
    Public Function GetV_Costs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Cost() Implements PosBeService.GetV_Costs
        Return MyBase.Channel.GetV_Costs(dq, ua)
    End Function
    Public Function GetV_CostWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Cost() Implements PosBeService.GetV_CostWithDetails
        ' One Integer Id in, one typed array out. This is the same contract shape as every other
        ' WithDetails method here.
        Return MyBase.Channel.GetV_CostWithDetails(Id, ua)
    End Function
    Public Function UpdateV_Costs(ByVal dto() As PosCommon.dtoV_Cost, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Cost() Implements PosBeService.UpdateV_Costs
        ' The caller's dto array is not cleared, resized or sorted by this call, so it still holds
        ' exactly what was passed in.
        Return MyBase.Channel.UpdateV_Costs(dto, ua)
    End Function
    ''' <summary>
    ''' Prompt-for-description sale detail rows have their own dto type. They do not share a type
    ''' with the suspended sale detail rows earlier in this class.
    ''' </summary>
    Public Function GetV_PromptForDescSaleDtlReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromptForDescSaleDtlReport() Implements PosBeService.GetV_PromptForDescSaleDtlReports
        Return MyBase.Channel.GetV_PromptForDescSaleDtlReports(dq, ua)
    End Function
    Public Function GetV_PromptForDescSaleDtlReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromptForDescSaleDtlReport() Implements PosBeService.GetV_PromptForDescSaleDtlReportWithDetails
        ' A Nothing result is handed back as Nothing. There is no conversion to an empty array
        ' here.
        Return MyBase.Channel.GetV_PromptForDescSaleDtlReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_PromptForDescSaleDtlReports(ByVal dto() As PosCommon.dtoV_PromptForDescSaleDtlReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromptForDescSaleDtlReport() Implements PosBeService.UpdateV_PromptForDescSaleDtlReports
        ' Like every Update, the reply is what callers should keep, since service-assigned values
        ' exist only there.
        Return MyBase.Channel.UpdateV_PromptForDescSaleDtlReports(dto, ua)
    End Function
    ''' <summary>
    ''' Open receiving summary rows are read as dtoV_OpenReceivingSummaryReport. Their only write
    ''' path in this class is UpdateV_OpenReceivingSummaryReports.
    ''' </summary>
    Public Function GetV_OpenReceivingSummaryReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingSummaryReport() Implements PosBeService.GetV_OpenReceivingSummaryReports
        Return MyBase.Channel.GetV_OpenReceivingSummaryReports(dq, ua)
    End Function
    Public Function GetV_OpenReceivingSummaryReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingSummaryReport() Implements PosBeService.GetV_OpenReceivingSummaryReportWithDetails
        ' Calls go one at a time on this client unless the caller starts them from several
        ' threads. This class adds no locking of its own.
        Return MyBase.Channel.GetV_OpenReceivingSummaryReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_OpenReceivingSummaryReports(ByVal dto() As PosCommon.dtoV_OpenReceivingSummaryReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingSummaryReport() Implements PosBeService.UpdateV_OpenReceivingSummaryReports
        ' The dto array crosses the wire in the order given; this class never reorders it.
        Return MyBase.Channel.UpdateV_OpenReceivingSummaryReports(dto, ua)
    End Function
    ''' <summary>
    ''' Payments rows and payouts rows are separate groups with separate dto types,
    ''' dtoV_PaymentsReport and dtoV_PayoutsReport.
    ''' </summary>
    Public Function GetV_PaymentsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentsReport() Implements PosBeService.GetV_PaymentsReports
        Return MyBase.Channel.GetV_PaymentsReports(dq, ua)
    End Function
    Public Function GetV_PaymentsReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentsReport() Implements PosBeService.GetV_PaymentsReportWithDetails
        ' For an Id the service does not know, what comes back is whatever the service chooses,
        ' possibly an empty array. This class passes it on unchanged.
        Return MyBase.Channel.GetV_PaymentsReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_PaymentsReports(ByVal dto() As PosCommon.dtoV_PaymentsReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentsReport() Implements PosBeService.UpdateV_PaymentsReports
        ' The returned dtoV_PaymentsReport array is independent of dto, so keeping both means
        ' holding two sets of objects.
        Return MyBase.Channel.UpdateV_PaymentsReports(dto, ua)
    End Function
    ''' <summary>
    ''' Payout rows are read as dtoV_PayoutsReport and cannot be merged with payment rows without
    ''' conversion by the caller.
    ''' </summary>
    Public Function GetV_PayoutsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PayoutsReport() Implements PosBeService.GetV_PayoutsReports
        Return MyBase.Channel.GetV_PayoutsReports(dq, ua)
    End Function
    Public Function GetV_PayoutsReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PayoutsReport() Implements PosBeService.GetV_PayoutsReportWithDetails
        ' The Id and ua are the whole request. Nothing about earlier calls on this client is sent
        ' along.
        Return MyBase.Channel.GetV_PayoutsReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_PayoutsReports(ByVal dto() As PosCommon.dtoV_PayoutsReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PayoutsReport() Implements PosBeService.UpdateV_PayoutsReports
        ' An exception here leaves dto as it was, because this class does not write to the
        ' caller's array.
        Return MyBase.Channel.UpdateV_PayoutsReports(dto, ua)
    End Function
    ''' <summary>
    ''' Warehouse expiration rows use their own dto type, dtoV_WarehouseItemsWithExpirationReport,
    ''' for all three calls of this group.
    ''' </summary>
    Public Function GetV_WarehouseItemsWithExpirationReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseItemsWithExpirationReport() Implements PosBeService.GetV_WarehouseItemsWithExpirationReports
        Return MyBase.Channel.GetV_WarehouseItemsWithExpirationReports(dq, ua)
    End Function
    Public Function GetV_WarehouseItemsWithExpirationReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseItemsWithExpirationReport() Implements PosBeService.GetV_WarehouseItemsWithExpirationReportWithDetails
        ' Returns an array for one Id, the same shape as every other WithDetails call in this
        ' class.
        Return MyBase.Channel.GetV_WarehouseItemsWithExpirationReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_WarehouseItemsWithExpirationReports(ByVal dto() As PosCommon.dtoV_WarehouseItemsWithExpirationReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseItemsWithExpirationReport() Implements PosBeService.UpdateV_WarehouseItemsWithExpirationReports
        ' Sends the whole array in one request and returns the reply array unchanged.
        Return MyBase.Channel.UpdateV_WarehouseItemsWithExpirationReports(dto, ua)
    End Function
    ''' <summary>
    ''' itemId and VendorId are both Integer, so swapping them still compiles and asks the service
    ''' about a different item and vendor pair without any warning. Keep the argument order as
    ''' declared. The result is a Decimal, so a case quantity need not be a whole number.
    ''' </summary>
    Public Function GetItemCaseQty(ByVal itemId As Integer, ByVal VendorId As Integer, ByVal ua As PosCommon.UserAuth) As Decimal Implements PosBeService.GetItemCaseQty
        ' Named arguments guard the order at the call site, for example GetItemCaseQty(itemId:=5,
        ' VendorId:=12, ua:=auth). A worked case: a reply of 12.5 comes back as exactly 12.5, with
        ' no integer truncation on this side.
        Return MyBase.Channel.GetItemCaseQty(itemId, VendorId, ua)
    End Function
    ''' <summary>
    ''' This returns one Decimal for the invoice rather than a list of payment records, despite the
    ''' plural name. Decimal crosses the wire as a decimal value, without binary floating-point
    ''' rounding.
    ''' </summary>
    Public Function GetInvoicePymts(ByVal Invoice_ID As Integer, ByVal ua As PosCommon.UserAuth) As Decimal Implements PosBeService.GetInvoicePymts
        ' Decimal holds up to 28 or 29 significant digits exactly, so a sum such as 19.99 plus
        ' 0.01 gives 20.00 on the caller's side with no drift.
        Return MyBase.Channel.GetInvoicePymts(Invoice_ID, ua)
    End Function
    ''' <summary>
    ''' Each call is a separate request to the service, and nothing is cached in this client. Two
    ''' calls are two requests, and a value obtained and then discarded is not kept or handed back
    ''' later by this class.
    ''' </summary>
    Public Function GetNextCardNum(ByVal ua As PosCommon.UserAuth) As String Implements PosBeService.GetNextCardNum
        ' The String reply is passed on as received. A Nothing reply stays Nothing, so callers
        ' must check before calling methods on it.
        Return MyBase.Channel.GetNextCardNum(ua)
    End Function
    Public Function GetRefWebTemplates(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTemplate() Implements PosBeService.GetRefWebTemplates
        Return MyBase.Channel.GetRefWebTemplates(dq, ua)
    End Function
    Public Function GetRefWebTemplateWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTemplate() Implements PosBeService.GetRefWebTemplateWithDetails
        Return MyBase.Channel.GetRefWebTemplateWithDetails(Id, ua)
    End Function
    Public Function UpdateRefWebTemplates(ByVal dto() As PosCommon.dtoRefWebTemplate, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTemplate() Implements PosBeService.UpdateRefWebTemplates
        Return MyBase.Channel.UpdateRefWebTemplates(dto, ua)
    End Function
    ''' <summary>
    ''' The doubled "ss" is part of the contract member name. The Implements clause and the channel
    ''' call must use the exact spelling declared on PosBeService. Visual Basic lets the method here
    ''' carry another name, but the name after Implements cannot change unless the contract does.
    ''' </summary>
    Public Function GetRefWebTagss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTags() Implements PosBeService.GetRefWebTagss
        ' The channel call uses the same doubled spelling, because it calls the contract member
        ' itself.
        Return MyBase.Channel.GetRefWebTagss(dq, ua)
    End Function
    Public Function GetRefWebTagsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTags() Implements PosBeService.GetRefWebTagsWithDetails
        ' The WithDetails name for this group has a single "s" before WithDetails, unlike its list
        ' and update counterparts. Renaming any of the three in the contract means changing only
        ' the matching one here.
        Return MyBase.Channel.GetRefWebTagsWithDetails(Id, ua)
    End Function
    Public Function UpdateRefWebTagss(ByVal dto() As PosCommon.dtoRefWebTags, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTags() Implements PosBeService.UpdateRefWebTagss
        ' Takes and returns dtoRefWebTags, the type used by the two calls just above, so rows read
        ' there can be sent back here.
        Return MyBase.Channel.UpdateRefWebTagss(dto, ua)
    End Function
    Public Function GetRefVariantTypess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVariantTypes() Implements PosBeService.GetRefVariantTypess
        ' This group also carries the doubled "ss" in its list and update names. Those exact names
        ' are bound by Implements.
        Return MyBase.Channel.GetRefVariantTypess(dq, ua)
    End Function
    Public Function GetRefVariantTypesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVariantTypes() Implements PosBeService.GetRefVariantTypesWithDetails
        ' Variant type rows are dtoRefVariantTypes. The WithDetails call returns an array of them
        ' for one Id.
        Return MyBase.Channel.GetRefVariantTypesWithDetails(Id, ua)
    End Function
    Public Function UpdateRefVariantTypess(ByVal dto() As PosCommon.dtoRefVariantTypes, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVariantTypes() Implements PosBeService.UpdateRefVariantTypess
        ' Returns the reply array of dtoRefVariantTypes. No other group's Update in this class
        ' accepts that type.
        Return MyBase.Channel.UpdateRefVariantTypess(dto, ua)
    End Function
    ''' <summary>
    ''' GetRefWebTagss, GetWebTagss and GetV_WebTagss are separate operations returning
    ''' dtoRefWebTags, dtoWebTags and dtoV_WebTags. These types are not interchangeable, so the
    ''' result of one cannot be sent to another's Update method.
    ''' </summary>
    Public Function GetWebTagss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebTags() Implements PosBeService.GetWebTagss
        ' dq is forwarded unchanged, so any filter on tags is applied by the service.
        Return MyBase.Channel.GetWebTagss(dq, ua)
    End Function
    Public Function GetWebTagsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebTags() Implements PosBeService.GetWebTagsWithDetails
        ' Returns dtoWebTags for one Id, not dtoRefWebTags or dtoV_WebTags.
        Return MyBase.Channel.GetWebTagsWithDetails(Id, ua)
    End Function
    Public Function UpdateWebTagss(ByVal dto() As PosCommon.dtoWebTags, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebTags() Implements PosBeService.UpdateWebTagss
        ' Only dtoWebTags arrays compile here. Rows from the reference or view tag groups need
        ' converting first.
        Return MyBase.Channel.UpdateWebTagss(dto, ua)
    End Function
    ''' <summary>
    ''' Likewise, GetWebVariantss and GetV_WebVariantss return different types, dtoWebVariants and
    ''' dtoV_WebVariants, and the variant type calls above use a third type, dtoRefVariantTypes.
    ''' </summary>
    Public Function GetWebVariantss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebVariants() Implements PosBeService.GetWebVariantss
        ' List query for dtoWebVariants, forwarded with dq and ua unchanged.
        Return MyBase.Channel.GetWebVariantss(dq, ua)
    End Function
    Public Function GetWebVariantsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebVariants() Implements PosBeService.GetWebVariantsWithDetails
        ' One Id in, an array of dtoWebVariants out.
        Return MyBase.Channel.GetWebVariantsWithDetails(Id, ua)
    End Function
    Public Function UpdateWebVariantss(ByVal dto() As PosCommon.dtoWebVariants, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebVariants() Implements PosBeService.UpdateWebVariantss
        ' The reply array is the place to read values assigned by the service for these variants.
        Return MyBase.Channel.UpdateWebVariantss(dto, ua)
    End Function
    Public Function GetV_WebTagss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebTags() Implements PosBeService.GetV_WebTagss
        ' View tag rows come back as dtoV_WebTags, the third tag type in this class.
        Return MyBase.Channel.GetV_WebTagss(dq, ua)
    End Function
    Public Function GetV_WebTagsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebTags() Implements PosBeService.GetV_WebTagsWithDetails
        ' The array shape for a single Id holds here as well, so callers index into the result.
        Return MyBase.Channel.GetV_WebTagsWithDetails(Id, ua)
    End Function
    Public Function UpdateV_WebTagss(ByVal dto() As PosCommon.dtoV_WebTags, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebTags() Implements PosBeService.UpdateV_WebTagss
        ' Accepts only dtoV_WebTags, so rows from GetWebTagss or GetRefWebTagss cannot be passed
        ' without conversion.
        Return MyBase.Channel.UpdateV_WebTagss(dto, ua)
    End Function
    Public Function GetV_WebVariantss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebVariants() Implements PosBeService.GetV_WebVariantss
        ' View variant rows are dtoV_WebVariants. They differ from dtoWebVariants even though the
        ' names differ only by a prefix.
        Return MyBase.Channel.GetV_WebVariantss(dq, ua)
    End Function
    Public Function GetV_WebVariantsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebVariants() Implements PosBeService.GetV_WebVariantsWithDetails
        ' Returns dtoV_WebVariants for one Id, unchanged from the reply.
        Return MyBase.Channel.GetV_WebVariantsWithDetails(Id, ua)
    End Function
    Public Function UpdateV_WebVariantss(ByVal dto() As PosCommon.dtoV_WebVariants, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebVariants() Implements PosBeService.UpdateV_WebVariantss
        ' Sends and returns dtoV_WebVariants arrays, with nothing cached.
        Return MyBase.Channel.UpdateV_WebVariantss(dto, ua)
    End Function
    ''' <summary>
    ''' This is declared as a Sub, so the caller gets no result to check. To see the invoice's state
    ''' afterwards, the caller has to read it again through another call. TotalNR is sent as the
    ''' Decimal given, with no rounding or sign check here.
    ''' </summary>
    Public Sub SuspendInvoice(ByVal InvoiceID As Integer, ByVal TotalNR As Decimal, ByVal ua As PosCommon.UserAuth) Implements PosBeService.SuspendInvoice
        ' A worked case: a TotalNR of 100.005 is sent with all three decimal places intact, since
        ' Decimal keeps the scale it was given.
        MyBase.Channel.SuspendInvoice(InvoiceID, TotalNR, ua)
    End Sub
    ''' <summary>
    ''' Unlike the Integer ids used elsewhere in this class, the ID here is a String. It is sent
    ''' verbatim, with no trimming or format check.
    ''' </summary>
    Public Function FindQBSyncErrorMessage(ByVal ID As String, ByVal ua As PosCommon.UserAuth) As String Implements PosBeService.FindQBSyncErrorMessage
        ' The String result passes through unchanged, so callers decide how to treat Nothing or
        ' text of zero length.
        Return MyBase.Channel.FindQBSyncErrorMessage(ID, ua)
    End Function
    ''' <summary>
    ''' Customer payment balance rows are typed dtoV_CustomerPaymentBalanceReport for all three
    ''' calls of this group.
    ''' </summary>
    Public Function GetV_CustomerPaymentBalanceReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPaymentBalanceReport() Implements PosBeService.GetV_CustomerPaymentBalanceReports
        Return MyBase.Channel.GetV_CustomerPaymentBalanceReports(dq, ua)
    End Function
    Public Function GetV_CustomerPaymentBalanceReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPaymentBalanceReport() Implements PosBeService.GetV_CustomerPaymentBalanceReportWithDetails
        ' Returns an array for one Id, which the caller indexes after checking its length.
        Return MyBase.Channel.GetV_CustomerPaymentBalanceReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_CustomerPaymentBalanceReports(ByVal dto() As PosCommon.dtoV_CustomerPaymentBalanceReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPaymentBalanceReport() Implements PosBeService.UpdateV_CustomerPaymentBalanceReports
        ' Only dtoV_CustomerPaymentBalanceReport arrays compile here.
        Return MyBase.Channel.UpdateV_CustomerPaymentBalanceReports(dto, ua)
    End Function
    ''' <summary>
    ''' This is a separate operation and type from the CustomerPaymentBalanceReport calls above.
    ''' dtoV_CustomerPymtBalanceLite values cannot be passed to
    ''' UpdateV_CustomerPaymentBalanceReports, nor the other way round.
    ''' </summary>
    Public Function GetV_CustomerPymtBalanceLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymtBalanceLite() Implements PosBeService.GetV_CustomerPymtBalanceLites
        Return MyBase.Channel.GetV_CustomerPymtBalanceLites(dq, ua)
    End Function
    Public Function GetV_CustomerPymtBalanceLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymtBalanceLite() Implements PosBeService.GetV_CustomerPymtBalanceLiteWithDetails
        ' Returns dtoV_CustomerPymtBalanceLite for one Id, unchanged from the reply.
        Return MyBase.Channel.GetV_CustomerPymtBalanceLiteWithDetails(Id, ua)
    End Function
    Public Function UpdateV_CustomerPymtBalanceLites(ByVal dto() As PosCommon.dtoV_CustomerPymtBalanceLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymtBalanceLite() Implements PosBeService.UpdateV_CustomerPymtBalanceLites
        Return MyBase.Channel.UpdateV_CustomerPymtBalanceLites(dto, ua)
    End Function
    Public Function GetV_AccountingInventoryCostAdjusts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCostAdjust() Implements PosBeService.GetV_AccountingInventoryCostAdjusts
        ' Accounting inventory cost adjustment rows are dtoV_AccountingInventoryCostAdjust,
        ' separate from the dtoV_Cost rows earlier in this class.
        Return MyBase.Channel.GetV_AccountingInventoryCostAdjusts(dq, ua)
    End Function
    Public Function GetV_AccountingInventoryCostAdjustWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCostAdjust() Implements PosBeService.GetV_AccountingInventoryCostAdjustWithDetails
        Return MyBase.Channel.GetV_AccountingInventoryCostAdjustWithDetails(Id, ua)
    End Function
    Public Function UpdateV_AccountingInventoryCostAdjusts(ByVal dto() As PosCommon.dtoV_AccountingInventoryCostAdjust, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCostAdjust() Implements PosBeService.UpdateV_AccountingInventoryCostAdjusts
        ' The reply array carries any values the service set. The caller's dto is left as it was.
        Return MyBase.Channel.UpdateV_AccountingInventoryCostAdjusts(dto, ua)
    End Function
    ''' <summary>
    ''' Punch audit rows are read as dtoV_PunchAuditReport. This group's only write path here is
    ''' UpdateV_PunchAuditReports.
    ''' </summary>
    Public Function GetV_PunchAuditReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchAuditReport() Implements PosBeService.GetV_PunchAuditReports
        Return MyBase.Channel.GetV_PunchAuditReports(dq, ua)
    End Function
    Public Function GetV_PunchAuditReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchAuditReport() Implements PosBeService.GetV_PunchAuditReportWithDetails
        Return MyBase.Channel.GetV_PunchAuditReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_PunchAuditReports(ByVal dto() As PosCommon.dtoV_PunchAuditReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchAuditReport() Implements PosBeService.UpdateV_PunchAuditReports
        Return MyBase.Channel.UpdateV_PunchAuditReports(dto, ua)
    End Function
    ''' <summary>
    ''' Invoice location rows have no V_ prefix in either the method or the dto name. The Implements
    ''' clause must match that exact name.
    ''' </summary>
    Public Function GetInvoiceLocs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceLoc() Implements PosBeService.GetInvoiceLocs
        Return MyBase.Channel.GetInvoiceLocs(dq, ua)
    End Function
    Public Function GetInvoiceLocWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceLoc() Implements PosBeService.GetInvoiceLocWithDetails
        ' One Id in, an array of dtoInvoiceLoc out.
        Return MyBase.Channel.GetInvoiceLocWithDetails(Id, ua)
    End Function
    Public Function UpdateInvoiceLocs(ByVal dto() As PosCommon.dtoInvoiceLoc, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceLoc() Implements PosBeService.UpdateInvoiceLocs
        Return MyBase.Channel.UpdateInvoiceLocs(dto, ua)
    End Function
    ''' <summary>
    ''' Gift card daily rows and house charge daily rows are separate groups with separate dto
    ''' types.
    ''' </summary>
    Public Function GetV_GiftCardDailyReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardDailyReport() Implements PosBeService.GetV_GiftCardDailyReports
        Return MyBase.Channel.GetV_GiftCardDailyReports(dq, ua)
    End Function
    Public Function GetV_GiftCardDailyReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardDailyReport() Implements PosBeService.GetV_GiftCardDailyReportWithDetails
        Return MyBase.Channel.GetV_GiftCardDailyReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_GiftCardDailyReports(ByVal dto() As PosCommon.dtoV_GiftCardDailyReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardDailyReport() Implements PosBeService.UpdateV_GiftCardDailyReports
        Return MyBase.Channel.UpdateV_GiftCardDailyReports(dto, ua)
    End Function
    ''' <summary>
    ''' House charge daily rows are read as dtoV_HouseChargeDailyReport and cannot be merged with
    ''' gift card rows without conversion.
    ''' </summary>
    Public Function GetV_HouseChargeDailyReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargeDailyReport() Implements PosBeService.GetV_HouseChargeDailyReports
        Return MyBase.Channel.GetV_HouseChargeDailyReports(dq, ua)
    End Function
    Public Function GetV_HouseChargeDailyReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargeDailyReport() Implements PosBeService.GetV_HouseChargeDailyReportWithDetails
        Return MyBase.Channel.GetV_HouseChargeDailyReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_HouseChargeDailyReports(ByVal dto() As PosCommon.dtoV_HouseChargeDailyReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargeDailyReport() Implements PosBeService.UpdateV_HouseChargeDailyReports
        Return MyBase.Channel.UpdateV_HouseChargeDailyReports(dto, ua)
    End Function
    ''' <summary>
    ''' dtoReportSortParam is taken by no Update method in this class, so sort parameter rows cannot
    ''' be sent to any report group's Update.
    ''' </summary>
    Public Function GetReportSortParams(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportSortParam() Implements PosBeService.GetReportSortParams
        Return MyBase.Channel.GetReportSortParams(dq, ua)
    End Function
    ''' <summary>
    ''' This takes dtoV_InventoryAdjustByAccountSetReport, a different type from the
    ''' dtoV_InventoryChangeByAccountSetReport used by the account set calls below, despite the
    ''' similar names.
    ''' </summary>
    Public Function UpdateV_InventoryAdjustByAccountSetReports(ByVal dto() As PosCommon.dtoV_InventoryAdjustByAccountSetReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustByAccountSetReport() Implements PosBeService.UpdateV_InventoryAdjustByAccountSetReports
        ' Returns the reply array of dtoV_InventoryAdjustByAccountSetReport unchanged.
        Return MyBase.Channel.UpdateV_InventoryAdjustByAccountSetReports(dto, ua)
    End Function
    ''' <summary>
    ''' Adjustment summary rows use dtoV_InventoryAdjustSummaryReport, unrelated by type to the
    ''' account set groups around it.
    ''' </summary>
    Public Function GetV_InventoryAdjustSummaryReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustSummaryReport() Implements PosBeService.GetV_InventoryAdjustSummaryReports
        Return MyBase.Channel.GetV_InventoryAdjustSummaryReports(dq, ua)
    End Function
    Public Function GetV_InventoryAdjustSummaryReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustSummaryReport() Implements PosBeService.GetV_InventoryAdjustSummaryReportWithDetails
        Return MyBase.Channel.GetV_InventoryAdjustSummaryReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_InventoryAdjustSummaryReports(ByVal dto() As PosCommon.dtoV_InventoryAdjustSummaryReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustSummaryReport() Implements PosBeService.UpdateV_InventoryAdjustSummaryReports
        Return MyBase.Channel.UpdateV_InventoryAdjustSummaryReports(dto, ua)
    End Function
    ''' <summary>
    ''' The change-by-account-set group reads and writes dtoV_InventoryChangeByAccountSetReport in
    ''' all three of its calls.
    ''' </summary>
    Public Function GetV_InventoryChangeByAccountSetReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryChangeByAccountSetReport() Implements PosBeService.GetV_InventoryChangeByAccountSetReports
        Return MyBase.Channel.GetV_InventoryChangeByAccountSetReports(dq, ua)
    End Function
    Public Function GetV_InventoryChangeByAccountSetReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryChangeByAccountSetReport() Implements PosBeService.GetV_InventoryChangeByAccountSetReportWithDetails
        Return MyBase.Channel.GetV_InventoryChangeByAccountSetReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_InventoryChangeByAccountSetReports(ByVal dto() As PosCommon.dtoV_InventoryChangeByAccountSetReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryChangeByAccountSetReport() Implements PosBeService.UpdateV_InventoryChangeByAccountSetReports
        Return MyBase.Channel.UpdateV_InventoryChangeByAccountSetReports(dto, ua)
    End Function
    ''' <summary>
    ''' Inventory activity rows are dtoV_InventoryActivityReport, forwarded with dq and ua unchanged
    ''' like every other list call here.
    ''' </summary>
    Public Function GetV_InventoryActivityReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryActivityReport() Implements PosBeService.GetV_InventoryActivityReports
        Return MyBase.Channel.GetV_InventoryActivityReports(dq, ua)
    End Function
    Public Function GetV_InventoryActivityReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryActivityReport() Implements PosBeService.GetV_InventoryActivityReportWithDetails
        ' Returns an array for one Id. The caller checks Length before reading index 0.
        Return MyBase.Channel.GetV_InventoryActivityReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_InventoryActivityReports(ByVal dto() As PosCommon.dtoV_InventoryActivityReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryActivityReport() Implements PosBeService.UpdateV_InventoryActivityReports
        ' Sends the whole array in one request and returns the reply unchanged. As with every
        ' method here, an exception from the channel passes straight to the caller.
        Return MyBase.Channel.UpdateV_InventoryActivityReports(dto, ua)
    End Function
End Class
