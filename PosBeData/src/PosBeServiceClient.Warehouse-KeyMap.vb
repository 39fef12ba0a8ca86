' Gives client code a typed proxy for the PosBeService contract. Each method passes its arguments
' unchanged, in the same order, to the operation of the same name on the WCF channel that
' ClientBase supplies, and returns whatever that operation returns. All methods share the single
' channel held by the base class, so they share its state: the first call opens the channel if it
' is not yet open, and once a call leaves it faulted, every later call on this instance fails
' until a new client is created. Every method except ReOpenResumeAtPOSInvoice also passes a
' UserAuth value through without looking at it. Option Strict Off allows implicit narrowing
' conversions and late binding in this file, and Option Explicit On still requires every variable
' to be declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports GalriVik
Imports PosCommon


Partial Public Class PosBeServiceClient
    Inherits System.ServiceModel.ClientBase(Of PosBeService)
    Implements PosBeService
    
    ''' <summary>
    ''' The dto array is serialized into the request message, so the service works on its own copy.
    ''' Changes the service makes reach the caller only through the returned dtoWarehouse array, and
    ''' never through dto itself. A caller that keeps using dto after the call will not see any
    ''' values the service set. The same holds for every Update method below.
    ''' </summary>
    Public Function UpdateWarehouses(ByVal dto() As PosCommon.dtoWarehouse, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouse() Implements PosBeService.UpdateWarehouses
        ' Channel is the contract proxy the base class keeps, and the call waits until the reply
        ' arrives or the binding's send timeout expires. No method here catches anything, so a
        ' TimeoutException, a CommunicationException or a FaultException sent by the service
        ' reaches the caller unchanged. The caller has to handle these and, after a fault, replace
        ' this client.
        Return MyBase.Channel.UpdateWarehouses(dto, ua)
    End Function
    
    ''' <summary>
    ''' The DataQuery is forwarded without being examined or changed, so any filtering it describes
    ''' is applied only on the service side. This method adds no check on the returned array. A
    ''' caller must therefore handle an empty array, or Nothing if the reply carries no array,
    ''' before it reads any element.
    ''' </summary>
    Public Function GetPurchaseOrders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrder() Implements PosBeService.GetPurchaseOrders
        Return MyBase.Channel.GetPurchaseOrders(dq, ua)
    End Function
    
    ''' <summary>
    ''' A lookup by Integer Id still returns an array, not a single dtoPurchaseOrder. A caller that
    ''' wants one record reads result(0) only after confirming that result.Length &gt; 0. A lookup
    ''' that matches nothing gives whatever array the service sends, and no exception is raised
    ''' here.
    ''' </summary>
    Public Function GetPurchaseOrderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrder() Implements PosBeService.GetPurchaseOrderWithDetails
        Return MyBase.Channel.GetPurchaseOrderWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' This method has the same parameters and return type as GetPurchaseOrderWithDetails and
    ''' differs only in the contract operation it calls. Because both accept any Integer and both
    ''' compile with the same arguments, the method name is the only thing that selects the
    ''' behaviour.
    ''' </summary>
    Public Function GetPurchaseOrderWithDetailsNotEqualZero(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrder() Implements PosBeService.GetPurchaseOrderWithDetailsNotEqualZero
        Return MyBase.Channel.GetPurchaseOrderWithDetailsNotEqualZero(Id, ua)
    End Function
    
    ''' <summary>
    ''' This method and UpdatePurchaseOrdersForce have identical signatures and forward to different
    ''' operations. Swapping one call for the other compiles without warning, so a change between
    ''' them has to be made on purpose.
    ''' </summary>
    Public Function UpdatePurchaseOrders(ByVal dto() As PosCommon.dtoPurchaseOrder, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrder() Implements PosBeService.UpdatePurchaseOrders
        Return MyBase.Channel.UpdatePurchaseOrders(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method takes the same dtoPurchaseOrder array and UserAuth as UpdatePurchaseOrders and
    ''' returns the same type. Only the operation named on the channel differs.
    ''' </summary>
    Public Function UpdatePurchaseOrdersForce(ByVal dto() As PosCommon.dtoPurchaseOrder, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrder() Implements PosBeService.UpdatePurchaseOrdersForce
        Return MyBase.Channel.UpdatePurchaseOrdersForce(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method follows the same query pattern as GetPurchaseOrders but returns
    ''' dtoPurchaseOrderDtl records. Every query method in this class takes the same DataQuery type,
    ''' so the compiler cannot tell whether a given DataQuery suits a given record type. That check
    ''' happens, if at all, in the service.
    ''' </summary>
    Public Function GetPurchaseOrderDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrderDtl() Implements PosBeService.GetPurchaseOrderDtls
        Return MyBase.Channel.GetPurchaseOrderDtls(dq, ua)
    End Function
    
    Public Function GetPurchaseOrderDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrderDtl() Implements PosBeService.GetPurchaseOrderDtlWithDetails
        Return MyBase.Channel.GetPurchaseOrderDtlWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' This update sends the whole array in one request message, so a large array produces one
    ''' large message. It must fit within the binding's message size limits, or the channel raises
    ''' an exception before any result returns.
    ''' </summary>
    Public Function UpdatePurchaseOrderDtls(ByVal dto() As PosCommon.dtoPurchaseOrderDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPurchaseOrderDtl() Implements PosBeService.UpdatePurchaseOrderDtls
        Return MyBase.Channel.UpdatePurchaseOrderDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' From here on, each record type uses the same trio of methods. A query takes a DataQuery, a
    ''' lookup takes an Integer Id, and an update sends an array and receives an array of the same
    ''' type. Adding a type means writing all three with matching Implements clauses.
    ''' </summary>
    Public Function GetRefTerms(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTerm() Implements PosBeService.GetRefTerms
        Return MyBase.Channel.GetRefTerms(dq, ua)
    End Function
    
    ''' <summary>
    ''' Like every WithDetails lookup, this method forwards the Id as given. Zero or a negative
    ''' value is not rejected here and goes to the service as is.
    ''' </summary>
    Public Function GetRefTermWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTerm() Implements PosBeService.GetRefTermWithDetails
        Return MyBase.Channel.GetRefTermWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefTerms(ByVal dto() As PosCommon.dtoRefTerm, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTerm() Implements PosBeService.UpdateRefTerms
        Return MyBase.Channel.UpdateRefTerms(dto, ua)
    End Function
    
    ''' <summary>
    ''' In VB the Implements clause, not the method name, binds a method to the interface member.
    ''' The clause must therefore name PosBeService.GetRefPOStss exactly as the contract declares
    ''' it. Renaming only the method would still compile, but renaming only the clause would not.
    ''' </summary>
    Public Function GetRefPOStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSts() Implements PosBeService.GetRefPOStss
        Return MyBase.Channel.GetRefPOStss(dq, ua)
    End Function
    
    ''' <summary>
    ''' The lookup for dtoRefPOSts returns an array like every other lookup here, so the same length
    ''' check applies before indexing.
    ''' </summary>
    Public Function GetRefPOStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSts() Implements PosBeService.GetRefPOStsWithDetails
        Return MyBase.Channel.GetRefPOStsWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The update for dtoRefPOSts keeps the doubled name form used by its query, and its Implements
    ''' clause has to match the interface spelling.
    ''' </summary>
    Public Function UpdateRefPOStss(ByVal dto() As PosCommon.dtoRefPOSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSts() Implements PosBeService.UpdateRefPOStss
        Return MyBase.Channel.UpdateRefPOStss(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query member of the dtoRefShipType trio. Its DataQuery is forwarded
    ''' unchanged to the matching operation.
    ''' </summary>
    Public Function GetRefShipTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefShipType() Implements PosBeService.GetRefShipTypes
        Return MyBase.Channel.GetRefShipTypes(dq, ua)
    End Function
    
    Public Function GetRefShipTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefShipType() Implements PosBeService.GetRefShipTypeWithDetails
        Return MyBase.Channel.GetRefShipTypeWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefShipTypes(ByVal dto() As PosCommon.dtoRefShipType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefShipType() Implements PosBeService.UpdateRefShipTypes
        Return MyBase.Channel.UpdateRefShipTypes(dto, ua)
    End Function
    
    ''' <summary>
    ''' The V_ types follow the same trio, including an update method. Whether the service accepts
    ''' updates for them is decided by the service, and this proxy forwards them like any other
    ''' type.
    ''' </summary>
    Public Function GetV_Vendor_LOVs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Vendor_LOV() Implements PosBeService.GetV_Vendor_LOVs
        Return MyBase.Channel.GetV_Vendor_LOVs(dq, ua)
    End Function
    
    Public Function GetV_Vendor_LOVWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Vendor_LOV() Implements PosBeService.GetV_Vendor_LOVWithDetails
        Return MyBase.Channel.GetV_Vendor_LOVWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_Vendor_LOVs(ByVal dto() As PosCommon.dtoV_Vendor_LOV, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Vendor_LOV() Implements PosBeService.UpdateV_Vendor_LOVs
        Return MyBase.Channel.UpdateV_Vendor_LOVs(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoVendorPartNo records. It is distinct from GetV_VendorPartNos
    ''' further down, which returns dtoV_VendorPartNo, so the two are not interchangeable even
    ''' though their names differ only by the V_ prefix.
    ''' </summary>
    Public Function GetVendorPartNos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorPartNo() Implements PosBeService.GetVendorPartNos
        Return MyBase.Channel.GetVendorPartNos(dq, ua)
    End Function
    
    Public Function GetVendorPartNoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorPartNo() Implements PosBeService.GetVendorPartNoWithDetails
        Return MyBase.Channel.GetVendorPartNoWithDetails(Id, ua)
    End Function
    
    Public Function UpdateVendorPartNos(ByVal dto() As PosCommon.dtoVendorPartNo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorPartNo() Implements PosBeService.UpdateVendorPartNos
        Return MyBase.Channel.UpdateVendorPartNos(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoItemLookup records, using the same DataQuery forwarding as
    ''' every other query here.
    ''' </summary>
    Public Function GetItemLookups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemLookup() Implements PosBeService.GetItemLookups
        Return MyBase.Channel.GetItemLookups(dq, ua)
    End Function
    
    Public Function GetItemLookupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemLookup() Implements PosBeService.GetItemLookupWithDetails
        Return MyBase.Channel.GetItemLookupWithDetails(Id, ua)
    End Function
    
    Public Function UpdateItemLookups(ByVal dto() As PosCommon.dtoItemLookup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemLookup() Implements PosBeService.UpdateItemLookups
        Return MyBase.Channel.UpdateItemLookups(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method returns dtoV_VendorPartNo, not dtoVendorPartNo. Code that mixes results from
    ''' this method and GetVendorPartNos needs to convert between the two types itself.
    ''' </summary>
    Public Function GetV_VendorPartNos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorPartNo() Implements PosBeService.GetV_VendorPartNos
        Return MyBase.Channel.GetV_VendorPartNos(dq, ua)
    End Function
    
    Public Function GetV_VendorPartNoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorPartNo() Implements PosBeService.GetV_VendorPartNoWithDetails
        Return MyBase.Channel.GetV_VendorPartNoWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_VendorPartNos(ByVal dto() As PosCommon.dtoV_VendorPartNo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorPartNo() Implements PosBeService.UpdateV_VendorPartNos
        Return MyBase.Channel.UpdateV_VendorPartNos(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method starts the warehouse location group. The RefLocBin, RefLocRow and RefLocLevel
    ''' trios after it all use the same three-method shape.
    ''' </summary>
    Public Function GetWarehouseLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouseLocation() Implements PosBeService.GetWarehouseLocations
        Return MyBase.Channel.GetWarehouseLocations(dq, ua)
    End Function
    
    Public Function GetWarehouseLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouseLocation() Implements PosBeService.GetWarehouseLocationWithDetails
        Return MyBase.Channel.GetWarehouseLocationWithDetails(Id, ua)
    End Function
    
    Public Function UpdateWarehouseLocations(ByVal dto() As PosCommon.dtoWarehouseLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouseLocation() Implements PosBeService.UpdateWarehouseLocations
        Return MyBase.Channel.UpdateWarehouseLocations(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoRefLocBin records. Its DataQuery is forwarded as given.
    ''' </summary>
    Public Function GetRefLocBins(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocBin() Implements PosBeService.GetRefLocBins
        Return MyBase.Channel.GetRefLocBins(dq, ua)
    End Function
    
    Public Function GetRefLocBinWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocBin() Implements PosBeService.GetRefLocBinWithDetails
        Return MyBase.Channel.GetRefLocBinWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefLocBins(ByVal dto() As PosCommon.dtoRefLocBin, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocBin() Implements PosBeService.UpdateRefLocBins
        Return MyBase.Channel.UpdateRefLocBins(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoRefLocRow records. It has the same shape as the bin and
    ''' level queries.
    ''' </summary>
    Public Function GetRefLocRows(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocRow() Implements PosBeService.GetRefLocRows
        Return MyBase.Channel.GetRefLocRows(dq, ua)
    End Function
    
    Public Function GetRefLocRowWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocRow() Implements PosBeService.GetRefLocRowWithDetails
        Return MyBase.Channel.GetRefLocRowWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefLocRows(ByVal dto() As PosCommon.dtoRefLocRow, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocRow() Implements PosBeService.UpdateRefLocRows
        Return MyBase.Channel.UpdateRefLocRows(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoRefLocLevel records, which closes the location group.
    ''' </summary>
    Public Function GetRefLocLevels(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocLevel() Implements PosBeService.GetRefLocLevels
        Return MyBase.Channel.GetRefLocLevels(dq, ua)
    End Function
    
    Public Function GetRefLocLevelWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocLevel() Implements PosBeService.GetRefLocLevelWithDetails
        Return MyBase.Channel.GetRefLocLevelWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefLocLevels(ByVal dto() As PosCommon.dtoRefLocLevel, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefLocLevel() Implements PosBeService.UpdateRefLocLevels
        Return MyBase.Channel.UpdateRefLocLevels(dto, ua)
    End Function
    
    ''' <summary>
    ''' Kits are read here either by DataQuery or by Id. Both methods return dtoKit arrays that come
    ''' straight from the channel.
    ''' </summary>
    Public Function GetKits(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKit() Implements PosBeService.GetKits
        Return MyBase.Channel.GetKits(dq, ua)
    End Function
    
    ''' <summary>
    ''' This method is the lookup of a single kit by Id. The result is still an array, and its
    ''' length must be checked before indexing.
    ''' </summary>
    Public Function GetKitWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKit() Implements PosBeService.GetKitWithDetails
        Return MyBase.Channel.GetKitWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' This method sends dtoCashierTime records and returns the array the service replies with. No
    ''' query or lookup for this type sits beside it in this class.
    ''' </summary>
    Public Function UpdateCashierTimes(ByVal dto() As PosCommon.dtoCashierTime, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCashierTime() Implements PosBeService.UpdateCashierTimes
        Return MyBase.Channel.UpdateCashierTimes(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method begins the dtoV_Tax trio. The query, lookup and update all forward their
    ''' arguments unchanged.
    ''' </summary>
    Public Function GetV_Taxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Tax() Implements PosBeService.GetV_Taxs
        Return MyBase.Channel.GetV_Taxs(dq, ua)
    End Function
    
    Public Function GetV_TaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Tax() Implements PosBeService.GetV_TaxWithDetails
        Return MyBase.Channel.GetV_TaxWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_Taxs(ByVal dto() As PosCommon.dtoV_Tax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Tax() Implements PosBeService.UpdateV_Taxs
        Return MyBase.Channel.UpdateV_Taxs(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoUPCSearch records. It is a plain DataQuery forward like the
    ''' others.
    ''' </summary>
    Public Function GetUPCSearchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPCSearch() Implements PosBeService.GetUPCSearchs
        Return MyBase.Channel.GetUPCSearchs(dq, ua)
    End Function
    
    Public Function GetUPCSearchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPCSearch() Implements PosBeService.GetUPCSearchWithDetails
        Return MyBase.Channel.GetUPCSearchWithDetails(Id, ua)
    End Function
    
    Public Function UpdateUPCSearchs(ByVal dto() As PosCommon.dtoUPCSearch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPCSearch() Implements PosBeService.UpdateUPCSearchs
        Return MyBase.Channel.UpdateUPCSearchs(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoRefCustom records, forwarded unchanged.
    ''' </summary>
    Public Function GetRefCustoms(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustom() Implements PosBeService.GetRefCustoms
        Return MyBase.Channel.GetRefCustoms(dq, ua)
    End Function
    
    Public Function GetRefCustomWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustom() Implements PosBeService.GetRefCustomWithDetails
        Return MyBase.Channel.GetRefCustomWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefCustoms(ByVal dto() As PosCommon.dtoRefCustom, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustom() Implements PosBeService.UpdateRefCustoms
        Return MyBase.Channel.UpdateRefCustoms(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoUserObject records. Access checks, if any, depend on the
    ''' UserAuth that the service receives, because none are done here.
    ''' </summary>
    Public Function GetUserObjects(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserObject() Implements PosBeService.GetUserObjects
        Return MyBase.Channel.GetUserObjects(dq, ua)
    End Function
    
    Public Function GetUserObjectWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserObject() Implements PosBeService.GetUserObjectWithDetails
        Return MyBase.Channel.GetUserObjectWithDetails(Id, ua)
    End Function
    
    Public Function UpdateUserObjects(ByVal dto() As PosCommon.dtoUserObject, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserObject() Implements PosBeService.UpdateUserObjects
        Return MyBase.Channel.UpdateUserObjects(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method opens the register balance batch setup trio. Its detail records come through the
    ''' RegBalBatchSetupDtl methods that follow.
    ''' </summary>
    Public Function GetRegBalBatchSetups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetup() Implements PosBeService.GetRegBalBatchSetups
        Return MyBase.Channel.GetRegBalBatchSetups(dq, ua)
    End Function
    
    Public Function GetRegBalBatchSetupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetup() Implements PosBeService.GetRegBalBatchSetupWithDetails
        Return MyBase.Channel.GetRegBalBatchSetupWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRegBalBatchSetups(ByVal dto() As PosCommon.dtoRegBalBatchSetup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetup() Implements PosBeService.UpdateRegBalBatchSetups
        Return MyBase.Channel.UpdateRegBalBatchSetups(dto, ua)
    End Function
    
    ''' <summary>
    ''' The detail query forwards the DataQuery unchanged. Any link to a parent setup record is
    ''' expressed only through what the DataQuery carries.
    ''' </summary>
    Public Function GetRegBalBatchSetupDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetupDtl() Implements PosBeService.GetRegBalBatchSetupDtls
        Return MyBase.Channel.GetRegBalBatchSetupDtls(dq, ua)
    End Function
    
    Public Function GetRegBalBatchSetupDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetupDtl() Implements PosBeService.GetRegBalBatchSetupDtlWithDetails
        Return MyBase.Channel.GetRegBalBatchSetupDtlWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRegBalBatchSetupDtls(ByVal dto() As PosCommon.dtoRegBalBatchSetupDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSetupDtl() Implements PosBeService.UpdateRegBalBatchSetupDtls
        Return MyBase.Channel.UpdateRegBalBatchSetupDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' Batch deposits have only a query and an update in this class, with no lookup by Id, so a
    ''' single record is fetched through a DataQuery.
    ''' </summary>
    Public Function GetRegBalBatchDeposits(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchDeposit() Implements PosBeService.GetRegBalBatchDeposits
        Return MyBase.Channel.GetRegBalBatchDeposits(dq, ua)
    End Function
    
    Public Function UpdateRegBalBatchDeposits(ByVal dto() As PosCommon.dtoRegBalBatchDeposit, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchDeposit() Implements PosBeService.UpdateRegBalBatchDeposits
        Return MyBase.Channel.UpdateRegBalBatchDeposits(dto, ua)
    End Function
    
    ''' <summary>
    ''' Batch settles follow the same query-and-update pair as deposits, with no lookup by Id.
    ''' </summary>
    Public Function GetRegBalBatchSettles(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSettle() Implements PosBeService.GetRegBalBatchSettles
        Return MyBase.Channel.GetRegBalBatchSettles(dq, ua)
    End Function
    
    Public Function UpdateRegBalBatchSettles(ByVal dto() As PosCommon.dtoRegBalBatchSettle, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBatchSettle() Implements PosBeService.UpdateRegBalBatchSettles
        Return MyBase.Channel.UpdateRegBalBatchSettles(dto, ua)
    End Function
    
    ''' <summary>
    ''' As a Sub, this method gives the caller no value back. The only outcome it reports is an
    ''' exception from the channel or the service, and BatchDt is sent exactly as passed.
    ''' </summary>
    Public Sub CalcRegBalSettleBatchTotals(ByVal BatchDt As Date, ByVal ua As PosCommon.UserAuth) Implements PosBeService.CalcRegBalSettleBatchTotals
        MyBase.Channel.CalcRegBalSettleBatchTotals(BatchDt, ua)
    End Sub
    
    ''' <summary>
    ''' Here ua comes second and the String flag third, unlike most methods where ua is last.
    ''' Forwarding is by position, so this order must match the interface. The flag's content is not
    ''' checked, and the Decimal result is returned as received.
    ''' </summary>
    Public Function CalcRegBalDepositBatchTotals(ByVal BatchDt As Date, ByVal ua As PosCommon.UserAuth, ByVal CreateAccountingBatchesYN As String) As Decimal Implements PosBeService.CalcRegBalDepositBatchTotals
        Return MyBase.Channel.CalcRegBalDepositBatchTotals(BatchDt, ua, CreateAccountingBatchesYN)
    End Function
    
    ''' <summary>
    ''' This method opens the lot group, which is followed by the dtoLotDtl, dtoV_LotDtl,
    ''' dtoV_LotTotals and dtoV_Lot trios. Each of them has the same query, lookup and update shape.
    ''' </summary>
    Public Function GetLots(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLot() Implements PosBeService.GetLots
        Return MyBase.Channel.GetLots(dq, ua)
    End Function
    
    Public Function GetLotWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLot() Implements PosBeService.GetLotWithDetails
        Return MyBase.Channel.GetLotWithDetails(Id, ua)
    End Function
    
    Public Function UpdateLots(ByVal dto() As PosCommon.dtoLot, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLot() Implements PosBeService.UpdateLots
        Return MyBase.Channel.UpdateLots(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoLotDtl records. It is the detail counterpart of GetLots and
    ''' is forwarded in the same way.
    ''' </summary>
    Public Function GetLotDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLotDtl() Implements PosBeService.GetLotDtls
        Return MyBase.Channel.GetLotDtls(dq, ua)
    End Function
    
    Public Function GetLotDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLotDtl() Implements PosBeService.GetLotDtlWithDetails
        Return MyBase.Channel.GetLotDtlWithDetails(Id, ua)
    End Function
    
    Public Function UpdateLotDtls(ByVal dto() As PosCommon.dtoLotDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoLotDtl() Implements PosBeService.UpdateLotDtls
        Return MyBase.Channel.UpdateLotDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method returns dtoV_LotDtl, a different type from dtoLotDtl, so results from the two
    ''' queries cannot be assigned to each other.
    ''' </summary>
    Public Function GetV_LotDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotDtl() Implements PosBeService.GetV_LotDtls
        Return MyBase.Channel.GetV_LotDtls(dq, ua)
    End Function
    
    Public Function GetV_LotDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotDtl() Implements PosBeService.GetV_LotDtlWithDetails
        Return MyBase.Channel.GetV_LotDtlWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_LotDtls(ByVal dto() As PosCommon.dtoV_LotDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotDtl() Implements PosBeService.UpdateV_LotDtls
        Return MyBase.Channel.UpdateV_LotDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' The doubled s in GetV_LotTotalss, like GetRefPOStss, is part of the contract member name and
    ''' must match it exactly in the Implements clause.
    ''' </summary>
    Public Function GetV_LotTotalss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotTotals() Implements PosBeService.GetV_LotTotalss
        Return MyBase.Channel.GetV_LotTotalss(dq, ua)
    End Function
    
    Public Function GetV_LotTotalsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotTotals() Implements PosBeService.GetV_LotTotalsWithDetails
        Return MyBase.Channel.GetV_LotTotalsWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_LotTotalss(ByVal dto() As PosCommon.dtoV_LotTotals, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_LotTotals() Implements PosBeService.UpdateV_LotTotalss
        Return MyBase.Channel.UpdateV_LotTotalss(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoV_Lot records, which closes the lot group.
    ''' </summary>
    Public Function GetV_Lots(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Lot() Implements PosBeService.GetV_Lots
        Return MyBase.Channel.GetV_Lots(dq, ua)
    End Function
    
    Public Function GetV_LotWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Lot() Implements PosBeService.GetV_LotWithDetails
        Return MyBase.Channel.GetV_LotWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_Lots(ByVal dto() As PosCommon.dtoV_Lot, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Lot() Implements PosBeService.UpdateV_Lots
        Return MyBase.Channel.UpdateV_Lots(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoRefUnit records. It is a plain forward.
    ''' </summary>
    Public Function GetRefUnits(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUnit() Implements PosBeService.GetRefUnits
        Return MyBase.Channel.GetRefUnits(dq, ua)
    End Function
    
    Public Function GetRefUnitWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUnit() Implements PosBeService.GetRefUnitWithDetails
        Return MyBase.Channel.GetRefUnitWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefUnits(ByVal dto() As PosCommon.dtoRefUnit, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUnit() Implements PosBeService.UpdateRefUnits
        Return MyBase.Channel.UpdateRefUnits(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoRefTicketType records. It is a plain forward.
    ''' </summary>
    Public Function GetRefTicketTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTicketType() Implements PosBeService.GetRefTicketTypes
        Return MyBase.Channel.GetRefTicketTypes(dq, ua)
    End Function
    
    Public Function GetRefTicketTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTicketType() Implements PosBeService.GetRefTicketTypeWithDetails
        Return MyBase.Channel.GetRefTicketTypeWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefTicketTypes(ByVal dto() As PosCommon.dtoRefTicketType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTicketType() Implements PosBeService.UpdateRefTicketTypes
        Return MyBase.Channel.UpdateRefTicketTypes(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoRefMfgType records, with the DataQuery passed through
    ''' unchanged.
    ''' </summary>
    Public Function GetRefMfgTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgType() Implements PosBeService.GetRefMfgTypes
        Return MyBase.Channel.GetRefMfgTypes(dq, ua)
    End Function
    
    Public Function GetRefMfgTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgType() Implements PosBeService.GetRefMfgTypeWithDetails
        Return MyBase.Channel.GetRefMfgTypeWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefMfgTypes(ByVal dto() As PosCommon.dtoRefMfgType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgType() Implements PosBeService.UpdateRefMfgTypes
        Return MyBase.Channel.UpdateRefMfgTypes(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoRefPromoType records, with the DataQuery passed through
    ''' unchanged.
    ''' </summary>
    Public Function GetRefPromoTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPromoType() Implements PosBeService.GetRefPromoTypes
        Return MyBase.Channel.GetRefPromoTypes(dq, ua)
    End Function
    
    Public Function GetRefPromoTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPromoType() Implements PosBeService.GetRefPromoTypeWithDetails
        Return MyBase.Channel.GetRefPromoTypeWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRefPromoTypes(ByVal dto() As PosCommon.dtoRefPromoType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPromoType() Implements PosBeService.UpdateRefPromoTypes
        Return MyBase.Channel.UpdateRefPromoTypes(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method returns dtoV_Mfg_Lov. Its name keeps the mixed capitalization of the contract
    ''' member, which the Implements clause must match.
    ''' </summary>
    Public Function GetV_Mfg_Lovs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Mfg_Lov() Implements PosBeService.GetV_Mfg_Lovs
        Return MyBase.Channel.GetV_Mfg_Lovs(dq, ua)
    End Function
    
    Public Function GetV_Mfg_LovWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Mfg_Lov() Implements PosBeService.GetV_Mfg_LovWithDetails
        Return MyBase.Channel.GetV_Mfg_LovWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_Mfg_Lovs(ByVal dto() As PosCommon.dtoV_Mfg_Lov, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Mfg_Lov() Implements PosBeService.UpdateV_Mfg_Lovs
        Return MyBase.Channel.UpdateV_Mfg_Lovs(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method opens the gift card trio. Its detail records come through the GiftCardDtl
    ''' methods that follow.
    ''' </summary>
    Public Function GetGiftCards(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCard() Implements PosBeService.GetGiftCards
        Return MyBase.Channel.GetGiftCards(dq, ua)
    End Function
    
    Public Function GetGiftCardWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCard() Implements PosBeService.GetGiftCardWithDetails
        Return MyBase.Channel.GetGiftCardWithDetails(Id, ua)
    End Function
    
    Public Function UpdateGiftCards(ByVal dto() As PosCommon.dtoGiftCard, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCard() Implements PosBeService.UpdateGiftCards
        Return MyBase.Channel.UpdateGiftCards(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for gift card detail records. Any link to a parent card exists only
    ''' inside the DataQuery the caller builds.
    ''' </summary>
    Public Function GetGiftCardDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCardDtl() Implements PosBeService.GetGiftCardDtls
        Return MyBase.Channel.GetGiftCardDtls(dq, ua)
    End Function
    
    Public Function GetGiftCardDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCardDtl() Implements PosBeService.GetGiftCardDtlWithDetails
        Return MyBase.Channel.GetGiftCardDtlWithDetails(Id, ua)
    End Function
    
    Public Function UpdateGiftCardDtls(ByVal dto() As PosCommon.dtoGiftCardDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoGiftCardDtl() Implements PosBeService.UpdateGiftCardDtls
        Return MyBase.Channel.UpdateGiftCardDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method takes a single department id and returns nothing. The caller learns about
    ''' failure only through an exception.
    ''' </summary>
    Public Sub SetItemDefaultsFromDept(ByVal DeptId As Integer, ByVal ua As PosCommon.UserAuth) Implements PosBeService.SetItemDefaultsFromDept
        MyBase.Channel.SetItemDefaultsFromDept(DeptId, ua)
    End Sub
    
    ''' <summary>
    ''' All four ids are Integer and are forwarded by position: the From pair first, then the To
    ''' pair. For example, CombineCategories(5, 0, 7, 0, ua) arrives with FromCategoryId 5,
    ''' FromSubCategoryId 0, ToCategoryId 7 and ToSubCategoryId 0. Swapping the pairs compiles
    ''' without complaint, so argument order is the only guard.
    ''' </summary>
    Public Sub CombineCategories(ByVal FromCategoryId As Integer, ByVal FromSubCategoryId As Integer, ByVal ToCategoryId As Integer, ByVal ToSubCategoryId As Integer, ByVal ua As PosCommon.UserAuth) Implements PosBeService.CombineCategories
        MyBase.Channel.CombineCategories(FromCategoryId, FromSubCategoryId, ToCategoryId, ToSubCategoryId, ua)
    End Sub
    
    ''' <summary>
    ''' Both ids are Integer. CombineInventoryCounts(3, 9, ua) sends 3 as the From count and 9 as
    ''' the To count, and reversing them compiles just the same.
    ''' </summary>
    Public Sub CombineInventoryCounts(ByVal FromInventoryCountId As Integer, ByVal ToInventoryCountId As Integer, ByVal ua As PosCommon.UserAuth) Implements PosBeService.CombineInventoryCounts
        MyBase.Channel.CombineInventoryCounts(FromInventoryCountId, ToInventoryCountId, ua)
    End Sub
    
    ''' <summary>
    ''' This method mirrors SetItemDefaultsFromDept but takes a category id. It is a Sub with no
    ''' result.
    ''' </summary>
    Public Sub SetItemDefaultsFromCat(ByVal CatId As Integer, ByVal ua As PosCommon.UserAuth) Implements PosBeService.SetItemDefaultsFromCat
        MyBase.Channel.SetItemDefaultsFromCat(CatId, ua)
    End Sub
    
    ''' <summary>
    ''' This method takes only the UserAuth and returns nothing. Its whole effect is decided on the
    ''' service side.
    ''' </summary>
    Public Sub DatabaseMaintenance(ByVal ua As PosCommon.UserAuth) Implements PosBeService.DatabaseMaintenance
        MyBase.Channel.DatabaseMaintenance(ua)
    End Sub
    
    ''' <summary>
    ''' Like DatabaseMaintenance, this method has UserAuth as its only argument and reports nothing
    ''' back except through exceptions.
    ''' </summary>
    Public Sub DeleteSecurityLogs(ByVal ua As PosCommon.UserAuth) Implements PosBeService.DeleteSecurityLogs
        MyBase.Channel.DeleteSecurityLogs(ua)
    End Sub
    
    ''' <summary>
    ''' The Integer result is returned unchanged. Its meaning is set by the service, and this proxy
    ''' does not interpret it.
    ''' </summary>
    Public Function ValidateInventoryReceive(ByVal PO_ID As Integer, ByVal Item_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.ValidateInventoryReceive
        Return MyBase.Channel.ValidateInventoryReceive(PO_ID, Item_ID, ua)
    End Function
    
    ''' <summary>
    ''' This method forwards four values in order: PO_ID, Item_ID, WarehouseID and Cost. Three of
    ''' them are Integer, so mixing up the first three compiles without error. Cost is sent as the
    ''' Decimal it is given.
    ''' </summary>
    Public Function GetNextPODtlID(ByVal PO_ID As Integer, ByVal Item_ID As Integer, ByVal WarehouseID As Integer, ByVal Cost As Decimal, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetNextPODtlID
        Return MyBase.Channel.GetNextPODtlID(PO_ID, Item_ID, WarehouseID, Cost, ua)
    End Function
    
    ''' <summary>
    ''' Each Complete method in this group takes a record id and a Date and returns an Integer. Both
    ''' values are sent exactly as passed, with no range check on the Date.
    ''' </summary>
    Public Function CompleteInventoryReceive(ByVal Inventory_Receive_ID As Integer, ByVal Inventory_Receive_DT As Date, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CompleteInventoryReceive
        Return MyBase.Channel.CompleteInventoryReceive(Inventory_Receive_ID, Inventory_Receive_DT, ua)
    End Function
    
    ''' <summary>
    ''' This method takes the same shape as CompleteInventoryTransfer but a detail id instead of a
    ''' transfer id. Both ids are Integer, so passing one where the other is expected compiles. The
    ''' String flag is forwarded unchecked.
    ''' </summary>
    Public Function CompleteInventoryTransferDtl(ByVal Transfer_Dtl_ID As Integer, ByVal Inventory_Transfer_DT As Date, ByVal JustUseAvailableYN As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CompleteInventoryTransferDtl
        Return MyBase.Channel.CompleteInventoryTransferDtl(Transfer_Dtl_ID, Inventory_Transfer_DT, JustUseAvailableYN, ua)
    End Function
    
    ''' <summary>
    ''' This method completes a whole transfer by Transfer_ID. Its Date and String flag are
    ''' forwarded the same way as in the detail variant above.
    ''' </summary>
    Public Function CompleteInventoryTransfer(ByVal Transfer_ID As Integer, ByVal Inventory_Transfer_DT As Date, ByVal JustUseAvailableYN As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CompleteInventoryTransfer
        Return MyBase.Channel.CompleteInventoryTransfer(Transfer_ID, Inventory_Transfer_DT, JustUseAvailableYN, ua)
    End Function
    
    ''' <summary>
    ''' This method completes an inventory adjustment by id and date and returns the Integer from
    ''' the service.
    ''' </summary>
    Public Function CompleteInventoryAdjustment(ByVal Inventory_Adjust_ID As Integer, ByVal Inventory_Adjustment_DT As Date, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CompleteInventoryAdjustment
        Return MyBase.Channel.CompleteInventoryAdjustment(Inventory_Adjust_ID, Inventory_Adjustment_DT, ua)
    End Function
    
    ''' <summary>
    ''' This method sends three Decimals by position: Qty_NR, Cost_NR and NewCost_NR.
    ''' InventoryCostAdjustment(12, 10, 2.50D, 3.00D, 4, 88, ua) arrives with item 12, quantity 10,
    ''' cost 2.50, new cost 3.00, location 4 and Inventory_In_ID 88. Reordering the Decimals would
    ''' send wrong values without any compile error.
    ''' </summary>
    Public Function InventoryCostAdjustment(ByVal Item_ID As Integer, ByVal Qty_NR As Decimal, ByVal Cost_NR As Decimal, ByVal NewCost_NR As Decimal, ByVal Location_ID As Integer, ByVal Inventory_In_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.InventoryCostAdjustment
        Return MyBase.Channel.InventoryCostAdjustment(Item_ID, Qty_NR, Cost_NR, NewCost_NR, Location_ID, Inventory_In_ID, ua)
    End Function
    
    ''' <summary>
    ''' This method completes an inventory count by id and date. Its parameter shape matches the
    ''' other Complete calls.
    ''' </summary>
    Public Function CompleteInventoryCount(ByVal Inventory_Count_ID As Integer, ByVal Inventory_Count_DT As Date, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CompleteInventoryCount
        Return MyBase.Channel.CompleteInventoryCount(Inventory_Count_ID, Inventory_Count_DT, ua)
    End Function
    
    ''' <summary>
    ''' This method completes a manufacturing order by id and date and returns an Integer unchanged.
    ''' </summary>
    Public Function CompleteMfgOrder(ByVal Mfg_Order_ID As Integer, ByVal Mfg_Order_DT As Date, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CompleteMfgOrder
        Return MyBase.Channel.CompleteMfgOrder(Mfg_Order_ID, Mfg_Order_DT, ua)
    End Function
    
    ''' <summary>
    ''' This method forwards ten arguments in declaration order. Percent, Total and Tax are all
    ''' Decimal, so swapping any two of them compiles. The dtoPymt value is serialized into the
    ''' request, so changes the service makes to it do not come back in p.
    ''' </summary>
    Public Function CompleteInvoice(ByVal Invoice_ID As Integer, ByVal Cust_Card_Tx As String, ByVal CustName As String, ByVal Force_YN As String, ByVal Percent As Decimal, ByVal Total As Decimal, ByVal Tax As Decimal, ByVal Invoice_DT As Date, ByVal p As PosCommon.dtoPymt, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CompleteInvoice
        Return MyBase.Channel.CompleteInvoice(Invoice_ID, Cust_Card_Tx, CustName, Force_YN, Percent, Total, Tax, Invoice_DT, p, ua)
    End Function
    
    ''' <summary>
    ''' In this method ua is the third argument rather than the last, followed by InvoiceId and a
    ''' Boolean. This method uses a Boolean flag where several others use a String flag, and callers
    ''' must pass it in the position the interface declares.
    ''' </summary>
    Public Function HousePymt(ByVal CardNo As String, ByVal p As PosCommon.dtoPymt, ByVal ua As PosCommon.UserAuth, ByVal InvoiceId As Integer, ByVal CreateAccountingEntries As Boolean) As Integer Implements PosBeService.HousePymt
        Return MyBase.Channel.HousePymt(CardNo, p, ua, InvoiceId, CreateAccountingEntries)
    End Function
    
    ''' <summary>
    ''' This method takes a customer id and returns an Integer, which is passed through without
    ''' being interpreted.
    ''' </summary>
    Public Function AutoLinkUnlinkedPymts(ByVal CustId As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.AutoLinkUnlinkedPymts
        Return MyBase.Channel.AutoLinkUnlinkedPymts(CustId, ua)
    End Function
    
    ''' <summary>
    ''' This method has the same shape as AutoLinkUnlinkedPymts: a customer id in, an Integer out,
    ''' forwarded unchanged.
    ''' </summary>
    Public Function AutoLinkQBAdjust(ByVal CustId As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.AutoLinkQBAdjust
        Return MyBase.Channel.AutoLinkQBAdjust(CustId, ua)
    End Function
    
    ''' <summary>
    ''' ReOpenVendorInvoice and CompleteVendorInvoice share the same signature, so only the method
    ''' name separates reopening from completing.
    ''' </summary>
    Public Function ReOpenVendorInvoice(ByVal Vendor_Invoice_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.ReOpenVendorInvoice
        Return MyBase.Channel.ReOpenVendorInvoice(Vendor_Invoice_ID, ua)
    End Function
    
    Public Function CompleteVendorInvoice(ByVal Vendor_Invoice_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CompleteVendorInvoice
        Return MyBase.Channel.CompleteVendorInvoice(Vendor_Invoice_ID, ua)
    End Function
    
    ''' <summary>
    ''' This method reopens a register balance summary by id and returns the Integer reply.
    ''' </summary>
    Public Function ReOpenRegBalSummary(ByVal Reg_Bal_Summary_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.ReOpenRegBalSummary
        Return MyBase.Channel.ReOpenRegBalSummary(Reg_Bal_Summary_ID, ua)
    End Function
    
    ''' <summary>
    ''' Here ua sits between the invoice id and the String flag. The flag is forwarded as given
    ''' without any check of its content.
    ''' </summary>
    Public Function ReOpenInvoice(ByVal Invoice_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal UnLinkPayment_YN As String) As Integer Implements PosBeService.ReOpenInvoice
        Return MyBase.Channel.ReOpenInvoice(Invoice_ID, ua, UnLinkPayment_YN)
    End Function
    
    ''' <summary>
    ''' This is the only method in this class that sends no UserAuth. The invoice id alone goes to
    ''' the operation.
    ''' </summary>
    Public Function ReOpenResumeAtPOSInvoice(ByVal Invoice_ID As Integer) As Integer Implements PosBeService.ReOpenResumeAtPOSInvoice
        Return MyBase.Channel.ReOpenResumeAtPOSInvoice(Invoice_ID)
    End Function
    
    ''' <summary>
    ''' This method opens the register balance summary methods: one query, three lookups and one
    ''' update.
    ''' </summary>
    Public Function GetRegBalSummarys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary() Implements PosBeService.GetRegBalSummarys
        Return MyBase.Channel.GetRegBalSummarys(dq, ua)
    End Function
    
    Public Function GetRegBalSummaryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary() Implements PosBeService.GetRegBalSummaryWithDetails
        Return MyBase.Channel.GetRegBalSummaryWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' This method is a lookup that also takes a register number. The Id and RegNoNr arguments are
    ''' both Integer and are forwarded in that order, so swapping them compiles.
    ''' </summary>
    Public Function GetRegBalSummaryWithDetailsOneReg(ByVal Id As Integer, ByVal RegNoNr As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary() Implements PosBeService.GetRegBalSummaryWithDetailsOneReg
        Return MyBase.Channel.GetRegBalSummaryWithDetailsOneReg(Id, RegNoNr, ua)
    End Function
    
    ''' <summary>
    ''' This lookup narrows by a user id instead of a register number. Its argument order is Id,
    ''' then UserID, then ua.
    ''' </summary>
    Public Function GetRegBalSummaryWithDetailsOneUser(ByVal Id As Integer, ByVal UserID As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary() Implements PosBeService.GetRegBalSummaryWithDetailsOneUser
        Return MyBase.Channel.GetRegBalSummaryWithDetailsOneUser(Id, UserID, ua)
    End Function
    
    ''' <summary>
    ''' This method sends the summary array and returns the array the service replies with.
    ''' </summary>
    Public Function UpdateRegBalSummarys(ByVal dto() As PosCommon.dtoRegBalSummary, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary() Implements PosBeService.UpdateRegBalSummarys
        Return MyBase.Channel.UpdateRegBalSummarys(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoReg records. It is a plain DataQuery forward.
    ''' </summary>
    Public Function GetRegs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReg() Implements PosBeService.GetRegs
        Return MyBase.Channel.GetRegs(dq, ua)
    End Function
    
    Public Function GetRegWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReg() Implements PosBeService.GetRegWithDetails
        Return MyBase.Channel.GetRegWithDetails(Id, ua)
    End Function
    
    Public Function UpdateRegs(ByVal dto() As PosCommon.dtoReg, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReg() Implements PosBeService.UpdateRegs
        Return MyBase.Channel.UpdateRegs(dto, ua)
    End Function
    
    ''' <summary>
    ''' This method is the query for dtoPosAdminSetting records, with the DataQuery passed through
    ''' unchanged.
    ''' </summary>
    Public Function GetPosAdminSettings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPosAdminSetting() Implements PosBeService.GetPosAdminSettings
        Return MyBase.Channel.GetPosAdminSettings(dq, ua)
    End Function
    
    Public Function GetPosAdminSettingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPosAdminSetting() Implements PosBeService.GetPosAdminSettingWithDetails
        Return MyBase.Channel.GetPosAdminSettingWithDetails(Id, ua)
    End Function
    
    Public Function UpdatePosAdminSettings(ByVal dto() As PosCommon.dtoPosAdminSetting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPosAdminSetting() Implements PosBeService.UpdatePosAdminSettings
        Return MyBase.Channel.UpdatePosAdminSettings(dto, ua)
    End Function
    
    ''' <summary>
    ''' Key maps have a query and a lookup by Id in this class, and both return dtoKeyMap arrays
    ''' taken directly from the channel.
    ''' </summary>
    Public Function GetKeyMaps(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKeyMap() Implements PosBeService.GetKeyMaps
        Return MyBase.Channel.GetKeyMaps(dq, ua)
    End Function
    
    ''' <summary>
    ''' This method is the lookup of key maps by Id. It returns an array whose length the caller
    ''' must check before reading an element.
    ''' </summary>
    Public Function GetKeyMapWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKeyMap() Implements PosBeService.GetKeyMapWithDetails
        Return MyBase.Channel.GetKeyMapWithDetails(Id, ua)
    End Function
End Class
