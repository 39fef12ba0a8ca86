' Exposes read-only, per-customer configuration values. Each getter fetches one named row through
' GetSetting with the same Nothing and -1D arguments, reads its Value_TX text, and repeats the
' lookup on every call. The getters share no state beyond that lookup and m_DataManager, which
' they pass to Logging.WriteException, so they can be read in any order. Most flag getters compare
' the upper-cased text to TRUE, Y or YES, and most numeric getters convert the text implicitly,
' which relies on Option Strict being off. Every getter catches any exception and substitutes a
' fixed default, some after logging it, so none of them throws to its caller.
Partial Public Class Settings
#Region "CustomerSettings"
    Public ReadOnly Property PaymentSupportedTenderType As String
        Get
            Try
                ' Returns the stored text unchanged, including an empty string. String.Empty comes
                ' back only when the lookup or the Value_TX read throws, and that failure is not
                ' logged.
                Return GetSetting("PaymentSupportedTenderType", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property
    Public ReadOnly Property AutoSetCostsOnReceive As Boolean
        Get
            Try
                ' The comparison ignores case but does not trim, so "yes" gives True while " yes"
                ' gives False. There is no Nothing check, so a Nothing value throws on ToUpper and
                ' lands in the Catch, which logs it and returns False.
                Dim bolAutoSetCostsOnReceive As String = GetSetting("AutoSetCostsOnReceive", Nothing, -1D).Value_TX
                If bolAutoSetCostsOnReceive.ToUpper = "TRUE" OrElse bolAutoSetCostsOnReceive.ToUpper = "Y" OrElse bolAutoSetCostsOnReceive.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("AutoSetCostsOnReceive setting not found", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property FieldsToSyncInFullSync As String
        Get
            Try
                ' Returned as stored. Any failure yields String.Empty without logging, so an empty
                ' result can mean either an empty value or a failed read.
                Return GetSetting("FieldsToSyncInFullSync", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property
    Public ReadOnly Property ShowPartsListButton As Boolean
        Get
            Try
                Dim bolShowPartsListButton As String = GetSetting("ShowPartsListButton", Nothing, -1D).Value_TX
                ' A Nothing value returns False here without going through the Catch, so no log
                ' entry is written. An empty string also gives False, through the comparison
                ' below.
                If bolShowPartsListButton Is Nothing Then
                    Return False
                Else
                    If bolShowPartsListButton.ToUpper = "TRUE" OrElse bolShowPartsListButton.ToUpper = "Y" OrElse bolShowPartsListButton.ToUpper = "YES" Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            Catch ex As Exception
                Logging.WriteException("ShowPartsListButton setting not found", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property DefaultManufacturer As Integer
        Get
            Try
                ' The text is converted to Integer implicitly. "12" gives 12 and a Nothing value
                ' gives 0. An empty or non-numeric string throws, so the Catch also returns 0,
                ' unlogged. A fractional string is rounded, so "2.7" gives 3.
                Return GetSetting("DefaultManufacturer", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property
    Public ReadOnly Property HideMfgButtonOnInvoice As Boolean
        Get
            Try
                ' N or NO, in any case, shows the button. Otherwise the string is converted to
                ' Boolean implicitly, which accepts "True", "False" or a numeric string such as
                ' "0". Any other text, such as "Y" or an empty value, throws, and the Catch then
                ' returns True.
                Dim strHideMfgButtonOnInvoice As String = GetSetting("HideMfgButtonOnInvoice", Nothing, -1D).Value_TX
                ' Nothing compares equal to String.Empty under the VB <> operator, so a Nothing
                ' value skips this test and reaches the Boolean conversion below.
                If strHideMfgButtonOnInvoice <> String.Empty AndAlso (strHideMfgButtonOnInvoice.ToUpper = "N" OrElse strHideMfgButtonOnInvoice.ToUpper = "NO") Then Return False
                Dim bolHideMfgButtonOnInvoice As Boolean = strHideMfgButtonOnInvoice
                If bolHideMfgButtonOnInvoice Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("HideMfgButtonOnInvoice setting not found", ex, m_DataManager)
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property KitchenDisplaySyncInterval As Integer
        Get
            Try
                ' Implicit conversion turns a stored 0 or a Nothing value into 0, which is
                ' replaced by 30000. For example, "5000" returns 5000 and "0" returns 30000.
                ' Negative values pass through unchanged. An empty or non-numeric string throws,
                ' is logged, and also yields 30000.
                Dim intKitchenDisplaySyncInterval As Integer = GetSetting("KitchenDisplaySyncInterval", Nothing, -1D).Value_TX
                If intKitchenDisplaySyncInterval = 0 Then
                    Return 30000
                Else
                    Return intKitchenDisplaySyncInterval
                End If
            Catch ex As Exception
                Logging.WriteException("KitchenDisplaySyncInterval setting not found", ex, m_DataManager)
                Return 30000
            End Try
        End Get
    End Property
    Public ReadOnly Property ScheduledTaskMaxRunTime As Integer
        Get
            Try
                ' Unlike the other interval settings, a stored 0 is returned as is. Only a missing
                ' or empty value, or a failed read or conversion, gives 3600.
                Dim value As String = GetSetting("ScheduledTaskMaxRunTime", Nothing, -1D).Value_TX
                If String.IsNullOrEmpty(value) Then Return 3600
                Dim intScheduledTaskMaxRunTime As Integer = value
                Return intScheduledTaskMaxRunTime
            Catch ex As Exception
                Logging.WriteException("ScheduledTaskMaxRunTime setting not found", ex, m_DataManager)
                Return 3600
            End Try
        End Get
    End Property
    Public ReadOnly Property QuickItemsButtonSize As String
        Get
            Try
                ' "Large" is used only when the read throws. A stored empty string is returned as
                ' is.
                Return GetSetting("QuickItemsButtonSize", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return "Large"
            End Try
        End Get
    End Property
    Public ReadOnly Property SubmenuButtonSize As String
        Get
            Try
                ' Same rule as QuickItemsButtonSize: the "Large" default applies only on an
                ' exception, never to an empty stored value.
                Return GetSetting("SubmenuButtonSize", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return "Large"
            End Try
        End Get
    End Property
    Public ReadOnly Property UPCItemDBKeyType As String
        Get
            Try
                ' Returned unchanged. Any failure gives String.Empty without a log entry.
                Return GetSetting("UPCItemDBKeyType", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property
    Public ReadOnly Property UPCItemDBURL As String
        Get
            Try
                ' Falls back to a hard-coded lookup endpoint only when the read throws. An empty
                ' stored value is returned empty, not replaced.
                Return GetSetting("UPCItemDBURL", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return "https://api.upcitemdb.com/prod/trial/lookup"
            End Try
        End Get
    End Property
    Public ReadOnly Property UPCItemDBUserkey As String
        Get
            Try
                ' Returned unchanged. A failure gives String.Empty and is not logged.
                Return GetSetting("UPCItemDBUserKey", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property VendorCatalogShowSetItemListPriceCheckbox As Boolean
        Get
            Try
                Dim bolItemListPricePreset As String = GetSetting("VendorCatalogShowSetItemListPriceCheckbox", Nothing, -1D).Value_TX
                ' A Nothing value and any text other than TRUE, Y or YES give False. An exception
                ' from the lookup itself is logged and returns True, so a failed read shows the
                ' checkbox while a Nothing value hides it.
                If bolItemListPricePreset IsNot Nothing AndAlso (bolItemListPricePreset.ToUpper = "TRUE" _
                        OrElse bolItemListPricePreset.ToUpper = "Y" OrElse bolItemListPricePreset.ToUpper = "YES") Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("VendorCatalogShowSetItemListPriceCheckbox setting not found", ex, m_DataManager)
                Return True
            End Try
        End Get
    End Property

    Public ReadOnly Property ShowAddRemoveOptionCategoryLinks As Boolean
        Get
            Try
                Dim bolShowAddRemoveOptionCategoryLinks As String = GetSetting("ShowAddRemoveOptionCategoryLinks", Nothing, -1D).Value_TX
                ' Only TRUE, in any case, enables this flag, so Y and YES give False. A Nothing
                ' value throws on ToUpper, and the Catch logs it and returns False.
                If bolShowAddRemoveOptionCategoryLinks.ToUpper = "TRUE" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("ShowAddRemoveOptionCategoryLinks", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property PostMarkServerToken As String
        Get
            Try
                ' Returned unchanged. Failures give String.Empty without logging.
                Return GetSetting("PostmarkServerToken", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property
    Public ReadOnly Property PostPrintFocusField As String
        Get
            Try
                ' "Item" is used only when the read throws. An empty stored value is returned
                ' empty.
                Return GetSetting("PostPrintFocusField", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return "Item"
            End Try
        End Get
    End Property
    Public ReadOnly Property ScaleBatchLogEmailFromName As String
        Get
            Try
                ' This getter and the three after it return their text unchanged and give
                ' String.Empty, unlogged, on any failure. An empty result therefore cannot be told
                ' apart from a failed read.
                Return GetSetting("ScaleBatchLogEmailFromName", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property
    Public ReadOnly Property ScaleBatchLogEmailFromAddress As String
        Get
            Try
                Return GetSetting("ScaleBatchLogEmailFromAddress", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property
    Public ReadOnly Property ScaleBatchLogEmailRecipients As String
        Get
            Try
                Return GetSetting("ScaleBatchLogEmailRecipients", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property
    Public ReadOnly Property ScaleBatchLogEmailScope As String
        Get
            Try
                Return GetSetting("ScaleBatchLogEmailScope", Nothing, -1D).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property
    Public ReadOnly Property ScaleManagerAutoPrintTimerInterval As Integer
        Get
            Try
                ' Implicit Integer conversion maps 0 or a Nothing value to the default of 100. For
                ' example, "250" returns 250 and "0" returns 100. Empty or non-numeric text throws
                ' and also returns 100, without logging.
                Dim intResult As Integer = GetSetting("ScaleManagerAutoPrintTimerInterval", Nothing, -1D).Value_TX
                If intResult <> 0 Then
                    Return intResult
                Else
                    Return 100
                End If
            Catch ex As Exception
                Return 100
            End Try
        End Get
    End Property
    Public ReadOnly Property ScaleManagerAutoPrintGoodReads As Integer
        Get
            Try
                ' Same pattern as the timer interval, with a default of 1: "3" returns 3, and "0"
                ' or Nothing returns 1.
                Dim intResult As Integer = GetSetting("ScaleManagerAutoPrintGoodReads", Nothing, -1D).Value_TX
                If intResult <> 0 Then
                    Return intResult
                Else
                    Return 1
                End If
            Catch ex As Exception
                Return 1
            End Try
        End Get
    End Property
    Public ReadOnly Property ScaleManagerAutoPrintGoodReadsDiff As Decimal
        Get
            Try
                Dim strResult As String = GetSetting("ScaleManagerAutoPrintGoodReadsDiff", Nothing, -1D).Value_TX
                ' Nothing equals String.Empty under the VB <> operator, so a Nothing value also
                ' takes the 0.05 branch. Only empty text is replaced, so unlike the integer
                ' settings a stored "0" is returned as 0. "0.1" gives 0.1, and text CDec cannot
                ' parse throws and returns 0.05.
                If strResult <> String.Empty Then
                    Return CDec(strResult)
                Else
                    Return 0.05D
                End If
            Catch ex As Exception
                Return 0.05D
            End Try
        End Get
    End Property
    Public ReadOnly Property ScaleManagerAutoPrintResetTime As Integer
        Get
            Try
                ' Same pattern with a default of 500: "750" returns 750, and "0" or Nothing
                ' returns 500.
                Dim intResult As Integer = GetSetting("ScaleManagerAutoPrintResetTime", Nothing, -1D).Value_TX
                If intResult <> 0 Then
                    Return intResult
                Else
                    Return 500
                End If
            Catch ex As Exception
                Return 500
            End Try
        End Get
    End Property
    Public ReadOnly Property ScaleManagerAutoPrintMinWeight As Decimal
        Get
            Try
                ' The text is read as Double, then converted with CDec. "0.2" returns 0.2, while
                ' "0" or Nothing gives 0.0 and is replaced by 0.05. Empty or non-numeric text
                ' throws and also returns 0.05, unlogged.
                Dim dblResult As Double = GetSetting("ScaleManagerAutoPrintMinWeight", Nothing, -1D).Value_TX
                If dblResult <> 0.0 Then
                    Return CDec(dblResult)
                Else
                    Return 0.05D
                End If
            Catch ex As Exception
                Return 0.05D
            End Try
        End Get
    End Property
    Public ReadOnly Property ScaleManagerAutoPrintLogging As Boolean
        Get
            Try
                Dim strResult As String = GetSetting("ScaleManagerAutoPrintLogging", Nothing, -1D).Value_TX
                If strResult IsNot Nothing Then
                    ' Unlike most flags here, the text is trimmed before the comparison, so " yes
                    ' " counts as True.
                    If strResult.ToUpper.Trim = "TRUE" OrElse strResult.ToUpper.Trim = "Y" OrElse strResult.ToUpper.Trim = "YES" Then
                        Return True
                    End If
                End If
                ' Reached for a Nothing value and for any text that did not match.
                Return False
            Catch ex As Exception
                Logging.WriteException("ScaleManagerAutoPrintLogging setting not found. Returning True", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property ShowNotificationsButton As Integer
        Get
            Try
                Dim strResult As String = GetSetting("ShowNotificationsButton", Nothing, -1D).Value_TX
                If strResult IsNot Nothing Then
                    If strResult.ToUpper = "TRUE" OrElse strResult.ToUpper = "Y" OrElse strResult.ToUpper = "YES" Then
                        ' The property is typed Integer, so Return True converts to -1 and Return
                        ' False to 0. Callers see -1 when the flag is on and 0 otherwise.
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Logging.WriteException("ShowNotificationsButton setting not found. Returning False", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property ParseurURL() As String
        Get
            Try
                ' Nothing and empty both fall through to String.Empty. An exception is logged and
                ' then also falls through, so callers cannot tell a missing setting from a failed
                ' read.
                Dim SI As String = GetSetting("ParseurURL", Nothing, -1D).Value_TX
                If Not String.IsNullOrEmpty(SI) Then
                    Return SI
                End If
            Catch ex As Exception
                Logging.WriteException("ParseurURL setting not found.", ex, m_DataManager)
            End Try
            Return String.Empty
        End Get
    End Property


    Public ReadOnly Property ParseurAPIKey() As String
        Get
            Try
                ' Same shape as the getter above: only non-empty text is returned, and everything
                ' else ends at String.Empty.
                Dim SI As String = GetSetting("ParseurAPIKey", Nothing, -1D).Value_TX
                If Not String.IsNullOrEmpty(SI) Then
                    Return SI
                End If
            Catch ex As Exception
                Logging.WriteException("ParseurAPIKey setting not found.", ex, m_DataManager)
            End Try
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property ParseurParserName() As String
        Get
            Try
                ' Same shape again. The Return inside the Catch gives the same result as falling
                ' through would.
                Dim SI As String = GetSetting("ParseurParserName", Nothing, -1D).Value_TX
                If Not String.IsNullOrEmpty(SI) Then
                    Return SI
                End If
            Catch ex As Exception
                Logging.WriteException("ParseurParserName setting not found.", ex, m_DataManager)
                Return String.Empty
            End Try
            Return String.Empty
        End Get
    End Property


    Public ReadOnly Property AddLeadingZerosToPLU As Boolean
        Get
            Try
                Dim result As String = GetSetting("AddLeadingZerosToPLU", Nothing, -1D).Value_TX
                If result IsNot Nothing Then
                    ' The comparison is trimmed and ignores case. A Nothing or unmatched value
                    ' returns False, yet an exception from the lookup is logged and returns True,
                    ' so a failed read turns leading zeros on.
                    If result.ToUpper.Trim = "TRUE" OrElse result.ToUpper.Trim = "Y" OrElse result.ToUpper.Trim = "YES" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Logging.WriteException("AddLeadingZerosToPLU setting not found. Returning True", ex, m_DataManager)
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property CaseQtyOnPickListEditable As Boolean
        Get
            Try
                ' There is no Nothing check here. A Nothing value throws on ToUpper and is caught,
                ' which logs it and returns True. An empty or unmatched string returns False.
                Dim strCaseQtyOnPickListEditable As String = GetSetting("CaseQtyOnPickListEditable", Nothing, -1D).Value_TX
                If strCaseQtyOnPickListEditable.ToUpper = "TRUE" OrElse strCaseQtyOnPickListEditable.ToUpper = "Y" OrElse strCaseQtyOnPickListEditable.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("CaseQtyOnPickListEditable setting not found. Returning True", ex, m_DataManager)
                Return True
            End Try
        End Get
    End Property
    Public ReadOnly Property PickListFindInventoryIfMoved As Boolean
        Get
            Try
                ' Same comparison as the getter above, but the Catch returns False. Nothing and
                ' unmatched text therefore both end as False, with only Nothing being logged.
                Dim strPickListFindInventoryIfMoved As String = GetSetting("PickListFindInventoryIfMoved", Nothing, -1D).Value_TX
                If strPickListFindInventoryIfMoved.ToUpper = "TRUE" OrElse strPickListFindInventoryIfMoved.ToUpper = "Y" OrElse strPickListFindInventoryIfMoved.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("PickListFindInventoryIfMoved setting not found. Returning False", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property AllowNutrifactsTransmit As Boolean
        Get
            Try
                ' Untrimmed, case-insensitive match. A Nothing value reaches the Catch through
                ' ToUpper, is logged, and returns False.
                Dim strAllowNutrifactsTransmit As String = GetSetting("AllowNutrifactsTransmit", Nothing, -1D).Value_TX
                If strAllowNutrifactsTransmit.ToUpper = "TRUE" OrElse strAllowNutrifactsTransmit.ToUpper = "Y" OrElse strAllowNutrifactsTransmit.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("AllowNutrifactsTransmit setting not found. Returning False", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property RequireLotOnPriceLookup As Boolean
        Get
            Try
                ' Same behaviour: TRUE, Y or YES enable the flag, and Nothing is logged before
                ' False is returned.
                Dim strRequireLotOnPriceLookup As String = GetSetting("RequireLotOnPriceLookup", Nothing, -1D).Value_TX
                If strRequireLotOnPriceLookup.ToUpper = "TRUE" OrElse strRequireLotOnPriceLookup.ToUpper = "Y" OrElse strRequireLotOnPriceLookup.ToUpper = "YES" Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Logging.WriteException("RequireLotOnPriceLookup setting not found. Returning False", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property PriceCheckShowPriceWhenAddingQty As Boolean
        Get
            Try
                Dim strPriceCheckShowPriceWhenAddingQty As String = GetSetting("PriceCheckShowPriceWhenAddingQty", Nothing, -1D).Value_TX
                ' IsNullOrEmpty guards the ToUpper calls, so Nothing and empty return False
                ' directly, without a log entry.
                If Not String.IsNullOrEmpty(strPriceCheckShowPriceWhenAddingQty) Then
                    If strPriceCheckShowPriceWhenAddingQty.ToUpper = "TRUE" OrElse strPriceCheckShowPriceWhenAddingQty.ToUpper = "Y" OrElse strPriceCheckShowPriceWhenAddingQty.ToUpper = "YES" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Logging.WriteException("RequireLotOnPriceLookup setting not found. Returning False", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
#End Region

#Region "DutchValleySettings"
    Public ReadOnly Property DutchValleyServiceURL() As String
        Get
            Try
                ' Nothing or empty gives String.Empty. An exception is logged before the getter
                ' falls through to that same value.
                Dim SI As String = GetSetting("DutchValleyServiceURL", Nothing, -1D).Value_TX
                If Not String.IsNullOrEmpty(SI) Then
                    Return SI
                End If
            Catch ex As Exception
                Logging.WriteException("DutchValleyServiceURL setting not found.", ex, m_DataManager)
            End Try
            Return String.Empty
        End Get
    End Property
#End Region

#Region "AWGSettings"
    Public ReadOnly Property AWGFOLDER() As String
        Get
            Try
                ' Same shape: only non-empty text is returned, and failures are logged and end as
                ' String.Empty.
                Dim SI As String = GetSetting("AWGFOLDER", Nothing, -1D).Value_TX
                If Not String.IsNullOrEmpty(SI) Then
                    Return SI
                End If
            Catch ex As Exception
                Logging.WriteException("AWGFOLDER setting not found.", ex, m_DataManager)
            End Try
            Return String.Empty
        End Get
    End Property
    Public ReadOnly Property AWGURL() As String
        Get
            Try
                ' Same shape as the folder setting above.
                Dim SI As String = GetSetting("AWGURL", Nothing, -1D).Value_TX
                If Not String.IsNullOrEmpty(SI) Then
                    Return SI
                End If
            Catch ex As Exception
                Logging.WriteException("AWGURL setting not found.", ex, m_DataManager)
            End Try
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property ShowZeroInventoryOnItemLocator As Boolean
        Get
            Try
                ' The check is guarded against Nothing and empty and matches without trimming,
                ' ignoring case. Every other path returns False.
                Dim strResult As String = GetSetting("ShowZeroInventoryOnItemLocator", Nothing, -1D).Value_TX
                If Not String.IsNullOrEmpty(strResult) Then
                    If strResult.ToUpper = "TRUE" OrElse strResult.ToUpper = "Y" OrElse strResult.ToUpper = "YES" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Logging.WriteException("ShowZeroInventoryOnItemLocator setting not found. Returning False", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property
#End Region

#Region "StoreLiveSettings"
    Public ReadOnly Property SessionRefreshInterval() As Decimal
        Get
            Try
                Dim SI As String = GetSetting("SessionRefreshInterval", Nothing, -1D).Value_TX
                If Not String.IsNullOrEmpty(SI) Then
                    ' Decimal.Parse uses the current culture's number format, so "15.5" parses
                    ' where the period is the decimal separator but throws where a comma is used.
                    ' A throw is logged and the getter falls through to 10. Nothing or empty skips
                    ' parsing and returns 10 without logging, while a stored "0" returns 0.
                    Return Decimal.Parse(SI)
                End If
            Catch ex As Exception
                Logging.WriteException("SessionRefreshInterval setting not found.", ex, m_DataManager)
            End Try
            Return 10D
        End Get
    End Property
#End Region

#Region "OfficeWebsitesettingApis"

    Public ReadOnly Property WebSyncUpdateInvoiceDateToCurrentWhenCompletingInvoice As String
        Get
            Try
                ' Returned as text, not converted to Boolean, so callers interpret the value.
                ' Unlike the plain string getters earlier, a failure here is logged before
                ' String.Empty is returned.
                Return GetSetting("WebSyncUpdateInvoiceDateToCurrentWhenCompletingInvoice", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("WebSyncUpdateInvoiceDateToCurrentWhenCompletingInvoice setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

#End Region

End Class
