Imports PosCommon

''' <summary>
''' Every class in this file has the same shape: one auto-implemented list property and no declared
''' constructor. That leaves each with the implicit parameterless constructor, which serializers
''' that create an instance before filling it depend on. Declaring a constructor with parameters
''' would remove it.
''' </summary>
Public Class dtoscalelocationlist
    ''' <summary>
    ''' The property has no initializer, so the list is Nothing until a caller or deserializer
    ''' assigns it. Code that reads any of these wrappers must check for Nothing before iterating,
    ''' since a missing list and an empty one are different states.
    ''' </summary>
    Public Property scalelocations As List(Of dtoScaleLocation)
End Class

''' <summary>
''' dtosecurityloglist and dtov_securityloglist hold different element types under member names that
''' differ by the "v_" prefix alone, so a payload field named securitylogs fills this wrapper and
''' never the other.
''' </summary>
Public Class dtosecurityloglist
    ''' <summary>
    ''' Assigning a list stores a reference to it, since List(Of T) is a reference type; items added
    ''' later through the caller's own variable also appear here, and two wrappers given the same
    ''' list share one set of elements.
    ''' </summary>
    Public Property securitylogs As List(Of dtoSecurityLog)
End Class

Public Class dtosecurityobjectlist
    ''' <summary>
    ''' List(Of T) keeps insertion order and allows duplicates, and this wrapper does not sort,
    ''' filter or de-duplicate, so elements come back in the order they were added or read in.
    ''' </summary>
    Public Property securityobjects As List(Of dtoSecurityObject)
End Class

''' <summary>
''' Four wrappers in this file carry setting-like elements: this one, dtorefsettinglist,
''' dtov_settinglist and dtoposadminsettinglist. They have different element types and member names,
''' so code that picks a wrapper by member name must match "settings" exactly.
''' </summary>
Public Class dtosettinglist
    ''' <summary>
    ''' The setter is public, so a caller can replace the whole list after the wrapper is built;
    ''' code that kept the old reference keeps reading the old list.
    ''' </summary>
    Public Property settings As List(Of dtoSetting)
End Class

''' <summary>
''' The doubled "s" comes from appending "s" to the element name. The property name is the member
''' name that gets serialized, so renaming it changes the field name both ends of the exchange must
''' agree on.
''' </summary>
Public Class dtoshipmentslist
    ''' <summary>
    ''' List(Of T) accepts Nothing as an element, and this wrapper does not reject it, so a loop
    ''' over shipmentss can meet a Nothing entry even when the list itself is present.
    ''' </summary>
    Public Property shipmentss As List(Of dtoShipments)
End Class

''' <summary>
''' Plurals here are mechanical, not English, so "subcategorys" is the exact member name.
''' </summary>
Public Class dtosubcategorylist
    Public Property subcategorys As List(Of dtoSubCategory)
End Class

''' <summary>
''' dtosubmenuheaderlist and dtosubmenulist are unrelated types to the compiler. Any link between a
''' header and its menus must live in the element types, because neither wrapper refers to the
''' other.
''' </summary>
Public Class dtosubmenuheaderlist
    Public Property submenuheaders As List(Of dtoSubMenuHeader)
End Class

Public Class dtosubmenulist
    ''' <summary>
    ''' Filling submenus leaves submenuheaders in a separate wrapper untouched; sending both needs
    ''' two wrapper instances or an outer type that holds both.
    ''' </summary>
    Public Property submenus As List(Of dtoSubMenu)
End Class

Public Class dtosynclist
    ''' <summary>
    ''' The member name is "syncs", formed by the same appended-"s" rule as the others.
    ''' </summary>
    Public Property syncs As List(Of dtoSync)
End Class

''' <summary>
''' The same naming rule gives a triple "s" here. Keep it as it stands unless every reader and
''' writer of this list changes with it.
''' </summary>
Public Class dtotabletaddresslist
    Public Property tabletaddresss As List(Of dtoTabletAddress)
End Class

''' <summary>
''' The count rows and the count they belong to travel in two wrappers, this one and
''' dtotabletinventorycountlist below; filling one leaves the other's list Nothing.
''' </summary>
Public Class dtotabletinventorycountdtllist
    ''' <summary>
    ''' "dtl" is kept as written in both the class and member name; the member is
    ''' tabletinventorycountdtls with no other change.
    ''' </summary>
    Public Property tabletinventorycountdtls As List(Of dtoTabletInventoryCountDtl)
End Class

Public Class dtotabletinventorycountlist
    Public Property tabletinventorycounts As List(Of dtoTabletInventoryCount)
End Class

''' <summary>
''' tabletitems here and items in dtoitemlist are separate members of separate wrappers, so data
''' written under one name is not found under the other.
''' </summary>
Public Class dtotabletitemlist
    Public Property tabletitems As List(Of dtoTabletItem)
End Class

Public Class dtotabletpricelist
    Public Property tabletprices As List(Of dtoTabletPrice)
End Class

Public Class dtotabletpurchaseorderdtllist
    Public Property tabletpurchaseorderdtls As List(Of dtoTabletPurchaseOrderDtl)
End Class

Public Class dtotabletpurchaseorderlist
    Public Property tabletpurchaseorders As List(Of dtoTabletPurchaseOrder)
End Class

Public Class dtotabletupclist
    Public Property tabletupcs As List(Of dtoTabletUPC)
End Class

Public Class dtotabletvendorpartnolist
    Public Property tabletvendorpartnos As List(Of dtoTabletVendorPartNo)
End Class

Public Class dtotabletvendorslist
    ''' <summary>
    ''' Element name dtoTabletVendors already ends in "s", so lowercasing and appending "s" gives
    ''' tabletvendorss, as with shipmentss.
    ''' </summary>
    Public Property tabletvendorss As List(Of dtoTabletVendors)
End Class

Public Class dtotabletwarehouselist
    Public Property tabletwarehouses As List(Of dtoTabletWarehouse)
End Class

Public Class dtotaxlist
    ''' <summary>
    ''' The mechanical rule turns dtoTax into "taxs"; dtov_taxlist uses v_taxs on the same pattern.
    ''' </summary>
    Public Property taxs As List(Of dtoTax)
End Class

Public Class dtotaxzonelist
    Public Property taxzones As List(Of dtoTaxZone)
End Class

''' <summary>
''' This wrapper and dtoinventoryreceivedtllist differ in member name only by the "tbl_" prefix, and
''' the underscore is part of the identifier, so tbl_inventoryreceivedtls and inventoryreceivedtls
''' are two different fields.
''' </summary>
Public Class dtotbl_inventoryreceivedtllist
    Public Property tbl_inventoryreceivedtls As List(Of dtoTbl_InventoryReceiveDtl)
End Class

Public Class dtotimeperiodlist
    Public Property timeperiods As List(Of dtoTimePeriod)
End Class

Public Class dtotransferdtllist
    Public Property transferdtls As List(Of dtoTransferDtl)
End Class

Public Class dtotransferlist
    Public Property transfers As List(Of dtoTransfer)
End Class

''' <summary>
''' Four wrappers carry UPC-named elements: upcs here, upcsearchs, refupcs and tabletupcs. Each is
''' its own type with its own member, and none converts to another.
''' </summary>
Public Class dtoupclist
    Public Property upcs As List(Of dtoUPC)
End Class

