' Supplies fixed text values and plain data holders for use across the program. Five classes
' expose only Shared ReadOnly properties, each returning a string literal identical to its own
' name, so callers read them without creating an instance and every call yields the same text. The
' other types carry data and hold no logic. AuthResult and PosUpdateCriteria wrap private fields
' behind plain Get/Set pairs and are marked Serializable; HouseChargeInfo and the end of UserAuth
' use auto-properties. BarCodeTypes numbers barcode kinds from zero, and IPosBarcode lists the
' properties a barcode object must expose. Nothing here keeps state shared between instances, and
' no order of calls is required.
Imports GalriVik.Core.Ref

''' <summary>
''' Each property in this class returns exactly its own name as text, with the same capitalization:
''' AllowNegativeInventory returns "AllowNegativeInventory" and AUTOUPDATE returns "AUTOUPDATE". The
''' name and the literal are written separately, so renaming a property leaves its value unchanged.
''' Editing only the literal changes what every caller receives while the property keeps its old
''' name.
''' </summary>
Public Class DB_Ref_Setting_CD
    ''' <summary>
    ''' These are properties, not Const members, so the string is produced by a call at run time and
    ''' is not copied into referencing assemblies at compile time. A changed literal therefore
    ''' reaches callers in other assemblies without recompiling them. The value cannot appear where
    ''' a constant expression is required, such as an attribute argument or an Optional parameter
    ''' default.
    ''' </summary>
    Public Shared ReadOnly Property AddInvoiceProductionDatesToScheduler As String
        Get
            Return "AddInvoiceProductionDatesToScheduler"
        End Get
    End Property
    Public Shared ReadOnly Property AddItemXMLTemplate As String
        Get
            Return "AddItemXMLTemplate"
        End Get
    End Property
    Public Shared ReadOnly Property AllowNegativeInventory As String
        Get
            Return "AllowNegativeInventory"
        End Get
    End Property
    Public Shared ReadOnly Property AllowNutrifactsTransmit As String
        Get
            Return "AllowNutrifactsTransmit"
        End Get
    End Property
    Public Shared ReadOnly Property AttachmentsPath As String
        Get
            Return "AttachmentsPath"
        End Get
    End Property
    Public Shared ReadOnly Property AutoAdjustBalanceToQBBalance As String
        Get
            Return "AutoAdjustBalanceToQBBalance"
        End Get
    End Property
    ''' <summary>
    ''' This literal is all upper case while neighbours such as AutoLinkPOSHousePymts and
    ''' AutoSetCostsOnReceive mix cases. A case-sensitive comparison, such as String.Equals with the
    ''' default ordinal rule, succeeds only when the other text uses this same casing, so keep each
    ''' literal's casing exactly as written.
    ''' </summary>
    Public Shared ReadOnly Property AUTOGENERATESKU As String
        Get
            Return "AUTOGENERATESKU"
        End Get
    End Property
    Public Shared ReadOnly Property AutoLinkPOSHousePymts As String
        Get
            Return "AutoLinkPOSHousePymts"
        End Get
    End Property
    Public Shared ReadOnly Property AutoSetCostsOnReceive As String
        Get
            Return "AutoSetCostsOnReceive"
        End Get
    End Property
    Public Shared ReadOnly Property AUTOUPDATE As String
        Get
            Return "AUTOUPDATE"
        End Get
    End Property
    Public Shared ReadOnly Property ClearZeroLinesOnTransfer As String
        Get
            Return "ClearZeroLinesOnTransfer"
        End Get
    End Property
    ''' <summary>
    ''' CSCartAPIKey, CSCartUrl and CSCartUser each return only the name text shown here. The getter
    ''' holds no key, address or account itself, and none of the three reads anything at run time.
    ''' </summary>
    Public Shared ReadOnly Property CSCartAPIKey As String
        Get
            Return "CSCartAPIKey"
        End Get
    End Property
    Public Shared ReadOnly Property CSCartUrl As String
        Get
            Return "CSCartUrl"
        End Get
    End Property
    Public Shared ReadOnly Property CSCartUser As String
        Get
            Return "CSCartUser"
        End Get
    End Property
    Public Shared ReadOnly Property CustomInvoiceFieldLabel As String
        Get
            Return "CustomInvoiceFieldLabel"
        End Get
    End Property
    Public Shared ReadOnly Property DashboardRefreshInterval As String
        Get
            Return "DashboardRefreshInterval"
        End Get
    End Property
    Public Shared ReadOnly Property DashboardReport As String
        Get
            Return "DashboardReport"
        End Get
    End Property

    ''' <summary>
    ''' DBVERSION sits between DashboardReport and DefaultLabelPrintingQty, and
    ''' DefaultLabelPrintingQty comes before DefaultCalcQtyFromPrice. Both break the alphabetical
    ''' run. The order of properties has no effect on any value, so a new entry works anywhere in
    ''' the class, but keeping the sort makes it easier to see whether a literal is already present.
    ''' </summary>
    Public Shared ReadOnly Property DBVERSION As String
        Get
            Return "DBVERSION"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultLabelPrintingQty As String
        Get
            Return "DefaultLabelPrintingQty"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultCalcQtyFromPrice As String
        Get
            Return "DefaultCalcQtyFromPrice"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultCaseOrEachQty As String
        Get
            Return "DefaultCaseOrEachQty"
        End Get
    End Property
    Public Shared ReadOnly Property DEFAULTCATEGORY As String
        Get
            Return "DEFAULTCATEGORY"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultCustomerCreditLimit As String
        Get
            Return "DefaultCustomerCreditLimit"
        End Get
    End Property
    Public Shared ReadOnly Property DEFAULTDEPT As String
        Get
            Return "DEFAULTDEPT"
        End Get
    End Property
    Public Shared ReadOnly Property DEFAULTDESRIPTION As String
        Get
            Return "DEFAULTDESRIPTION"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultEmailMessageInvoice As String
        Get
            Return "DefaultEmailMessageInvoice"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultEmailMessagePO As String
        Get
            Return "DefaultEmailMessagePO"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultEmailSubjectInvoice As String
        Get
            Return "DefaultEmailSubjectInvoice"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultEmailSubjectPO As String
        Get
            Return "DefaultEmailSubjectPO"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultInvoiceDateToCompleteDate As String
        Get
            Return "DefaultInvoiceDateToCompleteDate"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultInvoiceProductionDateFromShipDate As String
        Get
            Return "DefaultInvoiceProductionDateFromShipDate"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultInvoiceShipDateDaysWhenOrderDateChanged As String
        Get
            Return "DefaultInvoiceShipDateDaysWhenOrderDateChanged"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultItemMaintenanceTab As String
        Get
            Return "DefaultItemMaintenanceTab"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultLabelFormat As String
        Get
            Return "DefaultLabelFormat"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultPickedQtyToZero As String
        Get
            Return "DefaultPickedQtyToZero"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultPriceCalc As String
        Get
            Return "DefaultPriceCalc"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultProductLife As String
        Get
            Return "DefaultProductLife"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultSalesOrderSalesPersonToCustSalesPerson As String
        Get
            Return "DefaultSalesOrderSalesPersonToCustSalesPerson"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultSendSpecialPrices As String
        Get
            Return "DefaultSendSpecialPrices"
        End Get
    End Property
    Public Shared ReadOnly Property DefaultShelfLife As String
        Get
            Return "DefaultShelfLife"
        End Get
    End Property

    Public Shared ReadOnly Property DEFAULTUNITCODE As String
        Get
            Return "DEFAULTUNITCODE"
        End Get
    End Property

    Public Shared ReadOnly Property DEFAULTUNWRAPPEDTARE As String
        Get
            Return "DEFAULTUNWRAPPEDTARE"
        End Get
    End Property

    Public Shared ReadOnly Property DEFAULTWRAPPEDTARE As String
        Get
            Return "DEFAULTWRAPPEDTARE"
        End Get
    End Property

    Public Shared ReadOnly Property DESCRIPTIONLABELLENGTH As String
        Get
            Return "DESCRIPTIONLABELLENGTH"
        End Get
    End Property
    Public Shared ReadOnly Property DontDecodeGSI128Barcodes As String
        Get
            Return "DontDecodeGSI128Barcodes"
        End Get
    End Property
    Public Shared ReadOnly Property DRAWERBALANCING As String
        Get
            Return "DRAWERBALANCING"
        End Get
    End Property
    Public Shared ReadOnly Property DXREPORTSERVER As String
        Get
            Return "DXREPORTSERVER"
        End Get
    End Property

    Public Shared ReadOnly Property EmailFromAddress As String
        Get
            Return "EmailFromAddress"
        End Get
    End Property
    Public Shared ReadOnly Property EmailPassword As String
        Get
            Return "EmailPassword"
        End Get
    End Property
    Public Shared ReadOnly Property EmailServer As String
        Get
            Return "EmailServer"
        End Get
    End Property
    Public Shared ReadOnly Property EmailServerPort As String
        Get
            Return "EmailServerPort"
        End Get
    End Property

    Public Shared ReadOnly Property EmailUserName As String
        Get
            Return "EmailUserName"
        End Get
    End Property


    Public Shared ReadOnly Property EXPORTSCALEFILEPATH As String
        Get
            Return "EXPORTSCALEFILEPATH"
        End Get
    End Property

    Public Shared ReadOnly Property EXPORTSCALELOGFILEPATH As String
        Get
            Return "EXPORTSCALELOGFILEPATH"
        End Get
    End Property

    Public Shared ReadOnly Property EXPORTSCALEPROCESSEDFILEPATH As String
        Get
            Return "EXPORTSCALEPROCESSEDFILEPATH"
        End Get
    End Property
    Public Shared ReadOnly Property FieldsToSyncInFullSync As String
        Get
            Return "FieldsToSyncInFullSync"
        End Get
    End Property

    ''' <summary>
    ''' ForceUpperCaseDescToScale and FORCEUPPERCASETOSCALE are separate properties whose strings
    ''' differ in more than case, because only the first contains "Desc". Even a case-insensitive
    ''' comparison keeps them apart: "forceuppercasedesctoscale" is not "forceuppercasetoscale".
    ''' Neither can stand in for the other.
    ''' </summary>
    Public Shared ReadOnly Property ForceUpperCaseDescToScale As String
        Get
            Return "ForceUpperCaseDescToScale"
        End Get
    End Property
    Public Shared ReadOnly Property FORCEUPPERCASETOSCALE As String
        Get
            Return "FORCEUPPERCASETOSCALE"
        End Get
    End Property
    ''' <summary>
    ''' The 21 properties from GridCostChange through GridTransferAdminLocations all return text
    ''' beginning with "Grid". In this class only they do, so a StartsWith("Grid") test picks out
    ''' exactly this group; GUITheme begins with "GU" and is not matched.
    ''' </summary>
    Public Shared ReadOnly Property GridCostChange As String
        Get
            Return "GridCostChange"
        End Get
    End Property
    Public Shared ReadOnly Property GridCustomerLocator As String
        Get
            Return "GridCustomerLocator"
        End Get
    End Property
    Public Shared ReadOnly Property GridInventoryCount As String
        Get
            Return "GridInventoryCount"
        End Get
    End Property
    ''' <summary>
    ''' GridInvoice is the leading part of GridInvoiceItemsNoOptions, GridInvoiceLocator and
    ''' GridInvoiceOptions. A StartsWith or Contains test on this value therefore also accepts those
    ''' three, so telling this one entry apart needs a full equality comparison.
    ''' </summary>
    Public Shared ReadOnly Property GridInvoice As String
        Get
            Return "GridInvoice"
        End Get
    End Property
    Public Shared ReadOnly Property GridInvoiceItemsNoOptions As String
        Get
            Return "GridInvoiceItemsNoOptions"
        End Get
    End Property
    Public Shared ReadOnly Property GridInvoiceLocator As String
        Get
            Return "GridInvoiceLocator"
        End Get
    End Property
    Public Shared ReadOnly Property GridInvoiceOptions As String
        Get
            Return "GridInvoiceOptions"
        End Get
    End Property

    ''' <summary>
    ''' GridItemMaintenanceLocator is likewise the start of GridItemMaintenanceLocatorItemLookup and
    ''' GridItemMaintenanceLocatorMultiLookup. GridReceiving prefixes GridReceivingLocator, and
    ''' GridTransfer prefixes GridTransferAdminItems and GridTransferAdminLocations, so the same
    ''' equality rule applies to each of them.
    ''' </summary>
    Public Shared ReadOnly Property GridItemMaintenanceLocator As String
        Get
            Return "GridItemMaintenanceLocator"
        End Get
    End Property

    Public Shared ReadOnly Property GridItemMaintenanceLocatorItemLookup As String
        Get
            Return "GridItemMaintenanceLocatorItemLookup"
        End Get
    End Property
    Public Shared ReadOnly Property GridItemMaintenanceLocatorMultiLookup As String
        Get
            Return "GridItemMaintenanceLocatorMultiLookup"
        End Get
    End Property
    Public Shared ReadOnly Property GridOrderTool As String
        Get
            Return "GridOrderTool"
        End Get
    End Property
    Public Shared ReadOnly Property GridPickList As String
        Get
            Return "GridPickList"
        End Get
    End Property
    Public Shared ReadOnly Property GridPO As String
        Get
            Return "GridPO"
        End Get
    End Property
    Public Shared ReadOnly Property GridProductionMfgScreen As String
        Get
            Return "GridProductionMfgScreen"
        End Get
    End Property
    Public Shared ReadOnly Property GridPurchaseOrderLocator As String
        Get
            Return "GridPurchaseOrderLocator"
        End Get
    End Property
    Public Shared ReadOnly Property GridPurchaseTool As String
        Get
            Return "GridPurchaseTool"
        End Get
    End Property
    Public Shared ReadOnly Property GridReceiving As String
        Get
            Return "GridReceiving"
        End Get
    End Property

    Public Shared ReadOnly Property GridReceivingLocator As String
        Get
            Return "GridReceivingLocator"
        End Get
    End Property
    Public Shared ReadOnly Property GridTransfer As String
        Get
            Return "GridTransfer"
        End Get
    End Property
    Public Shared ReadOnly Property GridTransferAdminItems As String
        Get
            Return "GridTransferAdminItems"
        End Get
    End Property

    Public Shared ReadOnly Property GridTransferAdminLocations As String
        Get
            Return "GridTransferAdminLocations"
        End Get
    End Property

    Public Shared ReadOnly Property GUITheme As String
        Get
            Return "GUITheme"
        End Get
    End Property
    Public Shared ReadOnly Property IgnoreDashesInMiddleOfString As String
        Get
            Return "IgnoreDashesInMiddleOfString"
        End Get
    End Property
    Public Shared ReadOnly Property ImageFilePath As String
        Get
            Return "ImageFilePath"
        End Get
    End Property
    Public Shared ReadOnly Property INGREDIENTSLABELLENGTH As String
        Get
            Return "INGREDIENTSLABELLENGTH"
        End Get
    End Property
    Public Shared ReadOnly Property InventoryAdjustQuantityAmountPrompt As String
        Get
            Return "InventoryAdjustQuantityAmountPrompt"
        End Get
    End Property
    Public Shared ReadOnly Property InvoiceInitialCursorLocation As String
        Get
            Return "InvoiceInitialCursorLocation"
        End Get
    End Property
    Public Shared ReadOnly Property InvoiceItemsSelectedTabPage As String
        Get
            Return "InvoiceItemsSelectedTabPage"
        End Get
    End Property
    Public Shared ReadOnly Property InvoiceLogo As String
        Get
            Return "InvoiceLogo"
        End Get
    End Property
    Public Shared ReadOnly Property InvoiceLogoPath As String
        Get
            Return "InvoiceLogoPath"
        End Get
    End Property
    Public Shared ReadOnly Property INVOICEPREFIX As String
        Get
            Return "INVOICEPREFIX"
        End Get
    End Property
    Public Shared ReadOnly Property InvoiceQtyLabel As String
        Get
            Return "InvoiceQtyLabel"
        End Get
    End Property
    ''' <summary>
    ''' The lower-case "on" in the middle is part of the value. "InvoiceQtyonLeft" and
    ''' "InvoiceQtyOnLeft" are equal only under a case-insensitive comparison.
    ''' </summary>
    Public Shared ReadOnly Property InvoiceQtyonLeft As String
        Get
            Return "InvoiceQtyonLeft"
        End Get
    End Property
    Public Shared ReadOnly Property ItemDefaultsFromVendorCatalog As String
        Get
            Return "ItemDefaultsFromVendorCatalog"
        End Get
    End Property
    Public Shared ReadOnly Property ItemLocationsLabel As String
        Get
            Return "ItemLocationsLabel"
        End Get
    End Property

    Public Shared ReadOnly Property ItemLocatorExportType As String
        Get
            Return "ItemLocatorExportType"
        End Get
    End Property
    Public Shared ReadOnly Property ItemLookupMode As String
        Get
            Return "ItemLookupMode"
        End Get
    End Property
    Public Shared ReadOnly Property ItemNotFoundItemNo As String
        Get
            Return "ItemNotFoundItemNo"
        End Get
    End Property

    Public Shared ReadOnly Property LASTDBMAINTENANCE As String
        Get
            Return "LASTDBMAINTENANCE"
        End Get
    End Property
    Public Shared ReadOnly Property LayoutFilePath As String
        Get
            Return "LayoutFilePath"
        End Get
    End Property
    Public Shared ReadOnly Property LOGFILE As String
        Get
            Return "LOGFILE"
        End Get
    End Property
    Public Shared ReadOnly Property LongShiftHours As String
        Get
            Return "LongShiftHours"
        End Get
    End Property

    ''' <summary>
    ''' MAXAUTOSKUNUM and MINAUTOSKUNUM are separated in the sort by MERGEAVERYBEKELDESCRIPTION.
    ''' Each returns its own independent string, and nothing here ties the two together or enforces
    ''' any relation between them.
    ''' </summary>
    Public Shared ReadOnly Property MAXAUTOSKUNUM As String
        Get
            Return "MAXAUTOSKUNUM"
        End Get
    End Property

    Public Shared ReadOnly Property MERGEAVERYBEKELDESCRIPTION As String
        Get
            Return "MERGEAVERYBEKELDESCRIPTION"
        End Get
    End Property

    Public Shared ReadOnly Property MINAUTOSKUNUM As String
        Get
            Return "MINAUTOSKUNUM"
        End Get
    End Property

    Public Shared ReadOnly Property MultiStore As String
        Get
            Return "MultiStore"
        End Get
    End Property
    Public Shared ReadOnly Property NETPASSWORD As String
        Get
            Return "NETPASSWORD"
        End Get
    End Property
    Public Shared ReadOnly Property NETUSERNAME As String
        Get
            Return "NETUSERNAME"
        End Get
    End Property

    Public Shared ReadOnly Property OrderMultipleName As String
        Get
            Return "OrderMultipleName"
        End Get
    End Property

    Public Shared ReadOnly Property PaymentComPort As String
        Get
            Return "PaymentComPort"
        End Get
    End Property
    Public Shared ReadOnly Property PaymentProcessor As String
        Get
            Return "PaymentProcessor"
        End Get
    End Property
    Public Shared ReadOnly Property PaymentSupportedTenderType As String
        Get
            Return "PaymentSupportedTenderType"
        End Get
    End Property
    ''' <summary>
    ''' Seven properties, PickListCloseDays through PickListVeryCloseDays, begin with "PickList".
    ''' PromptForReviewOpenPickLists, ShowCompleteButtonOnPickList, ShowOrderedButtonOnPickList and
    ''' ShowPickListButton also contain that text without starting with it. A Contains("PickList")
    ''' test matches all eleven; StartsWith matches only the seven.
    ''' </summary>
    Public Shared ReadOnly Property PickListCloseDays As String
        Get
            Return "PickListCloseDays"
        End Get
    End Property
    ''' <summary>
    ''' The lower-case "by" is kept as written. A case-sensitive match against
    ''' "PickListIncrementByOrderMultiple" would fail.
    ''' </summary>
    Public Shared ReadOnly Property PickListIncrementbyOrderMultiple As String
        Get
            Return "PickListIncrementbyOrderMultiple"
        End Get
    End Property
    Public Shared ReadOnly Property PickListMinMaxRound As String
        Get
            Return "PickListMinMaxRound"
        End Get
    End Property
    Public Shared ReadOnly Property PickListNumberOfDaysForAvgDailySales As String
        Get
            Return "PickListNumberOfDaysForAvgDailySales"
        End Get
    End Property
    Public Shared ReadOnly Property PickListNumberOfDaysNewItemFromFirstReceive As String
        Get
            Return "PickListNumberOfDaysNewItemFromFirstReceive"
        End Get
    End Property
    Public Shared ReadOnly Property PickListTakeLowestQtyFirst As String
        Get
            Return "PickListTakeLowestQtyFirst"
        End Get
    End Property
    Public Shared ReadOnly Property PickListVeryCloseDays As String
        Get
            Return "PickListVeryCloseDays"
        End Get
    End Property
    Public Shared ReadOnly Property PLUMSTOREFILEPATH As String
        Get
            Return "PLUMSTOREFILEPATH"
        End Get
    End Property
    Public Shared ReadOnly Property PLUMSTORESWITCHES As String
        Get
            Return "PLUMSTORESWITCHES"
        End Get
    End Property
    Public Shared ReadOnly Property PrefixScaleDept As String
        Get
            Return "PrefixScaleDept"
        End Get
    End Property

    Public Shared ReadOnly Property PreviewTabletReports As String
        Get
            Return "PreviewTabletReports"
        End Get
    End Property
    Public Shared ReadOnly Property PromptForReviewOpenPickLists As String
        Get
            Return "PromptForReviewOpenPickLists"
        End Get
    End Property
    Public Shared ReadOnly Property PromptToChangeItemToTaxDefaults As String
        Get
            Return "PromptToChangeItemToTaxDefaults"
        End Get
    End Property


    Public Shared ReadOnly Property PromptToCloseInvoice As String
        Get
            Return "PromptToCloseInvoice"
        End Get
    End Property
    Public Shared ReadOnly Property PurchaseToolRound As String
        Get
            Return "PurchaseToolRound"
        End Get
    End Property

    Public Shared ReadOnly Property QBSYNCUPDATEPATHNAME As String
        Get
            Return "QBSYNCUPDATEPATHNAME"
        End Get
    End Property
    Public Shared ReadOnly Property QuickItemsButtonSize As String
        Get
            Return "QuickItemsButtonSize"
        End Get
    End Property

    Public Shared ReadOnly Property ReceivingScreenGridSearchOnlyVendorItems As String
        Get
            Return "ReceivingScreenGridSearchOnlyVendorItems"
        End Get
    End Property
    Public Shared ReadOnly Property REFRESHCACHETIME As String
        Get
            Return "REFRESHCACHETIME"
        End Get
    End Property
    ''' <summary>
    ''' REGBALDEFAULTDATEOFFSET and REGBALSHOWCOMPLETEMESSAGE both begin with "REGBAL", which is
    ''' also the full text of DB_Report_Category_CD.REGBAL. A prefix test meant for that category
    ''' value would also accept these two setting strings.
    ''' </summary>
    Public Shared ReadOnly Property REGBALDEFAULTDATEOFFSET As String
        Get
            Return "REGBALDEFAULTDATEOFFSET"
        End Get
    End Property
    Public Shared ReadOnly Property REGBALSHOWCOMPLETEMESSAGE As String
        Get
            Return "REGBALSHOWCOMPLETEMESSAGE"
        End Get
    End Property
    ''' <summary>
    ''' RegisterBalancingOverShortWarning does not start with "REGBAL", so a prefix test on "REGBAL"
    ''' leaves it out even though its neighbours are matched.
    ''' </summary>
    Public Shared ReadOnly Property RegisterBalancingOverShortWarning As String
        Get
            Return "RegisterBalancingOverShortWarning"
        End Get
    End Property
    Public Shared ReadOnly Property REGISTRATIONKEY As String
        Get
            Return "REGISTRATIONKEY"
        End Get
    End Property
    ''' <summary>
    ''' REPORTSERVER is the leading part of REPORTSERVERPASSWORD, REPORTSERVERUSERNAME and
    ''' REPORTSERVERWEBSERVICE, and it appears inside DXREPORTSERVER. Only an equality comparison
    ''' singles out this entry; Contains("REPORTSERVER") matches five properties in this class.
    ''' </summary>
    Public Shared ReadOnly Property REPORTSERVER As String
        Get
            Return "REPORTSERVER"
        End Get
    End Property
    Public Shared ReadOnly Property REPORTSERVERPASSWORD As String
        Get
            Return "REPORTSERVERPASSWORD"
        End Get
    End Property
    Public Shared ReadOnly Property REPORTSERVERUSERNAME As String
        Get
            Return "REPORTSERVERUSERNAME"
        End Get
    End Property
    Public Shared ReadOnly Property REPORTSERVERWEBSERVICE As String
        Get
            Return "REPORTSERVERWEBSERVICE"
        End Get
    End Property
    Public Shared ReadOnly Property REPORTSPATH As String
        Get
            Return "REPORTSPATH"
        End Get
    End Property
    Public Shared ReadOnly Property ReturnToSalesInvoice As String
        Get
            Return "ReturnToSalesInvoice"
        End Get
    End Property

    Public Shared ReadOnly Property SalesOrderDefaultCustomerNo As String
        Get
            Return "SalesOrderDefaultCustomerNo"
        End Get
    End Property
    Public Shared ReadOnly Property SalesOrderDefaultShippingAddress As String
        Get
            Return "SalesOrderDefaultShippingAddress"
        End Get
    End Property
    Public Shared ReadOnly Property SalesOrderFieldsRequiredToComplete As String
        Get
            Return "SalesOrderFieldsRequiredToComplete"
        End Get
    End Property
    Public Shared ReadOnly Property SalesOrderFieldsRequiredToSave As String
        Get
            Return "SalesOrderFieldsRequiredToSave"
        End Get
    End Property
    Public Shared ReadOnly Property ScaleDataReplaceParams As String
        Get
            Return "ScaleDataReplaceParams"
        End Get
    End Property
    Public Shared ReadOnly Property SCALEEXPORTFORMAT As String
        Get
            Return "SCALEEXPORTFORMAT"
        End Get
    End Property

    Public Shared ReadOnly Property ScaleIngredientsFont As String
        Get
            Return "ScaleIngredientsFont"
        End Get
    End Property
    ''' <summary>
    ''' DefaultScaleIngredientFontSize and DefaultScaleItemNameFontSize sit among the Scale entries
    ''' rather than with the other Default entries. They also differ from ScaleIngredientsFont in
    ''' text, not just position, so each is a separate value.
    ''' </summary>
    Public Shared ReadOnly Property DefaultScaleIngredientFontSize As String
        Get
            Return "DefaultScaleIngredientFontSize"
        End Get
    End Property

    Public Shared ReadOnly Property DefaultScaleItemNameFontSize As String
        Get
            Return "DefaultScaleItemNameFontSize"
        End Get
    End Property
    Public Shared ReadOnly Property ScaleLineBreakValue As String
        Get
            Return "ScaleLineBreakValue"
        End Get
    End Property
    Public Shared ReadOnly Property ShippingItemNo As String
        Get
            Return "ShippingItemNo"
        End Get
    End Property
    Public Shared ReadOnly Property ShowCompleteButtonOnPickList As String
        Get
            Return "ShowCompleteButtonOnPickList"
        End Get
    End Property
    Public Shared ReadOnly Property ShowOrderedButtonOnPickList As String
        Get
            Return "ShowOrderedButtonOnPickList"
        End Get
    End Property
    Public Shared ReadOnly Property ShowPickListButton As String
        Get
            Return "ShowPickListButton"
        End Get
    End Property
    Public Shared ReadOnly Property ShowProductionAndScheduler As String
        Get
            Return "ShowProductionAndScheduler"
        End Get
    End Property
    Public Shared ReadOnly Property ShowVendorCatalogItemLocator As String
        Get
            Return "ShowVendorCatalogItemLocator"
        End Get
    End Property

    Public Shared ReadOnly Property SPECIALMESSAGETAG As String
        Get
            Return "SPECIALMESSAGETAG"
        End Get
    End Property
    Public Shared ReadOnly Property SplitterInvoice As String
        Get
            Return "SplitterInvoice"
        End Get
    End Property

    Public Shared ReadOnly Property SslEmail As String
        Get
            Return "SslEmail"
        End Get
    End Property
    ''' <summary>
    ''' StartCardNum is mixed case while STARTINVOICENUM, STARTITEMNUM and STARTPONUM are upper
    ''' case. A case-sensitive StartsWith("START") misses StartCardNum; a case-insensitive one
    ''' catches all four.
    ''' </summary>
    Public Shared ReadOnly Property StartCardNum As String
        Get
            Return "StartCardNum"
        End Get
    End Property

    Public Shared ReadOnly Property STARTINVOICENUM As String
        Get
            Return "STARTINVOICENUM"
        End Get
    End Property
    Public Shared ReadOnly Property STARTITEMNUM As String
        Get
            Return "STARTITEMNUM"
        End Get
    End Property

    Public Shared ReadOnly Property STARTPONUM As String
        Get
            Return "STARTPONUM"
        End Get
    End Property
    Public Shared ReadOnly Property StoreLiveUpdateAPIKey As String
        Get
            Return "StoreLiveUpdateAPIKey"
        End Get
    End Property
    Public Shared ReadOnly Property STRIPAPOSTROPHE As String
        Get
            Return "STRIPAPOSTROPHE"
        End Get
    End Property
    Public Shared ReadOnly Property SubmenuButtonSize As String
        Get
            Return "SubmenuButtonSize"
        End Get
    End Property
    Public Shared ReadOnly Property TabletSaleHistoryDays As String
        Get
            Return "TabletSaleHistoryDays"
        End Get
    End Property
    Public Shared ReadOnly Property TicketDefaultPriceToRegularPrice As String
        Get
            Return "TicketDefaultPriceToRegularPrice"
        End Get
    End Property

    ''' <summary>
    ''' TIMECLOCKPAYPERIOD is the leading part of TIMECLOCKPAYPERIODSTARTDATE. Under a
    ''' case-insensitive comparison, TimeClockPeriodViewDefault also starts with "TIMECLOCKP", so
    ''' only full equality tells the three apart.
    ''' </summary>
    Public Shared ReadOnly Property TIMECLOCKPAYPERIOD As String
        Get
            Return "TIMECLOCKPAYPERIOD"
        End Get
    End Property
    Public Shared ReadOnly Property TIMECLOCKPAYPERIODSTARTDATE As String
        Get
            Return "TIMECLOCKPAYPERIODSTARTDATE"
        End Get
    End Property
    Public Shared ReadOnly Property TimeClockPeriodViewDefault As String
        Get
            Return "TimeClockPeriodViewDefault"
        End Get
    End Property

    Public Shared ReadOnly Property UnprocessedInventoryCategory As String
        Get
            Return "UnprocessedInventoryCategory"
        End Get
    End Property
    Public Shared ReadOnly Property UnprocessedInventoryMfg As String
        Get
            Return "UnprocessedInventoryMfg"
        End Get
    End Property
    Public Shared ReadOnly Property UPDATEFOLDER As String
        Get
            Return "UPDATEFOLDER"
        End Get
    End Property
    Public Shared ReadOnly Property UpdateInvoiceDateToCurrentWhenCompletingInvoice As String
        Get
            Return "UpdateInvoiceDateToCurrentWhenCompletingInvoice"
        End Get
    End Property
    ''' <summary>
    ''' UPDATEPATHNAME is the trailing part of QBSYNCUPDATEPATHNAME, and UPDATEFOLDER shares its
    ''' first six letters. EndsWith("UPDATEPATHNAME") or Contains on this value matches both
    ''' path-name entries.
    ''' </summary>
    Public Shared ReadOnly Property UPDATEPATHNAME As String
        Get
            Return "UPDATEPATHNAME"
        End Get
    End Property
    Public Shared ReadOnly Property UseLegacyQuickAdjust As String
        Get
            Return "UseLegacyQuickAdjust"
        End Get
    End Property
    Public Shared ReadOnly Property UseLegacyScaleTransmit As String
        Get
            Return "UseLegacyScaleTransmit"
        End Get
    End Property
    Public Shared ReadOnly Property UseSheetLabels As String
        Get
            Return "UseSheetLabels"
        End Get
    End Property
    Public Shared ReadOnly Property UseTrueARBalances As String
        Get
            Return "UseTrueARBalances"
        End Get
    End Property

    Public Shared ReadOnly Property VERSIONFILENAME As String
        Get
            Return "VERSIONFILENAME"
        End Get
    End Property
    Public Shared ReadOnly Property WarnCompleteDate As String
        Get
            Return "WarnCompleteDate"
        End Get
    End Property
    ''' <summary>
    ''' WebCartType, WebImageMaxSize, WebImageStoragePath, WebOrderInvoicePrefix and WebStoreID are
    ''' the five values beginning with "Web". WebOrderInvoicePrefix and INVOICEPREFIX both contain
    ''' "InvoicePrefix" in some casing, so a case-insensitive Contains test would match both.
    ''' </summary>
    Public Shared ReadOnly Property WebCartType As String
        Get
            Return "WebCartType"
        End Get
    End Property
    Public Shared ReadOnly Property WebImageMaxSize As String
        Get
            Return "WebImageMaxSize"
        End Get
    End Property
    Public Shared ReadOnly Property WebImageStoragePath As String
        Get
            Return "WebImageStoragePath"
        End Get
    End Property
    Public Shared ReadOnly Property WebOrderInvoicePrefix As String
        Get
            Return "WebOrderInvoicePrefix"
        End Get
    End Property
    Public Shared ReadOnly Property WebStoreID As String
        Get
            Return "WebStoreID"
        End Get
    End Property


