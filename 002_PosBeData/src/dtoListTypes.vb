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

Public Class dtosecurityloglist
    Public Property securitylogs As List(Of dtoSecurityLog)
End Class

Public Class dtosecurityobjectlist
    Public Property securityobjects As List(Of dtoSecurityObject)
End Class

Public Class dtosettinglist
    Public Property settings As List(Of dtoSetting)
End Class

''' <summary>
''' The doubled "s" comes from appending "s" to the element name. The property name is the member
''' name that gets serialized, so renaming it changes the field name both ends of the exchange must
''' agree on.
''' </summary>
Public Class dtoshipmentslist
    Public Property shipmentss As List(Of dtoShipments)
End Class

''' <summary>
''' Plurals here are mechanical, not English, so "subcategorys" is the exact member name.
''' </summary>
Public Class dtosubcategorylist
    Public Property subcategorys As List(Of dtoSubCategory)
End Class

Public Class dtosubmenuheaderlist
    Public Property submenuheaders As List(Of dtoSubMenuHeader)
End Class

Public Class dtosubmenulist
    Public Property submenus As List(Of dtoSubMenu)
End Class

Public Class dtosynclist
    Public Property syncs As List(Of dtoSync)
End Class

''' <summary>
''' The same naming rule gives a triple "s" here. Keep it as it stands unless every reader and
''' writer of this list changes with it.
''' </summary>
Public Class dtotabletaddresslist
    Public Property tabletaddresss As List(Of dtoTabletAddress)
End Class

Public Class dtotabletinventorycountdtllist
    Public Property tabletinventorycountdtls As List(Of dtoTabletInventoryCountDtl)
End Class

Public Class dtotabletinventorycountlist
    Public Property tabletinventorycounts As List(Of dtoTabletInventoryCount)
End Class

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
    Public Property tabletvendorss As List(Of dtoTabletVendors)
End Class

Public Class dtotabletwarehouselist
    Public Property tabletwarehouses As List(Of dtoTabletWarehouse)
End Class

Public Class dtotaxlist
    Public Property taxs As List(Of dtoTax)
End Class

Public Class dtotaxzonelist
    Public Property taxzones As List(Of dtoTaxZone)
End Class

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

Public Class dtoupclist
    Public Property upcs As List(Of dtoUPC)
End Class

Public Class dtoupcsearchlist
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
    Public Property users As List(Of dtoUser)
End Class

Public Class dtovendoraddresslist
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

Public Class dtov_accountingbatchinvoicelist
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