Public Class dtoupcsearchlist
    ''' <summary>
    ''' Element dtoUPCSearch becomes upcsearchs, lowercased with one "s" appended.
    ''' </summary>
    Public Property upcsearchs As List(Of dtoUPCSearch)
End Class

Public Class dtouseractionlist
    Public Property useractions As List(Of dtoUserAction)
End Class

Public Class dtouserobjectlist
    Public Property userobjects As List(Of dtoUserObject)
End Class

Public Class dtouserpasswordlist
    Public Property userpasswords As List(Of dtoUserPassword)
End Class

Public Class dtouserlist
    ''' <summary>
    ''' users, v_users and v_user_contacts belong to three separate wrappers; the underscore in
    ''' v_user_contacts comes from the element name dtoV_User_Contact.
    ''' </summary>
    Public Property users As List(Of dtoUser)
End Class

Public Class dtovendoraddresslist
    ''' <summary>
    ''' "address" plus the appended "s" yields vendoraddresss with three s's; customeraddresss and
    ''' refaddresss follow the same rule and must be spelled that way too.
    ''' </summary>
    Public Property vendoraddresss As List(Of dtoVendorAddress)
End Class

Public Class dtovendorcatalognutritionfactlist
    Public Property vendorcatalognutritionfacts As List(Of dtoVendorCatalogNutritionFact)
End Class

Public Class dtovendorcategorylist
    Public Property vendorcategorys As List(Of dtoVendorCategory)
End Class

Public Class dtovendorchangelist
    Public Property vendorchanges As List(Of dtoVendorChange)
End Class

Public Class dtovendorinvoicedtllist
    Public Property vendorinvoicedtls As List(Of dtoVendorInvoiceDtl)
End Class

Public Class dtovendorinvoiceexpenselist
    Public Property vendorinvoiceexpenses As List(Of dtoVendorInvoiceExpense)
End Class

Public Class dtovendorinvoicelist
    Public Property vendorinvoices As List(Of dtoVendorInvoice)
End Class

Public Class dtovendorpartnolist
    Public Property vendorpartnos As List(Of dtoVendorPartNo)
End Class

''' <summary>
''' Because Visual Basic names ignore letter case, a wrapper must differ from its element type by
''' more than case; the trailing "list" does that here, since dtov_accountingbatchinvoicelist and
''' dtoV_AccountingBatchInvoice differ in that suffix.
''' </summary>
Public Class dtov_accountingbatchinvoicelist
    ''' <summary>
    ''' The lowercase "v_" with its underscore is carried into the member name unchanged, giving
    ''' v_accountingbatchinvoices.
    ''' </summary>
    Public Property v_accountingbatchinvoices As List(Of dtoV_AccountingBatchInvoice)
End Class

Public Class dtov_accountinghousechargelist
    Public Property v_accountinghousecharges As List(Of dtoV_AccountingHouseCharge)
End Class

Public Class dtov_accountinghousepymtlist
    Public Property v_accountinghousepymts As List(Of dtoV_AccountingHousePymt)
End Class

Public Class dtov_accountinginventoryadjustlist
    Public Property v_accountinginventoryadjusts As List(Of dtoV_AccountingInventoryAdjust)
End Class

Public Class dtov_accountinginventorycostadjustlist
    Public Property v_accountinginventorycostadjusts As List(Of dtoV_AccountingInventoryCostAdjust)
End Class

Public Class dtov_accountinginventorycountlist
    Public Property v_accountinginventorycounts As List(Of dtoV_AccountingInventoryCount)
End Class

Public Class dtov_accountingmfgworkorderlist
    Public Property v_accountingmfgworkorders As List(Of dtoV_AccountingMfgWorkOrder)
End Class

Public Class dtov_accountingreceivelist
    Public Property v_accountingreceives As List(Of dtoV_AccountingReceive)
End Class

''' <summary>
''' The same appended "s" rule applies. This name only looks like a typo.
''' </summary>
Public Class dtov_accountingregbaldepositslist
    Public Property v_accountingregbaldepositss As List(Of dtoV_AccountingRegBalDeposits)
End Class

Public Class dtov_accountingregbalsummarylist
    Public Property v_accountingregbalsummarys As List(Of dtoV_AccountingRegBalSummary)
End Class

Public Class dtov_accountingtransferlist
    Public Property v_accountingtransfers As List(Of dtoV_AccountingTransfer)
End Class

Public Class dtov_accountingvendorinvoicelist
    Public Property v_accountingvendorinvoices As List(Of dtoV_AccountingVendorInvoice)
End Class

Public Class dtov_activelocchecklist
    Public Property v_activelocchecks As List(Of dtoV_ActiveLocCheck)
End Class

Public Class dtov_auditlargediscountreportlist
    Public Property v_auditlargediscountreports As List(Of dtoV_AuditLargeDiscountReport)
End Class

''' <summary>
''' The underscore in dtoAccounting_Account survives lowercasing, so the member is
''' accounting_accounts, not accountingaccounts.
''' </summary>
Public Class dtoaccounting_accountlist
    Public Property accounting_accounts As List(Of dtoAccounting_Account)
End Class

Public Class dtoaccountingbatchlist
    ''' <summary>
    ''' dtoAccountingBatch becomes accountingbatchs under the mechanical rule; accountingentrys two
    ''' wrappers down is formed the same way.
    ''' </summary>
    Public Property accountingbatchs As List(Of dtoAccountingBatch)
End Class

Public Class dtoaccountingdeptlist
    Public Property accountingdepts As List(Of dtoAccountingDept)
End Class

Public Class dtoaccountingentrylist
    Public Property accountingentrys As List(Of dtoAccountingEntry)
End Class

Public Class dtoaccountingitemlist
    Public Property accountingitems As List(Of dtoAccountingItem)
End Class

Public Class dtoaccountsetlist
    Public Property accountsets As List(Of dtoAccountSet)
End Class

Public Class dtoappointmentlist
    Public Property appointments As List(Of dtoAppointment)
End Class

Public Class dtoappointmentresourcelist
    Public Property appointmentresources As List(Of dtoAppointmentResource)
End Class

Public Class dtocasecosttoollist
    Public Property casecosttools As List(Of dtoCaseCostTool)
End Class

Public Class dtocashiertimelist
    Public Property cashiertimes As List(Of dtoCashierTime)
End Class

Public Class dtocategorylist
    ''' <summary>
    ''' categorys, vendorcategorys, reportcategorys, optionscategorys and refwebcategorys all follow
    ''' the appended-"s" rule, so a search for "categories" finds none of these members.
    ''' </summary>
    Public Property categorys As List(Of dtoCategory)
End Class

Public Class dtocolorlist
    Public Property colors As List(Of dtoColor)
End Class

Public Class dtocostchangelist
    Public Property costchanges As List(Of dtoCostChange)
End Class

Public Class dtocustgrouplist
    Public Property custgroups As List(Of dtoCustGroup)
End Class

Public Class dtocustomeraddresslist
    ''' <summary>
    ''' The element name ends in "address", so the member has three s's, as with vendoraddresss.
    ''' </summary>
    Public Property customeraddresss As List(Of dtoCustomerAddress)
End Class

Public Class dtocustomercardlist
    Public Property customercards As List(Of dtoCustomerCard)
End Class

Public Class dtocustomernotelist
    Public Property customernotes As List(Of dtoCustomerNote)
End Class

Public Class dtocustomlabelnamelist
    Public Property customlabelnames As List(Of dtoCustomLabelName)
End Class

Public Class dtodeptlist
    Public Property depts As List(Of dtoDept)
End Class

Public Class dtogiftcarddtllist
    Public Property giftcarddtls As List(Of dtoGiftCardDtl)
End Class

Public Class dtogiftcardlist
    Public Property giftcards As List(Of dtoGiftCard)
End Class