End Class

''' <summary>
''' Four upper-case values follow the same name-equals-text pattern as the setting class. "SKU" is
''' the trailing part of "AUTOSKU", so EndsWith("SKU") or Contains("SKU") accepts both; equality is
''' needed to tell them apart.
''' </summary>
Public Class DB_Ref_UPC_CD
    Public Shared ReadOnly Property AUTOSKU As String
        Get
            Return "AUTOSKU"
        End Get
    End Property
    Public Shared ReadOnly Property PLU As String
        Get
            Return "PLU"
        End Get
    End Property

    Public Shared ReadOnly Property SKU As String
        Get
            Return "SKU"
        End Get
    End Property
    Public Shared ReadOnly Property UPC As String
        Get
            Return "UPC"
        End Get
    End Property

End Class
''' <summary>
''' COMPLETE, READ, WRITE and POSTEDIT each return their own name. None of the four strings contains
''' another, so even a substring test tells them apart. POSTEDIT follows WRITE outside alphabetical
''' order, which affects nothing.
''' </summary>
Public Class DB_Ref_User_Action_CD
    Public Shared ReadOnly Property COMPLETE As String
        Get
            Return "COMPLETE"
        End Get
    End Property
    Public Shared ReadOnly Property READ As String
        Get
            Return "READ"
        End Get
    End Property

    Public Shared ReadOnly Property WRITE As String
        Get
            Return "WRITE"
        End Get
    End Property
    Public Shared ReadOnly Property POSTEDIT As String
        Get
            Return "POSTEDIT"
        End Get
    End Property

