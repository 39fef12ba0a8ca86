' Forwards calls of the PosBeService contract to a remote service through the WCF channel that
' System.ServiceModel.ClientBase owns. Each member hands its arguments, in the same order, to the
' same-named operation on MyBase.Channel and returns the service's answer as it arrives, with no
' caching, validation or retry. Most record types come in a fixed trio: a list query by dq, a
' fetch by Id that still returns an array, and a batch Update that returns an array. The remaining
' members run single operations returning an Integer, Decimal, Date, String or nothing. All
' members share the one channel held by the base class, so its state affects every call made
' through an instance.
Partial Public Class PosBeServiceClient
    Inherits System.ServiceModel.ClientBase(Of PosBeService)
    Implements PosBeService
    ''' <summary>
    ''' Forwards dq untouched, so which records come back, in what order and how many depend only on
    ''' how the service reads dq; this method neither filters nor sorts.
    ''' </summary>
    Public Function GetV_UserStartingCashs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserStartingCash() Implements PosBeService.GetV_UserStartingCashs
        ' Reading MyBase.Channel makes ClientBase create its channel on first use, and the first
        ' call opens that channel implicitly, so the first request from a fresh client also
        ' carries the connection setup.
        Return MyBase.Channel.GetV_UserStartingCashs(dq, ua)
    End Function
    ''' <summary>
    ''' Implements binds this method to the contract member by signature: parameter names may
    ''' differ, but types and order must match PosBeService exactly, so a change here has to be made
    ''' there too.
    ''' </summary>
    Public Function GetV_UserStartingCashWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserStartingCash() Implements PosBeService.GetV_UserStartingCashWithDetails
        ' Even for a single Id the contract answers with an array, returned as received; callers
        ' must cope with zero, one or many elements, since nothing here checks the length or tests
        ' for Nothing.
        Return MyBase.Channel.GetV_UserStartingCashWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' All elements of dto travel in one request, so one call sends the whole batch, and a larger
    ''' array means a larger message.
    ''' </summary>
    Public Function UpdateV_UserStartingCashs(ByVal dto() As PosCommon.dtoV_UserStartingCash, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_UserStartingCash() Implements PosBeService.UpdateV_UserStartingCashs
        ' The returned array is rebuilt from the reply and is never the same objects as dto, so
        ' values the service sets during the update show up only in the result, not in the array
        ' the caller passed in.
        Return MyBase.Channel.UpdateV_UserStartingCashs(dto, ua)
    End Function
    ''' <summary>
    ''' Same query-by-dq shape as the other list members; only the element type of the returned
    ''' array differs.
    ''' </summary>
    Public Function GetRegBalBillBreakDowns(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBillBreakDown() Implements PosBeService.GetRegBalBillBreakDowns
        ' No Try block surrounds the call, so a service fault, timeout or transport error reaches
        ' the caller as whatever exception the channel throws.
        Return MyBase.Channel.GetRegBalBillBreakDowns(dq, ua)
    End Function
    ''' <summary>
    ''' The Id is sent as given; zero or a negative value is not rejected here and reaches the
    ''' service like any other number.
    ''' </summary>
    Public Function GetRegBalBillBreakDownWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBillBreakDown() Implements PosBeService.GetRegBalBillBreakDownWithDetails
        Return MyBase.Channel.GetRegBalBillBreakDownWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Takes and returns the same element type, so a caller can send edited rows and get the
    ''' service's version of them back in one round trip.
    ''' </summary>
    Public Function UpdateRegBalBillBreakDowns(ByVal dto() As PosCommon.dtoRegBalBillBreakDown, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalBillBreakDown() Implements PosBeService.UpdateRegBalBillBreakDowns
        ' A transport or timeout failure can leave the shared channel faulted, after which every
        ' later call through this instance fails too; a caller that catches such an error has to
        ' abort this client and create a new one.
        Return MyBase.Channel.UpdateRegBalBillBreakDowns(dto, ua)
    End Function
    ''' <summary>
    ''' Each call is a new request with no cache in between, so two calls with the same dq can
    ''' return different rows if the data changed on the service side.
    ''' </summary>
    Public Function GetSyncs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSync() Implements PosBeService.GetSyncs
        Return MyBase.Channel.GetSyncs(dq, ua)
    End Function
    ''' <summary>
    ''' One Id goes out and an array comes back, the same contract shape as every WithDetails member
    ''' in this class.
    ''' </summary>
    Public Function GetSyncWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSync() Implements PosBeService.GetSyncWithDetails
        Return MyBase.Channel.GetSyncWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' An empty dto array is still sent as a request; nothing here skips the call when there is
    ''' nothing to update.
    ''' </summary>
    Public Function UpdateSyncs(ByVal dto() As PosCommon.dtoSync, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSync() Implements PosBeService.UpdateSyncs
        Return MyBase.Channel.UpdateSyncs(dto, ua)
    End Function
    ''' <summary>
    ''' Queries dtoV_AccountingReceive rows by dq and hands back the service's array without
    ''' touching it.
    ''' </summary>
    Public Function GetV_AccountingReceives(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingReceive() Implements PosBeService.GetV_AccountingReceives
        Return MyBase.Channel.GetV_AccountingReceives(dq, ua)
    End Function
    Public Function GetV_AccountingReceiveWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingReceive() Implements PosBeService.GetV_AccountingReceiveWithDetails
        Return MyBase.Channel.GetV_AccountingReceiveWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The single ua value goes along with the whole batch, so every element of one call is
    ''' submitted under the same ua.
    ''' </summary>
    Public Function UpdateV_AccountingReceives(ByVal dto() As PosCommon.dtoV_AccountingReceive, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingReceive() Implements PosBeService.UpdateV_AccountingReceives
        Return MyBase.Channel.UpdateV_AccountingReceives(dto, ua)
    End Function
    ''' <summary>
    ''' The dq object is serialized at the moment of the call; changing it afterwards affects only
    ''' later calls, not this request.
    ''' </summary>
    Public Function GetV_AccountingVendorInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingVendorInvoice() Implements PosBeService.GetV_AccountingVendorInvoices
        Return MyBase.Channel.GetV_AccountingVendorInvoices(dq, ua)
    End Function
    Public Function GetV_AccountingVendorInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingVendorInvoice() Implements PosBeService.GetV_AccountingVendorInvoiceWithDetails
        Return MyBase.Channel.GetV_AccountingVendorInvoiceWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Elements are sent in the order of the dto array; any ordering the service relies on must
    ''' come from the caller, because nothing here sorts them.
    ''' </summary>
    Public Function UpdateV_AccountingVendorInvoices(ByVal dto() As PosCommon.dtoV_AccountingVendorInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingVendorInvoice() Implements PosBeService.UpdateV_AccountingVendorInvoices
        Return MyBase.Channel.UpdateV_AccountingVendorInvoices(dto, ua)
    End Function
    Public Function GetV_AccountingTransfers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingTransfer() Implements PosBeService.GetV_AccountingTransfers
        Return MyBase.Channel.GetV_AccountingTransfers(dq, ua)
    End Function
    ''' <summary>
    ''' Returns an array for one Id like the other WithDetails members; its contents are decided
    ''' entirely by the service.
    ''' </summary>
    Public Function GetV_AccountingTransferWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingTransfer() Implements PosBeService.GetV_AccountingTransferWithDetails
        Return MyBase.Channel.GetV_AccountingTransferWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Kit rows go out as one batch, and the returned array, not dto, holds the service's version
    ''' of them after the call.
    ''' </summary>
    Public Function UpdateKits(ByVal dto() As PosCommon.dtoKit, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKit() Implements PosBeService.UpdateKits
        Return MyBase.Channel.UpdateKits(dto, ua)
    End Function
    Public Function GetInventoryReceives(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceive() Implements PosBeService.GetInventoryReceives
        Return MyBase.Channel.GetInventoryReceives(dq, ua)
    End Function
    ''' <summary>
    ''' A record that does not exist is reported however the service chooses, as an empty array,
    ''' Nothing or a fault; this method passes any of these on unchanged.
    ''' </summary>
    Public Function GetInventoryReceiveWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceive() Implements PosBeService.GetInventoryReceiveWithDetails
        Return MyBase.Channel.GetInventoryReceiveWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The call is synchronous: the calling thread waits until the reply arrives or the binding's
    ''' timeout expires.
    ''' </summary>
    Public Function UpdateInventoryReceives(ByVal dto() As PosCommon.dtoInventoryReceive, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceive() Implements PosBeService.UpdateInventoryReceives
        Return MyBase.Channel.UpdateInventoryReceives(dto, ua)
    End Function
    ''' <summary>
    ''' InventoryReceiveDtl rows come from their own operation, separate from GetInventoryReceives;
    ''' a caller that needs both makes two requests, since nothing here combines them.
    ''' </summary>
    Public Function GetInventoryReceiveDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceiveDtl() Implements PosBeService.GetInventoryReceiveDtls
        Return MyBase.Channel.GetInventoryReceiveDtls(dq, ua)
    End Function
    Public Function GetInventoryReceiveDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceiveDtl() Implements PosBeService.GetInventoryReceiveDtlWithDetails
        Return MyBase.Channel.GetInventoryReceiveDtlWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Dtl rows are updated in their own batch; nothing here ties this call to
    ''' UpdateInventoryReceives, so the order of the two calls is up to the caller.
    ''' </summary>
    Public Function UpdateInventoryReceiveDtls(ByVal dto() As PosCommon.dtoInventoryReceiveDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryReceiveDtl() Implements PosBeService.UpdateInventoryReceiveDtls
        Return MyBase.Channel.UpdateInventoryReceiveDtls(dto, ua)
    End Function
    Public Function GetInventoryIns(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryIn() Implements PosBeService.GetInventoryIns
        Return MyBase.Channel.GetInventoryIns(dq, ua)
    End Function
    ''' <summary>
    ''' Same single-Id, array-result contract as the other WithDetails members, applied to
    ''' dtoInventoryIn.
    ''' </summary>
    Public Function GetInventoryInWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryIn() Implements PosBeService.GetInventoryInWithDetails
        Return MyBase.Channel.GetInventoryInWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' The request is built from the dto contents at the moment of the call; edits made to those
    ''' objects afterwards are not sent unless the method is called again.
    ''' </summary>
    Public Function UpdateInventoryIns(ByVal dto() As PosCommon.dtoInventoryIn, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryIn() Implements PosBeService.UpdateInventoryIns
        Return MyBase.Channel.UpdateInventoryIns(dto, ua)
    End Function
    Public Function GetInventoryOuts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryOut() Implements PosBeService.GetInventoryOuts
        Return MyBase.Channel.GetInventoryOuts(dq, ua)
    End Function
    ''' <summary>
    ''' Passes the Id through without a range check and returns the service's array unchanged.
    ''' </summary>
    Public Function GetInventoryOutWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryOut() Implements PosBeService.GetInventoryOutWithDetails
        Return MyBase.Channel.GetInventoryOutWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' If the service replies with Nothing, Nothing is what the caller receives; no empty-array
    ''' substitute is made here.
    ''' </summary>
    Public Function UpdateInventoryOuts(ByVal dto() As PosCommon.dtoInventoryOut, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryOut() Implements PosBeService.UpdateInventoryOuts
        Return MyBase.Channel.UpdateInventoryOuts(dto, ua)
    End Function
    ''' <summary>
    ''' Keeps no cache between calls, so each call makes a fresh request and sees the service's
    ''' current data.
    ''' </summary>
    Public Function GetRefReceiveStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefReceiveSts() Implements PosBeService.GetRefReceiveStss
        Return MyBase.Channel.GetRefReceiveStss(dq, ua)
    End Function
    Public Function GetRefReceiveStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefReceiveSts() Implements PosBeService.GetRefReceiveStsWithDetails
        Return MyBase.Channel.GetRefReceiveStsWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Same batch pattern as the other Update members: the array goes out whole, and the service's
    ''' array comes back.
    ''' </summary>
    Public Function UpdateRefReceiveStss(ByVal dto() As PosCommon.dtoRefReceiveSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefReceiveSts() Implements PosBeService.UpdateRefReceiveStss
        Return MyBase.Channel.UpdateRefReceiveStss(dto, ua)
    End Function
    Public Function GetV_Inventorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory() Implements PosBeService.GetV_Inventorys
        Return MyBase.Channel.GetV_Inventorys(dq, ua)
    End Function
    ''' <summary>
    ''' The Id is forwarded as an Integer and the reply returned as it stands, with nothing added or
    ''' removed here.
    ''' </summary>
    Public Function GetV_InventoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory() Implements PosBeService.GetV_InventoryWithDetails
        Return MyBase.Channel.GetV_InventoryWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Sends dtoV_Inventory rows through the ordinary batch update; whether the service accepts
    ''' changes to these rows is decided there, not here.
    ''' </summary>
    Public Function UpdateV_Inventorys(ByVal dto() As PosCommon.dtoV_Inventory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Inventory() Implements PosBeService.UpdateV_Inventorys
        Return MyBase.Channel.UpdateV_Inventorys(dto, ua)
    End Function
    Public Function GetTransfers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransfer() Implements PosBeService.GetTransfers
        Return MyBase.Channel.GetTransfers(dq, ua)
    End Function
    ''' <summary>
    ''' Returns the service's dtoTransfer array for the Id; a caller expecting exactly one row must
    ''' check the length itself.
    ''' </summary>
    Public Function GetTransferWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransfer() Implements PosBeService.GetTransferWithDetails
        Return MyBase.Channel.GetTransferWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Sends dtoTransfer rows through the ordinary update operation; UpdateTransfersForce takes the
    ''' same array type.
    ''' </summary>
    Public Function UpdateTransfers(ByVal dto() As PosCommon.dtoTransfer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransfer() Implements PosBeService.UpdateTransfers
        Return MyBase.Channel.UpdateTransfers(dto, ua)
    End Function
    ''' <summary>
    ''' Same parameter and return types as UpdateTransfers but a separate service operation; only
    ''' the method the caller picks decides which one runs, so the two can be swapped by mistake
    ''' without any compile error.
    ''' </summary>
    Public Function UpdateTransfersForce(ByVal dto() As PosCommon.dtoTransfer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransfer() Implements PosBeService.UpdateTransfersForce
        Return MyBase.Channel.UpdateTransfersForce(dto, ua)
    End Function
    Public Function GetTransferDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransferDtl() Implements PosBeService.GetTransferDtls
        Return MyBase.Channel.GetTransferDtls(dq, ua)
    End Function
    ''' <summary>
    ''' Like every WithDetails member, the result is an array even though one Id is asked for.
    ''' </summary>
    Public Function GetTransferDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransferDtl() Implements PosBeService.GetTransferDtlWithDetails
        Return MyBase.Channel.GetTransferDtlWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Transfer Dtl rows are updated in their own call, apart from both UpdateTransfers and
    ''' UpdateTransfersForce.
    ''' </summary>
    Public Function UpdateTransferDtls(ByVal dto() As PosCommon.dtoTransferDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTransferDtl() Implements PosBeService.UpdateTransferDtls
        Return MyBase.Channel.UpdateTransferDtls(dto, ua)
    End Function
    Public Function GetRefTransferStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTransferSts() Implements PosBeService.GetRefTransferStss
        Return MyBase.Channel.GetRefTransferStss(dq, ua)
    End Function
    Public Function GetRefTransferStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTransferSts() Implements PosBeService.GetRefTransferStsWithDetails
        Return MyBase.Channel.GetRefTransferStsWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Forwards the batch and returns the service's copy; dto itself is not modified by the call.
    ''' </summary>
    Public Function UpdateRefTransferStss(ByVal dto() As PosCommon.dtoRefTransferSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefTransferSts() Implements PosBeService.UpdateRefTransferStss
        Return MyBase.Channel.UpdateRefTransferStss(dto, ua)
    End Function
    Public Function GetInventoryAdjusts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjust() Implements PosBeService.GetInventoryAdjusts
        Return MyBase.Channel.GetInventoryAdjusts(dq, ua)
    End Function
    ''' <summary>
    ''' Single-Id fetch returning an array, passed back exactly as the service sent it.
    ''' </summary>
    Public Function GetInventoryAdjustWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjust() Implements PosBeService.GetInventoryAdjustWithDetails
        Return MyBase.Channel.GetInventoryAdjustWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Adjust headers are updated in their own batch, separate from UpdateInventoryAdjustDtls;
    ''' nothing here orders the two calls.
    ''' </summary>
    Public Function UpdateInventoryAdjusts(ByVal dto() As PosCommon.dtoInventoryAdjust, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjust() Implements PosBeService.UpdateInventoryAdjusts
        Return MyBase.Channel.UpdateInventoryAdjusts(dto, ua)
    End Function
    Public Function GetInventoryAdjustDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjustDtl() Implements PosBeService.GetInventoryAdjustDtls
        Return MyBase.Channel.GetInventoryAdjustDtls(dq, ua)
    End Function
    Public Function GetInventoryAdjustDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjustDtl() Implements PosBeService.GetInventoryAdjustDtlWithDetails
        Return MyBase.Channel.GetInventoryAdjustDtlWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Adjust Dtl rows go in one batch; failures surface as exceptions from the channel, not as a
    ''' return value.
    ''' </summary>
    Public Function UpdateInventoryAdjustDtls(ByVal dto() As PosCommon.dtoInventoryAdjustDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryAdjustDtl() Implements PosBeService.UpdateInventoryAdjustDtls
        Return MyBase.Channel.UpdateInventoryAdjustDtls(dto, ua)
    End Function
    Public Function GetInventoryCounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCount() Implements PosBeService.GetInventoryCounts
        Return MyBase.Channel.GetInventoryCounts(dq, ua)
    End Function
    Public Function GetInventoryCountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCount() Implements PosBeService.GetInventoryCountWithDetails
        Return MyBase.Channel.GetInventoryCountWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Ordinary batch update for count rows; UpdateInventoryCountsForce takes the same array type.
    ''' </summary>
    Public Function UpdateInventoryCounts(ByVal dto() As PosCommon.dtoInventoryCount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCount() Implements PosBeService.UpdateInventoryCounts
        Return MyBase.Channel.UpdateInventoryCounts(dto, ua)
    End Function
    ''' <summary>
    ''' Shares its signature with UpdateInventoryCounts but reaches a separate operation; since the
    ''' types match, choosing the wrong one still compiles.
    ''' </summary>
    Public Function UpdateInventoryCountsForce(ByVal dto() As PosCommon.dtoInventoryCount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCount() Implements PosBeService.UpdateInventoryCountsForce
        Return MyBase.Channel.UpdateInventoryCountsForce(dto, ua)
    End Function
    Public Function GetInventoryCountDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCountDtl() Implements PosBeService.GetInventoryCountDtls
        Return MyBase.Channel.GetInventoryCountDtls(dq, ua)
    End Function
    ''' <summary>
    ''' Returns the service's dtoInventoryCountDtl array for the Id without checking it.
    ''' </summary>
    Public Function GetInventoryCountDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCountDtl() Implements PosBeService.GetInventoryCountDtlWithDetails
        Return MyBase.Channel.GetInventoryCountDtlWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Sends the count Dtl rows as one batch and returns the service's array.
    ''' </summary>
    Public Function UpdateInventoryCountDtls(ByVal dto() As PosCommon.dtoInventoryCountDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryCountDtl() Implements PosBeService.UpdateInventoryCountDtls
        Return MyBase.Channel.UpdateInventoryCountDtls(dto, ua)
    End Function
    Public Function GetRefAdjustStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjustSts() Implements PosBeService.GetRefAdjustStss
        Return MyBase.Channel.GetRefAdjustStss(dq, ua)
    End Function
    ''' <summary>
    ''' One Id in, an array out, as with every other WithDetails member.
    ''' </summary>
    Public Function GetRefAdjustStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjustSts() Implements PosBeService.GetRefAdjustStsWithDetails
        Return MyBase.Channel.GetRefAdjustStsWithDetails(Id, ua)
    End Function
    Public Function UpdateRefAdjustStss(ByVal dto() As PosCommon.dtoRefAdjustSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjustSts() Implements PosBeService.UpdateRefAdjustStss
        Return MyBase.Channel.UpdateRefAdjustStss(dto, ua)
    End Function
    ''' <summary>
    ''' The dq is passed as is; any paging or filtering it describes is applied by the service.
    ''' </summary>
    Public Function GetRefCountStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCountSts() Implements PosBeService.GetRefCountStss
        Return MyBase.Channel.GetRefCountStss(dq, ua)
    End Function
    Public Function GetRefCountStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCountSts() Implements PosBeService.GetRefCountStsWithDetails
        Return MyBase.Channel.GetRefCountStsWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Batch update for dtoRefCountSts rows; the reply array is the only place the service's
    ''' changes appear.
    ''' </summary>
    Public Function UpdateRefCountStss(ByVal dto() As PosCommon.dtoRefCountSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCountSts() Implements PosBeService.UpdateRefCountStss
        Return MyBase.Channel.UpdateRefCountStss(dto, ua)
    End Function
    Public Function GetRefAdjusts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjust() Implements PosBeService.GetRefAdjusts
        Return MyBase.Channel.GetRefAdjusts(dq, ua)
    End Function
    ''' <summary>
    ''' Forwards the Id and returns the array as received.
    ''' </summary>
    Public Function GetRefAdjustWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjust() Implements PosBeService.GetRefAdjustWithDetails
        Return MyBase.Channel.GetRefAdjustWithDetails(Id, ua)
    End Function
    Public Function UpdateRefAdjusts(ByVal dto() As PosCommon.dtoRefAdjust, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefAdjust() Implements PosBeService.UpdateRefAdjusts
        Return MyBase.Channel.UpdateRefAdjusts(dto, ua)
    End Function
    ''' <summary>
    ''' Queries dtoInventoryLocation rows by dq with no local filtering.
    ''' </summary>
    Public Function GetInventoryLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryLocation() Implements PosBeService.GetInventoryLocations
        Return MyBase.Channel.GetInventoryLocations(dq, ua)
    End Function
    Public Function GetInventoryLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryLocation() Implements PosBeService.GetInventoryLocationWithDetails
        Return MyBase.Channel.GetInventoryLocationWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Location rows go out as one batch; a fault from the service reaches the caller unchanged.
    ''' </summary>
    Public Function UpdateInventoryLocations(ByVal dto() As PosCommon.dtoInventoryLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInventoryLocation() Implements PosBeService.UpdateInventoryLocations
        Return MyBase.Channel.UpdateInventoryLocations(dto, ua)
    End Function
    Public Function GetInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoice() Implements PosBeService.GetInvoices
        Return MyBase.Channel.GetInvoices(dq, ua)
    End Function
    ''' <summary>
    ''' The array returned for one Id may hold any number of elements; nothing here narrows it to
    ''' one.
    ''' </summary>
    Public Function GetInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoice() Implements PosBeService.GetInvoiceWithDetails
        Return MyBase.Channel.GetInvoiceWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Sends invoices as a batch, and the returned array reflects the service's state after the
    ''' call.
    ''' </summary>
    Public Function UpdateInvoices(ByVal dto() As PosCommon.dtoInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoice() Implements PosBeService.UpdateInvoices
        Return MyBase.Channel.UpdateInvoices(dto, ua)
    End Function
    Public Function GetInvoiceDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceDtl() Implements PosBeService.GetInvoiceDtls
        Return MyBase.Channel.GetInvoiceDtls(dq, ua)
    End Function
    Public Function GetInvoiceDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceDtl() Implements PosBeService.GetInvoiceDtlWithDetails
        Return MyBase.Channel.GetInvoiceDtlWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Invoice Dtl rows are updated separately from UpdateInvoices; nothing here links the two
    ''' calls.
    ''' </summary>
    Public Function UpdateInvoiceDtls(ByVal dto() As PosCommon.dtoInvoiceDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoiceDtl() Implements PosBeService.UpdateInvoiceDtls
        Return MyBase.Channel.UpdateInvoiceDtls(dto, ua)
    End Function
    Public Function GetMfgOrders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrder() Implements PosBeService.GetMfgOrders
        Return MyBase.Channel.GetMfgOrders(dq, ua)
    End Function
    ''' <summary>
    ''' Forwards the Id and returns the dtoMfgOrder array the service sends.
    ''' </summary>
    Public Function GetMfgOrderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrder() Implements PosBeService.GetMfgOrderWithDetails
        Return MyBase.Channel.GetMfgOrderWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Batch update for manufacturing orders, following the same array-in, array-out contract.
    ''' </summary>
    Public Function UpdateMfgOrders(ByVal dto() As PosCommon.dtoMfgOrder, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrder() Implements PosBeService.UpdateMfgOrders
        Return MyBase.Channel.UpdateMfgOrders(dto, ua)
    End Function
    Public Function GetMfgOrderDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrderDtl() Implements PosBeService.GetMfgOrderDtls
        Return MyBase.Channel.GetMfgOrderDtls(dq, ua)
    End Function
    Public Function GetMfgOrderDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrderDtl() Implements PosBeService.GetMfgOrderDtlWithDetails
        Return MyBase.Channel.GetMfgOrderDtlWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Mfg order Dtl rows go in their own batch, independent of UpdateMfgOrders.
    ''' </summary>
    Public Function UpdateMfgOrderDtls(ByVal dto() As PosCommon.dtoMfgOrderDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMfgOrderDtl() Implements PosBeService.UpdateMfgOrderDtls
        Return MyBase.Channel.UpdateMfgOrderDtls(dto, ua)
    End Function
    Public Function GetRefInvoiceStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefInvoiceSts() Implements PosBeService.GetRefInvoiceStss
        Return MyBase.Channel.GetRefInvoiceStss(dq, ua)
    End Function
    Public Function GetRefInvoiceStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefInvoiceSts() Implements PosBeService.GetRefInvoiceStsWithDetails
        Return MyBase.Channel.GetRefInvoiceStsWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Returns the service's version of the dtoRefInvoiceSts rows, not the array passed in.
    ''' </summary>
    Public Function UpdateRefInvoiceStss(ByVal dto() As PosCommon.dtoRefInvoiceSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefInvoiceSts() Implements PosBeService.UpdateRefInvoiceStss
        Return MyBase.Channel.UpdateRefInvoiceStss(dto, ua)
    End Function
    Public Function GetRefMfgOrderStss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgOrderSts() Implements PosBeService.GetRefMfgOrderStss
        Return MyBase.Channel.GetRefMfgOrderStss(dq, ua)
    End Function
    Public Function GetRefMfgOrderStsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgOrderSts() Implements PosBeService.GetRefMfgOrderStsWithDetails
        Return MyBase.Channel.GetRefMfgOrderStsWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Same batch contract as the other Update members.
    ''' </summary>
    Public Function UpdateRefMfgOrderStss(ByVal dto() As PosCommon.dtoRefMfgOrderSts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMfgOrderSts() Implements PosBeService.UpdateRefMfgOrderStss
        Return MyBase.Channel.UpdateRefMfgOrderStss(dto, ua)
    End Function
    ''' <summary>
    ''' Queries dtoItemCost rows by dq; the returned values are whatever the service computes or
    ''' stores.
    ''' </summary>
    Public Function GetItemCosts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemCost() Implements PosBeService.GetItemCosts
        Return MyBase.Channel.GetItemCosts(dq, ua)
    End Function
    Public Function GetItemCostWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemCost() Implements PosBeService.GetItemCostWithDetails
        Return MyBase.Channel.GetItemCostWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Sends cost rows as one batch and returns the service's array.
    ''' </summary>
    Public Function UpdateItemCosts(ByVal dto() As PosCommon.dtoItemCost, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemCost() Implements PosBeService.UpdateItemCosts
        Return MyBase.Channel.UpdateItemCosts(dto, ua)
    End Function
    Public Function GetMinMaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMinMax() Implements PosBeService.GetMinMaxs
        Return MyBase.Channel.GetMinMaxs(dq, ua)
    End Function
    Public Function GetMinMaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMinMax() Implements PosBeService.GetMinMaxWithDetails
        Return MyBase.Channel.GetMinMaxWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Batch update for dtoMinMax rows with the same array-in, array-out contract.
    ''' </summary>
    Public Function UpdateMinMaxs(ByVal dto() As PosCommon.dtoMinMax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMinMax() Implements PosBeService.UpdateMinMaxs
        Return MyBase.Channel.UpdateMinMaxs(dto, ua)
    End Function
    Public Function GetVendorInvoices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoice() Implements PosBeService.GetVendorInvoices
        Return MyBase.Channel.GetVendorInvoices(dq, ua)
    End Function
    Public Function GetVendorInvoiceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoice() Implements PosBeService.GetVendorInvoiceWithDetails
        Return MyBase.Channel.GetVendorInvoiceWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Vendor invoice headers go in one batch, separate from their Dtl rows.
    ''' </summary>
    Public Function UpdateVendorInvoices(ByVal dto() As PosCommon.dtoVendorInvoice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoice() Implements PosBeService.UpdateVendorInvoices
        Return MyBase.Channel.UpdateVendorInvoices(dto, ua)
    End Function
    Public Function GetVendorInvoiceDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoiceDtl() Implements PosBeService.GetVendorInvoiceDtls
        Return MyBase.Channel.GetVendorInvoiceDtls(dq, ua)
    End Function
    Public Function GetVendorInvoiceDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoiceDtl() Implements PosBeService.GetVendorInvoiceDtlWithDetails
        Return MyBase.Channel.GetVendorInvoiceDtlWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Dtl rows for vendor invoices are sent in their own call; ordering relative to
    ''' UpdateVendorInvoices is up to the caller.
    ''' </summary>
    Public Function UpdateVendorInvoiceDtls(ByVal dto() As PosCommon.dtoVendorInvoiceDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoiceDtl() Implements PosBeService.UpdateVendorInvoiceDtls
        Return MyBase.Channel.UpdateVendorInvoiceDtls(dto, ua)
    End Function
    ''' <summary>
    ''' Queries dtoVendorInvoiceExpense rows by dq and returns the array untouched.
    ''' </summary>
    Public Function GetVendorInvoiceExpenses(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorInvoiceExpense() Implements PosBeService.GetVendorInvoiceExpenses
        Return MyBase.Channel.GetVendorInvoiceExpenses(dq, ua)
    End Function
    ''' <summary>
    ''' Receive_ID and QBO are forwarded in that order, and the Integer result comes from the
    ''' service with no interpretation here.
    ''' </summary>
    Public Function ReOpenReceive(ByVal Receive_ID As Integer, ByVal QBO As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.ReOpenReceive
        Return MyBase.Channel.ReOpenReceive(Receive_ID, QBO, ua)
    End Function
    ''' <summary>
    ''' The store id and the Date go with the summary id in one call; the Integer returned is the
    ''' service's, returned unchanged.
    ''' </summary>
    Public Function CompleteRegBalSummary(ByVal Reg_Bal_Summary_ID As Integer, ByVal Store_ID As Integer, ByVal Reg_Bal_DT As Date, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CompleteRegBalSummary
        Return MyBase.Channel.CompleteRegBalSummary(Reg_Bal_Summary_ID, Store_ID, Reg_Bal_DT, ua)
    End Function
    ''' <summary>
    ''' Eight of the nine parameters are positional Integers and Strings sitting next to each other,
    ''' so swapping two ids, such as passing Dept_ID where Mfg_ID belongs, compiles and reaches the
    ''' service unchanged.
    ''' </summary>
    Public Function AutoPurchaseOrder(ByVal Vendor_ID As Integer, ByVal Warehouse_ID As Integer, ByVal Mfg_ID As Integer, ByVal Dept_ID As Integer, ByVal Category_ID As Integer, ByVal SubCategory_ID As Integer, ByVal PO_ID As Integer, ByVal ReOrderOnOrder_YN As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.AutoPurchaseOrder
        Return MyBase.Channel.AutoPurchaseOrder(Vendor_ID, Warehouse_ID, Mfg_ID, Dept_ID, Category_ID, SubCategory_ID, PO_ID, ReOrderOnOrder_YN, ua)
    End Function
    ''' <summary>
    ''' Unlike most members, ua is the third argument and custGroupID comes after it, so callers
    ''' must follow this order rather than assume ua is last.
    ''' </summary>
    Public Function AutoRemovePromoPrices(ByVal PriceID As Integer, ByVal endDate As Date, ByVal ua As PosCommon.UserAuth, ByVal custGroupID As Integer) As Integer Implements PosBeService.AutoRemovePromoPrices
        Return MyBase.Channel.AutoRemovePromoPrices(PriceID, endDate, ua, custGroupID)
    End Function
    Public Function ResetPromoPrices(ByVal Promo_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.ResetPromoPrices
        Return MyBase.Channel.ResetPromoPrices(Promo_ID, ua)
    End Function
    ''' <summary>
    ''' Each call asks the service for a number; nothing is cached locally, so two calls make two
    ''' requests.
    ''' </summary>
    Public Function GetNextPONum(ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetNextPONum
        Return MyBase.Channel.GetNextPONum(ua)
    End Function
    Public Function GetNextInvoiceNum(ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetNextInvoiceNum
        Return MyBase.Channel.GetNextInvoiceNum(ua)
    End Function
    Public Function GetNextItemNum(ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetNextItemNum
        Return MyBase.Channel.GetNextItemNum(ua)
    End Function
    ''' <summary>
    ''' Returns a Decimal computed by the service for the ItemID; no rounding or default is applied
    ''' here.
    ''' </summary>
    Public Function GetLastCostOrCatCost(ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Decimal Implements PosBeService.GetLastCostOrCatCost
        Return MyBase.Channel.GetLastCostOrCatCost(ItemID, ua)
    End Function
    ''' <summary>
    ''' The PriceDate is sent with the item and store ids; which price applies on that date is
    ''' decided by the service.
    ''' </summary>
    Public Function GetStorePrice(ByVal ItemID As Integer, ByVal Store_ID As Integer, ByVal PriceDate As Date, ByVal ua As PosCommon.UserAuth) As Decimal Implements PosBeService.GetStorePrice
        Return MyBase.Channel.GetStorePrice(ItemID, Store_ID, PriceDate, ua)
    End Function
    ''' <summary>
    ''' Receive_YN and Sale_YN are adjacent Strings, so passing them in the wrong order compiles; no
    ''' check of their values is made here.
    ''' </summary>
    Public Function GetLocationFromWarehouse(ByVal Warehouse_ID As Integer, ByVal ItemID As Integer, ByVal Receive_YN As String, ByVal Sale_YN As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetLocationFromWarehouse
        Return MyBase.Channel.GetLocationFromWarehouse(Warehouse_ID, ItemID, Receive_YN, Sale_YN, ua)
    End Function
    Public Function UpdatePOVendorCosts(ByVal PO_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdatePOVendorCosts
        Return MyBase.Channel.UpdatePOVendorCosts(PO_ID, ua)
    End Function
    Public Function UpdateReceiveVendorCosts(ByVal Inventory_Receive_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateReceiveVendorCosts
        Return MyBase.Channel.UpdateReceiveVendorCosts(Inventory_Receive_ID, ua)
    End Function
    ''' <summary>
    ''' Sends only the sync name with ua; the Integer result is passed back unchanged.
    ''' </summary>
    Public Function UpdateSyncTime(ByVal SyncName As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateSyncTime
        Return MyBase.Channel.UpdateSyncTime(SyncName, ua)
    End Function
    ''' <summary>
    ''' ua is third here, followed by headquartersMode and requestType, two adjacent Strings whose
    ''' order the compiler cannot check.
    ''' </summary>
    Public Function UpdateSyncTimeAndRequestID(ByVal SyncName As String, ByVal Request_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal headquartersMode As String, ByVal requestType As String) As Integer Implements PosBeService.UpdateSyncTimeAndRequestID
        Return MyBase.Channel.UpdateSyncTimeAndRequestID(SyncName, Request_ID, ua, headquartersMode, requestType)
    End Function
    ''' <summary>
    ''' The Date dt comes after ua; callers must keep this order, which differs from members that
    ''' end with ua.
    ''' </summary>
    Public Function UpdateSyncTimeAndRequestIDAndSyncDate(ByVal SyncName As String, ByVal Request_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal dt As Date) As Integer Implements PosBeService.UpdateSyncTimeAndRequestIDAndSyncDate
        Return MyBase.Channel.UpdateSyncTimeAndRequestIDAndSyncDate(SyncName, Request_ID, ua, dt)
    End Function
    Public Function UpdateCustomerSyncTime(ByVal CustID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateCustomerSyncTime
        Return MyBase.Channel.UpdateCustomerSyncTime(CustID, ua)
    End Function
    Public Function UpdateVendorSyncTime(ByVal VendorID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateVendorSyncTime
        Return MyBase.Channel.UpdateVendorSyncTime(VendorID, ua)
    End Function
    ''' <summary>
    ''' Sends SyncDate as given; the Integer result comes straight from the service.
    ''' </summary>
    Public Function CreateAccountingBatches(ByVal SyncDate As Date, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.CreateAccountingBatches
        Return MyBase.Channel.CreateAccountingBatches(SyncDate, ua)
    End Function
    Public Function UpdateResetScaleItems(ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.UpdateResetScaleItems
        Return MyBase.Channel.UpdateResetScaleItems(ua)
    End Function
    ''' <summary>
    ''' ua sits between Vendor_ID and vendorCatalogHeaderId, and both ids are Integers, so mixing
    ''' them up is not caught at compile time.
    ''' </summary>
    Public Function UpdateResetVendorCatalog(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal vendorCatalogHeaderId As Integer) As Integer Implements PosBeService.UpdateResetVendorCatalog
        Return MyBase.Channel.UpdateResetVendorCatalog(Vendor_ID, ua, vendorCatalogHeaderId)
    End Function
    ''' <summary>
    ''' Source and destination ids share one type, so passing them reversed compiles and sends the
    ''' ids in the opposite roles.
    ''' </summary>
    Public Function MergeVendor(ByVal Source_Vendor_ID As Integer, ByVal Dest_Vendor_ID As Integer, ByVal Vendor_YN As String, ByVal Mfg_YN As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.MergeVendor
        Return MyBase.Channel.MergeVendor(Source_Vendor_ID, Dest_Vendor_ID, Vendor_YN, Mfg_YN, ua)
    End Function
    ''' <summary>
    ''' Source_Invoice_ID comes first and Dest_Invoice_ID second; swapping them compiles without
    ''' warning.
    ''' </summary>
    Public Function MergeInvoice(ByVal Source_Invoice_ID As Integer, ByVal Dest_Invoice_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.MergeInvoice
        Return MyBase.Channel.MergeInvoice(Source_Invoice_ID, Dest_Invoice_ID, ua)
    End Function
    Public Function VoidPayment(ByVal Pymt_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.VoidPayment
        Return MyBase.Channel.VoidPayment(Pymt_ID, ua)
    End Function
    ''' <summary>
    ''' A Sub with no result: the caller learns of success only by the absence of an exception from
    ''' the channel.
    ''' </summary>
    Public Sub UpdateScaleItem(ByVal dtocol() As PosCommon.dtoV_ScaleItemsWithAllPrices, ByVal ua As PosCommon.UserAuth) Implements PosBeService.UpdateScaleItem
        MyBase.Channel.UpdateScaleItem(dtocol, ua)
    End Sub
    Public Function GetSyncRequestID(ByVal SyncTable As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetSyncRequestID
        Return MyBase.Channel.GetSyncRequestID(SyncTable, ua)
    End Function
    Public Function GetSyncMod(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetSyncMod
        Return MyBase.Channel.GetSyncMod(Vendor_ID, ua)
    End Function
    ''' <summary>
    ''' MergeCost is sent as an Integer between Vendor_ID and ua, exactly as passed.
    ''' </summary>
    Public Function MergeVendorCatalogItems(ByVal Vendor_ID As Integer, ByVal MergeCost As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.MergeVendorCatalogItems
        Return MyBase.Channel.MergeVendorCatalogItems(Vendor_ID, MergeCost, ua)
    End Function
    Public Function MergeVendorCatalogItemsByPLU(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.MergeVendorCatalogItemsByPLU
        Return MyBase.Channel.MergeVendorCatalogItemsByPLU(Vendor_ID, ua)
    End Function
    Public Function MergeVendorCatalogNutrifacts(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.MergeVendorCatalogNutrifacts
        Return MyBase.Channel.MergeVendorCatalogNutrifacts(Vendor_ID, ua)
    End Function
    ''' <summary>
    ''' The Date comes from the service, so it reflects the service's clock plus the call's latency,
    ''' not the local clock.
    ''' </summary>
    Public Function GetCurrentUTCDateTime(ByVal ua As PosCommon.UserAuth) As Date Implements PosBeService.GetCurrentUTCDateTime
        Return MyBase.Channel.GetCurrentUTCDateTime(ua)
    End Function
    ''' <summary>
    ''' Eleven positional arguments, with ua tenth and storeCatalogID last; the adjacent Integer ids
    ''' and the two adjacent Booleans can be swapped without a compile error, and as a Sub it
    ''' reports failure only by exception.
    ''' </summary>
    Public Sub GetAddCatalogItems(ByVal VendorCatalogItems() As PosCommon.dtoV_VendorCatalog, ByVal Import_CD As String, ByVal Dept_ID As Integer, ByVal Category_ID As Integer, ByVal Sub_Category_ID As Integer, ByVal CreateInventory As Boolean, ByVal CreateCase As Boolean, ByVal Default_Mfg As String, ByVal Default_Vendor_YN As String, ByVal ua As PosCommon.UserAuth, ByVal storeCatalogID As Integer) Implements PosBeService.GetAddCatalogItems
        MyBase.Channel.GetAddCatalogItems(VendorCatalogItems, Import_CD, Dept_ID, Category_ID, Sub_Category_ID, CreateInventory, CreateCase, Default_Mfg, Default_Vendor_YN, ua, storeCatalogID)
    End Sub
    ''' <summary>
    ''' Returns nothing, so the caller relies on exceptions to detect failure.
    ''' </summary>
    Public Sub GetAddCatalogNutrifacts(ByVal VendorCatalogItems() As PosCommon.dtoV_VendorCatalog, ByVal VendorID As Integer, ByVal ua As PosCommon.UserAuth) Implements PosBeService.GetAddCatalogNutrifacts
        MyBase.Channel.GetAddCatalogNutrifacts(VendorCatalogItems, VendorID, ua)
    End Sub
    ''' <summary>
    ''' userName and password are forwarded with the other arguments as ordinary Strings in the
    ''' request; nothing here stores or alters them.
    ''' </summary>
    Public Function GetImportDutchValleyCategories(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal vendorCatalogHeaderID As Integer, ByVal userName As String, ByVal password As String) As String Implements PosBeService.GetImportDutchValleyCategories
        Return MyBase.Channel.GetImportDutchValleyCategories(Vendor_ID, ua, vendorCatalogHeaderID, userName, password)
    End Function
    ''' <summary>
    ''' Has the same parameter list as GetImportDutchValleyCategories, so calling the wrong one of
    ''' the two compiles; the String result is returned unchanged.
    ''' </summary>
    Public Function GetImportDutchValleyItems(ByVal Vendor_ID As Integer, ByVal ua As PosCommon.UserAuth, ByVal vendorCatalogHeaderID As Integer, ByVal userName As String, ByVal password As String) As String Implements PosBeService.GetImportDutchValleyItems
        Return MyBase.Channel.GetImportDutchValleyItems(Vendor_ID, ua, vendorCatalogHeaderID, userName, password)
    End Function
    Public Function GetV_ItemLocators(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLocator() Implements PosBeService.GetV_ItemLocators
        Return MyBase.Channel.GetV_ItemLocators(dq, ua)
    End Function
    ''' <summary>
    ''' One Id in, an array out, like the other WithDetails members.
    ''' </summary>
    Public Function GetV_ItemLocatorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLocator() Implements PosBeService.GetV_ItemLocatorWithDetails
        Return MyBase.Channel.GetV_ItemLocatorWithDetails(Id, ua)
    End Function
    ''' <summary>
    ''' Batch update for dtoV_ItemLocator rows; the service's copy comes back in the returned array.
    ''' </summary>
    Public Function UpdateV_ItemLocators(ByVal dto() As PosCommon.dtoV_ItemLocator, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLocator() Implements PosBeService.UpdateV_ItemLocators
        Return MyBase.Channel.UpdateV_ItemLocators(dto, ua)
    End Function
    ''' <summary>
    ''' Queries dtoWarehouse rows by dq and returns the service's array unchanged.
    ''' </summary>
    Public Function GetWarehouses(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouse() Implements PosBeService.GetWarehouses
        Return MyBase.Channel.GetWarehouses(dq, ua)
    End Function
    ''' <summary>
    ''' Returns the service's dtoWarehouse array for the Id; callers must check its length before
    ''' using an element.
    ''' </summary>
    Public Function GetWarehouseWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoWarehouse() Implements PosBeService.GetWarehouseWithDetails
        Return MyBase.Channel.GetWarehouseWithDetails(Id, ua)
    End Function
End Class