''' <summary>
''' The appended-"s" rule would give "imports", which is the reserved Visual Basic keyword used at
''' the top of this file and could serve as a member name only inside brackets. This wrapper breaks
''' the rule: its member is importitems.
''' </summary>
Public Class dtoimportlist
    ''' <summary>
    ''' Code built on the appended-"s" rule must treat this member as the exception, using
    ''' importitems wherever it would otherwise write imports.
    ''' </summary>
    Public Property importitems As List(Of dtoImport)
End Class

Public Class dtoinventoryadjustdtllist
    ''' <summary>
    ''' The adjustment rows and their headers sit in separate wrappers, this one and
    ''' dtoinventoryadjustlist; nothing here keeps the two lists in step.
    ''' </summary>
    Public Property inventoryadjustdtls As List(Of dtoInventoryAdjustDtl)
End Class

Public Class dtoinventoryadjustlist
    Public Property inventoryadjusts As List(Of dtoInventoryAdjust)
End Class

Public Class dtoinventorycountdtllist
    Public Property inventorycountdtls As List(Of dtoInventoryCountDtl)
End Class

Public Class dtoinventorycountlist
    Public Property inventorycounts As List(Of dtoInventoryCount)
End Class

Public Class dtoinventoryinlist
    Public Property inventoryins As List(Of dtoInventoryIn)
End Class

Public Class dtoinventorylocationlist
    Public Property inventorylocations As List(Of dtoInventoryLocation)
End Class

Public Class dtoinventoryoutlist
    Public Property inventoryouts As List(Of dtoInventoryOut)
End Class

Public Class dtoinventoryreceivedtllist
    Public Property inventoryreceivedtls As List(Of dtoInventoryReceiveDtl)
End Class

Public Class dtoinventoryreceivelist
    Public Property inventoryreceives As List(Of dtoInventoryReceive)
End Class

Public Class dtoinvoicedtlkitlist
    Public Property invoicedtlkits As List(Of dtoInvoiceDtlKit)
End Class

''' <summary>
''' dtoinvoicedtllist, dtoinvoicedtlkitlist, dtoinvoicelist and dtoinvoiceloclist are four
''' independent wrappers. Deserializing one does not fill the others, and a Nothing list in one says
''' nothing about the rest.
''' </summary>
Public Class dtoinvoicedtllist
    Public Property invoicedtls As List(Of dtoInvoiceDtl)
End Class

Public Class dtoinvoicelist
    Public Property invoices As List(Of dtoInvoice)
End Class

Public Class dtoinvoiceloclist
    Public Property invoicelocs As List(Of dtoInvoiceLoc)
End Class

Public Class dtoitemcostlist
    Public Property itemcosts As List(Of dtoItemCost)
End Class

Public Class dtoitemimagelist
    Public Property itemimages As List(Of dtoItemImage)
End Class

Public Class dtoitemlist
    ''' <summary>
    ''' wrapper.items(0) indexes the list through List(Of T)'s default Item property. With a
    ''' two-element list, items(1) returns the second element, and items(2) throws
    ''' ArgumentOutOfRangeException; if items is Nothing, the same call throws
    ''' NullReferenceException first.
    ''' </summary>
    Public Property items As List(Of dtoItem)
End Class

Public Class dtoitemlocationlist
    Public Property itemlocations As List(Of dtoItemLocation)
End Class

Public Class dtoitemlookuplist
    Public Property itemlookups As List(Of dtoItemLookup)
End Class

Public Class dtoitemoptionlist
    Public Property itemoptions As List(Of dtoItemOption)
End Class

Public Class dtoitemvendorlist
    Public Property itemvendors As List(Of dtoItemVendor)
End Class

Public Class dtokeymaplist
    Public Property keymaps As List(Of dtoKeyMap)
End Class

Public Class dtokitlist
    ''' <summary>
    ''' kits, orderkits and invoicedtlkits are separate members on separate wrappers, though all
    ''' three names end in "kits".
    ''' </summary>
    Public Property kits As List(Of dtoKit)
End Class

Public Class dtolotdtllist
    Public Property lotdtls As List(Of dtoLotDtl)
End Class

Public Class dtolotlist
    Public Property lots As List(Of dtoLot)
End Class

Public Class dtomanagersessionlist
    Public Property managersessions As List(Of dtoManagerSession)
End Class

Public Class dtomfgorderdtllist
    Public Property mfgorderdtls As List(Of dtoMfgOrderDtl)
End Class

Public Class dtomfgorderlist
    Public Property mfgorders As List(Of dtoMfgOrder)
End Class

Public Class dtominmaxlist
    ''' <summary>
    ''' dtoMinMax becomes minmaxs; dtov_itemminmaxlist and dtov_minmaxmasschangelist carry their own
    ''' members, v_itemminmaxs and v_minmaxmasschanges.
    ''' </summary>
    Public Property minmaxs As List(Of dtoMinMax)
End Class

Public Class dtomixmatchcriterialist
    Public Property mixmatchcriterias As List(Of dtoMixMatchCriteria)
End Class

Public Class dtomixmatchlist
    ''' <summary>
    ''' dtoMixMatch becomes mixmatchs, and its criteria live under mixmatchcriterias in the wrapper
    ''' just above.
    ''' </summary>
    Public Property mixmatchs As List(Of dtoMixMatch)
End Class

Public Class dtoopenvendorinvoiceitemlist
    Public Property openvendorinvoiceitems As List(Of dtoOpenVendorInvoiceItem)
End Class

Public Class dtooptionscategorylist
    Public Property optionscategorys As List(Of dtoOptionsCategory)
End Class

Public Class dtooptionsvalueslist
    ''' <summary>
    ''' dtoOptionsValues already ends in "s", so the member is optionsvaluess with a doubled s.
    ''' </summary>
    Public Property optionsvaluess As List(Of dtoOptionsValues)
End Class

Public Class dtoorderkitlist
    Public Property orderkits As List(Of dtoOrderKit)
End Class

Public Class dtoposadminsettinglist
    Public Property posadminsettings As List(Of dtoPosAdminSetting)
End Class

Public Class dtopricelist
    Public Property prices As List(Of dtoPrice)
End Class

Public Class dtopromoitemlist
    Public Property promoitems As List(Of dtoPromoItem)
End Class

Public Class dtopromolist
    Public Property promos As List(Of dtoPromo)
End Class

Public Class dtopunchlist
    ''' <summary>
    ''' The mechanical rule turns dtoPunch into punchs; refpunchs and refpunchtypes below are formed
    ''' the same way.
    ''' </summary>
    Public Property punchs As List(Of dtoPunch)
End Class

Public Class dtopurchaseorderdtllist
    Public Property purchaseorderdtls As List(Of dtoPurchaseOrderDtl)
End Class

Public Class dtopurchaseorderlist
    Public Property purchaseorders As List(Of dtoPurchaseOrder)
End Class

Public Class dtopurchasetoolitemdtllist
    Public Property purchasetoolitemdtls As List(Of dtoPurchaseToolItemDtl)
End Class

Public Class dtopurchasetoolsaledtllist
    Public Property purchasetoolsaledtls As List(Of dtoPurchaseToolSaleDtl)
End Class

Public Class dtopurchasetoolwarehousedtllist
    Public Property purchasetoolwarehousedtls As List(Of dtoPurchaseToolWarehouseDtl)
End Class

Public Class dtopymtlist
    ''' <summary>
    ''' "pymt" is kept as written; the member is pymts, and v_pymtdtls and v_customerpymts use the
    ''' same fragment.
    ''' </summary>
    Public Property pymts As List(Of dtoPymt)
End Class

Public Class dtoreceivelocatorlist
    Public Property receivelocators As List(Of dtoReceiveLocator)
End Class

Public Class dtorefaccountingpaycodeslist
    ''' <summary>
    ''' dtoRefAccountingPayCodes ends in "s", so the member doubles it: refaccountingpaycodess.
    ''' </summary>
    Public Property refaccountingpaycodess As List(Of dtoRefAccountingPayCodes)
