''' <summary>
''' The operations of the remote PosBeService, as PosBeServiceClient calls them: one per method the
''' client implements, with the same parameters and result. ConfigurationName is the contract name that
''' client endpoints name in the configuration (see LocalSettings and the binding CustomBinding_PosBeService).
''' </summary>
<System.ServiceModel.ServiceContract(ConfigurationName:="PosBeService")> _
Public Interface PosBeService

    ''' <summary>
    ''' Declared as a Sub, but it is a default request-reply operation, so the client still blocks
    ''' until the service answers and a service fault surfaces as an exception on this call. userids
    ''' is one array for the whole call, so every id in it is sent with the same refPunchType, hours
    ''' and startDateTime. createByUser is typed Decimal while the ids in userids are Integer, so
    ''' callers convert one but not the other.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub AddPunches(ByVal userids() As Integer, ByVal refPunchType As String, ByVal hours As Decimal, ByVal startDateTime As DateTime, ByVal client As String, ByVal ipaddress As String, ByVal createByUser As Decimal, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' The result is an Integer whose meaning is set only by the service implementation, and the
    ''' contract gives no range for it. The operation name on the wire is the method name, and WCF
    ''' does not allow two operations with the same name in one contract, so every variant in this
    ''' interface needs its own distinct name instead of an overload.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function AutoLinkQBAdjust(ByVal CustId As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Same shape as AutoLinkQBAdjust: one customer id plus ua go in and one Integer comes out.
    ''' Both take only CustId, so the caller needs no other input to run them one after the other
    ''' for the same customer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function AutoLinkUnlinkedPymts(ByVal CustId As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Nine positional parameters, and the first seven are Integer ids in a row. Visual Basic will
    ''' not catch two of these ids being swapped, so pass them by name (Vendor_ID:=, Warehouse_ID:=)
    ''' when the order is in doubt. ReOrderOnOrder_YN is a String, not a Boolean, so its accepted
    ''' values are whatever the service compares it against.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function AutoPurchaseOrder(ByVal Vendor_ID As Integer, ByVal Warehouse_ID As Integer, ByVal Mfg_ID As Integer, ByVal Dept_ID As Integer, ByVal Category_ID As Integer, ByVal SubCategory_ID As Integer, ByVal PO_ID As Integer, ByVal ReOrderOnOrder_YN As String, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' ua is third here and custGroupID comes after it, which breaks the usual trailing-ua habit.
    ''' Parameter names and order make up the request body, so the service-side declaration must
    ''' match this exact order.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function AutoRemovePromoPrices(ByVal PriceID As Integer, ByVal endDate As Date, ByVal ua As PosCommon.UserAuth, ByVal custGroupID As Integer) As Integer

    ''' <summary>
    ''' A Sub with no result, so the only feedback is whether the call returns normally or throws.
    ''' ResetBalAmounts is sent as a String flag rather than a Boolean.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub CalcAllRegBalTotals(ByVal ResetBalAmounts As String, ByVal Trans_DT As Date, ByVal Store_ID As Integer, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' The result is a Decimal, unlike most operations. ua sits between BatchDt and
    ''' CreateAccountingBatchesYN, so code written with the usual ua-last habit would put the flag
    ''' String where ua is expected; that mismatch fails to compile, which is the one place the type
    ''' system helps with ordering here.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CalcRegBalDepositBatchTotals(ByVal BatchDt As Date, ByVal ua As PosCommon.UserAuth, ByVal CreateAccountingBatchesYN As String) As Decimal

    ''' <summary>
    ''' Takes only a batch date and ua and returns nothing, so a caller who needs figures afterwards
    ''' has to fetch them with a separate read call.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub CalcRegBalSettleBatchTotals(ByVal BatchDt As Date, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' Two String flags, ResetBalAmounts and IgnoreLastCalculatedDate_YN, sit side by side with the
    ''' same type, so swapping them still compiles; pass them by name when unsure. Unlike
    ''' CalcAllRegBalTotals, which takes a date and Store_ID, this one takes a single RegBalId.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub CalcRegBalTotals(ByVal RegBalId As Integer, ByVal ResetBalAmounts As String, ByVal IgnoreLastCalculatedDate_YN As String, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' Four Integer ids in From, From, To, To order. They all share one type, so a swapped pair
    ''' still compiles and reverses the direction of the combine; named arguments guard against
    ''' this.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub CombineCategories(ByVal FromCategoryId As Integer, ByVal FromSubCategoryId As Integer, ByVal ToCategoryId As Integer, ByVal ToSubCategoryId As Integer, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' Same From/To hazard as CombineCategories, with two ids: CombineInventoryCounts(5, 9, ua) and
    ''' CombineInventoryCounts(9, 5, ua) are both valid calls with opposite meanings.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub CombineInventoryCounts(ByVal FromInventoryCountId As Integer, ByVal ToInventoryCountId As Integer, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' Returns an Integer, unlike the two Combine Subs above, so this one can hand a value back to
    ''' the caller; what that value holds is defined on the service side. FromPOId and ToPOId carry
    ''' the same swap risk.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CombinePO(ByVal FromPOId As Integer, ByVal ToPOId As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Each Complete operation sends one document id together with a Date and returns an Integer.
    ''' The date is a value supplied by the caller and carried in the message.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CompleteInventoryAdjustment(ByVal Inventory_Adjust_ID As Integer, ByVal Inventory_Adjustment_DT As Date, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Same id, date and ua shape as CompleteInventoryAdjustment, for an inventory count.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CompleteInventoryCount(ByVal Inventory_Count_ID As Integer, ByVal Inventory_Count_DT As Date, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Same shape again, for an inventory receive document.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CompleteInventoryReceive(ByVal Inventory_Receive_ID As Integer, ByVal Inventory_Receive_DT As Date, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' The transfer-level and detail-level completes share the same trailing Date, the
    ''' JustUseAvailableYN String flag and ua. The only difference is the id: Transfer_ID here and
    ''' Transfer_Dtl_ID in the next operation.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CompleteInventoryTransfer(ByVal Transfer_ID As Integer, ByVal Inventory_Transfer_DT As Date, ByVal JustUseAvailableYN As String, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Detail-level counterpart of CompleteInventoryTransfer, taking a single transfer detail id.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CompleteInventoryTransferDtl(ByVal Transfer_Dtl_ID As Integer, ByVal Inventory_Transfer_DT As Date, ByVal JustUseAvailableYN As String, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Ten parameters. Percent, Total and Tax are three adjacent Decimals, and Cust_Card_Tx,
    ''' CustName and Force_YN are three adjacent Strings, so an order slip in either group compiles
    ''' silently. p is a whole dtoPymt that is serialized into the same request as the rest.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CompleteInvoice(ByVal Invoice_ID As Integer, ByVal Cust_Card_Tx As String, ByVal CustName As String, ByVal Force_YN As String, ByVal Percent As Decimal, ByVal Total As Decimal, ByVal Tax As Decimal, ByVal Invoice_DT As Date, ByVal p As PosCommon.dtoPymt, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Same id, date and ua shape as the inventory completes, for a manufacturing order.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CompleteMfgOrder(ByVal Mfg_Order_ID As Integer, ByVal Mfg_Order_DT As Date, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Reg_Bal_Summary_ID and Store_ID are both Integer and adjacent, so pass them by name if
    ''' unsure. ReOpenRegBalSummary is the call that takes the same summary id without a date.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CompleteRegBalSummary(ByVal Reg_Bal_Summary_ID As Integer, ByVal Store_ID As Integer, ByVal Reg_Bal_DT As Date, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Only the vendor invoice id and ua are sent, with no completion date, unlike the other
    ''' Complete operations; ReOpenVendorInvoice has the same shape.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CompleteVendorInvoice(ByVal Vendor_Invoice_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' The Count operations take the same DataQuery shape as the matching GetV_ list read and
    ''' return only an Integer, so a caller can size or page a result without pulling the rows. For
    ''' this one the matching list read is GetV_CustomerSalesDetailReports.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CountV_CustomerSalesDetailReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Count counterpart of GetV_ItemLites; only the number crosses the wire.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CountV_ItemLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Count counterpart of GetV_POItemsWithLocationsReports.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CountV_POItemsWithLocationsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Count counterpart of GetV_PymtDtls.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CountV_PymtDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Count counterpart of GetV_SalesWithLocations. This contract declares Count operations for
    ''' just these five views; every other list must be fetched in full to learn its size.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CountV_SalesWithLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Only a SyncDate and ua are sent, and an Integer comes back.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CreateAccountingBatches(ByVal SyncDate As Date, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' One of the few operations with no UserAuth. The call carries four Strings, with Key last,
    ''' and returns an array of dtoSecurityLog rather than a single record or an id. desc, action,
    ''' result and Key all share one type, so argument order is the only thing keeping them apart.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function CreateSecurityLog(ByVal desc As String, ByVal action As String, ByVal result As String, ByVal Key As String) As PosCommon.dtoSecurityLog()

    ''' <summary>
    ''' Only ua is sent and nothing comes back. Because the operation is request-reply, a
    ''' long-running call is still bounded by the client binding's send and receive timeouts.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub DatabaseMaintenance(ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' ClientNow carries the client's own current time in the message, so the service receives the
    ''' caller's clock reading alongside PunchID. ApprovedYn is a String flag.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub DeactivatePunch(ByVal PunchID As Integer, ByVal ClientNow As Date, ByVal ApprovedYn As String, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' Exposed as a Sub that takes only ua. There is no filter or date range in the contract, so
    ''' the call cannot be narrowed from the client side.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub DeleteEmailLogs(ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' Same shape as DeleteEmailLogs: no filter parameter and no result.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub DeleteSecurityLogs(ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' The id here is a String rather than the Integer used by almost every other lookup, and the
    ''' result is a single String, not a dto array.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function FindQBSyncErrorMessage(ByVal ID As String, ByVal ua As PosCommon.UserAuth) As String

    ''' <summary>
    ''' First of the list reads: a GalriVik.DataQuery plus ua go in and a dto array comes out. The
    ''' whole array comes back in one reply message, so a broad query is limited by the binding's
    ''' maximum received message size and the client's reader quotas.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetAccounting_Accounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccounting_Account()

    ''' <summary>
    ''' The WithDetails reads take a single Integer Id yet are typed to return an array, so the
    ''' contract allows zero, one or several elements. Callers that expect one record should check
    ''' the length before reading element 0.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetAccounting_AccountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccounting_Account()

    ''' <summary>
    ''' Has WithDetails in its name but takes a DataQuery, like a plain list read, and returns the
    ''' same dtoAccountingBatch array type as GetAccountingBatchs.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetAccountingBatchesWithDetails(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingBatch()

    ''' <summary>
    ''' Plain list read for the same dtoAccountingBatch type; the plural comes from appending s to
    ''' the type name.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetAccountingBatchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingBatch()

    ''' <summary>
    ''' Single-id detail read for the same dtoAccountingBatch type.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetAccountingBatchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingBatch()

    <System.ServiceModel.OperationContract()> _
    Function GetAccountingDepts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingDept()

    <System.ServiceModel.OperationContract()> _
    Function GetAccountingDeptWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingDept()

    ''' <summary>
    ''' Entry details and entries (GetAccountingEntrys) are read by separate operations with
    ''' separate dto types, and neither signature takes the other's id.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetAccountingEntriesDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntriesDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetAccountingEntriesDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntriesDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetAccountingEntrys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntry()

    <System.ServiceModel.OperationContract()> _
    Function GetAccountingEntryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntry()

    ''' <summary>
    ''' The Accounting prefix groups these operations only by name; each family has its own dto type
    ''' and its own update operation further down.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetAccountingItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingItem()

    <System.ServiceModel.OperationContract()> _
    Function GetAccountingItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingItem()

    <System.ServiceModel.OperationContract()> _
    Function GetAccountSets(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountSet()

    <System.ServiceModel.OperationContract()> _
    Function GetAccountSetWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountSet()

    ''' <summary>
    ''' A Sub with eleven parameters: a dtoV_VendorCatalog array, an Import_CD String, three Integer
    ''' ids, two Booleans, two Strings, ua, and finally storeCatalogID after ua. CreateInventory and
    ''' CreateCase are real Booleans while Default_Vendor_YN is a String flag, so the two kinds of
    ''' switch are not interchangeable. The whole array is serialized into one request, so a large
    ''' catalog is limited by the service's maximum received message size.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub GetAddCatalogItems(ByVal VendorCatalogItems() As PosCommon.dtoV_VendorCatalog, ByVal Import_CD As String, ByVal Dept_ID As Integer, ByVal Category_ID As Integer, ByVal Sub_Category_ID As Integer, ByVal CreateInventory As Boolean, ByVal CreateCase As Boolean, ByVal Default_Mfg As String, ByVal Default_Vendor_YN As String, ByVal ua As PosCommon.UserAuth, ByVal storeCatalogID As Integer)

    ''' <summary>
    ''' Takes the same dtoV_VendorCatalog array as GetAddCatalogItems, with only a VendorID beside
    ''' it, and returns nothing.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub GetAddCatalogNutrifacts(ByVal VendorCatalogItems() As PosCommon.dtoV_VendorCatalog, ByVal VendorID As Integer, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' Accepts neither a DataQuery nor an Id, so the caller cannot narrow the result; whatever rows
    ''' the service returns arrive in one array.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetAllScaleLocationsWithDetails(ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLocation()

    ''' <summary>
    ''' Appointment resources and appointments are two dto families, each with its own list, detail
    ''' and update operations.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetAppointmentResources(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointmentResource()

    <System.ServiceModel.OperationContract()> _
    Function GetAppointmentResourceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointmentResource()

    <System.ServiceModel.OperationContract()> _
    Function GetAppointments(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointment()

    <System.ServiceModel.OperationContract()> _
    Function GetAppointmentWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointment()

    ''' <summary>
    ''' Returns an Integer, so whatever average the service computes reaches the caller as a whole
    ''' number. Item_ID, Warehouse_ID and NumberOfDays are three adjacent Integers, so a swapped
    ''' argument compiles.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetAvgDailySalesForPastXDays(ByVal Item_ID As Integer, ByVal Warehouse_ID As Integer, ByVal NumberOfDays As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function GetCaseCostTools(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCaseCostTool()

    <System.ServiceModel.OperationContract()> _
    Function GetCaseCostToolWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCaseCostTool()

    ''' <summary>
    ''' Cashier time rows use the standard pair of reads: a DataQuery list read and an Id detail
    ''' read that returns an array.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetCashierTimes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCashierTime()

    <System.ServiceModel.OperationContract()> _
    Function GetCashierTimeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCashierTime()

    <System.ServiceModel.OperationContract()> _
    Function GetCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetColors(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoColor()

    <System.ServiceModel.OperationContract()> _
    Function GetColorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoColor()

    ''' <summary>
    ''' CostChange2 and CostChange are separate dto types with their own list, detail and update
    ''' operations, and the contract offers no conversion between them.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetCostChange2s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCostChange2()

    <System.ServiceModel.OperationContract()> _
    Function GetCostChange2WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCostChange2()

    <System.ServiceModel.OperationContract()> _
    Function GetCostChanges(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCostChange()

    <System.ServiceModel.OperationContract()> _
    Function GetCostChangeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCostChange()

    ''' <summary>
    ''' DiscountDT, ExpirationDT and LastSellableDT are Nullable(Of Date), so each may be sent with
    ''' no value and Nothing is a legal argument for any of them. The answer is a String, not a
    ''' location id or a dto.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetCurrentItemLocation(ByVal Item_ID As Integer, ByVal WarehouseID As Integer, ByVal DiscountDT As System.Nullable(Of Date), ByVal ExpirationDT As System.Nullable(Of Date), ByVal LastSellableDT As System.Nullable(Of Date), ByVal ua As PosCommon.UserAuth) As String

    ''' <summary>
    ''' Only ua goes in and a Date comes out. The value is produced on the server, so a caller
    ''' comparing it with its own clock is comparing the times of two machines.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetCurrentUTCDateTime(ByVal ua As PosCommon.UserAuth) As Date

    <System.ServiceModel.OperationContract()> _
    Function GetCustGroups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustGroup()

    <System.ServiceModel.OperationContract()> _
    Function GetCustGroupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustGroup()

    ''' <summary>
    ''' Plurals are formed by appending s to the type name, which gives spellings such as Addresss.
    ''' The spelling is part of the operation name on the wire and must match the service exactly.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetCustomerAddresss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerAddress()

    <System.ServiceModel.OperationContract()> _
    Function GetCustomerAddressWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerAddress()

    <System.ServiceModel.OperationContract()> _
    Function GetCustomerCardRemoveChars(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCardRemoveChar()

    <System.ServiceModel.OperationContract()> _
    Function GetCustomerCardRemoveCharWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCardRemoveChar()

    ''' <summary>
    ''' Customer cards and the card remove-character rows above are separate dto families with
    ''' separate reads and updates.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetCustomerCards(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCard()

    <System.ServiceModel.OperationContract()> _
    Function GetCustomerCardWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCard()

    <System.ServiceModel.OperationContract()> _
    Function GetCustomerNotes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerNote()

    <System.ServiceModel.OperationContract()> _
    Function GetCustomerNoteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerNote()

    <System.ServiceModel.OperationContract()> _
    Function GetCustomLabelNames(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomLabelName()

    <System.ServiceModel.OperationContract()> _
    Function GetCustomLabelNameWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomLabelName()

    ''' <summary>
    ''' Store-level department reads; the HQ-prefixed department reads further down use dtoHQDept
    ''' instead.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetDepts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoDept()

    <System.ServiceModel.OperationContract()> _
    Function GetDeptWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoDept()

    ''' <summary>
    ''' Email log rows can be listed and read here, while DeleteEmailLogs removes them with no
    ''' filter.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetEmailLogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoEmailLog()

    <System.ServiceModel.OperationContract()> _
    Function GetEmailLogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoEmailLog()

    ''' <summary>
    ''' Gift card details and gift cards are read by separate operations with separate dto types.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetGiftCardDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCardDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetGiftCardDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCardDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetGiftCards(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCard()

    <System.ServiceModel.OperationContract()> _
    Function GetGiftCardWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCard()

    ''' <summary>
    ''' The HQ-prefixed operations mirror store-level ones such as Category, Color, Dept and Tax,
    ''' but use their own dto types, so a dtoCategory cannot be passed where a dtoHQCategory is
    ''' expected.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetHQCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetHQCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetHQColors(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQColor()

    <System.ServiceModel.OperationContract()> _
    Function GetHQColorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQColor()

    <System.ServiceModel.OperationContract()> _
    Function GetHQDepts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQDept()

    <System.ServiceModel.OperationContract()> _
    Function GetHQDeptWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQDept()

    <System.ServiceModel.OperationContract()> _
    Function GetHQItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQItem()

    <System.ServiceModel.OperationContract()> _
    Function GetHQItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQItem()

    ''' <summary>
    ''' The double s in NutritionFactss comes from the same append-s plural rule; it is the actual
    ''' operation name.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetHQNutritionFactss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQNutritionFacts()

    <System.ServiceModel.OperationContract()> _
    Function GetHQNutritionFactsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQNutritionFacts()

    <System.ServiceModel.OperationContract()> _
    Function GetHQPrices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQPrice()

    <System.ServiceModel.OperationContract()> _
    Function GetHQPriceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQPrice()

    ''' <summary>
    ''' HQRefNutritionFacts is a separate type from both HQNutritionFacts and RefNutritionFacts.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetHQRefNutritionFactss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefNutritionFacts()

    <System.ServiceModel.OperationContract()> _
    Function GetHQRefNutritionFactsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefNutritionFacts()

    <System.ServiceModel.OperationContract()> _
    Function GetHQRefScaleDepts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefScaleDept()

    <System.ServiceModel.OperationContract()> _
    Function GetHQRefScaleDeptWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefScaleDept()

    <System.ServiceModel.OperationContract()> _
    Function GetHQRefUnits(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefUnit()

    <System.ServiceModel.OperationContract()> _
    Function GetHQRefUnitWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefUnit()

    <System.ServiceModel.OperationContract()> _
    Function GetHQSubCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQSubCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetHQSubCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQSubCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetHQTaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQTax()

    <System.ServiceModel.OperationContract()> _
    Function GetHQTaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQTax()

    <System.ServiceModel.OperationContract()> _
    Function GetHQUPCs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQUPC()

    <System.ServiceModel.OperationContract()> _
    Function GetHQUPCWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQUPC()

    <System.ServiceModel.OperationContract()> _
    Function GetHQVendorPartNos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendorPartNo()

    <System.ServiceModel.OperationContract()> _
    Function GetHQVendorPartNoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendorPartNo()

    <System.ServiceModel.OperationContract()> _
    Function GetHQVendors(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendor()

    <System.ServiceModel.OperationContract()> _
    Function GetHQVendorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendor()

    ''' <summary>
    ''' ua is the second parameter, followed by vendorCatalogHeaderID, userName and password.
    ''' userName and password are plain Strings carried in the request body like the other
    ''' arguments, and the result is a single String.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetImportDutchValleyCategories(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal vendorCatalogHeaderID As Integer, ByVal userName As String, ByVal password As String) As String

    ''' <summary>
    ''' Same parameter list and order as the categories import above; only the operation name
    ''' differs, so the caller picks between the two by name alone.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetImportDutchValleyItems(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal vendorCatalogHeaderID As Integer, ByVal userName As String, ByVal password As String) As String

    <System.ServiceModel.OperationContract()> _
    Function GetImports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoImport()

    <System.ServiceModel.OperationContract()> _
    Function GetImportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoImport()

    ''' <summary>
    ''' Returns a Decimal quantity, so fractional amounts can be represented. itemId and LocationId
    ''' are adjacent Integers.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetInventory(ByVal itemId As Integer, ByVal LocationId As Integer, ByVal ua As PosCommon.UserAuth) As Decimal

    ''' <summary>
    ''' Inventory adjust details and adjust headers are separate dto types, each with list, detail
    ''' and update operations.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetInventoryAdjustDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjustDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryAdjustDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjustDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryAdjusts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjust()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryAdjustWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjust()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryCountDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCountDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryCountDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCountDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryCounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCount()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryCountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCount()

    ''' <summary>
    ''' Inventory in and inventory out rows have separate reads; GetInventoryInWarehouseByDate and
    ''' its day-start twin are declared between them only because the names sort that way.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetInventoryIns(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryIn()

    ''' <summary>
    ''' Takes the same three inputs as GetInventoryInWarehouseByDateAtDayStart, and the two differ
    ''' only in name. The variant is chosen by which operation is called, not by a flag.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetInventoryInWarehouseByDate(ByVal itemId As Integer, ByVal WarehouseId As Integer, ByVal startDate As Date, ByVal ua As PosCommon.UserAuth) As Decimal

    ''' <summary>
    ''' Name-only variant of GetInventoryInWarehouseByDate, with identical parameter and result
    ''' types.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetInventoryInWarehouseByDateAtDayStart(ByVal itemId As Integer, ByVal WarehouseId As Integer, ByVal startDate As Date, ByVal ua As PosCommon.UserAuth) As Decimal

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryInWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryIn()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryOuts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryOut()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryOutWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryOut()

    ''' <summary>
    ''' Receive details and receive headers are read separately; the Tbl_InventoryReceiveDtl reads
    ''' further down use yet another dto type.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetInventoryReceiveDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceiveDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryReceiveDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceiveDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryReceives(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceive()

    <System.ServiceModel.OperationContract()> _
    Function GetInventoryReceiveWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceive()

    ''' <summary>
    ''' Invoice detail kits, invoice details, invoice locations and invoices are four dto families,
    ''' each with its own reads and updates.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetInvoiceDtlKits(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceDtlKit()

    <System.ServiceModel.OperationContract()> _
    Function GetInvoiceDtlKitWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceDtlKit()

    <System.ServiceModel.OperationContract()> _
    Function GetInvoiceDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetInvoiceDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetInvoiceLocs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceLoc()

    <System.ServiceModel.OperationContract()> _
    Function GetInvoiceLocWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceLoc()

    ''' <summary>
    ''' Takes an Invoice_ID and returns one Decimal rather than an array of payment dtos.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetInvoicePymts(ByVal Invoice_ID As Integer, ByVal ua As PosCommon.UserAuth) As Decimal

    <System.ServiceModel.OperationContract()> _
    Function GetInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoice()

    ''' <summary>
    ''' Returns a Decimal. itemId and VendorId are adjacent Integers.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetItemCaseQty(ByVal itemId As Integer, ByVal VendorId As Integer, ByVal ua As PosCommon.UserAuth) As Decimal

    <System.ServiceModel.OperationContract()> _
    Function GetItemCosts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemCost()

    <System.ServiceModel.OperationContract()> _
    Function GetItemCostWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemCost()

    <System.ServiceModel.OperationContract()> _
    Function GetItemImages(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemImage()

    <System.ServiceModel.OperationContract()> _
    Function GetItemImageWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemImage()

    <System.ServiceModel.OperationContract()> _
    Function GetItemLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetItemLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetItemLookups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemLookup()

    <System.ServiceModel.OperationContract()> _
    Function GetItemLookupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemLookup()

    <System.ServiceModel.OperationContract()> _
    Function GetItemOptions(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemOption()

    <System.ServiceModel.OperationContract()> _
    Function GetItemOptionWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemOption()

    ''' <summary>
    ''' GetItems returns dtoItem, while GetV_Items further down returns dtoV_Item; they are separate
    ''' types and separate operations.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItem()

    <System.ServiceModel.OperationContract()> _
    Function GetItemVendors(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemVendor()

    <System.ServiceModel.OperationContract()> _
    Function GetItemVendorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemVendor()

    ''' <summary>
    ''' Declared after GetItemVendors because members are sorted by name. Declaration order has no
    ''' effect on the WCF contract, so new operations can be inserted anywhere.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItem()

    <System.ServiceModel.OperationContract()> _
    Function GetKeyMaps(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKeyMap()

    <System.ServiceModel.OperationContract()> _
    Function GetKeyMapWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKeyMap()

    <System.ServiceModel.OperationContract()> _
    Function GetKits(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKit()

    <System.ServiceModel.OperationContract()> _
    Function GetKitWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKit()

    ''' <summary>
    ''' Returns a single Decimal for one ItemID.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetLastCostOrCatCost(ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Decimal

    ''' <summary>
    ''' GetLastMonthInvenSales, GetLastWeekInvenSales, GetLastYearMonthInvenSales,
    ''' GetThisWeekInvenSales and GetTwoWeeksAgoWeekInvenSales all take WarehouseID first and ItemID
    ''' second. That is the reverse of GetSalesForPastXDays, which takes Item_ID first, and since
    ''' both are Integer the compiler does not flag a swap.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetLastMonthInvenSales(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Same WarehouseID-then-ItemID order and Integer result as GetLastMonthInvenSales.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetLastWeekInvenSales(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Same WarehouseID-then-ItemID order and Integer result as GetLastMonthInvenSales.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetLastYearMonthInvenSales(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Receive_YN and Sale_YN are adjacent String flags. Warehouse_ID comes before ItemID here, as
    ''' in the InvenSales reads.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetLocationFromWarehouse(ByVal Warehouse_ID As Integer, ByVal ItemID As Integer, ByVal Receive_YN As String, ByVal Sale_YN As String, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function GetLotDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLotDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetLotDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLotDtl()

    ''' <summary>
    ''' Lot details and lots are separate dto types; the V_Lot, V_LotDtl and V_LotTotals reads
    ''' further down use further types again.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetLots(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLot()

    <System.ServiceModel.OperationContract()> _
    Function GetLotWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLot()

    <System.ServiceModel.OperationContract()> _
    Function GetManagerSessions(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoManagerSession()

    <System.ServiceModel.OperationContract()> _
    Function GetManagerSessionWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoManagerSession()

    ''' <summary>
    ''' Manufacturing order details and orders each have list, detail and update operations.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetMfgOrderDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrderDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetMfgOrderDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrderDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetMfgOrders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrder()

    <System.ServiceModel.OperationContract()> _
    Function GetMfgOrderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrder()

    <System.ServiceModel.OperationContract()> _
    Function GetMinMaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMinMax()

    <System.ServiceModel.OperationContract()> _
    Function GetMinMaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMinMax()

    ''' <summary>
    ''' Mix-match criteria and mix-match rows are separate families; the Ref-prefixed mix-match
    ''' reads use their own types again.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetMixMatchCriterias(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatchCriteria()

    <System.ServiceModel.OperationContract()> _
    Function GetMixMatchCriteriaWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatchCriteria()

    <System.ServiceModel.OperationContract()> _
    Function GetMixMatchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatch()

    <System.ServiceModel.OperationContract()> _
    Function GetMixMatchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatch()

    ''' <summary>
    ''' GetNextCardNum returns a String, while GetNextInvoiceNum, GetNextItemNum and GetNextPONum
    ''' return an Integer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetNextCardNum(ByVal ua As PosCommon.UserAuth) As String

    ''' <summary>
    ''' Only ua is sent; the number comes back as an Integer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetNextInvoiceNum(ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function GetNextItemNum(ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Repeat_NM is an Integer passed through as it is. The same parameter appears on
    ''' GetNextPOFromList, GetNextPONameFromList, GetNextPromoFromList, GetNextPromoNameFromList,
    ''' GetNextSubMenuFromList and GetWarehouseID.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetNextLocationFromWarehouse(ByVal Warehouse_ID As Integer, ByVal Item_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Cost is the only Decimal among the four inputs. PO_ID, Item_ID and WarehouseID are adjacent
    ''' Integers.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetNextPODtlID(ByVal PO_ID As Integer, ByVal Item_ID As Integer, ByVal WarehouseID As Integer, ByVal Cost As Decimal, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Returns an Integer, while GetNextPONameFromList takes the same inputs and returns a String.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetNextPOFromList(ByVal Item_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' String-returning twin of GetNextPOFromList, with identical inputs.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetNextPONameFromList(ByVal Item_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As String

    <System.ServiceModel.OperationContract()> _
    Function GetNextPONum(ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Integer-returning read keyed by Item_ID.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetNextPromoFromList(ByVal Item_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Unlike GetNextPromoFromList, which takes Item_ID, this one takes Promo_ID as its first
    ''' argument.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetNextPromoNameFromList(ByVal Promo_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As String

    ''' <summary>
    ''' Same Item_ID and Repeat_NM inputs as the PO and promo list reads, with an Integer result.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetNextSubMenuFromList(ByVal Item_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function GetNotifications(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoNotification()

    <System.ServiceModel.OperationContract()> _
    Function GetNotificationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoNotification()

    ''' <summary>
    ''' Takes the last sync date and returns a single String rather than a dto array.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetObjectsModified(ByVal LastSyncDate As Date, ByVal ua As PosCommon.UserAuth) As String

    ''' <summary>
    ''' Returns a Decimal for one item and warehouse pair.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetOnOrderQty(ByVal itemId As Integer, ByVal WarehouseId As Integer, ByVal ua As PosCommon.UserAuth) As Decimal

    <System.ServiceModel.OperationContract()> _
    Function GetOpenVendorInvoiceItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOpenVendorInvoiceItem()

    <System.ServiceModel.OperationContract()> _
    Function GetOpenVendorInvoiceItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOpenVendorInvoiceItem()

    <System.ServiceModel.OperationContract()> _
    Function GetOptionsCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetOptionsCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetOptionsValuess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsValues()

    <System.ServiceModel.OperationContract()> _
    Function GetOptionsValuesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsValues()

    <System.ServiceModel.OperationContract()> _
    Function GetOrderKits(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOrderKit()

    <System.ServiceModel.OperationContract()> _
    Function GetOrderKitWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOrderKit()

    ''' <summary>
    ''' POS_Ref_Pymt and RefPymt (further down) are distinct dto types with distinct operations.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetPOS_Ref_Pymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPOS_Ref_Pymt()

    <System.ServiceModel.OperationContract()> _
    Function GetPOS_Ref_PymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPOS_Ref_Pymt()

    <System.ServiceModel.OperationContract()> _
    Function GetPosAdminSettings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPosAdminSetting()

    <System.ServiceModel.OperationContract()> _
    Function GetPosAdminSettingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPosAdminSetting()

    ''' <summary>
    ''' Store price rows; HQPrice, RefPrice and TabletPrice are separate types with their own
    ''' operations.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetPrices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPrice()

    <System.ServiceModel.OperationContract()> _
    Function GetPriceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPrice()

    <System.ServiceModel.OperationContract()> _
    Function GetPromoItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromoItem()

    <System.ServiceModel.OperationContract()> _
    Function GetPromoItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromoItem()

    <System.ServiceModel.OperationContract()> _
    Function GetPromos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromo()

    <System.ServiceModel.OperationContract()> _
    Function GetPromoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromo()

    ''' <summary>
    ''' Punch rows are read here, and written by Punch, AddPunches, DeactivatePunch and
    ''' UpdatePunchs.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetPunchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPunch()

    <System.ServiceModel.OperationContract()> _
    Function GetPunchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPunch()

    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseOrderDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrderDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseOrderDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrderDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseOrders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrder()

    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseOrderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrder()

    ''' <summary>
    ''' Same parameters and return type as GetPurchaseOrderWithDetails; the variant is picked by
    ''' operation name alone.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseOrderWithDetailsNotEqualZero(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrder()

    ''' <summary>
    ''' The three purchase tool detail families (item, sale, warehouse) each have their own dto type
    ''' and update operation.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseToolItemDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseToolItemDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseToolItemDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseToolItemDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseToolSaleDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseToolSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseToolSaleDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseToolSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseToolWarehouseDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseToolWarehouseDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetPurchaseToolWarehouseDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseToolWarehouseDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetPymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPymt()

    <System.ServiceModel.OperationContract()> _
    Function GetPymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPymt()

    <System.ServiceModel.OperationContract()> _
    Function GetReceiveLocators(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReceiveLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetReceiveLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReceiveLocator()

    ''' <summary>
    ''' Ref_Button_Sizes keeps its underscore and still gets the extra s, giving Sizess.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRef_Button_Sizess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_Button_Sizes()

    <System.ServiceModel.OperationContract()> _
    Function GetRef_Button_SizesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_Button_Sizes()

    <System.ServiceModel.OperationContract()> _
    Function GetRef_Files(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_File()

    <System.ServiceModel.OperationContract()> _
    Function GetRef_FileWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_File()

    <System.ServiceModel.OperationContract()> _
    Function GetRefAccountingPayCodess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAccountingPayCodes()

    <System.ServiceModel.OperationContract()> _
    Function GetRefAccountingPayCodesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAccountingPayCodes()

    <System.ServiceModel.OperationContract()> _
    Function GetRefAddresss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAddress()

    <System.ServiceModel.OperationContract()> _
    Function GetRefAddressWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAddress()

    <System.ServiceModel.OperationContract()> _
    Function GetRefAdjusts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjust()

    ''' <summary>
    ''' Declared between GetRefAdjusts and GetRefAdjustWithDetails purely because of sort order.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRefAdjustStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjustSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefAdjustStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjustSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefAdjustWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjust()

    <System.ServiceModel.OperationContract()> _
    Function GetRefArchiveDBs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefArchiveDB()

    <System.ServiceModel.OperationContract()> _
    Function GetRefArchiveDBWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefArchiveDB()

    ''' <summary>
    ''' Only a list read is declared for dtoRefCardCo; this contract has no WithDetails or Update
    ''' operation for it.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRefCardCos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCardCo()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCountStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCountSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCountStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCountSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustGroups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustGroup()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustGroupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustGroup()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomer()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomerWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomer()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomLabelNames(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomLabelName()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomLabelNameWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomLabelName()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustoms(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustom()

    ''' <summary>
    ''' The lower-case ref in GetrefCustomUserDropdown13s (and in 14, 17 and 28, along with their
    ''' dto types) is part of the name. WCF operation and type names are case-sensitive, so the
    ''' casing must match the service exactly.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetrefCustomUserDropdown13s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown13()

    <System.ServiceModel.OperationContract()> _
    Function GetrefCustomUserDropdown13WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown13()

    <System.ServiceModel.OperationContract()> _
    Function GetrefCustomUserDropdown14s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown14()

    <System.ServiceModel.OperationContract()> _
    Function GetrefCustomUserDropdown14WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown14()

    <System.ServiceModel.OperationContract()> _
    Function GetrefCustomUserDropdown17s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown17()

    <System.ServiceModel.OperationContract()> _
    Function GetrefCustomUserDropdown17WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown17()

    ''' <summary>
    ''' Dropdown numbering is sparse (1 to 8, 13, 14, 17, 27 and 28), and each number has its own
    ''' dto type and its own operations.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown1s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown1()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown1WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown1()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown27s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown27()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown27WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown27()

    <System.ServiceModel.OperationContract()> _
    Function GetrefCustomUserDropdown28s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown28()

    <System.ServiceModel.OperationContract()> _
    Function GetrefCustomUserDropdown28WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown28()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown2s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown2()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown2WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown2()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown3s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown3()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown3WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown3()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown4s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown4()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown4WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown4()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown5s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown5()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown5WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown5()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown6s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown6()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown6WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown6()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown7s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown7()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown7WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown7()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown8s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown8()

    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomUserDropdown8WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown8()

    ''' <summary>
    ''' GetRefCustomWithDetails comes after all the dropdown reads because of sort order, although
    ''' it pairs with GetRefCustoms.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRefCustomWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustom()

    <System.ServiceModel.OperationContract()> _
    Function GetRefDiscountLevels(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefDiscountLevel()

    <System.ServiceModel.OperationContract()> _
    Function GetRefDiscountLevelWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefDiscountLevel()

    <System.ServiceModel.OperationContract()> _
    Function GetRefDiscountTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefDiscountType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefDiscountTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefDiscountType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefImportTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefImportType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefImportTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefImportType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefInvoiceStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefInvoiceSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefInvoiceStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefInvoiceSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefItem()

    <System.ServiceModel.OperationContract()> _
    Function GetRefItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefItem()

    <System.ServiceModel.OperationContract()> _
    Function GetRefKeyActions(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefKeyAction()

    <System.ServiceModel.OperationContract()> _
    Function GetRefKeyActionWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefKeyAction()

    <System.ServiceModel.OperationContract()> _
    Function GetRefLocBins(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocBin()

    <System.ServiceModel.OperationContract()> _
    Function GetRefLocBinWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocBin()

    <System.ServiceModel.OperationContract()> _
    Function GetRefLocLevels(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocLevel()

    <System.ServiceModel.OperationContract()> _
    Function GetRefLocLevelWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocLevel()

    <System.ServiceModel.OperationContract()> _
    Function GetRefLocRows(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocRow()

    <System.ServiceModel.OperationContract()> _
    Function GetRefLocRowWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocRow()

    <System.ServiceModel.OperationContract()> _
    Function GetRefLotStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLotSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefLotStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLotSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefMfgOrderStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgOrderSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefMfgOrderStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgOrderSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefMfgTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefMfgTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefMixMatchCriterias(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMixMatchCriteria()

    <System.ServiceModel.OperationContract()> _
    Function GetRefMixMatchCriteriaWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMixMatchCriteria()

    <System.ServiceModel.OperationContract()> _
    Function GetRefMixMatchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMixMatch()

    <System.ServiceModel.OperationContract()> _
    Function GetRefMixMatchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMixMatch()

    <System.ServiceModel.OperationContract()> _
    Function GetRefNutritionFactss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefNutritionFacts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefNutritionFactsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefNutritionFacts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPOSAdminSettings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSAdminSetting()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPOSAdminSettingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSAdminSetting()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPOStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPOStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPrices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPrice()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPriceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPrice()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPromoTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPromoType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPromoTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPromoType()

    ''' <summary>
    ''' GetRefPunchs and GetRefPunchWithDetails are split apart by GetRefPunchTypes because of
    ''' sorting.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRefPunchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunch()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPunchTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunchType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPunchTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunchType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPunchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunch()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPymt()

    <System.ServiceModel.OperationContract()> _
    Function GetRefPymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPymt()

    <System.ServiceModel.OperationContract()> _
    Function GetRefReceiveStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefReceiveSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefReceiveStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefReceiveSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefSaleDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetRefSaleDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSaleDtl()

    ''' <summary>
    ''' Statuss: the plural rule appends s even to names that already end in s.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRefScaleBatchStatuss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScaleBatchStatus()

    <System.ServiceModel.OperationContract()> _
    Function GetRefScaleBatchStatusWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScaleBatchStatus()

    <System.ServiceModel.OperationContract()> _
    Function GetRefScaleDepts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScaleDept()

    <System.ServiceModel.OperationContract()> _
    Function GetRefScaleDeptWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScaleDept()

    <System.ServiceModel.OperationContract()> _
    Function GetRefScaleLocationTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScaleLocationType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefScaleLocationTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScaleLocationType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefScales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScale()

    <System.ServiceModel.OperationContract()> _
    Function GetRefScaleWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScale()

    <System.ServiceModel.OperationContract()> _
    Function GetRefSecurityTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSecurityType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefSecurityTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSecurityType()

    ''' <summary>
    ''' RefSetting and RefSettingsType are separate types, and so are Setting and V_Setting.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRefSettings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSetting()

    <System.ServiceModel.OperationContract()> _
    Function GetRefSettingsTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSettingsType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefSettingsTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSettingsType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefSettingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSetting()

    <System.ServiceModel.OperationContract()> _
    Function GetRefShipTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefShipType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefShipTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefShipType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefStores(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefStore()

    <System.ServiceModel.OperationContract()> _
    Function GetRefStoreWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefStore()

    <System.ServiceModel.OperationContract()> _
    Function GetRefTaxCodes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTaxCode()

    <System.ServiceModel.OperationContract()> _
    Function GetRefTaxCodeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTaxCode()

    <System.ServiceModel.OperationContract()> _
    Function GetRefTerms(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTerm()

    <System.ServiceModel.OperationContract()> _
    Function GetRefTermWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTerm()

    <System.ServiceModel.OperationContract()> _
    Function GetRefTicketTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTicketType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefTicketTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTicketType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefTransferStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTransferSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefTransferStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTransferSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefUnits(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUnit()

    <System.ServiceModel.OperationContract()> _
    Function GetRefUnitWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUnit()

    <System.ServiceModel.OperationContract()> _
    Function GetRefUPCs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUPC()

    <System.ServiceModel.OperationContract()> _
    Function GetRefUPCWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUPC()

    <System.ServiceModel.OperationContract()> _
    Function GetRefVariantTypess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVariantTypes()

    <System.ServiceModel.OperationContract()> _
    Function GetRefVariantTypesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVariantTypes()

    <System.ServiceModel.OperationContract()> _
    Function GetRefVendorInvoiceExpenses(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVendorInvoiceExpense()

    <System.ServiceModel.OperationContract()> _
    Function GetRefVendorInvoiceExpenseWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVendorInvoiceExpense()

    <System.ServiceModel.OperationContract()> _
    Function GetRefVendorInvoiceStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVendorInvoiceSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefVendorInvoiceStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVendorInvoiceSts()

    <System.ServiceModel.OperationContract()> _
    Function GetRefWarehouseLocTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWarehouseLocType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefWarehouseLocTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWarehouseLocType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefWebCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetRefWebCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetRefWebTagss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTags()

    <System.ServiceModel.OperationContract()> _
    Function GetRefWebTagsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTags()

    <System.ServiceModel.OperationContract()> _
    Function GetRefWebTemplates(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTemplate()

    <System.ServiceModel.OperationContract()> _
    Function GetRefWebTemplateWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTemplate()

    <System.ServiceModel.OperationContract()> _
    Function GetRefWebTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefWebTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebType()

    <System.ServiceModel.OperationContract()> _
    Function GetRefZones(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefZone()

    <System.ServiceModel.OperationContract()> _
    Function GetRefZoneWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefZone()

    ''' <summary>
    ''' Batch deposits and batch settles have list reads here and update operations further down,
    ''' but no WithDetails read.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRegBalBatchDeposits(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchDeposit()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalBatchSettles(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSettle()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalBatchSetupDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetupDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalBatchSetupDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetupDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalBatchSetups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetup()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalBatchSetupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetup()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalBillBreakDowns(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBillBreakDown()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalBillBreakDownWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBillBreakDown()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalCardPymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalCardPymt()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalCardPymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalCardPymt()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalChecks(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalCheck()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalCheckWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalCheck()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalNonCardPymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalNonCardPymt()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalNonCardPymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalNonCardPymt()

    ''' <summary>
    ''' GetRegBals and GetRegBalWithDetails bracket the RegBalSummary reads because of sort order.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRegBals(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBal()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalSummarys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary()

    ''' <summary>
    ''' A RegBalSummary has three detail reads: this one by Id alone, and the OneReg and OneUser
    ''' variants that add a second Integer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRegBalSummaryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary()

    ''' <summary>
    ''' RegNoNr is a second Integer after Id, so the two can be swapped without a compile error.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRegBalSummaryWithDetailsOneReg(ByVal Id As Integer, ByVal RegNoNr As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary()

    ''' <summary>
    ''' Same shape as the OneReg variant, with UserID as the second Integer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetRegBalSummaryWithDetailsOneUser(ByVal Id As Integer, ByVal UserID As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary()

    <System.ServiceModel.OperationContract()> _
    Function GetRegBalWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBal()

    <System.ServiceModel.OperationContract()> _
    Function GetRegs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReg()

    <System.ServiceModel.OperationContract()> _
    Function GetRegWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReg()

    <System.ServiceModel.OperationContract()> _
    Function GetReportCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportCategory()

    ''' <summary>
    ''' Unlike the other WithDetails reads, this one takes a DataQuery rather than an Id, so it is
    ''' called like a list read.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetReportCategoryWithDetails(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetReportNames(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportName()

    <System.ServiceModel.OperationContract()> _
    Function GetReportNameWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportName()

    <System.ServiceModel.OperationContract()> _
    Function GetReportParams(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportParam()

    <System.ServiceModel.OperationContract()> _
    Function GetReportParamWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportParam()

    <System.ServiceModel.OperationContract()> _
    Function GetReportSortParams(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportSortParam()

    <System.ServiceModel.OperationContract()> _
    Function GetReportSortParamWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportSortParam()

    <System.ServiceModel.OperationContract()> _
    Function GetSaleDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetSaleDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetSales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSale()

    ''' <summary>
    ''' Takes a NumberOfDays count; GetSalesForPastXDaysByDateRange below takes explicit StartDate
    ''' and EndDate instead. Both return an Integer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetSalesForPastXDays(ByVal Item_ID As Integer, ByVal Warehouse_ID As Integer, ByVal NumberOfDays As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' StartDate and EndDate share the DateTime type, so reversing them compiles, and the contract
    ''' gives no rule for an end date before the start date.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetSalesForPastXDaysByDateRange(ByVal Item_ID As Integer, ByVal Warehouse_ID As Integer, ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function GetSalesSumByDates(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSalesSumByDate()

    <System.ServiceModel.OperationContract()> _
    Function GetSalesSumByDateWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSalesSumByDate()

    <System.ServiceModel.OperationContract()> _
    Function GetSaleWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSale()

    ''' <summary>
    ''' Takes one Date and returns one Date; no store or item context is sent.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetSameWeekdayPreviousYearWithTimeStamp(ByVal FirstDate As Date, ByVal ua As PosCommon.UserAuth) As Date

    <System.ServiceModel.OperationContract()> _
    Function GetScaleBatchDetails(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleBatchDetail()

    <System.ServiceModel.OperationContract()> _
    Function GetScaleBatchDetailWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleBatchDetail()

    ''' <summary>
    ''' ScaleBatch, ScaleBatchDetail, V_ScaleBatch and V_ScaleBatchDtl are four separate dto types
    ''' with separate reads.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetScaleBatchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleBatch()

    <System.ServiceModel.OperationContract()> _
    Function GetScaleBatchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleBatch()

    <System.ServiceModel.OperationContract()> _
    Function GetScaleLabelMappings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLabelMapping()

    <System.ServiceModel.OperationContract()> _
    Function GetScaleLabelMappingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLabelMapping()

    <System.ServiceModel.OperationContract()> _
    Function GetScaleLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetScaleLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetScales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScale()

    <System.ServiceModel.OperationContract()> _
    Function GetScaleWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScale()

    <System.ServiceModel.OperationContract()> _
    Function GetSecurityLogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityLog()

    <System.ServiceModel.OperationContract()> _
    Function GetSecurityLogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityLog()

    <System.ServiceModel.OperationContract()> _
    Function GetSecurityObjects(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityObject()

    <System.ServiceModel.OperationContract()> _
    Function GetSecurityObjectWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityObject()

    <System.ServiceModel.OperationContract()> _
    Function GetSettings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSetting()

    <System.ServiceModel.OperationContract()> _
    Function GetSettingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSetting()

    ''' <summary>
    ''' Shipments is already plural, and the append-s rule still applies, giving Shipmentss.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetShipmentss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoShipments()

    <System.ServiceModel.OperationContract()> _
    Function GetShipmentsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoShipments()

    <System.ServiceModel.OperationContract()> _
    Function GetStoreCatalogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreCatalog()

    <System.ServiceModel.OperationContract()> _
    Function GetStoreCatalogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreCatalog()

    <System.ServiceModel.OperationContract()> _
    Function GetStoreLiveTimers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreLiveTimer()

    <System.ServiceModel.OperationContract()> _
    Function GetStoreLiveTimerWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreLiveTimer()

    ''' <summary>
    ''' Returns one Decimal for an ItemID, a Store_ID and a PriceDate. ItemID and Store_ID are
    ''' adjacent Integers.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetStorePrice(ByVal ItemID As Integer, ByVal Store_ID As Integer, ByVal PriceDate As Date, ByVal ua As PosCommon.UserAuth) As Decimal

    <System.ServiceModel.OperationContract()> _
    Function GetSubCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetSubCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetSubMenuHeaders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubMenuHeader()

    <System.ServiceModel.OperationContract()> _
    Function GetSubMenuHeaderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubMenuHeader()

    <System.ServiceModel.OperationContract()> _
    Function GetSubMenus(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubMenu()

    <System.ServiceModel.OperationContract()> _
    Function GetSubMenuWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubMenu()

    ''' <summary>
    ''' Four Integers in a row (WarehouseID, ItemID, DaysToShip, DaysToNextorder) with a Decimal
    ''' result; named arguments avoid a silent swap.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetSuggestedOrderQty(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal DaysToShip As Integer, ByVal DaysToNextorder As Integer, ByVal ua As PosCommon.UserAuth) As Decimal

    ''' <summary>
    ''' GetSyncMod takes a Vendor_ID and GetSyncRequestID takes a SyncTable String; both return an
    ''' Integer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetSyncMod(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function GetSyncRequestID(ByVal SyncTable As String, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function GetSyncs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSync()

    <System.ServiceModel.OperationContract()> _
    Function GetSyncWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSync()

    ''' <summary>
    ''' The Tablet-prefixed operations form their own family of dtoTablet types, parallel to the
    ''' store-level and HQ families.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetTabletAddresss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletAddress()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletAddressWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletAddress()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletInventoryCountDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCountDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletInventoryCountDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCountDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletInventoryCounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCount()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletInventoryCountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCount()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletItem()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletItem()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletPrices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPrice()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletPriceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPrice()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletPurchaseOrderDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrderDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletPurchaseOrderDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrderDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletPurchaseOrders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrder()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletPurchaseOrderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrder()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletUPCs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletUPC()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletUPCWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletUPC()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletVendorPartNos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendorPartNo()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletVendorPartNoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendorPartNo()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletVendorss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendors()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletVendorsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendors()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletWarehouses(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletWarehouse()

    <System.ServiceModel.OperationContract()> _
    Function GetTabletWarehouseWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletWarehouse()

    <System.ServiceModel.OperationContract()> _
    Function GetTaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTax()

    <System.ServiceModel.OperationContract()> _
    Function GetTaxStores(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTaxStore()

    <System.ServiceModel.OperationContract()> _
    Function GetTaxStoreWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTaxStore()

    <System.ServiceModel.OperationContract()> _
    Function GetTaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTax()

    <System.ServiceModel.OperationContract()> _
    Function GetTaxZones(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTaxZone()

    <System.ServiceModel.OperationContract()> _
    Function GetTaxZoneWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTaxZone()

    ''' <summary>
    ''' Tbl_InventoryReceiveDtl is a separate dto type from InventoryReceiveDtl, with its own read
    ''' and update operations.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetTbl_InventoryReceiveDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTbl_InventoryReceiveDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetTbl_InventoryReceiveDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTbl_InventoryReceiveDtl()

    ''' <summary>
    ''' Same WarehouseID-then-ItemID order and Integer result as the other InvenSales reads.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetThisWeekInvenSales(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function GetTimePeriods(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTimePeriod()

    <System.ServiceModel.OperationContract()> _
    Function GetTimePeriodWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTimePeriod()

    <System.ServiceModel.OperationContract()> _
    Function GetTransferDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransferDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetTransferDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransferDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetTransfers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransfer()

    <System.ServiceModel.OperationContract()> _
    Function GetTransferWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransfer()

    ''' <summary>
    ''' Same WarehouseID-then-ItemID order and Integer result as the other InvenSales reads.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetTwoWeeksAgoWeekInvenSales(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function GetUPCs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPC()

    <System.ServiceModel.OperationContract()> _
    Function GetUPCSearchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPCSearch()

    <System.ServiceModel.OperationContract()> _
    Function GetUPCSearchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPCSearch()

    <System.ServiceModel.OperationContract()> _
    Function GetUPCWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPC()

    <System.ServiceModel.OperationContract()> _
    Function GetUserActions(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserAction()

    <System.ServiceModel.OperationContract()> _
    Function GetUserActionWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserAction()

    <System.ServiceModel.OperationContract()> _
    Function GetUserObjects(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserObject()

    <System.ServiceModel.OperationContract()> _
    Function GetUserObjectWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserObject()

    ''' <summary>
    ''' GetUserPasswords takes ua, while GetUserPasswordsSalt below takes the same DataQuery with a
    ''' key String in place of ua.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetUserPasswords(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserPassword()

    ''' <summary>
    ''' No UserAuth: the second argument is a key String. The same pattern appears on GetUserSalt,
    ''' GetUserWithDetailsSalt and UpdateUserPasswordsSalt.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetUserPasswordsSalt(ByVal dq As GalriVik.DataQuery, ByVal key As String) As PosCommon.dtoUserPassword()

    <System.ServiceModel.OperationContract()> _
    Function GetUserPasswordWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserPassword()

    <System.ServiceModel.OperationContract()> _
    Function GetUsers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUser()

    ''' <summary>
    ''' Key-based counterpart of GetUsers, taking the same DataQuery.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetUserSalt(ByVal dq As GalriVik.DataQuery, ByVal key As String) As PosCommon.dtoUser()

    <System.ServiceModel.OperationContract()> _
    Function GetUserWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUser()

    ''' <summary>
    ''' Key-based counterpart of GetUserWithDetails, with the same Id-in, array-out shape.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetUserWithDetailsSalt(ByVal Id As Integer, ByVal key As String) As PosCommon.dtoUser()

    ''' <summary>
    ''' The V_-prefixed reads use their own dtoV_ types but share the DataQuery-in, array-out shape
    ''' of the table reads.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingBatchInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingBatchInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingBatchInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingBatchInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingHouseCharges(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHouseCharge()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingHouseChargeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHouseCharge()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingHousePymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHousePymt()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingHousePymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHousePymt()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingInventoryAdjusts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryAdjust()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingInventoryAdjustWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryAdjust()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingInventoryCostAdjusts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCostAdjust()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingInventoryCostAdjustWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCostAdjust()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingInventoryCounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCount()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingInventoryCountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCount()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingMfgWorkOrders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingMfgWorkOrder()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingMfgWorkOrderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingMfgWorkOrder()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingObjectss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingObjects()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingObjectsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingObjects()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingReceives(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingReceive()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingReceiveWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingReceive()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingRegBalDepositss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingRegBalDeposits()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingRegBalDepositsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingRegBalDeposits()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingRegBalSummarys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingRegBalSummary()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingRegBalSummaryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingRegBalSummary()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingTransfers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingTransfer()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingTransferWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingTransfer()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingVendorInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingVendorInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AccountingVendorInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingVendorInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ActiveLocChecks(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ActiveLocCheck()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ActiveLocCheckWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ActiveLocCheck()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AppliedPymtss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AppliedPymts()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AppliedPymtsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AppliedPymts()

    ''' <summary>
    ''' The audit report reads (large discount, price overrides, removed items, return sales, voided
    ''' sales) each use a separate dto type.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_AuditLargeDiscountReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditLargeDiscountReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AuditLargeDiscountReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditLargeDiscountReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AuditPriceOverridesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditPriceOverridesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AuditPriceOverridesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditPriceOverridesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AuditRemovedItemsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditRemovedItemsReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AuditRemovedItemsReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditRemovedItemsReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AuditReturnSalesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditReturnSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AuditReturnSalesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditReturnSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AuditVoidedSalesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditVoidedSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_AuditVoidedSalesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditVoidedSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_BatchTotals(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_BatchTotal()

    <System.ServiceModel.OperationContract()> _
    Function GetV_BatchTotalWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_BatchTotal()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CatalogItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CatalogItem()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CatalogItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CatalogItem()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Categorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Category()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Category()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Costs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Cost()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CostWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Cost()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CurrentSpecialPricesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CurrentSpecialPricesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CurrentSpecialPricesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CurrentSpecialPricesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustInfoForInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustInfoForInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustInfoForInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustInfoForInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Customer_Contacts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Customer_Contact()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Customer_ContactWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Customer_Contact()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerAgingReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerAgingReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerAgingReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerAgingReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerBalanceInfos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerBalanceInfo()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerBalanceInfoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerBalanceInfo()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerLookups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerLookup()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerLookupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerLookup()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerPaymentBalanceReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPaymentBalanceReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerPaymentBalanceReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPaymentBalanceReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerPymtBalanceLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymtBalanceLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerPymtBalanceLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymtBalanceLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerPymtBalances(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymtBalance()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerPymtBalanceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymtBalance()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerPymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymt()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerPymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymt()

    ''' <summary>
    ''' GetV_Customers and GetV_CustomerWithDetails are separated by the customer report reads
    ''' because of sorting.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_Customers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Customer()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerSalesBySalesPersonReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesBySalesPersonReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerSalesBySalesPersonReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesBySalesPersonReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerSalesDetailReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesDetailReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerSalesDetailReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesDetailReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerSalesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerSalesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomerWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Customer()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomLabelNames(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomLabelName()

    <System.ServiceModel.OperationContract()> _
    Function GetV_CustomLabelNameWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomLabelName()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Dashboards(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Dashboard()

    <System.ServiceModel.OperationContract()> _
    Function GetV_DashboardWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Dashboard()

    <System.ServiceModel.OperationContract()> _
    Function GetV_DeadStockReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DeadStockReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_DeadStockReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DeadStockReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_DeptSalesTotals(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DeptSalesTotal()

    <System.ServiceModel.OperationContract()> _
    Function GetV_DeptSalesTotalWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DeptSalesTotal()

    <System.ServiceModel.OperationContract()> _
    Function GetV_DiscountSummaryReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DiscountSummaryReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_DiscountSummaryReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DiscountSummaryReport()

    ''' <summary>
    ''' The three gift card report views each have their own dto type and are not interchangeable.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_GiftCardActivityReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardActivityReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_GiftCardActivityReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardActivityReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_GiftCardBalancesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardBalancesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_GiftCardBalancesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardBalancesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_GiftCardDailyReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardDailyReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_GiftCardDailyReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardDailyReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_GLEntriesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GLEntriesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_GLEntriesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GLEntriesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_GroupByVendorSalesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GroupByVendorSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_GroupByVendorSalesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GroupByVendorSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_HouseChargeDailyReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargeDailyReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_HouseChargeDailyReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargeDailyReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_HouseChargesAndPymtsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargesAndPymtsReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_HouseChargesAndPymtsReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargesAndPymtsReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_HousePymtSaleDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HousePymtSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_HousePymtSaleDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HousePymtSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_HQPriceComparisonReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQPriceComparisonReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_HQPriceComparisonReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQPriceComparisonReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_HQVendorCatalogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQVendorCatalog()

    <System.ServiceModel.OperationContract()> _
    Function GetV_HQVendorCatalogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQVendorCatalog()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Inventory_Itemss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory_Items()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Inventory_ItemsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory_Items()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryActivityReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryActivityReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryActivityReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryActivityReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryAdjustByAccountSetReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustByAccountSetReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryAdjustByAccountSetReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustByAccountSetReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryAdjustDtlReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustDtlReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryAdjustDtlReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustDtlReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryAdjustmentReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustmentReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryAdjustmentReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustmentReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryAdjustSummaryReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustSummaryReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryAdjustSummaryReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustSummaryReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryChangeByAccountSetReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryChangeByAccountSetReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryChangeByAccountSetReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryChangeByAccountSetReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryCountReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryCountReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryCountReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryCountReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryExpirationReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryExpirationReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryExpirationReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryExpirationReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryItemsByLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsByLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryItemsByLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsByLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryItemsReceivingReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsReceivingReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryItemsReceivingReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsReceivingReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryLocationAmounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmount()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryLocationAmountSummarys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmountSummary()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryLocationAmountSummaryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmountSummary()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryLocationAmountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmount()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryLocators(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryLocatorWarehouses(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocatorWarehouse()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryLocatorWarehouseWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocatorWarehouse()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryReceiptReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiptReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryReceiptReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiptReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryReceiveActivitys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiveActivity()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryReceiveActivityWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiveActivity()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryReceiveReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiveReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryReceiveReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiveReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryReorderReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReorderReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryReorderReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReorderReport()

    ''' <summary>
    ''' GetV_Inventorys is followed by other V_Inventory reads before its WithDetails counterpart.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_Inventorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventorySystemAdjustedToZeroReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventorySystemAdjustedToZeroReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventorySystemAdjustedToZeroReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventorySystemAdjustedToZeroReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryTransferActivitys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryTransferActivity()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryTransferActivityWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryTransferActivity()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryTurnsByCategoryReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryTurnsByCategoryReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryTurnsByCategoryReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryTurnsByCategoryReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryValuationByAccountReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByAccountReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryValuationByAccountReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByAccountReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryValuationByItemReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByItemReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryValuationByItemReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByItemReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryValueByWarehouseReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValueByWarehouseReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryValueByWarehouseReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValueByWarehouseReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InventoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InvoiceItemTagss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceItemTags()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InvoiceItemTagsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceItemTags()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InvoiceLocBalances(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceLocBalance()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InvoiceLocBalanceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceLocBalance()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InvoicePickSheetReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoicePickSheetReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_InvoicePickSheetReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoicePickSheetReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemCaseCostLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemCaseCostLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemCaseCostLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemCaseCostLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemDepreciations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemDepreciation()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemDepreciationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemDepreciation()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemDiscountReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemDiscountReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemDiscountReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemDiscountReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemInventoryActivitys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemInventoryActivity()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemInventoryActivityWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemInventoryActivity()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemLastCountLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastCountLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemLastCountLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastCountLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemLastSoldLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSoldLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemLastSoldLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSoldLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemLastSolds(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSold()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemLastSoldWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSold()

    ''' <summary>
    ''' The list read returns an array of dtoV_ItemLite, but the detail read below returns a single
    ''' dtoV_ItemLite.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLite()

    ''' <summary>
    ''' Differs from the other detail reads in two ways: id is a Decimal rather than an Integer, and
    ''' the result is one dtoV_ItemLite rather than an array, so the caller gets the object itself
    ''' instead of indexing element 0.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemLiteWithDetails(ByVal id As Decimal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLite

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemLocators(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemMinMaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMinMax()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemMinMaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMinMax()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemMonthSales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMonthSale()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemMonthSaleWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMonthSale()

    ''' <summary>
    ''' An update operation declared among the reads because of sort order. It takes and returns
    ''' dtoV_ItemMonthSale arrays, like the other Update operations.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemMonthSales(ByVal dto() As PosCommon.dtoV_ItemMonthSale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMonthSale()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemOptionsLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemOptionsLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemOptionsLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemOptionsLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemPriceChecks(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemPriceCheck()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemPriceCheckWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemPriceCheck()

    ''' <summary>
    ''' GetV_Items pairs with GetV_ItemWithDetails, which takes extra arguments.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_Items(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Item()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemSales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemSale()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemSaleWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemSale()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemsByWarehouseLocationReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemsByWarehouseLocationReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemsByWarehouseLocationReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemsByWarehouseLocationReport()

    ''' <summary>
    ''' Besides Id and ua this takes StoreID and a Boolean MultiStore, with ua in the middle; it is
    ''' the only V_ detail read with these extra parameters.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_ItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth, ByVal StoreID As Integer, ByVal MultiStore As Boolean) As PosCommon.dtoV_Item()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Last_Order_Dates(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Last_Order_Date()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Last_Order_DateWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Last_Order_Date()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Last_Rcvds(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Last_Rcvd()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Last_RcvdWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Last_Rcvd()

    <System.ServiceModel.OperationContract()> _
    Function GetV_LotDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_LotDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Lots(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Lot()

    <System.ServiceModel.OperationContract()> _
    Function GetV_LotTotalss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotTotals()

    <System.ServiceModel.OperationContract()> _
    Function GetV_LotTotalsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotTotals()

    <System.ServiceModel.OperationContract()> _
    Function GetV_LotWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Lot()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Mfg_Lovs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Mfg_Lov()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Mfg_LovWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Mfg_Lov()

    <System.ServiceModel.OperationContract()> _
    Function GetV_MfgDiscounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MfgDiscount()

    <System.ServiceModel.OperationContract()> _
    Function GetV_MfgDiscountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MfgDiscount()

    <System.ServiceModel.OperationContract()> _
    Function GetV_MfgOrderReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MfgOrderReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_MfgOrderReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MfgOrderReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_MinMaxMassChanges(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MinMaxMassChange()

    <System.ServiceModel.OperationContract()> _
    Function GetV_MinMaxMassChangeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MinMaxMassChange()

    <System.ServiceModel.OperationContract()> _
    Function GetV_MiscItemReportss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MiscItemReports()

    <System.ServiceModel.OperationContract()> _
    Function GetV_MiscItemReportsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MiscItemReports()

    <System.ServiceModel.OperationContract()> _
    Function GetV_MixMatchCriteriaDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MixMatchCriteriaDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_MixMatchCriteriaDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MixMatchCriteriaDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_NutritionFacts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_NutritionFact()

    <System.ServiceModel.OperationContract()> _
    Function GetV_NutritionFactWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_NutritionFact()

    <System.ServiceModel.OperationContract()> _
    Function GetV_OnInvoiceQtys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OnInvoiceQty()

    <System.ServiceModel.OperationContract()> _
    Function GetV_OnInvoiceQtyWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OnInvoiceQty()

    <System.ServiceModel.OperationContract()> _
    Function GetV_OpenReceivingDocss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingDocs()

    <System.ServiceModel.OperationContract()> _
    Function GetV_OpenReceivingDocsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingDocs()

    <System.ServiceModel.OperationContract()> _
    Function GetV_OpenReceivingSummaryReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingSummaryReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_OpenReceivingSummaryReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingSummaryReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_OpenRegisterBalancingReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenRegisterBalancingReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_OpenRegisterBalancingReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenRegisterBalancingReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_OptionValues(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OptionValue()

    <System.ServiceModel.OperationContract()> _
    Function GetV_OptionValueWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OptionValue()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PartsLists(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PartsList()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PartsListWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PartsList()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PaymentsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentsReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PaymentsReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentsReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PaymentTotals(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentTotal()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PaymentTotalWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentTotal()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PayoutsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PayoutsReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PayoutsReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PayoutsReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PickListDetails(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListDetail()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PickListDetailWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListDetail()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PickListGetItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListGetItem()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PickListGetItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListGetItem()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PickListItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListItem()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PickListItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListItem()

    ''' <summary>
    ''' The list read returns an array, but its detail read below does not.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_POItemsWithLocationsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_POItemsWithLocationsReport()

    ''' <summary>
    ''' id is a String and the result is a single dtoV_POItemsWithLocationsReport rather than an
    ''' array, unlike almost every other detail read.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_POItemsWithLocationsReportWithDetails(ByVal id As String, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_POItemsWithLocationsReport

    <System.ServiceModel.OperationContract()> _
    Function GetV_POReceiveSheetReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_POReceiveSheetReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_POReceiveSheetReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_POReceiveSheetReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Pos_Settings_Managers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Pos_Settings_Manager()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Pos_Settings_ManagerWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Pos_Settings_Manager()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PosJournalDetailLocators(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalDetailLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PosJournalDetailLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalDetailLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PosJournalLocators(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PosJournalLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PosRefFiles(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosRefFiles()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PosRefFilesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosRefFiles()

    ''' <summary>
    ''' GetV_Price_Changes and GetV_PriceChanges both return dtoV_Price_Change arrays; the two names
    ''' are separate operations with identical signatures.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_Price_Changes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Price_ChangeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change()

    ''' <summary>
    ''' Same parameter and result types as GetV_Price_Changes; only the name differs.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_PriceChanges(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change()

    ''' <summary>
    ''' Same signature as GetV_Price_ChangeWithDetails.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_PriceChangeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PricesStartingEndingReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PricesStartingEndingReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PricesStartingEndingReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PricesStartingEndingReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Productions(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Production()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ProductionWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Production()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PromoDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PromoDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PromoItemss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoItems()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PromoItemsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoItems()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PromoLocators(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PromoLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoLocator()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PromoSalesByItemReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoSalesByItemReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PromoSalesByItemReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoSalesByItemReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PromptForDescSaleDtlReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromptForDescSaleDtlReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PromptForDescSaleDtlReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromptForDescSaleDtlReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PunchAuditReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchAuditReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PunchAuditReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchAuditReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PunchDatess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchDates()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PunchDatesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchDates()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PunchesListReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchesListReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PunchesListReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchesListReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PymtDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PymtDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_PymtDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PymtDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_QBCustomers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBCustomer()

    <System.ServiceModel.OperationContract()> _
    Function GetV_QBCustomerWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBCustomer()

    <System.ServiceModel.OperationContract()> _
    Function GetV_QBEmployees(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBEmployee()

    <System.ServiceModel.OperationContract()> _
    Function GetV_QBEmployeeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBEmployee()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ReadyForProductionReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReadyForProductionReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ReadyForProductionReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReadyForProductionReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_RefLocBins(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_RefLocBin()

    <System.ServiceModel.OperationContract()> _
    Function GetV_RefLocBinWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_RefLocBin()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Regs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Reg()

    <System.ServiceModel.OperationContract()> _
    Function GetV_RegWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Reg()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ReportInventoryValueByItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReportInventoryValueByItem()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ReportInventoryValueByItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReportInventoryValueByItem()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Sale_Suspends(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale_Suspend()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Sale_SuspendWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale_Suspend()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SaleDiscountAnalysisReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDiscountAnalysisReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SaleDiscountAnalysisReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDiscountAnalysisReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SaleDtlAccountStatementReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlAccountStatementReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SaleDtlAccountStatementReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlAccountStatementReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SaleDtlLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SaleDtlLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SaleDtlSuspends(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlSuspend()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SaleDtlSuspendWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlSuspend()

    ''' <summary>
    ''' dtoV_Sale (here) and dtoV_Sales (GetV_Saless) are different types, so GetV_Sales and
    ''' GetV_Saless are not interchangeable despite their similar names.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_Sales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Sales_Summary_With_Margin_Discs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales_Summary_With_Margin_Disc()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Sales_Summary_With_Margin_DiscWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales_Summary_With_Margin_Disc()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesByCustomerInfoReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByCustomerInfoReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesByCustomerInfoReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByCustomerInfoReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesByTransTypeReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByTransTypeReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesByTransTypeReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByTransTypeReport()

    ''' <summary>
    ''' Returns dtoV_Sales. Its detail read is GetV_SalesWithDetails, while GetV_Sales pairs with
    ''' GetV_SaleWithDetails.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_Saless(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesSummaryWithTaxAndCustGroups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesSummaryWithTaxAndCustGroupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesSummaryWithTaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTax()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesSummaryWithTaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTax()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesTaxBreakdownReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxBreakdownReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesTaxBreakdownReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxBreakdownReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesTaxReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesTaxReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesTaxTotalReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxTotalReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesTaxTotalReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxTotalReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesWithLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesWithLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SalesWithLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesWithLocation()

    ''' <summary>
    ''' Takes a DBName String between Id and ua, so the caller names a database in the request; it
    ''' is the only detail read with such a parameter.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_SaleWithDetails(ByVal Id As Integer, ByVal DBName As String, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ScaleBatchDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleBatchDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ScaleBatchDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleBatchDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ScaleBatchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleBatch()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ScaleBatchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleBatch()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ScaleItemss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleItems()

    ''' <summary>
    ''' ScaleItemsWithAllPrices has its own dto type, which is also taken by UpdateScaleItem and
    ''' UpdateV_ScaleItemsWithAllPricess.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_ScaleItemsWithAllPricess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleItemsWithAllPrices()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ScaleItemsWithAllPricesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleItemsWithAllPrices()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ScaleItemsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleItems()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ScannedLotReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScannedLotReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_ScannedLotReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScannedLotReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SecurityLogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SecurityLog()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SecurityLogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SecurityLog()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Settings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Setting()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SettingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Setting()

    <System.ServiceModel.OperationContract()> _
    Function GetV_StoreBatchHQDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_StoreBatchHQDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_StoreBatchHQs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQ()

    <System.ServiceModel.OperationContract()> _
    Function GetV_StoreBatchHQWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQ()

    <System.ServiceModel.OperationContract()> _
    Function GetV_StoreCatalogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreCatalog()

    <System.ServiceModel.OperationContract()> _
    Function GetV_StoreCatalogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreCatalog()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SubMenuDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SubMenuDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SubMenuDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SubMenuDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SubMenus(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SubMenu()

    <System.ServiceModel.OperationContract()> _
    Function GetV_SubMenuWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SubMenu()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TabletItemTotals(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TabletItemTotal()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TabletItemTotalWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TabletItemTotal()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Taxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Tax()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Tax()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TopHundredReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopHundredReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TopHundredReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopHundredReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TopSixVendorItemReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorItemReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TopSixVendorItemReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorItemReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TopSixVendorReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TopSixVendorReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TransactionDiscountReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransactionDiscountReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TransactionDiscountReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransactionDiscountReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TransferAdminDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransferAdminDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TransferAdminDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransferAdminDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TransferPickSheetReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransferPickSheetReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_TransferPickSheetReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransferPickSheetReport()

    ''' <summary>
    ''' Three unapplied-payment views exist, with three dto types: dtoV_UnappliedPayments,
    ''' dtoV_UnappliedPymnt and dtoV_UnappliedPymtAmounts.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetV_UnappliedPaymentss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPayments()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UnappliedPaymentsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPayments()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UnappliedPymnts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymnt()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UnappliedPymntWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymnt()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UnappliedPymtAmountss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymtAmounts()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UnappliedPymtAmountsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymtAmounts()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Unpaid_Chargess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Unpaid_Charges()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Unpaid_ChargesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Unpaid_Charges()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UnpaidInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnpaidInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UnpaidInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnpaidInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetV_User_Contacts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User_Contact()

    <System.ServiceModel.OperationContract()> _
    Function GetV_User_ContactWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User_Contact()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UserAutoAuths(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserAutoAuth()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UserAutoAuthWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserAutoAuth()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Users(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UsersActiveReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UsersActiveReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UsersActiveReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UsersActiveReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UserStartingCashs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserStartingCash()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UserStartingCashWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserStartingCash()

    <System.ServiceModel.OperationContract()> _
    Function GetV_UserWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Vendor_Contacts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Vendor_Contact()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Vendor_ContactWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Vendor_Contact()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Vendor_LOVs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Vendor_LOV()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Vendor_LOVWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Vendor_LOV()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorCatalogHeaders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorCatalogHeader()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorCatalogHeaderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorCatalogHeader()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorCatalogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorCatalog()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorCatalogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorCatalog()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorInvoiceReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorInvoiceReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorInvoiceReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorInvoiceReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorMfgs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorMfg()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorMfgWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorMfg()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorOrderFormReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorOrderFormReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorOrderFormReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorOrderFormReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorPartNos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorPartNo()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorPartNoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorPartNo()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorPLUPartNos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorPLUPartNo()

    <System.ServiceModel.OperationContract()> _
    Function GetV_VendorPLUPartNoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorPLUPartNo()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Warehouse_Inventorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Warehouse_Inventory()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Warehouse_InventoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Warehouse_Inventory()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WarehouseChanges(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseChange()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WarehouseChangeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseChange()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WarehouseInventoryExpirationReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseInventoryExpirationReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WarehouseInventoryExpirationReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseInventoryExpirationReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WarehouseItemsWithExpirationReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseItemsWithExpirationReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WarehouseItemsWithExpirationReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseItemsWithExpirationReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WarehouseLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WarehouseLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Web_Item_Deactivates(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Web_Item_Deactivate()

    <System.ServiceModel.OperationContract()> _
    Function GetV_Web_Item_DeactivateWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Web_Item_Deactivate()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebInventoryAmountSummarys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebInventoryAmountSummary()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebInventoryAmountSummaryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebInventoryAmountSummary()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebItemImageLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImageLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebItemImageLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImageLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebItemImages(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImage()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebItemImageWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImage()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebItemsLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebItemsLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsLite()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebItemsWithSaless(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsWithSales()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebItemsWithSalesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsWithSales()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebTagss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebTags()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebTagsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebTags()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebVariantss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebVariants()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WebVariantsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebVariants()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WithPriorYearComparisonReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WithPriorYearComparisonReport()

    <System.ServiceModel.OperationContract()> _
    Function GetV_WithPriorYearComparisonReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WithPriorYearComparisonReport()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorAddresss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorAddress()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorAddressWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorAddress()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorCatalogHeaders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogHeader()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorCatalogHeaderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogHeader()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorCatalogNutritionFacts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogNutritionFact()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorCatalogNutritionFactWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogNutritionFact()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCategory()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorChanges(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorChange()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorChangeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorChange()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorInvoiceDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoiceDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorInvoiceDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoiceDtl()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorInvoiceExpenses(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoiceExpense()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorInvoiceExpenseWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoiceExpense()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoice()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorPartNos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorPartNo()

    <System.ServiceModel.OperationContract()> _
    Function GetVendorPartNoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorPartNo()

    ''' <summary>
    ''' Takes Item_ID and Repeat_NM, as the GetNext...FromList reads do, and returns an Integer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function GetWarehouseID(ByVal Item_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function GetWarehouseItemDetails(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouseItemDetail()

    <System.ServiceModel.OperationContract()> _
    Function GetWarehouseItemDetailWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouseItemDetail()

    <System.ServiceModel.OperationContract()> _
    Function GetWarehouseLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouseLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetWarehouseLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouseLocation()

    <System.ServiceModel.OperationContract()> _
    Function GetWarehouses(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouse()

    <System.ServiceModel.OperationContract()> _
    Function GetWarehouseWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouse()

    <System.ServiceModel.OperationContract()> _
    Function GetWebIntegrations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebIntegration()

    <System.ServiceModel.OperationContract()> _
    Function GetWebIntegrationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebIntegration()

    <System.ServiceModel.OperationContract()> _
    Function GetWebTagss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebTags()

    <System.ServiceModel.OperationContract()> _
    Function GetWebTagsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebTags()

    <System.ServiceModel.OperationContract()> _
    Function GetWebVariantss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebVariants()

    <System.ServiceModel.OperationContract()> _
    Function GetWebVariantsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebVariants()

    ''' <summary>
    ''' Returns Nullable(Of Date), so the reply can carry no date at all. Callers must check
    ''' HasValue before reading Value, because reading Value on an empty Nullable throws
    ''' InvalidOperationException.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function HelloFriend(ByVal ua As PosCommon.UserAuth) As System.Nullable(Of Date)

    ''' <summary>
    ''' CardNo and the dtoPymt come first, ua is third, and InvoiceId and a Boolean
    ''' CreateAccountingEntries follow. This Boolean contrasts with the String flags used elsewhere
    ''' in the contract.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function HousePymt(ByVal CardNo As String, ByVal p As PosCommon.dtoPymt, ByVal ua As PosCommon.UserAuth, ByVal InvoiceId As Integer, ByVal CreateAccountingEntries As Boolean) As Integer

    ''' <summary>
    ''' Only an Item_ID and ua go in; an Integer comes back.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function InactivateLocations(ByVal Item_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Qty_NR, Cost_NR and NewCost_NR are three adjacent Decimals, and Location_ID and
    ''' Inventory_In_ID are two adjacent Integers. A call with (id, 10, 2.5, 3.0, ...) and one with
    ''' (id, 10, 3.0, 2.5, ...) both compile, so named arguments are the only guard against a swap.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function InventoryCostAdjustment(ByVal Item_ID As Integer, ByVal Qty_NR As Decimal, ByVal Cost_NR As Decimal, ByVal NewCost_NR As Decimal, ByVal Location_ID As Integer, ByVal Inventory_In_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' A Sub taking only an invoice id; TransferAutoSetLocations has the same shape for transfers.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub InvoiceAutoSetLocations(ByVal InvoiceId As Integer, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' The source and destination ids are both Integer, so MergeInvoice(a, b, ua) and
    ''' MergeInvoice(b, a, ua) both compile with opposite direction.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function MergeInvoice(ByVal Source_Invoice_ID As Integer, ByVal Dest_Invoice_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Vendor_YN and Mfg_YN are adjacent String flags after the two ids, which carry the same swap
    ''' risk as in MergeInvoice.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function MergeVendor(ByVal Source_Vendor_ID As Integer, ByVal Dest_Vendor_ID As Integer, ByVal Vendor_YN As String, ByVal Mfg_YN As String, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' MergeCost is typed Integer, not Boolean or Decimal, so whatever it selects travels as a
    ''' number.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function MergeVendorCatalogItems(ByVal Vendor_ID As Integer, ByVal MergeCost As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Takes only a Vendor_ID, the same shape as MergeVendorCatalogNutrifacts.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function MergeVendorCatalogItemsByPLU(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function MergeVendorCatalogNutrifacts(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Ten parameters, with ua ninth and refPunchType last. PunchDT and ClientNow are adjacent
    ''' Dates, and refPunchCd, clientAddress, clientTx and ApprovedYn are four adjacent Strings, so
    ''' a misplaced argument compiles. refPunchType, which comes after ua, is the easiest one to
    ''' misplace.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function Punch(ByVal UserID As Integer, ByVal PunchDT As Date, ByVal ClientNow As Date, ByVal refPunchCd As String, ByVal clientAddress As String, ByVal clientTx As String, ByVal ApprovedYn As String, ByVal ChangeFromId As Integer, ByVal ua As PosCommon.UserAuth, ByVal refPunchType As String) As Integer

    ''' <summary>
    ''' Eight parameters: VendorID, then the Decimals Qty and TotalCost, then four Integer ids, then
    ''' ua.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function ReceiveUnprocessedInventory(ByVal VendorID As Integer, ByVal Qty As Decimal, ByVal TotalCost As Decimal, ByVal MfgID As Integer, ByVal CategoryID As Integer, ByVal LocationID As Integer, ByVal WarehouseID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' ua is second and UnLinkPayment_YN comes last.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function ReOpenInvoice(ByVal Invoice_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal UnLinkPayment_YN As String) As Integer

    ''' <summary>
    ''' QBO is a String that sits between Receive_ID and ua.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function ReOpenReceive(ByVal Receive_ID As Integer, ByVal QBO As String, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function ReOpenRegBalSummary(ByVal Reg_Bal_Summary_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' The only parameter is Invoice_ID; no UserAuth is part of this request.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function ReOpenResumeAtPOSInvoice(ByVal Invoice_ID As Integer) As Integer

    <System.ServiceModel.OperationContract()> _
    Function ReOpenVendorInvoice(ByVal Vendor_Invoice_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Invoice_ID and UserID are both sent explicitly alongside ua.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function ResetFinanceCharge(ByVal Invoice_ID As Integer, ByVal UserID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Takes only Promo_ID and returns an Integer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function ResetPromoPrices(ByVal Promo_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' SetItemDefaultsFromCat and SetItemDefaultsFromDept are Subs that each take a single id.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub SetItemDefaultsFromCat(ByVal CatId As Integer, ByVal ua As PosCommon.UserAuth)

    <System.ServiceModel.OperationContract()> _
    Sub SetItemDefaultsFromDept(ByVal DeptId As Integer, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' The lower-case sp prefix is part of the operation name. Takes a DateTime and returns an
    ''' Integer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function spGetTimePeriod(ByVal inDate As DateTime, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' TotalNR is a Decimal sent with the invoice id, and nothing is returned.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub SuspendInvoice(ByVal InvoiceID As Integer, ByVal TotalNR As Decimal, ByVal ua As PosCommon.UserAuth)

    <System.ServiceModel.OperationContract()> _
    Sub TransferAutoSetLocations(ByVal TransferId As Integer, ByVal ua As PosCommon.UserAuth)

    ''' <summary>
    ''' SessionId is a String among numeric inputs, and NoOfUnprocessedBoxes is a Decimal, so
    ''' fractional counts can be sent.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function TransferUnprocessedToProcessedInventory(ByVal LocationId As Integer, ByVal LotId As Integer, ByVal NoOfUnprocessedBoxes As Decimal, ByVal SessionId As String, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' First of the bulk updates: an array of dtos goes in and an array of the same dto type comes
    ''' out. The reply is a freshly deserialized array, so the caller's own dto objects are not
    ''' changed by the call, and any values the service fills in reach the caller only through the
    ''' returned array.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateAccounting_Accounts(ByVal dto() As PosCommon.dtoAccounting_Account, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccounting_Account()

    <System.ServiceModel.OperationContract()> _
    Function UpdateAccountingBatchs(ByVal dto() As PosCommon.dtoAccountingBatch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingBatch()

    <System.ServiceModel.OperationContract()> _
    Function UpdateAccountingDepts(ByVal dto() As PosCommon.dtoAccountingDept, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingDept()

    <System.ServiceModel.OperationContract()> _
    Function UpdateAccountingEntriesDtls(ByVal dto() As PosCommon.dtoAccountingEntriesDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntriesDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateAccountingEntrys(ByVal dto() As PosCommon.dtoAccountingEntry, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingEntry()

    <System.ServiceModel.OperationContract()> _
    Function UpdateAccountingItems(ByVal dto() As PosCommon.dtoAccountingItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountingItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdateAccountSets(ByVal dto() As PosCommon.dtoAccountSet, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAccountSet()

    <System.ServiceModel.OperationContract()> _
    Function UpdateAppointmentResources(ByVal dto() As PosCommon.dtoAppointmentResource, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointmentResource()

    <System.ServiceModel.OperationContract()> _
    Function UpdateAppointments(ByVal dto() As PosCommon.dtoAppointment, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoAppointment()

    <System.ServiceModel.OperationContract()> _
    Function UpdateCaseCostTools(ByVal dto() As PosCommon.dtoCaseCostTool, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCaseCostTool()

    <System.ServiceModel.OperationContract()> _
    Function UpdateCashierTimes(ByVal dto() As PosCommon.dtoCashierTime, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCashierTime()

    <System.ServiceModel.OperationContract()> _
    Function UpdateCategorys(ByVal dto() As PosCommon.dtoCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCategory()

    <System.ServiceModel.OperationContract()> _
    Function UpdateColors(ByVal dto() As PosCommon.dtoColor, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoColor()

    <System.ServiceModel.OperationContract()> _
    Function UpdateCostChange2s(ByVal dto() As PosCommon.dtoCostChange2, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCostChange2()

    <System.ServiceModel.OperationContract()> _
    Function UpdateCostChanges(ByVal dto() As PosCommon.dtoCostChange, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCostChange()

    <System.ServiceModel.OperationContract()> _
    Function UpdateCustGroups(ByVal dto() As PosCommon.dtoCustGroup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustGroup()

    <System.ServiceModel.OperationContract()> _
    Function UpdateCustomerAddresss(ByVal dto() As PosCommon.dtoCustomerAddress, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerAddress()

    <System.ServiceModel.OperationContract()> _
    Function UpdateCustomerCardRemoveChars(ByVal dto() As PosCommon.dtoCustomerCardRemoveChar, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCardRemoveChar()

    <System.ServiceModel.OperationContract()> _
    Function UpdateCustomerCards(ByVal dto() As PosCommon.dtoCustomerCard, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCard()

    <System.ServiceModel.OperationContract()> _
    Function UpdateCustomerNotes(ByVal dto() As PosCommon.dtoCustomerNote, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerNote()

    ''' <summary>
    ''' Takes only CustID and ua and returns an Integer. UpdateVendorSyncTime and
    ''' UpdateUserLastSyncTime follow the same pattern for vendors and users.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateCustomerSyncTime(ByVal CustID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateCustomLabelNames(ByVal dto() As PosCommon.dtoCustomLabelName, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomLabelName()

    <System.ServiceModel.OperationContract()> _
    Function UpdateDepts(ByVal dto() As PosCommon.dtoDept, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoDept()

    <System.ServiceModel.OperationContract()> _
    Function UpdateEmailLogs(ByVal dto() As PosCommon.dtoEmailLog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoEmailLog()

    ''' <summary>
    ''' Takes promoId and a String PromoActive_YN. UpdateMixMatchPrices, UpdateSpecialandRegPrices,
    ''' UpdateSplitPricePrices and UpdateTieredPricing share this exact signature.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateEqualorLesserValuePrices(ByVal promoId As Integer, ByVal PromoActive_YN As String, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateGiftCardDtls(ByVal dto() As PosCommon.dtoGiftCardDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCardDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateGiftCards(ByVal dto() As PosCommon.dtoGiftCard, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCard()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQCategorys(ByVal dto() As PosCommon.dtoHQCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQCategory()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQColors(ByVal dto() As PosCommon.dtoHQColor, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQColor()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQDepts(ByVal dto() As PosCommon.dtoHQDept, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQDept()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQItems(ByVal dto() As PosCommon.dtoHQItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQNutritionFactss(ByVal dto() As PosCommon.dtoHQNutritionFacts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQNutritionFacts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQPrices(ByVal dto() As PosCommon.dtoHQPrice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQPrice()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQRefNutritionFactss(ByVal dto() As PosCommon.dtoHQRefNutritionFacts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefNutritionFacts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQRefScaleDepts(ByVal dto() As PosCommon.dtoHQRefScaleDept, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefScaleDept()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQRefUnits(ByVal dto() As PosCommon.dtoHQRefUnit, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefUnit()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQSubCategorys(ByVal dto() As PosCommon.dtoHQSubCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQSubCategory()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQTaxs(ByVal dto() As PosCommon.dtoHQTax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQTax()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQUPCs(ByVal dto() As PosCommon.dtoHQUPC, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQUPC()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQVendorPartNos(ByVal dto() As PosCommon.dtoHQVendorPartNo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendorPartNo()

    <System.ServiceModel.OperationContract()> _
    Function UpdateHQVendors(ByVal dto() As PosCommon.dtoHQVendor, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQVendor()

    <System.ServiceModel.OperationContract()> _
    Function UpdateImports(ByVal dto() As PosCommon.dtoImport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoImport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInventoryAdjustDtls(ByVal dto() As PosCommon.dtoInventoryAdjustDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjustDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInventoryAdjusts(ByVal dto() As PosCommon.dtoInventoryAdjust, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjust()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInventoryCountDtls(ByVal dto() As PosCommon.dtoInventoryCountDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCountDtl()

    ''' <summary>
    ''' UpdateInventoryCounts and UpdateInventoryCountsForce share the same signature; the choice is
    ''' made by operation name, not by a parameter.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateInventoryCounts(ByVal dto() As PosCommon.dtoInventoryCount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCount()

    ''' <summary>
    ''' Force variant, identical in parameters and result to UpdateInventoryCounts.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateInventoryCountsForce(ByVal dto() As PosCommon.dtoInventoryCount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCount()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInventoryIns(ByVal dto() As PosCommon.dtoInventoryIn, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryIn()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInventoryLocations(ByVal dto() As PosCommon.dtoInventoryLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryLocation()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInventoryOuts(ByVal dto() As PosCommon.dtoInventoryOut, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryOut()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInventoryReceiveDtls(ByVal dto() As PosCommon.dtoInventoryReceiveDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceiveDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInventoryReceives(ByVal dto() As PosCommon.dtoInventoryReceive, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceive()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInvoiceDtlKits(ByVal dto() As PosCommon.dtoInvoiceDtlKit, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceDtlKit()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInvoiceDtls(ByVal dto() As PosCommon.dtoInvoiceDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInvoiceLocs(ByVal dto() As PosCommon.dtoInvoiceLoc, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceLoc()

    <System.ServiceModel.OperationContract()> _
    Function UpdateInvoices(ByVal dto() As PosCommon.dtoInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoice()

    <System.ServiceModel.OperationContract()> _
    Function UpdateItemCosts(ByVal dto() As PosCommon.dtoItemCost, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemCost()

    <System.ServiceModel.OperationContract()> _
    Function UpdateItemImages(ByVal dto() As PosCommon.dtoItemImage, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemImage()

    <System.ServiceModel.OperationContract()> _
    Function UpdateItemLocations(ByVal dto() As PosCommon.dtoItemLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemLocation()

    <System.ServiceModel.OperationContract()> _
    Function UpdateItemLookups(ByVal dto() As PosCommon.dtoItemLookup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemLookup()

    <System.ServiceModel.OperationContract()> _
    Function UpdateItemOptions(ByVal dto() As PosCommon.dtoItemOption, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemOption()

    <System.ServiceModel.OperationContract()> _
    Function UpdateItems(ByVal dto() As PosCommon.dtoItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdateItemVendors(ByVal dto() As PosCommon.dtoItemVendor, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemVendor()

    <System.ServiceModel.OperationContract()> _
    Function UpdateKeyMaps(ByVal dto() As PosCommon.dtoKeyMap, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKeyMap()

    <System.ServiceModel.OperationContract()> _
    Function UpdateKits(ByVal dto() As PosCommon.dtoKit, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKit()

    <System.ServiceModel.OperationContract()> _
    Function UpdateLotDtls(ByVal dto() As PosCommon.dtoLotDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLotDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateLots(ByVal dto() As PosCommon.dtoLot, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLot()

    <System.ServiceModel.OperationContract()> _
    Function UpdateManagerSessions(ByVal dto() As PosCommon.dtoManagerSession, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoManagerSession()

    <System.ServiceModel.OperationContract()> _
    Function UpdateMfgOrderDtls(ByVal dto() As PosCommon.dtoMfgOrderDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrderDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateMfgOrders(ByVal dto() As PosCommon.dtoMfgOrder, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrder()

    <System.ServiceModel.OperationContract()> _
    Function UpdateMinMaxs(ByVal dto() As PosCommon.dtoMinMax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMinMax()

    <System.ServiceModel.OperationContract()> _
    Function UpdateMixMatchCriterias(ByVal dto() As PosCommon.dtoMixMatchCriteria, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatchCriteria()

    ''' <summary>
    ''' Unlike UpdateMixMatchPrices right below, this takes no PromoActive_YN flag.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateMixMatchLesserValueItemsPromo(ByVal promoId As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateMixMatchPrices(ByVal promoId As Integer, ByVal PromoActive_YN As String, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateMixMatchs(ByVal dto() As PosCommon.dtoMixMatch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatch()

    <System.ServiceModel.OperationContract()> _
    Function UpdateNotifications(ByVal dto() As PosCommon.dtoNotification, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoNotification()

    <System.ServiceModel.OperationContract()> _
    Function UpdateOpenVendorInvoiceItems(ByVal dto() As PosCommon.dtoOpenVendorInvoiceItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOpenVendorInvoiceItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdateOptionsCategorys(ByVal dto() As PosCommon.dtoOptionsCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsCategory()

    <System.ServiceModel.OperationContract()> _
    Function UpdateOptionsValuess(ByVal dto() As PosCommon.dtoOptionsValues, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOptionsValues()

    <System.ServiceModel.OperationContract()> _
    Function UpdateOrderKits(ByVal dto() As PosCommon.dtoOrderKit, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoOrderKit()

    <System.ServiceModel.OperationContract()> _
    Function UpdatePOS_Ref_Pymts(ByVal dto() As PosCommon.dtoPOS_Ref_Pymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPOS_Ref_Pymt()

    <System.ServiceModel.OperationContract()> _
    Function UpdatePosAdminSettings(ByVal dto() As PosCommon.dtoPosAdminSetting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPosAdminSetting()

    ''' <summary>
    ''' Takes only PO_ID; UpdateReceiveVendorCosts has the same shape with Inventory_Receive_ID.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdatePOVendorCosts(ByVal PO_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdatePrices(ByVal dto() As PosCommon.dtoPrice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPrice()

    <System.ServiceModel.OperationContract()> _
    Function UpdatePromoItems(ByVal dto() As PosCommon.dtoPromoItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromoItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdatePromos(ByVal dto() As PosCommon.dtoPromo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromo()

    <System.ServiceModel.OperationContract()> _
    Function UpdatePunchs(ByVal dto() As PosCommon.dtoPunch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPunch()

    <System.ServiceModel.OperationContract()> _
    Function UpdatePurchaseOrderDtls(ByVal dto() As PosCommon.dtoPurchaseOrderDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrderDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdatePurchaseOrders(ByVal dto() As PosCommon.dtoPurchaseOrder, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrder()

    ''' <summary>
    ''' Force variant with the same signature as UpdatePurchaseOrders, following the same pattern as
    ''' UpdateInventoryCountsForce, UpdateSettingsForce and UpdateTransfersForce.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdatePurchaseOrdersForce(ByVal dto() As PosCommon.dtoPurchaseOrder, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrder()

    ''' <summary>
    ''' A Sub that takes dtoV_ItemLocator items rather than a purchase-tool dto and returns nothing.
    ''' Unlike UpdatePurchaseToolItemDtls, the caller gets no updated array back.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub UpdatePurchaseTool(ByVal dto() As PosCommon.dtoV_ItemLocator, ByVal ua As PosCommon.UserAuth)

    <System.ServiceModel.OperationContract()> _
    Function UpdatePurchaseToolItemDtls(ByVal dto() As PosCommon.dtoPurchaseToolItemDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseToolItemDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdatePurchaseToolSaleDtls(ByVal dto() As PosCommon.dtoPurchaseToolSaleDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseToolSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdatePurchaseToolWarehouseDtls(ByVal dto() As PosCommon.dtoPurchaseToolWarehouseDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseToolWarehouseDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdatePymts(ByVal dto() As PosCommon.dtoPymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPymt()

    <System.ServiceModel.OperationContract()> _
    Function UpdateReceiveLocators(ByVal dto() As PosCommon.dtoReceiveLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReceiveLocator()

    <System.ServiceModel.OperationContract()> _
    Function UpdateReceiveVendorCosts(ByVal Inventory_Receive_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateRef_Button_Sizess(ByVal dto() As PosCommon.dtoRef_Button_Sizes, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_Button_Sizes()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRef_Files(ByVal dto() As PosCommon.dtoRef_File, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_File()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefAccountingPayCodess(ByVal dto() As PosCommon.dtoRefAccountingPayCodes, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAccountingPayCodes()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefAddresss(ByVal dto() As PosCommon.dtoRefAddress, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAddress()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefAdjusts(ByVal dto() As PosCommon.dtoRefAdjust, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjust()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefAdjustStss(ByVal dto() As PosCommon.dtoRefAdjustSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjustSts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefArchiveDBs(ByVal dto() As PosCommon.dtoRefArchiveDB, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefArchiveDB()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCountStss(ByVal dto() As PosCommon.dtoRefCountSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCountSts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustGroups(ByVal dto() As PosCommon.dtoRefCustGroup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustGroup()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomers(ByVal dto() As PosCommon.dtoRefCustomer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomer()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomLabelNames(ByVal dto() As PosCommon.dtoRefCustomLabelName, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomLabelName()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustoms(ByVal dto() As PosCommon.dtoRefCustom, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustom()

    ''' <summary>
    ''' The lower-case ref spelling matches the read operations and the dto types of the same name.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdaterefCustomUserDropdown13s(ByVal dto() As PosCommon.dtorefCustomUserDropdown13, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown13()

    <System.ServiceModel.OperationContract()> _
    Function UpdaterefCustomUserDropdown14s(ByVal dto() As PosCommon.dtorefCustomUserDropdown14, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown14()

    <System.ServiceModel.OperationContract()> _
    Function UpdaterefCustomUserDropdown17s(ByVal dto() As PosCommon.dtorefCustomUserDropdown17, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown17()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomUserDropdown1s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown1, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown1()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomUserDropdown27s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown27, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown27()

    <System.ServiceModel.OperationContract()> _
    Function UpdaterefCustomUserDropdown28s(ByVal dto() As PosCommon.dtorefCustomUserDropdown28, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown28()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomUserDropdown2s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown2, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown2()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomUserDropdown3s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown3, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown3()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomUserDropdown4s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown4, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown4()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomUserDropdown5s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown5, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown5()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomUserDropdown6s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown6, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown6()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomUserDropdown7s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown7, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown7()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefCustomUserDropdown8s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown8, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown8()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefDiscountLevels(ByVal dto() As PosCommon.dtoRefDiscountLevel, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefDiscountLevel()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefDiscountTypes(ByVal dto() As PosCommon.dtoRefDiscountType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefDiscountType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefImportTypes(ByVal dto() As PosCommon.dtoRefImportType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefImportType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefInvoiceStss(ByVal dto() As PosCommon.dtoRefInvoiceSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefInvoiceSts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefItems(ByVal dto() As PosCommon.dtoRefItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefKeyActions(ByVal dto() As PosCommon.dtoRefKeyAction, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefKeyAction()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefLocBins(ByVal dto() As PosCommon.dtoRefLocBin, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocBin()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefLocLevels(ByVal dto() As PosCommon.dtoRefLocLevel, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocLevel()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefLocRows(ByVal dto() As PosCommon.dtoRefLocRow, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocRow()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefLotStss(ByVal dto() As PosCommon.dtoRefLotSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLotSts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefMfgOrderStss(ByVal dto() As PosCommon.dtoRefMfgOrderSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgOrderSts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefMfgTypes(ByVal dto() As PosCommon.dtoRefMfgType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefMixMatchCriterias(ByVal dto() As PosCommon.dtoRefMixMatchCriteria, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMixMatchCriteria()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefMixMatchs(ByVal dto() As PosCommon.dtoRefMixMatch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMixMatch()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefNutritionFactss(ByVal dto() As PosCommon.dtoRefNutritionFacts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefNutritionFacts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefPOSAdminSettings(ByVal dto() As PosCommon.dtoRefPOSAdminSetting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSAdminSetting()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefPOStss(ByVal dto() As PosCommon.dtoRefPOSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefPrices(ByVal dto() As PosCommon.dtoRefPrice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPrice()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefPromoTypes(ByVal dto() As PosCommon.dtoRefPromoType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPromoType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefPunchs(ByVal dto() As PosCommon.dtoRefPunch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunch()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefPunchTypes(ByVal dto() As PosCommon.dtoRefPunchType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunchType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefPymts(ByVal dto() As PosCommon.dtoRefPymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPymt()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefReceiveStss(ByVal dto() As PosCommon.dtoRefReceiveSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefReceiveSts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefSaleDtls(ByVal dto() As PosCommon.dtoRefSaleDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefScaleBatchStatuss(ByVal dto() As PosCommon.dtoRefScaleBatchStatus, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScaleBatchStatus()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefScaleDepts(ByVal dto() As PosCommon.dtoRefScaleDept, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScaleDept()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefScaleLocationTypes(ByVal dto() As PosCommon.dtoRefScaleLocationType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScaleLocationType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefScales(ByVal dto() As PosCommon.dtoRefScale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScale()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefSecurityTypes(ByVal dto() As PosCommon.dtoRefSecurityType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSecurityType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefSettings(ByVal dto() As PosCommon.dtoRefSetting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSetting()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefSettingsTypes(ByVal dto() As PosCommon.dtoRefSettingsType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSettingsType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefShipTypes(ByVal dto() As PosCommon.dtoRefShipType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefShipType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefStores(ByVal dto() As PosCommon.dtoRefStore, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefStore()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefTaxCodes(ByVal dto() As PosCommon.dtoRefTaxCode, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTaxCode()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefTerms(ByVal dto() As PosCommon.dtoRefTerm, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTerm()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefTicketTypes(ByVal dto() As PosCommon.dtoRefTicketType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTicketType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefTransferStss(ByVal dto() As PosCommon.dtoRefTransferSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTransferSts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefUnits(ByVal dto() As PosCommon.dtoRefUnit, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUnit()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefUPCs(ByVal dto() As PosCommon.dtoRefUPC, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUPC()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefVariantTypess(ByVal dto() As PosCommon.dtoRefVariantTypes, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVariantTypes()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefVendorInvoiceExpenses(ByVal dto() As PosCommon.dtoRefVendorInvoiceExpense, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVendorInvoiceExpense()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefVendorInvoiceStss(ByVal dto() As PosCommon.dtoRefVendorInvoiceSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefVendorInvoiceSts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefWarehouseLocTypes(ByVal dto() As PosCommon.dtoRefWarehouseLocType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWarehouseLocType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefWebCategorys(ByVal dto() As PosCommon.dtoRefWebCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebCategory()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefWebTagss(ByVal dto() As PosCommon.dtoRefWebTags, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTags()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefWebTemplates(ByVal dto() As PosCommon.dtoRefWebTemplate, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebTemplate()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefWebTypes(ByVal dto() As PosCommon.dtoRefWebType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebType()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRefZones(ByVal dto() As PosCommon.dtoRefZone, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefZone()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegBalBatchDeposits(ByVal dto() As PosCommon.dtoRegBalBatchDeposit, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchDeposit()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegBalBatchSettles(ByVal dto() As PosCommon.dtoRegBalBatchSettle, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSettle()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegBalBatchSetupDtls(ByVal dto() As PosCommon.dtoRegBalBatchSetupDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetupDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegBalBatchSetups(ByVal dto() As PosCommon.dtoRegBalBatchSetup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetup()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegBalBillBreakDowns(ByVal dto() As PosCommon.dtoRegBalBillBreakDown, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBillBreakDown()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegBalCardPymts(ByVal dto() As PosCommon.dtoRegBalCardPymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalCardPymt()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegBalChecks(ByVal dto() As PosCommon.dtoRegBalCheck, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalCheck()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegBalNonCardPymts(ByVal dto() As PosCommon.dtoRegBalNonCardPymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalNonCardPymt()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegBals(ByVal dto() As PosCommon.dtoRegBal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBal()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegBalSummarys(ByVal dto() As PosCommon.dtoRegBalSummary, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary()

    <System.ServiceModel.OperationContract()> _
    Function UpdateRegs(ByVal dto() As PosCommon.dtoReg, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReg()

    <System.ServiceModel.OperationContract()> _
    Function UpdateReportCategorys(ByVal dto() As PosCommon.dtoReportCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportCategory()

    <System.ServiceModel.OperationContract()> _
    Function UpdateReportNames(ByVal dto() As PosCommon.dtoReportName, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportName()

    <System.ServiceModel.OperationContract()> _
    Function UpdateReportParams(ByVal dto() As PosCommon.dtoReportParam, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportParam()

    <System.ServiceModel.OperationContract()> _
    Function UpdateReportSortParams(ByVal dto() As PosCommon.dtoReportSortParam, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportSortParam()

    ''' <summary>
    ''' Only ua goes in; an Integer comes back.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateResetScaleItems(ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' ua is second and vendorCatalogHeaderId comes last.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateResetVendorCatalog(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal vendorCatalogHeaderId As Integer) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateSaleDtls(ByVal dto() As PosCommon.dtoSaleDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateSales(ByVal dto() As PosCommon.dtoSale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSale()

    <System.ServiceModel.OperationContract()> _
    Function UpdateSalesSumByDates(ByVal dto() As PosCommon.dtoSalesSumByDate, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSalesSumByDate()

    <System.ServiceModel.OperationContract()> _
    Function UpdateScaleBatchDetails(ByVal dto() As PosCommon.dtoScaleBatchDetail, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleBatchDetail()

    <System.ServiceModel.OperationContract()> _
    Function UpdateScaleBatchs(ByVal dto() As PosCommon.dtoScaleBatch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleBatch()

    ''' <summary>
    ''' A Sub that takes dtoV_ScaleItemsWithAllPrices items under the name dtocol.
    ''' UpdateV_ScaleItemsWithAllPricess takes the same dto type and does return an array.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Sub UpdateScaleItem(ByVal dtocol() As PosCommon.dtoV_ScaleItemsWithAllPrices, ByVal ua As PosCommon.UserAuth)

    <System.ServiceModel.OperationContract()> _
    Function UpdateScaleLabelMappings(ByVal dto() As PosCommon.dtoScaleLabelMapping, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLabelMapping()

    <System.ServiceModel.OperationContract()> _
    Function UpdateScaleLocations(ByVal dto() As PosCommon.dtoScaleLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLocation()

    <System.ServiceModel.OperationContract()> _
    Function UpdateScales(ByVal dto() As PosCommon.dtoScale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScale()

    <System.ServiceModel.OperationContract()> _
    Function UpdateSecurityLogs(ByVal dto() As PosCommon.dtoSecurityLog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityLog()

    <System.ServiceModel.OperationContract()> _
    Function UpdateSecurityObjects(ByVal dto() As PosCommon.dtoSecurityObject, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityObject()

    <System.ServiceModel.OperationContract()> _
    Function UpdateSettings(ByVal dto() As PosCommon.dtoSetting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSetting()

    ''' <summary>
    ''' Force variant of UpdateSettings, with the same array-in, array-out signature.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateSettingsForce(ByVal dto() As PosCommon.dtoSetting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSetting()

    <System.ServiceModel.OperationContract()> _
    Function UpdateShipmentss(ByVal dto() As PosCommon.dtoShipments, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoShipments()

    <System.ServiceModel.OperationContract()> _
    Function UpdateSpecialandRegPrices(ByVal promoId As Integer, ByVal PromoActive_YN As String, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateSplitPricePrices(ByVal promoId As Integer, ByVal PromoActive_YN As String, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateStoreCatalogs(ByVal dto() As PosCommon.dtoStoreCatalog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreCatalog()

    <System.ServiceModel.OperationContract()> _
    Function UpdateStoreLiveTimers(ByVal dto() As PosCommon.dtoStoreLiveTimer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreLiveTimer()

    <System.ServiceModel.OperationContract()> _
    Function UpdateSubCategorys(ByVal dto() As PosCommon.dtoSubCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubCategory()

    <System.ServiceModel.OperationContract()> _
    Function UpdateSubMenuHeaders(ByVal dto() As PosCommon.dtoSubMenuHeader, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubMenuHeader()

    <System.ServiceModel.OperationContract()> _
    Function UpdateSubMenus(ByVal dto() As PosCommon.dtoSubMenu, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubMenu()

    <System.ServiceModel.OperationContract()> _
    Function UpdateSyncs(ByVal dto() As PosCommon.dtoSync, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSync()

    ''' <summary>
    ''' The three sync-time updates grow in arguments: SyncName only; then Request_ID, ua,
    ''' headquartersMode and requestType; then Request_ID, ua and a Date.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateSyncTime(ByVal SyncName As String, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' ua is third, followed by two Strings, headquartersMode and requestType, which can be swapped
    ''' without a compile error.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateSyncTimeAndRequestID(ByVal SyncName As String, ByVal Request_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal headquartersMode As String, ByVal requestType As String) As Integer

    ''' <summary>
    ''' dt is a Date that comes after ua.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateSyncTimeAndRequestIDAndSyncDate(ByVal SyncName As String, ByVal Request_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal dt As Date) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletAddresss(ByVal dto() As PosCommon.dtoTabletAddress, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletAddress()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletInventoryCountDtls(ByVal dto() As PosCommon.dtoTabletInventoryCountDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCountDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletInventoryCounts(ByVal dto() As PosCommon.dtoTabletInventoryCount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCount()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletItems(ByVal dto() As PosCommon.dtoTabletItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletPrices(ByVal dto() As PosCommon.dtoTabletPrice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPrice()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletPurchaseOrderDtls(ByVal dto() As PosCommon.dtoTabletPurchaseOrderDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrderDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletPurchaseOrders(ByVal dto() As PosCommon.dtoTabletPurchaseOrder, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrder()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletUPCs(ByVal dto() As PosCommon.dtoTabletUPC, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletUPC()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletVendorPartNos(ByVal dto() As PosCommon.dtoTabletVendorPartNo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendorPartNo()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletVendorss(ByVal dto() As PosCommon.dtoTabletVendors, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendors()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTabletWarehouses(ByVal dto() As PosCommon.dtoTabletWarehouse, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletWarehouse()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTaxs(ByVal dto() As PosCommon.dtoTax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTax()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTaxStores(ByVal dto() As PosCommon.dtoTaxStore, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTaxStore()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTaxZones(ByVal dto() As PosCommon.dtoTaxZone, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTaxZone()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTbl_InventoryReceiveDtls(ByVal dto() As PosCommon.dtoTbl_InventoryReceiveDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTbl_InventoryReceiveDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTieredPricing(ByVal promoId As Integer, ByVal PromoActive_YN As String, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateTimePeriods(ByVal dto() As PosCommon.dtoTimePeriod, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTimePeriod()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTransferDtls(ByVal dto() As PosCommon.dtoTransferDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransferDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateTransfers(ByVal dto() As PosCommon.dtoTransfer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransfer()

    ''' <summary>
    ''' Force variant of UpdateTransfers, with the same signature.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateTransfersForce(ByVal dto() As PosCommon.dtoTransfer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransfer()

    <System.ServiceModel.OperationContract()> _
    Function UpdateUPCs(ByVal dto() As PosCommon.dtoUPC, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPC()

    <System.ServiceModel.OperationContract()> _
    Function UpdateUPCSearchs(ByVal dto() As PosCommon.dtoUPCSearch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPCSearch()

    <System.ServiceModel.OperationContract()> _
    Function UpdateUserActions(ByVal dto() As PosCommon.dtoUserAction, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserAction()

    <System.ServiceModel.OperationContract()> _
    Function UpdateUserLastSyncTime(ByVal UserID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateUserObjects(ByVal dto() As PosCommon.dtoUserObject, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserObject()

    <System.ServiceModel.OperationContract()> _
    Function UpdateUserPasswords(ByVal dto() As PosCommon.dtoUserPassword, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserPassword()

    ''' <summary>
    ''' A key-based update: a key String replaces ua, as in GetUserPasswordsSalt.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateUserPasswordsSalt(ByVal dto() As PosCommon.dtoUserPassword, ByVal key As String) As PosCommon.dtoUserPassword()

    <System.ServiceModel.OperationContract()> _
    Function UpdateUsers(ByVal dto() As PosCommon.dtoUser, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUser()

    ''' <summary>
    ''' Updates over V_ dto types follow the same array-in, array-out shape as the table updates.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingBatchInvoices(ByVal dto() As PosCommon.dtoV_AccountingBatchInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingBatchInvoice()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingHouseCharges(ByVal dto() As PosCommon.dtoV_AccountingHouseCharge, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHouseCharge()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingHousePymts(ByVal dto() As PosCommon.dtoV_AccountingHousePymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHousePymt()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingInventoryAdjusts(ByVal dto() As PosCommon.dtoV_AccountingInventoryAdjust, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryAdjust()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingInventoryCostAdjusts(ByVal dto() As PosCommon.dtoV_AccountingInventoryCostAdjust, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCostAdjust()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingInventoryCounts(ByVal dto() As PosCommon.dtoV_AccountingInventoryCount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCount()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingMfgWorkOrders(ByVal dto() As PosCommon.dtoV_AccountingMfgWorkOrder, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingMfgWorkOrder()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingObjectss(ByVal dto() As PosCommon.dtoV_AccountingObjects, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingObjects()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingReceives(ByVal dto() As PosCommon.dtoV_AccountingReceive, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingReceive()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingRegBalDepositss(ByVal dto() As PosCommon.dtoV_AccountingRegBalDeposits, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingRegBalDeposits()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingRegBalSummarys(ByVal dto() As PosCommon.dtoV_AccountingRegBalSummary, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingRegBalSummary()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingTransfers(ByVal dto() As PosCommon.dtoV_AccountingTransfer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingTransfer()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AccountingVendorInvoices(ByVal dto() As PosCommon.dtoV_AccountingVendorInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingVendorInvoice()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ActiveLocChecks(ByVal dto() As PosCommon.dtoV_ActiveLocCheck, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ActiveLocCheck()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AppliedPymtss(ByVal dto() As PosCommon.dtoV_AppliedPymts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AppliedPymts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AuditLargeDiscountReports(ByVal dto() As PosCommon.dtoV_AuditLargeDiscountReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditLargeDiscountReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AuditPriceOverridesReports(ByVal dto() As PosCommon.dtoV_AuditPriceOverridesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditPriceOverridesReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AuditRemovedItemsReports(ByVal dto() As PosCommon.dtoV_AuditRemovedItemsReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditRemovedItemsReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AuditReturnSalesReports(ByVal dto() As PosCommon.dtoV_AuditReturnSalesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditReturnSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_AuditVoidedSalesReports(ByVal dto() As PosCommon.dtoV_AuditVoidedSalesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditVoidedSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_BatchTotals(ByVal dto() As PosCommon.dtoV_BatchTotal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_BatchTotal()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CatalogItems(ByVal dto() As PosCommon.dtoV_CatalogItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CatalogItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Categorys(ByVal dto() As PosCommon.dtoV_Category, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Category()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Costs(ByVal dto() As PosCommon.dtoV_Cost, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Cost()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CurrentSpecialPricesReports(ByVal dto() As PosCommon.dtoV_CurrentSpecialPricesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CurrentSpecialPricesReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustInfoForInvoices(ByVal dto() As PosCommon.dtoV_CustInfoForInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustInfoForInvoice()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Customer_Contacts(ByVal dto() As PosCommon.dtoV_Customer_Contact, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Customer_Contact()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomerAgingReports(ByVal dto() As PosCommon.dtoV_CustomerAgingReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerAgingReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomerBalanceInfos(ByVal dto() As PosCommon.dtoV_CustomerBalanceInfo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerBalanceInfo()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomerLookups(ByVal dto() As PosCommon.dtoV_CustomerLookup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerLookup()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomerPaymentBalanceReports(ByVal dto() As PosCommon.dtoV_CustomerPaymentBalanceReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPaymentBalanceReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomerPymtBalanceLites(ByVal dto() As PosCommon.dtoV_CustomerPymtBalanceLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymtBalanceLite()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomerPymtBalances(ByVal dto() As PosCommon.dtoV_CustomerPymtBalance, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymtBalance()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomerPymts(ByVal dto() As PosCommon.dtoV_CustomerPymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerPymt()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Customers(ByVal dto() As PosCommon.dtoV_Customer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Customer()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomerSalesBySalesPersonReports(ByVal dto() As PosCommon.dtoV_CustomerSalesBySalesPersonReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesBySalesPersonReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomerSalesDetailReports(ByVal dto() As PosCommon.dtoV_CustomerSalesDetailReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesDetailReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomerSalesReports(ByVal dto() As PosCommon.dtoV_CustomerSalesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_CustomLabelNames(ByVal dto() As PosCommon.dtoV_CustomLabelName, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomLabelName()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Dashboards(ByVal dto() As PosCommon.dtoV_Dashboard, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Dashboard()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_DeadStockReports(ByVal dto() As PosCommon.dtoV_DeadStockReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DeadStockReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_DeptSalesTotals(ByVal dto() As PosCommon.dtoV_DeptSalesTotal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DeptSalesTotal()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_DiscountSummaryReports(ByVal dto() As PosCommon.dtoV_DiscountSummaryReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_DiscountSummaryReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_GiftCardActivityReports(ByVal dto() As PosCommon.dtoV_GiftCardActivityReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardActivityReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_GiftCardBalancesReports(ByVal dto() As PosCommon.dtoV_GiftCardBalancesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardBalancesReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_GiftCardDailyReports(ByVal dto() As PosCommon.dtoV_GiftCardDailyReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GiftCardDailyReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_GLEntriesReports(ByVal dto() As PosCommon.dtoV_GLEntriesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GLEntriesReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_GroupByVendorSalesReports(ByVal dto() As PosCommon.dtoV_GroupByVendorSalesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GroupByVendorSalesReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_HouseChargeDailyReports(ByVal dto() As PosCommon.dtoV_HouseChargeDailyReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargeDailyReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_HouseChargesAndPymtsReports(ByVal dto() As PosCommon.dtoV_HouseChargesAndPymtsReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargesAndPymtsReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_HousePymtSaleDtls(ByVal dto() As PosCommon.dtoV_HousePymtSaleDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HousePymtSaleDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_HQPriceComparisonReports(ByVal dto() As PosCommon.dtoV_HQPriceComparisonReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQPriceComparisonReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_HQVendorCatalogs(ByVal dto() As PosCommon.dtoV_HQVendorCatalog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HQVendorCatalog()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Inventory_Itemss(ByVal dto() As PosCommon.dtoV_Inventory_Items, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory_Items()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryActivityReports(ByVal dto() As PosCommon.dtoV_InventoryActivityReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryActivityReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryAdjustByAccountSetReports(ByVal dto() As PosCommon.dtoV_InventoryAdjustByAccountSetReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustByAccountSetReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryAdjustDtlReports(ByVal dto() As PosCommon.dtoV_InventoryAdjustDtlReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustDtlReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryAdjustmentReports(ByVal dto() As PosCommon.dtoV_InventoryAdjustmentReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustmentReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryAdjustSummaryReports(ByVal dto() As PosCommon.dtoV_InventoryAdjustSummaryReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustSummaryReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryChangeByAccountSetReports(ByVal dto() As PosCommon.dtoV_InventoryChangeByAccountSetReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryChangeByAccountSetReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryCountReports(ByVal dto() As PosCommon.dtoV_InventoryCountReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryCountReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryExpirationReports(ByVal dto() As PosCommon.dtoV_InventoryExpirationReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryExpirationReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryItemsByLocations(ByVal dto() As PosCommon.dtoV_InventoryItemsByLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsByLocation()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryItemsReceivingReports(ByVal dto() As PosCommon.dtoV_InventoryItemsReceivingReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsReceivingReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryLites(ByVal dto() As PosCommon.dtoV_InventoryLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLite()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryLocationAmounts(ByVal dto() As PosCommon.dtoV_InventoryLocationAmount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmount()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryLocationAmountSummarys(ByVal dto() As PosCommon.dtoV_InventoryLocationAmountSummary, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmountSummary()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryLocators(ByVal dto() As PosCommon.dtoV_InventoryLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocator()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryLocatorWarehouses(ByVal dto() As PosCommon.dtoV_InventoryLocatorWarehouse, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocatorWarehouse()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryReceiptReports(ByVal dto() As PosCommon.dtoV_InventoryReceiptReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiptReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryReceiveActivitys(ByVal dto() As PosCommon.dtoV_InventoryReceiveActivity, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiveActivity()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryReceiveReports(ByVal dto() As PosCommon.dtoV_InventoryReceiveReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiveReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryReorderReports(ByVal dto() As PosCommon.dtoV_InventoryReorderReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReorderReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Inventorys(ByVal dto() As PosCommon.dtoV_Inventory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventorySystemAdjustedToZeroReports(ByVal dto() As PosCommon.dtoV_InventorySystemAdjustedToZeroReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventorySystemAdjustedToZeroReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryTransferActivitys(ByVal dto() As PosCommon.dtoV_InventoryTransferActivity, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryTransferActivity()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryTurnsByCategoryReports(ByVal dto() As PosCommon.dtoV_InventoryTurnsByCategoryReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryTurnsByCategoryReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryValuationByAccountReports(ByVal dto() As PosCommon.dtoV_InventoryValuationByAccountReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByAccountReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryValuationByItemReports(ByVal dto() As PosCommon.dtoV_InventoryValuationByItemReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByItemReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InventoryValueByWarehouseReports(ByVal dto() As PosCommon.dtoV_InventoryValueByWarehouseReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValueByWarehouseReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InvoiceItemTagss(ByVal dto() As PosCommon.dtoV_InvoiceItemTags, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceItemTags()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InvoiceLocBalances(ByVal dto() As PosCommon.dtoV_InvoiceLocBalance, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoiceLocBalance()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_InvoicePickSheetReports(ByVal dto() As PosCommon.dtoV_InvoicePickSheetReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InvoicePickSheetReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemCaseCostLites(ByVal dto() As PosCommon.dtoV_ItemCaseCostLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemCaseCostLite()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemDepreciations(ByVal dto() As PosCommon.dtoV_ItemDepreciation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemDepreciation()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemDiscountReports(ByVal dto() As PosCommon.dtoV_ItemDiscountReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemDiscountReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemInventoryActivitys(ByVal dto() As PosCommon.dtoV_ItemInventoryActivity, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemInventoryActivity()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemLastCountLites(ByVal dto() As PosCommon.dtoV_ItemLastCountLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastCountLite()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemLastSoldLites(ByVal dto() As PosCommon.dtoV_ItemLastSoldLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSoldLite()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemLastSolds(ByVal dto() As PosCommon.dtoV_ItemLastSold, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLastSold()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemLites(ByVal dto() As PosCommon.dtoV_ItemLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLite()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemLocators(ByVal dto() As PosCommon.dtoV_ItemLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLocator()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemMinMaxs(ByVal dto() As PosCommon.dtoV_ItemMinMax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMinMax()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemOptionsLites(ByVal dto() As PosCommon.dtoV_ItemOptionsLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemOptionsLite()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemPriceChecks(ByVal dto() As PosCommon.dtoV_ItemPriceCheck, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemPriceCheck()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Items(ByVal dto() As PosCommon.dtoV_Item, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Item()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemSales(ByVal dto() As PosCommon.dtoV_ItemSale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemSale()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ItemsByWarehouseLocationReports(ByVal dto() As PosCommon.dtoV_ItemsByWarehouseLocationReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemsByWarehouseLocationReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Last_Order_Dates(ByVal dto() As PosCommon.dtoV_Last_Order_Date, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Last_Order_Date()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Last_Rcvds(ByVal dto() As PosCommon.dtoV_Last_Rcvd, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Last_Rcvd()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_LotDtls(ByVal dto() As PosCommon.dtoV_LotDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Lots(ByVal dto() As PosCommon.dtoV_Lot, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Lot()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_LotTotalss(ByVal dto() As PosCommon.dtoV_LotTotals, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotTotals()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Mfg_Lovs(ByVal dto() As PosCommon.dtoV_Mfg_Lov, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Mfg_Lov()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_MfgDiscounts(ByVal dto() As PosCommon.dtoV_MfgDiscount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MfgDiscount()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_MfgOrderReports(ByVal dto() As PosCommon.dtoV_MfgOrderReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MfgOrderReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_MinMaxMassChanges(ByVal dto() As PosCommon.dtoV_MinMaxMassChange, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MinMaxMassChange()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_MiscItemReportss(ByVal dto() As PosCommon.dtoV_MiscItemReports, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MiscItemReports()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_MixMatchCriteriaDtls(ByVal dto() As PosCommon.dtoV_MixMatchCriteriaDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MixMatchCriteriaDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_NutritionFacts(ByVal dto() As PosCommon.dtoV_NutritionFact, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_NutritionFact()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_OnInvoiceQtys(ByVal dto() As PosCommon.dtoV_OnInvoiceQty, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OnInvoiceQty()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_OpenReceivingDocss(ByVal dto() As PosCommon.dtoV_OpenReceivingDocs, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingDocs()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_OpenReceivingSummaryReports(ByVal dto() As PosCommon.dtoV_OpenReceivingSummaryReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingSummaryReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_OpenRegisterBalancingReports(ByVal dto() As PosCommon.dtoV_OpenRegisterBalancingReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenRegisterBalancingReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_OptionValues(ByVal dto() As PosCommon.dtoV_OptionValue, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OptionValue()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PartsLists(ByVal dto() As PosCommon.dtoV_PartsList, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PartsList()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PaymentsReports(ByVal dto() As PosCommon.dtoV_PaymentsReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentsReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PaymentTotals(ByVal dto() As PosCommon.dtoV_PaymentTotal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PaymentTotal()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PayoutsReports(ByVal dto() As PosCommon.dtoV_PayoutsReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PayoutsReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PickListDetails(ByVal dto() As PosCommon.dtoV_PickListDetail, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListDetail()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PickListGetItems(ByVal dto() As PosCommon.dtoV_PickListGetItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListGetItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PickListItems(ByVal dto() As PosCommon.dtoV_PickListItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_POItemsWithLocationsReports(ByVal dto() As PosCommon.dtoV_POItemsWithLocationsReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_POItemsWithLocationsReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_POReceiveSheetReports(ByVal dto() As PosCommon.dtoV_POReceiveSheetReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_POReceiveSheetReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Pos_Settings_Managers(ByVal dto() As PosCommon.dtoV_Pos_Settings_Manager, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Pos_Settings_Manager()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PosJournalDetailLocators(ByVal dto() As PosCommon.dtoV_PosJournalDetailLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalDetailLocator()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PosJournalLocators(ByVal dto() As PosCommon.dtoV_PosJournalLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalLocator()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PosRefFiless(ByVal dto() As PosCommon.dtoV_PosRefFiles, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosRefFiles()

    ''' <summary>
    ''' UpdateV_Price_Changes and UpdateV_PriceChanges take and return the same dtoV_Price_Change
    ''' array.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Price_Changes(ByVal dto() As PosCommon.dtoV_Price_Change, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PriceChanges(ByVal dto() As PosCommon.dtoV_Price_Change, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PricesStartingEndingReports(ByVal dto() As PosCommon.dtoV_PricesStartingEndingReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PricesStartingEndingReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Productions(ByVal dto() As PosCommon.dtoV_Production, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Production()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PromoDtls(ByVal dto() As PosCommon.dtoV_PromoDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PromoItemss(ByVal dto() As PosCommon.dtoV_PromoItems, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoItems()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PromoLocators(ByVal dto() As PosCommon.dtoV_PromoLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoLocator()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PromoSalesByItemReports(ByVal dto() As PosCommon.dtoV_PromoSalesByItemReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoSalesByItemReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PromptForDescSaleDtlReports(ByVal dto() As PosCommon.dtoV_PromptForDescSaleDtlReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromptForDescSaleDtlReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PunchAuditReports(ByVal dto() As PosCommon.dtoV_PunchAuditReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchAuditReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PunchDatess(ByVal dto() As PosCommon.dtoV_PunchDates, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchDates()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PunchesListReports(ByVal dto() As PosCommon.dtoV_PunchesListReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchesListReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_PymtDtls(ByVal dto() As PosCommon.dtoV_PymtDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PymtDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_QBCustomers(ByVal dto() As PosCommon.dtoV_QBCustomer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBCustomer()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_QBEmployees(ByVal dto() As PosCommon.dtoV_QBEmployee, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBEmployee()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ReadyForProductionReports(ByVal dto() As PosCommon.dtoV_ReadyForProductionReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReadyForProductionReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_RefLocBins(ByVal dto() As PosCommon.dtoV_RefLocBin, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_RefLocBin()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Regs(ByVal dto() As PosCommon.dtoV_Reg, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Reg()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ReportInventoryValueByItems(ByVal dto() As PosCommon.dtoV_ReportInventoryValueByItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReportInventoryValueByItem()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Sale_Suspends(ByVal dto() As PosCommon.dtoV_Sale_Suspend, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale_Suspend()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SaleDiscountAnalysisReports(ByVal dto() As PosCommon.dtoV_SaleDiscountAnalysisReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDiscountAnalysisReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SaleDtlAccountStatementReports(ByVal dto() As PosCommon.dtoV_SaleDtlAccountStatementReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlAccountStatementReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SaleDtlLites(ByVal dto() As PosCommon.dtoV_SaleDtlLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlLite()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SaleDtlSuspends(ByVal dto() As PosCommon.dtoV_SaleDtlSuspend, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDtlSuspend()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Sales(ByVal dto() As PosCommon.dtoV_Sale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Sales_Summary_With_Margin_Discs(ByVal dto() As PosCommon.dtoV_Sales_Summary_With_Margin_Disc, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales_Summary_With_Margin_Disc()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SalesByCustomerInfoReports(ByVal dto() As PosCommon.dtoV_SalesByCustomerInfoReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByCustomerInfoReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SalesByTransTypeReports(ByVal dto() As PosCommon.dtoV_SalesByTransTypeReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByTransTypeReport()

    ''' <summary>
    ''' UpdateV_Sales takes dtoV_Sale, while UpdateV_Saless takes dtoV_Sales.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Saless(ByVal dto() As PosCommon.dtoV_Sales, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SalesSummaryWithTaxAndCustGroups(ByVal dto() As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTaxAndCustGroup()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SalesSummaryWithTaxs(ByVal dto() As PosCommon.dtoV_SalesSummaryWithTax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTax()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SalesTaxBreakdownReports(ByVal dto() As PosCommon.dtoV_SalesTaxBreakdownReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxBreakdownReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SalesTaxReports(ByVal dto() As PosCommon.dtoV_SalesTaxReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SalesTaxTotalReports(ByVal dto() As PosCommon.dtoV_SalesTaxTotalReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxTotalReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SalesWithLocations(ByVal dto() As PosCommon.dtoV_SalesWithLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesWithLocation()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ScaleBatchDtls(ByVal dto() As PosCommon.dtoV_ScaleBatchDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleBatchDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ScaleBatchs(ByVal dto() As PosCommon.dtoV_ScaleBatch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleBatch()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ScaleItemss(ByVal dto() As PosCommon.dtoV_ScaleItems, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleItems()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ScaleItemsWithAllPricess(ByVal dto() As PosCommon.dtoV_ScaleItemsWithAllPrices, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScaleItemsWithAllPrices()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_ScannedLotReports(ByVal dto() As PosCommon.dtoV_ScannedLotReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ScannedLotReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SecurityLogs(ByVal dto() As PosCommon.dtoV_SecurityLog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SecurityLog()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Settings(ByVal dto() As PosCommon.dtoV_Setting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Setting()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_StoreBatchHQDtls(ByVal dto() As PosCommon.dtoV_StoreBatchHQDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_StoreBatchHQs(ByVal dto() As PosCommon.dtoV_StoreBatchHQ, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQ()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_StoreCatalogs(ByVal dto() As PosCommon.dtoV_StoreCatalog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreCatalog()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SubMenuDtls(ByVal dto() As PosCommon.dtoV_SubMenuDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SubMenuDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_SubMenus(ByVal dto() As PosCommon.dtoV_SubMenu, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SubMenu()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_TabletItemTotals(ByVal dto() As PosCommon.dtoV_TabletItemTotal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TabletItemTotal()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Taxs(ByVal dto() As PosCommon.dtoV_Tax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Tax()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_TopHundredReports(ByVal dto() As PosCommon.dtoV_TopHundredReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopHundredReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_TopSixVendorItemReports(ByVal dto() As PosCommon.dtoV_TopSixVendorItemReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorItemReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_TopSixVendorReports(ByVal dto() As PosCommon.dtoV_TopSixVendorReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_TransactionDiscountReports(ByVal dto() As PosCommon.dtoV_TransactionDiscountReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransactionDiscountReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_TransferAdminDtls(ByVal dto() As PosCommon.dtoV_TransferAdminDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransferAdminDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_TransferPickSheetReports(ByVal dto() As PosCommon.dtoV_TransferPickSheetReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TransferPickSheetReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_UnappliedPaymentss(ByVal dto() As PosCommon.dtoV_UnappliedPayments, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPayments()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_UnappliedPymnts(ByVal dto() As PosCommon.dtoV_UnappliedPymnt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymnt()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_UnappliedPymtAmountss(ByVal dto() As PosCommon.dtoV_UnappliedPymtAmounts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnappliedPymtAmounts()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Unpaid_Chargess(ByVal dto() As PosCommon.dtoV_Unpaid_Charges, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Unpaid_Charges()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_UnpaidInvoices(ByVal dto() As PosCommon.dtoV_UnpaidInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UnpaidInvoice()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_User_Contacts(ByVal dto() As PosCommon.dtoV_User_Contact, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User_Contact()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_UserAutoAuths(ByVal dto() As PosCommon.dtoV_UserAutoAuth, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserAutoAuth()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Users(ByVal dto() As PosCommon.dtoV_User, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_UsersActiveReports(ByVal dto() As PosCommon.dtoV_UsersActiveReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UsersActiveReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_UserStartingCashs(ByVal dto() As PosCommon.dtoV_UserStartingCash, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserStartingCash()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Vendor_Contacts(ByVal dto() As PosCommon.dtoV_Vendor_Contact, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Vendor_Contact()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Vendor_LOVs(ByVal dto() As PosCommon.dtoV_Vendor_LOV, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Vendor_LOV()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_VendorCatalogHeaders(ByVal dto() As PosCommon.dtoV_VendorCatalogHeader, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorCatalogHeader()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_VendorCatalogs(ByVal dto() As PosCommon.dtoV_VendorCatalog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorCatalog()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_VendorInvoiceReports(ByVal dto() As PosCommon.dtoV_VendorInvoiceReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorInvoiceReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_VendorMfgs(ByVal dto() As PosCommon.dtoV_VendorMfg, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorMfg()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_VendorOrderFormReports(ByVal dto() As PosCommon.dtoV_VendorOrderFormReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorOrderFormReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_VendorPartNos(ByVal dto() As PosCommon.dtoV_VendorPartNo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorPartNo()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_VendorPLUPartNos(ByVal dto() As PosCommon.dtoV_VendorPLUPartNo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorPLUPartNo()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Warehouse_Inventorys(ByVal dto() As PosCommon.dtoV_Warehouse_Inventory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Warehouse_Inventory()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WarehouseChanges(ByVal dto() As PosCommon.dtoV_WarehouseChange, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseChange()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WarehouseInventoryExpirationReports(ByVal dto() As PosCommon.dtoV_WarehouseInventoryExpirationReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseInventoryExpirationReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WarehouseItemsWithExpirationReports(ByVal dto() As PosCommon.dtoV_WarehouseItemsWithExpirationReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseItemsWithExpirationReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WarehouseLocations(ByVal dto() As PosCommon.dtoV_WarehouseLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseLocation()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_Web_Item_Deactivates(ByVal dto() As PosCommon.dtoV_Web_Item_Deactivate, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Web_Item_Deactivate()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WebInventoryAmountSummarys(ByVal dto() As PosCommon.dtoV_WebInventoryAmountSummary, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebInventoryAmountSummary()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WebItemImageLites(ByVal dto() As PosCommon.dtoV_WebItemImageLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImageLite()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WebItemImages(ByVal dto() As PosCommon.dtoV_WebItemImage, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImage()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WebItemsLites(ByVal dto() As PosCommon.dtoV_WebItemsLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsLite()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WebItemsWithSaless(ByVal dto() As PosCommon.dtoV_WebItemsWithSales, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsWithSales()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WebTagss(ByVal dto() As PosCommon.dtoV_WebTags, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebTags()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WebVariantss(ByVal dto() As PosCommon.dtoV_WebVariants, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebVariants()

    <System.ServiceModel.OperationContract()> _
    Function UpdateV_WithPriorYearComparisonReports(ByVal dto() As PosCommon.dtoV_WithPriorYearComparisonReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WithPriorYearComparisonReport()

    <System.ServiceModel.OperationContract()> _
    Function UpdateVendorAddresss(ByVal dto() As PosCommon.dtoVendorAddress, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorAddress()

    <System.ServiceModel.OperationContract()> _
    Function UpdateVendorCatalogHeaders(ByVal dto() As PosCommon.dtoVendorCatalogHeader, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogHeader()

    <System.ServiceModel.OperationContract()> _
    Function UpdateVendorCatalogNutritionFacts(ByVal dto() As PosCommon.dtoVendorCatalogNutritionFact, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogNutritionFact()

    <System.ServiceModel.OperationContract()> _
    Function UpdateVendorCategorys(ByVal dto() As PosCommon.dtoVendorCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCategory()

    <System.ServiceModel.OperationContract()> _
    Function UpdateVendorChanges(ByVal dto() As PosCommon.dtoVendorChange, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorChange()

    <System.ServiceModel.OperationContract()> _
    Function UpdateVendorInvoiceDtls(ByVal dto() As PosCommon.dtoVendorInvoiceDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoiceDtl()

    <System.ServiceModel.OperationContract()> _
    Function UpdateVendorInvoiceExpenses(ByVal dto() As PosCommon.dtoVendorInvoiceExpense, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoiceExpense()

    <System.ServiceModel.OperationContract()> _
    Function UpdateVendorInvoices(ByVal dto() As PosCommon.dtoVendorInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoice()

    <System.ServiceModel.OperationContract()> _
    Function UpdateVendorPartNos(ByVal dto() As PosCommon.dtoVendorPartNo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorPartNo()

    ''' <summary>
    ''' Takes only VendorID and ua; same shape as UpdateCustomerSyncTime.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function UpdateVendorSyncTime(ByVal VendorID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    <System.ServiceModel.OperationContract()> _
    Function UpdateWarehouseItemDetails(ByVal dto() As PosCommon.dtoWarehouseItemDetail, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouseItemDetail()

    <System.ServiceModel.OperationContract()> _
    Function UpdateWarehouseLocations(ByVal dto() As PosCommon.dtoWarehouseLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouseLocation()

    <System.ServiceModel.OperationContract()> _
    Function UpdateWarehouses(ByVal dto() As PosCommon.dtoWarehouse, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouse()

    <System.ServiceModel.OperationContract()> _
    Function UpdateWebIntegrations(ByVal dto() As PosCommon.dtoWebIntegration, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebIntegration()

    <System.ServiceModel.OperationContract()> _
    Function UpdateWebTagss(ByVal dto() As PosCommon.dtoWebTags, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebTags()

    <System.ServiceModel.OperationContract()> _
    Function UpdateWebVariantss(ByVal dto() As PosCommon.dtoWebVariants, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebVariants()

    ''' <summary>
    ''' PO_ID and Item_ID are adjacent Integers, and the result is an Integer.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function ValidateInventoryReceive(ByVal PO_ID As Integer, ByVal Item_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

    ''' <summary>
    ''' Takes only Pymt_ID and returns an Integer. Like every member here it is a request-reply
    ''' operation, so a client-side timeout does not by itself show whether the service finished the
    ''' work.
    ''' </summary>
    <System.ServiceModel.OperationContract()> _
    Function VoidPayment(ByVal Pymt_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer

End Interface