End Class

''' <summary>
''' The 22 category strings here are all upper case and equal to their property names. Several
''' overlap as text: "COUNT" lies inside "ACCOUNTING", "PO" inside "MULTIPO", and "INVOICE" inside
''' "VENDORINVOICE". Compare whole values rather than searching within them.
''' </summary>
Public Class DB_Report_Category_CD
    Public Shared ReadOnly Property ACCOUNTING As String
        Get
            Return "ACCOUNTING"
        End Get
    End Property
    Public Shared ReadOnly Property ADJUST As String
        Get
            Return "ADJUST"
        End Get
    End Property
    ''' <summary>
    ''' COUNT is a substring of ACCOUNTING, so Contains("COUNT") accepts both category strings.
    ''' </summary>
    Public Shared ReadOnly Property COUNT As String
        Get
            Return "COUNT"
        End Get
    End Property
    Public Shared ReadOnly Property CUSTOMERS As String
        Get
            Return "CUSTOMERS"
        End Get
    End Property
    Public Shared ReadOnly Property GIFTCARD As String
        Get
            Return "GIFTCARD"
        End Get
    End Property
    Public Shared ReadOnly Property HIDDEN As String
        Get
            Return "HIDDEN"
        End Get
    End Property

    Public Shared ReadOnly Property INVENTORY As String
        Get
            Return "INVENTORY"
        End Get
    End Property
    Public Shared ReadOnly Property INVOICE As String
        Get
            Return "INVOICE"
        End Get
    End Property
    Public Shared ReadOnly Property ITEM As String
        Get
            Return "ITEM"
        End Get
    End Property
    Public Shared ReadOnly Property LOT As String
        Get
            Return "LOT"
        End Get
    End Property
    Public Shared ReadOnly Property MFGORDER As String
        Get
            Return "MFGORDER"
        End Get
    End Property
    Public Shared ReadOnly Property MISC As String
        Get
            Return "MISC"
        End Get
    End Property
    Public Shared ReadOnly Property MULTIPO As String
        Get
            Return "MULTIPO"
        End Get
    End Property
    ''' <summary>
    ''' PO is the trailing part of MULTIPO, so EndsWith("PO") accepts both; only equality identifies
    ''' this category alone.
    ''' </summary>
    Public Shared ReadOnly Property PO As String
        Get
            Return "PO"
        End Get
    End Property
    Public Shared ReadOnly Property PROMO As String
        Get
            Return "PROMO"
        End Get
    End Property
    Public Shared ReadOnly Property RECEIPT As String
        Get
            Return "RECEIPT"
        End Get
    End Property
    Public Shared ReadOnly Property RECEIVE As String
        Get
            Return "RECEIVE"
        End Get
    End Property

    ''' <summary>
    ''' The same text "REGBAL" starts two strings in DB_Ref_Setting_CD. The two classes return
    ''' independent literals, so a test built on one class's value can also match the other's.
    ''' </summary>
    Public Shared ReadOnly Property REGBAL As String
        Get
            Return "REGBAL"
        End Get
    End Property
    Public Shared ReadOnly Property SALE As String
        Get
            Return "SALE"
        End Get
    End Property
    ''' <summary>
    ''' TIME is contained in several setting strings, such as TIMECLOCKPAYPERIOD, and
    ''' case-insensitively in TimeClockPeriodViewDefault. The category value only stays distinct
    ''' under equality.
    ''' </summary>
    Public Shared ReadOnly Property TIME As String
        Get
            Return "TIME"
        End Get
    End Property
    Public Shared ReadOnly Property TRANSFER As String
        Get
            Return "TRANSFER"
        End Get
    End Property
    Public Shared ReadOnly Property VENDORINVOICE As String
        Get
            Return "VENDORINVOICE"
        End Get
    End Property
End Class
''' <summary>
''' This class has a single member following the same pattern. PA2 returns "PA2", and no other
''' property in the shown classes returns that text.
''' </summary>
Public Class DB_Tax_CD
    Public Shared ReadOnly Property PA2 As String
        Get
            Return "PA2"
        End Get
    End Property
End Class


''' <summary>
''' With the Serializable attribute, formatters that honour it store the private m_ fields rather
''' than the public properties. Renaming a field therefore changes the stored shape even when every
''' property name stays the same.
''' </summary>
<Serializable()> Public Class AuthResult
    ''' <summary>
    ''' Until a setter runs, the Boolean is False, the Decimals and Integers are 0, and the Strings
    ''' are Nothing. A freshly created AuthResult therefore reads as not authorized, with zero
    ''' amounts, a zero AuthNo and no message or customer name.
    ''' </summary>
    Private m_Authorized As Boolean
    Private m_MaxAuthAmnt As Decimal
    Private m_AuthNo As Integer
    Private m_Message As String
    Private m_AuthAmnt As Decimal
    Private m_BalanceRemaining As Decimal
    Private m_CustName As String
    Private m_Cust_Id As Integer

    ''' <summary>
    ''' Every property is a pass-through that stores the given value unchanged. No range or
    ''' consistency check exists, so a negative AuthAmnt, a BalanceRemaining above MaxAuthAmnt, or
    ''' Authorized set True with a zero AuthAmnt is all accepted as given.
    ''' </summary>
    Public Property AuthAmnt As Decimal
        Get
            Return m_AuthAmnt
        End Get
        Set(ByVal value As Decimal)
            m_AuthAmnt = value
        End Set
    End Property
    Public Property BalanceRemaining As Decimal
        Get
            Return m_BalanceRemaining
        End Get
        Set(ByVal value As Decimal)
            m_BalanceRemaining = value
        End Set
    End Property
    Public Property Authorized As Boolean
        Get
            Return m_Authorized
        End Get
        Set(ByVal value As Boolean)
            m_Authorized = value
        End Set
    End Property
    Public Property MaxAuthAmnt As Decimal
        Get
            Return m_MaxAuthAmnt
        End Get
        Set(ByVal value As Decimal)
            m_MaxAuthAmnt = value
        End Set
    End Property
    Public Property AuthNo As Integer
        Get
            Return m_AuthNo
        End Get
        Set(ByVal value As Integer)
            m_AuthNo = value
        End Set
    End Property
    ''' <summary>
    ''' Message is Nothing on a new instance, not an empty string. Calling Message.Length before a
    ''' value is assigned raises NullReferenceException, while VB's Len(Message) returns 0.
    ''' </summary>
    Public Property Message As String
        Get
            Return m_Message
        End Get
        Set(ByVal value As String)
            m_Message = value
        End Set
    End Property

    Public Property CustName As String
        Get
            Return m_CustName
        End Get
        Set(ByVal value As String)
            m_CustName = value
        End Set
    End Property
    ''' <summary>
    ''' Cust_Id stays 0 until assigned, so a result built without customer data carries 0, not a
    ''' missing value.
    ''' </summary>
    Public Property Cust_Id As Integer
        Get
            Return m_Cust_Id
        End Get
        Set(ByVal value As Integer)
            m_Cust_Id = value
        End Set
    End Property