End Class

Public Class dtorefaddresslist
    Public Property refaddresss As List(Of dtoRefAddress)
End Class

Public Class dtorefadjustlist
    Public Property refadjusts As List(Of dtoRefAdjust)
End Class

Public Class dtorefadjuststslist
    ''' <summary>
    ''' "sts" plus the appended "s" gives refadjuststss; refcountstss, refinvoicestss,
    ''' refreceivestss and the other "sts" wrappers end the same way.
    ''' </summary>
    Public Property refadjuststss As List(Of dtoRefAdjustSts)
End Class

Public Class dtorefarchivedblist
    Public Property refarchivedbs As List(Of dtoRefArchiveDB)
End Class

Public Class dtorefcardcolist
    Public Property refcardcos As List(Of dtoRefCardCo)
End Class

Public Class dtorefcountstslist
    Public Property refcountstss As List(Of dtoRefCountSts)
End Class

Public Class dtorefcustgrouplist
    Public Property refcustgroups As List(Of dtoRefCustGroup)
End Class

Public Class dtorefcustomerlist
    Public Property refcustomers As List(Of dtoRefCustomer)
End Class

Public Class dtorefcustomlabelnamelist
    Public Property refcustomlabelnames As List(Of dtoRefCustomLabelName)
End Class

Public Class dtorefcustomlist
    Public Property refcustoms As List(Of dtoRefCustom)
End Class

Public Class dtorefcustomuserdropdown13list
    ''' <summary>
    ''' The element type is written dtorefCustomUserDropdown13 with a lowercase "r", while
    ''' dtoRefCustomUserDropdown1 uses uppercase. Visual Basic resolves type names without regard to
    ''' case, so both spellings bind the same way, and the member name refcustomuserdropdown13s is
    ''' unaffected.
    ''' </summary>
    Public Property refcustomuserdropdown13s As List(Of dtorefCustomUserDropdown13)
End Class

Public Class dtorefcustomuserdropdown14list
    Public Property refcustomuserdropdown14s As List(Of dtorefCustomUserDropdown14)
End Class

Public Class dtorefcustomuserdropdown17list
    Public Property refcustomuserdropdown17s As List(Of dtorefCustomUserDropdown17)
End Class

Public Class dtorefcustomuserdropdown1list
    ''' <summary>
    ''' Declaration order follows text sorting, which puts dropdown13 before dropdown1 because "3"
    ''' sorts before "l" in "1list". The order of declarations in a file has no effect on the
    ''' compiled types or their members.
    ''' </summary>
    Public Property refcustomuserdropdown1s As List(Of dtoRefCustomUserDropdown1)
End Class

Public Class dtorefcustomuserdropdown27list
    Public Property refcustomuserdropdown27s As List(Of dtoRefCustomUserDropdown27)
End Class

Public Class dtorefcustomuserdropdown28list
    ''' <summary>
    ''' This element type also uses the lowercase-"r" spelling; as with the dropdown13 wrapper, the
    ''' case of a type name changes neither binding nor the member name.
    ''' </summary>
    Public Property refcustomuserdropdown28s As List(Of dtorefCustomUserDropdown28)
End Class

Public Class dtorefcustomuserdropdown2list
    Public Property refcustomuserdropdown2s As List(Of dtoRefCustomUserDropdown2)
End Class

Public Class dtorefcustomuserdropdown3list
    Public Property refcustomuserdropdown3s As List(Of dtoRefCustomUserDropdown3)
End Class

Public Class dtorefcustomuserdropdown4list
    Public Property refcustomuserdropdown4s As List(Of dtoRefCustomUserDropdown4)
End Class

Public Class dtorefcustomuserdropdown5list
    Public Property refcustomuserdropdown5s As List(Of dtoRefCustomUserDropdown5)
End Class

Public Class dtorefcustomuserdropdown6list
    Public Property refcustomuserdropdown6s As List(Of dtoRefCustomUserDropdown6)
End Class

Public Class dtorefcustomuserdropdown7list
    Public Property refcustomuserdropdown7s As List(Of dtoRefCustomUserDropdown7)
End Class

Public Class dtorefcustomuserdropdown8list
    Public Property refcustomuserdropdown8s As List(Of dtoRefCustomUserDropdown8)
End Class

Public Class dtorefdiscountlevellist
    Public Property refdiscountlevels As List(Of dtoRefDiscountLevel)
End Class

Public Class dtorefdiscounttypelist
    Public Property refdiscounttypes As List(Of dtoRefDiscountType)
End Class

Public Class dtorefimporttypelist
    Public Property refimporttypes As List(Of dtoRefImportType)
End Class

Public Class dtorefinvoicestslist
    Public Property refinvoicestss As List(Of dtoRefInvoiceSts)
End Class

Public Class dtorefitemlist
    Public Property refitems As List(Of dtoRefItem)
End Class

Public Class dtorefkeyactionlist
    Public Property refkeyactions As List(Of dtoRefKeyAction)
End Class

Public Class dtoreflocbinlist
    Public Property reflocbins As List(Of dtoRefLocBin)
End Class

Public Class dtorefloclevellist
    Public Property refloclevels As List(Of dtoRefLocLevel)
End Class

Public Class dtoreflocrowlist
    Public Property reflocrows As List(Of dtoRefLocRow)
End Class

Public Class dtorefmfgorderstslist
    Public Property refmfgorderstss As List(Of dtoRefMfgOrderSts)
End Class

Public Class dtorefmfgtypelist
    Public Property refmfgtypes As List(Of dtoRefMfgType)
End Class

Public Class dtorefmixmatchcriterialist
    Public Property refmixmatchcriterias As List(Of dtoRefMixMatchCriteria)
End Class

Public Class dtorefmixmatchlist
    Public Property refmixmatchs As List(Of dtoRefMixMatch)
End Class

Public Class dtorefnutritionfactslist
    ''' <summary>
    ''' dtoRefNutritionFacts ends in "s", giving refnutritionfactss, while dtov_nutritionfactlist
    ''' uses v_nutritionfacts from a singular element name.
    ''' </summary>
    Public Property refnutritionfactss As List(Of dtoRefNutritionFacts)
End Class

Public Class dtorefposadminsettinglist
    Public Property refposadminsettings As List(Of dtoRefPOSAdminSetting)
End Class

Public Class dtorefpostslist
    ''' <summary>
    ''' The member is the element name lowercased with "s" appended: refpostss.
    ''' </summary>
    Public Property refpostss As List(Of dtoRefPOSts)
End Class

Public Class dtorefpricelist
    Public Property refprices As List(Of dtoRefPrice)
End Class

Public Class dtorefpromotypelist
    Public Property refpromotypes As List(Of dtoRefPromoType)
End Class

Public Class dtorefpunchlist
    Public Property refpunchs As List(Of dtoRefPunch)
End Class

Public Class dtorefpunchtypelist
    Public Property refpunchtypes As List(Of dtoRefPunchType)
End Class

Public Class dtorefpymtlist
    Public Property refpymts As List(Of dtoRefPymt)
End Class

Public Class dtorefreceivestslist
    Public Property refreceivestss As List(Of dtoRefReceiveSts)
End Class

Public Class dtorefsaledtllist
    Public Property refsaledtls As List(Of dtoRefSaleDtl)
End Class

