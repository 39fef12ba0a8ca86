Imports GalriVik
Imports GalriVik.BizException
Imports PosCommon
Imports PosCommon.dtoTools
Imports System.ServiceModel
Imports System.Security.Cryptography
Partial Public Class PosBeServiceClient
    Inherits System.ServiceModel.ClientBase(Of PosBeService)
    Implements PosBeService

    ''' <summary>
    ''' Every member of this proxy forwards straight to the service channel inherited from
    ''' ClientBase, with no caching, retries or local checks. Each call is one round trip, and all
    ''' validation happens on the service side. The UserAuth is passed on each call rather than kept
    ''' by the proxy, so callers must supply current credentials every time.
    ''' </summary>
    Public Function GetV_AuditVoidedSalesReports(dq As DataQuery, ua As UserAuth) As dtoV_AuditVoidedSalesReport() Implements PosBeService.GetV_AuditVoidedSalesReports
        ' Faults and communication errors are not caught here and reach the caller as thrown.
        ' After a communication failure the channel can be left Faulted, and later calls on the
        ' same instance then fail too, so the client has to be aborted and created again. On first
        ' use Channel opens the connection if it was not opened explicitly, so the first call also
        ' pays the connection setup cost.
        Return MyBase.Channel.GetV_AuditVoidedSalesReports(dq, ua)
    End Function
    ''' <summary>
    ''' Takes a single Id but returns an array, so callers should check the length before indexing
    ''' rather than assume exactly one element. Every WithDetails method in this class has this
    ''' shape.
    ''' </summary>
    Public Function GetV_AuditVoidedSalesReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_AuditVoidedSalesReport() Implements PosBeService.GetV_AuditVoidedSalesReportWithDetails
        ' Id is not checked before sending, so zero, negative or unknown values all reach the
        ' service unchanged. Whatever array comes back, empty or not, is passed to the caller as
        ' received.
        Return MyBase.Channel.GetV_AuditVoidedSalesReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Update calls send serialized copies of the dto array, so anything the service changes, such
    ''' as new keys or recalculated fields, shows up only in the returned array and never in the
    ''' objects passed in. Callers who keep using their own array after saving will hold stale
    ''' values. This holds for every Update method in this class.
    ''' </summary>
    Public Function UpdateV_AuditVoidedSalesReports(dto() As dtoV_AuditVoidedSalesReport, ua As UserAuth) As dtoV_AuditVoidedSalesReport() Implements PosBeService.UpdateV_AuditVoidedSalesReports
        ' A Nothing or empty dto array is sent as is. The service decides what happens with it and
        ' what comes back, and no local check stops the call first.
        Return MyBase.Channel.UpdateV_AuditVoidedSalesReports(dto, ua)
    End Function

    ''' <summary>
    ''' The DataQuery alone decides which rows come back. This method neither pages nor trims the
    ''' result, so a broad query returns every match in one reply, bound by the binding's
    ''' received-message size limit.
    ''' </summary>
    Public Function GetV_GiftCardActivityReports(dq As DataQuery, ua As UserAuth) As dtoV_GiftCardActivityReport() Implements PosBeService.GetV_GiftCardActivityReports
        Return MyBase.Channel.GetV_GiftCardActivityReports(dq, ua)
    End Function
    ''' <summary>
    ''' The return type is fixed to dtoV_GiftCardActivityReport arrays by the interface, so the
    ''' compiler rejects a call site that expects another report's dto.
    ''' </summary>
    Public Function GetV_GiftCardActivityReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_GiftCardActivityReport() Implements PosBeService.GetV_GiftCardActivityReportWithDetails
        Return MyBase.Channel.GetV_GiftCardActivityReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' ua is sent with this update exactly as given. If the service rejects it, the rejection
    ''' arrives as an exception thrown from this call, not as an empty or partial array.
    ''' </summary>
    Public Function UpdateV_GiftCardActivityReports(dto() As dtoV_GiftCardActivityReport, ua As UserAuth) As dtoV_GiftCardActivityReport() Implements PosBeService.UpdateV_GiftCardActivityReports
        Return MyBase.Channel.UpdateV_GiftCardActivityReports(dto, ua)
    End Function

    ''' <summary>
    ''' dq is only read while the request is serialized, so the same DataQuery object can be reused
    ''' afterwards, for example to rerun a query after an update.
    ''' </summary>
    Public Function GetV_SecurityLogs(dq As DataQuery, ua As UserAuth) As dtoV_SecurityLog() Implements PosBeService.GetV_SecurityLogs
        Return MyBase.Channel.GetV_SecurityLogs(dq, ua)
    End Function
    ''' <summary>
    ''' This read and the DataQuery read return the same dtoV_SecurityLog array type, so code that
    ''' handles one result can take the other without conversion.
    ''' </summary>
    Public Function GetV_SecurityLogWithDetails(Id As Integer, ua As UserAuth) As dtoV_SecurityLog() Implements PosBeService.GetV_SecurityLogWithDetails
        Return MyBase.Channel.GetV_SecurityLogWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The whole dto array travels in one request message. Splitting a large batch into several
    ''' calls gives several independent round trips, and a failure in one does not undo the others.
    ''' </summary>
    Public Function UpdateV_SecurityLogs(dto() As dtoV_SecurityLog, ua As UserAuth) As dtoV_SecurityLog() Implements PosBeService.UpdateV_SecurityLogs
        Return MyBase.Channel.UpdateV_SecurityLogs(dto, ua)
    End Function

    ''' <summary>
    ''' A long-running report read is limited by the binding's send timeout. Once the timeout
    ''' passes, this call throws a TimeoutException rather than returning a partial array.
    ''' </summary>
    Public Function GetV_GiftCardBalancesReports(dq As DataQuery, ua As UserAuth) As dtoV_GiftCardBalancesReport() Implements PosBeService.GetV_GiftCardBalancesReports
        Return MyBase.Channel.GetV_GiftCardBalancesReports(dq, ua)
    End Function
    ''' <summary>
    ''' Nothing is cached between calls, so two calls with the same Id make two round trips and can
    ''' return different data if the record changed in between.
    ''' </summary>
    Public Function GetV_GiftCardBalancesReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_GiftCardBalancesReport() Implements PosBeService.GetV_GiftCardBalancesReportWithDetails
        Return MyBase.Channel.GetV_GiftCardBalancesReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The returned array is the service's reply, not the caller's input. Code that keeps the sent
    ''' array after saving and the code that keeps the reply can drift apart.
    ''' </summary>
    Public Function UpdateV_GiftCardBalancesReports(dto() As dtoV_GiftCardBalancesReport, ua As UserAuth) As dtoV_GiftCardBalancesReport() Implements PosBeService.UpdateV_GiftCardBalancesReports
        Return MyBase.Channel.UpdateV_GiftCardBalancesReports(dto, ua)
    End Function

    ''' <summary>
    ''' A null array in the reply deserializes to Nothing and is returned as Nothing. Callers that
    ''' loop over the result should allow for that as well as for an empty array.
    ''' </summary>
    Public Function GetV_MfgOrderReports(dq As DataQuery, ua As UserAuth) As dtoV_MfgOrderReport() Implements PosBeService.GetV_MfgOrderReports
        Return MyBase.Channel.GetV_MfgOrderReports(dq, ua)
    End Function
    ''' <summary>
    ''' Id is Integer, so record keys outside the 32-bit signed range cannot be requested through
    ''' this method.
    ''' </summary>
    Public Function GetV_MfgOrderReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_MfgOrderReport() Implements PosBeService.GetV_MfgOrderReportWithDetails
        Return MyBase.Channel.GetV_MfgOrderReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Only this one dto type is accepted. Saving related records of different types takes separate
    ''' calls, and this class groups none of them.
    ''' </summary>
    Public Function UpdateV_MfgOrderReports(dto() As dtoV_MfgOrderReport, ua As UserAuth) As dtoV_MfgOrderReport() Implements PosBeService.UpdateV_MfgOrderReports
        Return MyBase.Channel.UpdateV_MfgOrderReports(dto, ua)
    End Function

    ''' <summary>
    ''' MyBase binds each call to ClientBase's own Channel property, so a member named Channel
    ''' declared in this class would not redirect these calls.
    ''' </summary>
    Public Function GetV_PromoSalesByItemReports(dq As DataQuery, ua As UserAuth) As dtoV_PromoSalesByItemReport() Implements PosBeService.GetV_PromoSalesByItemReports
        Return MyBase.Channel.GetV_PromoSalesByItemReports(dq, ua)
    End Function
    ''' <summary>
    ''' A single Id is sent, but the reply may hold any number of elements, including none. The
    ''' caller decides how to treat zero or several.
    ''' </summary>
    Public Function GetV_PromoSalesByItemReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_PromoSalesByItemReport() Implements PosBeService.GetV_PromoSalesByItemReportWithDetails
        Return MyBase.Channel.GetV_PromoSalesByItemReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The dto array parameter is passed by value as a reference. The proxy neither resizes it nor
    ''' replaces its elements, and the caller's array object stays as it was.
    ''' </summary>
    Public Function UpdateV_PromoSalesByItemReports(dto() As dtoV_PromoSalesByItemReport, ua As UserAuth) As dtoV_PromoSalesByItemReport() Implements PosBeService.UpdateV_PromoSalesByItemReports
        Return MyBase.Channel.UpdateV_PromoSalesByItemReports(dto, ua)
    End Function

    ''' <summary>
    ''' ClientBase implements IDisposable, and Dispose calls Close. On a channel left Faulted by an
    ''' earlier failure, Close throws, so a Using block around this proxy can raise a second
    ''' exception that hides the first.
    ''' </summary>
    Public Function GetV_ScannedLotReports(dq As DataQuery, ua As UserAuth) As dtoV_ScannedLotReport() Implements PosBeService.GetV_ScannedLotReports
        Return MyBase.Channel.GetV_ScannedLotReports(dq, ua)
    End Function
    ''' <summary>
    ''' The method name and the interface member name match here, but the binding comes from the
    ''' Implements clause. Renaming the method alone keeps the service contract as it is.
    ''' </summary>
    Public Function GetV_ScannedLotReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_ScannedLotReport() Implements PosBeService.GetV_ScannedLotReportWithDetails
        Return MyBase.Channel.GetV_ScannedLotReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Any exception from the channel passes straight through unchanged. Whether some rows were
    ''' saved before a failure cannot be told from this method.
    ''' </summary>
    Public Function UpdateV_ScannedLotReports(dto() As dtoV_ScannedLotReport, ua As UserAuth) As dtoV_ScannedLotReport() Implements PosBeService.UpdateV_ScannedLotReports
        Return MyBase.Channel.UpdateV_ScannedLotReports(dto, ua)
    End Function

    ''' <summary>
    ''' The class both inherits ClientBase(Of PosBeService) and implements PosBeService. An instance
    ''' can therefore be handed to code that knows only the interface, and that code makes these
    ''' same round trips.
    ''' </summary>
    Public Function GetV_VendorInvoiceReports(dq As DataQuery, ua As UserAuth) As dtoV_VendorInvoiceReport() Implements PosBeService.GetV_VendorInvoiceReports
        Return MyBase.Channel.GetV_VendorInvoiceReports(dq, ua)
    End Function
    ''' <summary>
    ''' Each WithDetails read is a round trip of its own. Looking up many records this way costs one
    ''' call per Id, whereas the DataQuery read can fetch them in one reply.
    ''' </summary>
    Public Function GetV_VendorInvoiceReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_VendorInvoiceReport() Implements PosBeService.GetV_VendorInvoiceReportWithDetails
        Return MyBase.Channel.GetV_VendorInvoiceReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' ua is not stored between calls. A proxy shared by several users can serve each of them, as
    ''' long as every call passes that user's own UserAuth.
    ''' </summary>
    Public Function UpdateV_VendorInvoiceReports(dto() As dtoV_VendorInvoiceReport, ua As UserAuth) As dtoV_VendorInvoiceReport() Implements PosBeService.UpdateV_VendorInvoiceReports
        Return MyBase.Channel.UpdateV_VendorInvoiceReports(dto, ua)
    End Function

    ''' <summary>
    ''' The report rows are returned as an array, fixed in size. Callers that need to add or remove
    ''' rows before an update must build a new array.
    ''' </summary>
    Public Function GetV_DeadStockReports(dq As DataQuery, ua As UserAuth) As dtoV_DeadStockReport() Implements PosBeService.GetV_DeadStockReports
        Return MyBase.Channel.GetV_DeadStockReports(dq, ua)
    End Function
    ''' <summary>
    ''' An unknown Id is the service's to report. This method returns what the reply holds and does
    ''' not convert an empty result into an exception.
    ''' </summary>
    Public Function GetV_DeadStockReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_DeadStockReport() Implements PosBeService.GetV_DeadStockReportWithDetails
        Return MyBase.Channel.GetV_DeadStockReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The service alone decides which fields it accepts or changes. Anything that differs from the
    ''' sent values shows up only in the returned array.
    ''' </summary>
    Public Function UpdateV_DeadStockReports(dto() As dtoV_DeadStockReport, ua As UserAuth) As dtoV_DeadStockReport() Implements PosBeService.UpdateV_DeadStockReports
        Return MyBase.Channel.UpdateV_DeadStockReports(dto, ua)
    End Function

    ''' <summary>
    ''' The interface member named in the Implements clause is what ties this method to the
    ''' contract. If that interface member is renamed, this clause must change with it or the class
    ''' no longer compiles.
    ''' </summary>
    Public Function GetV_CurrentSpecialPricesReports(dq As DataQuery, ua As UserAuth) As dtoV_CurrentSpecialPricesReport() Implements PosBeService.GetV_CurrentSpecialPricesReports
        Return MyBase.Channel.GetV_CurrentSpecialPricesReports(dq, ua)
    End Function
    ''' <summary>
    ''' The Id read returns the same dto type that Update accepts, so a fetched array can be edited
    ''' and passed straight back to the matching Update call.
    ''' </summary>
    Public Function GetV_CurrentSpecialPricesReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_CurrentSpecialPricesReport() Implements PosBeService.GetV_CurrentSpecialPricesReportWithDetails
        Return MyBase.Channel.GetV_CurrentSpecialPricesReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The array is sent as one message, so its size counts against the binding's message limits in
    ''' both directions, since the saved array comes back in the reply.
    ''' </summary>
    Public Function UpdateV_CurrentSpecialPricesReports(dto() As dtoV_CurrentSpecialPricesReport, ua As UserAuth) As dtoV_CurrentSpecialPricesReport() Implements PosBeService.UpdateV_CurrentSpecialPricesReports
        Return MyBase.Channel.UpdateV_CurrentSpecialPricesReports(dto, ua)
    End Function

    ''' <summary>
    ''' Each list read is independent. Two reads with different DataQuery values are not taken at
    ''' the same moment, so their rows can disagree if data changes between them.
    ''' </summary>
    Public Function GetV_InventoryReceiptReports(dq As DataQuery, ua As UserAuth) As dtoV_InventoryReceiptReport() Implements PosBeService.GetV_InventoryReceiptReports
        Return MyBase.Channel.GetV_InventoryReceiptReports(dq, ua)
    End Function
    ''' <summary>
    ''' The reply is deserialized into new dto objects on each call. Earlier results held by the
    ''' caller are not touched.
    ''' </summary>
    Public Function GetV_InventoryReceiptReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_InventoryReceiptReport() Implements PosBeService.GetV_InventoryReceiptReportWithDetails
        Return MyBase.Channel.GetV_InventoryReceiptReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The saved array is returned. Replacing local references with it keeps any values set by the
    ''' service.
    ''' </summary>
    Public Function UpdateV_InventoryReceiptReports(dto() As dtoV_InventoryReceiptReport, ua As UserAuth) As dtoV_InventoryReceiptReport() Implements PosBeService.UpdateV_InventoryReceiptReports
        Return MyBase.Channel.UpdateV_InventoryReceiptReports(dto, ua)
    End Function

    ''' <summary>
    ''' A DataQuery of Nothing is sent as Nothing. What the service returns for it is decided there.
    ''' </summary>
    Public Function GetV_InventoryAdjustDtlReports(dq As DataQuery, ua As UserAuth) As dtoV_InventoryAdjustDtlReport() Implements PosBeService.GetV_InventoryAdjustDtlReports
        Return MyBase.Channel.GetV_InventoryAdjustDtlReports(dq, ua)
    End Function
    ''' <summary>
    ''' Id travels as a plain Integer, so passing the key of another record type compiles and simply
    ''' asks the service for that number.
    ''' </summary>
    Public Function GetV_InventoryAdjustDtlReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_InventoryAdjustDtlReport() Implements PosBeService.GetV_InventoryAdjustDtlReportWithDetails
        Return MyBase.Channel.GetV_InventoryAdjustDtlReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Updates for this type go through the same single-call path as the reads. There is no
    ''' separate insert or delete method in this class for dtoV_InventoryAdjustDtlReport.
    ''' </summary>
    Public Function UpdateV_InventoryAdjustDtlReports(dto() As dtoV_InventoryAdjustDtlReport, ua As UserAuth) As dtoV_InventoryAdjustDtlReport() Implements PosBeService.UpdateV_InventoryAdjustDtlReports
        Return MyBase.Channel.UpdateV_InventoryAdjustDtlReports(dto, ua)
    End Function

    ''' <summary>
    ''' dtoV_InventoryAdjustByAccountSetReport has only the two read calls in this class and no
    ''' Update, so this type cannot be saved through this proxy.
    ''' </summary>
    Public Function GetV_InventoryAdjustByAccountSetReports(dq As DataQuery, ua As UserAuth) As dtoV_InventoryAdjustByAccountSetReport() Implements PosBeService.GetV_InventoryAdjustByAccountSetReports
        Return MyBase.Channel.GetV_InventoryAdjustByAccountSetReports(dq, ua)
    End Function
    ''' <summary>
    ''' Both reads of this type return the same array type, so results from either can go to the
    ''' same display or export code.
    ''' </summary>
    Public Function GetV_InventoryAdjustByAccountSetReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_InventoryAdjustByAccountSetReport() Implements PosBeService.GetV_InventoryAdjustByAccountSetReportWithDetails
        Return MyBase.Channel.GetV_InventoryAdjustByAccountSetReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' dtoV_ItemLastCountLite is a type of its own. Its arrays are not interchangeable with any
    ''' other dto array here, and the compiler rejects a mix-up at the call site.
    ''' </summary>
    Public Function GetV_ItemLastCountLites(dq As DataQuery, ua As UserAuth) As dtoV_ItemLastCountLite() Implements PosBeService.GetV_ItemLastCountLites
        Return MyBase.Channel.GetV_ItemLastCountLites(dq, ua)
    End Function
    ''' <summary>
    ''' Same Integer Id shape as the other WithDetails reads. A key from another dto type compiles
    ''' here too, so the caller must pass the matching Id.
    ''' </summary>
    Public Function GetV_ItemLastCountLiteWithDetails(Id As Integer, ua As UserAuth) As dtoV_ItemLastCountLite() Implements PosBeService.GetV_ItemLastCountLiteWithDetails
        Return MyBase.Channel.GetV_ItemLastCountLiteWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The returned array is the service's view after saving. Keep it instead of the sent one if
    ''' later code reads fields the service may have set.
    ''' </summary>
    Public Function UpdateV_ItemLastCountLites(dto() As dtoV_ItemLastCountLite, ua As UserAuth) As dtoV_ItemLastCountLite() Implements PosBeService.UpdateV_ItemLastCountLites
        Return MyBase.Channel.UpdateV_ItemLastCountLites(dto, ua)
    End Function

    ''' <summary>
    ''' Statement rows can be numerous. A narrow DataQuery keeps the reply within the binding's
    ''' received-message size limit, which otherwise turns the call into a communication error.
    ''' </summary>
    Public Function GetV_SaleDtlAccountStatementReports(dq As DataQuery, ua As UserAuth) As dtoV_SaleDtlAccountStatementReport() Implements PosBeService.GetV_SaleDtlAccountStatementReports
        Return MyBase.Channel.GetV_SaleDtlAccountStatementReports(dq, ua)
    End Function
    ''' <summary>
    ''' Nothing here combines this result with other reads. Totals across rows are left to the
    ''' caller or the service.
    ''' </summary>
    Public Function GetV_SaleDtlAccountStatementReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_SaleDtlAccountStatementReport() Implements PosBeService.GetV_SaleDtlAccountStatementReportWithDetails
        Return MyBase.Channel.GetV_SaleDtlAccountStatementReportWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The array goes out in the order the caller built it. Any ordering the service applies
    ''' appears only in the returned array.
    ''' </summary>
    Public Function UpdateV_SaleDtlAccountStatementReports(dto() As dtoV_SaleDtlAccountStatementReport, ua As UserAuth) As dtoV_SaleDtlAccountStatementReport() Implements PosBeService.UpdateV_SaleDtlAccountStatementReports
        Return MyBase.Channel.UpdateV_SaleDtlAccountStatementReports(dto, ua)
    End Function

    ''' <summary>
    ''' Detail rows here and the headers read by GetSubMenuHeaders come from separate calls. Nothing
    ''' keeps them consistent between those round trips.
    ''' </summary>
    Public Function GetV_SubMenuDtls(dq As DataQuery, ua As UserAuth) As dtoV_SubMenuDtl() Implements PosBeService.GetV_SubMenuDtls
        Return MyBase.Channel.GetV_SubMenuDtls(dq, ua)
    End Function
    ''' <summary>
    ''' The reply type is an array even for one Id. An empty reply is returned as is and is not
    ''' turned into an exception.
    ''' </summary>
    Public Function GetV_SubMenuDtlWithDetails(Id As Integer, ua As UserAuth) As dtoV_SubMenuDtl() Implements PosBeService.GetV_SubMenuDtlWithDetails
        Return MyBase.Channel.GetV_SubMenuDtlWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Detail rows and headers are saved by separate Update calls. If the second one fails, the
    ''' first has already been sent and is not rolled back by this class.
    ''' </summary>
    Public Function UpdateV_SubMenuDtls(dto() As dtoV_SubMenuDtl, ua As UserAuth) As dtoV_SubMenuDtl() Implements PosBeService.UpdateV_SubMenuDtls
        Return MyBase.Channel.UpdateV_SubMenuDtls(dto, ua)
    End Function
    ''' <summary>
    ''' Headers use dtoSubMenuHeader, with no V_ prefix. It is a different type from
    ''' dtoV_SubMenuDtl, so the two Update calls cannot be swapped by mistake.
    ''' </summary>
    Public Function GetSubMenuHeaders(dq As DataQuery, ua As UserAuth) As dtoSubMenuHeader() Implements PosBeService.GetSubMenuHeaders
        Return MyBase.Channel.GetSubMenuHeaders(dq, ua)
    End Function
    ''' <summary>
    ''' Header and detail reads are separate round trips, so fetching a header and its rows takes at
    ''' least two calls.
    ''' </summary>
    Public Function GetSubMenuHeaderWithDetails(Id As Integer, ua As UserAuth) As dtoSubMenuHeader() Implements PosBeService.GetSubMenuHeaderWithDetails
        Return MyBase.Channel.GetSubMenuHeaderWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The header array is sent whole. Any keys the service assigns are visible only in the
    ''' returned array, which detail rows built afterwards should take their values from.
    ''' </summary>
    Public Function UpdateSubMenuHeaders(dto() As dtoSubMenuHeader, ua As UserAuth) As dtoSubMenuHeader() Implements PosBeService.UpdateSubMenuHeaders
        Return MyBase.Channel.UpdateSubMenuHeaders(dto, ua)
    End Function

    ''' <summary>
    ''' The returned balances are a snapshot held by the caller. This proxy never refreshes them, so
    ''' only another call shows newer values.
    ''' </summary>
    Public Function GetV_CustomerPymtBalances(dq As DataQuery, ua As UserAuth) As dtoV_CustomerPymtBalance() Implements PosBeService.GetV_CustomerPymtBalances
        Return MyBase.Channel.GetV_CustomerPymtBalances(dq, ua)
    End Function
    ''' <summary>
    ''' Calling twice makes two round trips. No result is remembered between them.
    ''' </summary>
    Public Function GetV_CustomerPymtBalanceWithDetails(Id As Integer, ua As UserAuth) As dtoV_CustomerPymtBalance() Implements PosBeService.GetV_CustomerPymtBalanceWithDetails
        Return MyBase.Channel.GetV_CustomerPymtBalanceWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Balance rows are sent as the caller set them. Any recalculation is done by the service, and
    ''' its result appears only in the returned array.
    ''' </summary>
    Public Function UpdateV_CustomerPymtBalances(dto() As dtoV_CustomerPymtBalance, ua As UserAuth) As dtoV_CustomerPymtBalance() Implements PosBeService.UpdateV_CustomerPymtBalances
        Return MyBase.Channel.UpdateV_CustomerPymtBalances(dto, ua)
    End Function
    ''' <summary>
    ''' The DataQuery is sent unchanged. An empty filter returns whatever the service yields for it,
    ''' in one reply.
    ''' </summary>
    Public Function GetV_AccountingBatchInvoices(dq As DataQuery, ua As UserAuth) As dtoV_AccountingBatchInvoice() Implements PosBeService.GetV_AccountingBatchInvoices
        Return MyBase.Channel.GetV_AccountingBatchInvoices(dq, ua)
    End Function
    ''' <summary>
    ''' The Id read returns the type that UpdateV_AccountingBatchInvoices accepts, so a fetch, edit
    ''' and save cycle needs no conversion.
    ''' </summary>
    Public Function GetV_AccountingBatchInvoiceWithDetails(Id As Integer, ua As UserAuth) As dtoV_AccountingBatchInvoice() Implements PosBeService.GetV_AccountingBatchInvoiceWithDetails
        Return MyBase.Channel.GetV_AccountingBatchInvoiceWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' One call per array. Several batches can be saved together only by putting them in the same
    ''' array.
    ''' </summary>
    Public Function UpdateV_AccountingBatchInvoices(dto() As dtoV_AccountingBatchInvoice, ua As UserAuth) As dtoV_AccountingBatchInvoice() Implements PosBeService.UpdateV_AccountingBatchInvoices
        Return MyBase.Channel.UpdateV_AccountingBatchInvoices(dto, ua)
    End Function

    ''' <summary>
    ''' Exceptions from the channel are not wrapped, so callers see the WCF fault or communication
    ''' exception type directly.
    ''' </summary>
    Public Function GetV_TransferAdminDtls(dq As DataQuery, ua As UserAuth) As dtoV_TransferAdminDtl() Implements PosBeService.GetV_TransferAdminDtls
        Return MyBase.Channel.GetV_TransferAdminDtls(dq, ua)
    End Function
    ''' <summary>
    ''' Nothing is cached, so a freshly saved record read back by Id reflects what the service
    ''' stored at the time of this read.
    ''' </summary>
    Public Function GetV_TransferAdminDtlWithDetails(Id As Integer, ua As UserAuth) As dtoV_TransferAdminDtl() Implements PosBeService.GetV_TransferAdminDtlWithDetails
        Return MyBase.Channel.GetV_TransferAdminDtlWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The dto array is sent by serialization. Changes made to it after this call returns are not
    ''' sent anywhere.
    ''' </summary>
    Public Function UpdateV_TransferAdminDtls(dto() As dtoV_TransferAdminDtl, ua As UserAuth) As dtoV_TransferAdminDtl() Implements PosBeService.UpdateV_TransferAdminDtls
        Return MyBase.Channel.UpdateV_TransferAdminDtls(dto, ua)
    End Function

    ''' <summary>
    ''' A mass-change query may match many rows, and all of them come back in one reply within the
    ''' binding's message size limit.
    ''' </summary>
    Public Function GetV_MinMaxMassChanges(dq As DataQuery, ua As UserAuth) As dtoV_MinMaxMassChange() Implements PosBeService.GetV_MinMaxMassChanges
        Return MyBase.Channel.GetV_MinMaxMassChanges(dq, ua)
    End Function
    ''' <summary>
    ''' Id and ua are the only inputs; no DataQuery filter applies to this read.
    ''' </summary>
    Public Function GetV_MinMaxMassChangeWithDetails(Id As Integer, ua As UserAuth) As dtoV_MinMaxMassChange() Implements PosBeService.GetV_MinMaxMassChangeWithDetails
        Return MyBase.Channel.GetV_MinMaxMassChangeWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' All rows in the array go in one request. A large mass change is one message, and a failure
    ''' is reported once for the whole call.
    ''' </summary>
    Public Function UpdateV_MinMaxMassChanges(dto() As dtoV_MinMaxMassChange, ua As UserAuth) As dtoV_MinMaxMassChange() Implements PosBeService.UpdateV_MinMaxMassChanges
        Return MyBase.Channel.UpdateV_MinMaxMassChanges(dto, ua)
    End Function

    ''' <summary>
    ''' Activity reads can be large. The DataQuery is the only way to narrow them, since this proxy
    ''' adds no paging.
    ''' </summary>
    Public Function GetV_ItemInventoryActivitys(dq As DataQuery, ua As UserAuth) As dtoV_ItemInventoryActivity() Implements PosBeService.GetV_ItemInventoryActivitys
        Return MyBase.Channel.GetV_ItemInventoryActivitys(dq, ua)
    End Function
    ''' <summary>
    ''' Same Integer Id shape as the other reads. A key from another type compiles here too.
    ''' </summary>
    Public Function GetV_ItemInventoryActivityWithDetails(Id As Integer, ua As UserAuth) As dtoV_ItemInventoryActivity() Implements PosBeService.GetV_ItemInventoryActivityWithDetails
        Return MyBase.Channel.GetV_ItemInventoryActivityWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The returned array replaces nothing on the caller's side automatically. The caller must take
    ''' it to see the saved state.
    ''' </summary>
    Public Function UpdateV_ItemInventoryActivitys(dto() As dtoV_ItemInventoryActivity, ua As UserAuth) As dtoV_ItemInventoryActivity() Implements PosBeService.UpdateV_ItemInventoryActivitys
        Return MyBase.Channel.UpdateV_ItemInventoryActivitys(dto, ua)
    End Function

    ''' <summary>
    ''' The DataQuery object is not changed by the call, so it can be adjusted and passed again to
    ''' page through results manually.
    ''' </summary>
    Public Function GetV_InventoryTransferActivitys(dq As DataQuery, ua As UserAuth) As dtoV_InventoryTransferActivity() Implements PosBeService.GetV_InventoryTransferActivitys
        Return MyBase.Channel.GetV_InventoryTransferActivitys(dq, ua)
    End Function
    ''' <summary>
    ''' An empty reply is returned as an empty array or Nothing, exactly as received.
    ''' </summary>
    Public Function GetV_InventoryTransferActivityWithDetails(Id As Integer, ua As UserAuth) As dtoV_InventoryTransferActivity() Implements PosBeService.GetV_InventoryTransferActivityWithDetails
        Return MyBase.Channel.GetV_InventoryTransferActivityWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Transfer activity rows are saved in one call per array, with no grouping with other types'
    ''' updates.
    ''' </summary>
    Public Function UpdateV_InventoryTransferActivitys(dto() As dtoV_InventoryTransferActivity, ua As UserAuth) As dtoV_InventoryTransferActivity() Implements PosBeService.UpdateV_InventoryTransferActivitys
        Return MyBase.Channel.UpdateV_InventoryTransferActivitys(dto, ua)
    End Function
    ''' <summary>
    ''' startDate is serialized together with its DateTimeKind, so a Local value carries the
    ''' caller's UTC offset. A service running in another time zone may read it as a different clock
    ''' time and therefore a different day.
    ''' </summary>
    Public Function GetInventoryInWarehouseByDate(itemId As Integer, WarehouseId As Integer, startDate As Date, ua As UserAuth) As Decimal Implements PosBeService.GetInventoryInWarehouseByDate
        ' For example, a Local startDate at midnight in a UTC+2 zone becomes 22:00 UTC on the
        ' previous day if the service converts it to UTC.
        Return MyBase.Channel.GetInventoryInWarehouseByDate(itemId, WarehouseId, startDate, ua)
    End Function
    ''' <summary>
    ''' Has the same signature as GetInventoryInWarehouseByDate, so the compiler will not catch one
    ''' being called in place of the other.
    ''' </summary>
    Public Function GetInventoryInWarehouseByDateAtDayStart(itemId As Integer, WarehouseId As Integer, startDate As Date, ua As UserAuth) As Decimal Implements PosBeService.GetInventoryInWarehouseByDateAtDayStart
        ' startDate is sent with its time part intact. This proxy does not truncate it to
        ' midnight, so any adjustment to the start of the day is the service's.
        Return MyBase.Channel.GetInventoryInWarehouseByDateAtDayStart(itemId, WarehouseId, startDate, ua)
    End Function
    ''' <summary>
    ''' The quantity comes back as Decimal and keeps any fractional part. Converting it to Integer
    ''' on the caller side would round away the fraction.
    ''' </summary>
    Public Function GetInventory(itemId As Integer, LocationId As Integer, ua As UserAuth) As Decimal Implements PosBeService.GetInventory
        ' LocationId here and WarehouseId in the two date calls above are both plain Integer, so
        ' passing one kind of key where the other is expected compiles and is sent unchanged.
        Return MyBase.Channel.GetInventory(itemId, LocationId, ua)
    End Function
    ''' <summary>
    ''' dtoRefScaleBatchStatus has the usual three calls. The reply array is returned as received.
    ''' </summary>
    Public Function GetRefScaleBatchStatuss(dq As DataQuery, ua As UserAuth) As dtoRefScaleBatchStatus() Implements PosBeService.GetRefScaleBatchStatuss
        Return MyBase.Channel.GetRefScaleBatchStatuss(dq, ua)
    End Function
    Public Function GetRefScaleBatchStatusWithDetails(Id As Integer, ua As UserAuth) As dtoRefScaleBatchStatus() Implements PosBeService.GetRefScaleBatchStatusWithDetails
        Return MyBase.Channel.GetRefScaleBatchStatusWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Saving these rows is a separate round trip from saving any ScaleBatch that refers to them.
    ''' </summary>
    Public Function UpdateRefScaleBatchStatuss(dto() As dtoRefScaleBatchStatus, ua As UserAuth) As dtoRefScaleBatchStatus() Implements PosBeService.UpdateRefScaleBatchStatuss
        Return MyBase.Channel.UpdateRefScaleBatchStatuss(dto, ua)
    End Function
    ''' <summary>
    ''' The DataQuery read of scale locations is the bounded alternative to
    ''' GetAllScaleLocationsWithDetails.
    ''' </summary>
    Public Function GetScaleLocations(dq As DataQuery, ua As UserAuth) As dtoScaleLocation() Implements PosBeService.GetScaleLocations
        Return MyBase.Channel.GetScaleLocations(dq, ua)
    End Function
    ''' <summary>
    ''' A single Id is sent, and the reply array may hold zero or more locations.
    ''' </summary>
    Public Function GetScaleLocationWithDetails(Id As Integer, ua As UserAuth) As dtoScaleLocation() Implements PosBeService.GetScaleLocationWithDetails
        Return MyBase.Channel.GetScaleLocationWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Unlike the other list calls this one takes no DataQuery, so the whole set comes back in one
    ''' message. If that set grows past the binding's received-message size limit, the call fails
    ''' with a communication error rather than returning part of the list.
    ''' </summary>
    Public Function GetAllScaleLocationsWithDetails(ua As UserAuth) As dtoScaleLocation() Implements PosBeService.GetAllScaleLocationsWithDetails
        Return MyBase.Channel.GetAllScaleLocationsWithDetails(ua)
    End Function
    ''' <summary>
    ''' Update takes the dtoScaleLocation type that GetAllScaleLocationsWithDetails returns, so a
    ''' full fetched array can be edited and sent back in one call, subject to message size limits
    ''' both ways.
    ''' </summary>
    Public Function UpdateScaleLocations(dto() As dtoScaleLocation, ua As UserAuth) As dtoScaleLocation() Implements PosBeService.UpdateScaleLocations
        Return MyBase.Channel.UpdateScaleLocations(dto, ua)
    End Function
    ''' <summary>
    ''' Type reference rows follow the same three-call pattern, with no caching between calls.
    ''' </summary>
    Public Function GetRefScaleLocationTypes(dq As DataQuery, ua As UserAuth) As dtoRefScaleLocationType() Implements PosBeService.GetRefScaleLocationTypes
        Return MyBase.Channel.GetRefScaleLocationTypes(dq, ua)
    End Function
    Public Function GetRefScaleLocationTypeWithDetails(Id As Integer, ua As UserAuth) As dtoRefScaleLocationType() Implements PosBeService.GetRefScaleLocationTypeWithDetails
        Return MyBase.Channel.GetRefScaleLocationTypeWithDetails(Id, ua)
    End Function
    Public Function UpdateRefScaleLocationTypes(dto() As dtoRefScaleLocationType, ua As UserAuth) As dtoRefScaleLocationType() Implements PosBeService.UpdateRefScaleLocationTypes
        Return MyBase.Channel.UpdateRefScaleLocationTypes(dto, ua)
    End Function
    ''' <summary>
    ''' ScaleBatch and ScaleBatchDetail are read and saved through separate calls. A batch and its
    ''' details take at least two round trips, each of which can fail on its own.
    ''' </summary>
    Public Function GetScaleBatchs(dq As DataQuery, ua As UserAuth) As dtoScaleBatch() Implements PosBeService.GetScaleBatchs
        Return MyBase.Channel.GetScaleBatchs(dq, ua)
    End Function
    Public Function GetScaleBatchWithDetails(Id As Integer, ua As UserAuth) As dtoScaleBatch() Implements PosBeService.GetScaleBatchWithDetails
        Return MyBase.Channel.GetScaleBatchWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' If this call succeeds and a following UpdateScaleBatchDetails fails, the batch stays as
    ''' sent. This class does not undo it.
    ''' </summary>
    Public Function UpdateScaleBatchs(dto() As dtoScaleBatch, ua As UserAuth) As dtoScaleBatch() Implements PosBeService.UpdateScaleBatchs
        Return MyBase.Channel.UpdateScaleBatchs(dto, ua)
    End Function
    ''' <summary>
    ''' Detail rows come back as a flat array. Any grouping by batch is left to the caller or to the
    ''' DataQuery.
    ''' </summary>
    Public Function GetScaleBatchDetails(dq As DataQuery, ua As UserAuth) As dtoScaleBatchDetail() Implements PosBeService.GetScaleBatchDetails
        Return MyBase.Channel.GetScaleBatchDetails(dq, ua)
    End Function
    Public Function GetScaleBatchDetailWithDetails(Id As Integer, ua As UserAuth) As dtoScaleBatchDetail() Implements PosBeService.GetScaleBatchDetailWithDetails
        Return MyBase.Channel.GetScaleBatchDetailWithDetails(Id, ua)
    End Function
    Public Function UpdateScaleBatchDetails(dto() As dtoScaleBatchDetail, ua As UserAuth) As dtoScaleBatchDetail() Implements PosBeService.UpdateScaleBatchDetails
        Return MyBase.Channel.UpdateScaleBatchDetails(dto, ua)
    End Function
    ''' <summary>
    ''' dtoV_ScaleBatch is a distinct type from dtoScaleBatch. The compiler stops one being passed
    ''' where the other is expected, even though the method names differ only by V_.
    ''' </summary>
    Public Function GetV_ScaleBatchs(dq As DataQuery, ua As UserAuth) As dtoV_ScaleBatch() Implements PosBeService.GetV_ScaleBatchs
        Return MyBase.Channel.GetV_ScaleBatchs(dq, ua)
    End Function
    ''' <summary>
    ''' Here Update is declared before WithDetails. Declaration order has no effect, since each
    ''' method is bound through its own Implements clause.
    ''' </summary>
    Public Function UpdateV_ScaleBatchs(dto() As dtoV_ScaleBatch, ua As UserAuth) As dtoV_ScaleBatch() Implements PosBeService.UpdateV_ScaleBatchs
        Return MyBase.Channel.UpdateV_ScaleBatchs(dto, ua)
    End Function
    ''' <summary>
    ''' Same Id-to-array shape as the other WithDetails reads.
    ''' </summary>
    Public Function GetV_ScaleBatchWithDetails(Id As Integer, ua As UserAuth) As dtoV_ScaleBatch() Implements PosBeService.GetV_ScaleBatchWithDetails
        Return MyBase.Channel.GetV_ScaleBatchWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' The DataQuery read returns every matching row in one reply.
    ''' </summary>
    Public Function GetV_ItemDepreciations(dq As DataQuery, ua As UserAuth) As dtoV_ItemDepreciation() Implements PosBeService.GetV_ItemDepreciations
        Return MyBase.Channel.GetV_ItemDepreciations(dq, ua)
    End Function
    Public Function GetV_ItemDepreciationWithDetails(Id As Integer, ua As UserAuth) As dtoV_ItemDepreciation() Implements PosBeService.GetV_ItemDepreciationWithDetails
        Return MyBase.Channel.GetV_ItemDepreciationWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The returned array is the saved state as the service reports it.
    ''' </summary>
    Public Function UpdateV_ItemDepreciations(dto() As dtoV_ItemDepreciation, ua As UserAuth) As dtoV_ItemDepreciation() Implements PosBeService.UpdateV_ItemDepreciations
        Return MyBase.Channel.UpdateV_ItemDepreciations(dto, ua)
    End Function

    ''' <summary>
    ''' Large activity queries are bound by the binding's send timeout and message size limit.
    ''' </summary>
    Public Function GetV_InventoryReceiveActivitys(dq As DataQuery, ua As UserAuth) As dtoV_InventoryReceiveActivity() Implements PosBeService.GetV_InventoryReceiveActivitys
        Return MyBase.Channel.GetV_InventoryReceiveActivitys(dq, ua)
    End Function
    Public Function GetV_InventoryReceiveActivityWithDetails(Id As Integer, ua As UserAuth) As dtoV_InventoryReceiveActivity() Implements PosBeService.GetV_InventoryReceiveActivityWithDetails
        Return MyBase.Channel.GetV_InventoryReceiveActivityWithDetails(Id, ua)
    End Function
    Public Function UpdateV_InventoryReceiveActivitys(dto() As dtoV_InventoryReceiveActivity, ua As UserAuth) As dtoV_InventoryReceiveActivity() Implements PosBeService.UpdateV_InventoryReceiveActivitys
        Return MyBase.Channel.UpdateV_InventoryReceiveActivitys(dto, ua)
    End Function
    ''' <summary>
    ''' RegBal, RegBalCheck, RegBalCardPymt and RegBalNonCardPymt rows are saved through four
    ''' separate Update calls. Nothing here wraps them together, so if a later call fails the
    ''' earlier ones have already been sent.
    ''' </summary>
    Public Function GetRegBals(dq As DataQuery, ua As UserAuth) As dtoRegBal() Implements PosBeService.GetRegBals
        Return MyBase.Channel.GetRegBals(dq, ua)
    End Function
    Public Function GetRegBalWithDetails(Id As Integer, ua As UserAuth) As dtoRegBal() Implements PosBeService.GetRegBalWithDetails
        Return MyBase.Channel.GetRegBalWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' A saved balance returned here carries whatever the service set. Payment rows built
    ''' afterwards should take keys from this reply, not from the sent array.
    ''' </summary>
    Public Function UpdateRegBals(dto() As dtoRegBal, ua As UserAuth) As dtoRegBal() Implements PosBeService.UpdateRegBals
        Return MyBase.Channel.UpdateRegBals(dto, ua)
    End Function
    ''' <summary>
    ''' Check rows are read separately from RegBal rows, so the two reads can reflect different
    ''' moments.
    ''' </summary>
    Public Function GetRegBalChecks(dq As DataQuery, ua As UserAuth) As dtoRegBalCheck() Implements PosBeService.GetRegBalChecks
        Return MyBase.Channel.GetRegBalChecks(dq, ua)
    End Function
    Public Function GetRegBalCheckWithDetails(Id As Integer, ua As UserAuth) As dtoRegBalCheck() Implements PosBeService.GetRegBalCheckWithDetails
        Return MyBase.Channel.GetRegBalCheckWithDetails(Id, ua)
    End Function
    Public Function UpdateRegBalChecks(dto() As dtoRegBalCheck, ua As UserAuth) As dtoRegBalCheck() Implements PosBeService.UpdateRegBalChecks
        Return MyBase.Channel.UpdateRegBalChecks(dto, ua)
    End Function
    ''' <summary>
    ''' Card and non-card payment rows use separate dto types and separate calls. The compiler
    ''' rejects passing one array type to the other's Update.
    ''' </summary>
    Public Function GetRegBalCardPymts(dq As DataQuery, ua As UserAuth) As dtoRegBalCardPymt() Implements PosBeService.GetRegBalCardPymts
        Return MyBase.Channel.GetRegBalCardPymts(dq, ua)
    End Function
    Public Function GetRegBalCardPymtWithDetails(Id As Integer, ua As UserAuth) As dtoRegBalCardPymt() Implements PosBeService.GetRegBalCardPymtWithDetails
        Return MyBase.Channel.GetRegBalCardPymtWithDetails(Id, ua)
    End Function
    Public Function UpdateRegBalCardPymts(dto() As dtoRegBalCardPymt, ua As UserAuth) As dtoRegBalCardPymt() Implements PosBeService.UpdateRegBalCardPymts
        Return MyBase.Channel.UpdateRegBalCardPymts(dto, ua)
    End Function
    ''' <summary>
    ''' Non-card payment rows follow the same three-call shape as the card ones, each call a
    ''' separate round trip.
    ''' </summary>
    Public Function GetRegBalNonCardPymts(dq As DataQuery, ua As UserAuth) As dtoRegBalNonCardPymt() Implements PosBeService.GetRegBalNonCardPymts
        Return MyBase.Channel.GetRegBalNonCardPymts(dq, ua)
    End Function
    Public Function GetRegBalNonCardPymtWithDetails(Id As Integer, ua As UserAuth) As dtoRegBalNonCardPymt() Implements PosBeService.GetRegBalNonCardPymtWithDetails
        Return MyBase.Channel.GetRegBalNonCardPymtWithDetails(Id, ua)
    End Function
    Public Function UpdateRegBalNonCardPymts(dto() As dtoRegBalNonCardPymt, ua As UserAuth) As dtoRegBalNonCardPymt() Implements PosBeService.UpdateRegBalNonCardPymts
        Return MyBase.Channel.UpdateRegBalNonCardPymts(dto, ua)
    End Function
    ''' <summary>
    ''' Warehouse item details are returned as a flat array filtered only by the DataQuery.
    ''' </summary>
    Public Function GetWarehouseItemDetails(dq As DataQuery, ua As UserAuth) As dtoWarehouseItemDetail() Implements PosBeService.GetWarehouseItemDetails
        Return MyBase.Channel.GetWarehouseItemDetails(dq, ua)
    End Function
    Public Function GetWarehouseItemDetailWithDetails(Id As Integer, ua As UserAuth) As dtoWarehouseItemDetail() Implements PosBeService.GetWarehouseItemDetailWithDetails
        Return MyBase.Channel.GetWarehouseItemDetailWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The array is sent whole, and the saved array comes back in the reply.
    ''' </summary>
    Public Function UpdateWarehouseItemDetails(dto() As dtoWarehouseItemDetail, ua As UserAuth) As dtoWarehouseItemDetail() Implements PosBeService.UpdateWarehouseItemDetails
        Return MyBase.Channel.UpdateWarehouseItemDetails(dto, ua)
    End Function

    ''' <summary>
    ''' Pick sheet report rows are read-only from this proxy's view unless the Update below is
    ''' called.
    ''' </summary>
    Public Function GetV_TransferPickSheetReports(dq As DataQuery, ua As UserAuth) As dtoV_TransferPickSheetReport() Implements PosBeService.GetV_TransferPickSheetReports
        Return MyBase.Channel.GetV_TransferPickSheetReports(dq, ua)
    End Function
    Public Function GetV_TransferPickSheetReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_TransferPickSheetReport() Implements PosBeService.GetV_TransferPickSheetReportWithDetails
        Return MyBase.Channel.GetV_TransferPickSheetReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_TransferPickSheetReports(dto() As dtoV_TransferPickSheetReport, ua As UserAuth) As dtoV_TransferPickSheetReport() Implements PosBeService.UpdateV_TransferPickSheetReports
        Return MyBase.Channel.UpdateV_TransferPickSheetReports(dto, ua)
    End Function

    ''' <summary>
    ''' Pick list details follow the usual three calls, and nothing links them to the pick sheet
    ''' reads above.
    ''' </summary>
    Public Function GetV_PickListDetails(dq As DataQuery, ua As UserAuth) As dtoV_PickListDetail() Implements PosBeService.GetV_PickListDetails
        Return MyBase.Channel.GetV_PickListDetails(dq, ua)
    End Function
    Public Function GetV_PickListDetailWithDetails(Id As Integer, ua As UserAuth) As dtoV_PickListDetail() Implements PosBeService.GetV_PickListDetailWithDetails
        Return MyBase.Channel.GetV_PickListDetailWithDetails(Id, ua)
    End Function
    Public Function UpdateV_PickListDetails(dto() As dtoV_PickListDetail, ua As UserAuth) As dtoV_PickListDetail() Implements PosBeService.UpdateV_PickListDetails
        Return MyBase.Channel.UpdateV_PickListDetails(dto, ua)
    End Function
    ''' <summary>
    ''' Receive sheet rows come back in one reply per query.
    ''' </summary>
    Public Function GetV_POReceiveSheetReports(dq As DataQuery, ua As UserAuth) As dtoV_POReceiveSheetReport() Implements PosBeService.GetV_POReceiveSheetReports
        Return MyBase.Channel.GetV_POReceiveSheetReports(dq, ua)
    End Function
    Public Function GetV_POReceiveSheetReportWithDetails(Id As Integer, ua As UserAuth) As dtoV_POReceiveSheetReport() Implements PosBeService.GetV_POReceiveSheetReportWithDetails
        Return MyBase.Channel.GetV_POReceiveSheetReportWithDetails(Id, ua)
    End Function
    Public Function UpdateV_POReceiveSheetReports(dto() As dtoV_POReceiveSheetReport, ua As UserAuth) As dtoV_POReceiveSheetReport() Implements PosBeService.UpdateV_POReceiveSheetReports
        Return MyBase.Channel.UpdateV_POReceiveSheetReports(dto, ua)
    End Function

    ''' <summary>
    ''' All three numeric arguments are Integer, so swapping Warehouse_ID and Item_ID still
    ''' compiles. Naming the arguments at call sites guards against that.
    ''' </summary>
    Public Function GetNextLocationFromWarehouse(Warehouse_ID As Integer, Item_ID As Integer, Repeat_NM As Integer, ua As UserAuth) As Integer Implements PosBeService.GetNextLocationFromWarehouse
        ' The Integer result is returned as the service sends it. This proxy gives no meaning of
        ' its own to zero or negative values.
        Return MyBase.Channel.GetNextLocationFromWarehouse(Warehouse_ID, Item_ID, Repeat_NM, ua)
    End Function

    ''' <summary>
    ''' Item_ID comes first here but second in GetNextLocationFromWarehouse. Both are Integer, so a
    ''' mixed-up order compiles without warning.
    ''' </summary>
    Public Function GetWarehouseID(Item_ID As Integer, Repeat_NM As Integer, ua As UserAuth) As Integer Implements PosBeService.GetWarehouseID
        ' This call and GetNextLocationFromWarehouse are separate round trips. Nothing here keeps
        ' their results consistent with each other between calls.
        Return MyBase.Channel.GetWarehouseID(Item_ID, Repeat_NM, ua)
    End Function

    ''' <summary>
    ''' dtoV_PosJournalLocator has only this DataQuery read in this class, with no Id read and no
    ''' Update, so these records are read-only through this proxy.
    ''' </summary>
    Public Function GetV_PosJournalLocators(dq As DataQuery, ua As UserAuth) As dtoV_PosJournalLocator() Implements PosBeService.GetV_PosJournalLocators
        Return MyBase.Channel.GetV_PosJournalLocators(dq, ua)
    End Function

    ''' <summary>
    ''' This class exposes no DataQuery read for this type, so these records can be fetched here
    ''' only by Id.
    ''' </summary>
    Public Function GetV_CustomLabelNameWithDetails(Id As Integer, ua As UserAuth) As dtoV_CustomLabelName() Implements PosBeService.GetV_CustomLabelNameWithDetails
        Return MyBase.Channel.GetV_CustomLabelNameWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' This accepts dtoV_CustomLabelName arrays even though no query read exists here for the type.
    ''' The dtos to send come from the Id read or are built by the caller.
    ''' </summary>
    Public Function UpdateV_CustomLabelNames(dto() As dtoV_CustomLabelName, ua As UserAuth) As dtoV_CustomLabelName() Implements PosBeService.UpdateV_CustomLabelNames
        Return MyBase.Channel.UpdateV_CustomLabelNames(dto, ua)
    End Function

    ''' <summary>
    ''' Customer notes use the usual three calls, and the DataQuery decides which notes come back.
    ''' </summary>
    Public Function GetCustomerNotes(dq As DataQuery, ua As UserAuth) As dtoCustomerNote() Implements PosBeService.GetCustomerNotes
        Return MyBase.Channel.GetCustomerNotes(dq, ua)
    End Function
    ''' <summary>
    ''' A single Id is sent. The reply may hold zero or more notes and is returned as received.
    ''' </summary>
    Public Function GetCustomerNoteWithDetails(Id As Integer, ua As UserAuth) As dtoCustomerNote() Implements PosBeService.GetCustomerNoteWithDetails
        Return MyBase.Channel.GetCustomerNoteWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The saved notes come back in the reply. The caller's sent array keeps its own values and
    ''' does not pick up changes the service makes.
    ''' </summary>
    Public Function UpdateCustomerNotes(dto() As dtoCustomerNote, ua As UserAuth) As dtoCustomerNote() Implements PosBeService.UpdateCustomerNotes
        Return MyBase.Channel.UpdateCustomerNotes(dto, ua)
    End Function

End Class
