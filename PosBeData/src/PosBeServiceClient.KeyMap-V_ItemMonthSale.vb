
Partial Public Class PosBeServiceClient
    Inherits System.ServiceModel.ClientBase(Of PosBeService)
    Implements PosBeService
    
    ''' <summary>
    ''' Sends the whole key map array and the caller's UserAuth to the service in one call and hands
    ''' back the array the service returns. Nothing here checks for Nothing or an empty array, so
    ''' either reaches the service exactly as given.
    ''' </summary>
    Public Function UpdateKeyMaps(ByVal dto() As PosCommon.dtoKeyMap, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoKeyMap() Implements PosBeService.UpdateKeyMaps
        ' MyBase.Channel is the proxy that ClientBase(Of PosBeService) builds for the contract. No
        ' Try block surrounds the call, so any communication, timeout or service exception goes
        ' straight up to the caller.
        Return MyBase.Channel.UpdateKeyMaps(dto, ua)
    End Function
    
    ''' <summary>
    ''' The DataQuery is passed on untouched, so any filtering or paging it describes happens on the
    ''' service side and not in this client.
    ''' </summary>
    Public Function GetRefPOSAdminSettings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSAdminSetting() Implements PosBeService.GetRefPOSAdminSettings
        ' The Implements clause binds this method to the contract member by name. The VB method
        ' could be renamed without breaking the binding, but the name after Implements must keep
        ' matching the interface.
        Return MyBase.Channel.GetRefPOSAdminSettings(dq, ua)
    End Function
    
    ''' <summary>
    ''' Even though a single integer Id is sent, the contract returns an array of
    ''' dtoRefPOSAdminSetting. Callers therefore read elements from the returned array instead of
    ''' receiving one object.
    ''' </summary>
    Public Function GetRefPOSAdminSettingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSAdminSetting() Implements PosBeService.GetRefPOSAdminSettingWithDetails
        Return MyBase.Channel.GetRefPOSAdminSettingWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' This method writes nothing back into dto. Any values the service assigns reach the caller
    ''' only through the returned array.
    ''' </summary>
    Public Function UpdateRefPOSAdminSettings(ByVal dto() As PosCommon.dtoRefPOSAdminSetting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPOSAdminSetting() Implements PosBeService.UpdateRefPOSAdminSettings
        Return MyBase.Channel.UpdateRefPOSAdminSettings(dto, ua)
    End Function
    
    ''' <summary>
    ''' Uses the same query-and-credentials shape as the other list getters: the DataQuery first,
    ''' then the UserAuth, both forwarded in that order.
    ''' </summary>
    Public Function GetRefSettings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSetting() Implements PosBeService.GetRefSettings
        Return MyBase.Channel.GetRefSettings(dq, ua)
    End Function
    
    ''' <summary>
    ''' The Id goes over the channel unchanged. A zero or negative Id is not rejected here, so its
    ''' handling depends entirely on the service.
    ''' </summary>
    Public Function GetRefSettingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSetting() Implements PosBeService.GetRefSettingWithDetails
        Return MyBase.Channel.GetRefSettingWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Several settings can be sent in one batch. The returned array comes from the service, and
    ''' its length is not checked against the input length here.
    ''' </summary>
    Public Function UpdateRefSettings(ByVal dto() As PosCommon.dtoRefSetting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSetting() Implements PosBeService.UpdateRefSettings
        Return MyBase.Channel.UpdateRefSettings(dto, ua)
    End Function
    
    ''' <summary>
    ''' The list getter for key actions forwards the query and credentials without adding defaults
    ''' of its own.
    ''' </summary>
    Public Function GetRefKeyActions(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefKeyAction() Implements PosBeService.GetRefKeyActions
        Return MyBase.Channel.GetRefKeyActions(dq, ua)
    End Function
    
    ''' <summary>
    ''' Returns an array for a single Id, matching the pattern the other WithDetails calls in this
    ''' class follow.
    ''' </summary>
    Public Function GetRefKeyActionWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefKeyAction() Implements PosBeService.GetRefKeyActionWithDetails
        Return MyBase.Channel.GetRefKeyActionWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update for key actions. The caller's array is handed over as is, and the service's
    ''' reply array is returned without inspection.
    ''' </summary>
    Public Function UpdateRefKeyActions(ByVal dto() As PosCommon.dtoRefKeyAction, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefKeyAction() Implements PosBeService.UpdateRefKeyActions
        Return MyBase.Channel.UpdateRefKeyActions(dto, ua)
    End Function
    
    ''' <summary>
    ''' Forwards the query for sub menus. Because no result is cached here, a second call with the
    ''' same DataQuery goes to the service again.
    ''' </summary>
    Public Function GetV_SubMenus(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SubMenu() Implements PosBeService.GetV_SubMenus
        Return MyBase.Channel.GetV_SubMenus(dq, ua)
    End Function
    
    ''' <summary>
    ''' Single-Id detail fetch for sub menus. The returned array is passed through as is.
    ''' </summary>
    Public Function GetV_SubMenuWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SubMenu() Implements PosBeService.GetV_SubMenuWithDetails
        Return MyBase.Channel.GetV_SubMenuWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' The sub menu batch goes out in one channel call. Any exception interrupts the whole call,
    ''' and nothing here retries.
    ''' </summary>
    Public Function UpdateV_SubMenus(ByVal dto() As PosCommon.dtoV_SubMenu, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_SubMenu() Implements PosBeService.UpdateV_SubMenus
        Return MyBase.Channel.UpdateV_SubMenus(dto, ua)
    End Function
    
    ''' <summary>
    ''' The argument type is dtoV_Price_Change, with an underscore, while the method name is
    ''' GetV_PriceChanges. When searching for this member, match on the exact type name.
    ''' </summary>
    Public Function GetV_PriceChanges(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change() Implements PosBeService.GetV_PriceChanges
        Return MyBase.Channel.GetV_PriceChanges(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch by Id for price changes. The integer is sent unchanged and the service's array
    ''' is returned.
    ''' </summary>
    Public Function GetV_PriceChangeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change() Implements PosBeService.GetV_PriceChangeWithDetails
        Return MyBase.Channel.GetV_PriceChangeWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of price change rows. This method leaves the input array unmodified and returns
    ''' the service's array.
    ''' </summary>
    Public Function UpdateV_PriceChanges(ByVal dto() As PosCommon.dtoV_Price_Change, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Price_Change() Implements PosBeService.UpdateV_PriceChanges
        Return MyBase.Channel.UpdateV_PriceChanges(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for vendor records. The DataQuery and UserAuth are forwarded in that fixed
    ''' order.
    ''' </summary>
    Public Function GetV_VendorMfgs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorMfg() Implements PosBeService.GetV_VendorMfgs
        Return MyBase.Channel.GetV_VendorMfgs(dq, ua)
    End Function
    
    ''' <summary>
    ''' Sends one Id and gets back an array of dtoV_VendorMfg exactly as the channel returns it.
    ''' </summary>
    Public Function GetV_VendorMfgWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorMfg() Implements PosBeService.GetV_VendorMfgWithDetails
        Return MyBase.Channel.GetV_VendorMfgWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update for vendor rows, passed through the channel without any local checks.
    ''' </summary>
    Public Function UpdateV_VendorMfgs(ByVal dto() As PosCommon.dtoV_VendorMfg, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_VendorMfg() Implements PosBeService.UpdateV_VendorMfgs
        Return MyBase.Channel.UpdateV_VendorMfgs(dto, ua)
    End Function
    
    ''' <summary>
    ''' Only the query and credentials are sent. The card company array comes back from the service
    ''' unchanged.
    ''' </summary>
    Public Function GetRefCardCos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefCardCo() Implements PosBeService.GetRefCardCos
        Return MyBase.Channel.GetRefCardCos(dq, ua)
    End Function
    
    ''' <summary>
    ''' This is a Sub, so the caller receives no totals from it. ResetBalAmounts, Trans_DT, Store_ID
    ''' and ua are forwarded positionally, for example Store_ID 3 arrives at the service as 3, and
    ''' success is signalled only by the absence of an exception.
    ''' </summary>
    Public Sub CalcAllRegBalTotals(ByVal ResetBalAmounts As String, ByVal Trans_DT As Date, ByVal Store_ID As Integer, ByVal ua As PosCommon.UserAuth) Implements PosBeService.CalcAllRegBalTotals
        ' ResetBalAmounts is a String rather than a Boolean and is sent verbatim. Whatever text
        ' the caller supplies is what the service receives.
        MyBase.Channel.CalcAllRegBalTotals(ResetBalAmounts, Trans_DT, Store_ID, ua)
    End Sub
    
    ''' <summary>
    ''' The argument order here is RegBalId, ResetBalAmounts, IgnoreLastCalculatedDate_YN, ua.
    ''' Because the two middle parameters are both String, swapping them at a call site still
    ''' compiles and silently changes what the service receives.
    ''' </summary>
    Public Sub CalcRegBalTotals(ByVal RegBalId As Integer, ByVal ResetBalAmounts As String, ByVal IgnoreLastCalculatedDate_YN As String, ByVal ua As PosCommon.UserAuth) Implements PosBeService.CalcRegBalTotals
        ' Like CalcAllRegBalTotals, this returns nothing. A caller that needs the recalculated
        ' figures must fetch them through a separate call after this one completes.
        MyBase.Channel.CalcRegBalTotals(RegBalId, ResetBalAmounts, IgnoreLastCalculatedDate_YN, ua)
    End Sub
    
    ''' <summary>
    ''' Customer list getter. The DataQuery is forwarded as is, so an empty or Nothing query is the
    ''' service's concern.
    ''' </summary>
    Public Function GetV_Customers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Customer() Implements PosBeService.GetV_Customers
        Return MyBase.Channel.GetV_Customers(dq, ua)
    End Function
    
    ''' <summary>
    ''' Returns an array of dtoV_Customer for one Id, straight from the channel.
    ''' </summary>
    Public Function GetV_CustomerWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Customer() Implements PosBeService.GetV_CustomerWithDetails
        Return MyBase.Channel.GetV_CustomerWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of customer rows. The service's reply array is the only place any server-side
    ''' changes come back.
    ''' </summary>
    Public Function UpdateV_Customers(ByVal dto() As PosCommon.dtoV_Customer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Customer() Implements PosBeService.UpdateV_Customers
        Return MyBase.Channel.UpdateV_Customers(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for dtoV_QBCustomer rows. It follows the same DataQuery-then-UserAuth order as
    ''' every other list getter here.
    ''' </summary>
    Public Function GetV_QBCustomers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBCustomer() Implements PosBeService.GetV_QBCustomers
        Return MyBase.Channel.GetV_QBCustomers(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch by Id for QB customer rows, returned as the service's array.
    ''' </summary>
    Public Function GetV_QBCustomerWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBCustomer() Implements PosBeService.GetV_QBCustomerWithDetails
        Return MyBase.Channel.GetV_QBCustomerWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update for QB customer rows, forwarded without local validation.
    ''' </summary>
    Public Function UpdateV_QBCustomers(ByVal dto() As PosCommon.dtoV_QBCustomer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_QBCustomer() Implements PosBeService.UpdateV_QBCustomers
        Return MyBase.Channel.UpdateV_QBCustomers(dto, ua)
    End Function
    
    ''' <summary>
    ''' Customer card list getter. The query and credentials pass through unchanged.
    ''' </summary>
    Public Function GetCustomerCards(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCard() Implements PosBeService.GetCustomerCards
        Return MyBase.Channel.GetCustomerCards(dq, ua)
    End Function
    
    ''' <summary>
    ''' Single-Id card fetch that still returns an array, consistent with the other detail calls.
    ''' </summary>
    Public Function GetCustomerCardWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCard() Implements PosBeService.GetCustomerCardWithDetails
        Return MyBase.Channel.GetCustomerCardWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Sends the card array in one call. A failure raises an exception to the caller instead of
    ''' returning a partial array from this method.
    ''' </summary>
    Public Function UpdateCustomerCards(ByVal dto() As PosCommon.dtoCustomerCard, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCustomerCard() Implements PosBeService.UpdateCustomerCards
        Return MyBase.Channel.UpdateCustomerCards(dto, ua)
    End Function
    
    ''' <summary>
    ''' The plural name is spelled GetMixMatchs, and both the contract member and the Implements
    ''' target use the same spelling, so the names must stay in step.
    ''' </summary>
    Public Function GetMixMatchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatch() Implements PosBeService.GetMixMatchs
        Return MyBase.Channel.GetMixMatchs(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one mix match Id. The channel's array is returned directly.
    ''' </summary>
    Public Function GetMixMatchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatch() Implements PosBeService.GetMixMatchWithDetails
        Return MyBase.Channel.GetMixMatchWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of mix match rows through the channel. The input array is not altered here.
    ''' </summary>
    Public Function UpdateMixMatchs(ByVal dto() As PosCommon.dtoMixMatch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatch() Implements PosBeService.UpdateMixMatchs
        Return MyBase.Channel.UpdateMixMatchs(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for mix match criteria, forwarding the DataQuery and UserAuth.
    ''' </summary>
    Public Function GetMixMatchCriterias(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatchCriteria() Implements PosBeService.GetMixMatchCriterias
        Return MyBase.Channel.GetMixMatchCriterias(dq, ua)
    End Function
    
    ''' <summary>
    ''' Returns the criteria array for a single Id exactly as the service sends it.
    ''' </summary>
    Public Function GetMixMatchCriteriaWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatchCriteria() Implements PosBeService.GetMixMatchCriteriaWithDetails
        Return MyBase.Channel.GetMixMatchCriteriaWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update for criteria rows. The service's array is returned with no post-processing.
    ''' </summary>
    Public Function UpdateMixMatchCriterias(ByVal dto() As PosCommon.dtoMixMatchCriteria, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoMixMatchCriteria() Implements PosBeService.UpdateMixMatchCriterias
        Return MyBase.Channel.UpdateMixMatchCriterias(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for criteria detail rows of type dtoV_MixMatchCriteriaDtl.
    ''' </summary>
    Public Function GetV_MixMatchCriteriaDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MixMatchCriteriaDtl() Implements PosBeService.GetV_MixMatchCriteriaDtls
        Return MyBase.Channel.GetV_MixMatchCriteriaDtls(dq, ua)
    End Function
    
    ''' <summary>
    ''' One Id in, an array of criteria detail rows out, with no local handling between the two.
    ''' </summary>
    Public Function GetV_MixMatchCriteriaDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MixMatchCriteriaDtl() Implements PosBeService.GetV_MixMatchCriteriaDtlWithDetails
        Return MyBase.Channel.GetV_MixMatchCriteriaDtlWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of criteria detail rows, forwarded unchanged.
    ''' </summary>
    Public Function UpdateV_MixMatchCriteriaDtls(ByVal dto() As PosCommon.dtoV_MixMatchCriteriaDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_MixMatchCriteriaDtl() Implements PosBeService.UpdateV_MixMatchCriteriaDtls
        Return MyBase.Channel.UpdateV_MixMatchCriteriaDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' Reference item list getter. Filtering comes entirely from the DataQuery sent to the service.
    ''' </summary>
    Public Function GetRefItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefItem() Implements PosBeService.GetRefItems
        Return MyBase.Channel.GetRefItems(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch by Id for reference items, passed straight through.
    ''' </summary>
    Public Function GetRefItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefItem() Implements PosBeService.GetRefItemWithDetails
        Return MyBase.Channel.GetRefItemWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of reference items. The returned array is whatever the service replies with.
    ''' </summary>
    Public Function UpdateRefItems(ByVal dto() As PosCommon.dtoRefItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefItem() Implements PosBeService.UpdateRefItems
        Return MyBase.Channel.UpdateRefItems(dto, ua)
    End Function
    
    ''' <summary>
    ''' The tax list getter is spelled GetTaxs, and the contract member keeps the same spelling.
    ''' </summary>
    Public Function GetTaxs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTax() Implements PosBeService.GetTaxs
        Return MyBase.Channel.GetTaxs(dq, ua)
    End Function
    
    ''' <summary>
    ''' Sends a tax Id and returns the service's dtoTax array.
    ''' </summary>
    Public Function GetTaxWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTax() Implements PosBeService.GetTaxWithDetails
        Return MyBase.Channel.GetTaxWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update for tax rows. Nothing here recomputes or checks tax values before they are
    ''' sent.
    ''' </summary>
    Public Function UpdateTaxs(ByVal dto() As PosCommon.dtoTax, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoTax() Implements PosBeService.UpdateTaxs
        Return MyBase.Channel.UpdateTaxs(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for reference mix match rows, separate from GetMixMatchs and using its own dto
    ''' type.
    ''' </summary>
    Public Function GetRefMixMatchs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMixMatch() Implements PosBeService.GetRefMixMatchs
        Return MyBase.Channel.GetRefMixMatchs(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one reference mix match Id.
    ''' </summary>
    Public Function GetRefMixMatchWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMixMatch() Implements PosBeService.GetRefMixMatchWithDetails
        Return MyBase.Channel.GetRefMixMatchWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of reference mix match rows through the channel.
    ''' </summary>
    Public Function UpdateRefMixMatchs(ByVal dto() As PosCommon.dtoRefMixMatch, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefMixMatch() Implements PosBeService.UpdateRefMixMatchs
        Return MyBase.Channel.UpdateRefMixMatchs(dto, ua)
    End Function
    
    ''' <summary>
    ''' Promo list getter. The DataQuery and UserAuth are forwarded in order.
    ''' </summary>
    Public Function GetPromos(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromo() Implements PosBeService.GetPromos
        Return MyBase.Channel.GetPromos(dq, ua)
    End Function
    
    ''' <summary>
    ''' Single promo Id in, a promo array out, unmodified.
    ''' </summary>
    Public Function GetPromoWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromo() Implements PosBeService.GetPromoWithDetails
        Return MyBase.Channel.GetPromoWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Sends promo rows as one batch and returns the service's array.
    ''' </summary>
    Public Function UpdatePromos(ByVal dto() As PosCommon.dtoPromo, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromo() Implements PosBeService.UpdatePromos
        Return MyBase.Channel.UpdatePromos(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for promo item rows.
    ''' </summary>
    Public Function GetPromoItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromoItem() Implements PosBeService.GetPromoItems
        Return MyBase.Channel.GetPromoItems(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch by Id for promo items.
    ''' </summary>
    Public Function GetPromoItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromoItem() Implements PosBeService.GetPromoItemWithDetails
        Return MyBase.Channel.GetPromoItemWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of promo items. The input array is left untouched by this method.
    ''' </summary>
    Public Function UpdatePromoItems(ByVal dto() As PosCommon.dtoPromoItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPromoItem() Implements PosBeService.UpdatePromoItems
        Return MyBase.Channel.UpdatePromoItems(dto, ua)
    End Function
    
    ''' <summary>
    ''' Report category list getter, forwarding the query unchanged.
    ''' </summary>
    Public Function GetReportCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportCategory() Implements PosBeService.GetReportCategorys
        Return MyBase.Channel.GetReportCategorys(dq, ua)
    End Function
    
    ''' <summary>
    ''' Unlike the other WithDetails methods, this one takes a DataQuery instead of an integer Id,
    ''' so callers describe the wanted category through the query object. Passing an Id here does
    ''' not compile.
    ''' </summary>
    Public Function GetReportCategoryWithDetails(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportCategory() Implements PosBeService.GetReportCategoryWithDetails
        ' The DataQuery goes to GetReportCategoryWithDetails on the channel, not to
        ' GetReportCategorys, even though both accept the same argument types.
        Return MyBase.Channel.GetReportCategoryWithDetails(dq, ua)
    End Function
    
    ''' <summary>
    ''' Batch update for report categories, returning the service's array.
    ''' </summary>
    Public Function UpdateReportCategorys(ByVal dto() As PosCommon.dtoReportCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportCategory() Implements PosBeService.UpdateReportCategorys
        Return MyBase.Channel.UpdateReportCategorys(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for report names.
    ''' </summary>
    Public Function GetReportNames(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportName() Implements PosBeService.GetReportNames
        Return MyBase.Channel.GetReportNames(dq, ua)
    End Function
    
    ''' <summary>
    ''' Takes an integer Id, unlike GetReportCategoryWithDetails just above, which takes a
    ''' DataQuery.
    ''' </summary>
    Public Function GetReportNameWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportName() Implements PosBeService.GetReportNameWithDetails
        Return MyBase.Channel.GetReportNameWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of report names, passed through the channel.
    ''' </summary>
    Public Function UpdateReportNames(ByVal dto() As PosCommon.dtoReportName, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoReportName() Implements PosBeService.UpdateReportNames
        Return MyBase.Channel.UpdateReportNames(dto, ua)
    End Function
    
    ''' <summary>
    ''' Security object list getter, forwarding query and credentials.
    ''' </summary>
    Public Function GetSecurityObjects(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityObject() Implements PosBeService.GetSecurityObjects
        Return MyBase.Channel.GetSecurityObjects(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one security object Id.
    ''' </summary>
    Public Function GetSecurityObjectWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityObject() Implements PosBeService.GetSecurityObjectWithDetails
        Return MyBase.Channel.GetSecurityObjectWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of security objects. The result is the service's array.
    ''' </summary>
    Public Function UpdateSecurityObjects(ByVal dto() As PosCommon.dtoSecurityObject, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityObject() Implements PosBeService.UpdateSecurityObjects
        Return MyBase.Channel.UpdateSecurityObjects(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for user action rows.
    ''' </summary>
    Public Function GetUserActions(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserAction() Implements PosBeService.GetUserActions
        Return MyBase.Channel.GetUserActions(dq, ua)
    End Function
    
    ''' <summary>
    ''' Single-Id fetch for user actions, returned as an array.
    ''' </summary>
    Public Function GetUserActionWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserAction() Implements PosBeService.GetUserActionWithDetails
        Return MyBase.Channel.GetUserActionWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of user action rows, forwarded without checks.
    ''' </summary>
    Public Function UpdateUserActions(ByVal dto() As PosCommon.dtoUserAction, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserAction() Implements PosBeService.UpdateUserActions
        Return MyBase.Channel.UpdateUserActions(dto, ua)
    End Function
    
    ''' <summary>
    ''' Register list getter of type dtoV_Reg.
    ''' </summary>
    Public Function GetV_Regs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Reg() Implements PosBeService.GetV_Regs
        Return MyBase.Channel.GetV_Regs(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one register Id.
    ''' </summary>
    Public Function GetV_RegWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Reg() Implements PosBeService.GetV_RegWithDetails
        Return MyBase.Channel.GetV_RegWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of register rows through the channel.
    ''' </summary>
    Public Function UpdateV_Regs(ByVal dto() As PosCommon.dtoV_Reg, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Reg() Implements PosBeService.UpdateV_Regs
        Return MyBase.Channel.UpdateV_Regs(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for cashier time rows, forwarding the query and credentials.
    ''' </summary>
    Public Function GetCashierTimes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCashierTime() Implements PosBeService.GetCashierTimes
        Return MyBase.Channel.GetCashierTimes(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch by Id for cashier time rows.
    ''' </summary>
    Public Function GetCashierTimeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCashierTime() Implements PosBeService.GetCashierTimeWithDetails
        Return MyBase.Channel.GetCashierTimeWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' This is the only call here that sends just a UserAuth. It returns a Nullable(Of Date), so
    ''' callers must test HasValue before reading Value, or an InvalidOperationException is thrown.
    ''' </summary>
    Public Function HelloFriend(ByVal ua As PosCommon.UserAuth) As System.Nullable(Of Date) Implements PosBeService.HelloFriend
        Return MyBase.Channel.HelloFriend(ua)
    End Function
    
    ''' <summary>
    ''' Takes a String key in place of a UserAuth, so it can be called without first building a
    ''' UserAuth object. The key is forwarded verbatim alongside the DataQuery.
    ''' </summary>
    Public Function GetUserSalt(ByVal dq As GalriVik.DataQuery, ByVal key As String) As PosCommon.dtoUser() Implements PosBeService.GetUserSalt
        Return MyBase.Channel.GetUserSalt(dq, key)
    End Function
    
    ''' <summary>
    ''' Like GetUserSalt, this uses a String key instead of a UserAuth, paired here with an integer
    ''' Id.
    ''' </summary>
    Public Function GetUserWithDetailsSalt(ByVal Id As Integer, ByVal key As String) As PosCommon.dtoUser() Implements PosBeService.GetUserWithDetailsSalt
        Return MyBase.Channel.GetUserWithDetailsSalt(Id, key)
    End Function
    
    ''' <summary>
    ''' The UserAuth-based user list getter. It shares its return type with GetUserSalt but takes
    ''' different credentials.
    ''' </summary>
    Public Function GetUsers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUser() Implements PosBeService.GetUsers
        Return MyBase.Channel.GetUsers(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one user Id using UserAuth credentials.
    ''' </summary>
    Public Function GetUserWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUser() Implements PosBeService.GetUserWithDetails
        Return MyBase.Channel.GetUserWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of users with UserAuth. This method does not modify the input array.
    ''' </summary>
    Public Function UpdateUsers(ByVal dto() As PosCommon.dtoUser, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUser() Implements PosBeService.UpdateUsers
        Return MyBase.Channel.UpdateUsers(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for password rows using UserAuth.
    ''' </summary>
    Public Function GetUserPasswords(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserPassword() Implements PosBeService.GetUserPasswords
        Return MyBase.Channel.GetUserPasswords(dq, ua)
    End Function
    
    ''' <summary>
    ''' Same return type as GetUserPasswords, but it sends a String key instead of a UserAuth.
    ''' Picking the wrong overload compiles only if the argument types match, so a UserAuth passed
    ''' here is rejected by the compiler.
    ''' </summary>
    Public Function GetUserPasswordsSalt(ByVal dq As GalriVik.DataQuery, ByVal key As String) As PosCommon.dtoUserPassword() Implements PosBeService.GetUserPasswordsSalt
        Return MyBase.Channel.GetUserPasswordsSalt(dq, key)
    End Function
    
    ''' <summary>
    ''' Detail fetch by Id for password rows.
    ''' </summary>
    Public Function GetUserPasswordWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserPassword() Implements PosBeService.GetUserPasswordWithDetails
        Return MyBase.Channel.GetUserPasswordWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of password rows with UserAuth credentials.
    ''' </summary>
    Public Function UpdateUserPasswords(ByVal dto() As PosCommon.dtoUserPassword, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUserPassword() Implements PosBeService.UpdateUserPasswords
        Return MyBase.Channel.UpdateUserPasswords(dto, ua)
    End Function
    
    ''' <summary>
    ''' Key-based counterpart of UpdateUserPasswords. The dto array and the String key are forwarded
    ''' in that order.
    ''' </summary>
    Public Function UpdateUserPasswordsSalt(ByVal dto() As PosCommon.dtoUserPassword, ByVal key As String) As PosCommon.dtoUserPassword() Implements PosBeService.UpdateUserPasswordsSalt
        Return MyBase.Channel.UpdateUserPasswordsSalt(dto, key)
    End Function
    
    ''' <summary>
    ''' List getter for dtoV_User rows, separate from the dtoUser getters above.
    ''' </summary>
    Public Function GetV_Users(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User() Implements PosBeService.GetV_Users
        Return MyBase.Channel.GetV_Users(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one dtoV_User Id.
    ''' </summary>
    Public Function GetV_UserWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User() Implements PosBeService.GetV_UserWithDetails
        Return MyBase.Channel.GetV_UserWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of dtoV_User rows through the channel.
    ''' </summary>
    Public Function UpdateV_Users(ByVal dto() As PosCommon.dtoV_User, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_User() Implements PosBeService.UpdateV_Users
        Return MyBase.Channel.UpdateV_Users(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for reference security types.
    ''' </summary>
    Public Function GetRefSecurityTypes(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSecurityType() Implements PosBeService.GetRefSecurityTypes
        Return MyBase.Channel.GetRefSecurityTypes(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one security type Id.
    ''' </summary>
    Public Function GetRefSecurityTypeWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSecurityType() Implements PosBeService.GetRefSecurityTypeWithDetails
        Return MyBase.Channel.GetRefSecurityTypeWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of security type rows.
    ''' </summary>
    Public Function UpdateRefSecurityTypes(ByVal dto() As PosCommon.dtoRefSecurityType, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSecurityType() Implements PosBeService.UpdateRefSecurityTypes
        Return MyBase.Channel.UpdateRefSecurityTypes(dto, ua)
    End Function
    
    ''' <summary>
    ''' Security log list getter, forwarding the query and UserAuth.
    ''' </summary>
    Public Function GetSecurityLogs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityLog() Implements PosBeService.GetSecurityLogs
        Return MyBase.Channel.GetSecurityLogs(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one security log Id.
    ''' </summary>
    Public Function GetSecurityLogWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityLog() Implements PosBeService.GetSecurityLogWithDetails
        Return MyBase.Channel.GetSecurityLogWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Takes four Strings, desc, action, result and Key, with no UserAuth. Because all four share a
    ''' type, reordering them at a call site compiles and silently sends the values to the wrong
    ''' service parameters.
    ''' </summary>
    Public Function CreateSecurityLog(ByVal desc As String, ByVal action As String, ByVal result As String, ByVal Key As String) As PosCommon.dtoSecurityLog() Implements PosBeService.CreateSecurityLog
        ' Returns a dtoSecurityLog array from the service. The four strings are not trimmed or
        ' checked here.
        Return MyBase.Channel.CreateSecurityLog(desc, action, result, Key)
    End Function
    
    ''' <summary>
    ''' Batch update of security log rows with UserAuth.
    ''' </summary>
    Public Function UpdateSecurityLogs(ByVal dto() As PosCommon.dtoSecurityLog, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSecurityLog() Implements PosBeService.UpdateSecurityLogs
        Return MyBase.Channel.UpdateSecurityLogs(dto, ua)
    End Function
    
    ''' <summary>
    ''' Sale list getter of type dtoV_Sale.
    ''' </summary>
    Public Function GetV_Sales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale() Implements PosBeService.GetV_Sales
        Return MyBase.Channel.GetV_Sales(dq, ua)
    End Function
    
    ''' <summary>
    ''' Adds a DBName String between Id and ua. For example, Id 42 with DBName "x" is sent as (42,
    ''' "x", ua), and a Nothing DBName is forwarded unchanged.
    ''' </summary>
    Public Function GetV_SaleWithDetails(ByVal Id As Integer, ByVal DBName As String, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale() Implements PosBeService.GetV_SaleWithDetails
        Return MyBase.Channel.GetV_SaleWithDetails(Id, DBName, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of dtoV_Sale rows.
    ''' </summary>
    Public Function UpdateV_Sales(ByVal dto() As PosCommon.dtoV_Sale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale() Implements PosBeService.UpdateV_Sales
        Return MyBase.Channel.UpdateV_Sales(dto, ua)
    End Function
    
    ''' <summary>
    ''' List getter for dtoSale rows, distinct from the dtoV_Sale getter above.
    ''' </summary>
    Public Function GetSales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSale() Implements PosBeService.GetSales
        Return MyBase.Channel.GetSales(dq, ua)
    End Function
    
    ''' <summary>
    ''' Unlike GetV_SaleWithDetails, this takes no DBName, only the Id and UserAuth.
    ''' </summary>
    Public Function GetSaleWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSale() Implements PosBeService.GetSaleWithDetails
        Return MyBase.Channel.GetSaleWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of dtoSale rows through the channel.
    ''' </summary>
    Public Function UpdateSales(ByVal dto() As PosCommon.dtoSale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSale() Implements PosBeService.UpdateSales
        Return MyBase.Channel.UpdateSales(dto, ua)
    End Function
    
    ''' <summary>
    ''' Sale detail-line list getter.
    ''' </summary>
    Public Function GetSaleDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSaleDtl() Implements PosBeService.GetSaleDtls
        Return MyBase.Channel.GetSaleDtls(dq, ua)
    End Function
    
    ''' <summary>
    ''' Fetches detail lines for one Id, returned as an array.
    ''' </summary>
    Public Function GetSaleDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSaleDtl() Implements PosBeService.GetSaleDtlWithDetails
        Return MyBase.Channel.GetSaleDtlWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of sale detail lines.
    ''' </summary>
    Public Function UpdateSaleDtls(ByVal dto() As PosCommon.dtoSaleDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSaleDtl() Implements PosBeService.UpdateSaleDtls
        Return MyBase.Channel.UpdateSaleDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' Payment list getter, forwarding the DataQuery.
    ''' </summary>
    Public Function GetPymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPymt() Implements PosBeService.GetPymts
        Return MyBase.Channel.GetPymts(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one payment Id.
    ''' </summary>
    Public Function GetPymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPymt() Implements PosBeService.GetPymtWithDetails
        Return MyBase.Channel.GetPymtWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of payment rows. The service's array is the result.
    ''' </summary>
    Public Function UpdatePymts(ByVal dto() As PosCommon.dtoPymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPymt() Implements PosBeService.UpdatePymts
        Return MyBase.Channel.UpdatePymts(dto, ua)
    End Function
    
    ''' <summary>
    ''' Store list getter.
    ''' </summary>
    Public Function GetRefStores(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefStore() Implements PosBeService.GetRefStores
        Return MyBase.Channel.GetRefStores(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one store Id.
    ''' </summary>
    Public Function GetRefStoreWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefStore() Implements PosBeService.GetRefStoreWithDetails
        Return MyBase.Channel.GetRefStoreWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of store rows.
    ''' </summary>
    Public Function UpdateRefStores(ByVal dto() As PosCommon.dtoRefStore, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefStore() Implements PosBeService.UpdateRefStores
        Return MyBase.Channel.UpdateRefStores(dto, ua)
    End Function
    
    ''' <summary>
    ''' Reference sale detail list getter.
    ''' </summary>
    Public Function GetRefSaleDtls(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSaleDtl() Implements PosBeService.GetRefSaleDtls
        Return MyBase.Channel.GetRefSaleDtls(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch by Id for reference sale details.
    ''' </summary>
    Public Function GetRefSaleDtlWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSaleDtl() Implements PosBeService.GetRefSaleDtlWithDetails
        Return MyBase.Channel.GetRefSaleDtlWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of reference sale details.
    ''' </summary>
    Public Function UpdateRefSaleDtls(ByVal dto() As PosCommon.dtoRefSaleDtl, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefSaleDtl() Implements PosBeService.UpdateRefSaleDtls
        Return MyBase.Channel.UpdateRefSaleDtls(dto, ua)
    End Function
    
    ''' <summary>
    ''' Reference payment list getter.
    ''' </summary>
    Public Function GetRefPymts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPymt() Implements PosBeService.GetRefPymts
        Return MyBase.Channel.GetRefPymts(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch by Id for reference payments.
    ''' </summary>
    Public Function GetRefPymtWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPymt() Implements PosBeService.GetRefPymtWithDetails
        Return MyBase.Channel.GetRefPymtWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of reference payments.
    ''' </summary>
    Public Function UpdateRefPymts(ByVal dto() As PosCommon.dtoRefPymt, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPymt() Implements PosBeService.UpdateRefPymts
        Return MyBase.Channel.UpdateRefPymts(dto, ua)
    End Function
    
    ''' <summary>
    ''' Item list getter of type dtoItem.
    ''' </summary>
    Public Function GetItems(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItem() Implements PosBeService.GetItems
        Return MyBase.Channel.GetItems(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one item Id.
    ''' </summary>
    Public Function GetItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItem() Implements PosBeService.GetItemWithDetails
        Return MyBase.Channel.GetItemWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of item rows, forwarded as one call.
    ''' </summary>
    Public Function UpdateItems(ByVal dto() As PosCommon.dtoItem, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoItem() Implements PosBeService.UpdateItems
        Return MyBase.Channel.UpdateItems(dto, ua)
    End Function
    
    ''' <summary>
    ''' UPC list getter.
    ''' </summary>
    Public Function GetUPCs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPC() Implements PosBeService.GetUPCs
        Return MyBase.Channel.GetUPCs(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one UPC Id.
    ''' </summary>
    Public Function GetUPCWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPC() Implements PosBeService.GetUPCWithDetails
        Return MyBase.Channel.GetUPCWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of UPC rows.
    ''' </summary>
    Public Function UpdateUPCs(ByVal dto() As PosCommon.dtoUPC, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoUPC() Implements PosBeService.UpdateUPCs
        Return MyBase.Channel.UpdateUPCs(dto, ua)
    End Function
    
    ''' <summary>
    ''' Price list getter.
    ''' </summary>
    Public Function GetPrices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPrice() Implements PosBeService.GetPrices
        Return MyBase.Channel.GetPrices(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one price Id.
    ''' </summary>
    Public Function GetPriceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPrice() Implements PosBeService.GetPriceWithDetails
        Return MyBase.Channel.GetPriceWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of prices. Nothing here checks ranges or signs of the values before sending.
    ''' </summary>
    Public Function UpdatePrices(ByVal dto() As PosCommon.dtoPrice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoPrice() Implements PosBeService.UpdatePrices
        Return MyBase.Channel.UpdatePrices(dto, ua)
    End Function
    
    ''' <summary>
    ''' Settings list getter.
    ''' </summary>
    Public Function GetSettings(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSetting() Implements PosBeService.GetSettings
        Return MyBase.Channel.GetSettings(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one setting Id.
    ''' </summary>
    Public Function GetSettingWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSetting() Implements PosBeService.GetSettingWithDetails
        Return MyBase.Channel.GetSettingWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Regular settings update. UpdateSettingsForce below has an identical signature, so a call
    ''' site can switch between the two without any compiler warning.
    ''' </summary>
    Public Function UpdateSettings(ByVal dto() As PosCommon.dtoSetting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSetting() Implements PosBeService.UpdateSettings
        Return MyBase.Channel.UpdateSettings(dto, ua)
    End Function
    
    ''' <summary>
    ''' Calls a different contract operation than UpdateSettings with the same arguments. Any
    ''' difference in behaviour between the two is decided by the service.
    ''' </summary>
    Public Function UpdateSettingsForce(ByVal dto() As PosCommon.dtoSetting, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSetting() Implements PosBeService.UpdateSettingsForce
        Return MyBase.Channel.UpdateSettingsForce(dto, ua)
    End Function
    
    ''' <summary>
    ''' Color list getter.
    ''' </summary>
    Public Function GetColors(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoColor() Implements PosBeService.GetColors
        Return MyBase.Channel.GetColors(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one color Id.
    ''' </summary>
    Public Function GetColorWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoColor() Implements PosBeService.GetColorWithDetails
        Return MyBase.Channel.GetColorWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of color rows.
    ''' </summary>
    Public Function UpdateColors(ByVal dto() As PosCommon.dtoColor, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoColor() Implements PosBeService.UpdateColors
        Return MyBase.Channel.UpdateColors(dto, ua)
    End Function
    
    ''' <summary>
    ''' Department list getter.
    ''' </summary>
    Public Function GetDepts(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoDept() Implements PosBeService.GetDepts
        Return MyBase.Channel.GetDepts(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one department Id.
    ''' </summary>
    Public Function GetDeptWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoDept() Implements PosBeService.GetDeptWithDetails
        Return MyBase.Channel.GetDeptWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of department rows.
    ''' </summary>
    Public Function UpdateDepts(ByVal dto() As PosCommon.dtoDept, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoDept() Implements PosBeService.UpdateDepts
        Return MyBase.Channel.UpdateDepts(dto, ua)
    End Function
    
    ''' <summary>
    ''' Category list getter, spelled GetCategorys to match the contract.
    ''' </summary>
    Public Function GetCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCategory() Implements PosBeService.GetCategorys
        Return MyBase.Channel.GetCategorys(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one category Id.
    ''' </summary>
    Public Function GetCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCategory() Implements PosBeService.GetCategoryWithDetails
        Return MyBase.Channel.GetCategoryWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of categories.
    ''' </summary>
    Public Function UpdateCategorys(ByVal dto() As PosCommon.dtoCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoCategory() Implements PosBeService.UpdateCategorys
        Return MyBase.Channel.UpdateCategorys(dto, ua)
    End Function
    
    ''' <summary>
    ''' Sub category list getter.
    ''' </summary>
    Public Function GetSubCategorys(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubCategory() Implements PosBeService.GetSubCategorys
        Return MyBase.Channel.GetSubCategorys(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one sub category Id.
    ''' </summary>
    Public Function GetSubCategoryWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubCategory() Implements PosBeService.GetSubCategoryWithDetails
        Return MyBase.Channel.GetSubCategoryWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of sub categories.
    ''' </summary>
    Public Function UpdateSubCategorys(ByVal dto() As PosCommon.dtoSubCategory, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoSubCategory() Implements PosBeService.UpdateSubCategorys
        Return MyBase.Channel.UpdateSubCategorys(dto, ua)
    End Function
    
    ''' <summary>
    ''' Reference UPC list getter.
    ''' </summary>
    Public Function GetRefUPCs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUPC() Implements PosBeService.GetRefUPCs
        Return MyBase.Channel.GetRefUPCs(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one reference UPC Id.
    ''' </summary>
    Public Function GetRefUPCWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUPC() Implements PosBeService.GetRefUPCWithDetails
        Return MyBase.Channel.GetRefUPCWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of reference UPC rows.
    ''' </summary>
    Public Function UpdateRefUPCs(ByVal dto() As PosCommon.dtoRefUPC, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefUPC() Implements PosBeService.UpdateRefUPCs
        Return MyBase.Channel.UpdateRefUPCs(dto, ua)
    End Function
    
    ''' <summary>
    ''' Reference price list getter.
    ''' </summary>
    Public Function GetRefPrices(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPrice() Implements PosBeService.GetRefPrices
        Return MyBase.Channel.GetRefPrices(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one reference price Id.
    ''' </summary>
    Public Function GetRefPriceWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPrice() Implements PosBeService.GetRefPriceWithDetails
        Return MyBase.Channel.GetRefPriceWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of reference prices.
    ''' </summary>
    Public Function UpdateRefPrices(ByVal dto() As PosCommon.dtoRefPrice, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRefPrice() Implements PosBeService.UpdateRefPrices
        Return MyBase.Channel.UpdateRefPrices(dto, ua)
    End Function
    
    ''' <summary>
    ''' dtoV_Item list getter, forwarding the query and credentials.
    ''' </summary>
    Public Function GetV_Items(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Item() Implements PosBeService.GetV_Items
        Return MyBase.Channel.GetV_Items(dq, ua)
    End Function
    
    ''' <summary>
    ''' Parameter order is Id, ua, StoreID, MultiStore, which differs from GetV_SaleWithDetails,
    ''' where ua comes last. For example, (7, ua, 2, True) reaches the channel as exactly (7, ua, 2,
    ''' True).
    ''' </summary>
    Public Function GetV_ItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth, ByVal StoreID As Integer, ByVal MultiStore As Boolean) As PosCommon.dtoV_Item() Implements PosBeService.GetV_ItemWithDetails
        ' StoreID and MultiStore are passed through without any check that they agree with each
        ' other. How they combine is left to the service.
        Return MyBase.Channel.GetV_ItemWithDetails(Id, ua, StoreID, MultiStore)
    End Function
    
    ''' <summary>
    ''' Batch update of dtoV_Item rows.
    ''' </summary>
    Public Function UpdateV_Items(ByVal dto() As PosCommon.dtoV_Item, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Item() Implements PosBeService.UpdateV_Items
        Return MyBase.Channel.UpdateV_Items(dto, ua)
    End Function
    
    ''' <summary>
    ''' Item sale list getter.
    ''' </summary>
    Public Function GetV_ItemSales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemSale() Implements PosBeService.GetV_ItemSales
        Return MyBase.Channel.GetV_ItemSales(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one item sale Id.
    ''' </summary>
    Public Function GetV_ItemSaleWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemSale() Implements PosBeService.GetV_ItemSaleWithDetails
        Return MyBase.Channel.GetV_ItemSaleWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of item sale rows.
    ''' </summary>
    Public Function UpdateV_ItemSales(ByVal dto() As PosCommon.dtoV_ItemSale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemSale() Implements PosBeService.UpdateV_ItemSales
        Return MyBase.Channel.UpdateV_ItemSales(dto, ua)
    End Function
    
    ''' <summary>
    ''' Monthly item sale list getter, forwarding the DataQuery and UserAuth.
    ''' </summary>
    Public Function GetV_ItemMonthSales(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMonthSale() Implements PosBeService.GetV_ItemMonthSales
        Return MyBase.Channel.GetV_ItemMonthSales(dq, ua)
    End Function
    
    ''' <summary>
    ''' Detail fetch for one monthly item sale Id, returned as an array.
    ''' </summary>
    Public Function GetV_ItemMonthSaleWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMonthSale() Implements PosBeService.GetV_ItemMonthSaleWithDetails
        Return MyBase.Channel.GetV_ItemMonthSaleWithDetails(Id, ua)
    End Function
    
    ''' <summary>
    ''' Batch update of monthly item sale rows. Like every Update method here, it returns the
    ''' service's array and leaves the input unchanged.
    ''' </summary>
    Public Function UpdateV_ItemMonthSales(ByVal dto() As PosCommon.dtoV_ItemMonthSale, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemMonthSale() Implements PosBeService.UpdateV_ItemMonthSales
        Return MyBase.Channel.UpdateV_ItemMonthSales(dto, ua)
    End Function
    
End Class