Public Class dtorefscalebatchstatuslist
    ''' <summary>
    ''' "status" plus "s" gives refscalebatchstatuss.
    ''' </summary>
    Public Property refscalebatchstatuss As List(Of dtoRefScaleBatchStatus)
End Class

Public Class dtorefscaledeptlist
    Public Property refscaledepts As List(Of dtoRefScaleDept)
End Class

Public Class dtorefscalelocationtypelist
    Public Property refscalelocationtypes As List(Of dtoRefScaleLocationType)
End Class

Public Class dtorefsecuritytypelist
    Public Property refsecuritytypes As List(Of dtoRefSecurityType)
End Class

Public Class dtorefsettinglist
    Public Property refsettings As List(Of dtoRefSetting)
End Class

Public Class dtorefshiptypelist
    Public Property refshiptypes As List(Of dtoRefShipType)
End Class

Public Class dtorefstorelist
    Public Property refstores As List(Of dtoRefStore)
End Class

Public Class dtoreftermlist
    Public Property refterms As List(Of dtoRefTerm)
End Class

Public Class dtoreftickettypelist
    Public Property reftickettypes As List(Of dtoRefTicketType)
End Class

Public Class dtoreftransferstslist
    Public Property reftransferstss As List(Of dtoRefTransferSts)
End Class

Public Class dtorefunitlist
    Public Property refunits As List(Of dtoRefUnit)
End Class

Public Class dtorefupclist
    Public Property refupcs As List(Of dtoRefUPC)
End Class

Public Class dtorefvarianttypeslist
    ''' <summary>
    ''' dtoRefVariantTypes ends in "s", so the member is refvarianttypess; refwebtagss below is
    ''' formed the same way.
    ''' </summary>
    Public Property refvarianttypess As List(Of dtoRefVariantTypes)
End Class

Public Class dtorefvendorinvoiceexpenselist
    Public Property refvendorinvoiceexpenses As List(Of dtoRefVendorInvoiceExpense)
End Class

Public Class dtorefvendorinvoicestslist
    Public Property refvendorinvoicestss As List(Of dtoRefVendorInvoiceSts)
End Class

Public Class dtorefwarehouseloctypelist
    Public Property refwarehouseloctypes As List(Of dtoRefWarehouseLocType)
End Class

Public Class dtorefwebcategorylist
    Public Property refwebcategorys As List(Of dtoRefWebCategory)
End Class

Public Class dtorefwebtagslist
    Public Property refwebtagss As List(Of dtoRefWebTags)
End Class

Public Class dtorefwebtemplatelist
    Public Property refwebtemplates As List(Of dtoRefWebTemplate)
End Class

Public Class dtorefzonelist
    Public Property refzones As List(Of dtoRefZone)
End Class

Public Class dtoregbalbatchdepositlist
    Public Property regbalbatchdeposits As List(Of dtoRegBalBatchDeposit)
End Class

Public Class dtoregbalbatchsettlelist
    Public Property regbalbatchsettles As List(Of dtoRegBalBatchSettle)
End Class

Public Class dtoregbalbatchsetupdtllist
    Public Property regbalbatchsetupdtls As List(Of dtoRegBalBatchSetupDtl)
End Class

Public Class dtoregbalbatchsetuplist
    Public Property regbalbatchsetups As List(Of dtoRegBalBatchSetup)
End Class

Public Class dtoregbalbillbreakdownlist
    Public Property regbalbillbreakdowns As List(Of dtoRegBalBillBreakDown)
End Class

Public Class dtoregbalcardpymtlist
    Public Property regbalcardpymts As List(Of dtoRegBalCardPymt)
End Class

Public Class dtoregbalchecklist
    Public Property regbalchecks As List(Of dtoRegBalCheck)
End Class

Public Class dtoregballist
    ''' <summary>
    ''' The class name reads as regbal plus "list", so the member is regbals.
    ''' </summary>
    Public Property regbals As List(Of dtoRegBal)
End Class

Public Class dtoregbalnoncardpymtlist
    Public Property regbalnoncardpymts As List(Of dtoRegBalNonCardPymt)
End Class

Public Class dtoregbalsummarylist
    Public Property regbalsummarys As List(Of dtoRegBalSummary)
End Class

