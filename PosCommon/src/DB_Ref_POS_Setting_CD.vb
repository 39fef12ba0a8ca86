''' <summary>
''' Exposes each setting key as a shared read-only string, so code that reads or writes a setting
''' refers to one spelling held in one place. Every value repeats its property name exactly, except
''' that each underscore in a name becomes a space in the key, as Check_Message returns "Check
''' Message". The members hold only key names, never setting values, defaults or types; the meaning
''' and format of what is stored under a key is left to the code that reads it.
''' </summary>
Public Class DB_Ref_POS_Setting_CD
    ''' <summary>
    ''' The square brackets only escape the identifier; callers still write
    ''' DB_Ref_POS_Setting_CD.Address, and the key is the bare word without brackets.
    ''' </summary>
    Public Shared ReadOnly Property [Address] As String = "Address"

    ''' <summary>
    ''' Referencing these members instead of typing literals turns a misspelled key into a compile
    ''' error, which matters for near-identical names such as the Allow* keys that differ only after
    ''' the prefix.
    ''' </summary>
    Public Shared ReadOnly Property AllowChangeOnGiftCards As String = "AllowChangeOnGiftCards"

    ''' <summary>
    ''' As shared read-only auto-properties, these values are set once when the class is first used
    ''' and cannot be reassigned afterwards, unlike a public shared field.
    ''' </summary>
    Public Shared ReadOnly Property AllowCheckDefaultAmount As String = "AllowCheckDefaultAmount"

    Public Shared ReadOnly Property AllowDiscountOnGiftCards As String = "AllowDiscountOnGiftCards"

    Public Shared ReadOnly Property AllowDiscountOnMixMatchItems As String = "AllowDiscountOnMixMatchItems"

    Public Shared ReadOnly Property AllowDiscountOnSaleItems As String = "AllowDiscountOnSaleItems"

    ''' <summary>
    ''' Being properties rather than Const fields, these keys work in ordinary comparisons and
    ''' Select Case but not where a constant expression is required, such as an attribute argument.
    ''' </summary>
    Public Shared ReadOnly Property AlwaysOpenCashDrawer As String = "AlwaysOpenCashDrawer"

    Public Shared ReadOnly Property AlwaysReadReceiptLogo As String = "AlwaysReadReceiptLogo"

    Public Shared ReadOnly Property AlwaysShowQuickItemsForm As String = "AlwaysShowQuickItemsForm"

    ''' <summary>
    ''' AutoBatchTime, AutoUpdateTime and the other *Time keys are only names; nothing in this class
    ''' fixes the format of the time stored under them.
    ''' </summary>
    Public Shared ReadOnly Property AutoBatchTime As String = "AutoBatchTime"

    Public Shared ReadOnly Property AutoCloseSubMenus As String = "AutoCloseSubMenus"

    Public Shared ReadOnly Property AutoRestartRegister As String = "AutoRestartRegister"

    Public Shared ReadOnly Property AutoUpdate As String = "AutoUpdate"

    Public Shared ReadOnly Property AutoUpdateTime As String = "AutoUpdateTime"

    Public Shared ReadOnly Property CalcQtyFromBarcode As String = "CalcQtyFromBarcode"

    Public Shared ReadOnly Property CardPaymentOnPay As String = "CardPaymentOnPay"

    Public Shared ReadOnly Property CashDrawerName As String = "CashDrawerName"

    Public Shared ReadOnly Property CashDropLimit As String = "CashDropLimit"

    Public Shared ReadOnly Property CashDropMessage As String = "CashDropMessage"

    Public Shared ReadOnly Property CashierNameOnReceipt As String = "CashierNameOnReceipt"

    Public Shared ReadOnly Property CashReturnLimit As String = "CashReturnLimit"

    Public Shared ReadOnly Property CCReceiptFormat As String = "CCReceiptFormat"

    Public Shared ReadOnly Property ChangeDueColor As String = "ChangeDueColor"

    ''' <summary>
    ''' Underscore-named members map to space-separated keys: a lookup for "Check_Message" would
    ''' miss the entry stored as "Check Message".
    ''' </summary>
    Public Shared ReadOnly Property Check_Message As String = "Check Message"

    Public Shared ReadOnly Property CheckCashBack As String = "CheckCashBack"

    Public Shared ReadOnly Property CheckPayableName As String = "CheckPayableName"

    Public Shared ReadOnly Property City As String = "City"

    Public Shared ReadOnly Property Credit_Message As String = "Credit Message"

    Public Shared ReadOnly Property CreditSurchargeItem As String = "CreditSurchargeItem"

    Public Shared ReadOnly Property CustCardRange As String = "CustCardRange"

    Public Shared ReadOnly Property CustomLabel As String = "CustomLabel"

    Public Shared ReadOnly Property DBMaintenance As String = "DBMaintenance"

    ''' <summary>
    ''' "Debit Cashback Limit" is a distinct entry from CheckCashBack and MaxCashBack, each with its
    ''' own stored value; note the lower-case "back" here against "Back" in the other two.
    ''' </summary>
    Public Shared ReadOnly Property Debit_Cashback_Limit As String = "Debit Cashback Limit"

    Public Shared ReadOnly Property DefaultCustomer As String = "DefaultCustomer"

    Public Shared ReadOnly Property DefaultPriceOnPromptForPrice As String = "DefaultPriceOnPromptForPrice"

    Public Shared ReadOnly Property DefaultSubMenu As String = "DefaultSubMenu"

    Public Shared ReadOnly Property DisableScanner As String = "DisableScanner"

    Public Shared ReadOnly Property DonationRoundUp As String = "DonationRoundUp"

    Public Shared ReadOnly Property DonationRoundUpItem As String = "DonationRoundUpItem"

    Public Shared ReadOnly Property DuplicateDeptKeyEntry As String = "DuplicateDeptKeyEntry"

    Public Shared ReadOnly Property ElectronicHouseChargeSignature As String = "ElectronicHouseChargeSignature"

    Public Shared ReadOnly Property EnableEndShift As String = "EnableEndShift"

    Public Shared ReadOnly Property EndorseCheckBeforePrintReceipt As String = "EndorseCheckBeforePrintReceipt"

    Public Shared ReadOnly Property FaultyCashDrawerDelay As String = "FaultyCashDrawerDelay"

    Public Shared ReadOnly Property Gift_Receipt_Message As String = "Gift Receipt Message"

    ''' <summary>
    ''' The GiftCard, HouseCharge and Payment groups share the suffixes ClientId, Pass, Processor,
    ''' Url and User, so their keys line up name for name; only GiftCard also has ID and Type keys.
    ''' </summary>
    Public Shared ReadOnly Property GiftCardClientId As String = "GiftCardClientId"

    ''' <summary>
    ''' The upper-case ID here differs from ClientId above; under binary string comparison,
    ''' "GiftCardId" would not find this key.
    ''' </summary>
    Public Shared ReadOnly Property GiftCardID As String = "GiftCardID"

    ''' <summary>
    ''' Only the key name is held here; the password itself is whatever is stored under this key and
    ''' never appears as a literal in this class.
    ''' </summary>
    Public Shared ReadOnly Property GiftCardPass As String = "GiftCardPass"

    Public Shared ReadOnly Property GiftCardProcessor As String = "GiftCardProcessor"

    Public Shared ReadOnly Property GiftCardType As String = "GiftCardType"

    Public Shared ReadOnly Property GiftCardUrl As String = "GiftCardUrl"

    Public Shared ReadOnly Property GiftCardUser As String = "GiftCardUser"

    Public Shared ReadOnly Property HasCashDrawerSensor As String = "HasCashDrawerSensor"

    Public Shared ReadOnly Property HasCheckSlipPrinter As String = "HasCheckSlipPrinter"

    Public Shared ReadOnly Property HasReverseSlipPrinter As String = "HasReverseSlipPrinter"

    ''' <summary>
    ''' HouseCharge has no ID or Type key, so code walking the GiftCard suffixes cannot assume the
    ''' same set exists for this group.
    ''' </summary>
    Public Shared ReadOnly Property HouseChargeClientId As String = "HouseChargeClientId"

    Public Shared ReadOnly Property HouseChargePass As String = "HouseChargePass"

    Public Shared ReadOnly Property HouseChargeProcessor As String = "HouseChargeProcessor"

    Public Shared ReadOnly Property HouseChargeUrl As String = "HouseChargeUrl"

    Public Shared ReadOnly Property HouseChargeUser As String = "HouseChargeUser"

    Public Shared ReadOnly Property IncludeMixMatchOnYouSavedMessage As String = "IncludeMixMatchOnYouSavedMessage"

    Public Shared ReadOnly Property ItemAddSoundPath As String = "ItemAddSoundPath"

    ''' <summary>
    ''' The Hz and Ms keys come in pairs, ItemNotFound and WarningBeep, but each pair is two
    ''' independent entries, so changing one value leaves its partner unchanged.
    ''' </summary>
    Public Shared ReadOnly Property ItemNotFoundHz As String = "ItemNotFoundHz"

    Public Shared ReadOnly Property ItemNotFoundMs As String = "ItemNotFoundMs"

    Public Shared ReadOnly Property ItemNotFoundSoundPath As String = "ItemNotFoundSoundPath"

    Public Shared ReadOnly Property KitchenPrinterFormat As String = "KitchenPrinterFormat"

    Public Shared ReadOnly Property KitchenPrinterName As String = "KitchenPrinterName"

    Public Shared ReadOnly Property KitchenPrinterPrefix As String = "KitchenPrinterPrefix"

    ''' <summary>
    ''' Two keys share this wording: Line_Display_Message gives "Line Display Message" and
    ''' LineDisplayMessage below gives "LineDisplayMessage"; they are different entries, and
    ''' swapping the members reads the other one.
    ''' </summary>
    Public Shared ReadOnly Property Line_Display_Message As String = "Line Display Message"

    Public Shared ReadOnly Property LineDisplayBackgroundImagePath As String = "LineDisplayBackgroundImagePath"

    Public Shared ReadOnly Property LineDisplayMessage As String = "LineDisplayMessage"

    Public Shared ReadOnly Property LineDisplayName As String = "LineDisplayName"

    Public Shared ReadOnly Property LogOffTimeOut As String = "LogOffTimeOut"

    Public Shared ReadOnly Property LoyaltyCardName As String = "LoyaltyCardName"

    Public Shared ReadOnly Property ManagerMenuItems As String = "ManagerMenuItems"

    Public Shared ReadOnly Property ManualEBT As String = "ManualEBT"

    Public Shared ReadOnly Property MaxCashBack As String = "MaxCashBack"

    Public Shared ReadOnly Property MaxWeight As String = "MaxWeight"

    Public Shared ReadOnly Property MinSigAmount As String = "MinSigAmount"

    Public Shared ReadOnly Property MinWeight As String = "MinWeight"

    ''' <summary>
    ''' Casing differs between MSRDevice and MsrName; each member returns its own exact spelling,
    ''' which must match the stored key when comparison is case-sensitive.
    ''' </summary>
    Public Shared ReadOnly Property MSRDevice As String = "MSRDevice"

    Public Shared ReadOnly Property MsrName As String = "MsrName"

    Public Shared ReadOnly Property PaymentClientId As String = "PaymentClientId"

    Public Shared ReadOnly Property PaymentPass As String = "PaymentPass"

    Public Shared ReadOnly Property PaymentProcessor As String = "PaymentProcessor"

    Public Shared ReadOnly Property PaymentUrl As String = "PaymentUrl"

    Public Shared ReadOnly Property PaymentUser As String = "PaymentUser"

    Public Shared ReadOnly Property Phone As String = "Phone"

    Public Shared ReadOnly Property PINDevice As String = "PINDevice"

    Public Shared ReadOnly Property PINPADIdleMessage As String = "PINPADIdleMessage"

    ''' <summary>
    ''' Separate from both line display message keys above, so three similarly named entries can
    ''' hold three different texts.
    ''' </summary>
    Public Shared ReadOnly Property Pole_Display_Message As String = "Pole Display Message"

    ''' <summary>
    ''' The key name is the only link between this member and its value; nothing here parses or
    ''' bounds the length stored under it.
    ''' </summary>
    Public Shared ReadOnly Property PriceLengthInBarcode As String = "PriceLengthInBarcode"

    Public Shared ReadOnly Property PrimaryColor As String = "PrimaryColor"

    Public Shared ReadOnly Property PrintCreditDebitSigRcpt As String = "PrintCreditDebitSigRcpt"

    Public Shared ReadOnly Property PrintItemNotFoundReport As String = "PrintItemNotFoundReport"

    Public Shared ReadOnly Property PrintKitchenReceiptOnSuspend As String = "PrintKitchenReceiptOnSuspend"

    Public Shared ReadOnly Property ProgramUpdateTime As String = "ProgramUpdateTime"

    Public Shared ReadOnly Property PromptForCheckId As String = "PromptForCheckId"

    ''' <summary>
    ''' The lower-case "for" is part of the key; "PromptForPrintKitchenReceipt" would be a different
    ''' string.
    ''' </summary>
    Public Shared ReadOnly Property PromptforPrintKitchenReceipt As String = "PromptforPrintKitchenReceipt"

    Public Shared ReadOnly Property QuickItemsButtonName As String = "QuickItemsButtonName"

    Public Shared ReadOnly Property QuickItemsButtonSize As String = "QuickItemsButtonSize"

    Public Shared ReadOnly Property QuickItemsForm As String = "QuickItemsForm"

    Public Shared ReadOnly Property QuickKeyMaxPrice As String = "QuickKeyMaxPrice"

    Public Shared ReadOnly Property Receipt_Message_Bottom As String = "Receipt Message Bottom"

    Public Shared ReadOnly Property Receipt_Message_Top As String = "Receipt Message Top"

    ''' <summary>
    ''' ReceiptFooterSpace precedes ReceiptFooterQrCodeWidth, so member order is not strictly
    ''' alphabetical; declaration order has no effect on any key.
    ''' </summary>
    Public Shared ReadOnly Property ReceiptFooterSpace As String = "ReceiptFooterSpace"

    Public Shared ReadOnly Property ReceiptFooterQrCodeWidth As String = "ReceiptFooterQrCodeWidth"

    Public Shared ReadOnly Property ReceiptLogoPath As String = "ReceiptLogoPath"

    Public Shared ReadOnly Property ReceiptPrintName As String = "ReceiptPrintName"

    Public Shared ReadOnly Property ReceiptType As String = "ReceiptType"

    Public Shared ReadOnly Property ReceiptWaitTime As String = "ReceiptWaitTime"

    Public Shared ReadOnly Property ReceiptWidth As String = "ReceiptWidth"

    Public Shared ReadOnly Property RegisterUpdateTime As String = "RegisterUpdateTime"

    Public Shared ReadOnly Property RemoteAccessPassword As String = "RemoteAccessPassword"

    Public Shared ReadOnly Property RemoteAccessServerAddress As String = "RemoteAccessServerAddress"

    Public Shared ReadOnly Property RemoteAccessUsername As String = "RemoteAccessUsername"

    Public Shared ReadOnly Property ReturnToCard As String = "ReturnToCard"

    Public Shared ReadOnly Property SaleDiscount As String = "SaleDiscount"

    Public Shared ReadOnly Property SalesSummaryRptFormat As String = "SalesSummaryRptFormat"

    Public Shared ReadOnly Property SalesSummaryUploadTime As String = "SalesSummaryUploadTime"

    Public Shared ReadOnly Property ScaleName As String = "ScaleName"

    Public Shared ReadOnly Property ScalePortName As String = "ScalePortName"

    Public Shared ReadOnly Property ScaleType As String = "ScaleType"

    Public Shared ReadOnly Property ScannerName As String = "ScannerName"

    Public Shared ReadOnly Property ScanNumOnReceipt As String = "ScanNumOnReceipt"

    Public Shared ReadOnly Property SecondaryColor As String = "SecondaryColor"

    Public Shared ReadOnly Property SecondScreenVisible As String = "SecondScreenVisible"

    Public Shared ReadOnly Property SerialPort As String = "SerialPort"

    Public Shared ReadOnly Property SetCustomerOnHouseCharge As String = "SetCustomerOnHouseCharge"

    Public Shared ReadOnly Property ShowDateOnSecScreen As String = "ShowDateOnSecScreen"

    Public Shared ReadOnly Property ShowLastPrice As String = "ShowLastPrice"

    Public Shared ReadOnly Property ShowMinimize As String = "ShowMinimize"

    Public Shared ReadOnly Property ShowYouSavedMessage As String = "ShowYouSavedMessage"

    Public Shared ReadOnly Property ShutdownRestartAction As String = "ShutdownRestartAction"

    Public Shared ReadOnly Property SigPadConfirmAmount As String = "SigPadConfirmAmount"

    Public Shared ReadOnly Property SigPadSupportedTenders As String = "SigPadSupportedTenders"

    ''' <summary>
    ''' Sku and SKULengthInBarcode spell the same letters in different case, so each key must be
    ''' used exactly as returned.
    ''' </summary>
    Public Shared ReadOnly Property Sku As String = "Sku"

    Public Shared ReadOnly Property SKULengthInBarcode As String = "SKULengthInBarcode"

    ''' <summary>
    ''' Five SpecialPromotion keys follow; each is a separate entry, so reading all of them takes
    ''' five lookups.
    ''' </summary>
    Public Shared ReadOnly Property SpecialPromotionDiscount As String = "SpecialPromotionDiscount"

    Public Shared ReadOnly Property SpecialPromotionItems As String = "SpecialPromotionItems"

    Public Shared ReadOnly Property SpecialPromotionMaxValue As String = "SpecialPromotionMaxValue"

    Public Shared ReadOnly Property SpecialPromotionName As String = "SpecialPromotionName"

    Public Shared ReadOnly Property SpecialPromotionType As String = "SpecialPromotionType"

    Public Shared ReadOnly Property State As String = "State"

    ''' <summary>
    ''' Stored as "Store Name" with a space, while the address keys Address, City, State, Zip and
    ''' Phone carry no prefix at all.
    ''' </summary>
    Public Shared ReadOnly Property Store_Name As String = "Store Name"

    Public Shared ReadOnly Property StoreLiveCloudUrl As String = "StoreLiveCloudUrl"

    Public Shared ReadOnly Property Style As String = "Style"

    ''' <summary>
    ''' SubMenuButtonName capitalizes Menu, while SubmenuButtonSize and SubmenuName1 to
    ''' SubmenuName12 do not; each key keeps its own casing.
    ''' </summary>
    Public Shared ReadOnly Property SubMenuButtonName As String = "SubMenuButtonName"

    Public Shared ReadOnly Property SubmenuButtonSize As String = "SubmenuButtonSize"

    ''' <summary>
    ''' Twelve numbered keys run from SubmenuName1 to SubmenuName12, listed in text order (1, 10,
    ''' 11, 12, 2, ...) rather than numeric order. The key for index n equals "SubmenuName" &amp; n
    ''' for n from 1 to 12; for example, n = 10 gives "SubmenuName10", the value of SubmenuName10.
    ''' </summary>
    Public Shared ReadOnly Property SubmenuName1 As String = "SubmenuName1"

    Public Shared ReadOnly Property SubmenuName10 As String = "SubmenuName10"

    Public Shared ReadOnly Property SubmenuName11 As String = "SubmenuName11"

    Public Shared ReadOnly Property SubmenuName12 As String = "SubmenuName12"

    Public Shared ReadOnly Property SubmenuName2 As String = "SubmenuName2"

    Public Shared ReadOnly Property SubmenuName3 As String = "SubmenuName3"

    Public Shared ReadOnly Property SubmenuName4 As String = "SubmenuName4"

    Public Shared ReadOnly Property SubmenuName5 As String = "SubmenuName5"

    Public Shared ReadOnly Property SubmenuName6 As String = "SubmenuName6"

    Public Shared ReadOnly Property SubmenuName7 As String = "SubmenuName7"

    Public Shared ReadOnly Property SubmenuName8 As String = "SubmenuName8"

    Public Shared ReadOnly Property SubmenuName9 As String = "SubmenuName9"

    ''' <summary>
    ''' SupportedTenders and SigPadSupportedTenders are two independent entries; nothing here
    ''' defines the format of the tender list stored under either.
    ''' </summary>
    Public Shared ReadOnly Property SupportedTenders As String = "SupportedTenders"

    Public Shared ReadOnly Property Suspend_Message As String = "Suspend Message"

    Public Shared ReadOnly Property TaxMfgDisc As String = "TaxMfgDisc"

    Public Shared ReadOnly Property TimeClockUrl As String = "TimeClockUrl"

    Public Shared ReadOnly Property UpdateFolder As String = "UpdateFolder"

    Public Shared ReadOnly Property UpdatePathName As String = "UpdatePathName"

    Public Shared ReadOnly Property UploadLogFilePath As String = "UploadLogFilePath"

    Public Shared ReadOnly Property UploadSignature As String = "UploadSignature"

    Public Shared ReadOnly Property UseAudioFiles As String = "UseAudioFiles"

    Public Shared ReadOnly Property UseExpressLogin As String = "UseExpressLogin"

    Public Shared ReadOnly Property UseKeyCatcher As String = "UseKeyCatcher"

    Public Shared ReadOnly Property VersionFileName As String = "VersionFileName"

    Public Shared ReadOnly Property WarningBeepHz As String = "WarningBeepHz"

    Public Shared ReadOnly Property WarningBeepMs As String = "WarningBeepMs"

    Public Shared ReadOnly Property WarningSoundPath As String = "WarningSoundPath"

    ''' <summary>
    ''' YouSavedMessage, YouSavedMessageFooter, ShowYouSavedMessage and
    ''' IncludeMixMatchOnYouSavedMessage are four separate keys, so each one is set on its own.
    ''' </summary>
    Public Shared ReadOnly Property YouSavedMessage As String = "YouSavedMessage"

    Public Shared ReadOnly Property YouSavedMessageFooter As String = "YouSavedMessageFooter"
    ''' <summary>
    ''' A new key is added by declaring one more shared read-only property that returns its exact
    ''' stored spelling; nothing else in this class lists the keys.
    ''' </summary>
    Public Shared ReadOnly Property Zip As String = "Zip"
End Class
