' Acts as the client-side proxy for the PosBeService contract: each function takes its arguments
' and passes them unchanged to the operation of the same name on the WCF channel that ClientBase
' exposes through MyBase.Channel, then hands back whatever that operation returns. Nothing happens
' in between, so nulls, empty arrays and exceptions from the channel reach the caller as they are.
' Most entities follow one shape: a list read that takes a GalriVik.DataQuery, a read by integer
' Id that still returns an array, and an update that sends a dto array and gets an array back. A
' handful of promotion price operations and GetCurrentItemLocation break that shape and return an
' Integer or a String instead. Every call carries a PosCommon.UserAuth value, which this code
' forwards untouched.
Option Strict On
Option Explicit On



Partial Public Class PosBeServiceClient
    Inherits System.ServiceModel.ClientBase(Of PosBeService)
    Implements PosBeService
    
    ''' <summary>
    ''' Although it looks up one Id, the contract returns an array, so a caller after a single
    ''' record must index into it. Nothing here ensures the array holds exactly one element or that
    ''' the service didn't send Nothing, so check before reading element zero.
    ''' </summary>
    Public Function GetV_ItemDiscountReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemDiscountReport() Implements PosBeService.GetV_ItemDiscountReportWithDetails
        ' Calling through MyBase.Channel rather than Me is essential: Me also implements
        ' PosBeService, so Me.GetV_ItemDiscountReportWithDetails would resolve to this very method
        ' and recurse until the stack overflows, whereas the channel turns the call into a message
        ' for the service.
        Return MyBase.Channel.GetV_ItemDiscountReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The returned array is the service's reply, deserialized into new objects, so values the
    ''' service sets during the update show up only there and not in the dto array passed in; code
    ''' that keeps working with the records should switch to the returned array. Nothing or an empty
    ''' array is not rejected here and goes to the service unchanged.
    ''' </summary>
    Public Function UpdateV_ItemDiscountReports(ByVal dto() As PosCommon.dtoV_ItemDiscountReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemDiscountReport() Implements PosBeService.UpdateV_ItemDiscountReports
        Return MyBase.Channel.UpdateV_ItemDiscountReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' The DataQuery is serialized and sent whole, and whatever selection it describes is evaluated
    ''' by the service. Changing which rows come back therefore means changing the query or the
    ''' service, never this proxy.
    ''' </summary>
    Public Function GetV_PosRefFiles(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosRefFiles() Implements PosBeService.GetV_PosRefFiles
        Return MyBase.Channel.GetV_PosRefFiles(dq, ua)
    End Function
    
    ''' <summary>
    ''' GetV_PosRefFiles, this method and UpdateV_PosRefFiless all use dtoV_PosRefFiles, so records
    ''' read by either call can be edited and handed straight to the update without any mapping.
    ''' </summary>
    Public Function GetV_PosRefFilesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosRefFiles() Implements PosBeService.GetV_PosRefFilesWithDetails
        Return MyBase.Channel.GetV_PosRefFilesWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The Implements target has to name the contract member exactly as PosBeService declares it,
    ''' doubled s included. The VB method name alone could change, but editing the Implements target
    ''' or the channel call without the contract breaks compilation.
    ''' </summary>
    Public Function UpdateV_PosRefFiless(ByVal dto() As PosCommon.dtoV_PosRefFiles, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PosRefFiles() Implements PosBeService.UpdateV_PosRefFiless
        Return MyBase.Channel.UpdateV_PosRefFiless(dto, ua)
    End Function
    
    ''' <summary>
    ''' Item_ID and WarehouseID are plain Integers and are always sent, while the three dates are
    ''' Nullable(Of Date): Nothing travels as a null rather than as a default date, so callers can
    ''' leave out the dates they lack. The answer is a single String from the service and is not
    ''' parsed or checked here.
    ''' </summary>
    Public Function GetCurrentItemLocation(ByVal Item_ID As Integer, ByVal WarehouseID As Integer, ByVal DiscountDT As System.Nullable(Of Date), ByVal ExpirationDT As System.Nullable(Of Date), ByVal LastSellableDT As System.Nullable(Of Date), ByVal ua As PosCommon.UserAuth) As String Implements PosBeService.GetCurrentItemLocation
        Return MyBase.Channel.GetCurrentItemLocation(Item_ID, WarehouseID, DiscountDT, ExpirationDT, LastSellableDT, ua)
    End Function
    
    ''' <summary>
    ''' Rows come back in whatever order the service produces them; this proxy neither sorts nor
    ''' filters the dtoV_SaleDiscountAnalysisReport array.
    ''' </summary>
    Public Function GetV_SaleDiscountAnalysisReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDiscountAnalysisReport() Implements PosBeService.GetV_SaleDiscountAnalysisReports
        Return MyBase.Channel.GetV_SaleDiscountAnalysisReports(dq, ua)
    End Function
    
    ''' <summary>
    ''' The Id is an Integer, so the contract cannot address keys beyond Integer range, and a zero
    ''' or negative Id is sent without any check; what comes back for such an Id depends on the
    ''' service.
    ''' </summary>
    Public Function GetV_SaleDiscountAnalysisReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDiscountAnalysisReport() Implements PosBeService.GetV_SaleDiscountAnalysisReportWithDetails
        Return MyBase.Channel.GetV_SaleDiscountAnalysisReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The call is synchronous: the calling thread waits until the service replies or the binding's
    ''' send timeout runs out, which matters when a large array is sent from a UI thread.
    ''' </summary>
    Public Function UpdateV_SaleDiscountAnalysisReports(ByVal dto() As PosCommon.dtoV_SaleDiscountAnalysisReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SaleDiscountAnalysisReport() Implements PosBeService.UpdateV_SaleDiscountAnalysisReports
        Return MyBase.Channel.UpdateV_SaleDiscountAnalysisReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' Any failure on the way, such as a communication error, a timeout or a fault returned by the
    ''' service, propagates to the caller as an exception, since there is no handler in this method
    ''' or anywhere in this class.
    ''' </summary>
    Public Function GetCostChange2s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCostChange2() Implements PosBeService.GetCostChange2s
        Return MyBase.Channel.GetCostChange2s(dq, ua)
    End Function
    
    ''' <summary>
    ''' Once an exception has left the underlying WCF channel faulted, later calls through
    ''' MyBase.Channel on the same client instance also fail; recovery means aborting this client
    ''' and creating a new PosBeServiceClient.
    ''' </summary>
    Public Function GetCostChange2WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCostChange2() Implements PosBeService.GetCostChange2WithDetails
        Return MyBase.Channel.GetCostChange2WithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' ua is forwarded exactly as the caller holds it. This proxy never fills in, refreshes or
    ''' checks the UserAuth value, so keeping it current across a sequence of calls is the caller's
    ''' responsibility.
    ''' </summary>
    Public Function UpdateCostChange2s(ByVal dto() As PosCommon.dtoCostChange2, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCostChange2() Implements PosBeService.UpdateCostChange2s
        Return MyBase.Channel.UpdateCostChange2s(dto, ua)
    End Function
    
    ''' <summary>
    ''' Nothing in this method alters dq, so one DataQuery instance can be built once and reused for
    ''' repeated calls.
    ''' </summary>
    Public Function GetV_SalesByTransTypeReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByTransTypeReport() Implements PosBeService.GetV_SalesByTransTypeReports
        Return MyBase.Channel.GetV_SalesByTransTypeReports(dq, ua)
    End Function
    
    ''' <summary>
    ''' For a given Id the result reflects the service's data at the moment of the call. Repeating
    ''' the call later can return different rows, because nothing is held on the client side.
    ''' </summary>
    Public Function GetV_SalesByTransTypeReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByTransTypeReport() Implements PosBeService.GetV_SalesByTransTypeReportWithDetails
        Return MyBase.Channel.GetV_SalesByTransTypeReportWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Sending an array of one element goes through the same path as a large batch; this type is
    ''' updated only through the array form.
    ''' </summary>
    Public Function UpdateV_SalesByTransTypeReports(ByVal dto() As PosCommon.dtoV_SalesByTransTypeReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SalesByTransTypeReport() Implements PosBeService.UpdateV_SalesByTransTypeReports
        Return MyBase.Channel.UpdateV_SalesByTransTypeReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' Reads are not cached: each call to GetRefWebTypes sends a fresh request, so a caller that
    ''' needs this list repeatedly should keep the returned array rather than call again.
    ''' </summary>
    Public Function GetRefWebTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebType() Implements PosBeService.GetRefWebTypes
        Return MyBase.Channel.GetRefWebTypes(dq, ua)
    End Function
    
    Public Function GetRefWebTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebType() Implements PosBeService.GetRefWebTypeWithDetails
        Return MyBase.Channel.GetRefWebTypeWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefWebTypes(ByVal dto() As PosCommon.dtoRefWebType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWebType() Implements PosBeService.UpdateRefWebTypes
        Return MyBase.Channel.UpdateRefWebTypes(dto, ua)
    End Function
    
    ''' <summary>
    ''' Each call returns freshly deserialized objects, so two calls never share dtoWebIntegration
    ''' instances. Comparing results by reference will not find the same record twice; compare by
    ''' field values instead.
    ''' </summary>
    Public Function GetWebIntegrations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebIntegration() Implements PosBeService.GetWebIntegrations
        Return MyBase.Channel.GetWebIntegrations(dq, ua)
    End Function
    
    Public Function GetWebIntegrationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebIntegration() Implements PosBeService.GetWebIntegrationWithDetails
        Return MyBase.Channel.GetWebIntegrationWithDetails(Id, ua)
    End Function
    
    Public Function UpdateWebIntegrations(ByVal dto() As PosCommon.dtoWebIntegration, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWebIntegration() Implements PosBeService.UpdateWebIntegrations
        Return MyBase.Channel.UpdateWebIntegrations(dto, ua)
    End Function
    
    ''' <summary>
    ''' The dtoV_OnInvoiceQty array reaches the caller exactly as received, with no merging of
    ''' duplicate rows; if the service returns the same record twice, both copies appear.
    ''' </summary>
    Public Function GetV_OnInvoiceQtys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OnInvoiceQty() Implements PosBeService.GetV_OnInvoiceQtys
        Return MyBase.Channel.GetV_OnInvoiceQtys(dq, ua)
    End Function
    
    Public Function GetV_OnInvoiceQtyWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OnInvoiceQty() Implements PosBeService.GetV_OnInvoiceQtyWithDetails
        Return MyBase.Channel.GetV_OnInvoiceQtyWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_OnInvoiceQtys(ByVal dto() As PosCommon.dtoV_OnInvoiceQty, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OnInvoiceQty() Implements PosBeService.UpdateV_OnInvoiceQtys
        Return MyBase.Channel.UpdateV_OnInvoiceQtys(dto, ua)
    End Function
    
    ''' <summary>
    ''' dtoStoreCatalog here and dtoV_StoreCatalog in GetV_StoreCatalogs further down are separate
    ''' types. An array read by one group cannot be given to the other group's Update method without
    ''' copying fields across by hand.
    ''' </summary>
    Public Function GetStoreCatalogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreCatalog() Implements PosBeService.GetStoreCatalogs
        Return MyBase.Channel.GetStoreCatalogs(dq, ua)
    End Function
    
    Public Function GetStoreCatalogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreCatalog() Implements PosBeService.GetStoreCatalogWithDetails
        Return MyBase.Channel.GetStoreCatalogWithDetails(Id, ua)
    End Function
    
    Public Function UpdateStoreCatalogs(ByVal dto() As PosCommon.dtoStoreCatalog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoStoreCatalog() Implements PosBeService.UpdateStoreCatalogs
        Return MyBase.Channel.UpdateStoreCatalogs(dto, ua)
    End Function
    
    ''' <summary>
    ''' The same split applies to dtoV_VendorCatalogHeader and dtoVendorCatalogHeader below: two
    ''' distinct types with their own Get and Update operations, not interchangeable arrays.
    ''' </summary>
    Public Function GetV_VendorCatalogHeaders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorCatalogHeader() Implements PosBeService.GetV_VendorCatalogHeaders
        Return MyBase.Channel.GetV_VendorCatalogHeaders(dq, ua)
    End Function
    
    Public Function GetV_VendorCatalogHeaderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorCatalogHeader() Implements PosBeService.GetV_VendorCatalogHeaderWithDetails
        Return MyBase.Channel.GetV_VendorCatalogHeaderWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_VendorCatalogHeaders(ByVal dto() As PosCommon.dtoV_VendorCatalogHeader, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorCatalogHeader() Implements PosBeService.UpdateV_VendorCatalogHeaders
        Return MyBase.Channel.UpdateV_VendorCatalogHeaders(dto, ua)
    End Function
    
    Public Function GetV_StoreCatalogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreCatalog() Implements PosBeService.GetV_StoreCatalogs
        Return MyBase.Channel.GetV_StoreCatalogs(dq, ua)
    End Function
    
    Public Function GetV_StoreCatalogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreCatalog() Implements PosBeService.GetV_StoreCatalogWithDetails
        Return MyBase.Channel.GetV_StoreCatalogWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_StoreCatalogs(ByVal dto() As PosCommon.dtoV_StoreCatalog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreCatalog() Implements PosBeService.UpdateV_StoreCatalogs
        Return MyBase.Channel.UpdateV_StoreCatalogs(dto, ua)
    End Function
    
    Public Function GetVendorCatalogHeaders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogHeader() Implements PosBeService.GetVendorCatalogHeaders
        Return MyBase.Channel.GetVendorCatalogHeaders(dq, ua)
    End Function
    
    Public Function GetVendorCatalogHeaderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogHeader() Implements PosBeService.GetVendorCatalogHeaderWithDetails
        Return MyBase.Channel.GetVendorCatalogHeaderWithDetails(Id, ua)
    End Function
    
    Public Function UpdateVendorCatalogHeaders(ByVal dto() As PosCommon.dtoVendorCatalogHeader, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogHeader() Implements PosBeService.UpdateVendorCatalogHeaders
        Return MyBase.Channel.UpdateVendorCatalogHeaders(dto, ua)
    End Function
    
    ''' <summary>
    ''' V_StoreBatchHQ rows and V_StoreBatchHQDtl rows come from separate operations, each its own
    ''' round trip through this proxy. A caller that needs both issues two calls, and the two
    ''' results can reflect different moments.
    ''' </summary>
    Public Function GetV_StoreBatchHQs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQ() Implements PosBeService.GetV_StoreBatchHQs
        Return MyBase.Channel.GetV_StoreBatchHQs(dq, ua)
    End Function
    
    Public Function GetV_StoreBatchHQWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQ() Implements PosBeService.GetV_StoreBatchHQWithDetails
        Return MyBase.Channel.GetV_StoreBatchHQWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_StoreBatchHQs(ByVal dto() As PosCommon.dtoV_StoreBatchHQ, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQ() Implements PosBeService.UpdateV_StoreBatchHQs
        Return MyBase.Channel.UpdateV_StoreBatchHQs(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method returns the full array in one reply whatever its size. A result larger than the
    ''' binding's maximum received message size fails with an exception instead of arriving
    ''' truncated, so narrowing dq is the way to stay under the limit.
    ''' </summary>
    Public Function GetV_StoreBatchHQDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQDtl() Implements PosBeService.GetV_StoreBatchHQDtls
        Return MyBase.Channel.GetV_StoreBatchHQDtls(dq, ua)
    End Function
    
    Public Function GetV_StoreBatchHQDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQDtl() Implements PosBeService.GetV_StoreBatchHQDtlWithDetails
        Return MyBase.Channel.GetV_StoreBatchHQDtlWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_StoreBatchHQDtls(ByVal dto() As PosCommon.dtoV_StoreBatchHQDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_StoreBatchHQDtl() Implements PosBeService.UpdateV_StoreBatchHQDtls
        Return MyBase.Channel.UpdateV_StoreBatchHQDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' Since the array is passed straight through, an empty result and a Nothing result are not
    ''' told apart or normalised here, so callers iterating it should handle both.
    ''' </summary>
    Public Function GetV_Dashboards(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Dashboard() Implements PosBeService.GetV_Dashboards
        Return MyBase.Channel.GetV_Dashboards(dq, ua)
    End Function
    
    Public Function GetV_DashboardWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Dashboard() Implements PosBeService.GetV_DashboardWithDetails
        Return MyBase.Channel.GetV_DashboardWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_Dashboards(ByVal dto() As PosCommon.dtoV_Dashboard, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Dashboard() Implements PosBeService.UpdateV_Dashboards
        Return MyBase.Channel.UpdateV_Dashboards(dto, ua)
    End Function
    
    ''' <summary>
    ''' dtoV_Category and the dtoHQCategory used by GetHQCategorys below are different types, so
    ''' category arrays from the two groups are not interchangeable.
    ''' </summary>
    Public Function GetV_Categorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Category() Implements PosBeService.GetV_Categorys
        Return MyBase.Channel.GetV_Categorys(dq, ua)
    End Function
    
    Public Function GetV_CategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Category() Implements PosBeService.GetV_CategoryWithDetails
        Return MyBase.Channel.GetV_CategoryWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_Categorys(ByVal dto() As PosCommon.dtoV_Category, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Category() Implements PosBeService.UpdateV_Categorys
        Return MyBase.Channel.UpdateV_Categorys(dto, ua)
    End Function
    
    ''' <summary>
    ''' All elements of one update travel as a single message. Whether the service applies the
    ''' dtoScaleLabelMapping array together or element by element is decided there, and this method
    ''' gives the caller no per-element status beyond the returned array.
    ''' </summary>
    Public Function GetScaleLabelMappings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLabelMapping() Implements PosBeService.GetScaleLabelMappings
        Return MyBase.Channel.GetScaleLabelMappings(dq, ua)
    End Function
    
    Public Function GetScaleLabelMappingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLabelMapping() Implements PosBeService.GetScaleLabelMappingWithDetails
        Return MyBase.Channel.GetScaleLabelMappingWithDetails(Id, ua)
    End Function
    
    Public Function UpdateScaleLabelMappings(ByVal dto() As PosCommon.dtoScaleLabelMapping, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLabelMapping() Implements PosBeService.UpdateScaleLabelMappings
        Return MyBase.Channel.UpdateScaleLabelMappings(dto, ua)
    End Function
    
    Public Function GetV_HouseChargesAndPymtsReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargesAndPymtsReport() Implements PosBeService.GetV_HouseChargesAndPymtsReports
        Return MyBase.Channel.GetV_HouseChargesAndPymtsReports(dq, ua)
    End Function
    
    Public Function GetV_HouseChargesAndPymtsReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargesAndPymtsReport() Implements PosBeService.GetV_HouseChargesAndPymtsReportWithDetails
        Return MyBase.Channel.GetV_HouseChargesAndPymtsReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_HouseChargesAndPymtsReports(ByVal dto() As PosCommon.dtoV_HouseChargesAndPymtsReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_HouseChargesAndPymtsReport() Implements PosBeService.UpdateV_HouseChargesAndPymtsReports
        Return MyBase.Channel.UpdateV_HouseChargesAndPymtsReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' From HQCategory through HQSubCategory each entity has a list read, an Id read and an array
    ''' update, each with its own dto type. Adding a field to one of them changes only its dto and
    ''' the service, not these pass-throughs, because the signatures name only the dto type.
    ''' </summary>
    Public Function GetHQCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQCategory() Implements PosBeService.GetHQCategorys
        Return MyBase.Channel.GetHQCategorys(dq, ua)
    End Function
    
    Public Function GetHQCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQCategory() Implements PosBeService.GetHQCategoryWithDetails
        Return MyBase.Channel.GetHQCategoryWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQCategorys(ByVal dto() As PosCommon.dtoHQCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQCategory() Implements PosBeService.UpdateHQCategorys
        Return MyBase.Channel.UpdateHQCategorys(dto, ua)
    End Function
    
    Public Function GetHQColors(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQColor() Implements PosBeService.GetHQColors
        Return MyBase.Channel.GetHQColors(dq, ua)
    End Function
    
    Public Function GetHQColorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQColor() Implements PosBeService.GetHQColorWithDetails
        Return MyBase.Channel.GetHQColorWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQColors(ByVal dto() As PosCommon.dtoHQColor, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQColor() Implements PosBeService.UpdateHQColors
        Return MyBase.Channel.UpdateHQColors(dto, ua)
    End Function
    
    Public Function GetHQDepts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQDept() Implements PosBeService.GetHQDepts
        Return MyBase.Channel.GetHQDepts(dq, ua)
    End Function
    
    Public Function GetHQDeptWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQDept() Implements PosBeService.GetHQDeptWithDetails
        Return MyBase.Channel.GetHQDeptWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQDepts(ByVal dto() As PosCommon.dtoHQDept, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQDept() Implements PosBeService.UpdateHQDepts
        Return MyBase.Channel.UpdateHQDepts(dto, ua)
    End Function
    
    ''' <summary>
    ''' A DataQuery that selects many items produces one large array in a single reply; this proxy
    ''' has no streaming or paging to split it.
    ''' </summary>
    Public Function GetHQItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQItem() Implements PosBeService.GetHQItems
        Return MyBase.Channel.GetHQItems(dq, ua)
    End Function
    
    Public Function GetHQItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQItem() Implements PosBeService.GetHQItemWithDetails
        Return MyBase.Channel.GetHQItemWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQItems(ByVal dto() As PosCommon.dtoHQItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQItem() Implements PosBeService.UpdateHQItems
        Return MyBase.Channel.UpdateHQItems(dto, ua)
    End Function
    
    ''' <summary>
    ''' dtoHQNutritionFacts and dtoHQRefNutritionFacts, read by GetHQRefNutritionFactss further
    ''' down, are distinct types with their own operations.
    ''' </summary>
    Public Function GetHQNutritionFactss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQNutritionFacts() Implements PosBeService.GetHQNutritionFactss
        Return MyBase.Channel.GetHQNutritionFactss(dq, ua)
    End Function
    
    Public Function GetHQNutritionFactsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQNutritionFacts() Implements PosBeService.GetHQNutritionFactsWithDetails
        Return MyBase.Channel.GetHQNutritionFactsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQNutritionFactss(ByVal dto() As PosCommon.dtoHQNutritionFacts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQNutritionFacts() Implements PosBeService.UpdateHQNutritionFactss
        Return MyBase.Channel.UpdateHQNutritionFactss(dto, ua)
    End Function
    
    ''' <summary>
    ''' Prices are read and written here only as dtoHQPrice arrays. The promotion price operations
    ''' further down take a promoId instead and do not accept these dtos.
    ''' </summary>
    Public Function GetHQPrices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQPrice() Implements PosBeService.GetHQPrices
        Return MyBase.Channel.GetHQPrices(dq, ua)
    End Function
    
    Public Function GetHQPriceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQPrice() Implements PosBeService.GetHQPriceWithDetails
        Return MyBase.Channel.GetHQPriceWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQPrices(ByVal dto() As PosCommon.dtoHQPrice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQPrice() Implements PosBeService.UpdateHQPrices
        Return MyBase.Channel.UpdateHQPrices(dto, ua)
    End Function
    
    Public Function GetHQRefNutritionFactss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefNutritionFacts() Implements PosBeService.GetHQRefNutritionFactss
        Return MyBase.Channel.GetHQRefNutritionFactss(dq, ua)
    End Function
    
    Public Function GetHQRefNutritionFactsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefNutritionFacts() Implements PosBeService.GetHQRefNutritionFactsWithDetails
        Return MyBase.Channel.GetHQRefNutritionFactsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQRefNutritionFactss(ByVal dto() As PosCommon.dtoHQRefNutritionFacts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefNutritionFacts() Implements PosBeService.UpdateHQRefNutritionFactss
        Return MyBase.Channel.UpdateHQRefNutritionFactss(dto, ua)
    End Function
    
    Public Function GetHQRefUnits(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefUnit() Implements PosBeService.GetHQRefUnits
        Return MyBase.Channel.GetHQRefUnits(dq, ua)
    End Function
    
    Public Function GetHQRefUnitWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefUnit() Implements PosBeService.GetHQRefUnitWithDetails
        Return MyBase.Channel.GetHQRefUnitWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQRefUnits(ByVal dto() As PosCommon.dtoHQRefUnit, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQRefUnit() Implements PosBeService.UpdateHQRefUnits
        Return MyBase.Channel.UpdateHQRefUnits(dto, ua)
    End Function
    
    Public Function GetHQSubCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQSubCategory() Implements PosBeService.GetHQSubCategorys
        Return MyBase.Channel.GetHQSubCategorys(dq, ua)
    End Function
    
    Public Function GetHQSubCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQSubCategory() Implements PosBeService.GetHQSubCategoryWithDetails
        Return MyBase.Channel.GetHQSubCategoryWithDetails(Id, ua)
    End Function
    
    Public Function UpdateHQSubCategorys(ByVal dto() As PosCommon.dtoHQSubCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQSubCategory() Implements PosBeService.UpdateHQSubCategorys
        Return MyBase.Channel.UpdateHQSubCategorys(dto, ua)
    End Function
    
    ''' <summary>
    ''' If PosBeService gains or changes an operation, this class stops compiling until a matching
    ''' method with an Implements clause is added or adjusted here, because the class implements the
    ''' whole interface.
    ''' </summary>
    Public Function GetHQTaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQTax() Implements PosBeService.GetHQTaxs
        Return MyBase.Channel.GetHQTaxs(dq, ua)
    End Function
    
    Public Function GetHQTaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoHQTax() Implements PosBeService.GetHQTaxWithDetails
        Return MyBase.Channel.GetHQTaxWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' GetReportSortParamWithDetails and UpdateReportSortParams both pass dtoReportSortParam
    ''' arrays, so a record read by Id can be changed and returned through the update in one more
    ''' round trip.
    ''' </summary>
    Public Function GetReportSortParamWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportSortParam() Implements PosBeService.GetReportSortParamWithDetails
        Return MyBase.Channel.GetReportSortParamWithDetails(Id, ua)
    End Function
    
    Public Function UpdateReportSortParams(ByVal dto() As PosCommon.dtoReportSortParam, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportSortParam() Implements PosBeService.UpdateReportSortParams
        Return MyBase.Channel.UpdateReportSortParams(dto, ua)
    End Function
    
    ''' <summary>
    ''' Report reads like this one return only what the service has assembled; no totals, grouping
    ''' or formatting is computed on the client side in this class.
    ''' </summary>
    Public Function GetV_ReportInventoryValueByItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReportInventoryValueByItem() Implements PosBeService.GetV_ReportInventoryValueByItems
        Return MyBase.Channel.GetV_ReportInventoryValueByItems(dq, ua)
    End Function
    
    Public Function GetV_ReportInventoryValueByItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReportInventoryValueByItem() Implements PosBeService.GetV_ReportInventoryValueByItemWithDetails
        Return MyBase.Channel.GetV_ReportInventoryValueByItemWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_ReportInventoryValueByItems(ByVal dto() As PosCommon.dtoV_ReportInventoryValueByItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ReportInventoryValueByItem() Implements PosBeService.UpdateV_ReportInventoryValueByItems
        Return MyBase.Channel.UpdateV_ReportInventoryValueByItems(dto, ua)
    End Function
    
    Public Function GetV_ItemPriceChecks(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemPriceCheck() Implements PosBeService.GetV_ItemPriceChecks
        Return MyBase.Channel.GetV_ItemPriceChecks(dq, ua)
    End Function
    
    Public Function GetV_ItemPriceCheckWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemPriceCheck() Implements PosBeService.GetV_ItemPriceCheckWithDetails
        Return MyBase.Channel.GetV_ItemPriceCheckWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_ItemPriceChecks(ByVal dto() As PosCommon.dtoV_ItemPriceCheck, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemPriceCheck() Implements PosBeService.UpdateV_ItemPriceChecks
        Return MyBase.Channel.UpdateV_ItemPriceChecks(dto, ua)
    End Function
    
    ''' <summary>
    ''' The DataQuery alone decides which rows of this report come back; this method adds no date
    ''' range or other condition of its own.
    ''' </summary>
    Public Function GetV_WithPriorYearComparisonReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WithPriorYearComparisonReport() Implements PosBeService.GetV_WithPriorYearComparisonReports
        Return MyBase.Channel.GetV_WithPriorYearComparisonReports(dq, ua)
    End Function
    
    Public Function GetV_WithPriorYearComparisonReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WithPriorYearComparisonReport() Implements PosBeService.GetV_WithPriorYearComparisonReportWithDetails
        Return MyBase.Channel.GetV_WithPriorYearComparisonReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_WithPriorYearComparisonReports(ByVal dto() As PosCommon.dtoV_WithPriorYearComparisonReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WithPriorYearComparisonReport() Implements PosBeService.UpdateV_WithPriorYearComparisonReports
        Return MyBase.Channel.UpdateV_WithPriorYearComparisonReports(dto, ua)
    End Function
    
    Public Function GetV_WebItemImageLites(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImageLite() Implements PosBeService.GetV_WebItemImageLites
        Return MyBase.Channel.GetV_WebItemImageLites(dq, ua)
    End Function
    
    Public Function GetV_WebItemImageLiteWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImageLite() Implements PosBeService.GetV_WebItemImageLiteWithDetails
        Return MyBase.Channel.GetV_WebItemImageLiteWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_WebItemImageLites(ByVal dto() As PosCommon.dtoV_WebItemImageLite, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemImageLite() Implements PosBeService.UpdateV_WebItemImageLites
        Return MyBase.Channel.UpdateV_WebItemImageLites(dto, ua)
    End Function
    
    ''' <summary>
    ''' As with every read here, Nothing passed as dq is not caught locally and is sent to the
    ''' service, which decides how to treat it.
    ''' </summary>
    Public Function GetV_InventoryReceiveReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiveReport() Implements PosBeService.GetV_InventoryReceiveReports
        Return MyBase.Channel.GetV_InventoryReceiveReports(dq, ua)
    End Function
    
    Public Function GetV_InventoryReceiveReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiveReport() Implements PosBeService.GetV_InventoryReceiveReportWithDetails
        Return MyBase.Channel.GetV_InventoryReceiveReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InventoryReceiveReports(ByVal dto() As PosCommon.dtoV_InventoryReceiveReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReceiveReport() Implements PosBeService.UpdateV_InventoryReceiveReports
        Return MyBase.Channel.UpdateV_InventoryReceiveReports(dto, ua)
    End Function
    
    Public Function GetV_WebItemsWithSaless(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsWithSales() Implements PosBeService.GetV_WebItemsWithSaless
        Return MyBase.Channel.GetV_WebItemsWithSaless(dq, ua)
    End Function
    
    Public Function GetV_WebItemsWithSalesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsWithSales() Implements PosBeService.GetV_WebItemsWithSalesWithDetails
        Return MyBase.Channel.GetV_WebItemsWithSalesWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_WebItemsWithSaless(ByVal dto() As PosCommon.dtoV_WebItemsWithSales, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WebItemsWithSales() Implements PosBeService.UpdateV_WebItemsWithSaless
        Return MyBase.Channel.UpdateV_WebItemsWithSaless(dto, ua)
    End Function
    
    ''' <summary>
    ''' Here the promotion is named only by promoId and no dto travels. The Integer the service
    ''' answers with is returned untouched, and its meaning is set by the service, not by this
    ''' proxy.
    ''' </summary>
    Public Function UpdateMixMatchLesserValueItemsPromo(ByVal promoId As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateMixMatchLesserValueItemsPromo
        Return MyBase.Channel.UpdateMixMatchLesserValueItemsPromo(promoId, ua)
    End Function
    
    ''' <summary>
    ''' PromoActive_YN is a free String, so any text, or Nothing, is sent as is; which values are
    ''' accepted is decided by the service, with no check here.
    ''' </summary>
    Public Function UpdateSpecialandRegPrices(ByVal promoId As Integer, ByVal PromoActive_YN As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateSpecialandRegPrices
        Return MyBase.Channel.UpdateSpecialandRegPrices(promoId, PromoActive_YN, ua)
    End Function
    
    ''' <summary>
    ''' UpdateMixMatchPrices, UpdateSplitPricePrices, UpdateTieredPricing and
    ''' UpdateEqualorLesserValuePrices share this exact parameter list. Choosing the right one for a
    ''' promotion is up to the caller, because the proxy does no dispatch on promoId.
    ''' </summary>
    Public Function UpdateMixMatchPrices(ByVal promoId As Integer, ByVal PromoActive_YN As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateMixMatchPrices
        Return MyBase.Channel.UpdateMixMatchPrices(promoId, PromoActive_YN, ua)
    End Function
    
    Public Function UpdateSplitPricePrices(ByVal promoId As Integer, ByVal PromoActive_YN As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateSplitPricePrices
        Return MyBase.Channel.UpdateSplitPricePrices(promoId, PromoActive_YN, ua)
    End Function
    
    Public Function UpdateTieredPricing(ByVal promoId As Integer, ByVal PromoActive_YN As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateTieredPricing
        Return MyBase.Channel.UpdateTieredPricing(promoId, PromoActive_YN, ua)
    End Function
    
    ''' <summary>
    ''' Each of these promotion calls is a single request. Calling several of them for one promotion
    ''' gives no atomicity across them, and a failure in a later call leaves the earlier ones
    ''' already sent.
    ''' </summary>
    Public Function UpdateEqualorLesserValuePrices(ByVal promoId As Integer, ByVal PromoActive_YN As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateEqualorLesserValuePrices
        Return MyBase.Channel.UpdateEqualorLesserValuePrices(promoId, PromoActive_YN, ua)
    End Function
    
    ''' <summary>
    ''' dtoRef_File and the dtoV_PosRefFiles used near the top of the class are separate types with
    ''' separate operations.
    ''' </summary>
    Public Function GetRef_Files(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_File() Implements PosBeService.GetRef_Files
        Return MyBase.Channel.GetRef_Files(dq, ua)
    End Function
    
    Public Function GetRef_FileWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_File() Implements PosBeService.GetRef_FileWithDetails
        Return MyBase.Channel.GetRef_FileWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRef_Files(ByVal dto() As PosCommon.dtoRef_File, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRef_File() Implements PosBeService.UpdateRef_Files
        Return MyBase.Channel.UpdateRef_Files(dto, ua)
    End Function
    
    ''' <summary>
    ''' GetV_PromoDtls reads rows by DataQuery, while the promotion updates above address a
    ''' promotion by promoId. The two are unconnected at this level, so any link between them lies
    ''' in the data the service returns.
    ''' </summary>
    Public Function GetV_PromoDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoDtl() Implements PosBeService.GetV_PromoDtls
        Return MyBase.Channel.GetV_PromoDtls(dq, ua)
    End Function
    
    Public Function GetV_PromoDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoDtl() Implements PosBeService.GetV_PromoDtlWithDetails
        Return MyBase.Channel.GetV_PromoDtlWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_PromoDtls(ByVal dto() As PosCommon.dtoV_PromoDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PromoDtl() Implements PosBeService.UpdateV_PromoDtls
        Return MyBase.Channel.UpdateV_PromoDtls(dto, ua)
    End Function
    
    Public Function GetV_CustomerAgingReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerAgingReport() Implements PosBeService.GetV_CustomerAgingReports
        Return MyBase.Channel.GetV_CustomerAgingReports(dq, ua)
    End Function
    
    Public Function GetV_CustomerAgingReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerAgingReport() Implements PosBeService.GetV_CustomerAgingReportWithDetails
        Return MyBase.Channel.GetV_CustomerAgingReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_CustomerAgingReports(ByVal dto() As PosCommon.dtoV_CustomerAgingReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomerAgingReport() Implements PosBeService.UpdateV_CustomerAgingReports
        Return MyBase.Channel.UpdateV_CustomerAgingReports(dto, ua)
    End Function
    
    Public Function GetV_InventoryReorderReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReorderReport() Implements PosBeService.GetV_InventoryReorderReports
        Return MyBase.Channel.GetV_InventoryReorderReports(dq, ua)
    End Function
    
    Public Function GetV_InventoryReorderReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReorderReport() Implements PosBeService.GetV_InventoryReorderReportWithDetails
        Return MyBase.Channel.GetV_InventoryReorderReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_InventoryReorderReports(ByVal dto() As PosCommon.dtoV_InventoryReorderReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryReorderReport() Implements PosBeService.UpdateV_InventoryReorderReports
        Return MyBase.Channel.UpdateV_InventoryReorderReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' This list read and UpdateV_AccountingObjectss below keep the doubled s their contract
    ''' members declare, which is why the method names read that way.
    ''' </summary>
    Public Function GetV_AccountingObjectss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingObjects() Implements PosBeService.GetV_AccountingObjectss
        Return MyBase.Channel.GetV_AccountingObjectss(dq, ua)
    End Function
    
    Public Function GetV_AccountingObjectsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingObjects() Implements PosBeService.GetV_AccountingObjectsWithDetails
        Return MyBase.Channel.GetV_AccountingObjectsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_AccountingObjectss(ByVal dto() As PosCommon.dtoV_AccountingObjects, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingObjects() Implements PosBeService.UpdateV_AccountingObjectss
        Return MyBase.Channel.UpdateV_AccountingObjectss(dto, ua)
    End Function
    
    Public Function GetV_GLEntriesReports(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GLEntriesReport() Implements PosBeService.GetV_GLEntriesReports
        Return MyBase.Channel.GetV_GLEntriesReports(dq, ua)
    End Function
    
    Public Function GetV_GLEntriesReportWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GLEntriesReport() Implements PosBeService.GetV_GLEntriesReportWithDetails
        Return MyBase.Channel.GetV_GLEntriesReportWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_GLEntriesReports(ByVal dto() As PosCommon.dtoV_GLEntriesReport, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_GLEntriesReport() Implements PosBeService.UpdateV_GLEntriesReports
        Return MyBase.Channel.UpdateV_GLEntriesReports(dto, ua)
    End Function
    
    ''' <summary>
    ''' The V_Price_Change operations are independent of the promotion price updates above: this
    ''' group moves dtoV_Price_Change arrays, while those take a promoId and return an Integer.
    ''' </summary>
    Public Function GetV_Price_Changes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change() Implements PosBeService.GetV_Price_Changes
        Return MyBase.Channel.GetV_Price_Changes(dq, ua)
    End Function
    
    Public Function GetV_Price_ChangeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change() Implements PosBeService.GetV_Price_ChangeWithDetails
        Return MyBase.Channel.GetV_Price_ChangeWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_Price_Changes(ByVal dto() As PosCommon.dtoV_Price_Change, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change() Implements PosBeService.UpdateV_Price_Changes
        Return MyBase.Channel.UpdateV_Price_Changes(dto, ua)
    End Function
    
    Public Function GetRefScales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScale() Implements PosBeService.GetRefScales
        Return MyBase.Channel.GetRefScales(dq, ua)
    End Function
    
    Public Function GetRefScaleWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScale() Implements PosBeService.GetRefScaleWithDetails
        Return MyBase.Channel.GetRefScaleWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefScales(ByVal dto() As PosCommon.dtoRefScale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefScale() Implements PosBeService.UpdateRefScales
        Return MyBase.Channel.UpdateRefScales(dto, ua)
    End Function
    
    ''' <summary>
    ''' Notifications are fetched only when this is called. The proxy has no callback or polling, so
    ''' a caller wanting new notifications must call again.
    ''' </summary>
    Public Function GetNotifications(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoNotification() Implements PosBeService.GetNotifications
        Return MyBase.Channel.GetNotifications(dq, ua)
    End Function
    
    ''' <summary>
    ''' Whatever the service returns for an Id with no matching notification, whether an empty
    ''' array, Nothing or a fault, reaches the caller unchanged, as with every other detail read
    ''' here.
    ''' </summary>
    Public Function GetNotificationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoNotification() Implements PosBeService.GetNotificationWithDetails
        Return MyBase.Channel.GetNotificationWithDetails(Id, ua)
    End Function
End Class