Public Class dtoreglist
    ''' <summary>
    ''' regs here and v_regs in dtov_reglist are different members of different wrappers.
    ''' </summary>
    Public Property regs As List(Of dtoReg)
End Class

Public Class dtoreportcategorylist
    Public Property reportcategorys As List(Of dtoReportCategory)
End Class

Public Class dtoreportnamelist
    Public Property reportnames As List(Of dtoReportName)
End Class

Public Class dtoreportparamlist
    Public Property reportparams As List(Of dtoReportParam)
End Class

Public Class dtoreportsortparamlist
    Public Property reportsortparams As List(Of dtoReportSortParam)
End Class

Public Class dtosaledtllist
    Public Property saledtls As List(Of dtoSaleDtl)
End Class

Public Class dtosalelist
    ''' <summary>
    ''' sales here is not the same member as v_sales in dtov_salelist or v_saless in dtov_saleslist;
    ''' the three wrappers share no type and do not convert into one another.
    ''' </summary>
    Public Property sales As List(Of dtoSale)
End Class

Public Class dtosalessumbydatelist
    Public Property salessumbydates As List(Of dtoSalesSumByDate)
End Class

Public Class dtoscalebatchdetaillist
    Public Property scalebatchdetails As List(Of dtoScaleBatchDetail)
End Class

Public Class dtoscalebatchlist
    Public Property scalebatchs As List(Of dtoScaleBatch)
End Class

Public Class dtov_auditpriceoverridesreportlist
    ''' <summary>
    ''' The audit report wrappers from here down follow the same shape as
    ''' dtov_auditlargediscountreportlist above; the order in which they are declared has no effect.
    ''' </summary>
    Public Property v_auditpriceoverridesreports As List(Of dtoV_AuditPriceOverridesReport)
End Class

Public Class dtov_auditremoveditemsreportlist
    Public Property v_auditremoveditemsreports As List(Of dtoV_AuditRemovedItemsReport)
End Class

Public Class dtov_auditreturnsalesreportlist
    Public Property v_auditreturnsalesreports As List(Of dtoV_AuditReturnSalesReport)
End Class

Public Class dtov_auditvoidedsalesreportlist
    Public Property v_auditvoidedsalesreports As List(Of dtoV_AuditVoidedSalesReport)
End Class

Public Class dtov_batchtotallist
    Public Property v_batchtotals As List(Of dtoV_BatchTotal)
End Class

Public Class dtov_costlist
    Public Property v_costs As List(Of dtoV_Cost)
End Class

Public Class dtov_currentspecialpricesreportlist
    Public Property v_currentspecialpricesreports As List(Of dtoV_CurrentSpecialPricesReport)
End Class

Public Class dtov_customer_contactlist
    Public Property v_customer_contacts As List(Of dtoV_Customer_Contact)
End Class

Public Class dtov_customerlist
    Public Property v_customers As List(Of dtoV_Customer)
End Class

Public Class dtov_customerlookuplist
    Public Property v_customerlookups As List(Of dtoV_CustomerLookup)
End Class

Public Class dtov_customerpaymentbalancereportlist
    Public Property v_customerpaymentbalancereports As List(Of dtoV_CustomerPaymentBalanceReport)
End Class

Public Class dtov_customerpymtbalancelist
    Public Property v_customerpymtbalances As List(Of dtoV_CustomerPymtBalance)
End Class

Public Class dtov_customerpymtbalancelitelist
    Public Property v_customerpymtbalancelites As List(Of dtoV_CustomerPymtBalanceLite)
End Class

Public Class dtov_customerpymtlist
    Public Property v_customerpymts As List(Of dtoV_CustomerPymt)
End Class

Public Class dtov_customersalesbysalespersonreportlist
    Public Property v_customersalesbysalespersonreports As List(Of dtoV_CustomerSalesBySalesPersonReport)
End Class

Public Class dtov_customersalesdetailreportlist
    Public Property v_customersalesdetailreports As List(Of dtoV_CustomerSalesDetailReport)
End Class

Public Class dtov_customersalesreportlist
    Public Property v_customersalesreports As List(Of dtoV_CustomerSalesReport)
End Class

Public Class dtov_customlabelnamelist
    Public Property v_customlabelnames As List(Of dtoV_CustomLabelName)
End Class

Public Class dtov_dashboardlist
    Public Property v_dashboards As List(Of dtoV_Dashboard)
End Class

Public Class dtov_deadstockreportlist
    Public Property v_deadstockreports As List(Of dtoV_DeadStockReport)
End Class

Public Class dtov_deptsalestotallist
    ''' <summary>
    ''' dtov_deptsalestotallist carries v_deptsalestotals; an element list of totals is still a
    ''' plain list here, so any totaling is done by whoever fills it, not by the wrapper.
    ''' </summary>
    Public Property v_deptsalestotals As List(Of dtoV_DeptSalesTotal)
End Class

Public Class dtov_discountsummaryreportlist
    Public Property v_discountsummaryreports As List(Of dtoV_DiscountSummaryReport)
End Class

Public Class dtov_giftcardactivityreportlist
    Public Property v_giftcardactivityreports As List(Of dtoV_GiftCardActivityReport)
End Class

Public Class dtov_giftcardbalancesreportlist
    Public Property v_giftcardbalancesreports As List(Of dtoV_GiftCardBalancesReport)
End Class

Public Class dtov_giftcarddailyreportlist
    Public Property v_giftcarddailyreports As List(Of dtoV_GiftCardDailyReport)
End Class

Public Class dtov_groupbyvendorsalesreportlist
    Public Property v_groupbyvendorsalesreports As List(Of dtoV_GroupByVendorSalesReport)
End Class

Public Class dtov_housechargedailyreportlist
    Public Property v_housechargedailyreports As List(Of dtoV_HouseChargeDailyReport)
End Class

Public Class dtov_housepymtsaledtllist
    Public Property v_housepymtsaledtls As List(Of dtoV_HousePymtSaleDtl)
End Class

Public Class dtov_inventory_itemslist
    ''' <summary>
    ''' dtoV_Inventory_Items ends in "s", so the member doubles it to v_inventory_itemss, keeping
    ''' the inner underscore.
    ''' </summary>
    Public Property v_inventory_itemss As List(Of dtoV_Inventory_Items)
End Class

Public Class dtov_inventoryactivityreportlist
    Public Property v_inventoryactivityreports As List(Of dtoV_InventoryActivityReport)
End Class

Public Class dtov_inventoryadjustbyaccountsetreportlist
    Public Property v_inventoryadjustbyaccountsetreports As List(Of dtoV_InventoryAdjustByAccountSetReport)
End Class

Public Class dtov_inventoryadjustdtlreportlist
    Public Property v_inventoryadjustdtlreports As List(Of dtoV_InventoryAdjustDtlReport)
End Class

Public Class dtov_inventoryadjustmentreportlist
    Public Property v_inventoryadjustmentreports As List(Of dtoV_InventoryAdjustmentReport)
End Class

Public Class dtov_inventoryadjustsummaryreportlist
    Public Property v_inventoryadjustsummaryreports As List(Of dtoV_InventoryAdjustSummaryReport)
End Class

Public Class dtov_inventorychangebyaccountsetreportlist
    Public Property v_inventorychangebyaccountsetreports As List(Of dtoV_InventoryChangeByAccountSetReport)
End Class

Public Class dtov_inventorycountreportlist
    Public Property v_inventorycountreports As List(Of dtoV_InventoryCountReport)
End Class

Public Class dtov_inventoryexpirationreportlist
    Public Property v_inventoryexpirationreports As List(Of dtoV_InventoryExpirationReport)
End Class

Public Class dtov_inventoryitemsbylocationlist
    Public Property v_inventoryitemsbylocations As List(Of dtoV_InventoryItemsByLocation)
End Class

Public Class dtov_inventoryitemsreceivingreportlist
    Public Property v_inventoryitemsreceivingreports As List(Of dtoV_InventoryItemsReceivingReport)
End Class

Public Class dtov_inventorylist
    ''' <summary>
    ''' v_inventorys here, v_inventory_itemss and v_warehouse_inventorys are separate members, and a
    ''' field named for one is not read into another.
    ''' </summary>
    Public Property v_inventorys As List(Of dtoV_Inventory)
End Class

Public Class dtov_inventorylocationamountlist
    Public Property v_inventorylocationamounts As List(Of dtoV_InventoryLocationAmount)
End Class

Public Class dtov_inventorylocationamountsummarylist
    Public Property v_inventorylocationamountsummarys As List(Of dtoV_InventoryLocationAmountSummary)
End Class

Public Class dtov_inventorylocatorlist
    Public Property v_inventorylocators As List(Of dtoV_InventoryLocator)
End Class

Public Class dtov_inventorylocatorwarehouselist
    Public Property v_inventorylocatorwarehouses As List(Of dtoV_InventoryLocatorWarehouse)
End Class

Public Class dtov_inventoryreceiptreportlist
    Public Property v_inventoryreceiptreports As List(Of dtoV_InventoryReceiptReport)
End Class

Public Class dtov_inventoryreceiveactivitylist
    Public Property v_inventoryreceiveactivitys As List(Of dtoV_InventoryReceiveActivity)
End Class

Public Class dtov_inventorysystemadjustedtozeroreportlist
    Public Property v_inventorysystemadjustedtozeroreports As List(Of dtoV_InventorySystemAdjustedToZeroReport)
End Class

Public Class dtov_inventorytransferactivitylist
    Public Property v_inventorytransferactivitys As List(Of dtoV_InventoryTransferActivity)
End Class

Public Class dtov_inventoryturnsbycategoryreportlist
    Public Property v_inventoryturnsbycategoryreports As List(Of dtoV_InventoryTurnsByCategoryReport)
End Class

Public Class dtov_inventoryvaluationbyaccountreportlist
    Public Property v_inventoryvaluationbyaccountreports As List(Of dtoV_InventoryValuationByAccountReport)
End Class

Public Class dtov_inventoryvaluationbyitemreportlist
    Public Property v_inventoryvaluationbyitemreports As List(Of dtoV_InventoryValuationByItemReport)
End Class

Public Class dtov_inventoryvaluebywarehousereportlist
    Public Property v_inventoryvaluebywarehousereports As List(Of dtoV_InventoryValueByWarehouseReport)
End Class

Public Class dtov_invoiceitemtagslist
    Public Property v_invoiceitemtagss As List(Of dtoV_InvoiceItemTags)
End Class

Public Class dtov_itemdepreciationlist
    Public Property v_itemdepreciations As List(Of dtoV_ItemDepreciation)
End Class

Public Class dtov_iteminventoryactivitylist
    Public Property v_iteminventoryactivitys As List(Of dtoV_ItemInventoryActivity)
End Class

Public Class dtov_itemlastcountlitelist
    Public Property v_itemlastcountlites As List(Of dtoV_ItemLastCountLite)
End Class

Public Class dtov_itemlastsoldlitelist
    Public Property v_itemlastsoldlites As List(Of dtoV_ItemLastSoldLite)
End Class

Public Class dtov_itemlist
    ''' <summary>
    ''' v_items holds dtoV_Item elements and is separate from items in dtoitemlist; both can be
    ''' indexed by position, for example v_items(0) for the first element once the list is set.
    ''' </summary>
    Public Property v_items As List(Of dtoV_Item)
End Class

Public Class dtov_itemlocatorlist
    Public Property v_itemlocators As List(Of dtoV_ItemLocator)
End Class

Public Class dtov_itemminmaxlist
    Public Property v_itemminmaxs As List(Of dtoV_ItemMinMax)
End Class

Public Class dtov_itemmonthsalelist
    Public Property v_itemmonthsales As List(Of dtoV_ItemMonthSale)
End Class

Public Class dtov_itemoptionslitelist
    Public Property v_itemoptionslites As List(Of dtoV_ItemOptionsLite)
End Class

Public Class dtov_itemsalelist
    Public Property v_itemsales As List(Of dtoV_ItemSale)
End Class

Public Class dtov_itemsbywarehouselocationreportlist
    Public Property v_itemsbywarehouselocationreports As List(Of dtoV_ItemsByWarehouseLocationReport)
End Class

Public Class dtov_last_order_datelist
    Public Property v_last_order_dates As List(Of dtoV_Last_Order_Date)
End Class

Public Class dtov_last_rcvdlist
    Public Property v_last_rcvds As List(Of dtoV_Last_Rcvd)
End Class

Public Class dtov_lotdtllist
    Public Property v_lotdtls As List(Of dtoV_LotDtl)
End Class

Public Class dtov_lotlist
    Public Property v_lots As List(Of dtoV_Lot)
End Class

Public Class dtov_lottotalslist
    ''' <summary>
    ''' dtoV_LotTotals ends in "s", giving v_lottotalss.
    ''' </summary>
    Public Property v_lottotalss As List(Of dtoV_LotTotals)
