' Reads invoice configuration values through GetSetting and turns each one's Value_TX text into a
' string, an Integer or a Boolean, with a fallback for each. Every getter performs a fresh lookup
' on each access, and nothing is cached or shared between properties. Most properties query with
' scope -1D, while the header properties pass the caller's StoreID so each store can hold its own
' text and placement under the same name. Boolean flags compare upper-cased text against fixed
' words. Each flag picks its own default for a missing value or a failed read, so the defaults
' differ from property to property.
Imports GDCore
Imports Newtonsoft.Json

Partial Public Class Settings


#Region "Invoice"
  ''' <summary>
  ''' Accepts TRUE, T, YES or Y in any case, and any other text, including an empty string, gives
  ''' False. A Nothing value gives True. Any exception also gives True, including a null reference
  ''' when GetSetting returns Nothing and Value_TX cannot be read.
  ''' </summary>
  Public ReadOnly Property InvoiceAllowCompletionOnQuoteStatus() As Boolean
    Get
      Try
        ' -1D is the scope argument used by every setting in this file that does not take a
        ' StoreID.
        Dim setting = GetSetting("InvoiceAllowCompletionOnQuoteStatus", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          ' This is the only flag here that also accepts the single letter T.
          If setting.ToUpper() = "TRUE" OrElse setting.ToUpper() = "T" OrElse setting.ToUpper() = "YES" OrElse setting.ToUpper() = "Y" Then
            Return True
          Else
            Return False
          End If
        End If
        Return True
      Catch ex As Exception
        Return True
      End Try
    End Get
  End Property
  ''' <summary>
  ''' Failures are logged and give an empty prefix. A Nothing value raises no exception, so it
  ''' passes straight through as Nothing rather than String.Empty.
  ''' </summary>
  Public ReadOnly Property Invoice_Prefix() As String
    Get
      Try
        Return GetSetting("INVOICEPREFIX", Nothing, -1D).Value_TX
      Catch ex As Exception
        Logging.WriteException("Invoice Prefix setting not found", ex, m_DataManager)
      End Try
      Return String.Empty
    End Get
  End Property
    ''' <summary>
    ''' The "Qty" fallback applies only when the lookup throws; a Nothing value is returned as is,
    ''' so a caller may get no label at all.
    ''' </summary>
    Public ReadOnly Property InvoiceQtyLabel() As String
    Get
      Try
        Return GetSetting("InvoiceQtyLabel", Nothing, -1D).Value_TX
      Catch ex As Exception
        Logging.WriteException("InvoiceQtyLabel setting not found", ex, m_DataManager)
        Return "Qty"
      End Try
    End Get
  End Property

    ''' <summary>
    ''' Returned as raw text with no splitting or validation here, so any format rules belong to the
    ''' code that consumes it.
    ''' </summary>
    Public ReadOnly Property InvoiceFieldsRequiredToSave() As String
    Get
      Try
        Return GetSetting("InvoiceFieldsRequiredToSave", Nothing, -1D).Value_TX
      Catch ex As Exception
        Logging.WriteException("InvoiceFieldsRequiredToSave", ex, m_DataManager)
      End Try
      Return String.Empty
    End Get
  End Property
  ''' <summary>
  ''' Read the same way as the save list, but failures are logged under this setting's own name.
  ''' </summary>
  Public ReadOnly Property InvoiceFieldsRequiredToComplete() As String
    Get
      Try
        Return GetSetting("InvoiceFieldsRequiredToComplete", Nothing, -1D).Value_TX
      Catch ex As Exception
        Logging.WriteException("InvoiceFieldsRequiredToComplete", ex, m_DataManager)
      End Try
      Return String.Empty
    End Get
  End Property
  ''' <summary>
  ''' Only N or FALSE, in any case, turn this off, and every other value, such as NO or 0, gives
  ''' True. In VB a Nothing string compares equal to String.Empty, so a Nothing value skips the
  ''' check and also gives True, as does any exception.
  ''' </summary>
  Public ReadOnly Property InvoiceDefaultShippingAddress() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceDefaultShippingAddress", Nothing, -1D).Value_TX
        If setting <> String.Empty Then
          If setting.ToUpper = "N" OrElse setting.ToUpper = "FALSE" Then
            Return False
          End If
        End If
        Return True
      Catch ex As Exception
        Return True
      End Try
    End Get
  End Property
  ''' <summary>
  ''' This getter and the plain string getters after it swallow exceptions without logging and give
  ''' String.Empty, but a Nothing value still comes back as Nothing.
  ''' </summary>
  Public ReadOnly Property InvoiceDefaultCustomerNo() As String
    Get
      Try
        Return GetSetting("InvoiceDefaultCustomerNo", Nothing, -1D).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  Public ReadOnly Property InvoiceLogo() As String
    Get
      Try
        Return GetSetting("InvoiceLogo", Nothing, -1D).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  Public ReadOnly Property InvoiceLogoPath() As String
    Get
      Try
        Return GetSetting("InvoiceLogoPath", Nothing, -1D).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  ''' <summary>
  ''' Looked up per store: StoreID goes where the global settings pass -1D, so stores can hold
  ''' different values under the same name.
  ''' </summary>
  Public ReadOnly Property InvoiceHeaderAddress(StoreID As Integer) As String
    Get
      Try
        Return GetSetting("InvoiceHeaderAddress", Nothing, StoreID).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  ''' <summary>
  ''' Same per-store lookup as InvoiceHeaderAddress, under its own key.
  ''' </summary>
  Public ReadOnly Property InvoiceHeaderStoreName(StoreID As Integer) As String
    Get
      Try
        Return GetSetting("InvoiceHeaderStoreName", Nothing, StoreID).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  Public ReadOnly Property InvoiceHeaderCustomText1(StoreID As Integer) As String
    Get
      Try
        Return GetSetting("InvoiceHeaderCustomText1", Nothing, StoreID).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  Public ReadOnly Property InvoiceHeaderCustomText2(StoreID As Integer) As String
    Get
      Try
        Return GetSetting("InvoiceHeaderCustomText2", Nothing, StoreID).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  ''' <summary>
  ''' The Location settings pair with the matching header text settings above and are returned as
  ''' unparsed text, so interpreting a location is left to the consumer.
  ''' </summary>
  Public ReadOnly Property InvoiceHeaderAddressLocation(StoreID As Integer) As String
    Get
      Try
        Return GetSetting("InvoiceHeaderAddressLocation", Nothing, StoreID).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  Public ReadOnly Property InvoiceHeaderStoreNameLocation(StoreID As Integer) As String
    Get
      Try
        Return GetSetting("InvoiceHeaderStoreNameLocation", Nothing, StoreID).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  Public ReadOnly Property InvoiceHeaderCustomText1Location(StoreID As Integer) As String
    Get
      Try
        Return GetSetting("InvoiceHeaderCustomText1Location", Nothing, StoreID).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  Public ReadOnly Property InvoiceHeaderCustomText2Location(StoreID As Integer) As String
    Get
      Try
        Return GetSetting("InvoiceHeaderCustomText2Location", Nothing, StoreID).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property

  ''' <summary>
  ''' Unlike the flags below, there is no Nothing check, so a Nothing value throws when ToUpper is
  ''' called and the catch returns True. A missing value therefore gives True while an empty string
  ''' gives False. Only TRUE, Y or YES, without surrounding spaces, turn it on.
  ''' </summary>
  Public ReadOnly Property InvoiceQtyonLeft() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceQtyonLeft", Nothing, -1D).Value_TX
        If setting.ToUpper = "TRUE" OrElse setting.ToUpper = "Y" OrElse setting.ToUpper = "YES" Then
          Return True
        Else
          Return False
        End If
      Catch ex As Exception
        Return True
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Default-true flag: Nothing or a lookup failure gives True, but any present text other than
  ''' TRUE, Y or YES gives False. For example, an empty string gives False, and " Y" with a leading
  ''' space also gives False because this flag does not trim.
  ''' </summary>
  Public ReadOnly Property UsePaidandBalance() As Boolean
    Get
      Try
        Dim setting = GetSetting("UsePaidandBalance", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          If setting.ToUpper() = "TRUE" OrElse setting.ToUpper() = "Y" OrElse setting.ToUpper() = "YES" Then
            Return True
          Else
            Return False
          End If
        End If
        Return True
      Catch ex As Exception
        Return True
      End Try
    End Get
  End Property
  ''' <summary>
  ''' Same parsing and default-true rule as UsePaidandBalance, so an empty value turns it off while
  ''' a Nothing value turns it on.
  ''' </summary>
  Public ReadOnly Property InvoiceShowTotalsatBottom() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowTotalsatBottom", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          If setting.ToUpper() = "TRUE" OrElse setting.ToUpper() = "Y" OrElse setting.ToUpper() = "YES" Then
            Return True
          Else
            Return False
          End If
        End If
        Return True
      Catch ex As Exception
        Return True
      End Try
    End Get
  End Property
  ''' <summary>
  ''' Same default-true rule as UsePaidandBalance, with no trimming.
  ''' </summary>
  Public ReadOnly Property InvoiceShowThankYouBottom() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowThankYouBottom", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          If setting.ToUpper() = "TRUE" OrElse setting.ToUpper() = "Y" OrElse setting.ToUpper() = "YES" Then
            Return True
          Else
            Return False
          End If
        End If
        Return True
      Catch ex As Exception
        Return True
      End Try
    End Get
  End Property
  ''' <summary>
  ''' Default-false flag: Nothing, a lookup failure or any text other than TRUE, Y or YES gives
  ''' False, so it is on only when set explicitly.
  ''' </summary>
  Public ReadOnly Property InvoiceShowPayments() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowPayments", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          If setting.ToUpper() = "TRUE" OrElse setting.ToUpper() = "Y" OrElse setting.ToUpper() = "YES" Then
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
  ''' <summary>
  ''' Same default-false rule as InvoiceShowPayments; untrimmed text such as "YES " gives False.
  ''' </summary>
  Public ReadOnly Property InvoiceShowDiscountColumn() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowDiscountColumn", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          If setting.ToUpper() = "TRUE" OrElse setting.ToUpper() = "Y" OrElse setting.ToUpper() = "YES" Then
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
  ''' <summary>
  ''' Same default-false rule as InvoiceShowPayments.
  ''' </summary>
  Public ReadOnly Property InvoiceShowCustomerAccountNum() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowCustomerAccountNum", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          If setting.ToUpper() = "TRUE" OrElse setting.ToUpper() = "Y" OrElse setting.ToUpper() = "YES" Then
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
  ''' <summary>
  ''' Same default-false rule as InvoiceShowPayments.
  ''' </summary>
  Public ReadOnly Property InvoiceShowDueDate() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowDueDate", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          If setting.ToUpper() = "TRUE" OrElse setting.ToUpper() = "Y" OrElse setting.ToUpper() = "YES" Then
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
  ''' <summary>
  ''' Trims before comparing, so " yes " counts as YES; otherwise it follows the same default-false
  ''' rule as the flags above.
  ''' </summary>
  Public ReadOnly Property InvoiceShowSize() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowSize", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          ' Upper-casing and trimming once here lets the three comparisons below use plain
          ' equality.
          setting = setting.ToUpper.Trim
          If setting = "TRUE" OrElse setting = "Y" OrElse setting = "YES" Then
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

  ''' <summary>
  ''' Same trimmed, default-false parsing as InvoiceShowSize.
  ''' </summary>
  Public ReadOnly Property InvoiceShowUnit() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowUnit", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          setting = setting.ToUpper.Trim
          If setting = "TRUE" OrElse setting = "Y" OrElse setting = "YES" Then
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

  ''' <summary>
  ''' Same trimmed, default-false parsing as InvoiceShowSize.
  ''' </summary>
  Public ReadOnly Property InvoiceShowItemNo() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowItemNo", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          setting = setting.ToUpper.Trim
          If setting = "TRUE" OrElse setting = "Y" OrElse setting = "YES" Then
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

  ''' <summary>
  ''' Same trimmed, default-false parsing as InvoiceShowSize.
  ''' </summary>
  Public ReadOnly Property InvoiceShowTaxCheckMark() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowTaxCheckMark", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          setting = setting.ToUpper.Trim
          If setting = "TRUE" OrElse setting = "Y" OrElse setting = "YES" Then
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


  ''' <summary>
  ''' Same trimmed, default-false parsing as InvoiceShowSize.
  ''' </summary>
  Public ReadOnly Property InvoiceShowSignatureLine() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowSignatureLine", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          setting = setting.ToUpper.Trim
          If setting = "TRUE" OrElse setting = "Y" OrElse setting = "YES" Then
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

  ''' <summary>
  ''' Same trimmed, default-false parsing as InvoiceShowSize.
  ''' </summary>
  Public ReadOnly Property InvoiceShowVendorCaseQty() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowVendorCaseQty", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          setting = setting.ToUpper.Trim
          If setting = "TRUE" OrElse setting = "Y" OrElse setting = "YES" Then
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

  ''' <summary>
  ''' Same trimmed, default-false parsing as InvoiceShowSize.
  ''' </summary>
  Public ReadOnly Property InvoiceShowWarehouseCaseQty() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceShowWarehouseCaseQty", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          setting = setting.ToUpper.Trim
          If setting = "TRUE" OrElse setting = "Y" OrElse setting = "YES" Then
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

  ''' <summary>
  ''' Returned as raw text for the caller to interpret, and empty on failure.
  ''' </summary>
  Public ReadOnly Property InvoiceInitialCursorLocation() As String
    Get
      Try
        Return GetSetting("InvoiceInitialCursorLocation", Nothing, -1D).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  ''' <summary>
  ''' Kept as a separate setting from InvoiceInitialCursorLocation but read the same way.
  ''' </summary>
  Public ReadOnly Property InvoiceInitialCursorLocationExistingInvoice() As String
    Get
      Try
        Return GetSetting("InvoiceInitialCursorLocationExistingInvoice", Nothing, -1D).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  Public ReadOnly Property InvoiceCustomerMessage() As String
    Get
      Try
        Return GetSetting("InvoiceCustomerMessage", Nothing, -1D).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  ''' <summary>
  ''' The width comes back as text, not a number, so callers must convert it and handle empty or
  ''' Nothing themselves.
  ''' </summary>
  Public ReadOnly Property InvoiceCustomerMessageWidth() As String
    Get
      Try
        Return GetSetting("InvoiceCustomerMessageWidth", Nothing, -1D).Value_TX
      Catch ex As Exception
      End Try
      Return String.Empty
    End Get
  End Property
  ''' <summary>
  ''' A Nothing value or a failure gives "0,0", two comma-separated zeros. An empty string is
  ''' returned as is and is not replaced.
  ''' </summary>
  Public ReadOnly Property InvoiceBillToLocationAdjust() As String
    Get
      Try
        Dim settingString = GetSetting("InvoiceBillToLocationAdjust", Nothing, -1D).Value_TX
        If settingString IsNot Nothing Then
          Return settingString
        End If
        Return "0,0"
      Catch ex As Exception
        Return "0,0"
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Same fallback rule as InvoiceBillToLocationAdjust: Nothing or failure gives "0,0", and empty
  ''' text passes through.
  ''' </summary>
  Public ReadOnly Property InvoiceShipToLocationAdjust() As String
    Get
      Try
        Dim settingString = GetSetting("InvoiceShipToLocationAdjust", Nothing, -1D).Value_TX
        If settingString IsNot Nothing Then
          Return settingString
        End If
        Return "0,0"
      Catch ex As Exception
        Return "0,0"
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Only TRUE, Y or YES give True, and other text or a Nothing value falls through to False after
  ''' the Try block. A thrown exception, such as GetSetting returning Nothing, is logged and gives
  ''' True, so a failed lookup and an unset value lead to opposite results.
  ''' </summary>
  Public ReadOnly Property InvoiceAddOptionsToItemName() As Boolean
    Get
      Try
        Dim setting = GetSetting("InvoiceAddOptionsToItemName", Nothing, -1D).Value_TX
        If setting IsNot Nothing Then
          If setting.ToUpper() = "TRUE" OrElse setting.ToUpper() = "Y" OrElse setting.ToUpper() = "YES" Then
            Return True
          End If
        End If
      Catch ex As Exception
        Logging.WriteException("InvoiceAddOptionsToItemName setting not found. Returning True", ex, m_DataManager)
        Return True
      End Try
      Return False
    End Get
  End Property

  ''' <summary>
  ''' The value is one comma-separated string. Both Nothing and empty text fall back to the five
  ''' default tenders, and a lookup failure is logged and does the same.
  ''' </summary>
  Public ReadOnly Property InvoiceSupportedTenders() As String
    Get
      Dim defaultValue = "Cash,Check,Credit,Debit,Offline Credit"
      Try
        Dim value = GetSetting("InvoiceSupportedTenders", Nothing, -1D).Value_TX
        If String.IsNullOrEmpty(value) Then
          Return defaultValue
        End If
        Return value
      Catch ex As Exception
        Logging.WriteException(String.Format("InvoiceSupportedTenders setting not found. Returning {0}.", defaultValue), ex, m_DataManager)
      End Try
      Return defaultValue
    End Get
  End Property

  Public ReadOnly Property InvoiceItemOptionsFontSize() As Integer
    Get
      Try
        ' Value_TX is text, so it is converted to Integer implicitly. For example, "10" gives 10.
        ' Text that is not a number throws InvalidCastException and falls to the catch, giving 8.
        ' A missing or empty value also gives 8.
        Dim value As String = GetSetting("InvoiceItemOptionsFontSize", Nothing, -1D).Value_TX
        If String.IsNullOrEmpty(value) Then Return 8
        Return value
      Catch ex As Exception
        ' The conversion error from non-numeric text is also logged here under the same not-found
        ' message.
        Logging.WriteException("InvoiceItemOptionsFontSize setting not found", ex, m_DataManager)
        Return 8
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Both Nothing and empty text use the default " - ", which keeps its surrounding spaces, while
  ''' whitespace-only text is not empty and is returned unchanged. settingName is held in a variable
  ''' so the log message names the same key that was queried.
  ''' </summary>
  Public ReadOnly Property InvoiceItemOptionsPrefix() As String
    Get
      Dim defaultValue = " - "
      Dim settingName = "InvoiceItemOptionsPrefix"
      Try
        Dim value = GetSetting(settingName, Nothing, -1D).Value_TX
        If String.IsNullOrEmpty(value) Then
          Return defaultValue
        End If
        Return value
      Catch ex As Exception
        Logging.WriteException(String.Format("{0} setting not found. Returning {1}.", settingName, defaultValue), ex, m_DataManager)
      End Try
      Return defaultValue
    End Get
  End Property

#End Region

End Class
