' Loads the active POS admin setting rows into memory and answers named lookups from them. Each
' public property turns one setting's text into a typed value, with a fixed fallback. The
' constructor starts LoadSettings on a background thread and returns at once. LoadSettings and
' GetSetting share m_Lock, so a lookup made while a load holds the lock waits for it to finish.
' GetSetting searches the loaded collection; on a miss it reloads from the database and searches
' once more. The properties call GetSetting without a StoreID, parse or normalize Value_TX, and
' catch every exception, many of them logging it through WriteException before returning their
' default.
Imports System.Text.RegularExpressions
Imports PosCommon.KPosStatic

Public Class POSSettings
  ''' <summary>
  ''' Holds only rows whose Activ_YN is "Y". LoadSettings replaces it whole and nothing here edits
  ''' it in place. It stays Nothing until the first load succeeds.
  ''' </summary>
  Private m_PosSettings As PosAdminSettingCollection
  Private m_DataManager As DataManager
  ''' <summary>
  ''' Guards every read and replacement of m_PosSettings; LoadSettings and both search blocks of
  ''' GetSetting take it.
  ''' </summary>
  Private m_Lock As Object = New Object()

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
    Try
      ' The load runs off the caller's thread, so construction does not wait on the database. As a
      ' background thread it does not keep the process alive at exit.
      Dim t = New Threading.Thread(AddressOf LoadSettings) With {
          .Name = "Load PosSettings",
          .IsBackground = True
        }
      t.Start()
    Catch ex As Exception
      ' Only failures in creating or starting the thread reach this handler; errors during the
      ' load itself are logged inside LoadSettings.
      WriteException("Start Load PosSettings", ex, m_DataManager)
    End Try
  End Sub


  ''' <summary>
  ''' Public, so callers can refresh the settings at any time, and GetSetting also calls it on a
  ''' miss while already holding m_Lock. Failures are logged and swallowed rather than thrown to the
  ''' caller.
  ''' </summary>
  Public Sub LoadSettings()
    Try
      ' Readers wait on the same lock, so none sees the collection between replacement and load.
      ' The new collection is assigned only after it loads, so if the query throws, the previous
      ' collection stays in place.
      SyncLock m_Lock
        Dim settings = New PosAdminSettingCollection(m_DataManager)
        ' Inactive rows are never loaded, so a setting whose only row is not "Y" falls through
        ' every search in GetSetting and yields a new PosAdminSetting.
        settings.Query.SetWhere_Activ_YN_Equals("Y")
        settings.LoadDataUsingQuery()
        m_PosSettings = settings
      End SyncLock
    Catch ex As Exception
      WriteException("Load PosSettings", ex, m_DataManager)
    End Try
  End Sub

#Region "GetSetting"


  ''' <summary>
  ''' Lookup order with StoreID 0: a row with no store (Store_ID empty or 0), then any row with no
  ''' register (Reg_No_NR empty or 0), then the first row with that name. With StoreID &gt; 0: a row
  ''' for that store with no register, then any row for that store, even a register-specific one.
  ''' Rows with no store are never returned for a positive StoreID. If nothing matches, the settings
  ''' are reloaded from the database and the search repeats while holding m_Lock. A name that is
  ''' still absent yields a new PosAdminSetting, not Nothing. Every property below passes no
  ''' StoreID, so all of them take the StoreID 0 path.
  ''' </summary>
  Public Function GetSetting(ByVal Name As String, Optional ByVal StoreID As Integer = 0) As PosAdminSetting
    ' The first pass holds the lock only while it searches. It is released before the reload
    ' block, so another thread can take the lock in between.
    SyncLock m_Lock
      If StoreID = 0 Then
        For Each Setting In m_PosSettings
          ' OrElse stops at a missing Store_ID, so rows with no store and rows with store 0 both
          ' count as store-less here.
          If Setting.Name_TX = Name AndAlso (Not Setting.Store_ID.HasValue OrElse Setting.Store_ID = 0) Then
            Return Setting
          End If
        Next
      End If
      ' Check store specific setting first
      For Each Setting In m_PosSettings
        ' Any StoreID not above 0 takes the Else branch here and in the next loop. A negative
        ' StoreID therefore skips the store-less pass above and behaves like 0 from here on: for
        ' example, -1 returns the first row of that name with no register, whatever its store.
        If StoreID > 0 Then
          ' When Store_ID has no value, the Nullable comparison yields Nothing, which If treats as
          ' False; this is how store-less rows are kept out for a positive StoreID.
          If Setting.Name_TX = Name AndAlso Setting.Store_ID = StoreID Then
            If Not Setting.Reg_No_NR.HasValue OrElse Setting.Reg_No_NR = 0 Then
              Return Setting
            End If
          End If
        Else
          If Setting.Name_TX = Name Then
            If Not Setting.Reg_No_NR.HasValue OrElse Setting.Reg_No_NR = 0 Then
              Return Setting
            End If
          End If
        End If
      Next
      ' No store specific found, find any store record.
      For Each Setting In m_PosSettings
        If StoreID > 0 Then
          If Setting.Store_ID = StoreID Then
            If Setting.Name_TX = Name Then
              Return Setting
            End If
          End If
        Else
          ' Last pass for StoreID 0 or below: the first row of that name in load order, even one
          ' tied to a store and a register.
          If Setting.Name_TX = Name Then
            Return Setting
          End If
        End If
      Next
    End SyncLock

    'Cannot find a record for that setting. Reload data.
    SyncLock m_Lock
    ' SyncLock is reentrant for the thread that already holds it, so LoadSettings takes m_Lock
    ' again here without blocking. As a result, each lookup of a name absent from the database
    ' costs a query. If the reload fails, the unchanged old collection is searched again.
    LoadSettings()

    ' Check store specific setting again first
    If StoreID = 0 Then
      ' Repeats the three passes of the first block against the reloaded collection, so any change
      ' to the lookup order has to be made in both blocks.
      For Each Setting In m_PosSettings
        If Setting.Name_TX = Name AndAlso (Not Setting.Store_ID.HasValue OrElse Setting.Store_ID = 0) Then
          Return Setting
        End If
      Next
    End If
    For Each Setting In m_PosSettings
      If StoreID > 0 Then
        If Setting.Name_TX = Name AndAlso Setting.Store_ID = StoreID Then
          If Not Setting.Reg_No_NR.HasValue OrElse Setting.Reg_No_NR = 0 Then
            Return Setting
          End If
        End If
      Else
        If Setting.Name_TX = Name Then
          If Not Setting.Reg_No_NR.HasValue OrElse Setting.Reg_No_NR = 0 Then
            Return Setting
          End If
        End If
      End If
    Next
    ' No store specific found, find any store record.
    For Each Setting In m_PosSettings
      If StoreID > 0 Then
        If Setting.Store_ID = StoreID AndAlso Setting.Name_TX = Name Then
          Return Setting
        End If
      Else
        If Setting.Name_TX = Name Then
          Return Setting
        End If
      End If
    Next

    End SyncLock

    'Cannot find a record for that setting
    Return New PosAdminSetting
  End Function