End Class

Public Class dtov_mfg_lovlist
    ''' <summary>
    ''' "lov" is kept as written in v_mfg_lovs, and the underscore from dtoV_Mfg_Lov stays in place.
    ''' </summary>
    Public Property v_mfg_lovs As List(Of dtoV_Mfg_Lov)
End Class

Public Class dtov_mfgdiscountlist
    Public Property v_mfgdiscounts As List(Of dtoV_MfgDiscount)
End Class

Public Class dtov_mfgorderreportlist
    Public Property v_mfgorderreports As List(Of dtoV_MfgOrderReport)
End Class

Public Class dtov_minmaxmasschangelist
    Public Property v_minmaxmasschanges As List(Of dtoV_MinMaxMassChange)
End Class

Public Class dtov_miscitemreportslist
    ''' <summary>
    ''' dtoV_MiscItemReports ends in "s", so the member is v_miscitemreportss.
    ''' </summary>
    Public Property v_miscitemreportss As List(Of dtoV_MiscItemReports)
End Class

Public Class dtov_mixmatchcriteriadtllist
    Public Property v_mixmatchcriteriadtls As List(Of dtoV_MixMatchCriteriaDtl)
End Class

Public Class dtov_nutritionfactlist
    Public Property v_nutritionfacts As List(Of dtoV_NutritionFact)
End Class

Public Class dtov_openreceivingdocslist
    ''' <summary>
    ''' The element name ends in "s", so the member is v_openreceivingdocss with a doubled s.
    ''' </summary>
    Public Property v_openreceivingdocss As List(Of dtoV_OpenReceivingDocs)
End Class

Public Class dtov_openreceivingsummaryreportlist
    Public Property v_openreceivingsummaryreports As List(Of dtoV_OpenReceivingSummaryReport)
End Class

Public Class dtov_openregisterbalancingreportlist
    Public Property v_openregisterbalancingreports As List(Of dtoV_OpenRegisterBalancingReport)
End Class

Public Class dtov_optionvaluelist
    Public Property v_optionvalues As List(Of dtoV_OptionValue)
End Class

''' <summary>
''' The element name ends in "list", so the wrapper name repeats it as dtov_partslistlist; the
''' member is v_partslists.
''' </summary>
Public Class dtov_partslistlist
    Public Property v_partslists As List(Of dtoV_PartsList)
End Class

Public Class dtov_paymentsreportlist
    Public Property v_paymentsreports As List(Of dtoV_PaymentsReport)
End Class

Public Class dtov_paymenttotallist
    Public Property v_paymenttotals As List(Of dtoV_PaymentTotal)
End Class

Public Class dtov_payoutsreportlist
    Public Property v_payoutsreports As List(Of dtoV_PayoutsReport)
End Class

Public Class dtov_picklistdetaillist
    Public Property v_picklistdetails As List(Of dtoV_PickListDetail)
End Class

Public Class dtov_picklistgetitemlist
    Public Property v_picklistgetitems As List(Of dtoV_PickListGetItem)
End Class

Public Class dtov_picklistitemlist
    Public Property v_picklistitems As List(Of dtoV_PickListItem)
End Class

Public Class dtov_poreceivesheetreportlist
    Public Property v_poreceivesheetreports As List(Of dtoV_POReceiveSheetReport)
End Class

Public Class dtov_pos_settings_managerlist
    Public Property v_pos_settings_managers As List(Of dtoV_Pos_Settings_Manager)
End Class

Public Class dtov_posjournallocatorlist
    Public Property v_posjournallocators As List(Of dtoV_PosJournalLocator)
End Class

Public Class dtov_price_changelist
    Public Property v_price_changes As List(Of dtoV_Price_Change)
End Class

Public Class dtov_pricesstartingendingreportlist
    Public Property v_pricesstartingendingreports As List(Of dtoV_PricesStartingEndingReport)
End Class

Public Class dtov_productionlist
    Public Property v_productions As List(Of dtoV_Production)
End Class

Public Class dtov_promoitemslist
    Public Property v_promoitemss As List(Of dtoV_PromoItems)
End Class

Public Class dtov_promosalesbyitemreportlist
    Public Property v_promosalesbyitemreports As List(Of dtoV_PromoSalesByItemReport)
End Class

Public Class dtov_promptfordescsaledtlreportlist
    Public Property v_promptfordescsaledtlreports As List(Of dtoV_PromptForDescSaleDtlReport)
End Class

Public Class dtov_punchauditreportlist
    Public Property v_punchauditreports As List(Of dtoV_PunchAuditReport)
End Class

Public Class dtov_punchdateslist
    ''' <summary>
    ''' dtoV_PunchDates ends in "s", giving v_punchdatess.
    ''' </summary>
    Public Property v_punchdatess As List(Of dtoV_PunchDates)
End Class

Public Class dtov_puncheslistreportlist
    Public Property v_puncheslistreports As List(Of dtoV_PunchesListReport)
End Class

Public Class dtov_pymtdtllist
    Public Property v_pymtdtls As List(Of dtoV_PymtDtl)
End Class