End Class

''' <summary>
''' Five auto-implemented properties with hidden backing fields and no logic. Unlike AuthResult and
''' PosUpdateCriteria, this class carries no Serializable attribute.
''' </summary>
Public Class HouseChargeInfo
    Public Property AccountName As String
    Public Property NameOnCard As String
    Public Property MaxChargeAllowed As Decimal
    ''' <summary>
    ''' The property is named AccountBalace as it stands. Any binding or reflection lookup that
    ''' names it as text must use this exact spelling, or the lookup finds nothing.
    ''' </summary>
    Public Property AccountBalace As Decimal
    Public Property Cust_Id As Integer
End Class

''' <summary>
''' Seven private fields with plain Get/Set wrappers and no validation, marked Serializable like
''' AuthResult. An unset LastUpdate holds Date.MinValue, the Date default, and an unset PassKey is
''' Nothing.
''' </summary>
<Serializable()> Public Class PosUpdateCriteria
    Private m_StoreId As Integer
    Private m_LastUpdate As Date
    Private m_RegNo As Integer
    Private m_InitialLoad As Boolean
    Private m_PassKey As String
    Private m_LastId As Integer
    ''' <summary>
    ''' The explicit "= 0" gives the same value an Integer field gets anyway. It only makes the
    ''' starting MaxRecords visible; no property treats 0 specially.
    ''' </summary>
    Private m_MaxRecords As Integer = 0

    Public Property StoreId As Integer
        Get
            Return m_StoreId
        End Get
        Set(ByVal value As Integer)
            m_StoreId = value
        End Set
    End Property
    Public Property LastUpdate As Date
        Get
            Return m_LastUpdate
        End Get
        Set(ByVal value As Date)
            m_LastUpdate = value
        End Set
    End Property
    Public Property RegNo As Integer
        Get
            Return m_RegNo
        End Get
        Set(ByVal value As Integer)
            m_RegNo = value
        End Set
    End Property
    ''' <summary>
    ''' InitialLoad defaults to False and is stored as given. Nothing in this class links it to
    ''' LastUpdate or LastId.
    ''' </summary>
    Public Property InitialLoad As Boolean
        Get
            Return m_InitialLoad
        End Get
        Set(ByVal value As Boolean)
            m_InitialLoad = value
        End Set
    End Property
    Public Property PassKey As String
        Get
            Return m_PassKey
        End Get
        Set(ByVal value As String)
            m_PassKey = value
        End Set
    End Property
    ''' <summary>
    ''' LastId starts at 0 and is stored unchanged, with no check against negative values.
    ''' </summary>
    Public Property LastId As Integer
        Get
            Return m_LastId
        End Get
        Set(ByVal value As Integer)
            m_LastId = value
        End Set
    End Property
    Public Property MaxRecords As Integer
        Get
            Return m_MaxRecords
        End Get
        Set(ByVal value As Integer)
            m_MaxRecords = value
        End Set
    End Property
