
Partial Public Class PosBeServiceClient
    Inherits System.ServiceModel.ClientBase(Of PosBeService)
    Implements PosBeService
    
    ''' <summary>
    ''' Each member of this client forwards one call to the service channel and returns the
    ''' reply unchanged. Nothing is checked, defaulted or normalised on the way, so Nothing,
    ''' empty arrays and zero or negative numbers reach the service exactly as the caller gave
    ''' them. List reads like this one send the DataQuery untouched, and all filtering is done
    ''' by the service.
    ''' </summary>
    Public Function GetV_PunchDatess(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchDates() Implements PosBeService.GetV_PunchDatess
        ' The first use of MyBase.Channel opens the channel if it is not open yet. If any call
        ' leaves the channel faulted, every later call on this same instance throws until the
        ' client is aborted and replaced. A failure in one method therefore stops all the
        ' others on this instance.
        Return MyBase.Channel.GetV_PunchDatess(dq, ua)
    End Function
    
    ''' <summary>
    ''' This takes one Id but returns an array. Callers should not assume exactly one element,
    ''' and should handle both an empty array and Nothing, since the reply is passed back
    ''' without change.
    ''' </summary>
    Public Function GetV_PunchDatesWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchDates() Implements PosBeService.GetV_PunchDatesWithDetails
        ' Id is an Integer passed by value, so a key held as Long must be narrowed by the caller
        ' first. CInt(3000000000L) throws OverflowException in the caller before any message is
        ' built, while zero or negative ids are sent exactly as given.
        Return MyBase.Channel.GetV_PunchDatesWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The whole array is sent and a new array is read from the reply. Both directions go
    ''' through serialization, so any value the service sets shows up only in the returned
    ''' objects. The objects passed in are never updated, and callers must continue with the
    ''' returned array.
    ''' </summary>
    Public Function UpdateV_PunchDatess(ByVal dto() As PosCommon.dtoV_PunchDates, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PunchDates() Implements PosBeService.UpdateV_PunchDatess
        ' The channel's result is returned without comparing its length with dto. A reply with
        ' fewer or more elements than were sent, for example two back for three sent, reaches the
        ' caller with no error raised here.
        Return MyBase.Channel.UpdateV_PunchDatess(dto, ua)
    End Function
    
    ''' <summary>
    ''' This is a list read of the same shape as the others. The DataQuery and the UserAuth travel
    ''' together on every call, because this client keeps no user or query state of its own between
    ''' calls.
    ''' </summary>
    Public Function GetV_OptionValues(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OptionValue() Implements PosBeService.GetV_OptionValues
        ' The call is synchronous and holds the calling thread until a reply arrives. If the
        ' binding's send timeout runs out first, a TimeoutException comes out of this line, since
        ' nothing here catches it.
        Return MyBase.Channel.GetV_OptionValues(dq, ua)
    End Function
    
    ''' <summary>
    ''' Each call is its own round trip, and nothing is cached on this instance. Calling twice with
    ''' the same Id asks the service twice and can see different data if it changed in between.
    ''' </summary>
    Public Function GetV_OptionValueWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OptionValue() Implements PosBeService.GetV_OptionValueWithDetails
        ' A fault raised by the service reaches the caller as a FaultException, and a transport
        ' problem as a CommunicationException. Both pass straight through this line with no retry.
        Return MyBase.Channel.GetV_OptionValueWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Whether an empty dto, or one holding Nothing elements, is accepted is decided by the
    ''' service. This method hands over the array reference without looking inside it.
    ''' </summary>
    Public Function UpdateV_OptionValues(ByVal dto() As PosCommon.dtoV_OptionValue, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_OptionValue() Implements PosBeService.UpdateV_OptionValues
        ' The returned elements are new instances read from the reply. A check such as values(0)
        ' Is result(0) is False even when the service changed nothing.
        Return MyBase.Channel.UpdateV_OptionValues(dto, ua)
    End Function
    
    ''' <summary>
    ''' ua is not inspected here. An expired or empty UserAuth is noticed, if at all, only by the
    ''' service, and the caller sees that only as what the service returns or throws.
    ''' </summary>
    Public Function GetManagerSessions(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoManagerSession() Implements PosBeService.GetManagerSessions
        ' The properties set on dq before this line are the ones sent. Changing dq after the call
        ' returns does not affect the reply already received.
        Return MyBase.Channel.GetManagerSessions(dq, ua)
    End Function
    
    ''' <summary>
    ''' Whether an unknown Id yields an empty array, Nothing or an exception is settled by the
    ''' service alone, since this method adds no handling of its own.
    ''' </summary>
    Public Function GetManagerSessionWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoManagerSession() Implements PosBeService.GetManagerSessionWithDetails
        ' The reply keeps the contract's dtoManagerSession array type, with no conversion to a
        ' list or other collection on the way back.
        Return MyBase.Channel.GetManagerSessionWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' VB lets the public name differ from the Implements target. Renaming only this method still
    ''' compiles, but renaming the contract member breaks both the Implements clause and the Channel
    ''' call below.
    ''' </summary>
    Public Function UpdateManagerSessions(ByVal dto() As PosCommon.dtoManagerSession, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoManagerSession() Implements PosBeService.UpdateManagerSessions
        ' The dto reference the caller passed goes to the channel, and this method neither keeps
        ' it nor reads it after the call.
        Return MyBase.Channel.UpdateManagerSessions(dto, ua)
    End Function
    
    ''' <summary>
    ''' All row selection lives in dq. Two callers that want different user contact rows build two
    ''' DataQuery objects rather than changing anything on this client.
    ''' </summary>
    Public Function GetV_User_Contacts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User_Contact() Implements PosBeService.GetV_User_Contacts
        ' Callers test for Nothing before using Length. A Nothing reply makes result.Length throw
        ' NullReferenceException, while an empty reply gives 0.
        Return MyBase.Channel.GetV_User_Contacts(dq, ua)
    End Function
    
    ''' <summary>
    ''' An empty reply makes result(0) throw IndexOutOfRangeException. Check Length first when only
    ''' the first contact row is wanted.
    ''' </summary>
    Public Function GetV_User_ContactWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User_Contact() Implements PosBeService.GetV_User_ContactWithDetails
        Return MyBase.Channel.GetV_User_ContactWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The contact update sends and returns whole dtoV_User_Contact objects. Only the fields these
    ''' objects carry can reach the service through this call.
    ''' </summary>
    Public Function UpdateV_User_Contacts(ByVal dto() As PosCommon.dtoV_User_Contact, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User_Contact() Implements PosBeService.UpdateV_User_Contacts
        ' The array comes back in a separate reply message, so it costs a second serialization
        ' pass on top of the one that sent dto.
        Return MyBase.Channel.UpdateV_User_Contacts(dto, ua)
    End Function
    
    ''' <summary>
    ''' The call on Channel must use the contract member's name exactly as written, including
    ''' its casing and spelling. Renaming it here alone will not compile, because Channel is
    ''' typed as PosBeService.
    ''' </summary>
    Public Function GetrefCustomUserDropdown13s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown13() Implements PosBeService.GetrefCustomUserDropdown13s
        ' The result is a dtorefCustomUserDropdown13 array, a type distinct from the 14, 17, 27
        ' and 28 types. It cannot be assigned to a variable typed for another number without a
        ' conversion written by the caller.
        Return MyBase.Channel.GetrefCustomUserDropdown13s(dq, ua)
    End Function
    
    ''' <summary>
    ''' The Id form of the dropdown 13 read has the same call shape as every other WithDetails
    ''' member, with one Integer and the UserAuth.
    ''' </summary>
    Public Function GetrefCustomUserDropdown13WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown13() Implements PosBeService.GetrefCustomUserDropdown13WithDetails
        ' The service picks the rows returned for this Id. This line only forwards the Integer and
        ' hands back what arrives.
        Return MyBase.Channel.GetrefCustomUserDropdown13WithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The dropdown 13 update takes and returns the same DTO type, so a caller can feed the result
    ''' of GetrefCustomUserDropdown13s into this call after editing it.
    ''' </summary>
    Public Function UpdaterefCustomUserDropdown13s(ByVal dto() As PosCommon.dtorefCustomUserDropdown13, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown13() Implements PosBeService.UpdaterefCustomUserDropdown13s
        Return MyBase.Channel.UpdaterefCustomUserDropdown13s(dto, ua)
    End Function
    
    ''' <summary>
    ''' This list read for dropdown 14 mirrors the dropdown 13 one, differing only in the DTO type
    ''' carried.
    ''' </summary>
    Public Function GetrefCustomUserDropdown14s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown14() Implements PosBeService.GetrefCustomUserDropdown14s
        Return MyBase.Channel.GetrefCustomUserDropdown14s(dq, ua)
    End Function
    
    ''' <summary>
    ''' The dropdown 14 read by Id returns an array even for a single key, so callers index into it.
    ''' </summary>
    Public Function GetrefCustomUserDropdown14WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown14() Implements PosBeService.GetrefCustomUserDropdown14WithDetails
        Return MyBase.Channel.GetrefCustomUserDropdown14WithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The dropdown 14 update sends the whole array in one message, so ten edited rows cost one
    ''' round trip rather than ten.
    ''' </summary>
    Public Function UpdaterefCustomUserDropdown14s(ByVal dto() As PosCommon.dtorefCustomUserDropdown14, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown14() Implements PosBeService.UpdaterefCustomUserDropdown14s
        Return MyBase.Channel.UpdaterefCustomUserDropdown14s(dto, ua)
    End Function
    
    ''' <summary>
    ''' This list read for dropdown 17 follows the same pattern as dropdowns 13 and 14.
    ''' </summary>
    Public Function GetrefCustomUserDropdown17s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown17() Implements PosBeService.GetrefCustomUserDropdown17s
        Return MyBase.Channel.GetrefCustomUserDropdown17s(dq, ua)
    End Function
    
    ''' <summary>
    ''' The dropdown 17 read by Id passes the Integer by value, so the caller's variable is never
    ''' altered by the call.
    ''' </summary>
    Public Function GetrefCustomUserDropdown17WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown17() Implements PosBeService.GetrefCustomUserDropdown17WithDetails
        Return MyBase.Channel.GetrefCustomUserDropdown17WithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The dropdown 17 update returns the service's version of the rows, which is the copy to keep.
    ''' </summary>
    Public Function UpdaterefCustomUserDropdown17s(ByVal dto() As PosCommon.dtorefCustomUserDropdown17, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown17() Implements PosBeService.UpdaterefCustomUserDropdown17s
        Return MyBase.Channel.UpdaterefCustomUserDropdown17s(dto, ua)
    End Function
    
    ''' <summary>
    ''' This member's name starts with a capital R while the neighbouring members use a
    ''' lower-case r. Both must keep matching the contract, so leave the casing as it is unless
    ''' the contract changes too.
    ''' </summary>
    Public Function GetRefCustomUserDropdown27s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown27() Implements PosBeService.GetRefCustomUserDropdown27s
        ' The DTO type dtoRefCustomUserDropdown27 also starts with a capital R. Code copied from
        ' the lower-case dropdown members needs the type name adjusted as well as the number.
        Return MyBase.Channel.GetRefCustomUserDropdown27s(dq, ua)
    End Function
    
    ''' <summary>
    ''' The capital R carries through to the Id read. Both the Implements target and the Channel
    ''' call use GetRefCustomUserDropdown27WithDetails.
    ''' </summary>
    Public Function GetRefCustomUserDropdown27WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown27() Implements PosBeService.GetRefCustomUserDropdown27WithDetails
        Return MyBase.Channel.GetRefCustomUserDropdown27WithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The update also uses the capital R form, UpdateRefCustomUserDropdown27s, on both sides of
    ''' this method.
    ''' </summary>
    Public Function UpdateRefCustomUserDropdown27s(ByVal dto() As PosCommon.dtoRefCustomUserDropdown27, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustomUserDropdown27() Implements PosBeService.UpdateRefCustomUserDropdown27s
        Return MyBase.Channel.UpdateRefCustomUserDropdown27s(dto, ua)
    End Function
    
    ''' <summary>
    ''' Dropdown 28 goes back to the lower-case r, like 13, 14 and 17.
    ''' </summary>
    Public Function GetrefCustomUserDropdown28s(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown28() Implements PosBeService.GetrefCustomUserDropdown28s
        Return MyBase.Channel.GetrefCustomUserDropdown28s(dq, ua)
    End Function
    
    ''' <summary>
    ''' The dropdown 28 read by Id is forwarded with the Id unchanged, including 0 or negative
    ''' values.
    ''' </summary>
    Public Function GetrefCustomUserDropdown28WithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown28() Implements PosBeService.GetrefCustomUserDropdown28WithDetails
        Return MyBase.Channel.GetrefCustomUserDropdown28WithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The dropdown 28 update returns an array of the same DTO type that was sent.
    ''' </summary>
    Public Function UpdaterefCustomUserDropdown28s(ByVal dto() As PosCommon.dtorefCustomUserDropdown28, ByVal ua As PosCommon.UserAuth) As PosCommon.dtorefCustomUserDropdown28() Implements PosBeService.UpdaterefCustomUserDropdown28s
        Return MyBase.Channel.UpdaterefCustomUserDropdown28s(dto, ua)
    End Function
    
    ''' <summary>
    ''' The trailing s in GetRefPunchs is part of the contract member name and is spelled the same
    ''' on the Implements clause and the Channel call.
    ''' </summary>
    Public Function GetRefPunchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunch() Implements PosBeService.GetRefPunchs
        Return MyBase.Channel.GetRefPunchs(dq, ua)
    End Function
    
    ''' <summary>
    ''' For the punch read by Id, the service decides what an Id matches and how many rows come
    ''' back.
    ''' </summary>
    Public Function GetRefPunchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunch() Implements PosBeService.GetRefPunchWithDetails
        Return MyBase.Channel.GetRefPunchWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The punch update forwards the array reference. An array of length 0 is sent as an empty
    ''' array rather than being skipped here.
    ''' </summary>
    Public Function UpdateRefPunchs(ByVal dto() As PosCommon.dtoRefPunch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPunch() Implements PosBeService.UpdateRefPunchs
        Return MyBase.Channel.UpdateRefPunchs(dto, ua)
    End Function
    
    ''' <summary>
    ''' The custom label name list read returns dtoV_CustomLabelName objects built from the reply,
    ''' with no client-side filtering applied afterwards.
    ''' </summary>
    Public Function GetV_CustomLabelNames(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_CustomLabelName() Implements PosBeService.GetV_CustomLabelNames
        Return MyBase.Channel.GetV_CustomLabelNames(dq, ua)
    End Function
    
    ''' <summary>
    ''' The warehouse change read by Id shares the same blocking and exception behaviour as every
    ''' other forwarded call on this instance.
    ''' </summary>
    Public Function GetV_WarehouseChangeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseChange() Implements PosBeService.GetV_WarehouseChangeWithDetails
        Return MyBase.Channel.GetV_WarehouseChangeWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The warehouse change update returns the service's version of each record. Keep that array
    ''' rather than the one passed in.
    ''' </summary>
    Public Function UpdateV_WarehouseChanges(ByVal dto() As PosCommon.dtoV_WarehouseChange, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseChange() Implements PosBeService.UpdateV_WarehouseChanges
        Return MyBase.Channel.UpdateV_WarehouseChanges(dto, ua)
    End Function
    
    ''' <summary>
    ''' Each of these sales reads is a separate round trip for one warehouse and item. Reading
    ''' all five periods takes five calls, and sales recorded between those calls can make the
    ''' figures reflect slightly different moments.
    ''' </summary>
    Public Function GetThisWeekInvenSales(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetThisWeekInvenSales
        ' The count comes back as an Integer chosen by the service, and nothing here adds periods
        ' together. A caller combining 4 from this week with 7 from last week does that sum itself
        ' to get 11.
        Return MyBase.Channel.GetThisWeekInvenSales(WarehouseID, ItemID, ua)
    End Function
    
    ''' <summary>
    ''' The argument order WarehouseID then ItemID matches the other period reads. Both are Integer,
    ''' so swapping them still compiles and asks about the wrong pair.
    ''' </summary>
    Public Function GetLastWeekInvenSales(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetLastWeekInvenSales
        ' The UserAuth is sent with this read just as with the others, so every period read is
        ' authorised separately.
        Return MyBase.Channel.GetLastWeekInvenSales(WarehouseID, ItemID, ua)
    End Function
    
    ''' <summary>
    ''' Integer results cannot carry fractions. A service figure such as 2.5 units would have to be
    ''' represented in whole numbers before it could travel through this contract.
    ''' </summary>
    Public Function GetTwoWeeksAgoWeekInvenSales(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetTwoWeeksAgoWeekInvenSales
        ' The value is returned straight to the caller, and a negative count is passed back as it
        ' is.
        Return MyBase.Channel.GetTwoWeeksAgoWeekInvenSales(WarehouseID, ItemID, ua)
    End Function
    
    ''' <summary>
    ''' The last-month read takes the same three arguments as the weekly reads, so one WarehouseID
    ''' and ItemID pair can be reused across all five calls.
    ''' </summary>
    Public Function GetLastMonthInvenSales(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetLastMonthInvenSales
        Return MyBase.Channel.GetLastMonthInvenSales(WarehouseID, ItemID, ua)
    End Function
    
    ''' <summary>
    ''' This is the last of the period reads and has the same signature and forwarding as the other
    ''' four.
    ''' </summary>
    Public Function GetLastYearMonthInvenSales(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.GetLastYearMonthInvenSales
        Return MyBase.Channel.GetLastYearMonthInvenSales(WarehouseID, ItemID, ua)
    End Function
    
    ''' <summary>
    ''' DaysToShip and DaysToNextorder are not range-checked here, so zero or negative day
    ''' counts go straight to the service. The result is Decimal, unlike the Integer sales
    ''' counts, so it can carry a fraction. Round it explicitly if a whole-unit quantity is
    ''' needed.
    ''' </summary>
    Public Function GetSuggestedOrderQty(ByVal WarehouseID As Integer, ByVal ItemID As Integer, ByVal DaysToShip As Integer, ByVal DaysToNextorder As Integer, ByVal ua As PosCommon.UserAuth) As Decimal Implements PosBeService.GetSuggestedOrderQty
        ' Math.Round on a Decimal uses banker's rounding by default, so a reply of 12.5 becomes 12
        ' and 13.5 becomes 14. Pass MidpointRounding.AwayFromZero to get 13 and 14, or use
        ' Math.Ceiling to round 12.1 up to 13.
        Return MyBase.Channel.GetSuggestedOrderQty(WarehouseID, ItemID, DaysToShip, DaysToNextorder, ua)
    End Function
    
    ''' <summary>
    ''' This returns no value. The caller cannot see which locations were set without reading
    ''' the invoice's records again afterwards.
    ''' </summary>
    Public Sub InvoiceAutoSetLocations(ByVal InvoiceId As Integer, ByVal ua As PosCommon.UserAuth) Implements PosBeService.InvoiceAutoSetLocations
        ' As a Sub, its only signal is whether an exception is thrown. Returning normally means
        ' the call completed, and the service decides what was changed.
        MyBase.Channel.InvoiceAutoSetLocations(InvoiceId, ua)
    End Sub
    
    ''' <summary>
    ''' The inventory location amount list read returns every row the DataQuery selects in one
    ''' reply.
    ''' </summary>
    Public Function GetV_InventoryLocationAmounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmount() Implements PosBeService.GetV_InventoryLocationAmounts
        Return MyBase.Channel.GetV_InventoryLocationAmounts(dq, ua)
    End Function
    
    ''' <summary>
    ''' The location amount read by Id is forwarded unchanged, and an Id of 0 is sent as 0.
    ''' </summary>
    Public Function GetV_InventoryLocationAmountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmount() Implements PosBeService.GetV_InventoryLocationAmountWithDetails
        Return MyBase.Channel.GetV_InventoryLocationAmountWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The location amount update returns the service's copies, which replace the ones sent.
    ''' </summary>
    Public Function UpdateV_InventoryLocationAmounts(ByVal dto() As PosCommon.dtoV_InventoryLocationAmount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryLocationAmount() Implements PosBeService.UpdateV_InventoryLocationAmounts
        Return MyBase.Channel.UpdateV_InventoryLocationAmounts(dto, ua)
    End Function
    
    ''' <summary>
    ''' Eight positional arguments are passed, and VendorID, MfgID, CategoryID, LocationID and
    ''' WarehouseID are all Integer. A misordered argument still compiles and sends the wrong
    ''' ids. Qty and TotalCost are passed as they are, with no check that they are positive or
    ''' consistent with each other.
    ''' </summary>
    Public Function ReceiveUnprocessedInventory(ByVal VendorID As Integer, ByVal Qty As Decimal, ByVal TotalCost As Decimal, ByVal MfgID As Integer, ByVal CategoryID As Integer, ByVal LocationID As Integer, ByVal WarehouseID As Integer, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.ReceiveUnprocessedInventory
        ' The Integer result comes from the service unchanged, and its meaning is set there.
        ' Decimal holds base-ten values such as 0.1 exactly in .NET, so Qty and TotalCost carry no
        ' binary rounding on the client side.
        Return MyBase.Channel.ReceiveUnprocessedInventory(VendorID, Qty, TotalCost, MfgID, CategoryID, LocationID, WarehouseID, ua)
    End Function
    
    ''' <summary>
    ''' LocationId and LotId are both Integer, so the same swap risk applies.
    ''' NoOfUnprocessedBoxes is Decimal, so a fractional box count passes through unchecked.
    ''' SessionId is sent as given, including Nothing or an empty string.
    ''' </summary>
    Public Function TransferUnprocessedToProcessedInventory(ByVal LocationId As Integer, ByVal LotId As Integer, ByVal NoOfUnprocessedBoxes As Decimal, ByVal SessionId As String, ByVal ua As PosCommon.UserAuth) As Integer Implements PosBeService.TransferUnprocessedToProcessedInventory
        ' The Integer result is passed back without interpretation. The first four arguments are
        ' forwarded in the order received, so the caller's positional order is what the service
        ' sees.
        Return MyBase.Channel.TransferUnprocessedToProcessedInventory(LocationId, LotId, NoOfUnprocessedBoxes, SessionId, ua)
    End Function
    
    ''' <summary>
    ''' The warehouse location list read follows the standard DataQuery and UserAuth shape.
    ''' </summary>
    Public Function GetV_WarehouseLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseLocation() Implements PosBeService.GetV_WarehouseLocations
        Return MyBase.Channel.GetV_WarehouseLocations(dq, ua)
    End Function
    
    ''' <summary>
    ''' The warehouse location read by Id returns an array, so test Length before reading element 0.
    ''' </summary>
    Public Function GetV_WarehouseLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseLocation() Implements PosBeService.GetV_WarehouseLocationWithDetails
        Return MyBase.Channel.GetV_WarehouseLocationWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The Update methods send every element of the array in one call. If the call throws, the
    ''' caller gets none of the returned objects back, even for elements the service may already
    ''' have handled.
    ''' </summary>
    Public Function UpdateV_WarehouseLocations(ByVal dto() As PosCommon.dtoV_WarehouseLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_WarehouseLocation() Implements PosBeService.UpdateV_WarehouseLocations
        Return MyBase.Channel.UpdateV_WarehouseLocations(dto, ua)
    End Function
    
    ''' <summary>
    ''' The location bin list read is forwarded with dq untouched.
    ''' </summary>
    Public Function GetV_RefLocBins(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_RefLocBin() Implements PosBeService.GetV_RefLocBins
        Return MyBase.Channel.GetV_RefLocBins(dq, ua)
    End Function
    
    ''' <summary>
    ''' The location bin read by Id lets the service decide the rows returned for this key.
    ''' </summary>
    Public Function GetV_RefLocBinWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_RefLocBin() Implements PosBeService.GetV_RefLocBinWithDetails
        Return MyBase.Channel.GetV_RefLocBinWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The location bin update sends the whole array in one message and returns the service's
    ''' version.
    ''' </summary>
    Public Function UpdateV_RefLocBins(ByVal dto() As PosCommon.dtoV_RefLocBin, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_RefLocBin() Implements PosBeService.UpdateV_RefLocBins
        Return MyBase.Channel.UpdateV_RefLocBins(dto, ua)
    End Function
    
    ''' <summary>
    ''' The warehouse location type list read follows the same forwarding pattern as the other list
    ''' reads.
    ''' </summary>
    Public Function GetRefWarehouseLocTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWarehouseLocType() Implements PosBeService.GetRefWarehouseLocTypes
        Return MyBase.Channel.GetRefWarehouseLocTypes(dq, ua)
    End Function
    
    ''' <summary>
    ''' For the location type read by Id, zero and negative ids reach the service as given.
    ''' </summary>
    Public Function GetRefWarehouseLocTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWarehouseLocType() Implements PosBeService.GetRefWarehouseLocTypeWithDetails
        Return MyBase.Channel.GetRefWarehouseLocTypeWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The location type update hands back an array whose elements are new instances from the
    ''' reply.
    ''' </summary>
    Public Function UpdateRefWarehouseLocTypes(ByVal dto() As PosCommon.dtoRefWarehouseLocType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefWarehouseLocType() Implements PosBeService.UpdateRefWarehouseLocTypes
        Return MyBase.Channel.UpdateRefWarehouseLocTypes(dto, ua)
    End Function
    
    ''' <summary>
    ''' Unlike the other Update methods, this one takes V_ItemLocator rows and returns nothing.
    ''' The caller's array is never refreshed, so read the data again if values set by the
    ''' service are needed.
    ''' </summary>
    Public Sub UpdatePurchaseTool(ByVal dto() As PosCommon.dtoV_ItemLocator, ByVal ua As PosCommon.UserAuth) Implements PosBeService.UpdatePurchaseTool
        ' As a Sub, no reply objects exist to read. Success is known only because no exception was
        ' thrown.
        MyBase.Channel.UpdatePurchaseTool(dto, ua)
    End Sub
    
    ''' <summary>
    ''' List reads return everything the DataQuery selects in one reply. If a reply is larger
    ''' than the binding's maximum received message size, the call fails with an exception
    ''' rather than returning a shorter array. Narrow the query when many rows may match.
    ''' </summary>
    Public Function GetV_InventoryItemsByLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsByLocation() Implements PosBeService.GetV_InventoryItemsByLocations
        ' The call either returns the whole selection or throws, so a caller never receives a
        ' partly filled array from this line.
        Return MyBase.Channel.GetV_InventoryItemsByLocations(dq, ua)
    End Function
    
    ''' <summary>
    ''' The items-by-location read by Id returns an array, possibly with several rows for the one
    ''' key.
    ''' </summary>
    Public Function GetV_InventoryItemsByLocationWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsByLocation() Implements PosBeService.GetV_InventoryItemsByLocationWithDetails
        Return MyBase.Channel.GetV_InventoryItemsByLocationWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The items-by-location update sends and returns whole dtoV_InventoryItemsByLocation objects.
    ''' </summary>
    Public Function UpdateV_InventoryItemsByLocations(ByVal dto() As PosCommon.dtoV_InventoryItemsByLocation, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_InventoryItemsByLocation() Implements PosBeService.UpdateV_InventoryItemsByLocations
        Return MyBase.Channel.UpdateV_InventoryItemsByLocations(dto, ua)
    End Function
    
    ''' <summary>
    ''' The customer group list read returns dtoCustGroup rows selected by dq on the service.
    ''' </summary>
    Public Function GetCustGroups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustGroup() Implements PosBeService.GetCustGroups
        Return MyBase.Channel.GetCustGroups(dq, ua)
    End Function
    
    ''' <summary>
    ''' The customer group read by Id passes the Integer by value and forwards it unchanged.
    ''' </summary>
    Public Function GetCustGroupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustGroup() Implements PosBeService.GetCustGroupWithDetails
        Return MyBase.Channel.GetCustGroupWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The customer group update's returned array is the one carrying any values the service set.
    ''' </summary>
    Public Function UpdateCustGroups(ByVal dto() As PosCommon.dtoCustGroup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustGroup() Implements PosBeService.UpdateCustGroups
        Return MyBase.Channel.UpdateCustGroups(dto, ua)
    End Function
    
    ''' <summary>
    ''' The RefCustGroup members use a separate DTO type from the CustGroup members just above, so
    ''' their arrays are not interchangeable.
    ''' </summary>
    Public Function GetRefCustGroups(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustGroup() Implements PosBeService.GetRefCustGroups
        Return MyBase.Channel.GetRefCustGroups(dq, ua)
    End Function
    
    ''' <summary>
    ''' The RefCustGroup read by Id is forwarded like the others, with no caching between calls.
    ''' </summary>
    Public Function GetRefCustGroupWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustGroup() Implements PosBeService.GetRefCustGroupWithDetails
        Return MyBase.Channel.GetRefCustGroupWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The RefCustGroup update forwards the array reference and returns the reply's array.
    ''' </summary>
    Public Function UpdateRefCustGroups(ByVal dto() As PosCommon.dtoRefCustGroup, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCustGroup() Implements PosBeService.UpdateRefCustGroups
        Return MyBase.Channel.UpdateRefCustGroups(dto, ua)
    End Function
    
    ''' <summary>
    ''' The trailing s in GetV_Warehouse_Inventorys belongs to the contract name and is spelled
    ''' identically in the Channel call.
    ''' </summary>
    Public Function GetV_Warehouse_Inventorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Warehouse_Inventory() Implements PosBeService.GetV_Warehouse_Inventorys
        Return MyBase.Channel.GetV_Warehouse_Inventorys(dq, ua)
    End Function
    
    ''' <summary>
    ''' The warehouse inventory read by Id lets the service decide what an unknown Id returns.
    ''' </summary>
    Public Function GetV_Warehouse_InventoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Warehouse_Inventory() Implements PosBeService.GetV_Warehouse_InventoryWithDetails
        Return MyBase.Channel.GetV_Warehouse_InventoryWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The warehouse inventory update returns new instances built from the reply.
    ''' </summary>
    Public Function UpdateV_Warehouse_Inventorys(ByVal dto() As PosCommon.dtoV_Warehouse_Inventory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Warehouse_Inventory() Implements PosBeService.UpdateV_Warehouse_Inventorys
        Return MyBase.Channel.UpdateV_Warehouse_Inventorys(dto, ua)
    End Function
    
    ''' <summary>
    ''' As with the invoice version, no value comes back. The outcome can only be seen by
    ''' reading the transfer's records again.
    ''' </summary>
    Public Sub TransferAutoSetLocations(ByVal TransferId As Integer, ByVal ua As PosCommon.UserAuth) Implements PosBeService.TransferAutoSetLocations
        ' Its only outcome signal is normal return or an exception, since the Sub has no result.
        MyBase.Channel.TransferAutoSetLocations(TransferId, ua)
    End Sub
    
    ''' <summary>
    ''' The tablet reads and updates follow the same three-call pattern as the rest of this
    ''' client, with a list read, a read by Id and an array update. The update result has to
    ''' replace the caller's copies.
    ''' </summary>
    Public Function GetTabletPurchaseOrders(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrder() Implements PosBeService.GetTabletPurchaseOrders
        ' The tablet purchase order list read returns header rows only, and detail rows come from
        ' GetTabletPurchaseOrderDtls.
        Return MyBase.Channel.GetTabletPurchaseOrders(dq, ua)
    End Function
    
    Public Function GetTabletPurchaseOrderWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrder() Implements PosBeService.GetTabletPurchaseOrderWithDetails
        ' The order header read by Id is forwarded unchanged. Zero or negative ids are not
        ' filtered here.
        Return MyBase.Channel.GetTabletPurchaseOrderWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Header and detail rows are updated through separate calls, so no single call here spans
    ''' both. If the second call fails after the first succeeds, the two sets can be left out of
    ''' step on the service side unless the caller compensates.
    ''' </summary>
    Public Function UpdateTabletPurchaseOrders(ByVal dto() As PosCommon.dtoTabletPurchaseOrder, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrder() Implements PosBeService.UpdateTabletPurchaseOrders
        ' Nothing from this reply is handed to UpdateTabletPurchaseOrderDtls. If the detail rows
        ' need values from the returned headers, the caller copies them across before the second
        ' call.
        Return MyBase.Channel.UpdateTabletPurchaseOrders(dto, ua)
    End Function
    
    ''' <summary>
    ''' The tablet order detail list read is selected entirely by dq.
    ''' </summary>
    Public Function GetTabletPurchaseOrderDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrderDtl() Implements PosBeService.GetTabletPurchaseOrderDtls
        Return MyBase.Channel.GetTabletPurchaseOrderDtls(dq, ua)
    End Function
    
    Public Function GetTabletPurchaseOrderDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrderDtl() Implements PosBeService.GetTabletPurchaseOrderDtlWithDetails
        ' The detail read by Id returns an array, so a caller expecting one detail line still
        ' indexes into it.
        Return MyBase.Channel.GetTabletPurchaseOrderDtlWithDetails(Id, ua)
    End Function
    
    Public Function UpdateTabletPurchaseOrderDtls(ByVal dto() As PosCommon.dtoTabletPurchaseOrderDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPurchaseOrderDtl() Implements PosBeService.UpdateTabletPurchaseOrderDtls
        ' The detail update is a separate round trip from the header update, and its returned
        ' array is the copy to keep.
        Return MyBase.Channel.UpdateTabletPurchaseOrderDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' The tablet price list read returns dtoTabletPrice rows as the service selects them.
    ''' </summary>
    Public Function GetTabletPrices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPrice() Implements PosBeService.GetTabletPrices
        Return MyBase.Channel.GetTabletPrices(dq, ua)
    End Function
    
    ''' <summary>
    ''' The price read by Id forwards the Integer unchanged.
    ''' </summary>
    Public Function GetTabletPriceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPrice() Implements PosBeService.GetTabletPriceWithDetails
        Return MyBase.Channel.GetTabletPriceWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Prices sent here arrive back from the service in the returned array, and nothing on this
    ''' client alters them in either direction.
    ''' </summary>
    Public Function UpdateTabletPrices(ByVal dto() As PosCommon.dtoTabletPrice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletPrice() Implements PosBeService.UpdateTabletPrices
        Return MyBase.Channel.UpdateTabletPrices(dto, ua)
    End Function
    
    ''' <summary>
    ''' The tablet UPC list read follows the standard list-read shape.
    ''' </summary>
    Public Function GetTabletUPCs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletUPC() Implements PosBeService.GetTabletUPCs
        Return MyBase.Channel.GetTabletUPCs(dq, ua)
    End Function
    
    ''' <summary>
    ''' The UPC read by Id returns an array of dtoTabletUPC.
    ''' </summary>
    Public Function GetTabletUPCWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletUPC() Implements PosBeService.GetTabletUPCWithDetails
        Return MyBase.Channel.GetTabletUPCWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The UPC update sends the array in one message and returns the reply's array.
    ''' </summary>
    Public Function UpdateTabletUPCs(ByVal dto() As PosCommon.dtoTabletUPC, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletUPC() Implements PosBeService.UpdateTabletUPCs
        Return MyBase.Channel.UpdateTabletUPCs(dto, ua)
    End Function
    
    ''' <summary>
    ''' The tablet item list read is forwarded with dq untouched.
    ''' </summary>
    Public Function GetTabletItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletItem() Implements PosBeService.GetTabletItems
        Return MyBase.Channel.GetTabletItems(dq, ua)
    End Function
    
    ''' <summary>
    ''' The tablet item read by Id is decided by the service, so an unknown Id returns whatever the
    ''' service sends.
    ''' </summary>
    Public Function GetTabletItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletItem() Implements PosBeService.GetTabletItemWithDetails
        Return MyBase.Channel.GetTabletItemWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The tablet item update returns new instances, which replace the caller's.
    ''' </summary>
    Public Function UpdateTabletItems(ByVal dto() As PosCommon.dtoTabletItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletItem() Implements PosBeService.UpdateTabletItems
        Return MyBase.Channel.UpdateTabletItems(dto, ua)
    End Function
    
    ''' <summary>
    ''' The vendor part number list read follows the standard pattern.
    ''' </summary>
    Public Function GetTabletVendorPartNos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendorPartNo() Implements PosBeService.GetTabletVendorPartNos
        Return MyBase.Channel.GetTabletVendorPartNos(dq, ua)
    End Function
    
    ''' <summary>
    ''' The vendor part number read by Id forwards the Id by value.
    ''' </summary>
    Public Function GetTabletVendorPartNoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendorPartNo() Implements PosBeService.GetTabletVendorPartNoWithDetails
        Return MyBase.Channel.GetTabletVendorPartNoWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The vendor part number update sends and returns dtoTabletVendorPartNo arrays.
    ''' </summary>
    Public Function UpdateTabletVendorPartNos(ByVal dto() As PosCommon.dtoTabletVendorPartNo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendorPartNo() Implements PosBeService.UpdateTabletVendorPartNos
        Return MyBase.Channel.UpdateTabletVendorPartNos(dto, ua)
    End Function
    
    ''' <summary>
    ''' The doubled s in GetTabletVendorss is part of the contract member name and must stay the
    ''' same on both sides of this method.
    ''' </summary>
    Public Function GetTabletVendorss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendors() Implements PosBeService.GetTabletVendorss
        Return MyBase.Channel.GetTabletVendorss(dq, ua)
    End Function
    
    ''' <summary>
    ''' The WithDetails form drops the doubled s, as in GetTabletVendorsWithDetails, matching the
    ''' contract.
    ''' </summary>
    Public Function GetTabletVendorsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendors() Implements PosBeService.GetTabletVendorsWithDetails
        Return MyBase.Channel.GetTabletVendorsWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The update keeps the doubled s, UpdateTabletVendorss, as the contract spells it.
    ''' </summary>
    Public Function UpdateTabletVendorss(ByVal dto() As PosCommon.dtoTabletVendors, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletVendors() Implements PosBeService.UpdateTabletVendorss
        Return MyBase.Channel.UpdateTabletVendorss(dto, ua)
    End Function
    
    ''' <summary>
    ''' GetTabletAddresss ends in three s characters, spelled as in the contract and in the Channel
    ''' call.
    ''' </summary>
    Public Function GetTabletAddresss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletAddress() Implements PosBeService.GetTabletAddresss
        Return MyBase.Channel.GetTabletAddresss(dq, ua)
    End Function
    
    ''' <summary>
    ''' The tablet address read by Id returns an array of dtoTabletAddress.
    ''' </summary>
    Public Function GetTabletAddressWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletAddress() Implements PosBeService.GetTabletAddressWithDetails
        Return MyBase.Channel.GetTabletAddressWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' UpdateTabletAddresss keeps the same three-s spelling as the list read.
    ''' </summary>
    Public Function UpdateTabletAddresss(ByVal dto() As PosCommon.dtoTabletAddress, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletAddress() Implements PosBeService.UpdateTabletAddresss
        Return MyBase.Channel.UpdateTabletAddresss(dto, ua)
    End Function
    
    ''' <summary>
    ''' The tablet warehouse list read follows the standard list-read shape.
    ''' </summary>
    Public Function GetTabletWarehouses(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletWarehouse() Implements PosBeService.GetTabletWarehouses
        Return MyBase.Channel.GetTabletWarehouses(dq, ua)
    End Function
    
    ''' <summary>
    ''' The tablet warehouse read by Id is forwarded unchanged.
    ''' </summary>
    Public Function GetTabletWarehouseWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletWarehouse() Implements PosBeService.GetTabletWarehouseWithDetails
        Return MyBase.Channel.GetTabletWarehouseWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The tablet warehouse update returns the service's version of each row.
    ''' </summary>
    Public Function UpdateTabletWarehouses(ByVal dto() As PosCommon.dtoTabletWarehouse, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletWarehouse() Implements PosBeService.UpdateTabletWarehouses
        Return MyBase.Channel.UpdateTabletWarehouses(dto, ua)
    End Function
    
    ''' <summary>
    ''' GetRefNutritionFactss carries a doubled s that the contract also uses.
    ''' </summary>
    Public Function GetRefNutritionFactss(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefNutritionFacts() Implements PosBeService.GetRefNutritionFactss
        Return MyBase.Channel.GetRefNutritionFactss(dq, ua)
    End Function
    
    ''' <summary>
    ''' The nutrition facts read by Id returns dtoRefNutritionFacts rows.
    ''' </summary>
    Public Function GetRefNutritionFactsWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefNutritionFacts() Implements PosBeService.GetRefNutritionFactsWithDetails
        Return MyBase.Channel.GetRefNutritionFactsWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' UpdateRefNutritionFactss keeps the doubled s and returns the reply's array.
    ''' </summary>
    Public Function UpdateRefNutritionFactss(ByVal dto() As PosCommon.dtoRefNutritionFacts, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefNutritionFacts() Implements PosBeService.UpdateRefNutritionFactss
        Return MyBase.Channel.UpdateRefNutritionFactss(dto, ua)
    End Function
    
    ''' <summary>
    ''' The V_NutritionFact members use a different DTO type from RefNutritionFacts, so their
    ''' results are not interchangeable.
    ''' </summary>
    Public Function GetV_NutritionFacts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_NutritionFact() Implements PosBeService.GetV_NutritionFacts
        Return MyBase.Channel.GetV_NutritionFacts(dq, ua)
    End Function
    
    ''' <summary>
    ''' The V_NutritionFact read by Id forwards the Integer by value.
    ''' </summary>
    Public Function GetV_NutritionFactWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_NutritionFact() Implements PosBeService.GetV_NutritionFactWithDetails
        Return MyBase.Channel.GetV_NutritionFactWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The V_NutritionFact update sends the whole array and returns new instances.
    ''' </summary>
    Public Function UpdateV_NutritionFacts(ByVal dto() As PosCommon.dtoV_NutritionFact, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_NutritionFact() Implements PosBeService.UpdateV_NutritionFacts
        Return MyBase.Channel.UpdateV_NutritionFacts(dto, ua)
    End Function
    
    ''' <summary>
    ''' Any totals in these rows are computed by the service and only passed back here.
    ''' </summary>
    Public Function GetV_TabletItemTotals(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TabletItemTotal() Implements PosBeService.GetV_TabletItemTotals
        Return MyBase.Channel.GetV_TabletItemTotals(dq, ua)
    End Function
    
    ''' <summary>
    ''' The item total read by Id returns an array for the one key.
    ''' </summary>
    Public Function GetV_TabletItemTotalWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TabletItemTotal() Implements PosBeService.GetV_TabletItemTotalWithDetails
        Return MyBase.Channel.GetV_TabletItemTotalWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The item total update forwards the array reference and returns the reply's array.
    ''' </summary>
    Public Function UpdateV_TabletItemTotals(ByVal dto() As PosCommon.dtoV_TabletItemTotal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_TabletItemTotal() Implements PosBeService.UpdateV_TabletItemTotals
        Return MyBase.Channel.UpdateV_TabletItemTotals(dto, ua)
    End Function
    
    ''' <summary>
    ''' The vendor catalog nutrition fact list read follows the standard pattern.
    ''' </summary>
    Public Function GetVendorCatalogNutritionFacts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogNutritionFact() Implements PosBeService.GetVendorCatalogNutritionFacts
        Return MyBase.Channel.GetVendorCatalogNutritionFacts(dq, ua)
    End Function
    
    ''' <summary>
    ''' The vendor catalog read by Id is forwarded with the Id unchanged.
    ''' </summary>
    Public Function GetVendorCatalogNutritionFactWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogNutritionFact() Implements PosBeService.GetVendorCatalogNutritionFactWithDetails
        Return MyBase.Channel.GetVendorCatalogNutritionFactWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The vendor catalog update returns dtoVendorCatalogNutritionFact objects read from the reply.
    ''' </summary>
    Public Function UpdateVendorCatalogNutritionFacts(ByVal dto() As PosCommon.dtoVendorCatalogNutritionFact, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoVendorCatalogNutritionFact() Implements PosBeService.UpdateVendorCatalogNutritionFacts
        Return MyBase.Channel.UpdateVendorCatalogNutritionFacts(dto, ua)
    End Function
    
    ''' <summary>
    ''' Everything said for list reads applies here too. Because every returned record is
    ''' carried whole in one reply, selecting many rows makes the message-size limit easy to
    ''' reach.
    ''' </summary>
    Public Function GetItemImages(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemImage() Implements PosBeService.GetItemImages
        Return MyBase.Channel.GetItemImages(dq, ua)
    End Function
    
    Public Function GetItemImageWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemImage() Implements PosBeService.GetItemImageWithDetails
        ' A read by Id limits the selection to the rows tied to one key. That keeps the reply
        ' smaller than a broad list read of images.
        Return MyBase.Channel.GetItemImageWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The whole record array goes out in one message and comes back in another, so large
    ''' arrays count against the size limits in both directions.
    ''' </summary>
    Public Function UpdateItemImages(ByVal dto() As PosCommon.dtoItemImage, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItemImage() Implements PosBeService.UpdateItemImages
        Return MyBase.Channel.UpdateItemImages(dto, ua)
    End Function
    
    ''' <summary>
    ''' The pick list item read follows the standard DataQuery and UserAuth shape.
    ''' </summary>
    Public Function GetV_PickListGetItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListGetItem() Implements PosBeService.GetV_PickListGetItems
        Return MyBase.Channel.GetV_PickListGetItems(dq, ua)
    End Function
    
    ''' <summary>
    ''' The pick list item read by Id lets the service decide which rows belong to the Id.
    ''' </summary>
    Public Function GetV_PickListGetItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListGetItem() Implements PosBeService.GetV_PickListGetItemWithDetails
        Return MyBase.Channel.GetV_PickListGetItemWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The pick list update sends the edited rows in one message and returns the service's copies.
    ''' </summary>
    Public Function UpdateV_PickListGetItems(ByVal dto() As PosCommon.dtoV_PickListGetItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_PickListGetItem() Implements PosBeService.UpdateV_PickListGetItems
        Return MyBase.Channel.UpdateV_PickListGetItems(dto, ua)
    End Function
    
    ''' <summary>
    ''' The inventory count detail list read is selected entirely by dq.
    ''' </summary>
    Public Function GetTabletInventoryCountDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCountDtl() Implements PosBeService.GetTabletInventoryCountDtls
        Return MyBase.Channel.GetTabletInventoryCountDtls(dq, ua)
    End Function
    
    ''' <summary>
    ''' The count detail read by Id returns an array, so index it after checking Length.
    ''' </summary>
    Public Function GetTabletInventoryCountDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCountDtl() Implements PosBeService.GetTabletInventoryCountDtlWithDetails
        Return MyBase.Channel.GetTabletInventoryCountDtlWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The count detail update returns new instances. Counts entered on the tablet reach the
    ''' service only through this one call.
    ''' </summary>
    Public Function UpdateTabletInventoryCountDtls(ByVal dto() As PosCommon.dtoTabletInventoryCountDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTabletInventoryCountDtl() Implements PosBeService.UpdateTabletInventoryCountDtls
        Return MyBase.Channel.UpdateTabletInventoryCountDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' The accounting members are pass-throughs like the others. Any totals or balances in the
    ''' returned objects come from the service, and nothing here recomputes or checks them.
    ''' </summary>
    Public Function UpdateV_AccountingTransfers(ByVal dto() As PosCommon.dtoV_AccountingTransfer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingTransfer() Implements PosBeService.UpdateV_AccountingTransfers
        ' The accounting transfer update has the standard array-in, array-out shape. The returned
        ' objects are the ones holding the service's values.
        Return MyBase.Channel.UpdateV_AccountingTransfers(dto, ua)
    End Function
    
    Public Function GetV_AccountingInventoryAdjusts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryAdjust() Implements PosBeService.GetV_AccountingInventoryAdjusts
        ' The inventory adjustment list read forwards dq untouched.
        Return MyBase.Channel.GetV_AccountingInventoryAdjusts(dq, ua)
    End Function
    
    Public Function GetV_AccountingInventoryAdjustWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryAdjust() Implements PosBeService.GetV_AccountingInventoryAdjustWithDetails
        ' The adjustment read by Id forwards the Integer unchanged.
        Return MyBase.Channel.GetV_AccountingInventoryAdjustWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_AccountingInventoryAdjusts(ByVal dto() As PosCommon.dtoV_AccountingInventoryAdjust, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryAdjust() Implements PosBeService.UpdateV_AccountingInventoryAdjusts
        ' The adjustment update returns the service's version of each record.
        Return MyBase.Channel.UpdateV_AccountingInventoryAdjusts(dto, ua)
    End Function
    
    Public Function GetV_AccountingInventoryCounts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCount() Implements PosBeService.GetV_AccountingInventoryCounts
        ' The inventory count list read follows the same pattern as the adjustment read above.
        Return MyBase.Channel.GetV_AccountingInventoryCounts(dq, ua)
    End Function
    
    Public Function GetV_AccountingInventoryCountWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCount() Implements PosBeService.GetV_AccountingInventoryCountWithDetails
        ' The inventory count read by Id returns an array for the one key.
        Return MyBase.Channel.GetV_AccountingInventoryCountWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_AccountingInventoryCounts(ByVal dto() As PosCommon.dtoV_AccountingInventoryCount, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingInventoryCount() Implements PosBeService.UpdateV_AccountingInventoryCounts
        ' The inventory count update sends the whole array in one message.
        Return MyBase.Channel.UpdateV_AccountingInventoryCounts(dto, ua)
    End Function
    
    Public Function GetV_AccountingHouseCharges(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHouseCharge() Implements PosBeService.GetV_AccountingHouseCharges
        ' The house charge list read returns dtoV_AccountingHouseCharge rows.
        Return MyBase.Channel.GetV_AccountingHouseCharges(dq, ua)
    End Function
    
    Public Function GetV_AccountingHouseChargeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHouseCharge() Implements PosBeService.GetV_AccountingHouseChargeWithDetails
        ' The house charge read by Id is forwarded unchanged.
        Return MyBase.Channel.GetV_AccountingHouseChargeWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_AccountingHouseCharges(ByVal dto() As PosCommon.dtoV_AccountingHouseCharge, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHouseCharge() Implements PosBeService.UpdateV_AccountingHouseCharges
        ' Decimal amounts in these objects travel without binary rounding, so 19.99 sent comes
        ' back as 19.99 unless the service changes it.
        Return MyBase.Channel.UpdateV_AccountingHouseCharges(dto, ua)
    End Function
    
    Public Function GetV_AccountingHousePymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHousePymt() Implements PosBeService.GetV_AccountingHousePymts
        ' The house payment list read follows the standard list-read shape.
        Return MyBase.Channel.GetV_AccountingHousePymts(dq, ua)
    End Function
    
    Public Function GetV_AccountingHousePymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHousePymt() Implements PosBeService.GetV_AccountingHousePymtWithDetails
        ' The house payment read by Id lets the service decide what an unknown Id returns.
        Return MyBase.Channel.GetV_AccountingHousePymtWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_AccountingHousePymts(ByVal dto() As PosCommon.dtoV_AccountingHousePymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingHousePymt() Implements PosBeService.UpdateV_AccountingHousePymts
        ' The house payment update is a separate call from the house charge update, so the two are
        ' not sent together.
        Return MyBase.Channel.UpdateV_AccountingHousePymts(dto, ua)
    End Function
    
    ''' <summary>
    ''' A returned summary array reflects the service's data at the moment of the call. Reading
    ''' it again after one of the accounting updates above is the only way to see the effect of
    ''' that update.
    ''' </summary>
    Public Function GetV_AccountingRegBalSummarys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingRegBalSummary() Implements PosBeService.GetV_AccountingRegBalSummarys
        Return MyBase.Channel.GetV_AccountingRegBalSummarys(dq, ua)
    End Function
    
    ''' <summary>
    ''' The balance summary read by Id also reflects only the moment of its own call.
    ''' </summary>
    Public Function GetV_AccountingRegBalSummaryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingRegBalSummary() Implements PosBeService.GetV_AccountingRegBalSummaryWithDetails
        Return MyBase.Channel.GetV_AccountingRegBalSummaryWithDetails(Id, ua)
    End Function
    
    Public Function UpdateV_AccountingRegBalSummarys(ByVal dto() As PosCommon.dtoV_AccountingRegBalSummary, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_AccountingRegBalSummary() Implements PosBeService.UpdateV_AccountingRegBalSummarys
        ' The summary update returns the service's copies, and this is the last forwarded member
        ' of the class.
        Return MyBase.Channel.UpdateV_AccountingRegBalSummarys(dto, ua)
    End Function
    
End Class
