' Forwards every PosBeService contract operation to a remote service through the WCF channel held
' by ClientBase(Of PosBeService), and does no work of its own beyond that hand-off. Most members
' come in threes for each DTO type: a list query taking a GalriVik.DataQuery, a WithDetails read
' by Integer Id, and an Update that sends a DTO array; each of the three returns an array of that
' type. Each call also passes a PosCommon.UserAuth along unchanged, and arguments, results and
' exceptions go through untouched. The only state shared between calls is the base class channel,
' so every method on one instance uses the same connection and shares its lifetime. Option Strict
' Off permits implicit narrowing conversions and late binding in this file, though the members
' shown pass only strongly typed values.
Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel
Imports GalriVik
Imports StoreLiveXChange
Imports PosCommon


Partial Public Class PosBeServiceClient
    Inherits System.ServiceModel.ClientBase(Of PosBeService)
    Implements PosBeService
    
    ''' <summary>
    ''' Sends dq and ua in a single request and returns the DTO array deserialized from the reply.
    ''' Whatever selection dq describes is evaluated by the service and never by this proxy, so
    ''' changing dq changes only what is sent.
    ''' </summary>
    Public Function GetV_InventoryExpirationReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryExpirationReport() Implements PosBeService.GetV_InventoryExpirationReports
        ' MyBase.Channel is the contract proxy that ClientBase creates for this client instance
        ' and reuses. The first call opens the client if it is still closed. Once the channel has
        ' faulted, every later call on this instance throws until a new client is created.
        Return MyBase.Channel.GetV_InventoryExpirationReports(dq, ua)
    End Function
    
    ''' <summary>
    ''' Selects by an Integer Id, yet the contract still returns an array, so callers must handle
    ''' zero, one or several elements instead of expecting a single DTO. The service decides what
    ''' comes back for an Id that matches nothing.
    ''' </summary>
    Public Function GetV_InventoryExpirationReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryExpirationReport() Implements PosBeService.GetV_InventoryExpirationReportWithDetails
        ' Nothing here catches exceptions, so timeouts, communication errors and service faults
        ' reach the caller exactly as WCF raises them.
        Return MyBase.Channel.GetV_InventoryExpirationReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Serializes the whole dto array into one request. The array returned is a fresh set of
    ''' objects built from the reply, so any values the service sets appear only there and never in
    ''' the array passed in.
    ''' </summary>
    Public Function UpdateV_InventoryExpirationReports(ByVal dto() As PosCommon.dtoV_InventoryExpirationReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryExpirationReport() Implements PosBeService.UpdateV_InventoryExpirationReports
        ' No check for Nothing or an empty array is made on dto or ua; both are sent as given, and
        ' only the service decides whether to accept them.
        Return MyBase.Channel.UpdateV_InventoryExpirationReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' Follows the same list, by-Id and update trio as the block above, only with the warehouse DTO
    ''' type. A class that implements an interface must implement every member, so each operation
    ''' added to PosBeService needs a matching forwarder here with its own Implements clause.
    ''' </summary>
    Public Function GetV_WarehouseInventoryExpirationReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseInventoryExpirationReport() Implements PosBeService.GetV_WarehouseInventoryExpirationReports
        Return MyBase.Channel.GetV_WarehouseInventoryExpirationReports(dq, ua)
    End Function
    
    ''' <summary>
    ''' The same ua object is forwarded on every call. This proxy neither refreshes nor validates
    ''' it, so whatever UserAuth the caller holds is exactly what the service receives.
    ''' </summary>
    Public Function GetV_WarehouseInventoryExpirationReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseInventoryExpirationReport() Implements PosBeService.GetV_WarehouseInventoryExpirationReportWithDetails
        Return MyBase.Channel.GetV_WarehouseInventoryExpirationReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Update results come back with the same element type as the input array, so a caller can
    ''' replace its local copy with the reply in one assignment.
    ''' </summary>
    Public Function UpdateV_WarehouseInventoryExpirationReports(ByVal dto() As PosCommon.dtoV_WarehouseInventoryExpirationReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseInventoryExpirationReport() Implements PosBeService.UpdateV_WarehouseInventoryExpirationReports
        Return MyBase.Channel.UpdateV_WarehouseInventoryExpirationReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' The Implements clause binds this method to the contract member it names, so code that holds
    ''' only a PosBeService reference reaches the same remote operation through this class. The
    ''' method's own name could change without breaking that binding, as long as the clause still
    ''' names the contract member.
    ''' </summary>
    Public Function GetV_InventoryValuationByAccountReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByAccountReport() Implements PosBeService.GetV_InventoryValuationByAccountReports
        Return MyBase.Channel.GetV_InventoryValuationByAccountReports(dq, ua)
    End Function
    
    ''' <summary>
    ''' Id is sent without a range check, so zero or negative values still cause a full round trip
    ''' to the service.
    ''' </summary>
    Public Function GetV_InventoryValuationByAccountReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByAccountReport() Implements PosBeService.GetV_InventoryValuationByAccountReportWithDetails
        Return MyBase.Channel.GetV_InventoryValuationByAccountReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Passing the reply straight back keeps this method stateless; nothing from the update is
    ''' cached on the client instance.
    ''' </summary>
    Public Function UpdateV_InventoryValuationByAccountReports(ByVal dto() As PosCommon.dtoV_InventoryValuationByAccountReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByAccountReport() Implements PosBeService.UpdateV_InventoryValuationByAccountReports
        Return MyBase.Channel.UpdateV_InventoryValuationByAccountReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' Like every call here, this one is synchronous: the calling thread waits until the reply
    ''' arrives or the call times out.
    ''' </summary>
    Public Function GetV_InventoryValuationByItemReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByItemReport() Implements PosBeService.GetV_InventoryValuationByItemReports
        Return MyBase.Channel.GetV_InventoryValuationByItemReports(dq, ua)
    End Function
    
    ''' <summary>
    ''' DTOs returned here are plain deserialized objects. Local edits to them reach the service
    ''' only when they are later passed to the matching Update method.
    ''' </summary>
    Public Function GetV_InventoryValuationByItemReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByItemReport() Implements PosBeService.GetV_InventoryValuationByItemReportWithDetails
        Return MyBase.Channel.GetV_InventoryValuationByItemReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' dto is serialized at the moment of the call, so the caller may change or reuse the array
    ''' afterwards without affecting the request already sent.
    ''' </summary>
    Public Function UpdateV_InventoryValuationByItemReports(ByVal dto() As PosCommon.dtoV_InventoryValuationByItemReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValuationByItemReport() Implements PosBeService.UpdateV_InventoryValuationByItemReports
        Return MyBase.Channel.UpdateV_InventoryValuationByItemReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' The plural Summarys is part of the contract member names that the Implements clauses refer
    ''' to. Correcting the spelling in the clause alone would stop compilation unless PosBeService
    ''' changes as well.
    ''' </summary>
    Public Function GetV_InventoryLocationAmountSummarys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmountSummary() Implements PosBeService.GetV_InventoryLocationAmountSummarys
        Return MyBase.Channel.GetV_InventoryLocationAmountSummarys(dq, ua)
    End Function
    
    ''' <summary>
    ''' Closing or aborting this client ends the channel that all these methods share. Any call made
    ''' after that fails instead of reconnecting.
    ''' </summary>
    Public Function GetV_InventoryLocationAmountSummaryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmountSummary() Implements PosBeService.GetV_InventoryLocationAmountSummaryWithDetails
        Return MyBase.Channel.GetV_InventoryLocationAmountSummaryWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Serialization of the array happens inside the channel call. A value the data contract cannot
    ''' serialize therefore makes this call throw before the message is sent.
    ''' </summary>
    Public Function UpdateV_InventoryLocationAmountSummarys(ByVal dto() As PosCommon.dtoV_InventoryLocationAmountSummary, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmountSummary() Implements PosBeService.UpdateV_InventoryLocationAmountSummarys
        Return MyBase.Channel.UpdateV_InventoryLocationAmountSummarys(dto, ua)
    End Function
    
    ''' <summary>
    ''' dtoSalesSumByDate lacks the V_ prefix that most types here carry, yet its three methods have
    ''' the same query, by-Id and update shapes as the rest.
    ''' </summary>
    Public Function GetSalesSumByDates(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSalesSumByDate() Implements PosBeService.GetSalesSumByDates
        Return MyBase.Channel.GetSalesSumByDates(dq, ua)
    End Function
    
    ''' <summary>
    ''' Each method is one request and one reply, with no batching across calls, so fetching several
    ''' Ids takes one round trip per Id.
    ''' </summary>
    Public Function GetSalesSumByDateWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSalesSumByDate() Implements PosBeService.GetSalesSumByDateWithDetails
        Return MyBase.Channel.GetSalesSumByDateWithDetails(Id, ua)
    End Function
    
    Public Function UpdateSalesSumByDates(ByVal dto() As PosCommon.dtoSalesSumByDate, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSalesSumByDate() Implements PosBeService.UpdateSalesSumByDates
        Return MyBase.Channel.UpdateSalesSumByDates(dto, ua)
    End Function
    
    ''' <summary>
    ''' Uses the same GalriVik.DataQuery parameter type as every other list call, so query objects
    ''' built by the caller for one report type have the same shape as for any other.
    ''' </summary>
    Public Function GetV_VendorOrderFormReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorOrderFormReport() Implements PosBeService.GetV_VendorOrderFormReports
        Return MyBase.Channel.GetV_VendorOrderFormReports(dq, ua)
    End Function
    
    ''' <summary>
    ''' By-Id reads take only the Integer Id and ua. Any further narrowing of the result has to be
    ''' expressed through the DataQuery-based list call instead.
    ''' </summary>
    Public Function GetV_VendorOrderFormReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorOrderFormReport() Implements PosBeService.GetV_VendorOrderFormReportWithDetails
        Return MyBase.Channel.GetV_VendorOrderFormReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_VendorOrderFormReports(ByVal dto() As PosCommon.dtoV_VendorOrderFormReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorOrderFormReport() Implements PosBeService.UpdateV_VendorOrderFormReports
        Return MyBase.Channel.UpdateV_VendorOrderFormReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' Any cap on how many rows this report holds is applied by the service. The proxy returns
    ''' whatever array the reply contains without trimming or counting it.
    ''' </summary>
    Public Function GetV_TopHundredReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopHundredReport() Implements PosBeService.GetV_TopHundredReports
        Return MyBase.Channel.GetV_TopHundredReports(dq, ua)
    End Function
    
    Public Function GetV_TopHundredReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopHundredReport() Implements PosBeService.GetV_TopHundredReportWithDetails
        Return MyBase.Channel.GetV_TopHundredReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Because the call blocks, invoking it from a UI thread holds that thread for the whole round
    ''' trip.
    ''' </summary>
    Public Function UpdateV_TopHundredReports(ByVal dto() As PosCommon.dtoV_TopHundredReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopHundredReport() Implements PosBeService.UpdateV_TopHundredReports
        Return MyBase.Channel.UpdateV_TopHundredReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' GetV_Saless and UpdateV_Saless keep the doubled s of their contract member names, and
    ''' callers must use that spelling.
    ''' </summary>
    Public Function GetV_Saless(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales() Implements PosBeService.GetV_Saless
        Return MyBase.Channel.GetV_Saless(dq, ua)
    End Function
    
    Public Function GetV_SalesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales() Implements PosBeService.GetV_SalesWithDetails
        Return MyBase.Channel.GetV_SalesWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' As with the other updates, the returned dtoV_Sales array is built from the reply and shares
    ''' no object references with the array passed in.
    ''' </summary>
    Public Function UpdateV_Saless(ByVal dto() As PosCommon.dtoV_Sales, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sales() Implements PosBeService.UpdateV_Saless
        Return MyBase.Channel.UpdateV_Saless(dto, ua)
    End Function
    
    Public Function GetV_GroupByVendorSalesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GroupByVendorSalesReport() Implements PosBeService.GetV_GroupByVendorSalesReports
        Return MyBase.Channel.GetV_GroupByVendorSalesReports(dq, ua)
    End Function
    
    Public Function GetV_GroupByVendorSalesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GroupByVendorSalesReport() Implements PosBeService.GetV_GroupByVendorSalesReportWithDetails
        Return MyBase.Channel.GetV_GroupByVendorSalesReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_GroupByVendorSalesReports(ByVal dto() As PosCommon.dtoV_GroupByVendorSalesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GroupByVendorSalesReport() Implements PosBeService.UpdateV_GroupByVendorSalesReports
        Return MyBase.Channel.UpdateV_GroupByVendorSalesReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' The Date result is computed entirely by the service from FirstDate. No calendar arithmetic
    ''' happens in this proxy, so any change to how the date is derived belongs on the service side.
    ''' </summary>
    Public Function GetSameWeekdayPreviousYearWithTimeStamp(ByVal FirstDate As Date, ByVal ua As PosCommon.UserAuth) As Date Implements PosBeService.GetSameWeekdayPreviousYearWithTimeStamp
        ' Date is a value type, so a successful call always yields a concrete Date; a failure
        ' arrives as an exception, never as Nothing.
        Return MyBase.Channel.GetSameWeekdayPreviousYearWithTimeStamp(FirstDate, ua)
    End Function
    
    Public Function GetV_WebItemsLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsLite() Implements PosBeService.GetV_WebItemsLites
        Return MyBase.Channel.GetV_WebItemsLites(dq, ua)
    End Function
    
    ''' <summary>
    ''' Result DTOs hold no reference back to this client, so they stay usable after the client has
    ''' been closed.
    ''' </summary>
    Public Function GetV_WebItemsLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsLite() Implements PosBeService.GetV_WebItemsLiteWithDetails
        Return MyBase.Channel.GetV_WebItemsLiteWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_WebItemsLites(ByVal dto() As PosCommon.dtoV_WebItemsLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsLite() Implements PosBeService.UpdateV_WebItemsLites
        Return MyBase.Channel.UpdateV_WebItemsLites(dto, ua)
    End Function
    
    Public Function GetV_WebInventoryAmountSummarys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebInventoryAmountSummary() Implements PosBeService.GetV_WebInventoryAmountSummarys
        Return MyBase.Channel.GetV_WebInventoryAmountSummarys(dq, ua)
    End Function
    
    Public Function GetV_WebInventoryAmountSummaryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebInventoryAmountSummary() Implements PosBeService.GetV_WebInventoryAmountSummaryWithDetails
        Return MyBase.Channel.GetV_WebInventoryAmountSummaryWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Updates for summary and view-style types are forwarded exactly like those for any other
    ''' type. From this proxy alone, it cannot be seen whether the service persists anything for a
    ''' given type.
    ''' </summary>
    Public Function UpdateV_WebInventoryAmountSummarys(ByVal dto() As PosCommon.dtoV_WebInventoryAmountSummary, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebInventoryAmountSummary() Implements PosBeService.UpdateV_WebInventoryAmountSummarys
        Return MyBase.Channel.UpdateV_WebInventoryAmountSummarys(dto, ua)
    End Function
    
    Public Function GetV_ItemsByWarehouseLocationReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemsByWarehouseLocationReport() Implements PosBeService.GetV_ItemsByWarehouseLocationReports
        Return MyBase.Channel.GetV_ItemsByWarehouseLocationReports(dq, ua)
    End Function
    
    Public Function GetV_ItemsByWarehouseLocationReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemsByWarehouseLocationReport() Implements PosBeService.GetV_ItemsByWarehouseLocationReportWithDetails
        Return MyBase.Channel.GetV_ItemsByWarehouseLocationReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_ItemsByWarehouseLocationReports(ByVal dto() As PosCommon.dtoV_ItemsByWarehouseLocationReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemsByWarehouseLocationReport() Implements PosBeService.UpdateV_ItemsByWarehouseLocationReports
        Return MyBase.Channel.UpdateV_ItemsByWarehouseLocationReports(dto, ua)
    End Function
    
    Public Function GetV_WebItemImages(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImage() Implements PosBeService.GetV_WebItemImages
        Return MyBase.Channel.GetV_WebItemImages(dq, ua)
    End Function
    
    Public Function GetV_WebItemImageWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImage() Implements PosBeService.GetV_WebItemImageWithDetails
        Return MyBase.Channel.GetV_WebItemImageWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' An Implements clause requires the exact parameter and return types of the contract member.
    ''' Changing the element type of dto here therefore fails at compile time rather than at the
    ''' remote call.
    ''' </summary>
    Public Function UpdateV_WebItemImages(ByVal dto() As PosCommon.dtoV_WebItemImage, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImage() Implements PosBeService.UpdateV_WebItemImages
        Return MyBase.Channel.UpdateV_WebItemImages(dto, ua)
    End Function
    
    Public Function GetV_InventoryItemsReceivingReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsReceivingReport() Implements PosBeService.GetV_InventoryItemsReceivingReports
        Return MyBase.Channel.GetV_InventoryItemsReceivingReports(dq, ua)
    End Function
    
    Public Function GetV_InventoryItemsReceivingReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsReceivingReport() Implements PosBeService.GetV_InventoryItemsReceivingReportWithDetails
        Return MyBase.Channel.GetV_InventoryItemsReceivingReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InventoryItemsReceivingReports(ByVal dto() As PosCommon.dtoV_InventoryItemsReceivingReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsReceivingReport() Implements PosBeService.UpdateV_InventoryItemsReceivingReports
        Return MyBase.Channel.UpdateV_InventoryItemsReceivingReports(dto, ua)
    End Function
    
    Public Function GetV_InventorySystemAdjustedToZeroReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventorySystemAdjustedToZeroReport() Implements PosBeService.GetV_InventorySystemAdjustedToZeroReports
        Return MyBase.Channel.GetV_InventorySystemAdjustedToZeroReports(dq, ua)
    End Function
    
    Public Function GetV_InventorySystemAdjustedToZeroReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventorySystemAdjustedToZeroReport() Implements PosBeService.GetV_InventorySystemAdjustedToZeroReportWithDetails
        Return MyBase.Channel.GetV_InventorySystemAdjustedToZeroReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InventorySystemAdjustedToZeroReports(ByVal dto() As PosCommon.dtoV_InventorySystemAdjustedToZeroReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventorySystemAdjustedToZeroReport() Implements PosBeService.UpdateV_InventorySystemAdjustedToZeroReports
        Return MyBase.Channel.UpdateV_InventorySystemAdjustedToZeroReports(dto, ua)
    End Function
    
    Public Function GetV_InventoryValueByWarehouseReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValueByWarehouseReport() Implements PosBeService.GetV_InventoryValueByWarehouseReports
        Return MyBase.Channel.GetV_InventoryValueByWarehouseReports(dq, ua)
    End Function
    
    Public Function GetV_InventoryValueByWarehouseReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValueByWarehouseReport() Implements PosBeService.GetV_InventoryValueByWarehouseReportWithDetails
        Return MyBase.Channel.GetV_InventoryValueByWarehouseReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InventoryValueByWarehouseReports(ByVal dto() As PosCommon.dtoV_InventoryValueByWarehouseReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryValueByWarehouseReport() Implements PosBeService.UpdateV_InventoryValueByWarehouseReports
        Return MyBase.Channel.UpdateV_InventoryValueByWarehouseReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' dtoV_Inventory_Items keeps its underscore, and the list and update members add a further s.
    ''' Each of the three still names its contract counterpart explicitly.
    ''' </summary>
    Public Function GetV_Inventory_Itemss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory_Items() Implements PosBeService.GetV_Inventory_Itemss
        Return MyBase.Channel.GetV_Inventory_Itemss(dq, ua)
    End Function
    
    Public Function GetV_Inventory_ItemsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory_Items() Implements PosBeService.GetV_Inventory_ItemsWithDetails
        Return MyBase.Channel.GetV_Inventory_ItemsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_Inventory_Itemss(ByVal dto() As PosCommon.dtoV_Inventory_Items, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory_Items() Implements PosBeService.UpdateV_Inventory_Itemss
        Return MyBase.Channel.UpdateV_Inventory_Itemss(dto, ua)
    End Function
    
    Public Function GetV_InventoryTurnsByCategoryReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryTurnsByCategoryReport() Implements PosBeService.GetV_InventoryTurnsByCategoryReports
        Return MyBase.Channel.GetV_InventoryTurnsByCategoryReports(dq, ua)
    End Function
    
    Public Function GetV_InventoryTurnsByCategoryReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryTurnsByCategoryReport() Implements PosBeService.GetV_InventoryTurnsByCategoryReportWithDetails
        Return MyBase.Channel.GetV_InventoryTurnsByCategoryReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InventoryTurnsByCategoryReports(ByVal dto() As PosCommon.dtoV_InventoryTurnsByCategoryReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryTurnsByCategoryReport() Implements PosBeService.UpdateV_InventoryTurnsByCategoryReports
        Return MyBase.Channel.UpdateV_InventoryTurnsByCategoryReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' The type name dtoV_MiscItemReports already ends in s, so the list and update members end in
    ''' ss, while the by-Id member keeps the type name as it is.
    ''' </summary>
    Public Function GetV_MiscItemReportss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MiscItemReports() Implements PosBeService.GetV_MiscItemReportss
        Return MyBase.Channel.GetV_MiscItemReportss(dq, ua)
    End Function
    
    Public Function GetV_MiscItemReportsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MiscItemReports() Implements PosBeService.GetV_MiscItemReportsWithDetails
        Return MyBase.Channel.GetV_MiscItemReportsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_MiscItemReportss(ByVal dto() As PosCommon.dtoV_MiscItemReports, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MiscItemReports() Implements PosBeService.UpdateV_MiscItemReportss
        Return MyBase.Channel.UpdateV_MiscItemReportss(dto, ua)
    End Function
    
    Public Function GetV_SalesSummaryWithTaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTax() Implements PosBeService.GetV_SalesSummaryWithTaxs
        Return MyBase.Channel.GetV_SalesSummaryWithTaxs(dq, ua)
    End Function
    
    Public Function GetV_SalesSummaryWithTaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTax() Implements PosBeService.GetV_SalesSummaryWithTaxWithDetails
        Return MyBase.Channel.GetV_SalesSummaryWithTaxWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_SalesSummaryWithTaxs(ByVal dto() As PosCommon.dtoV_SalesSummaryWithTax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesSummaryWithTax() Implements PosBeService.UpdateV_SalesSummaryWithTaxs
        Return MyBase.Channel.UpdateV_SalesSummaryWithTaxs(dto, ua)
    End Function
    
    ''' <summary>
    ''' The vendor-level report here and the item-level report in the next block are separate
    ''' contract operations with separate DTO types, so each needs its own call and its own round
    ''' trip.
    ''' </summary>
    Public Function GetV_TopSixVendorReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorReport() Implements PosBeService.GetV_TopSixVendorReports
        Return MyBase.Channel.GetV_TopSixVendorReports(dq, ua)
    End Function
    
    Public Function GetV_TopSixVendorReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorReport() Implements PosBeService.GetV_TopSixVendorReportWithDetails
        Return MyBase.Channel.GetV_TopSixVendorReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_TopSixVendorReports(ByVal dto() As PosCommon.dtoV_TopSixVendorReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorReport() Implements PosBeService.UpdateV_TopSixVendorReports
        Return MyBase.Channel.UpdateV_TopSixVendorReports(dto, ua)
    End Function
    
    Public Function GetV_TopSixVendorItemReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorItemReport() Implements PosBeService.GetV_TopSixVendorItemReports
        Return MyBase.Channel.GetV_TopSixVendorItemReports(dq, ua)
    End Function
    
    Public Function GetV_TopSixVendorItemReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorItemReport() Implements PosBeService.GetV_TopSixVendorItemReportWithDetails
        Return MyBase.Channel.GetV_TopSixVendorItemReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_TopSixVendorItemReports(ByVal dto() As PosCommon.dtoV_TopSixVendorItemReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TopSixVendorItemReport() Implements PosBeService.UpdateV_TopSixVendorItemReports
        Return MyBase.Channel.UpdateV_TopSixVendorItemReports(dto, ua)
    End Function
    
    Public Function GetV_SalesTaxReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxReport() Implements PosBeService.GetV_SalesTaxReports
        Return MyBase.Channel.GetV_SalesTaxReports(dq, ua)
    End Function
    
    Public Function GetV_SalesTaxReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxReport() Implements PosBeService.GetV_SalesTaxReportWithDetails
        Return MyBase.Channel.GetV_SalesTaxReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_SalesTaxReports(ByVal dto() As PosCommon.dtoV_SalesTaxReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxReport() Implements PosBeService.UpdateV_SalesTaxReports
        Return MyBase.Channel.UpdateV_SalesTaxReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' The total tax report's list and by-Id reads go through the same channel instance as the tax
    ''' report above, so they share its open connection and its faulted state.
    ''' </summary>
    Public Function GetV_SalesTaxTotalReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxTotalReport() Implements PosBeService.GetV_SalesTaxTotalReports
        Return MyBase.Channel.GetV_SalesTaxTotalReports(dq, ua)
    End Function
    
    Public Function GetV_SalesTaxTotalReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesTaxTotalReport() Implements PosBeService.GetV_SalesTaxTotalReportWithDetails
        Return MyBase.Channel.GetV_SalesTaxTotalReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The journal locator is read by Id here and written through UpdateV_PosJournalLocators below.
    ''' Both use the shared channel and send ua with the request.
    ''' </summary>
    Public Function GetV_PosJournalLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalLocator() Implements PosBeService.GetV_PosJournalLocatorWithDetails
        Return MyBase.Channel.GetV_PosJournalLocatorWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_PosJournalLocators(ByVal dto() As PosCommon.dtoV_PosJournalLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosJournalLocator() Implements PosBeService.UpdateV_PosJournalLocators
        Return MyBase.Channel.UpdateV_PosJournalLocators(dto, ua)
    End Function
    
    Public Function GetV_InventoryAdjustmentReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustmentReport() Implements PosBeService.GetV_InventoryAdjustmentReports
        Return MyBase.Channel.GetV_InventoryAdjustmentReports(dq, ua)
    End Function
    
    Public Function GetV_InventoryAdjustmentReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustmentReport() Implements PosBeService.GetV_InventoryAdjustmentReportWithDetails
        Return MyBase.Channel.GetV_InventoryAdjustmentReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InventoryAdjustmentReports(ByVal dto() As PosCommon.dtoV_InventoryAdjustmentReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryAdjustmentReport() Implements PosBeService.UpdateV_InventoryAdjustmentReports
        Return MyBase.Channel.UpdateV_InventoryAdjustmentReports(dto, ua)
    End Function
    
    Public Function GetV_ItemOptionsLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemOptionsLite() Implements PosBeService.GetV_ItemOptionsLites
        Return MyBase.Channel.GetV_ItemOptionsLites(dq, ua)
    End Function
    
    Public Function GetV_ItemOptionsLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemOptionsLite() Implements PosBeService.GetV_ItemOptionsLiteWithDetails
        Return MyBase.Channel.GetV_ItemOptionsLiteWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_ItemOptionsLites(ByVal dto() As PosCommon.dtoV_ItemOptionsLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemOptionsLite() Implements PosBeService.UpdateV_ItemOptionsLites
        Return MyBase.Channel.UpdateV_ItemOptionsLites(dto, ua)
    End Function
    
    Public Function GetV_PromoItemss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoItems() Implements PosBeService.GetV_PromoItemss
        Return MyBase.Channel.GetV_PromoItemss(dq, ua)
    End Function
    
    Public Function GetV_PromoItemsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoItems() Implements PosBeService.GetV_PromoItemsWithDetails
        Return MyBase.Channel.GetV_PromoItemsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_PromoItemss(ByVal dto() As PosCommon.dtoV_PromoItems, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoItems() Implements PosBeService.UpdateV_PromoItemss
        Return MyBase.Channel.UpdateV_PromoItemss(dto, ua)
    End Function
    
    Public Function GetSubMenus(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubMenu() Implements PosBeService.GetSubMenus
        Return MyBase.Channel.GetSubMenus(dq, ua)
    End Function
    
    Public Function GetSubMenuWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubMenu() Implements PosBeService.GetSubMenuWithDetails
        Return MyBase.Channel.GetSubMenuWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Menu records use the same array-in, array-out update as the report types; the proxy treats
    ''' every DTO type alike.
    ''' </summary>
    Public Function UpdateSubMenus(ByVal dto() As PosCommon.dtoSubMenu, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubMenu() Implements PosBeService.UpdateSubMenus
        Return MyBase.Channel.UpdateSubMenus(dto, ua)
    End Function
    
    ''' <summary>
    ''' Item_ID and Repeat_NM are sent unchanged, and the Integer comes straight back from the
    ''' service. Nothing is cached, so repeated calls with identical arguments each make a fresh
    ''' round trip.
    ''' </summary>
    Public Function GetNextPOFromList(ByVal Item_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetNextPOFromList
        Return MyBase.Channel.GetNextPOFromList(Item_ID, Repeat_NM, ua)
    End Function
    
    ''' <summary>
    ''' Has the same argument shape as GetNextPOFromList but is a separate contract operation, so
    ''' its Integer reply is independent of that one.
    ''' </summary>
    Public Function GetNextSubMenuFromList(ByVal Item_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetNextSubMenuFromList
        Return MyBase.Channel.GetNextSubMenuFromList(Item_ID, Repeat_NM, ua)
    End Function
    
    Public Function GetV_HousePymtSaleDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HousePymtSaleDtl() Implements PosBeService.GetV_HousePymtSaleDtls
        Return MyBase.Channel.GetV_HousePymtSaleDtls(dq, ua)
    End Function
    
    Public Function GetV_HousePymtSaleDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HousePymtSaleDtl() Implements PosBeService.GetV_HousePymtSaleDtlWithDetails
        Return MyBase.Channel.GetV_HousePymtSaleDtlWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_HousePymtSaleDtls(ByVal dto() As PosCommon.dtoV_HousePymtSaleDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HousePymtSaleDtl() Implements PosBeService.UpdateV_HousePymtSaleDtls
        Return MyBase.Channel.UpdateV_HousePymtSaleDtls(dto, ua)
    End Function
    
    Public Function GetV_InventoryCountReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryCountReport() Implements PosBeService.GetV_InventoryCountReports
        Return MyBase.Channel.GetV_InventoryCountReports(dq, ua)
    End Function
    
    Public Function GetV_InventoryCountReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryCountReport() Implements PosBeService.GetV_InventoryCountReportWithDetails
        Return MyBase.Channel.GetV_InventoryCountReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InventoryCountReports(ByVal dto() As PosCommon.dtoV_InventoryCountReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryCountReport() Implements PosBeService.UpdateV_InventoryCountReports
        Return MyBase.Channel.UpdateV_InventoryCountReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' Another next-from-list lookup. It takes the same Item_ID and Repeat_NM pair and returns an
    ''' Integer decided entirely by the service.
    ''' </summary>
    Public Function GetNextPromoFromList(ByVal Item_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetNextPromoFromList
        Return MyBase.Channel.GetNextPromoFromList(Item_ID, Repeat_NM, ua)
    End Function
    
    Public Function GetTbl_InventoryReceiveDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTbl_InventoryReceiveDtl() Implements PosBeService.GetTbl_InventoryReceiveDtls
        Return MyBase.Channel.GetTbl_InventoryReceiveDtls(dq, ua)
    End Function
    
    Public Function GetTbl_InventoryReceiveDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTbl_InventoryReceiveDtl() Implements PosBeService.GetTbl_InventoryReceiveDtlWithDetails
        Return MyBase.Channel.GetTbl_InventoryReceiveDtlWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Table-prefixed DTOs are forwarded exactly like the view types: the whole array goes out in
    ''' one message and a new array comes back.
    ''' </summary>
    Public Function UpdateTbl_InventoryReceiveDtls(ByVal dto() As PosCommon.dtoTbl_InventoryReceiveDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTbl_InventoryReceiveDtl() Implements PosBeService.UpdateTbl_InventoryReceiveDtls
        Return MyBase.Channel.UpdateTbl_InventoryReceiveDtls(dto, ua)
    End Function
    
    Public Function GetV_OpenReceivingDocss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingDocs() Implements PosBeService.GetV_OpenReceivingDocss
        Return MyBase.Channel.GetV_OpenReceivingDocss(dq, ua)
    End Function
    
    Public Function GetV_OpenReceivingDocsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingDocs() Implements PosBeService.GetV_OpenReceivingDocsWithDetails
        Return MyBase.Channel.GetV_OpenReceivingDocsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_OpenReceivingDocss(ByVal dto() As PosCommon.dtoV_OpenReceivingDocs, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OpenReceivingDocs() Implements PosBeService.UpdateV_OpenReceivingDocss
        Return MyBase.Channel.UpdateV_OpenReceivingDocss(dto, ua)
    End Function
    
    Public Function GetV_ActiveLocChecks(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ActiveLocCheck() Implements PosBeService.GetV_ActiveLocChecks
        Return MyBase.Channel.GetV_ActiveLocChecks(dq, ua)
    End Function
    
    Public Function GetV_ActiveLocCheckWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ActiveLocCheck() Implements PosBeService.GetV_ActiveLocCheckWithDetails
        Return MyBase.Channel.GetV_ActiveLocCheckWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_ActiveLocChecks(ByVal dto() As PosCommon.dtoV_ActiveLocCheck, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ActiveLocCheck() Implements PosBeService.UpdateV_ActiveLocChecks
        Return MyBase.Channel.UpdateV_ActiveLocChecks(dto, ua)
    End Function
    
    ''' <summary>
    ''' The String result is returned exactly as deserialized from the reply, with no trimming and
    ''' no substitution when it is empty or Nothing.
    ''' </summary>
    Public Function GetNextPONameFromList(ByVal Item_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As String Implements PosBeService.GetNextPONameFromList
        Return MyBase.Channel.GetNextPONameFromList(Item_ID, Repeat_NM, ua)
    End Function
    
    ''' <summary>
    ''' Sends only Item_ID and ua. The Integer returned is produced by the service and is not
    ''' inspected here, so callers who depend on the outcome must check it themselves.
    ''' </summary>
    Public Function InactivateLocations(ByVal Item_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.InactivateLocations
        Return MyBase.Channel.InactivateLocations(Item_ID, ua)
    End Function
    
    ''' <summary>
    ''' Here the first argument is named Promo_ID rather than Item_ID, but it is still an Integer
    ''' forwarded unchanged alongside Repeat_NM.
    ''' </summary>
    Public Function GetNextPromoNameFromList(ByVal Promo_ID As Integer, ByVal Repeat_NM As Integer, ByVal ua As PosCommon.UserAuth) As String Implements PosBeService.GetNextPromoNameFromList
        Return MyBase.Channel.GetNextPromoNameFromList(Promo_ID, Repeat_NM, ua)
    End Function
    
    ''' <summary>
    ''' The audit report members from here to the end repeat the list, by-Id and update trio, and
    ''' each binds to its contract counterpart through an explicit Implements clause.
    ''' </summary>
    Public Function GetV_AuditLargeDiscountReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditLargeDiscountReport() Implements PosBeService.GetV_AuditLargeDiscountReports
        Return MyBase.Channel.GetV_AuditLargeDiscountReports(dq, ua)
    End Function
    
    Public Function GetV_AuditLargeDiscountReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditLargeDiscountReport() Implements PosBeService.GetV_AuditLargeDiscountReportWithDetails
        Return MyBase.Channel.GetV_AuditLargeDiscountReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_AuditLargeDiscountReports(ByVal dto() As PosCommon.dtoV_AuditLargeDiscountReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditLargeDiscountReport() Implements PosBeService.UpdateV_AuditLargeDiscountReports
        Return MyBase.Channel.UpdateV_AuditLargeDiscountReports(dto, ua)
    End Function
    
    Public Function GetV_AuditPriceOverridesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditPriceOverridesReport() Implements PosBeService.GetV_AuditPriceOverridesReports
        Return MyBase.Channel.GetV_AuditPriceOverridesReports(dq, ua)
    End Function
    
    Public Function GetV_AuditPriceOverridesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditPriceOverridesReport() Implements PosBeService.GetV_AuditPriceOverridesReportWithDetails
        Return MyBase.Channel.GetV_AuditPriceOverridesReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_AuditPriceOverridesReports(ByVal dto() As PosCommon.dtoV_AuditPriceOverridesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditPriceOverridesReport() Implements PosBeService.UpdateV_AuditPriceOverridesReports
        Return MyBase.Channel.UpdateV_AuditPriceOverridesReports(dto, ua)
    End Function
    
    Public Function GetV_AuditRemovedItemsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditRemovedItemsReport() Implements PosBeService.GetV_AuditRemovedItemsReports
        Return MyBase.Channel.GetV_AuditRemovedItemsReports(dq, ua)
    End Function
    
    Public Function GetV_AuditRemovedItemsReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditRemovedItemsReport() Implements PosBeService.GetV_AuditRemovedItemsReportWithDetails
        Return MyBase.Channel.GetV_AuditRemovedItemsReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_AuditRemovedItemsReports(ByVal dto() As PosCommon.dtoV_AuditRemovedItemsReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditRemovedItemsReport() Implements PosBeService.UpdateV_AuditRemovedItemsReports
        Return MyBase.Channel.UpdateV_AuditRemovedItemsReports(dto, ua)
    End Function
    
    Public Function GetV_AuditReturnSalesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditReturnSalesReport() Implements PosBeService.GetV_AuditReturnSalesReports
        Return MyBase.Channel.GetV_AuditReturnSalesReports(dq, ua)
    End Function
    
    Public Function GetV_AuditReturnSalesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditReturnSalesReport() Implements PosBeService.GetV_AuditReturnSalesReportWithDetails
        Return MyBase.Channel.GetV_AuditReturnSalesReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Like every Update here, this one sends the full array in one message and returns the reply
    ''' array without altering it.
    ''' </summary>
    Public Function UpdateV_AuditReturnSalesReports(ByVal dto() As PosCommon.dtoV_AuditReturnSalesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AuditReturnSalesReport() Implements PosBeService.UpdateV_AuditReturnSalesReports
        ' The return happens only after the reply has been received and deserialized, so the
        ' caller never sees a partly filled array from this call.
        Return MyBase.Channel.UpdateV_AuditReturnSalesReports(dto, ua)
    End Function
End Class