End Class

''' <summary>
''' UserAuth mixes five properties backed by private fields with five auto-properties. It has no
''' Serializable attribute and no logic, so every value is exactly what was last assigned.
''' </summary>
Public Class UserAuth
    ''' <summary>
    ''' The field starts at -1, not 0, so a new UserAuth reports UserId -1 until one is assigned.
    ''' This keeps it distinguishable from an instance given a UserId of 0.
    ''' </summary>
    Private m_UserId As Integer = -1
    Private m_Hash As String
    Private m_IPAddress As String
    Private m_SessionHash As String
    Private m_RefPasswordCd As String

    Public Property UserId() As Integer
        Get
            Return m_UserId
        End Get
        Set(ByVal value As Integer)
            m_UserId = value
        End Set
    End Property

    Public Property Hash() As String
        Get
            Return m_Hash
        End Get
        Set(ByVal value As String)
            m_Hash = value
        End Set
    End Property

    Public Property IPAddress() As String
        Get
            Return m_IPAddress
        End Get
        Set(ByVal value As String)
            m_IPAddress = value
        End Set
    End Property

    Public Property SessionHash() As String
        Get
            Return m_SessionHash
        End Get
        Set(ByVal value As String)
            m_SessionHash = value
        End Set
    End Property

    Public Property RefPasswordCd() As String
        Get
            Return m_RefPasswordCd
        End Get
        Set(ByVal value As String)
            m_RefPasswordCd = value
        End Set
    End Property

    Public Property UserName As String
    Public Property JWTToken As String
    Public Property JWTTokenJson As String
    Public Property RefreshToken As String
    ''' <summary>
    ''' Typed String, not Boolean, so it holds whatever text is assigned and is Nothing on a new
    ''' instance. Reading it as a flag means comparing its text; no conversion happens here.
    ''' </summary>
    Public Property RequireLoginPasswordChange_YN As String

