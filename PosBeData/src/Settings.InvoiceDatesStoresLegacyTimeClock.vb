' Exposes stored application settings as typed read-only properties. Each getter looks up a text
' value by key through GetSetting, passing Nothing and -1 as the other arguments, reads Value_TX,
' and turns it into a String, Decimal, Integer or Boolean. Every getter catches any exception and
' returns a fixed fallback instead. Some getters also log the exception through
' Logging.WriteException with the shared m_DataManager. The Boolean getters differ in which words
' count as true, whether spaces are trimmed, and whether a null value, empty text and a failure
' give the same answer, so read each one on its own.
Partial Public Class Settings
    Public ReadOnly Property UpdateInvoiceDateToCurrentWhenCompletingInvoice As String
        Get
            Try
                ' The raw text is returned unparsed. If the lookup or the Value_TX read throws,
                ' the failure is logged and empty text is returned, so callers must treat empty
                ' text as "not set".
                Return GetSetting("UpdateInvoiceDateToCurrentWhenCompletingInvoice", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("UpdateInvoiceDateToCurrentWhenCompletingInvoice setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property
    Public ReadOnly Property DefaultInvoiceShipDateDaysWhenOrderDateChanged As String
        Get
            Try
                ' The text is passed through for the caller to parse. On failure the result is the
                ' text "0", with no log entry, unlike the logged getters elsewhere in this class.
                Return GetSetting("DefaultInvoiceShipDateDaysWhenOrderDateChanged", Nothing, -1).Value_TX
            Catch ex As Exception
                Return "0"
            End Try
        End Get
    End Property
    Public ReadOnly Property DefaultInvoiceProductionDateFromShipDate As String
        Get
            Try
                ' This getter behaves like DefaultInvoiceShipDateDaysWhenOrderDateChanged.
                ' Failures return the text "0" and are not logged.
                Return GetSetting("DefaultInvoiceProductionDateFromShipDate", Nothing, -1).Value_TX
            Catch ex As Exception
                Return "0"
            End Try
        End Get
    End Property
    Public ReadOnly Property InventoryAdjustQuantityAmountPrompt As Decimal
        Get
            Try
                ' Null or empty text returns 10000 before CDec runs. Text CDec cannot parse, such
                ' as "abc", throws and also ends at 10000. Valid text such as "250.5" becomes
                ' 250.5.
                Dim value As String = GetSetting("InventoryAdjustQuantityAmountPrompt", Nothing, -1).Value_TX
                If String.IsNullOrEmpty(value) Then Return 10000
                Return CDec(value)
            Catch ex As Exception
                Return 10000
            End Try
        End Get
    End Property
    Public ReadOnly Property LongShiftHours As Decimal
        Get
            Try
                ' This getter follows the same pattern as InventoryAdjustQuantityAmountPrompt with
                ' a fallback of 16. For example, "12" gives 12, while empty or unparsable text
                ' gives 16.
                Dim value As String = GetSetting("LongShiftHours", Nothing, -1).Value_TX
                If String.IsNullOrEmpty(value) Then Return 16
                Return CDec(value)
            Catch ex As Exception
                Return 16
            End Try
        End Get
    End Property
    Public ReadOnly Property MultiStore As Boolean
        Get
            Try
                ' In VB, comparing a String with <> treats Nothing as equal to String.Empty. A
                ' null value therefore skips the check and returns False at the end. Only "Y" or
                ' "TRUE" in any letter case give True. "YES" and text with spaces around it give
                ' False.
                Dim str As String = GetSetting("MultiStore", Nothing, -1).Value_TX
                If str <> String.Empty Then
                    If str.ToUpper = "Y" OrElse str.ToUpper = "TRUE" Then
                        Return True
                    Else
                        Return False
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property DefaultStoretoUser As Boolean
        Get
            Try
                ' A null or empty value returns False. An exception returns True. A failed lookup
                ' and a blank setting therefore give opposite results here.
                Dim str As String = GetSetting("DefaultStoretoUser", Nothing, -1).Value_TX
                If str <> String.Empty Then
                    If str.ToUpper = "Y" OrElse str.ToUpper = "TRUE" Then
                        Return True
                    Else
                        Return False
                    End If
                End If
                Return False
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property DefaultWarehousetoUser As Boolean
        Get
            Try
                ' This getter matches MultiStore. Only "Y" or "TRUE" in any case count as true,
                ' and null, empty or failing lookups all give False.
                Dim str As String = GetSetting("DefaultWarehousetoUser", Nothing, -1).Value_TX
                If str <> String.Empty Then
                    If str.ToUpper = "Y" OrElse str.ToUpper = "TRUE" Then
                        Return True
                    Else
                        Return False
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property SslEmail As Boolean
        Get
            Try
                ' Only "Y" or "TRUE" in any letter case turn this on. Every other outcome,
                ' including failure, gives False.
                Dim str As String = GetSetting("SslEmail", Nothing, -1).Value_TX
                If str <> String.Empty Then
                    If str.ToUpper = "Y" OrElse str.ToUpper = "TRUE" Then
                        Return True
                    Else
                        Return False
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property SuspendedSaleViewerRefreshInterval As Integer
        Get
            Try
                ' CInt rounds fractional text to the nearest even whole number on a tie, so "45.6"
                ' gives 46 and "2.5" gives 2. Non-numeric or out-of-range text throws, is logged,
                ' and gives 30.
                Dim value As String = GetSetting("SuspendedSaleViewerRefreshInterval", Nothing, -1).Value_TX
                If String.IsNullOrEmpty(value) Then Return 30
                Return CInt(value)
            Catch ex As Exception
                Logging.WriteException("SuspendedSaleViewerRefreshInterval setting not found", ex, m_DataManager)
                Return 30
            End Try
        End Get
    End Property
    Public ReadOnly Property PrintCustomerNotesOnInvoice As Boolean
        Get
            Try
                ' The key is written in capitals here. Whether case matters depends on GetSetting.
                Dim str As String = GetSetting("PRINTCUSTOMERNOTESONINVOICE", Nothing, -1).Value_TX
                ' A null value returns True, but empty text reaches the comparison and returns
                ' False. Unlike MultiStore, "YES" is also accepted here.
                If str IsNot Nothing Then
                    If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return True
                End If
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property PrintShippingInstructionsOnPackingSlip As Boolean
        Get
            Try
                Dim str As String = GetSetting("PrintShippingInstructionsOnPackingSlip", Nothing, -1).Value_TX
                If str IsNot Nothing Then
                    ' Only this getter trims before comparing, so " yes " counts as true. A null
                    ' value and failures give False.
                    If str.ToUpper.Trim = "TRUE" OrElse str.ToUpper.Trim = "Y" OrElse str.ToUpper.Trim = "YES" Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property AllowNonInvenReceiving As Boolean
        Get
            Try
                ' This getter has the same rules as PrintCustomerNotesOnInvoice. A null value or
                ' an exception gives True, while empty or unrecognised text gives False.
                Dim str As String = GetSetting("AllowNonInvenReceiving", Nothing, -1).Value_TX
                If str IsNot Nothing Then
                    If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return True
                End If
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property UseTrueARBalances As Boolean
        Get
            Try
                ' The test is inverted here. Only "FALSE", "N" or "NO" in any case give False. Any
                ' other text, including empty text, gives True, as do a null value and a failure.
                Dim str As String = GetSetting("UseTrueARBalances", Nothing, -1).Value_TX
                If str IsNot Nothing Then
                    If str.ToUpper = "FALSE" OrElse str.ToUpper = "N" OrElse str.ToUpper = "NO" Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property AutoLinkPOSHousePymts As Boolean
        Get
            Try
                Dim str As String = GetSetting("AutoLinkPOSHousePymts", Nothing, -1).Value_TX
                ' There is no null check, so a null value makes ToUpper throw. The catch then
                ' returns False, which is the same result as unrecognised text.
                If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property AutoLinkHousePymtsToInvoice As Boolean
        Get
            Try
                ' "TRUE", "Y" and "YES" in any case give True. A null value, other text and
                ' failures give False.
                Dim str As String = GetSetting("AutoLinkHousePymtsToInvoice", Nothing, -1).Value_TX
                If str IsNot Nothing Then
                    If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property AutoAdjustBalanceToQBBalance As Boolean
        Get
            Try
                Dim str As String = GetSetting("AutoAdjustBalanceToQBBalance", Nothing, -1).Value_TX
                ' This getter works like AutoLinkPOSHousePymts. A null value throws at ToUpper and
                ' lands in the catch, which returns False.
                If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property CustomerStatementAddressLocationAdjust As String
        Get
            Try
                ' The text is returned as stored, with no check of its form. Empty text passes
                ' through unchanged. Only a null value or a failure produces "0,0".
                Dim str As String = GetSetting("CustomerStatementAddressLocationAdjust", Nothing, -1).Value_TX
                If str IsNot Nothing Then
                    Return str
                Else
                    Return "0,0"
                End If
            Catch ex As Exception
                Return "0,0"
            End Try
        End Get
    End Property
    Public ReadOnly Property ItemLocatorExportType As String
        Get
            Try
                ' The raw text is returned. A failure is logged and returns empty text.
                Return GetSetting("ItemLocatorExportType", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("ItemLocatorExportType setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property
    Public ReadOnly Property ImageFilePath As String
        Get
            Try
                ' A failure is logged and a fixed local folder is returned. A successful lookup,
                ' even one that yields empty text, returns that text unchanged.
                Return GetSetting("ImageFilePath", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("ImageFilePath setting not found", ex, m_DataManager)
                Return "C:\StoreLive\PosUpdate\Images"
            End Try
        End Get
    End Property
    Public ReadOnly Property LayoutFilePath As String
        Get
            Try
                ' This getter works like ImageFilePath and uses its own fixed folder as the
                ' fallback.
                Return GetSetting("LayoutFilePath", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("LayoutFilePath setting not found", ex, m_DataManager)
                Return "C:\StoreLive\PosUpdate\Layouts"
            End Try
        End Get
    End Property
    Public ReadOnly Property ShowVendorCatalogItemLocator As Boolean
        Get
            ' The default sits in a local variable so the null branch and the catch return the
            ' same value.
            Dim defaultValue As Boolean = True
            Try
                Dim str As String = GetSetting("ShowVendorCatalogItemLocator", Nothing, -1).Value_TX
                If str IsNot Nothing Then
                    If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return defaultValue
                End If
            Catch ex As Exception
                Return defaultValue
            End Try
        End Get
    End Property
    Public ReadOnly Property ShowItemDescriptionOnInvoice As Boolean
        Get
            ' A null value or a failure gives False. Recognised true words give True, and anything
            ' else gives False.
            Dim defaultValue As Boolean = False
            Try
                Dim str As String = GetSetting("ShowItemDescriptionOnInvoice", Nothing, -1).Value_TX
                If str IsNot Nothing Then
                    If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return defaultValue
                End If
            Catch ex As Exception
                Return defaultValue
            End Try
        End Get
    End Property
    Public ReadOnly Property UseLegacyItemLookup As Boolean
        Get
            Try
                Dim str As String = GetSetting("UseLegacyItemLookup", Nothing, -1).Value_TX
                ' A null value throws at ToUpper, so it is logged and gives True. Empty text gives
                ' False.
                If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("UseLegacyItemLookup setting not found", ex, m_DataManager)
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property UseLegacyScaleTransmit As Boolean
        Get
            Try
                ' This getter has the same rules as UseLegacyItemLookup. A null value or failure
                ' is logged and gives True, while empty text gives False.
                Dim str As String = GetSetting("UseLegacyScaleTransmit", Nothing, -1).Value_TX
                If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("UseLegacyScaleTransmit setting not found", ex, m_DataManager)
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property UseLegacyQuickAdjust As Boolean
        Get
            Try
                ' This getter has the same pattern as the other legacy flags, but the failure
                ' fallback is False.
                Dim str As String = GetSetting("UseLegacyQuickAdjust", Nothing, -1).Value_TX
                If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("UseLegacyQuickAdjust setting not found", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property OrderMultipleName As String
        Get
            Try
                ' The raw text is returned. The fallback text is used only when the lookup throws.
                Return GetSetting("OrderMultipleName", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("OrderMultipleName setting not found", ex, m_DataManager)
                Return "Order Multiple"
            End Try
        End Get
    End Property
    Public ReadOnly Property RegisterBalancingOverShortWarning As Decimal
        Get
            Try
                ' CDec throws on empty or non-numeric text, so those cases are logged and give
                ' 100. Parsed values of zero or below are also replaced, so "-5" gives 100 while
                ' "25" gives 25.
                Dim amt As Decimal = CDec(GetSetting("RegisterBalancingOverShortWarning", Nothing, -1).Value_TX)
                If amt > 0 Then
                    Return amt
                Else
                    Return 100
                End If
            Catch ex As Exception
                Logging.WriteException("RegisterBalancingOverShortWarning setting not found", ex, m_DataManager)
                Return 100
            End Try
        End Get
    End Property
    Public ReadOnly Property TimeClockPeriodViewDefault As String
        Get
            Try
                ' The stored text is returned unchecked. Only a failure is logged and gives
                ' "Week".
                Return GetSetting("TimeClockPeriodViewDefault", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("TimeClockPeriodViewDefault setting not found", ex, m_DataManager)
                Return "Week"
            End Try
        End Get
    End Property
    Public ReadOnly Property TimeClockPayPeriodCode As String
        Get
            Try
                ' The lookup key is "TimeClockPayPeriod", not the property name or the name in the
                ' log message. Changing either name must keep this key.
                Return GetSetting("TimeClockPayPeriod", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("TimeClockPeriodCode setting not found", ex, m_DataManager)
                Return "Week"
            End Try
        End Get
    End Property
    Public ReadOnly Property ShowCompleteButtonOnPickList As Boolean
        Get
            Try
                ' A null value throws at ToUpper and is logged, giving True. Empty or unrecognised
                ' text gives False.
                Dim str As String = GetSetting("ShowCompleteButtonOnPickList", Nothing, -1).Value_TX
                If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("ShowCompleteButtonOnPickList setting not found", ex, m_DataManager)
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property ShowOrderedButtonOnPickList As Boolean
        Get
            Try
                ' This getter has the same rules as ShowCompleteButtonOnPickList, including True
                ' on a null value or failure.
                Dim str As String = GetSetting("ShowOrderedButtonOnPickList", Nothing, -1).Value_TX
                If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("ShowOrderedButtonOnPickList setting not found", ex, m_DataManager)
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property PickListIncrementbyOrderMultiple As Boolean
        Get
            Try
                ' This getter has the same rules as the other pick list flags. It is True on
                ' failure and False for empty or unrecognised text.
                Dim str As String = GetSetting("PickListIncrementbyOrderMultiple", Nothing, -1).Value_TX
                If str.ToUpper = "TRUE" OrElse str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("PickListIncrementbyOrderMultiple setting not found", ex, m_DataManager)
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property PickListNumberOfDaysNewItemFromFirstReceive As Decimal
        Get
            Try
                Dim value As String = GetSetting("PickListNumberOfDaysNewItemFromFirstReceive", Nothing, -1).Value_TX
                If String.IsNullOrEmpty(value) Then Return 7
                Dim days As Decimal = CDec(value)
                ' Any value above -2 is kept, including fractions. For example, "-1" gives -1,
                ' "-1.5" gives -1.5 and "3" gives 3, while "-2" or lower is replaced by 7.
                If days > -2 Then
                    Return days
                Else
                    Return 7
                End If
            Catch ex As Exception
                Logging.WriteException("PickListNumberOfDaysNewItemFromFirstReceive setting not found", ex, m_DataManager)
                Return 7
            End Try
        End Get
    End Property
    Public ReadOnly Property DefaultItemMaintenanceTab As Integer
        Get
            Try
                ' Empty text gives 1. Numeric text is rounded by CInt, so "2.4" gives 2. Text that
                ' cannot be converted is logged and gives 1.
                Dim value As String = GetSetting("DefaultItemMaintenanceTab", Nothing, -1).Value_TX
                If String.IsNullOrEmpty(value) Then Return 1
                Return CInt(value)
            Catch ex As Exception
                Logging.WriteException("DefaultItemMaintenanceTab setting not found", ex, m_DataManager)
                Return 1
            End Try
        End Get
    End Property
    Public ReadOnly Property DefaultCaseOrEachQty As String
        Get
            Try
                ' The stored text is returned unchecked. Only a failure is logged and gives
                ' "EACH".
                Return GetSetting("DefaultCaseOrEachQty", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("DefaultCaseOrEachQty setting not found", ex, m_DataManager)
                Return "EACH"
            End Try
        End Get
    End Property
    Public ReadOnly Property DefaultInvenOrNoInven As String
        Get
            Try
                ' The stored text is returned unchecked. Only a failure is logged and gives
                ' "INVEN".
                Return GetSetting("DefaultInvenOrNoInven", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("DefaultInvenOrNoInven setting not found", ex, m_DataManager)
                Return "INVEN"
            End Try
        End Get
    End Property
    Public ReadOnly Property DashboardRefreshInterval As Integer
        Get
            Try
                ' Empty text gives 600000. Text beyond the Integer range, or not numeric, throws
                ' inside CInt and is logged, giving 600000 as well.
                Dim value As String = GetSetting("DashboardRefreshInterval", Nothing, -1).Value_TX
                If String.IsNullOrEmpty(value) Then Return 600000
                Return CInt(value)
            Catch ex As Exception
                Logging.WriteException("DashboardRefreshInterval setting not found", ex, m_DataManager)
                Return 600000
            End Try
        End Get
    End Property
    Public ReadOnly Property ShowProductionAndScheduler As Boolean
        Get
            Try
                ' Y, YES, N and NO are read first, in any case. Otherwise CBool accepts only "True"
                ' or "False" in any case, or numeric text, where "0" is False and any other number
                ' is True. Empty text or other words cannot be converted, so the catch logs and
                ' returns True.
                Dim str As String = GetSetting("ShowProductionAndScheduler", Nothing, -1).Value_TX
                ' A null value makes ToUpper throw here, so it reaches the same logged catch and
                ' gives True.
                If str.ToUpper = "N" OrElse str.ToUpper = "NO" Then
                    Return False
                ElseIf str.ToUpper = "Y" OrElse str.ToUpper = "YES" Then
                    Return True
                ElseIf CBool(str) Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("ShowProductionAndScheduler setting not found", ex, m_DataManager)
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property PaymentComPort As String
        Get
            Try
                ' The stored text is returned as is. A failure returns empty text without logging.
                Return GetSetting("PaymentComPort", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property
End Class
