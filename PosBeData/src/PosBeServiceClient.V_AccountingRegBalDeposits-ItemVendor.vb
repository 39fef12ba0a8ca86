Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports GalriVik
Imports PosCommon

Partial Public Class PosBeServiceClient
    Inherits ClientBase(Of PosBeService)
    Implements PosBeService

    ''' <summary>
    ''' The call is a straight pass-through: dq and ua are serialized into the request as given, the
    ''' calling thread waits for the reply, and the deserialized array comes back untouched. No
    ''' filtering, sorting, caching or retry happens on this side, so the rows and their order are
    ''' whatever the service sends.
    ''' </summary>
    Public Function GetV_AccountingRegBalDepositss(dq As DataQuery, ua As UserAuth) As dtoV_AccountingRegBalDeposits() Implements PosBeService.GetV_AccountingRegBalDepositss
        ' MyBase.Channel is the ClientBase proxy typed as PosBeService. Written as a plain
        ' GetV_AccountingRegBalDepositss(dq, ua), the call would bind to this same method and
        ' recurse until the stack overflows. The MyBase.Channel qualifier is what sends it to the
        ' service.
        Return MyBase.Channel.GetV_AccountingRegBalDepositss(dq, ua)
    End Function

    ''' <summary>
    ''' The WithDetails lookups take a single Id but return an array, just like the list queries.
    ''' Check the length before reading element 0 rather than assuming exactly one record. What
    ''' comes back for an Id that matches nothing is decided by the service. Id is an Integer and
    ''' cannot be Nothing, so an unset value is sent as 0 and treated as a real key.
    ''' </summary>
    Public Function GetV_AccountingRegBalDepositsWithDetails(Id As Integer, ua As UserAuth) As dtoV_AccountingRegBalDeposits() Implements PosBeService.GetV_AccountingRegBalDepositsWithDetails
        ' No Try block surrounds the call. A fault raised by the service reaches the caller as a
        ' FaultException, and a transport problem as a CommunicationException or TimeoutException;
        ' each wrapper in this class leaves all error handling to its caller.
        Return MyBase.Channel.GetV_AccountingRegBalDepositsWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' Update calls send the whole array in one message and return a new array built from the
    ''' reply. The arguments are serialized, so the objects the caller passed in are never changed
    ''' by the service. Any value the service sets or adjusts is visible only in the returned array,
    ''' and code that keeps using its own copies after saving works with stale data. Nothing here
    ''' checks that the returned array matches the one sent in length or order. A large array counts
    ''' against the binding's message size limits, such as MaxReceivedMessageSize, and going over a
    ''' limit fails the whole call rather than part of it. If a save times out, the client cannot
    ''' tell whether the service applied it, so sending the same array again is not known to be
    ''' harmless.
    ''' </summary>
    Public Function UpdateV_AccountingRegBalDepositss(dto() As dtoV_AccountingRegBalDeposits, ua As UserAuth) As dtoV_AccountingRegBalDeposits() Implements PosBeService.UpdateV_AccountingRegBalDepositss
        ' ua goes with every call and nothing in this class stores it. Each operation therefore
        ' carries its own credentials object, and consecutive calls on one client may pass
        ' different ones.
        Return MyBase.Channel.UpdateV_AccountingRegBalDepositss(dto, ua)
    End Function

    ''' <summary>
    ''' An array result can arrive as Nothing as well as empty when the service returns no array.
    ''' Code that loops over the work orders should test for both before reading rows.
    ''' </summary>
    Public Function GetV_AccountingMfgWorkOrders(dq As DataQuery, ua As UserAuth) As dtoV_AccountingMfgWorkOrder() Implements PosBeService.GetV_AccountingMfgWorkOrders
        ' Once a call on a ClientBase proxy ends in a communication error, its channel can move to
        ' the Faulted state and later calls through the same client instance fail too. Recovery
        ' means calling Abort and creating a new client, since nothing here reopens the channel.
        Return MyBase.Channel.GetV_AccountingMfgWorkOrders(dq, ua)
    End Function

    ''' <summary>
    ''' Only the Integer key and ua travel in the request, but the reply carries whatever the
    ''' service puts into the returned objects. The size of a WithDetails reply therefore depends on
    ''' the service rather than on the one number sent.
    ''' </summary>
    Public Function GetV_AccountingMfgWorkOrderWithDetails(Id As Integer, ua As UserAuth) As dtoV_AccountingMfgWorkOrder() Implements PosBeService.GetV_AccountingMfgWorkOrderWithDetails
        Return MyBase.Channel.GetV_AccountingMfgWorkOrderWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' The Implements clause fixes the parameter and return types to those of the interface member.
    ''' Changing dtoV_AccountingMfgWorkOrder() here to any other type stops the class compiling
    ''' until the interface changes with it.
    ''' </summary>
    Public Function UpdateV_AccountingMfgWorkOrders(dto() As dtoV_AccountingMfgWorkOrder, ua As UserAuth) As dtoV_AccountingMfgWorkOrder() Implements PosBeService.UpdateV_AccountingMfgWorkOrders
        ' The array is serialized element by element as the caller built it, so entries that are
        ' Nothing are sent as null entries. Nothing here removes or checks them before the call.
        Return MyBase.Channel.UpdateV_AccountingMfgWorkOrders(dto, ua)
    End Function

    ''' <summary>
    ''' Names such as GetV_ScaleItemss, with a doubled final s, must stay as they are in the
    ''' Implements clause, which has to name the interface member exactly as declared. Renaming the
    ''' method on the left changes only its local name. The operation the service receives is taken
    ''' from the contract, not from this class.
    ''' </summary>
    Public Function GetV_ScaleItemss(dq As DataQuery, ua As UserAuth) As dtoV_ScaleItems() Implements PosBeService.GetV_ScaleItemss
        ' A list reply counts against the binding's size limits just as an update does. A
        ' DataQuery broad enough to return too many scale items fails the whole call, and
        ' narrowing dq is the only control the client has here over how large the reply is.
        Return MyBase.Channel.GetV_ScaleItemss(dq, ua)
    End Function

    ''' <summary>
    ''' The call is synchronous, so a user interface thread that calls it stays blocked until the
    ''' reply arrives or the binding's timeout passes.
    ''' </summary>
    Public Function GetV_ScaleItemsWithDetails(Id As Integer, ua As UserAuth) As dtoV_ScaleItems() Implements PosBeService.GetV_ScaleItemsWithDetails
        Return MyBase.Channel.GetV_ScaleItemsWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' The returned objects share no references with the service. Editing an element of a list read
    ''' through GetV_ScaleItemss changes nothing there until that element is sent back through this
    ''' method.
    ''' </summary>
    Public Function UpdateV_ScaleItemss(dto() As dtoV_ScaleItems, ua As UserAuth) As dtoV_ScaleItems() Implements PosBeService.UpdateV_ScaleItemss
        ' Nothing here compares the sent records with the ones first read. If another client saved
        ' the same scale items in between, whether that is noticed is left wholly to the service.
        Return MyBase.Channel.UpdateV_ScaleItemss(dto, ua)
    End Function

    ''' <summary>
    ''' dq travels as one serialized object, exactly as for every other list query in this class.
    ''' Its meaning, including what a Nothing dq does, is settled by the service.
    ''' </summary>
    Public Function GetRefScaleDepts(dq As DataQuery, ua As UserAuth) As dtoRefScaleDept() Implements PosBeService.GetRefScaleDepts
        Return MyBase.Channel.GetRefScaleDepts(dq, ua)
    End Function

    Public Function GetRefScaleDeptWithDetails(Id As Integer, ua As UserAuth) As dtoRefScaleDept() Implements PosBeService.GetRefScaleDeptWithDetails
        Return MyBase.Channel.GetRefScaleDeptWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' UpdateRefScaleDepts takes and returns the same element type, so a caller can replace its
    ''' working array with the reply in one assignment, for example depts =
    ''' client.UpdateRefScaleDepts(depts, ua).
    ''' </summary>
    Public Function UpdateRefScaleDepts(dto() As dtoRefScaleDept, ua As UserAuth) As dtoRefScaleDept() Implements PosBeService.UpdateRefScaleDepts
        Return MyBase.Channel.UpdateRefScaleDepts(dto, ua)
    End Function

    ''' <summary>
    ''' Only the Implements clause ties this method to the contract. Code holding a PosBeService
    ''' reference reaches it through the interface member name, while code holding a
    ''' PosBeServiceClient reaches it through the method name.
    ''' </summary>
    Public Function GetVendorCategorys(dq As DataQuery, ua As UserAuth) As dtoVendorCategory() Implements PosBeService.GetVendorCategorys
        Return MyBase.Channel.GetVendorCategorys(dq, ua)
    End Function

    Public Function GetVendorCategoryWithDetails(Id As Integer, ua As UserAuth) As dtoVendorCategory() Implements PosBeService.GetVendorCategoryWithDetails
        Return MyBase.Channel.GetVendorCategoryWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' An empty array is a legal argument and is sent as an empty array. Whether the service treats
    ''' it as doing nothing is not decided in this class.
    ''' </summary>
    Public Function UpdateVendorCategorys(dto() As dtoVendorCategory, ua As UserAuth) As dtoVendorCategory() Implements PosBeService.UpdateVendorCategorys
        Return MyBase.Channel.UpdateVendorCategorys(dto, ua)
    End Function

    ''' <summary>
    ''' An empty dtoV_VendorCatalog array is returned as it is and raises nothing on the client. An
    ''' empty result is never an error at this level; only a thrown exception signals that the call
    ''' failed.
    ''' </summary>
    Public Function GetV_VendorCatalogs(dq As DataQuery, ua As UserAuth) As dtoV_VendorCatalog() Implements PosBeService.GetV_VendorCatalogs
        Return MyBase.Channel.GetV_VendorCatalogs(dq, ua)
    End Function

    Public Function GetV_VendorCatalogWithDetails(Id As Integer, ua As UserAuth) As dtoV_VendorCatalog() Implements PosBeService.GetV_VendorCatalogWithDetails
        Return MyBase.Channel.GetV_VendorCatalogWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' ClientBase opens the channel on the first call if the client was not opened beforehand. The
    ''' first call through a new client therefore also sets up the connection, and a failure to
    ''' connect surfaces from this line as an exception.
    ''' </summary>
    Public Function UpdateV_VendorCatalogs(dto() As dtoV_VendorCatalog, ua As UserAuth) As dtoV_VendorCatalog() Implements PosBeService.UpdateV_VendorCatalogs
        Return MyBase.Channel.UpdateV_VendorCatalogs(dto, ua)
    End Function

    ''' <summary>
    ''' Each call is a separate round trip with nothing batched across calls, so reading several
    ''' lists means one request and one reply per method called.
    ''' </summary>
    Public Function GetV_Last_Order_Dates(dq As DataQuery, ua As UserAuth) As dtoV_Last_Order_Date() Implements PosBeService.GetV_Last_Order_Dates
        Return MyBase.Channel.GetV_Last_Order_Dates(dq, ua)
    End Function

    Public Function GetV_Last_Order_DateWithDetails(Id As Integer, ua As UserAuth) As dtoV_Last_Order_Date() Implements PosBeService.GetV_Last_Order_DateWithDetails
        Return MyBase.Channel.GetV_Last_Order_DateWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' Any fault the service raises while saving comes back as an exception thrown from this line.
    ''' In that case no array is returned, so a caller's variable assigned from the result keeps its
    ''' previous value.
    ''' </summary>
    Public Function UpdateV_Last_Order_Dates(dto() As dtoV_Last_Order_Date, ua As UserAuth) As dtoV_Last_Order_Date() Implements PosBeService.UpdateV_Last_Order_Dates
        Return MyBase.Channel.UpdateV_Last_Order_Dates(dto, ua)
    End Function

    ''' <summary>
    ''' GetV_ScaleItemsWithAllPricess and GetV_ScaleItemss return different element types. One's
    ''' result cannot be assigned to the other's array variable, even though both names mention
    ''' scale items.
    ''' </summary>
    Public Function GetV_ScaleItemsWithAllPricess(dq As DataQuery, ua As UserAuth) As dtoV_ScaleItemsWithAllPrices() Implements PosBeService.GetV_ScaleItemsWithAllPricess
        Return MyBase.Channel.GetV_ScaleItemsWithAllPricess(dq, ua)
    End Function

    Public Function GetV_ScaleItemsWithAllPricesWithDetails(Id As Integer, ua As UserAuth) As dtoV_ScaleItemsWithAllPrices() Implements PosBeService.GetV_ScaleItemsWithAllPricesWithDetails
        Return MyBase.Channel.GetV_ScaleItemsWithAllPricesWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' dtoV_ScaleItemsWithAllPrices objects are sent through this operation only. Arrays read
    ''' through GetV_ScaleItemss are neither sent nor changed by this call.
    ''' </summary>
    Public Function UpdateV_ScaleItemsWithAllPricess(dto() As dtoV_ScaleItemsWithAllPrices, ua As UserAuth) As dtoV_ScaleItemsWithAllPrices() Implements PosBeService.UpdateV_ScaleItemsWithAllPricess
        Return MyBase.Channel.UpdateV_ScaleItemsWithAllPricess(dto, ua)
    End Function

    Public Function GetV_VendorPLUPartNos(dq As DataQuery, ua As UserAuth) As dtoV_VendorPLUPartNo() Implements PosBeService.GetV_VendorPLUPartNos
        Return MyBase.Channel.GetV_VendorPLUPartNos(dq, ua)
    End Function

    ''' <summary>
    ''' The Id parameter name is local to this method. A caller using a named argument writes Id:=,
    ''' which works against this class, but a call made through a PosBeService reference must use
    ''' the interface's own parameter name.
    ''' </summary>
    Public Function GetV_VendorPLUPartNoWithDetails(Id As Integer, ua As UserAuth) As dtoV_VendorPLUPartNo() Implements PosBeService.GetV_VendorPLUPartNoWithDetails
        Return MyBase.Channel.GetV_VendorPLUPartNoWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' Like every update here, the call gets one reply for the whole dtoV_VendorPLUPartNo array.
    ''' Nothing here reports per-row outcomes apart from that single returned array or an exception.
    ''' </summary>
    Public Function UpdateV_VendorPLUPartNos(dto() As dtoV_VendorPLUPartNo, ua As UserAuth) As dtoV_VendorPLUPartNo() Implements PosBeService.UpdateV_VendorPLUPartNos
        Return MyBase.Channel.UpdateV_VendorPLUPartNos(dto, ua)
    End Function

    ''' <summary>
    ''' Vendor contacts and customer contacts use separate element types, dtoV_Vendor_Contact and
    ''' dtoV_Customer_Contact. An array read from one operation cannot be passed to the other's
    ''' update without building new objects.
    ''' </summary>
    Public Function GetV_Vendor_Contacts(dq As DataQuery, ua As UserAuth) As dtoV_Vendor_Contact() Implements PosBeService.GetV_Vendor_Contacts
        Return MyBase.Channel.GetV_Vendor_Contacts(dq, ua)
    End Function

    Public Function GetV_Vendor_ContactWithDetails(Id As Integer, ua As UserAuth) As dtoV_Vendor_Contact() Implements PosBeService.GetV_Vendor_ContactWithDetails
        Return MyBase.Channel.GetV_Vendor_ContactWithDetails(Id, ua)
    End Function

    Public Function UpdateV_Vendor_Contacts(dto() As dtoV_Vendor_Contact, ua As UserAuth) As dtoV_Vendor_Contact() Implements PosBeService.UpdateV_Vendor_Contacts
        Return MyBase.Channel.UpdateV_Vendor_Contacts(dto, ua)
    End Function

    Public Function GetV_Customer_Contacts(dq As DataQuery, ua As UserAuth) As dtoV_Customer_Contact() Implements PosBeService.GetV_Customer_Contacts
        Return MyBase.Channel.GetV_Customer_Contacts(dq, ua)
    End Function

    ''' <summary>
    ''' Id is sent as a plain Integer with no range check on the client, so negative numbers reach
    ''' the service just as positive ones do.
    ''' </summary>
    Public Function GetV_Customer_ContactWithDetails(Id As Integer, ua As UserAuth) As dtoV_Customer_Contact() Implements PosBeService.GetV_Customer_ContactWithDetails
        Return MyBase.Channel.GetV_Customer_ContactWithDetails(Id, ua)
    End Function

    Public Function UpdateV_Customer_Contacts(dto() As dtoV_Customer_Contact, ua As UserAuth) As dtoV_Customer_Contact() Implements PosBeService.UpdateV_Customer_Contacts
        Return MyBase.Channel.UpdateV_Customer_Contacts(dto, ua)
    End Function

    ''' <summary>
    ''' Discount types, mix-and-match criteria and discount levels are read through three separate
    ''' operations with separate element types. No call here joins their results, so combining them
    ''' is up to the caller.
    ''' </summary>
    Public Function GetRefDiscountTypes(dq As DataQuery, ua As UserAuth) As dtoRefDiscountType() Implements PosBeService.GetRefDiscountTypes
        Return MyBase.Channel.GetRefDiscountTypes(dq, ua)
    End Function

    Public Function GetRefDiscountTypeWithDetails(Id As Integer, ua As UserAuth) As dtoRefDiscountType() Implements PosBeService.GetRefDiscountTypeWithDetails
        Return MyBase.Channel.GetRefDiscountTypeWithDetails(Id, ua)
    End Function

    Public Function UpdateRefDiscountTypes(dto() As dtoRefDiscountType, ua As UserAuth) As dtoRefDiscountType() Implements PosBeService.UpdateRefDiscountTypes
        Return MyBase.Channel.UpdateRefDiscountTypes(dto, ua)
    End Function

    Public Function GetRefMixMatchCriterias(dq As DataQuery, ua As UserAuth) As dtoRefMixMatchCriteria() Implements PosBeService.GetRefMixMatchCriterias
        Return MyBase.Channel.GetRefMixMatchCriterias(dq, ua)
    End Function

    ''' <summary>
    ''' Each call builds a fresh array whose elements are distinct objects. Two lookups with the
    ''' same Id give independent results, so comparing them must use field values rather than
    ''' references.
    ''' </summary>
    Public Function GetRefMixMatchCriteriaWithDetails(Id As Integer, ua As UserAuth) As dtoRefMixMatchCriteria() Implements PosBeService.GetRefMixMatchCriteriaWithDetails
        Return MyBase.Channel.GetRefMixMatchCriteriaWithDetails(Id, ua)
    End Function

    Public Function UpdateRefMixMatchCriterias(dto() As dtoRefMixMatchCriteria, ua As UserAuth) As dtoRefMixMatchCriteria() Implements PosBeService.UpdateRefMixMatchCriterias
        Return MyBase.Channel.UpdateRefMixMatchCriterias(dto, ua)
    End Function

    Public Function GetRefDiscountLevels(dq As DataQuery, ua As UserAuth) As dtoRefDiscountLevel() Implements PosBeService.GetRefDiscountLevels
        Return MyBase.Channel.GetRefDiscountLevels(dq, ua)
    End Function

    Public Function GetRefDiscountLevelWithDetails(Id As Integer, ua As UserAuth) As dtoRefDiscountLevel() Implements PosBeService.GetRefDiscountLevelWithDetails
        Return MyBase.Channel.GetRefDiscountLevelWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' Nothing throttles calls on the client. A loop that calls UpdateRefDiscountLevels once per
    ''' row sends one message per row, while passing all rows in one array sends a single message.
    ''' </summary>
    Public Function UpdateRefDiscountLevels(dto() As dtoRefDiscountLevel, ua As UserAuth) As dtoRefDiscountLevel() Implements PosBeService.UpdateRefDiscountLevels
        Return MyBase.Channel.UpdateRefDiscountLevels(dto, ua)
    End Function

    ''' <summary>
    ''' GetRefZones and GetTaxZones, just below, return dtoRefZone and dtoTaxZone respectively. Zone
    ''' data from one cannot be fed to the other's update method without conversion.
    ''' </summary>
    Public Function GetRefZones(dq As DataQuery, ua As UserAuth) As dtoRefZone() Implements PosBeService.GetRefZones
        Return MyBase.Channel.GetRefZones(dq, ua)
    End Function

    Public Function GetRefZoneWithDetails(Id As Integer, ua As UserAuth) As dtoRefZone() Implements PosBeService.GetRefZoneWithDetails
        Return MyBase.Channel.GetRefZoneWithDetails(Id, ua)
    End Function

    Public Function UpdateRefZones(dto() As dtoRefZone, ua As UserAuth) As dtoRefZone() Implements PosBeService.UpdateRefZones
        Return MyBase.Channel.UpdateRefZones(dto, ua)
    End Function

    Public Function GetTaxZones(dq As DataQuery, ua As UserAuth) As dtoTaxZone() Implements PosBeService.GetTaxZones
        Return MyBase.Channel.GetTaxZones(dq, ua)
    End Function

    Public Function GetTaxZoneWithDetails(Id As Integer, ua As UserAuth) As dtoTaxZone() Implements PosBeService.GetTaxZoneWithDetails
        Return MyBase.Channel.GetTaxZoneWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' The binding's timeouts apply per call. A large dtoTaxZone array that takes longer to send
    ''' and process than the send timeout fails on the client even while the service is still
    ''' working on it.
    ''' </summary>
    Public Function UpdateTaxZones(dto() As dtoTaxZone, ua As UserAuth) As dtoTaxZone() Implements PosBeService.UpdateTaxZones
        Return MyBase.Channel.UpdateTaxZones(dto, ua)
    End Function

    Public Function GetRefAccountingPayCodess(dq As DataQuery, ua As UserAuth) As dtoRefAccountingPayCodes() Implements PosBeService.GetRefAccountingPayCodess
        Return MyBase.Channel.GetRefAccountingPayCodess(dq, ua)
    End Function

    Public Function GetRefAccountingPayCodesWithDetails(Id As Integer, ua As UserAuth) As dtoRefAccountingPayCodes() Implements PosBeService.GetRefAccountingPayCodesWithDetails
        Return MyBase.Channel.GetRefAccountingPayCodesWithDetails(Id, ua)
    End Function

    Public Function UpdateRefAccountingPayCodess(dto() As dtoRefAccountingPayCodes, ua As UserAuth) As dtoRefAccountingPayCodes() Implements PosBeService.UpdateRefAccountingPayCodess
        Return MyBase.Channel.UpdateRefAccountingPayCodess(dto, ua)
    End Function

    ''' <summary>
    ''' The result is a Decimal, a value type, so a successful call always yields a number and never
    ''' Nothing; failures reach the caller only as exceptions. itemId comes before WarehouseId and
    ''' both are Integer. Swapping them still compiles and silently asks about a different item and
    ''' warehouse.
    ''' </summary>
    Public Function GetOnOrderQty(itemId As Integer, WarehouseId As Integer, ua As UserAuth) As Decimal Implements PosBeService.GetOnOrderQty
        ' Each call asks about a single item in a single warehouse. A total across many items or
        ' warehouses costs one round trip per pair; for example, ten items in three warehouses
        ' means thirty calls.
        Return MyBase.Channel.GetOnOrderQty(itemId, WarehouseId, ua)
    End Function

    Public Function GetRefWebCategorys(dq As DataQuery, ua As UserAuth) As dtoRefWebCategory() Implements PosBeService.GetRefWebCategorys
        Return MyBase.Channel.GetRefWebCategorys(dq, ua)
    End Function

    Public Function GetRefWebCategoryWithDetails(Id As Integer, ua As UserAuth) As dtoRefWebCategory() Implements PosBeService.GetRefWebCategoryWithDetails
        Return MyBase.Channel.GetRefWebCategoryWithDetails(Id, ua)
    End Function

    Public Function UpdateRefWebCategorys(dto() As dtoRefWebCategory, ua As UserAuth) As dtoRefWebCategory() Implements PosBeService.UpdateRefWebCategorys
        Return MyBase.Channel.UpdateRefWebCategorys(dto, ua)
    End Function

    ''' <summary>
    ''' dq is not inspected here. A DataQuery built for a different list is sent unchanged, and only
    ''' the service can object to it.
    ''' </summary>
    Public Function GetInvoiceDtlKits(dq As DataQuery, ua As UserAuth) As dtoInvoiceDtlKit() Implements PosBeService.GetInvoiceDtlKits
        Return MyBase.Channel.GetInvoiceDtlKits(dq, ua)
    End Function

    Public Function GetInvoiceDtlKitWithDetails(Id As Integer, ua As UserAuth) As dtoInvoiceDtlKit() Implements PosBeService.GetInvoiceDtlKitWithDetails
        Return MyBase.Channel.GetInvoiceDtlKitWithDetails(Id, ua)
    End Function

    Public Function UpdateInvoiceDtlKits(dto() As dtoInvoiceDtlKit, ua As UserAuth) As dtoInvoiceDtlKit() Implements PosBeService.UpdateInvoiceDtlKits
        Return MyBase.Channel.UpdateInvoiceDtlKits(dto, ua)
    End Function

    ''' <summary>
    ''' The list and WithDetails reads for shipments both return dtoShipments arrays, so a caller
    ''' can handle both results with the same code.
    ''' </summary>
    Public Function GetShipmentss(dq As DataQuery, ua As UserAuth) As dtoShipments() Implements PosBeService.GetShipmentss
        Return MyBase.Channel.GetShipmentss(dq, ua)
    End Function

    Public Function GetShipmentsWithDetails(Id As Integer, ua As UserAuth) As dtoShipments() Implements PosBeService.GetShipmentsWithDetails
        Return MyBase.Channel.GetShipmentsWithDetails(Id, ua)
    End Function

    Public Function UpdateShipmentss(dto() As dtoShipments, ua As UserAuth) As dtoShipments() Implements PosBeService.UpdateShipmentss
        Return MyBase.Channel.UpdateShipmentss(dto, ua)
    End Function

    Public Function GetRefCustomers(dq As DataQuery, ua As UserAuth) As dtoRefCustomer() Implements PosBeService.GetRefCustomers
        Return MyBase.Channel.GetRefCustomers(dq, ua)
    End Function

    ''' <summary>
    ''' GetRefCustomerWithDetails sends the key as an Integer, so a customer key held as a Long or
    ''' String must be converted by the caller first. Under Option Strict On, that conversion has to
    ''' be written explicitly.
    ''' </summary>
    Public Function GetRefCustomerWithDetails(Id As Integer, ua As UserAuth) As dtoRefCustomer() Implements PosBeService.GetRefCustomerWithDetails
        Return MyBase.Channel.GetRefCustomerWithDetails(Id, ua)
    End Function

    Public Function UpdateRefCustomers(dto() As dtoRefCustomer, ua As UserAuth) As dtoRefCustomer() Implements PosBeService.UpdateRefCustomers
        Return MyBase.Channel.UpdateRefCustomers(dto, ua)
    End Function

    ''' <summary>
    ''' FromPOId and ToPOId are both Integer, so the compiler cannot catch them being passed in the
    ''' wrong order. Reversing them changes which order is sent as the source and which as the
    ''' target. The Integer result is passed back unchanged and its meaning is set by the service.
    ''' As with the update calls, a timeout leaves it unknown whether the combine already happened
    ''' on the service side.
    ''' </summary>
    Public Function CombinePO(FromPOId As Integer, ToPOId As Integer, ua As UserAuth) As Integer Implements PosBeService.CombinePO
        Return MyBase.Channel.CombinePO(FromPOId, ToPOId, ua)
    End Function

    Public Function GetV_Last_Rcvds(dq As DataQuery, ua As UserAuth) As dtoV_Last_Rcvd() Implements PosBeService.GetV_Last_Rcvds
        Return MyBase.Channel.GetV_Last_Rcvds(dq, ua)
    End Function

    Public Function GetV_Last_RcvdWithDetails(Id As Integer, ua As UserAuth) As dtoV_Last_Rcvd() Implements PosBeService.GetV_Last_RcvdWithDetails
        Return MyBase.Channel.GetV_Last_RcvdWithDetails(Id, ua)
    End Function

    Public Function UpdateV_Last_Rcvds(dto() As dtoV_Last_Rcvd, ua As UserAuth) As dtoV_Last_Rcvd() Implements PosBeService.UpdateV_Last_Rcvds
        Return MyBase.Channel.UpdateV_Last_Rcvds(dto, ua)
    End Function

    ''' <summary>
    ''' The warehouse change list comes back as a single array in one reply. There is no paging in
    ''' this method beyond what dq asks the service for.
    ''' </summary>
    Public Function GetV_WarehouseChanges(dq As DataQuery, ua As UserAuth) As dtoV_WarehouseChange() Implements PosBeService.GetV_WarehouseChanges
        Return MyBase.Channel.GetV_WarehouseChanges(dq, ua)
    End Function

    ''' <summary>
    ''' VendorInvoiceExpense and RefVendorInvoiceExpense, further down, are separate types with
    ''' separate operations. The Ref calls neither read nor write the records handled here.
    ''' </summary>
    Public Function GetVendorInvoiceExpenseWithDetails(Id As Integer, ua As UserAuth) As dtoVendorInvoiceExpense() Implements PosBeService.GetVendorInvoiceExpenseWithDetails
        Return MyBase.Channel.GetVendorInvoiceExpenseWithDetails(Id, ua)
    End Function

    Public Function UpdateVendorInvoiceExpenses(dto() As dtoVendorInvoiceExpense, ua As UserAuth) As dtoVendorInvoiceExpense() Implements PosBeService.UpdateVendorInvoiceExpenses
        Return MyBase.Channel.UpdateVendorInvoiceExpenses(dto, ua)
    End Function

    ''' <summary>
    ''' GetImports is a service operation and has nothing to do with the Imports statements that
    ''' open the file. Its name only has to match the contract member.
    ''' </summary>
    Public Function GetImports(dq As DataQuery, ua As UserAuth) As dtoImport() Implements PosBeService.GetImports
        Return MyBase.Channel.GetImports(dq, ua)
    End Function

    Public Function GetImportWithDetails(Id As Integer, ua As UserAuth) As dtoImport() Implements PosBeService.GetImportWithDetails
        Return MyBase.Channel.GetImportWithDetails(Id, ua)
    End Function

    Public Function UpdateImports(dto() As dtoImport, ua As UserAuth) As dtoImport() Implements PosBeService.UpdateImports
        Return MyBase.Channel.UpdateImports(dto, ua)
    End Function

    ''' <summary>
    ''' The dtoRefImportType array is exactly what the service returns. No client-side defaults are
    ''' filled in before it reaches the caller.
    ''' </summary>
    Public Function GetRefImportTypes(dq As DataQuery, ua As UserAuth) As dtoRefImportType() Implements PosBeService.GetRefImportTypes
        Return MyBase.Channel.GetRefImportTypes(dq, ua)
    End Function

    Public Function GetRefImportTypeWithDetails(Id As Integer, ua As UserAuth) As dtoRefImportType() Implements PosBeService.GetRefImportTypeWithDetails
        Return MyBase.Channel.GetRefImportTypeWithDetails(Id, ua)
    End Function

    Public Function UpdateRefImportTypes(dto() As dtoRefImportType, ua As UserAuth) As dtoRefImportType() Implements PosBeService.UpdateRefImportTypes
        Return MyBase.Channel.UpdateRefImportTypes(dto, ua)
    End Function

    Public Function GetRefVendorInvoiceStss(dq As DataQuery, ua As UserAuth) As dtoRefVendorInvoiceSts() Implements PosBeService.GetRefVendorInvoiceStss
        Return MyBase.Channel.GetRefVendorInvoiceStss(dq, ua)
    End Function

    Public Function GetRefVendorInvoiceStsWithDetails(Id As Integer, ua As UserAuth) As dtoRefVendorInvoiceSts() Implements PosBeService.GetRefVendorInvoiceStsWithDetails
        Return MyBase.Channel.GetRefVendorInvoiceStsWithDetails(Id, ua)
    End Function

    Public Function UpdateRefVendorInvoiceStss(dto() As dtoRefVendorInvoiceSts, ua As UserAuth) As dtoRefVendorInvoiceSts() Implements PosBeService.UpdateRefVendorInvoiceStss
        Return MyBase.Channel.UpdateRefVendorInvoiceStss(dto, ua)
    End Function

    Public Function GetRefVendorInvoiceExpenses(dq As DataQuery, ua As UserAuth) As dtoRefVendorInvoiceExpense() Implements PosBeService.GetRefVendorInvoiceExpenses
        Return MyBase.Channel.GetRefVendorInvoiceExpenses(dq, ua)
    End Function

    Public Function GetRefVendorInvoiceExpenseWithDetails(Id As Integer, ua As UserAuth) As dtoRefVendorInvoiceExpense() Implements PosBeService.GetRefVendorInvoiceExpenseWithDetails
        Return MyBase.Channel.GetRefVendorInvoiceExpenseWithDetails(Id, ua)
    End Function

    Public Function UpdateRefVendorInvoiceExpenses(dto() As dtoRefVendorInvoiceExpense, ua As UserAuth) As dtoRefVendorInvoiceExpense() Implements PosBeService.UpdateRefVendorInvoiceExpenses
        Return MyBase.Channel.UpdateRefVendorInvoiceExpenses(dto, ua)
    End Function

    ''' <summary>
    ''' Which vendor invoice items come back is decided by the service and the contents of dq.
    ''' Nothing in this method narrows or extends the result.
    ''' </summary>
    Public Function GetOpenVendorInvoiceItems(dq As DataQuery, ua As UserAuth) As dtoOpenVendorInvoiceItem() Implements PosBeService.GetOpenVendorInvoiceItems
        Return MyBase.Channel.GetOpenVendorInvoiceItems(dq, ua)
    End Function

    Public Function GetOpenVendorInvoiceItemWithDetails(Id As Integer, ua As UserAuth) As dtoOpenVendorInvoiceItem() Implements PosBeService.GetOpenVendorInvoiceItemWithDetails
        Return MyBase.Channel.GetOpenVendorInvoiceItemWithDetails(Id, ua)
    End Function

    Public Function UpdateOpenVendorInvoiceItems(dto() As dtoOpenVendorInvoiceItem, ua As UserAuth) As dtoOpenVendorInvoiceItem() Implements PosBeService.UpdateOpenVendorInvoiceItems
        Return MyBase.Channel.UpdateOpenVendorInvoiceItems(dto, ua)
    End Function
    ''' <summary>
    ''' The three purchase tool detail operations, for items, warehouses and sales, each take their
    ''' own DataQuery and return their own element type. Reading all three takes three separate
    ''' round trips.
    ''' </summary>
    Public Function GetPurchaseToolItemDtls(dq As DataQuery, ua As UserAuth) As dtoPurchaseToolItemDtl() Implements PosBeService.GetPurchaseToolItemDtls
        Return MyBase.Channel.GetPurchaseToolItemDtls(dq, ua)
    End Function

    Public Function GetPurchaseToolItemDtlWithDetails(Id As Integer, ua As UserAuth) As dtoPurchaseToolItemDtl() Implements PosBeService.GetPurchaseToolItemDtlWithDetails
        Return MyBase.Channel.GetPurchaseToolItemDtlWithDetails(Id, ua)
    End Function

    Public Function UpdatePurchaseToolItemDtls(dto() As dtoPurchaseToolItemDtl, ua As UserAuth) As dtoPurchaseToolItemDtl() Implements PosBeService.UpdatePurchaseToolItemDtls
        Return MyBase.Channel.UpdatePurchaseToolItemDtls(dto, ua)
    End Function

    Public Function GetPurchaseToolWarehouseDtls(dq As DataQuery, ua As UserAuth) As dtoPurchaseToolWarehouseDtl() Implements PosBeService.GetPurchaseToolWarehouseDtls
        Return MyBase.Channel.GetPurchaseToolWarehouseDtls(dq, ua)
    End Function

    Public Function GetPurchaseToolWarehouseDtlWithDetails(Id As Integer, ua As UserAuth) As dtoPurchaseToolWarehouseDtl() Implements PosBeService.GetPurchaseToolWarehouseDtlWithDetails
        ' Repeated calls with the same Id send identical requests, and nothing here remembers an
        ' earlier answer. Each call reflects the service's data at that moment.
        Return MyBase.Channel.GetPurchaseToolWarehouseDtlWithDetails(Id, ua)
    End Function

    Public Function UpdatePurchaseToolWarehouseDtls(dto() As dtoPurchaseToolWarehouseDtl, ua As UserAuth) As dtoPurchaseToolWarehouseDtl() Implements PosBeService.UpdatePurchaseToolWarehouseDtls
        Return MyBase.Channel.UpdatePurchaseToolWarehouseDtls(dto, ua)
    End Function

    Public Function GetPurchaseToolSaleDtls(dq As DataQuery, ua As UserAuth) As dtoPurchaseToolSaleDtl() Implements PosBeService.GetPurchaseToolSaleDtls
        Return MyBase.Channel.GetPurchaseToolSaleDtls(dq, ua)
    End Function
    Public Function GetPurchaseToolSaleDtlWithDetails(Id As Integer, ua As UserAuth) As dtoPurchaseToolSaleDtl() Implements PosBeService.GetPurchaseToolSaleDtlWithDetails
        Return MyBase.Channel.GetPurchaseToolSaleDtlWithDetails(Id, ua)
    End Function

    Public Function UpdatePurchaseToolSaleDtls(dto() As dtoPurchaseToolSaleDtl, ua As UserAuth) As dtoPurchaseToolSaleDtl() Implements PosBeService.UpdatePurchaseToolSaleDtls
        Return MyBase.Channel.UpdatePurchaseToolSaleDtls(dto, ua)
    End Function

    Public Function GetOrderKits(dq As DataQuery, ua As UserAuth) As dtoOrderKit() Implements PosBeService.GetOrderKits
        Return MyBase.Channel.GetOrderKits(dq, ua)
    End Function

    Public Function GetOrderKitWithDetails(Id As Integer, ua As UserAuth) As dtoOrderKit() Implements PosBeService.GetOrderKitWithDetails
        Return MyBase.Channel.GetOrderKitWithDetails(Id, ua)
    End Function

    Public Function UpdateOrderKits(dto() As dtoOrderKit, ua As UserAuth) As dtoOrderKit() Implements PosBeService.UpdateOrderKits
        Return MyBase.Channel.UpdateOrderKits(dto, ua)
    End Function

    ''' <summary>
    ''' Vendor changes and cost changes are separate operations with separate element types; saving
    ''' one never sends the other.
    ''' </summary>
    Public Function GetVendorChanges(dq As DataQuery, ua As UserAuth) As dtoVendorChange() Implements PosBeService.GetVendorChanges
        Return MyBase.Channel.GetVendorChanges(dq, ua)
    End Function

    Public Function GetVendorChangeWithDetails(Id As Integer, ua As UserAuth) As dtoVendorChange() Implements PosBeService.GetVendorChangeWithDetails
        Return MyBase.Channel.GetVendorChangeWithDetails(Id, ua)
    End Function

    Public Function UpdateVendorChanges(dto() As dtoVendorChange, ua As UserAuth) As dtoVendorChange() Implements PosBeService.UpdateVendorChanges
        Return MyBase.Channel.UpdateVendorChanges(dto, ua)
    End Function

    Public Function GetCostChanges(dq As DataQuery, ua As UserAuth) As dtoCostChange() Implements PosBeService.GetCostChanges
        Return MyBase.Channel.GetCostChanges(dq, ua)
    End Function

    Public Function GetCostChangeWithDetails(Id As Integer, ua As UserAuth) As dtoCostChange() Implements PosBeService.GetCostChangeWithDetails
        Return MyBase.Channel.GetCostChangeWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' An exception thrown while the reply is handled leaves no partial result. Either the whole
    ''' dtoCostChange array is returned or nothing is assigned.
    ''' </summary>
    Public Function UpdateCostChanges(dto() As dtoCostChange, ua As UserAuth) As dtoCostChange() Implements PosBeService.UpdateCostChanges
        Return MyBase.Channel.UpdateCostChanges(dto, ua)
    End Function

    Public Function GetCaseCostTools(dq As DataQuery, ua As UserAuth) As dtoCaseCostTool() Implements PosBeService.GetCaseCostTools
        Return MyBase.Channel.GetCaseCostTools(dq, ua)
    End Function

    Public Function GetCaseCostToolWithDetails(Id As Integer, ua As UserAuth) As dtoCaseCostTool() Implements PosBeService.GetCaseCostToolWithDetails
        Return MyBase.Channel.GetCaseCostToolWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' UpdateCaseCostTools, like its neighbours, takes a whole array in one call. Splitting a set
    ''' of rows over several calls produces several independent requests.
    ''' </summary>
    Public Function UpdateCaseCostTools(dto() As dtoCaseCostTool, ua As UserAuth) As dtoCaseCostTool() Implements PosBeService.UpdateCaseCostTools
        Return MyBase.Channel.UpdateCaseCostTools(dto, ua)
    End Function

    ''' <summary>
    ''' The tripled s in GetCustomerAddresss and the other address members follows the same rule:
    ''' the names after Implements must match the interface members letter for letter.
    ''' </summary>
    Public Function GetCustomerAddresss(dq As DataQuery, ua As UserAuth) As dtoCustomerAddress() Implements PosBeService.GetCustomerAddresss
        Return MyBase.Channel.GetCustomerAddresss(dq, ua)
    End Function

    ''' <summary>
    ''' Customer and vendor addresses have their own element types, dtoCustomerAddress and
    ''' dtoVendorAddress, alongside dtoRefAddress. An array of one cannot be passed to another's
    ''' update.
    ''' </summary>
    Public Function GetCustomerAddressWithDetails(Id As Integer, ua As UserAuth) As dtoCustomerAddress() Implements PosBeService.GetCustomerAddressWithDetails
        Return MyBase.Channel.GetCustomerAddressWithDetails(Id, ua)
    End Function

    Public Function UpdateCustomerAddresss(dto() As dtoCustomerAddress, ua As UserAuth) As dtoCustomerAddress() Implements PosBeService.UpdateCustomerAddresss
        Return MyBase.Channel.UpdateCustomerAddresss(dto, ua)
    End Function

    Public Function GetVendorAddresss(dq As DataQuery, ua As UserAuth) As dtoVendorAddress() Implements PosBeService.GetVendorAddresss
        Return MyBase.Channel.GetVendorAddresss(dq, ua)
    End Function

    Public Function GetVendorAddressWithDetails(Id As Integer, ua As UserAuth) As dtoVendorAddress() Implements PosBeService.GetVendorAddressWithDetails
        Return MyBase.Channel.GetVendorAddressWithDetails(Id, ua)
    End Function

    Public Function UpdateVendorAddresss(dto() As dtoVendorAddress, ua As UserAuth) As dtoVendorAddress() Implements PosBeService.UpdateVendorAddresss
        Return MyBase.Channel.UpdateVendorAddresss(dto, ua)
    End Function

    Public Function GetRefAddresss(dq As DataQuery, ua As UserAuth) As dtoRefAddress() Implements PosBeService.GetRefAddresss
        Return MyBase.Channel.GetRefAddresss(dq, ua)
    End Function

    Public Function GetRefAddressWithDetails(Id As Integer, ua As UserAuth) As dtoRefAddress() Implements PosBeService.GetRefAddressWithDetails
        Return MyBase.Channel.GetRefAddressWithDetails(Id, ua)
    End Function

    Public Function UpdateRefAddresss(dto() As dtoRefAddress, ua As UserAuth) As dtoRefAddress() Implements PosBeService.UpdateRefAddresss
        Return MyBase.Channel.UpdateRefAddresss(dto, ua)
    End Function

    ''' <summary>
    ''' The locator list arrives in the order the service sends it, and nothing here sorts it. Any
    ''' order a caller relies on has to come from dq or from sorting the array afterwards.
    ''' </summary>
    Public Function GetReceiveLocators(dq As DataQuery, ua As UserAuth) As dtoReceiveLocator() Implements PosBeService.GetReceiveLocators
        Return MyBase.Channel.GetReceiveLocators(dq, ua)
    End Function

    Public Function GetReceiveLocatorWithDetails(Id As Integer, ua As UserAuth) As dtoReceiveLocator() Implements PosBeService.GetReceiveLocatorWithDetails
        Return MyBase.Channel.GetReceiveLocatorWithDetails(Id, ua)
    End Function

    Public Function UpdateReceiveLocators(dto() As dtoReceiveLocator, ua As UserAuth) As dtoReceiveLocator() Implements PosBeService.UpdateReceiveLocators
        Return MyBase.Channel.UpdateReceiveLocators(dto, ua)
    End Function

    Public Function GetItemLocations(dq As DataQuery, ua As UserAuth) As dtoItemLocation() Implements PosBeService.GetItemLocations
        Return MyBase.Channel.GetItemLocations(dq, ua)
    End Function

    Public Function GetItemLocationWithDetails(Id As Integer, ua As UserAuth) As dtoItemLocation() Implements PosBeService.GetItemLocationWithDetails
        Return MyBase.Channel.GetItemLocationWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' The dtoItemLocation array travels inside one message. An element the serializer cannot
    ''' handle makes the whole call fail on the client before any of the array reaches the service.
    ''' </summary>
    Public Function UpdateItemLocations(dto() As dtoItemLocation, ua As UserAuth) As dtoItemLocation() Implements PosBeService.UpdateItemLocations
        Return MyBase.Channel.UpdateItemLocations(dto, ua)
    End Function

    ''' <summary>
    ''' Account sets, accounting items, accounts and departments each have their own list, key and
    ''' update operations. All of them forward in the same way through MyBase.Channel.
    ''' </summary>
    Public Function GetAccountSets(dq As DataQuery, ua As UserAuth) As dtoAccountSet() Implements PosBeService.GetAccountSets
        Return MyBase.Channel.GetAccountSets(dq, ua)
    End Function

    Public Function GetAccountSetWithDetails(Id As Integer, ua As UserAuth) As dtoAccountSet() Implements PosBeService.GetAccountSetWithDetails
        Return MyBase.Channel.GetAccountSetWithDetails(Id, ua)
    End Function

    Public Function UpdateAccountSets(dto() As dtoAccountSet, ua As UserAuth) As dtoAccountSet() Implements PosBeService.UpdateAccountSets
        Return MyBase.Channel.UpdateAccountSets(dto, ua)
    End Function

    Public Function GetAccountingItems(dq As DataQuery, ua As UserAuth) As dtoAccountingItem() Implements PosBeService.GetAccountingItems
        Return MyBase.Channel.GetAccountingItems(dq, ua)
    End Function

    Public Function GetAccountingItemWithDetails(Id As Integer, ua As UserAuth) As dtoAccountingItem() Implements PosBeService.GetAccountingItemWithDetails
        Return MyBase.Channel.GetAccountingItemWithDetails(Id, ua)
    End Function

    Public Function UpdateAccountingItems(dto() As dtoAccountingItem, ua As UserAuth) As dtoAccountingItem() Implements PosBeService.UpdateAccountingItems
        Return MyBase.Channel.UpdateAccountingItems(dto, ua)
    End Function

    ''' <summary>
    ''' The underscore in Accounting_Account is part of the contract member name and of the element
    ''' type dtoAccounting_Account. It cannot be dropped here without breaking the Implements
    ''' clause.
    ''' </summary>
    Public Function GetAccounting_Accounts(dq As DataQuery, ua As UserAuth) As dtoAccounting_Account() Implements PosBeService.GetAccounting_Accounts
        Return MyBase.Channel.GetAccounting_Accounts(dq, ua)
    End Function

    Public Function GetAccounting_AccountWithDetails(Id As Integer, ua As UserAuth) As dtoAccounting_Account() Implements PosBeService.GetAccounting_AccountWithDetails
        Return MyBase.Channel.GetAccounting_AccountWithDetails(Id, ua)
    End Function

    Public Function UpdateAccounting_Accounts(dto() As dtoAccounting_Account, ua As UserAuth) As dtoAccounting_Account() Implements PosBeService.UpdateAccounting_Accounts
        Return MyBase.Channel.UpdateAccounting_Accounts(dto, ua)
    End Function

    Public Function GetAccountingDepts(dq As DataQuery, ua As UserAuth) As dtoAccountingDept() Implements PosBeService.GetAccountingDepts
        Return MyBase.Channel.GetAccountingDepts(dq, ua)
    End Function

    Public Function GetAccountingDeptWithDetails(Id As Integer, ua As UserAuth) As dtoAccountingDept() Implements PosBeService.GetAccountingDeptWithDetails
        Return MyBase.Channel.GetAccountingDeptWithDetails(Id, ua)
    End Function

    Public Function UpdateAccountingDepts(dto() As dtoAccountingDept, ua As UserAuth) As dtoAccountingDept() Implements PosBeService.UpdateAccountingDepts
        Return MyBase.Channel.UpdateAccountingDepts(dto, ua)
    End Function

    ''' <summary>
    ''' Item vendor rows are read with the same dq and ua pair as every list here. The client adds
    ''' no defaults to the query before sending it.
    ''' </summary>
    Public Function GetItemVendors(dq As DataQuery, ua As UserAuth) As dtoItemVendor() Implements PosBeService.GetItemVendors
        Return MyBase.Channel.GetItemVendors(dq, ua)
    End Function

    Public Function GetItemVendorWithDetails(Id As Integer, ua As UserAuth) As dtoItemVendor() Implements PosBeService.GetItemVendorWithDetails
        Return MyBase.Channel.GetItemVendorWithDetails(Id, ua)
    End Function

    ''' <summary>
    ''' This update, like all the others, returns only after the service has replied. Code after the
    ''' call can use the returned dtoItemVendor array right away without waiting on any callback.
    ''' </summary>
    Public Function UpdateItemVendors(dto() As dtoItemVendor, ua As UserAuth) As dtoItemVendor() Implements PosBeService.UpdateItemVendors
        Return MyBase.Channel.UpdateItemVendors(dto, ua)
    End Function

End Class