End Class

''' <summary>
''' With no explicit values, members number from 0 in order: Item 0, Sale 1, ItemWithQtyAndPrice 2,
''' ItemWithPriceCalcQty 3, ItemWithPercentCalcPrice 4, CustomerCard 5, StoreCredit 6,
''' ItemWithQtyNoPrice 7. Inserting or reordering a member shifts every later number, so an integer
''' already held then names a different kind.
''' </summary>
Public Enum BarCodeTypes
    Item
    Sale
    ItemWithQtyAndPrice
    ItemWithPriceCalcQty
    ItemWithPercentCalcPrice
    CustomerCard
    StoreCredit
    ''' <summary>
    ''' ItemWithQtyNoPrice is last, at 7. Adding a member after it keeps all existing numbers
    ''' unchanged.
    ''' </summary>
    ItemWithQtyNoPrice
End Enum

''' <summary>
''' Implementers must supply all nine read-write properties; the interface declares no methods, so
''' any parsing that fills them lives in the implementing class.
''' </summary>
Public Interface IPosBarcode
    Property ItemNo As String
    Property Price As Decimal
    Property Qty As Decimal
    Property ScannedValue As String
    ''' <summary>
    ''' BarcodeType is an Integer rather than BarCodeTypes. Under Option Strict On, assigning an
    ''' enum member needs an explicit conversion such as CInt, and nothing here limits the value to
    ''' 0 through 7.
    ''' </summary>
    Property BarcodeType As Integer
    Property StoreID As Integer
    Property RegNo As Integer
    ''' <summary>
    ''' POSSaleNo is a Decimal while StoreID and RegNo are Integers. A sale number with more digits
    ''' than an Integer holds still fits here.
    ''' </summary>
    Property POSSaleNo As Decimal
    Property BarcodeDate As Date
End Interface