Public Class dtov_qbcustomerlist
    ''' <summary>
    ''' "qb" is kept as written in both v_qbcustomers and v_qbemployees.
    ''' </summary>
    Public Property v_qbcustomers As List(Of dtoV_QBCustomer)
End Class

Public Class dtov_qbemployeelist
    Public Property v_qbemployees As List(Of dtoV_QBEmployee)
End Class

Public Class dtov_reflocbinlist
    Public Property v_reflocbins As List(Of dtoV_RefLocBin)
End Class

Public Class dtov_reglist
    Public Property v_regs As List(Of dtoV_Reg)
End Class

Public Class dtov_sale_suspendlist
    Public Property v_sale_suspends As List(Of dtoV_Sale_Suspend)
End Class

Public Class dtov_saledtlaccountstatementreportlist
    Public Property v_saledtlaccountstatementreports As List(Of dtoV_SaleDtlAccountStatementReport)
End Class

Public Class dtov_saledtllitelist
    Public Property v_saledtllites As List(Of dtoV_SaleDtlLite)
End Class

''' <summary>
''' Here v_sales is the member for dtoV_Sale elements; the next wrapper holds dtoV_Sales under
''' v_saless. A field named v_sales belongs to this wrapper, not to dtov_saleslist.
''' </summary>
Public Class dtov_salelist
    Public Property v_sales As List(Of dtoV_Sale)
End Class

Public Class dtov_saleslist
    ''' <summary>
    ''' The element already ends in "s", so the member is v_saless; dropping one s would give the
    ''' member name of dtov_salelist above.
    ''' </summary>
    Public Property v_saless As List(Of dtoV_Sales)
End Class

Public Class dtov_salessummarywithtaxlist
    Public Property v_salessummarywithtaxs As List(Of dtoV_SalesSummaryWithTax)
End Class

Public Class dtov_salestaxreportlist
    Public Property v_salestaxreports As List(Of dtoV_SalesTaxReport)
End Class

Public Class dtov_salestaxtotalreportlist
    Public Property v_salestaxtotalreports As List(Of dtoV_SalesTaxTotalReport)
End Class

Public Class dtov_scalebatchdtllist
    Public Property v_scalebatchdtls As List(Of dtoV_ScaleBatchDtl)
End Class

Public Class dtov_scalebatchlist
    Public Property v_scalebatchs As List(Of dtoV_ScaleBatch)
End Class

Public Class dtov_scaleitemslist
    ''' <summary>
    ''' dtoV_ScaleItems becomes v_scaleitemss, and the next wrapper's element, which ends in
    ''' "Prices", becomes v_scaleitemswithallpricess.
    ''' </summary>
    Public Property v_scaleitemss As List(Of dtoV_ScaleItems)
End Class

Public Class dtov_scaleitemswithallpriceslist
    Public Property v_scaleitemswithallpricess As List(Of dtoV_ScaleItemsWithAllPrices)
End Class

Public Class dtov_scannedlotreportlist
    Public Property v_scannedlotreports As List(Of dtoV_ScannedLotReport)
End Class

Public Class dtov_securityloglist
    Public Property v_securitylogs As List(Of dtoV_SecurityLog)
End Class

Public Class dtov_settinglist
    Public Property v_settings As List(Of dtoV_Setting)
End Class

Public Class dtov_submenudtllist
    Public Property v_submenudtls As List(Of dtoV_SubMenuDtl)
End Class

Public Class dtov_submenulist
    Public Property v_submenus As List(Of dtoV_SubMenu)
End Class

Public Class dtov_tabletitemtotallist
    Public Property v_tabletitemtotals As List(Of dtoV_TabletItemTotal)
End Class

Public Class dtov_taxlist
    Public Property v_taxs As List(Of dtoV_Tax)
End Class

Public Class dtov_tophundredreportlist
    Public Property v_tophundredreports As List(Of dtoV_TopHundredReport)
End Class

Public Class dtov_topsixvendoritemreportlist
    Public Property v_topsixvendoritemreports As List(Of dtoV_TopSixVendorItemReport)
End Class

Public Class dtov_topsixvendorreportlist
    Public Property v_topsixvendorreports As List(Of dtoV_TopSixVendorReport)
End Class

Public Class dtov_transferadmindtllist
    Public Property v_transferadmindtls As List(Of dtoV_TransferAdminDtl)
End Class

Public Class dtov_transferpicksheetreportlist
    Public Property v_transferpicksheetreports As List(Of dtoV_TransferPickSheetReport)
End Class

Public Class dtov_unpaidinvoicelist
    ''' <summary>
    ''' v_unpaidinvoices holds whatever the caller puts in it; the wrapper does no filtering, so
    ''' nothing in this class checks its elements.
    ''' </summary>
    Public Property v_unpaidinvoices As List(Of dtoV_UnpaidInvoice)
End Class

Public Class dtov_user_contactlist
    Public Property v_user_contacts As List(Of dtoV_User_Contact)
End Class

Public Class dtov_userlist
    Public Property v_users As List(Of dtoV_User)
End Class

Public Class dtov_userstartingcashlist
    Public Property v_userstartingcashs As List(Of dtoV_UserStartingCash)
End Class

Public Class dtov_vendor_contactlist
    Public Property v_vendor_contacts As List(Of dtoV_Vendor_Contact)
End Class

Public Class dtov_vendor_lovlist
    ''' <summary>
    ''' Lowercasing turns "LOV" into "lov", so the member is v_vendor_lovs, keeping the underscore.
    ''' </summary>
    Public Property v_vendor_lovs As List(Of dtoV_Vendor_LOV)
End Class

Public Class dtov_vendorcataloglist
    Public Property v_vendorcatalogs As List(Of dtoV_VendorCatalog)
End Class

Public Class dtov_vendorinvoicereportlist
    Public Property v_vendorinvoicereports As List(Of dtoV_VendorInvoiceReport)
End Class

Public Class dtov_vendormfglist
    Public Property v_vendormfgs As List(Of dtoV_VendorMfg)
End Class

Public Class dtov_vendororderformreportlist
    Public Property v_vendororderformreports As List(Of dtoV_VendorOrderFormReport)
End Class

Public Class dtov_vendorpartnolist
    Public Property v_vendorpartnos As List(Of dtoV_VendorPartNo)
End Class

Public Class dtov_vendorplupartnolist
    Public Property v_vendorplupartnos As List(Of dtoV_VendorPLUPartNo)
End Class

Public Class dtov_warehouse_inventorylist
    ''' <summary>
    ''' The underscore in dtoV_Warehouse_Inventory is kept, giving v_warehouse_inventorys.
    ''' </summary>
    Public Property v_warehouse_inventorys As List(Of dtoV_Warehouse_Inventory)
End Class

Public Class dtov_warehousechangelist
    Public Property v_warehousechanges As List(Of dtoV_WarehouseChange)
End Class

Public Class dtov_warehouseinventoryexpirationreportlist
    Public Property v_warehouseinventoryexpirationreports As List(Of dtoV_WarehouseInventoryExpirationReport)
End Class

Public Class dtov_warehouseitemswithexpirationreportlist
    Public Property v_warehouseitemswithexpirationreports As List(Of dtoV_WarehouseItemsWithExpirationReport)
End Class

Public Class dtov_warehouselocationlist
    Public Property v_warehouselocations As List(Of dtoV_WarehouseLocation)
End Class

Public Class dtov_webinventoryamountsummarylist
    Public Property v_webinventoryamountsummarys As List(Of dtoV_WebInventoryAmountSummary)
End Class

Public Class dtov_webitemimagelist
    Public Property v_webitemimages As List(Of dtoV_WebItemImage)
End Class

Public Class dtov_webitemslitelist
    Public Property v_webitemslites As List(Of dtoV_WebItemsLite)
End Class

Public Class dtov_webtagslist
    ''' <summary>
    ''' dtoV_WebTags ends in "s", giving v_webtagss, as with refwebtagss earlier.
    ''' </summary>
    Public Property v_webtagss As List(Of dtoV_WebTags)
End Class

Public Class dtov_webvariantslist
    ''' <summary>
    ''' dtoV_WebVariants ends in "s", so the member doubles it: v_webvariantss.
    ''' </summary>
    Public Property v_webvariantss As List(Of dtoV_WebVariants)
End Class

''' <summary>
''' This wrapper has no "v_" prefix, though it is declared after the v_ group; declaration order
''' does not change anything, and its member is warehouseitemdetails.
''' </summary>
Public Class dtowarehouseitemdetaillist
    ''' <summary>
    ''' As with the other wrappers, warehouseitemdetails is Nothing until assigned, and Count is
    ''' zero for an empty list, so a caller must test both before treating the result as holding
    ''' rows.
    ''' </summary>
    Public Property warehouseitemdetails As List(Of dtoWarehouseItemDetail)
End Class
