' Exposes read-only configuration values for the Settings class, each getter looking up a named
' setting through GetSetting and reading its Value_TX text on every access, so these getters keep
' no copy of the value. Flags stored as text become true only for "Y" or "TRUE", compared after
' upper-casing, and one getter also accepts "EACH"; anything else, including an empty or Nothing
' value, gives False or "False". The theme getters all branch on the same GUITheme value to pick a
' skin name and four colors. Any exception during lookup or conversion is caught and replaced by a
' fallback, usually an empty string, False or zero, sometimes fixed default text. Only some
' getters record the failure through Logging.WriteException with m_DataManager. DefaultScaleDept
' alone returns a stored field instead of looking up a setting.
Imports System.IO

Partial Public Class Settings

    ''' <summary>
    ''' The result is never negative. A stored "250.50" returns 250.50, while "-5" or "0" returns 0.
    ''' Text that CDec cannot convert, such as "" or "abc", throws, is logged, and also returns 0.
    ''' </summary>
    Public ReadOnly Property DefaultCustomerCreditLimit As Decimal
        Get
            Try
                Dim tmp As Decimal = CDec(GetSetting("DefaultCustomerCreditLimit", Nothing, -1).Value_TX)
                ' Only strictly positive limits pass through, so zero and negatives collapse to
                ' the same result as a failed lookup.
                If tmp > 0 Then
                    Return tmp
                Else
                    Return 0
                End If
            Catch ex As Exception
                ' Any exception lands here, whether GetSetting itself fails, the returned object
                ' is Nothing so reading Value_TX throws, or CDec rejects the text.
                Logging.WriteException("DefaultCustomerCreditLimit setting not found", ex, m_DataManager)
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The raw text is returned unchanged, with no parsing or trimming. The caller must interpret
    ''' it, and a logged failure gives an empty string.
    ''' </summary>
    Public ReadOnly Property DefaultShelfLife As String
        Get
            Try
                Return GetSetting("DefaultShelfLife", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("DefaultShelfLife setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property DefaultProductLife As String
        Get
            Try
                Return GetSetting("DefaultProductLife", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("DefaultProductLife setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Unlike its neighbours, this does not query GetSetting on each read. It returns whatever
    ''' m_DefaultScaleDept currently holds, which as a nullable Decimal may be Nothing.
    ''' </summary>
    Public ReadOnly Property DefaultScaleDept As Decimal?
        Get
            Return m_DefaultScaleDept
        End Get
    End Property

    ''' <summary>
    ''' The raw label format text is returned as stored. A failed lookup is logged and yields an
    ''' empty string rather than any default format.
    ''' </summary>
    Public ReadOnly Property DefaultLabelFormat As String
        Get
            Try
                Return GetSetting("DefaultLabelFormat", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("DefaultLabelFormat setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The flag is returned as the strings "True" or "False", not as a Boolean, so callers must
    ''' compare text. "y" and "true" in any case give "True", while "yes" or " Y" with a space give
    ''' "False".
    ''' </summary>
    Public ReadOnly Property DefaultCalcQtyFromPrice As String
        Get
            Try
                Dim tmp As String = GetSetting("DefaultCalcQtyFromPrice", Nothing, -1).Value_TX
                ' In VB, a Nothing string compares equal to String.Empty here, so a Nothing value
                ' skips the check and falls through to "False" without throwing.
                If tmp <> String.Empty Then
                    If tmp.ToUpper = "Y" OrElse tmp.ToUpper = "TRUE" Then
                        Return "True"
                    End If
                End If
                Return "False"
            Catch ex As Exception
                Logging.WriteException("DefaultCalcQtyFromPrice setting not found", ex, m_DataManager)
                Return "False"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Uses the same string-flag mapping as DefaultCalcQtyFromPrice. Only "Y" or "TRUE", in any
    ''' case, yields "True", and a failure is logged before returning "False".
    ''' </summary>
    Public ReadOnly Property DefaultSendSpecialPrices As String
        Get
            Try
                Dim tmp As String = GetSetting("DefaultSendSpecialPrices", Nothing, -1).Value_TX
                If tmp <> String.Empty Then
                    If tmp.ToUpper = "Y" OrElse tmp.ToUpper = "TRUE" Then
                        Return "True"
                    End If
                End If
                Return "False"
            Catch ex As Exception
                Logging.WriteException("DefaultSendSpecialPrices setting not found", ex, m_DataManager)
                Return "False"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' This and the Boolean flags that follow it never log on failure. An exception simply reads as
    ''' False, the same result as an unset value.
    ''' </summary>
    Public ReadOnly Property TicketDefaultPriceToRegularPrice As Boolean
        Get
            Try
                Dim tmp As String = GetSetting("TicketDefaultPriceToRegularPrice", Nothing, -1).Value_TX
                If tmp <> String.Empty Then
                    If tmp.ToUpper = "Y" OrElse tmp.ToUpper = "TRUE" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' This is the only flag that also accepts "EACH" as true, so "each" in any case gives True,
    ''' while other text such as "2" gives False.
    ''' </summary>
    Public ReadOnly Property DefaultLabelPrintingQty() As Boolean
        Get
            Try
                Dim tmp As String = GetSetting("DefaulLabelPrintingQty", Nothing, -1).Value_TX
                If tmp <> String.Empty Then
                    If tmp.ToUpper = "Y" OrElse tmp.ToUpper = "TRUE" OrElse tmp.ToUpper = "EACH" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The Boolean flag pattern holds here too: only "Y" or "TRUE", after upper-casing, returns
    ''' True. An empty value, Nothing or any exception returns False.
    ''' </summary>
    Public ReadOnly Property ReturnToSalesInvoice() As Boolean
        Get
            Try
                Dim tmp As String = GetSetting("ReturnToSalesInvoice", Nothing, -1).Value_TX
                If tmp <> String.Empty Then
                    If tmp.ToUpper = "Y" OrElse tmp.ToUpper = "TRUE" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The raw processor text is returned with no case change. A failed lookup gives an empty
    ''' string silently, so callers cannot tell an unset value from an error.
    ''' </summary>
    Public ReadOnly Property PaymentProcessor() As String
        Get
            Try
                Return GetSetting("PaymentProcessor", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Returns the stored item number text as is. An empty string comes back both when the setting
    ''' is blank and when the lookup throws.
    ''' </summary>
    Public ReadOnly Property ShippingItemNo() As String
        Get
            Try
                Return GetSetting("ShippingItemNo", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property ItemNotFoundItemNo() As String
        Get
            Try
                Return GetSetting("ItemNotFoundItemNo", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The stored text is passed through verbatim. No parsing of the parameters happens in this
    ''' getter.
    ''' </summary>
    Public ReadOnly Property ScaleDataReplaceParams() As String
        Get
            Try
                Return GetSetting("ScaleDataReplaceParams", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property ScaleLineBreakValue() As String
        Get
            Try
                Return GetSetting("ScaleLineBreakValue", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The setting is read fresh on each access, so a change to the stored value is seen on the
    ''' next read with no reload step here.
    ''' </summary>
    Public ReadOnly Property DefaultInvoiceSalesPersonToCustSalesPerson() As Boolean
        Get
            Try
                Dim tmp As String = GetSetting("DefaultInvoiceSalesPersonToCustSalesPerson", Nothing, -1).Value_TX
                If tmp <> String.Empty Then
                    If tmp.ToUpper = "Y" OrElse tmp.ToUpper = "TRUE" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property DefaultInvoiceDateToCompleteDate() As Boolean
        Get
            Try
                Dim tmp As String = GetSetting("DefaultInvoiceDateToCompleteDate", Nothing, -1).Value_TX
                If tmp <> String.Empty Then
                    If tmp.ToUpper = "Y" OrElse tmp.ToUpper = "TRUE" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' This getter and the next one trim before comparing, so " Y " or "true " count as True here.
    ''' The other flags would treat the same padded text as False.
    ''' </summary>
    Public ReadOnly Property PromptToUpdatePricesOnCopiedInvoice As Boolean
        Get
            Try
                Dim tmp As String = GetSetting("PromptToUpdatePricesOnCopiedInvoice", Nothing, -1).Value_TX
                If tmp <> String.Empty Then
                    If tmp.ToUpper.Trim = "Y" OrElse tmp.ToUpper.Trim = "TRUE" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property PromptToUpdatePricesWhenCompletingInvoice() As Boolean
        Get
            Try
                Dim tmp As String = GetSetting("PromptToUpdatePricesWhenCompletingInvoice", Nothing, -1).Value_TX
                If tmp <> String.Empty Then
                    If tmp.ToUpper.Trim = "Y" OrElse tmp.ToUpper.Trim = "TRUE" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property ForceUpperCaseDescToScale() As Boolean
        Get
            Try
                Dim tmp As String = GetSetting("ForceUpperCaseDescToScale", Nothing, -1).Value_TX
                If tmp <> String.Empty Then
                    If tmp.ToUpper = "Y" OrElse tmp.ToUpper = "TRUE" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The key looked up is "PromptToCloseInvoice", which differs from the property name. Anyone
    ''' searching stored settings by property name will not find it.
    ''' </summary>
    Public ReadOnly Property PromptToCloseInvoiceOnExit() As Boolean
        Get
            Try
                Dim tmp As String = GetSetting("PromptToCloseInvoice", Nothing, -1).Value_TX
                If tmp <> String.Empty Then
                    If tmp.ToUpper = "Y" OrElse tmp.ToUpper = "TRUE" Then
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property


    ''' <summary>
    ''' Any text equal to "DARK" in any case selects the dark skin. Every other value, including an
    ''' empty or Nothing value and any exception, selects "Money Twins".
    ''' </summary>
    Public ReadOnly Property DefaultSkinName As String
        Get
            Try
                Dim cs As String = GetSetting("GUITheme", Nothing, -1).Value_TX
                ' AndAlso stops a Nothing value before ToUpper is called on it. A Nothing value
                ' also equals String.Empty in this comparison, so it takes the default branch.
                If cs <> String.Empty AndAlso cs.ToUpper = "DARK" Then
                    Return "Office 2019 Dark Gray" 'Dark Theme
                End If
                Return "Money Twins"
            Catch
                Return "Money Twins"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Color1 and the three color getters after it each repeat the GUITheme lookup independently.
    ''' The same "DARK" test picks the first RGB triple, and any other outcome returns the second.
    ''' </summary>
    Public ReadOnly Property Color1 As System.Drawing.Color
        Get
            Try
                Dim cs As String = GetSetting("GUITheme", Nothing, -1).Value_TX
                If cs <> String.Empty AndAlso cs.ToUpper = "DARK" Then
                    Return System.Drawing.Color.FromArgb(33, 33, 33) 'Dark Theme
                End If
                Return System.Drawing.Color.FromArgb(128, 179, 255)
            Catch
                Return System.Drawing.Color.FromArgb(128, 179, 255)
            End Try
        End Get
    End Property

    ''' <summary>
    ''' In the non-dark branch Color2 and Color3 return the same RGB triple, and they differ only
    ''' when GUITheme is "DARK".
    ''' </summary>
    Public ReadOnly Property Color2 As System.Drawing.Color
        Get
            Try
                Dim cs As String = GetSetting("GUITheme", Nothing, -1).Value_TX
                If cs <> String.Empty AndAlso cs.ToUpper = "DARK" Then
                    Return System.Drawing.Color.FromArgb(48, 48, 48) 'Dark Theme
                End If
                Return System.Drawing.Color.FromArgb(227, 241, 254)
            Catch
                Return System.Drawing.Color.FromArgb(227, 241, 254)
            End Try
        End Get
    End Property

    Public ReadOnly Property Color3 As System.Drawing.Color
        Get
            Try
                Dim cs As String = GetSetting("GUITheme", Nothing, -1).Value_TX
                If cs <> String.Empty AndAlso cs.ToUpper = "DARK" Then
                    Return System.Drawing.Color.FromArgb(66, 66, 66) 'Dark Theme
                End If
                Return System.Drawing.Color.FromArgb(227, 241, 254)
            Catch
                Return System.Drawing.Color.FromArgb(227, 241, 254)
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The text color flips between the two branches, returning the first triple for the dark theme
    ''' and the second otherwise, including on exceptions.
    ''' </summary>
    Public ReadOnly Property TextColor As System.Drawing.Color
        Get
            Try
                Dim cs As String = GetSetting("GUITheme", Nothing, -1).Value_TX
                If cs <> String.Empty AndAlso cs.ToUpper = "DARK" Then
                    Return System.Drawing.Color.FromArgb(255, 255, 255) 'Dark Theme
                End If
                Return System.Drawing.Color.FromArgb(0, 0, 0)
            Catch
                Return System.Drawing.Color.FromArgb(0, 0, 0)
            End Try
        End Get
    End Property

    ''' <summary>
    ''' On success the value is upper-cased, so "legacy" comes back as "LEGACY". The exception
    ''' fallback "Legacy" keeps its mixed case, so an exact comparison against one form only matches
    ''' on one path.
    ''' </summary>
    Public ReadOnly Property ItemLookupMode As String
        Get
            Try
                ' If Value_TX is Nothing, calling ToUpper throws, so a Nothing value also ends in
                ' the "Legacy" fallback rather than an empty string.
                Return GetSetting("ItemLookupMode", Nothing, -1).Value_TX.ToUpper()
            Catch ex As Exception
                Return "Legacy"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' A Nothing value skips the return and falls through to "Threaded", as does any exception,
    ''' which is swallowed without logging. An empty stored value is returned as an empty string.
    ''' </summary>
    Public ReadOnly Property PriceCheckItemLookupSpeed As String
        Get
            Try
                Dim tmp As String = GetSetting("PriceCheckItemLookupSpeed", Nothing, -1).Value_TX
                If tmp IsNot Nothing Then Return tmp.ToUpper()
            Catch
            End Try
            ' This fallback is not upper-cased, while stored values are, so "threaded" stored
            ' comes back as "THREADED" but a missing one gives "Threaded".
            Return "Threaded"
        End Get
    End Property


    ''' <summary>
    ''' The category is upper-cased before it is returned. A Nothing value throws inside ToUpper
    ''' and, like any other failure, yields an empty string.
    ''' </summary>
    Public ReadOnly Property UnprocessedInventoryCategory As String
        Get
            Try
                Return GetSetting("UnprocessedInventoryCategory", Nothing, -1).Value_TX.ToUpper()
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' This behaves like UnprocessedInventoryCategory. The manufacturer text is upper-cased on
    ''' success, and any failure, including a Nothing value, returns an empty string.
    ''' </summary>
    Public ReadOnly Property UnprocessedInventoryMfg As String
        Get
            Try
                Return GetSetting("UnprocessedInventoryMfg", Nothing, -1).Value_TX.ToUpper()
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The label text is returned exactly as stored, with no case change, so it can be shown as the
    ''' user typed it.
    ''' </summary>
    Public ReadOnly Property ItemLocationsLabel As String
        Get
            Try
                Return GetSetting("ItemLocationsLabel", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The text is returned raw rather than mapped to a Boolean. Callers decide which values count
    ''' as on.
    ''' </summary>
    Public ReadOnly Property ReceivingScreenGridSearchOnlyVendorItems As String
        Get
            Try
                Return GetSetting("ReceivingScreenGridSearchOnlyVendorItems", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The default subject is used only when the lookup throws. A stored empty value is returned as
    ''' an empty string, not as "Purchase Order".
    ''' </summary>
    Public ReadOnly Property DefaultEmailSubjectPO As String
        Get
            Try
                Return GetSetting("DefaultEmailSubjectPO", Nothing, -1).Value_TX
            Catch ex As Exception
                Return "Purchase Order"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The default body also applies only on exception. It joins two lines with vbNewLine, so it
    ''' contains the platform line break.
    ''' </summary>
    Public ReadOnly Property DefaultEmailMessagePO As String
        Get
            Try
                Return GetSetting("DefaultEmailMessagePO", Nothing, -1).Value_TX
            Catch ex As Exception
                Return "This message is a Purchase Order." & vbNewLine & "Please Check the Attached File."
            End Try
        End Get
    End Property

    ''' <summary>
    ''' As with the purchase order subject, "Invoice" is only the exception fallback. A blank stored
    ''' value passes through empty.
    ''' </summary>
    Public ReadOnly Property DefaultEmailSubjectInvoice As String
        Get
            Try
                Return GetSetting("DefaultEmailSubjectInvoice", Nothing, -1).Value_TX
            Catch ex As Exception
                Return "Invoice"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' On exception this builds a three-line default body joined with vbNewLine. Any stored value,
    ''' even an empty one, takes precedence.
    ''' </summary>
    Public ReadOnly Property DefaultEmailMessageInvoice As String
        Get
            Try
                Return GetSetting("DefaultEmailMessageInvoice", Nothing, -1).Value_TX
            Catch ex As Exception
                Return "This message is an Invoice." & vbNewLine & "Please Check the Attached File." & vbNewLine & "Thank You for your business."
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The day count is returned as text, so callers must parse it. "180" is returned only when the
    ''' lookup throws, and a blank setting gives an empty string that will not parse as a number.
    ''' </summary>
    Public ReadOnly Property PickListNumberOfDaysForAvgDailySales() As String
        Get
            Try
                Return GetSetting("PickListNumberOfDaysForAvgDailySales", Nothing, -1).Value_TX
            Catch ex As Exception
                Return "180"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The path text is returned unchanged, and nothing here checks that it exists. An empty string
    ''' means either unset or a failed lookup.
    ''' </summary>
    Public ReadOnly Property AttachmentsPath As String
        Get
            Try
                Return GetSetting("AttachmentsPath", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The preference is raw text with no validation against any allowed set. Failures return an
    ''' empty string silently.
    ''' </summary>
    Public ReadOnly Property PickListOrderPreference() As String
        Get
            Try
                Return GetSetting("PickListOrderPreference", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property AddInvoiceProductionDatesToScheduler() As String
        Get
            Try
                Return GetSetting("AddInvoiceProductionDatesToScheduler", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' This and the two WooCommerce getters after it return stored code text verbatim. Each reports
    ''' any failure as an empty string without logging.
    ''' </summary>
    Public ReadOnly Property WooCommerceOrderDateCode() As String
        Get
            Try
                Return GetSetting("WooCommerceOrderDateCode", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property WooCommercePickupFromCode() As String
        Get
            Try
                Return GetSetting("WooCommercePickupFromCode", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property WooCommercePickupToCode() As String
        Get
            Try
                Return GetSetting("WooCommercePickupToCode", Nothing, -1).Value_TX
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The key read is "ClearZeroLinesOnPickListTransfer", not the property name, and the log
    ''' message names that key too.
    ''' </summary>
    Public ReadOnly Property ClearZeroLinesOnPickListComplete() As String
        Get
            Try
                Return GetSetting("ClearZeroLinesOnPickListTransfer", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("ClearZeroLinesOnPickListTransfer setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' This flag is returned as raw text rather than converted to a Boolean. Only this group of
    ''' pick-list, tax and barcode getters logs its failures.
    ''' </summary>
    Public ReadOnly Property PromptForReviewOpenPickLists() As String
        Get
            Try
                Return GetSetting("PromptForReviewOpenPickLists", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("PromptForReviewOpenPickLists setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The raw stored text is returned. A failure is logged under this setting's name and then
    ''' yields an empty string.
    ''' </summary>
    Public ReadOnly Property PromptToChangeItemToTaxDefaults() As String
        Get
            Try
                Return GetSetting("PromptToChangeItemToTaxDefaults", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("PromptToChangeItemToTaxDefaults setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' This and IgnoreDashesInMiddleOfString return the stored text for callers to interpret. An
    ''' exception is logged and becomes an empty string.
    ''' </summary>
    Public ReadOnly Property DontDecodeGSI128Barcodes() As String
        Get
            Try
                Return GetSetting("DontDecodeGSI128Barcodes", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("DontDecodeGSI128Barcodes setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property IgnoreDashesInMiddleOfString() As String
        Get
            Try
                Return GetSetting("IgnoreDashesInMiddleOfString", Nothing, -1).Value_TX
            Catch ex As Exception
                Logging.WriteException("IgnoreDashesInMiddleOfString setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

End Class
