' Client-side proxy for the PosBeService contract. Each method passes its arguments unchanged to
' the channel that ClientBase builds, then returns whatever the remote service replies, so nothing
' is computed or checked locally. The constructors only decide where that channel comes from: a
' named endpoint in the application configuration (optionally with a replacement address), or a
' binding and address supplied in code. Most operations come in sets over one dto type: a list
' read filtered by a GalriVik.DataQuery, a read by key, a batch update, and sometimes a count. The
' only shared state is the channel held by the base class, so the expected order is to construct,
' make calls, and then Close, or Abort after a failure.
Option Strict On
Option Explicit On



<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Partial Public Class PosBeServiceClient
    Inherits System.ServiceModel.ClientBase(Of PosBeService)
    Implements PosBeService
    
    ''' <summary>
    ''' Reads the client endpoint for the PosBeService contract from the application configuration.
    ''' The base class throws InvalidOperationException when no such endpoint exists or when more
    ''' than one does. A configuration that lists two endpoints for this contract therefore has to
    ''' use the overload that takes a name.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The name must equal the name attribute of an endpoint element, and the binding, address and
    ''' behaviors all come from that element. A name that matches nothing fails while the client is
    ''' being built, not at the first call.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' Keeps the binding and behaviors of the named element but replaces its address, so one
    ''' configuration entry can point at several servers. The string is parsed as a URI, and a
    ''' relative or malformed value raises UriFormatException before any call is made.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Selects the endpoint the same way as the string overload. An EndpointAddress can also carry
    ''' an identity and address headers, which a bare URI string cannot express.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Nothing is read from configuration here, so every setting comes from the binding object.
    ''' Endpoint behaviors that configuration would otherwise add must be attached through the
    ''' Endpoint property before the first call opens the channel, because the description of an
    ''' open channel can no longer change.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' The DataQuery and the UserAuth are serialized into each request. This class holds no
    ''' credentials of its own: every call uses only the ua handed to it, so a changed ua takes
    ''' effect on the very next call. Each method is bound to its contract member through
    ''' Implements. Any signature change here must therefore match PosBeService
    ''' exactly, or the class stops compiling.
    ''' </summary>
    Public Function GetAccountingBatchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingBatch() Implements PosBeService.GetAccountingBatchs
        ' The base class creates the channel on first access and opens it implicitly on the first
        ' call, so this line can be the first network contact. No handler wraps the call:
        ' FaultException, TimeoutException and CommunicationException reach the caller unchanged.
        ' After a transport failure the client is Faulted, and every later call on this instance
        ' throws until a new client is constructed.
        Return MyBase.Channel.GetAccountingBatchs(dq, ua)
    End Function
    
    ''' <summary>
    ''' Although one Integer key is sent, the reply is an array, and it is passed on without any
    ''' check for Nothing or for length. An empty reply has Length 0, so reading result(0) from it
    ''' throws IndexOutOfRangeException. Under Option Strict a Long key cannot be passed implicitly,
    ''' and CInt on 5,000,000,000 throws OverflowException because that value exceeds 2,147,483,647.
    ''' </summary>
    Public Function GetAccountingBatchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingBatch() Implements PosBeService.GetAccountingBatchWithDetails
        Return MyBase.Channel.GetAccountingBatchWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Values the service sets on the records are visible only in the returned array, because this
    ''' call does not write anything back into the dto elements that were sent. An empty array still
    ''' costs a full round trip, since nothing here checks its length.
    ''' </summary>
    Public Function UpdateAccountingBatchs(ByVal dto() As PosCommon.dtoAccountingBatch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingBatch() Implements PosBeService.UpdateAccountingBatchs
        Return MyBase.Channel.UpdateAccountingBatchs(dto, ua)
    End Function
    
    ''' <summary>
    ''' Unlike the Id overload above it, this method filters with a DataQuery, so a single request
    ''' can match many batches and bring back their details together.
    ''' </summary>
    Public Function GetAccountingBatchesWithDetails(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingBatch() Implements PosBeService.GetAccountingBatchesWithDetails
        Return MyBase.Channel.GetAccountingBatchesWithDetails(dq, ua)
    End Function
    
    ''' <summary>
    ''' The three sales-summary members all use dtoV_Sales_Summary_With_Margin_Disc. An array read
    ''' here can therefore be edited and passed straight to the matching Update without any
    ''' conversion.
    ''' </summary>
    Public Function GetV_Sales_Summary_With_Margin_Discs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales_Summary_With_Margin_Disc() Implements PosBeService.GetV_Sales_Summary_With_Margin_Discs
        Return MyBase.Channel.GetV_Sales_Summary_With_Margin_Discs(dq, ua)
    End Function
    
    Public Function GetV_Sales_Summary_With_Margin_DiscWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales_Summary_With_Margin_Disc() Implements PosBeService.GetV_Sales_Summary_With_Margin_DiscWithDetails
        Return MyBase.Channel.GetV_Sales_Summary_With_Margin_DiscWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The whole array travels in one message, so a large batch can exceed the message size limit
    ''' of the receiving binding, which defaults to 65,536 bytes on standard bindings. For example,
    ''' 2,000 records of about 50 bytes each already come to 100,000 bytes, and the call then ends
    ''' in a CommunicationException.
    ''' </summary>
    Public Function UpdateV_Sales_Summary_With_Margin_Discs(ByVal dto() As PosCommon.dtoV_Sales_Summary_With_Margin_Disc, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales_Summary_With_Margin_Disc() Implements PosBeService.UpdateV_Sales_Summary_With_Margin_Discs
        Return MyBase.Channel.UpdateV_Sales_Summary_With_Margin_Discs(dto, ua)
    End Function
    
    ''' <summary>
    ''' The DataQuery object is serialized when the call is made, so changing dq afterwards has no
    ''' effect on a request already sent. The same instance can be adjusted and passed again for the
    ''' next read.
    ''' </summary>
    Public Function GetCustomerCardRemoveChars(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCardRemoveChar() Implements PosBeService.GetCustomerCardRemoveChars
        Return MyBase.Channel.GetCustomerCardRemoveChars(dq, ua)
    End Function
    
    Public Function GetCustomerCardRemoveCharWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCardRemoveChar() Implements PosBeService.GetCustomerCardRemoveCharWithDetails
        Return MyBase.Channel.GetCustomerCardRemoveCharWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The dtoCustomerCardRemoveChar array goes out exactly as given, with a Nothing array or
    ''' Nothing elements forwarded unchecked. Any validation of the entries therefore has to happen
    ''' before this call.
    ''' </summary>
    Public Function UpdateCustomerCardRemoveChars(ByVal dto() As PosCommon.dtoCustomerCardRemoveChar, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCardRemoveChar() Implements PosBeService.UpdateCustomerCardRemoveChars
        Return MyBase.Channel.UpdateCustomerCardRemoveChars(dto, ua)
    End Function
    
    ''' <summary>
    ''' The call blocks the calling thread until a reply arrives or the binding's send timeout
    ''' passes, which is one minute by default on standard bindings. When the timeout passes,
    ''' TimeoutException is raised. A call made on a UI thread freezes that interface for the whole
    ''' wait.
    ''' </summary>
    Public Function GetV_InvoicePickSheetReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoicePickSheetReport() Implements PosBeService.GetV_InvoicePickSheetReports
        Return MyBase.Channel.GetV_InvoicePickSheetReports(dq, ua)
    End Function
    
    Public Function GetV_InvoicePickSheetReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoicePickSheetReport() Implements PosBeService.GetV_InvoicePickSheetReportWithDetails
        Return MyBase.Channel.GetV_InvoicePickSheetReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Update for V_InvoicePickSheetReport uses the same element type as its two reads above, so
    ''' records fetched by either read can be sent back here directly.
    ''' </summary>
    Public Function UpdateV_InvoicePickSheetReports(ByVal dto() As PosCommon.dtoV_InvoicePickSheetReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoicePickSheetReport() Implements PosBeService.UpdateV_InvoicePickSheetReports
        Return MyBase.Channel.UpdateV_InvoicePickSheetReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' Implements binds this method to PosBeService.GetTaxStores through the clause, not through
    ''' the method's own name. The VB name could differ without breaking the binding, but the
    ''' parameter and return types could not.
    ''' </summary>
    Public Function GetTaxStores(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTaxStore() Implements PosBeService.GetTaxStores
        Return MyBase.Channel.GetTaxStores(dq, ua)
    End Function
    
    Public Function GetTaxStoreWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTaxStore() Implements PosBeService.GetTaxStoreWithDetails
        Return MyBase.Channel.GetTaxStoreWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' As with every Update here, the reply array is the result to keep, because the dtoTaxStore
    ''' objects the caller passed in are left as they were.
    ''' </summary>
    Public Function UpdateTaxStores(ByVal dto() As PosCommon.dtoTaxStore, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTaxStore() Implements PosBeService.UpdateTaxStores
        Return MyBase.Channel.UpdateTaxStores(dto, ua)
    End Function
    
    ''' <summary>
    ''' The result array for this read can be Nothing or empty when the filter matches nothing,
    ''' depending on the service's reply, so callers test both cases before reading elements.
    ''' </summary>
    Public Function GetRef_Button_Sizess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_Button_Sizes() Implements PosBeService.GetRef_Button_Sizess
        Return MyBase.Channel.GetRef_Button_Sizess(dq, ua)
    End Function
    
    Public Function GetRef_Button_SizesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_Button_Sizes() Implements PosBeService.GetRef_Button_SizesWithDetails
        Return MyBase.Channel.GetRef_Button_SizesWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' A Nothing ua is forwarded like any other argument, because nothing here checks it. How a
    ''' request without credentials is answered is decided by the service alone.
    ''' </summary>
    Public Function UpdateRef_Button_Sizess(ByVal dto() As PosCommon.dtoRef_Button_Sizes, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_Button_Sizes() Implements PosBeService.UpdateRef_Button_Sizess
        Return MyBase.Channel.UpdateRef_Button_Sizess(dto, ua)
    End Function
    
    ''' <summary>
    ''' Returns an array of dtoV_UnappliedPayments, which is the same type that the WithDetails and
    ''' Update members below take and return.
    ''' </summary>
    Public Function GetV_UnappliedPaymentss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPayments() Implements PosBeService.GetV_UnappliedPaymentss
        Return MyBase.Channel.GetV_UnappliedPaymentss(dq, ua)
    End Function
    
    Public Function GetV_UnappliedPaymentsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPayments() Implements PosBeService.GetV_UnappliedPaymentsWithDetails
        Return MyBase.Channel.GetV_UnappliedPaymentsWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The dto array is serialized at the time of the call, so editing its elements after this
    ''' method returns does not change what the service received.
    ''' </summary>
    Public Function UpdateV_UnappliedPaymentss(ByVal dto() As PosCommon.dtoV_UnappliedPayments, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPayments() Implements PosBeService.UpdateV_UnappliedPaymentss
        Return MyBase.Channel.UpdateV_UnappliedPaymentss(dto, ua)
    End Function
    
    ''' <summary>
    ''' The Get, WithDetails and Update members for V_ItemLastSold share dtoV_ItemLastSold, so no
    ''' mapping is needed between reading a record and saving it.
    ''' </summary>
    Public Function GetV_ItemLastSolds(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSold() Implements PosBeService.GetV_ItemLastSolds
        Return MyBase.Channel.GetV_ItemLastSolds(dq, ua)
    End Function
    
    Public Function GetV_ItemLastSoldWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSold() Implements PosBeService.GetV_ItemLastSoldWithDetails
        Return MyBase.Channel.GetV_ItemLastSoldWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_ItemLastSolds(ByVal dto() As PosCommon.dtoV_ItemLastSold, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSold() Implements PosBeService.UpdateV_ItemLastSolds
        Return MyBase.Channel.UpdateV_ItemLastSolds(dto, ua)
    End Function
    
    ''' <summary>
    ''' Only a count comes back for this report, and as an Integer it cannot express more than
    ''' 2,147,483,647 matches. The count is obtained without transferring any rows.
    ''' </summary>
    Public Function CountV_CustomerSalesDetailReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CountV_CustomerSalesDetailReports
        Return MyBase.Channel.CountV_CustomerSalesDetailReports(dq, ua)
    End Function
    
    ''' <summary>
    ''' A reply with many rows can exceed the client binding's received-message limit, which
    ''' defaults to 65,536 bytes on standard bindings. A narrower DataQuery keeps each reply under
    ''' that limit.
    ''' </summary>
    Public Function GetV_SalesWithLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesWithLocation() Implements PosBeService.GetV_SalesWithLocations
        Return MyBase.Channel.GetV_SalesWithLocations(dq, ua)
    End Function
    
    Public Function GetV_SalesWithLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesWithLocation() Implements PosBeService.GetV_SalesWithLocationWithDetails
        Return MyBase.Channel.GetV_SalesWithLocationWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Update for V_SalesWithLocation returns the array the service sends back, and the rules on
    ''' message size apply to the outgoing request as well.
    ''' </summary>
    Public Function UpdateV_SalesWithLocations(ByVal dto() As PosCommon.dtoV_SalesWithLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesWithLocation() Implements PosBeService.UpdateV_SalesWithLocations
        Return MyBase.Channel.UpdateV_SalesWithLocations(dto, ua)
    End Function
    
    ''' <summary>
    ''' Sending the same DataQuery to this count and to GetV_SalesWithLocations makes two separate
    ''' requests. Rows added or removed between them can make the count differ from the length of
    ''' the array returned.
    ''' </summary>
    Public Function CountV_SalesWithLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CountV_SalesWithLocations
        Return MyBase.Channel.CountV_SalesWithLocations(dq, ua)
    End Function
    
    ''' <summary>
    ''' An Integer result of 0 is an ordinary reply and is passed back unchanged, just like any
    ''' other count.
    ''' </summary>
    Public Function CountV_PymtDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CountV_PymtDtls
        Return MyBase.Channel.CountV_PymtDtls(dq, ua)
    End Function
    
    ''' <summary>
    ''' The list read for V_ItemLite filters with a DataQuery, while its detail read below uses a
    ''' Decimal key instead of an Integer.
    ''' </summary>
    Public Function GetV_ItemLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLite() Implements PosBeService.GetV_ItemLites
        Return MyBase.Channel.GetV_ItemLites(dq, ua)
    End Function
    
    ''' <summary>
    ''' The Integer count comes from its own request, so it can describe a different moment than a
    ''' GetV_ItemLites call made with the same filter.
    ''' </summary>
    Public Function CountV_ItemLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CountV_ItemLites
        Return MyBase.Channel.CountV_ItemLites(dq, ua)
    End Function
    
    ''' <summary>
    ''' This detail read differs from most: its key is Decimal and it returns one dtoV_ItemLite
    ''' rather than an array. An Integer key such as 42 widens to 42D implicitly under Option
    ''' Strict, but a Double such as 42.0 needs CDec first. Callers check a single reference instead
    ''' of indexing into an array.
    ''' </summary>
    Public Function GetV_ItemLiteWithDetails(ByVal id As Decimal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLite Implements PosBeService.GetV_ItemLiteWithDetails
        Return MyBase.Channel.GetV_ItemLiteWithDetails(id, ua)
    End Function
    
    ''' <summary>
    ''' Although the detail read above returns one object, this Update takes and returns an array,
    ''' so a single record must be wrapped, as in {item}.
    ''' </summary>
    Public Function UpdateV_ItemLites(ByVal dto() As PosCommon.dtoV_ItemLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLite() Implements PosBeService.UpdateV_ItemLites
        Return MyBase.Channel.UpdateV_ItemLites(dto, ua)
    End Function
    
    ''' <summary>
    ''' Forwards a dtoHQTax array and returns the array the service sends back, which is the one
    ''' that carries any values the service set.
    ''' </summary>
    Public Function UpdateHQTaxs(ByVal dto() As PosCommon.dtoHQTax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQTax() Implements PosBeService.UpdateHQTaxs
        Return MyBase.Channel.UpdateHQTaxs(dto, ua)
    End Function
    
    ''' <summary>
    ''' The DataQuery passed here is not inspected or copied locally; whatever state it has at the
    ''' time of the call is what gets sent.
    ''' </summary>
    Public Function GetHQUPCs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQUPC() Implements PosBeService.GetHQUPCs
        Return MyBase.Channel.GetHQUPCs(dq, ua)
    End Function
    
    Public Function GetHQUPCWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQUPC() Implements PosBeService.GetHQUPCWithDetails
        Return MyBase.Channel.GetHQUPCWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' After any failed call on this client, including this Update, a Faulted client rejects
    ''' further calls. Retrying requires Abort and a new PosBeServiceClient, not another call on
    ''' this one.
    ''' </summary>
    Public Function UpdateHQUPCs(ByVal dto() As PosCommon.dtoHQUPC, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQUPC() Implements PosBeService.UpdateHQUPCs
        Return MyBase.Channel.UpdateHQUPCs(dto, ua)
    End Function
    
    ''' <summary>
    ''' The reads and update for HQVendorPartNo all carry dtoHQVendorPartNo, so their results and
    ''' arguments can be exchanged freely.
    ''' </summary>
    Public Function GetHQVendorPartNos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendorPartNo() Implements PosBeService.GetHQVendorPartNos
        Return MyBase.Channel.GetHQVendorPartNos(dq, ua)
    End Function
    
    Public Function GetHQVendorPartNoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendorPartNo() Implements PosBeService.GetHQVendorPartNoWithDetails
        Return MyBase.Channel.GetHQVendorPartNoWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQVendorPartNos(ByVal dto() As PosCommon.dtoHQVendorPartNo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendorPartNo() Implements PosBeService.UpdateHQVendorPartNos
        Return MyBase.Channel.UpdateHQVendorPartNos(dto, ua)
    End Function
    
    ''' <summary>
    ''' The reply is returned exactly as received, so an empty array and Nothing remain two distinct
    ''' outcomes for the caller to handle.
    ''' </summary>
    Public Function GetHQVendors(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendor() Implements PosBeService.GetHQVendors
        Return MyBase.Channel.GetHQVendors(dq, ua)
    End Function
    
    Public Function GetHQVendorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendor() Implements PosBeService.GetHQVendorWithDetails
        Return MyBase.Channel.GetHQVendorWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQVendors(ByVal dto() As PosCommon.dtoHQVendor, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendor() Implements PosBeService.UpdateHQVendors
        Return MyBase.Channel.UpdateHQVendors(dto, ua)
    End Function
    
    ''' <summary>
    ''' The key is an Integer, so under Option Strict a String key from user input needs an explicit
    ''' conversion such as CInt first, and CInt throws on text like abc.
    ''' </summary>
    Public Function GetHQRefScaleDepts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefScaleDept() Implements PosBeService.GetHQRefScaleDepts
        Return MyBase.Channel.GetHQRefScaleDepts(dq, ua)
    End Function
    
    Public Function GetHQRefScaleDeptWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefScaleDept() Implements PosBeService.GetHQRefScaleDeptWithDetails
        Return MyBase.Channel.GetHQRefScaleDeptWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQRefScaleDepts(ByVal dto() As PosCommon.dtoHQRefScaleDept, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefScaleDept() Implements PosBeService.UpdateHQRefScaleDepts
        Return MyBase.Channel.UpdateHQRefScaleDepts(dto, ua)
    End Function
    
    ''' <summary>
    ''' Each call opens no new connection of its own; it reuses the single channel held by the base
    ''' class for this client instance.
    ''' </summary>
    Public Function GetV_InvoiceLocBalances(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceLocBalance() Implements PosBeService.GetV_InvoiceLocBalances
        Return MyBase.Channel.GetV_InvoiceLocBalances(dq, ua)
    End Function
    
    Public Function GetV_InvoiceLocBalanceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceLocBalance() Implements PosBeService.GetV_InvoiceLocBalanceWithDetails
        Return MyBase.Channel.GetV_InvoiceLocBalanceWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InvoiceLocBalances(ByVal dto() As PosCommon.dtoV_InvoiceLocBalance, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceLocBalance() Implements PosBeService.UpdateV_InvoiceLocBalances
        Return MyBase.Channel.UpdateV_InvoiceLocBalances(dto, ua)
    End Function
    
    ''' <summary>
    ''' The dtoV_UnappliedPymtAmounts element type links this read to the WithDetails and Update
    ''' members that follow it.
    ''' </summary>
    Public Function GetV_UnappliedPymtAmountss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymtAmounts() Implements PosBeService.GetV_UnappliedPymtAmountss
        Return MyBase.Channel.GetV_UnappliedPymtAmountss(dq, ua)
    End Function
    
    Public Function GetV_UnappliedPymtAmountsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymtAmounts() Implements PosBeService.GetV_UnappliedPymtAmountsWithDetails
        Return MyBase.Channel.GetV_UnappliedPymtAmountsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_UnappliedPymtAmountss(ByVal dto() As PosCommon.dtoV_UnappliedPymtAmounts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymtAmounts() Implements PosBeService.UpdateV_UnappliedPymtAmountss
        Return MyBase.Channel.UpdateV_UnappliedPymtAmountss(dto, ua)
    End Function
    
    ''' <summary>
    ''' The customer balance values come only from the service's reply; nothing on this side
    ''' recalculates or caches them, so each call fetches fresh data.
    ''' </summary>
    Public Function GetV_CustomerBalanceInfos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerBalanceInfo() Implements PosBeService.GetV_CustomerBalanceInfos
        Return MyBase.Channel.GetV_CustomerBalanceInfos(dq, ua)
    End Function
    
    Public Function GetV_CustomerBalanceInfoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerBalanceInfo() Implements PosBeService.GetV_CustomerBalanceInfoWithDetails
        Return MyBase.Channel.GetV_CustomerBalanceInfoWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_CustomerBalanceInfos(ByVal dto() As PosCommon.dtoV_CustomerBalanceInfo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerBalanceInfo() Implements PosBeService.UpdateV_CustomerBalanceInfos
        Return MyBase.Channel.UpdateV_CustomerBalanceInfos(dto, ua)
    End Function
    
    ''' <summary>
    ''' Both the list read and the detail read for StoreLiveTimer return arrays of
    ''' dtoStoreLiveTimer, even though the detail read takes only one key.
    ''' </summary>
    Public Function GetStoreLiveTimers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreLiveTimer() Implements PosBeService.GetStoreLiveTimers
        Return MyBase.Channel.GetStoreLiveTimers(dq, ua)
    End Function
    
    Public Function GetStoreLiveTimerWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreLiveTimer() Implements PosBeService.GetStoreLiveTimerWithDetails
        Return MyBase.Channel.GetStoreLiveTimerWithDetails(Id, ua)
    End Function
    
    Public Function UpdateStoreLiveTimers(ByVal dto() As PosCommon.dtoStoreLiveTimer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreLiveTimer() Implements PosBeService.UpdateStoreLiveTimers
        Return MyBase.Channel.UpdateStoreLiveTimers(dto, ua)
    End Function
    
    ''' <summary>
    ''' The three V_InventoryLite members follow the same pattern as the other sets: a DataQuery
    ''' read, an Integer-key read that returns an array, and an array update.
    ''' </summary>
    Public Function GetV_InventoryLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLite() Implements PosBeService.GetV_InventoryLites
        Return MyBase.Channel.GetV_InventoryLites(dq, ua)
    End Function
    
    Public Function GetV_InventoryLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLite() Implements PosBeService.GetV_InventoryLiteWithDetails
        Return MyBase.Channel.GetV_InventoryLiteWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InventoryLites(ByVal dto() As PosCommon.dtoV_InventoryLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLite() Implements PosBeService.UpdateV_InventoryLites
        Return MyBase.Channel.UpdateV_InventoryLites(dto, ua)
    End Function
    
    ''' <summary>
    ''' Calls on one client share its channel, and no local lock orders them. Concurrent callers are
    ''' therefore serialized or interleaved by the channel itself, not by this class.
    ''' </summary>
    Public Function GetV_ItemCaseCostLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemCaseCostLite() Implements PosBeService.GetV_ItemCaseCostLites
        Return MyBase.Channel.GetV_ItemCaseCostLites(dq, ua)
    End Function
    
    Public Function GetV_ItemCaseCostLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemCaseCostLite() Implements PosBeService.GetV_ItemCaseCostLiteWithDetails
        Return MyBase.Channel.GetV_ItemCaseCostLiteWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_ItemCaseCostLites(ByVal dto() As PosCommon.dtoV_ItemCaseCostLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemCaseCostLite() Implements PosBeService.UpdateV_ItemCaseCostLites
        Return MyBase.Channel.UpdateV_ItemCaseCostLites(dto, ua)
    End Function
    
    ''' <summary>
    ''' The result is typed as dtoV_SalesSummaryWithTaxAndCustGroup, so records read here can go
    ''' unchanged to UpdateV_SalesSummaryWithTaxAndCustGroups.
    ''' </summary>
    Public Function GetV_SalesSummaryWithTaxAndCustGroups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup() Implements PosBeService.GetV_SalesSummaryWithTaxAndCustGroups
        Return MyBase.Channel.GetV_SalesSummaryWithTaxAndCustGroups(dq, ua)
    End Function
    
    Public Function GetV_SalesSummaryWithTaxAndCustGroupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup() Implements PosBeService.GetV_SalesSummaryWithTaxAndCustGroupWithDetails
        Return MyBase.Channel.GetV_SalesSummaryWithTaxAndCustGroupWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_SalesSummaryWithTaxAndCustGroups(ByVal dto() As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup() Implements PosBeService.UpdateV_SalesSummaryWithTaxAndCustGroups
        Return MyBase.Channel.UpdateV_SalesSummaryWithTaxAndCustGroups(dto, ua)
    End Function
    
    ''' <summary>
    ''' A dq of Nothing is forwarded as is, because nothing here checks it. The reply the service
    ''' gives to an empty filter is what the caller receives.
    ''' </summary>
    Public Function GetV_PosJournalDetailLocators(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalDetailLocator() Implements PosBeService.GetV_PosJournalDetailLocators
        Return MyBase.Channel.GetV_PosJournalDetailLocators(dq, ua)
    End Function
    
    Public Function GetV_PosJournalDetailLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalDetailLocator() Implements PosBeService.GetV_PosJournalDetailLocatorWithDetails
        Return MyBase.Channel.GetV_PosJournalDetailLocatorWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_PosJournalDetailLocators(ByVal dto() As PosCommon.dtoV_PosJournalDetailLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalDetailLocator() Implements PosBeService.UpdateV_PosJournalDetailLocators
        Return MyBase.Channel.UpdateV_PosJournalDetailLocators(dto, ua)
    End Function
    
    ''' <summary>
    ''' The Get and WithDetails members for V_ScaleBatchDtl are here, while its Update appears
    ''' further down. Member order in the class has no effect on how Implements binds them.
    ''' </summary>
    Public Function GetV_ScaleBatchDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleBatchDtl() Implements PosBeService.GetV_ScaleBatchDtls
        Return MyBase.Channel.GetV_ScaleBatchDtls(dq, ua)
    End Function
    
    Public Function GetV_ScaleBatchDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleBatchDtl() Implements PosBeService.GetV_ScaleBatchDtlWithDetails
        Return MyBase.Channel.GetV_ScaleBatchDtlWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Pairs with the count below: both take a DataQuery, so the same filter can be sent to each,
    ''' though the two results come from separate requests.
    ''' </summary>
    Public Function GetV_POItemsWithLocationsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_POItemsWithLocationsReport() Implements PosBeService.GetV_POItemsWithLocationsReports
        Return MyBase.Channel.GetV_POItemsWithLocationsReports(dq, ua)
    End Function
    
    Public Function CountV_POItemsWithLocationsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CountV_POItemsWithLocationsReports
        Return MyBase.Channel.CountV_POItemsWithLocationsReports(dq, ua)
    End Function
    
    ''' <summary>
    ''' This detail read takes a String key and returns one dtoV_POItemsWithLocationsReport, not an
    ''' array. Under Option Strict an Integer such as 7 must be passed as CStr(7) or 7.ToString(),
    ''' because Integer to String is not an implicit conversion.
    ''' </summary>
    Public Function GetV_POItemsWithLocationsReportWithDetails(ByVal id As String, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_POItemsWithLocationsReport Implements PosBeService.GetV_POItemsWithLocationsReportWithDetails
        Return MyBase.Channel.GetV_POItemsWithLocationsReportWithDetails(id, ua)
    End Function
    
    ''' <summary>
    ''' The update for this report still works on arrays, so a single record obtained from the
    ''' String-key read has to be wrapped in an array before it is sent.
    ''' </summary>
    Public Function UpdateV_POItemsWithLocationsReports(ByVal dto() As PosCommon.dtoV_POItemsWithLocationsReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_POItemsWithLocationsReport() Implements PosBeService.UpdateV_POItemsWithLocationsReports
        Return MyBase.Channel.UpdateV_POItemsWithLocationsReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' Update for V_ScaleBatchDtl takes and returns the same dtoV_ScaleBatchDtl type as the two
    ''' reads above.
    ''' </summary>
    Public Function UpdateV_ScaleBatchDtls(ByVal dto() As PosCommon.dtoV_ScaleBatchDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleBatchDtl() Implements PosBeService.UpdateV_ScaleBatchDtls
        Return MyBase.Channel.UpdateV_ScaleBatchDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' Any exception from the service or the transport reaches the caller unchanged, because no
    ''' handler wraps the call. A report screen calling this method must catch those exceptions
    ''' itself.
    ''' </summary>
    Public Function GetV_SalesByCustomerInfoReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByCustomerInfoReport() Implements PosBeService.GetV_SalesByCustomerInfoReports
        Return MyBase.Channel.GetV_SalesByCustomerInfoReports(dq, ua)
    End Function
    
    Public Function GetV_SalesByCustomerInfoReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByCustomerInfoReport() Implements PosBeService.GetV_SalesByCustomerInfoReportWithDetails
        Return MyBase.Channel.GetV_SalesByCustomerInfoReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_SalesByCustomerInfoReports(ByVal dto() As PosCommon.dtoV_SalesByCustomerInfoReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByCustomerInfoReport() Implements PosBeService.UpdateV_SalesByCustomerInfoReports
        Return MyBase.Channel.UpdateV_SalesByCustomerInfoReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' The dtoV_UnappliedPymnt type is distinct from dtoV_UnappliedPayments and
    ''' dtoV_UnappliedPymtAmounts above. Arrays of one type cannot be passed to members of another
    ''' without conversion.
    ''' </summary>
    Public Function GetV_UnappliedPymnts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymnt() Implements PosBeService.GetV_UnappliedPymnts
        Return MyBase.Channel.GetV_UnappliedPymnts(dq, ua)
    End Function
    
    Public Function GetV_UnappliedPymntWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymnt() Implements PosBeService.GetV_UnappliedPymntWithDetails
        Return MyBase.Channel.GetV_UnappliedPymntWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_UnappliedPymnts(ByVal dto() As PosCommon.dtoV_UnappliedPymnt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymnt() Implements PosBeService.UpdateV_UnappliedPymnts
        Return MyBase.Channel.UpdateV_UnappliedPymnts(dto, ua)
    End Function
    
    ''' <summary>
    ''' Reads for V_AppliedPymts return arrays of dtoV_AppliedPymts, and the Update below accepts
    ''' the same element type.
    ''' </summary>
    Public Function GetV_AppliedPymtss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AppliedPymts() Implements PosBeService.GetV_AppliedPymtss
        Return MyBase.Channel.GetV_AppliedPymtss(dq, ua)
    End Function
    
    Public Function GetV_AppliedPymtsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AppliedPymts() Implements PosBeService.GetV_AppliedPymtsWithDetails
        Return MyBase.Channel.GetV_AppliedPymtsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_AppliedPymtss(ByVal dto() As PosCommon.dtoV_AppliedPymts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AppliedPymts() Implements PosBeService.UpdateV_AppliedPymtss
        Return MyBase.Channel.UpdateV_AppliedPymtss(dto, ua)
    End Function
    
    ''' <summary>
    ''' Each read for V_Unpaid_Charges is one request; nothing here caches a reply, so repeated
    ''' calls reach the service every time.
    ''' </summary>
    Public Function GetV_Unpaid_Chargess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Unpaid_Charges() Implements PosBeService.GetV_Unpaid_Chargess
        Return MyBase.Channel.GetV_Unpaid_Chargess(dq, ua)
    End Function
    
    Public Function GetV_Unpaid_ChargesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Unpaid_Charges() Implements PosBeService.GetV_Unpaid_ChargesWithDetails
        Return MyBase.Channel.GetV_Unpaid_ChargesWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_Unpaid_Chargess(ByVal dto() As PosCommon.dtoV_Unpaid_Charges, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Unpaid_Charges() Implements PosBeService.UpdateV_Unpaid_Chargess
        Return MyBase.Channel.UpdateV_Unpaid_Chargess(dto, ua)
    End Function
    
    ''' <summary>
    ''' Invoice_ID and UserID are sent as plain Integers alongside ua, and nothing here checks that
    ''' UserID matches the user described by ua. The Integer result is returned exactly as the
    ''' service produced it.
    ''' </summary>
    Public Function ResetFinanceCharge(ByVal Invoice_ID As Integer, ByVal UserID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.ResetFinanceCharge
        Return MyBase.Channel.ResetFinanceCharge(Invoice_ID, UserID, ua)
    End Function
    
    ''' <summary>
    ''' The deactivation data is only read here. Changes made to the returned objects stay local
    ''' until they are passed to UpdateV_Web_Item_Deactivates.
    ''' </summary>
    Public Function GetV_Web_Item_Deactivates(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Web_Item_Deactivate() Implements PosBeService.GetV_Web_Item_Deactivates
        Return MyBase.Channel.GetV_Web_Item_Deactivates(dq, ua)
    End Function
    
    Public Function GetV_Web_Item_DeactivateWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Web_Item_Deactivate() Implements PosBeService.GetV_Web_Item_DeactivateWithDetails
        Return MyBase.Channel.GetV_Web_Item_DeactivateWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_Web_Item_Deactivates(ByVal dto() As PosCommon.dtoV_Web_Item_Deactivate, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Web_Item_Deactivate() Implements PosBeService.UpdateV_Web_Item_Deactivates
        Return MyBase.Channel.UpdateV_Web_Item_Deactivates(dto, ua)
    End Function
    
    ''' <summary>
    ''' The DataQuery filter is applied by the service, not here, so the array returned already
    ''' reflects it.
    ''' </summary>
    Public Function GetV_InventoryLocatorWarehouses(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocatorWarehouse() Implements PosBeService.GetV_InventoryLocatorWarehouses
        Return MyBase.Channel.GetV_InventoryLocatorWarehouses(dq, ua)
    End Function
    
    Public Function GetV_InventoryLocatorWarehouseWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocatorWarehouse() Implements PosBeService.GetV_InventoryLocatorWarehouseWithDetails
        Return MyBase.Channel.GetV_InventoryLocatorWarehouseWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InventoryLocatorWarehouses(ByVal dto() As PosCommon.dtoV_InventoryLocatorWarehouse, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocatorWarehouse() Implements PosBeService.UpdateV_InventoryLocatorWarehouses
        Return MyBase.Channel.UpdateV_InventoryLocatorWarehouses(dto, ua)
    End Function
    
    ''' <summary>
    ''' The V_UserAutoAuth members send ua just as the others do, and this class keeps no record of
    ''' which user made the previous call.
    ''' </summary>
    Public Function GetV_UserAutoAuths(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserAutoAuth() Implements PosBeService.GetV_UserAutoAuths
        Return MyBase.Channel.GetV_UserAutoAuths(dq, ua)
    End Function
    
    Public Function GetV_UserAutoAuthWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserAutoAuth() Implements PosBeService.GetV_UserAutoAuthWithDetails
        Return MyBase.Channel.GetV_UserAutoAuthWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_UserAutoAuths(ByVal dto() As PosCommon.dtoV_UserAutoAuth, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserAutoAuth() Implements PosBeService.UpdateV_UserAutoAuths
        Return MyBase.Channel.UpdateV_UserAutoAuths(dto, ua)
    End Function
    
    ''' <summary>
    ''' Reads for POS_Ref_Pymt return dtoPOS_Ref_Pymt arrays, so the reply can be edited and passed
    ''' straight to UpdatePOS_Ref_Pymts.
    ''' </summary>
    Public Function GetPOS_Ref_Pymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPOS_Ref_Pymt() Implements PosBeService.GetPOS_Ref_Pymts
        Return MyBase.Channel.GetPOS_Ref_Pymts(dq, ua)
    End Function
    
    Public Function GetPOS_Ref_PymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPOS_Ref_Pymt() Implements PosBeService.GetPOS_Ref_PymtWithDetails
        Return MyBase.Channel.GetPOS_Ref_PymtWithDetails(Id, ua)
    End Function
    
    Public Function UpdatePOS_Ref_Pymts(ByVal dto() As PosCommon.dtoPOS_Ref_Pymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPOS_Ref_Pymt() Implements PosBeService.UpdatePOS_Ref_Pymts
        Return MyBase.Channel.UpdatePOS_Ref_Pymts(dto, ua)
    End Function
    
    ''' <summary>
    ''' The AccountingEntriesDtl set uses Integer keys for its detail read, so the Option Strict
    ''' rules for passing Long or String keys apply here as well.
    ''' </summary>
    Public Function GetAccountingEntriesDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntriesDtl() Implements PosBeService.GetAccountingEntriesDtls
        Return MyBase.Channel.GetAccountingEntriesDtls(dq, ua)
    End Function
    
    Public Function GetAccountingEntriesDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntriesDtl() Implements PosBeService.GetAccountingEntriesDtlWithDetails
        Return MyBase.Channel.GetAccountingEntriesDtlWithDetails(Id, ua)
    End Function
    
    Public Function UpdateAccountingEntriesDtls(ByVal dto() As PosCommon.dtoAccountingEntriesDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntriesDtl() Implements PosBeService.UpdateAccountingEntriesDtls
        Return MyBase.Channel.UpdateAccountingEntriesDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' Large report results arrive in a single reply, so the client binding's received-message
    ''' limit caps how many rows one DataQuery can return.
    ''' </summary>
    Public Function GetV_HQPriceComparisonReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQPriceComparisonReport() Implements PosBeService.GetV_HQPriceComparisonReports
        Return MyBase.Channel.GetV_HQPriceComparisonReports(dq, ua)
    End Function
    
    Public Function GetV_HQPriceComparisonReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQPriceComparisonReport() Implements PosBeService.GetV_HQPriceComparisonReportWithDetails
        Return MyBase.Channel.GetV_HQPriceComparisonReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_HQPriceComparisonReports(ByVal dto() As PosCommon.dtoV_HQPriceComparisonReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQPriceComparisonReport() Implements PosBeService.UpdateV_HQPriceComparisonReports
        Return MyBase.Channel.UpdateV_HQPriceComparisonReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' The three V_HQVendorCatalog members share dtoV_HQVendorCatalog, which keeps reads and
    ''' updates interchangeable.
    ''' </summary>
    Public Function GetV_HQVendorCatalogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQVendorCatalog() Implements PosBeService.GetV_HQVendorCatalogs
        Return MyBase.Channel.GetV_HQVendorCatalogs(dq, ua)
    End Function
    
    Public Function GetV_HQVendorCatalogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQVendorCatalog() Implements PosBeService.GetV_HQVendorCatalogWithDetails
        Return MyBase.Channel.GetV_HQVendorCatalogWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_HQVendorCatalogs(ByVal dto() As PosCommon.dtoV_HQVendorCatalog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQVendorCatalog() Implements PosBeService.UpdateV_HQVendorCatalogs
        Return MyBase.Channel.UpdateV_HQVendorCatalogs(dto, ua)
    End Function
    
    ''' <summary>
    ''' A read of email logs returns only the rows matching dq, while DeleteEmailLogs below takes no
    ''' filter at all.
    ''' </summary>
    Public Function GetEmailLogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoEmailLog() Implements PosBeService.GetEmailLogs
        Return MyBase.Channel.GetEmailLogs(dq, ua)
    End Function
    
    Public Function GetEmailLogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoEmailLog() Implements PosBeService.GetEmailLogWithDetails
        Return MyBase.Channel.GetEmailLogWithDetails(Id, ua)
    End Function
    
    Public Function UpdateEmailLogs(ByVal dto() As PosCommon.dtoEmailLog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoEmailLog() Implements PosBeService.UpdateEmailLogs
        Return MyBase.Channel.UpdateEmailLogs(dto, ua)
    End Function
    
    ''' <summary>
    ''' Only ua is sent, with no DataQuery or key, so the request carries nothing that narrows which
    ''' logs are affected, and the scope is decided by the service. Being a Sub, it returns nothing
    ''' to check, so a failure shows up only as an exception.
    ''' </summary>
    Public Sub DeleteEmailLogs(ByVal ua As PosCommon.UserAuth) Implements PosBeService.DeleteEmailLogs
        MyBase.Channel.DeleteEmailLogs(ua)
    End Sub
    
    ''' <summary>
    ''' The list read for RefLotSts takes a DataQuery and returns dtoRefLotSts records, the same
    ''' type the Update below accepts.
    ''' </summary>
    Public Function GetRefLotStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLotSts() Implements PosBeService.GetRefLotStss
        Return MyBase.Channel.GetRefLotStss(dq, ua)
    End Function
    
    Public Function GetRefLotStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLotSts() Implements PosBeService.GetRefLotStsWithDetails
        Return MyBase.Channel.GetRefLotStsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefLotStss(ByVal dto() As PosCommon.dtoRefLotSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLotSts() Implements PosBeService.UpdateRefLotStss
        Return MyBase.Channel.UpdateRefLotStss(dto, ua)
    End Function
    
    ''' <summary>
    ''' Sends one Date and receives a single String that is returned without parsing here. A Date
    ''' always carries a time of day, so passing Date.Today sends midnight of the current day.
    ''' </summary>
    Public Function GetObjectsModified(ByVal LastSyncDate As Date, ByVal ua As PosCommon.UserAuth) As String Implements PosBeService.GetObjectsModified
        Return MyBase.Channel.GetObjectsModified(LastSyncDate, ua)
    End Function
    
    ''' <summary>
    ''' The AccountingEntry set follows the common pattern: a DataQuery read, an Integer-key read
    ''' that returns an array, and an array update.
    ''' </summary>
    Public Function GetAccountingEntrys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntry() Implements PosBeService.GetAccountingEntrys
        Return MyBase.Channel.GetAccountingEntrys(dq, ua)
    End Function
    
    Public Function GetAccountingEntryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntry() Implements PosBeService.GetAccountingEntryWithDetails
        Return MyBase.Channel.GetAccountingEntryWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The returned dtoAccountingEntry array is the service's answer. The array passed in is not
    ''' refreshed from it.
    ''' </summary>
    Public Function UpdateAccountingEntrys(ByVal dto() As PosCommon.dtoAccountingEntry, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntry() Implements PosBeService.UpdateAccountingEntrys
        Return MyBase.Channel.UpdateAccountingEntrys(dto, ua)
    End Function
    
    ''' <summary>
    ''' Takes and returns dtoV_SalesTaxBreakdownReport arrays. Like every Update here, it sends the
    ''' whole array in one message, so the size limits described above apply to it.
    ''' </summary>
    Public Function UpdateV_SalesTaxBreakdownReports(ByVal dto() As PosCommon.dtoV_SalesTaxBreakdownReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxBreakdownReport() Implements PosBeService.UpdateV_SalesTaxBreakdownReports
        Return MyBase.Channel.UpdateV_SalesTaxBreakdownReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' Reads item discount report rows that match dq and returns them as a dtoV_ItemDiscountReport
    ''' array. Failures propagate unchanged, as they do for every other member.
    ''' </summary>
    Public Function GetV_ItemDiscountReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemDiscountReport() Implements PosBeService.GetV_ItemDiscountReports
        Return MyBase.Channel.GetV_ItemDiscountReports(dq, ua)
    End Function
    
End Class