#End Region

#Region "Properties"

  ''' <summary>
  ''' Pos SKU label
  ''' Returns Label. Defaults to "SKU"
  ''' </summary>
  ''' <returns></returns>
  Public ReadOnly Property SKULabel As String
    Get
      Try
        ' Value_TX is returned as stored, so "SKU" comes back only when the lookup throws, not
        ' when the value is empty.
        Return GetSetting("Sku").Value_TX
      Catch ex As Exception
        WriteException("Sku Label setting not found", ex, m_DataManager)
        Return "SKU"
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Pos Style label
  ''' Returns Label. Defaults to "Style"
  ''' </summary>
  ''' <returns></returns>
  Public ReadOnly Property StyleLabel As String
    Get
      Try
        Return GetSetting("Style").Value_TX
      Catch ex As Exception
        WriteException("Style Label setting not found", ex, m_DataManager)
        Return "Style"
      End Try
    End Get
  End Property

  Public ReadOnly Property CustomLabel As String
    Get
      Try
        ' As with the labels above, "Custom" is used only when the lookup throws.
        Return GetSetting("CustomLabel").Value_TX
      Catch ex As Exception
        WriteException("Custom Label setting not found", ex, m_DataManager)
        Return "Custom"
      End Try
    End Get
  End Property

  Public ReadOnly Property CalcQtyFromBarcode As Boolean
    Get
      Try
        Dim setVal As String = GetSetting("CalcQtyFromBarcode").Value_TX
        ' In VB a Nothing string compares equal to String.Empty, so this test rejects both before
        ' ToUpper runs. The match ignores case: "yes", "Y" and "True" give True, while anything
        ' else, such as "1", gives False.
        If Not setVal = String.Empty AndAlso
          (setVal.ToUpper = "TRUE" Or setVal.ToUpper = "Y" Or setVal.ToUpper = "YES") Then
          Return True
        Else
          Return False
        End If
      Catch ex As Exception
        WriteException("CalcQtyFromBarcode setting not found", ex, m_DataManager)
        Return False
      End Try
    End Get
  End Property

  Public ReadOnly Property ShowAmountDueOnHouseCharge As Boolean
    Get
      Try
        Dim setVal As String = GetSetting("ShowAmountDueOnHouseCharge").Value_TX
        If Not setVal = String.Empty AndAlso
          (setVal.ToUpper = "TRUE" Or setVal.ToUpper = "Y" Or setVal.ToUpper = "YES") Then
          Return True
        Else
          Return False
        End If
      Catch ex As Exception
        WriteException("ShowAmountDueOnHouseCharge setting not found", ex, m_DataManager)
        Return False
      End Try
    End Get
  End Property

  Public ReadOnly Property SKULengthInBarcode As Integer
    Get
      Try
        Dim value As String = GetSetting("SKULengthInBarcode").Value_TX
        If String.IsNullOrEmpty(value) Then Return 5
        ' The return converts the string to Integer implicitly: "6" gives 6, while text such as
        ' "six" throws, is caught, and gives 5.
        Return value
      Catch ex As Exception
        WriteException("SKULengthInBarcode setting not found", ex, m_DataManager)
        Return 5
      End Try
    End Get
  End Property

  Public ReadOnly Property PriceLengthInBarcode As Integer
    Get
      Try
        Dim value As String = GetSetting("PriceLengthInBarcode").Value_TX
        If String.IsNullOrEmpty(value) Then Return 4
        Return value
      Catch ex As Exception
        WriteException("PriceLengthInBarcode setting not found", ex, m_DataManager)
        Return 4
      End Try
    End Get
  End Property

  Public ReadOnly Property CustCardRange As String
    Get
      Try
        Dim setVal As String = GetSetting("CustCardRange").Value_TX
        ' Both an empty value and Nothing fail this test, so Nothing is handed back as
        ' String.Empty.
        If Not setVal = String.Empty Then
          Return setVal
        Else
          Return String.Empty
        End If
      Catch ex As Exception
        ' This handler returns without logging.
        Return String.Empty
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Comma separated list of characters that are to be ignored while entering customer cards during payment. 
  ''' Foreseeing people using card reader that starts customer cards with ";".
  ''' </summary>
  ''' <returns></returns>
  Public ReadOnly Property CustCardNoIgnoredChars As String
    Get
      Try
        ' Value_TX is returned unchanged; splitting the comma list and stripping the characters is
        ' left to the caller.
        Return GetSetting("CustCardNoIgnoredChars").Value_TX
      Catch ex As Exception
        Return ""
      End Try
    End Get
  End Property

  Public ReadOnly Property SpecialBarcodeDiagram As List(Of String)
    Get
      'Return list of expected fields in special barcode.  Special barcodes are mostly for kitchen and cafe sale items,
      'and are created and used within a store
      Try
        Dim crsetting As String = GetSetting("SpecialBarcodeDiagram").Value_TX
        ' Split from the Visual Basic runtime: after the Trim, "A, B ,C" gives "A", "B" and "C",
        ' and an empty setting gives a list holding one empty string rather than an empty list.
        Dim ary = Split(crsetting, ",")
        Dim i As Int16
        Dim specialBarcodeSpec As New List(Of String)
        For i = 0 To UBound(ary)
          ' Trim(" ") strips spaces only; tabs or line breaks around an entry are kept.
          specialBarcodeSpec.Add(ary(i).Trim(" "))
        Next
        Return specialBarcodeSpec
      Catch ex As Exception
        WriteException("SpecialBarcodeDiagram setting not found, using default barcode logic", ex, m_DataManager)
        ' Callers get Nothing, not an empty list, when anything above throws.
        Return Nothing
      End Try
    End Get
  End Property

  Public ReadOnly Property SpecialBarcodeExceptions As List(Of String)
    Get
      Try
        ' Parsed exactly like SpecialBarcodeDiagram, with the same Nothing result on an exception.
        Dim crsetting As String = GetSetting("SpecialBarcodeExceptions").Value_TX
        Dim ary = Split(crsetting, ",")
        Dim i As Int16
        Dim SpecialBarcodeExc As New List(Of String)
        For i = 0 To UBound(ary)
          SpecialBarcodeExc.Add(ary(i).Trim(" "))
        Next
        Return SpecialBarcodeExc
      Catch ex As Exception
        WriteException("SpecialBarcodeExceptions setting not found, ignoring", ex, m_DataManager)
        Return Nothing
      End Try
    End Get
  End Property

  Public ReadOnly Property RegNoLengthInBarcode As Integer
    Get
      Try
        Dim value As String = GetSetting("RegNoLengthInBarcode").Value_TX
        If String.IsNullOrEmpty(value) Then Return 2
        Return value
      Catch ex As Exception
        WriteException("RegNoLengthInBarcode setting not found", ex, m_DataManager)
        Return 2
      End Try
    End Get
  End Property

  Public ReadOnly Property DisplayValueFoodstamps As String
    Get
      Try
        Dim value As String = GetSetting("DisplayValueFoodstamps").Value_TX
        If Not value = String.Empty Then
          Return value
        Else
          Return "EBT"
        End If
      Catch ex As Exception
        WriteException("DisplayValueFoodstamps setting not found", ex, m_DataManager)
        Return "EBT"
      End Try
    End Get
  End Property

  Public ReadOnly Property DisplayValueEBTDebit As String
    Get
      Try
        Dim value As String = GetSetting("DisplayValueEBTDebit").Value_TX
        If Not value = String.Empty Then
          Return value
        Else
          Return "EBT Cash"
        End If
      Catch ex As Exception
        WriteException("DisplayValueEBTDebit setting not found", ex, m_DataManager)
        Return "EBT Cash"
      End Try
    End Get
  End Property

  Public ReadOnly Property ScaleCalcExemptions As String
    Get
      Try
        Return GetSetting("ScaleCalcExemptions").Value_TX
      Catch ex As Exception
        WriteException("ScaleCalcExemption setting not found", ex, m_DataManager)
        Return String.Empty
      End Try
    End Get
  End Property

  Public ReadOnly Property ReceiptWidth As Integer
    Get
      Try
        Dim value As String = GetSetting("ReceiptWidth").Value_TX
        ' An empty value gives 44, and text that CInt cannot convert lands in the Catch and also
        ' gives 44.
        If String.IsNullOrEmpty(value) Then
          Return 44
        Else
          Return CInt(value)
        End If
      Catch ex As Exception
        WriteException("ReceiptWidth setting not found", ex, m_DataManager)
        Return 44
      End Try
    End Get
  End Property

  Public ReadOnly Property KitchenReceiptWidth As Integer
    Get
      Try
        Dim value As String = GetSetting("KitchenReceiptWidth").Value_TX
        ' An empty value gives 44, and text that CInt cannot convert lands in the Catch and also
        ' gives 44.
        If String.IsNullOrEmpty(value) Then
          Return 44
        Else
          Return CInt(value)
        End If
      Catch ex As Exception
        WriteException("KitchenReceiptWidth setting not found", ex, m_DataManager)
        Return 44
      End Try
    End Get
  End Property

  Public ReadOnly Property KitchenPrinterFormat As String
    Get
      Try
        Dim value As String = GetSetting("KitchenPrinterFormat").Value_TX
        If Not value = String.Empty Then
          Return value
        Else
          Return String.Empty
        End If
      Catch ex As Exception
        Return String.Empty
      End Try
    End Get
  End Property

  Public ReadOnly Property KitchenPrinterPrefix As String
    Get
      Try
        Dim value As String = GetSetting("KitchenPrinterPrefix").Value_TX
        If Not value = String.Empty Then
          Return value
        Else
          Return String.Empty
        End If
      Catch ex As Exception
        Return String.Empty
      End Try
    End Get
  End Property

  Public ReadOnly Property KitchenReceiptHeaderSize As Integer
    Get
      Try
        ' IsNumeric accepts decimals and large numbers: "3.5" passes and CInt rounds it to 4,
        ' while "99999999999" passes but overflows CInt and ends in the Catch with 3. GetSetting
        ' is called a second time for the conversion.
        If IsNumeric(GetSetting("KitchenReceiptHeaderSize").Value_TX) Then
          Return CInt(GetSetting("KitchenReceiptHeaderSize").Value_TX)
        Else
          Return 3
        End If

      Catch ex As Exception
        WriteException("KitchenReceiptHeaderSize setting not found", ex, m_DataManager)
        Return 3
      End Try
    End Get
  End Property

  Public ReadOnly Property PrintItemsWithoutPrintGroup As Boolean
    Get
      Try
        Dim setVal As String = GetSetting("PrintItemsWithoutPrintGroup").Value_TX
        ' Only "TRUE", in any case, enables this flag; "Y" and "YES", which the other flags
        ' accept, give False here.
        If setVal IsNot Nothing AndAlso Not setVal = String.Empty AndAlso
          setVal.ToUpper = "TRUE" Then
          Return True
        Else
          Return False
        End If
      Catch ex As Exception
        WriteException("PrintItemsWithoutPrintGroup setting not found", ex, m_DataManager)
        Return False
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Kitchen Printer Groups
  ''' Returns String. Defaults to empty string.
  ''' </summary>
  ''' <returns></returns>
  Public ReadOnly Property KitchenPrinterGroups As String
    Get
      Try
        Return GetSetting("KitchenPrinterGroups").Value_TX
      Catch ex As Exception
        WriteException("KitchenPrinterGroups setting not found", ex, m_DataManager)
        Return String.Empty
      End Try
    End Get
  End Property

  Public ReadOnly Property KitchenPrinterCutGroups As Boolean
    Get
      Try
        Dim value As String = GetSetting("KitchenPrinterCutGroups").Value_TX
        If Not value = String.Empty Then
          ' An empty or unrecognized value gives False, but an exception gives True, so the
          ' fallback depends on the path taken.
          If value.ToUpper = "TRUE" OrElse value.ToUpper = "Y" OrElse value.ToUpper = "YES" Then
            Return True
          End If
        End If
        Return False
      Catch ex As Exception
        WriteException("KitchenPrinterCutGroups", ex, m_DataManager)
        Return True
      End Try
    End Get
  End Property

  Public ReadOnly Property KitchenPrinterName As String
    Get
      Try
        Dim valvar As String = GetSetting("KitchenPrinterName").Value_TX
        ' Nothing becomes String.Empty; an empty value is returned as is, which gives the same
        ' result.
        If valvar IsNot Nothing Then
          Return (valvar)
        End If
        Return String.Empty
      Catch ex As Exception
        Return String.Empty
      End Try
    End Get
  End Property

  Public ReadOnly Property ReceiptFooterSpace As Integer
    Get
      Try
        Dim val As String = GetSetting("ReceiptFooterSpace").Value_TX
        ' "2.6" passes IsNumeric and CInt gives 3; text that is not numeric gives 1.
        If IsNumeric(val) Then
          Return CInt(val)
        End If
        Return CInt(1)
      Catch ex As Exception
        WriteException("ReceiptFooterSpace setting not found", ex, m_DataManager)
        Return CInt(1)
      End Try
    End Get
  End Property

  Public ReadOnly Property KitchenPrinterRetries As Decimal
    Get
      Try
        Dim val As String = GetSetting("KitchenPrinterRetries").Value_TX
        ' Returned as Decimal, so "2.5" stays 2.5; non-numeric text gives 3.
        If IsNumeric(val) Then
          Return CDec(val)
        End If
        Return CDec(3D)
      Catch ex As Exception
        Return CDec(3D)
      End Try
    End Get
  End Property

  Public ReadOnly Property ShowBarcodeOnKitchenReceipt As Boolean
    Get
      Try
        Dim setVal As String = GetSetting("ShowBarcodeOnKitchenReceipt").Value_TX
        If Not setVal = String.Empty Then
          ' As with KitchenPrinterCutGroups, empty or unrecognized text gives False, while the
          ' Catch returns True.
          If setVal.ToUpper = "TRUE" OrElse setVal.ToUpper = "Y" OrElse setVal.ToUpper = "YES" Then
            Return True
          End If
        End If
        Return False
      Catch ex As Exception
        WriteException("ShowBarcodeOnKitchenReceipt", ex, m_DataManager)
        Return True
      End Try
    End Get
  End Property

  Public ReadOnly Property EnableGS1Barcodes As Boolean
    Get
      Try
        Dim setVal As String = GetSetting("EnableGS1Barcodes").Value_TX
        If Not setVal = String.Empty Then
          ' Same three-way result: True for a recognized yes value, False for other text, True
          ' when the lookup throws.
          If setVal.ToUpper = "TRUE" OrElse setVal.ToUpper = "Y" OrElse setVal.ToUpper = "YES" Then
            Return True
          End If
        End If
        Return False
      Catch ex As Exception
        WriteException("EnableGS1Barcodes", ex, m_DataManager)
        Return True
      End Try
    End Get
  End Property

  Public ReadOnly Property ReceiptPrintName As String
    Get
      Try
        Dim val As String = GetSetting("ReceiptPrintName").Value_TX
        If val IsNot Nothing Then
          Return val
        End If
        Return String.Empty
      Catch ex As Exception
        WriteException("ReceiptPrintName setting not found. ", ex, m_DataManager)
        Return String.Empty
      End Try
    End Get
  End Property

  Public ReadOnly Property TipItem As String
    Get
      Try
        Dim val As String = GetSetting("TipItem").Value_TX
        If val IsNot Nothing Then
          Return val
        End If
        Return String.Empty
      Catch ex As Exception
        WriteException("TipItem setting not found. ", ex, m_DataManager)
        Return String.Empty
      End Try
    End Get
  End Property

  Public ReadOnly Property PaymentUser As String
    Get
      Try
        Dim value As String = GetSetting("PaymentUser").Value_TX
        If value IsNot Nothing Then
          Return value
        End If
        Return String.Empty
      Catch ex As Exception
        WriteException("PaymentUser setting not found.", ex, m_DataManager)
        Return String.Empty
      End Try
    End Get
  End Property

  Public ReadOnly Property PaymentPass As String
    Get
      Try
        Dim value As String = GetSetting("PaymentPass").Value_TX
        If value IsNot Nothing Then
          Return value
        End If
        Return String.Empty
      Catch ex As Exception
        WriteException("PaymentPass setting not found.", ex, m_DataManager)
        Return String.Empty
      End Try
    End Get
  End Property

  Public ReadOnly Property PaymentUrl As String
    Get
      Try
        Dim value As String = GetSetting("PaymentUrl").Value_TX
        If value IsNot Nothing Then
          Return value
        End If
        Return String.Empty
      Catch ex As Exception
        WriteException("PaymentUrl setting not found.", ex, m_DataManager)
        Return String.Empty
      End Try
    End Get
  End Property

  Public ReadOnly Property MaxPromptForPriceAmount As Decimal
    Get
      Try
        Dim val As String = GetSetting("MaxPromptForPriceAmount").Value_TX
        Dim MaxAmount As Decimal = 10000
        If IsNumeric(val) Then
          ' Implicit String-to-Decimal conversion guarded by IsNumeric: "2500" gives 2500, while a
          ' blank value or "none" leaves 10000.
          MaxAmount = val
        End If
        Return MaxAmount
      Catch ex As Exception
        WriteException("MaxPromptForPriceAmount setting not found", ex, m_DataManager)
        Return 10000D
      End Try
    End Get
  End Property

  Public ReadOnly Property TaxProviderUser As String
    Get
      Try
        ' The tax provider strings are returned unparsed, and as Nothing when the lookup throws.
        Return GetSetting("TaxProviderUser").Value_TX
      Catch ex As Exception
        WriteException("TaxProviderUser setting not found", ex, m_DataManager)
        Return Nothing
      End Try
    End Get
  End Property

  Public ReadOnly Property TaxProviderPassword As String
    Get
      Try
        Return GetSetting("TaxProviderPassword").Value_TX
      Catch ex As Exception
        WriteException("TaxProviderPassword setting not found", ex, m_DataManager)
        Return Nothing
      End Try
    End Get
  End Property

  Public ReadOnly Property TaxProviderURL As String
    Get
      Try
        Return GetSetting("TaxProviderURL").Value_TX
      Catch ex As Exception
        WriteException("TaxProviderURL setting not found", ex, m_DataManager)
        Return Nothing
      End Try
    End Get
  End Property

  Public ReadOnly Property TaxProviderTransactionURL As String
    Get
      Try
        Return GetSetting("TaxProviderTransactionURL").Value_TX
      Catch ex As Exception
        WriteException("TaxProviderTransactionURL setting not found", ex, m_DataManager)
        Return Nothing
      End Try
    End Get
  End Property

  Public ReadOnly Property TaxProviderCompanyID As String
    Get
      Try
        ' The company ID is read out of the transaction URL setting, not from a setting of its
        ' own.
        Dim url As String = GetSetting("TaxProviderTransactionURL").Value_TX
        ' Captures the digits between "/c/" and the next "/": for ".../c/4711/tx" the first group
        ' is "4711". Only the first occurrence counts, and digits at the very end with no trailing
        ' slash do not match.
        Dim pattern As String = "/c/(\d+)/"
        ' Regex.Match throws on a Nothing input, and the Catch turns that into Nothing.
        Dim match As Match = Regex.Match(url, pattern)

        If match.Success Then
          Return match.Groups(1).Value
        End If

        Return Nothing
      Catch ex As Exception
        WriteException("TaxProviderTransactionURL setting not found", ex, m_DataManager)
        Return Nothing
      End Try
    End Get
  End Property

  Public ReadOnly Property TaxProviderCertURL As String
    Get
      Try
        Return GetSetting("TaxProviderCertURL").Value_TX
      Catch ex As Exception
        WriteException("TaxProviderCertURL setting not found", ex, m_DataManager)
        Return Nothing
      End Try
    End Get
  End Property

  Public ReadOnly Property TaxExemptStates As String()
    Get
      Try
        Dim stateAbbreviations As PosAdminSetting = GetSetting("TaxExemptStates")
        If stateAbbreviations IsNot Nothing AndAlso stateAbbreviations.Value_TX IsNot Nothing Then
          ' Spaces are removed before splitting, so " ny, nj " gives "NY" and "NJ". An empty value
          ' gives one empty entry, and {"NA"} comes only when Value_TX is Nothing or a call
          ' throws.
          Return stateAbbreviations.Value_TX.Replace(" ", "").ToUpper().Split(","c)
        Else
          Return New String() {"NA"}
        End If
      Catch ex As Exception
        WriteException("TaxExemptStates setting not found", ex, m_DataManager)
        Return New String() {"NA"}
      End Try
    End Get
  End Property

  Public ReadOnly Property TaxCollectionStates As String()
    Get
      Try
        ' A Nothing Value_TX makes Replace throw, so that case returns {"NA"} through the Catch;
        ' otherwise parsing matches TaxExemptStates.
        Return GetSetting("TaxCollectionStates").Value_TX.Replace(" ", "").ToUpper().Split(","c)
      Catch ex As Exception
        WriteException("TaxCollectionStates setting not found", ex, m_DataManager)
        Return New String() {"NA"}
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Declared with no As clause, so the property's type is Object.
  ''' </summary>
  Public ReadOnly Property TaxProviderType
    Get
      Try
        Return GetSetting("TaxProviderType").Value_TX
      Catch ex As Exception
        WriteException("TaxProviderType setting not found", ex, m_DataManager)
        Return Nothing
      End Try
    End Get
  End Property

  Public ReadOnly Property PromptForCustomerInfo As Boolean
    Get
      Try
        Dim setVal As String = GetSetting("PromptForCustomerInfo").Value_TX
        If Not setVal = String.Empty AndAlso
          (setVal.ToUpper = "TRUE" Or setVal.ToUpper = "Y" Or setVal.ToUpper = "YES") Then
          Return True
        Else
          Return False
        End If
      Catch ex As Exception
        ' This handler returns False without logging.
        Return False
      End Try
    End Get
  End Property

  Public ReadOnly Property PromptForCustomerInfoDisplayTX As String
    Get
      Try
        ' The default text applies only when the lookup throws; an empty value is returned as is.
        Return GetSetting("PromptForCustomerInfoDisplayTX").Value_TX
      Catch ex As Exception
        Return "Customer Information"
      End Try
    End Get
  End Property

  Public ReadOnly Property KioskShowLastItemAndPrice As String
    Get
      Try
        Dim value As String = GetSetting("KioskShowLastItemAndPrice").Value_TX
        If String.IsNullOrEmpty(value) Then
          ' For an empty value, Boolean True is converted to the string "True", while the Catch
          ' returns "False", so the two fallbacks differ.
          Return True
        Else
          Return value
        End If
      Catch ex As Exception
        Return "False"
      End Try
    End Get
  End Property

  Public ReadOnly Property KioskShowLastItemOptions As String
    Get
      Try
        Dim value As String = GetSetting("KioskShowLastItemOptions").Value_TX
        If String.IsNullOrEmpty(value) Then
          ' Here an empty value becomes "False", the same result as the Catch.
          Return False
        Else
          Return value
        End If
      Catch ex As Exception
        Return "False"
      End Try
    End Get
  End Property

  Public ReadOnly Property KioskPriceFontFamilySizeStyle As String
    Get
      Try
        ' The font string is returned unparsed; the default applies only on an exception, not on
        ' an empty value.
        Return GetSetting("KioskPriceFontFamilySizeStyle").Value_TX
      Catch ex As Exception
        Return "Calibri, 96, bold"
      End Try
    End Get
  End Property

  Public ReadOnly Property KioskLastItemFontFamilySizeStyle As String
    Get
      Try
        Return GetSetting("KioskLastItemFontFamilySizeStyle").Value_TX
      Catch ex As Exception
        Return "Calibri, 54, bold"
      End Try
    End Get
  End Property

  Public ReadOnly Property KioskItemOptionsFontFamilySizeStyle As String
    Get
      Try
        Return GetSetting("KioskItemOptionsFontFamilySizeStyle").Value_TX
      Catch ex As Exception
        Return "Calibri, 54, bold"
      End Try
    End Get
  End Property

#End Region
End Class
