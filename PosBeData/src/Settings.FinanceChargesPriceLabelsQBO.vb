' Typed accessors over the application's stored string settings: each property looks up one key
' with GetSetting (or GetSettingNoSettingGroup for a per-user value), reads Value_TX and converts
' the text into a String, Boolean, Integer, Decimal or dictionary. Most getters catch every
' exception, log it through WriteException with m_DataManager and return a fixed fallback, so
' callers get a value even when the key is absent. Setters write back through WriteSetting under
' the same key the getter reads. Nothing is cached here, so each property access queries the store
' again and sees values written by an earlier setter call.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Runtime.CompilerServices
Imports Microsoft.VisualBasic
Imports System.Security

Partial Public Class Settings

    ''' <summary>
    ''' Shared string pattern used by many getters below: a stored Nothing becomes String.Empty. If
    ''' GetSetting itself returns Nothing, reading Value_TX throws NullReferenceException, which
    ''' lands in the catch, is logged and also yields String.Empty.
    ''' </summary>
    Public ReadOnly Property FinanceChargeItem As String
        Get
            Try
                Dim result As String = GetSetting("FinanceChargeItem", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("FinanceChargeItem setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property FinanceChargeAnnualInterestRate As Decimal
        Get
            Try
                ' The "%" is stripped and the remaining text is implicitly converted to a number
                ' and divided by 100, so "18%" and "18" both give 0.18. Text that cannot be
                ' converted, such as "abc", throws a conversion error; it is logged and 0 is
                ' returned.
                Return (Replace(GetSetting("FinanceChargeAnnualInterestRate", Nothing, -1).Value_TX, "%", "")) / 100
            Catch ex As Exception
                WriteException("FinanceChargeAnnualInterestRate setting not found. ", ex, m_DataManager)
                Return 0D
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Default-on flag: it is False only when the text is exactly FALSE, N or NO, compared
    ''' case-insensitively. Empty, null, any other word and any exception all give True.
    ''' </summary>
    Public ReadOnly Property FinanceChargeCalculateFromDueDate As Boolean
        Get
            Try
                Dim result As String = GetSetting("FinanceChargeCalculateFromDueDate", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    ' No Trim is applied here, so " no" or "NO " does not match and the flag stays
                    ' True.
                    If result.ToUpper = "FALSE" OrElse result.ToUpper = "N" OrElse result.ToUpper = "NO" Then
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
    ''' Reads the same "FinanceChargeGracePeriod" key, in the same way, as FinanceChargeGracePeriod
    ''' below, so the two properties always agree.
    ''' </summary>
    Public ReadOnly Property GracePeriod As Integer
        Get
            Try
                Dim data_TX As String = GetSetting("FinanceChargeGracePeriod", Nothing, -1).Value_TX
                ' The String is implicitly converted to Integer on return, so "10" gives 10.
                ' Non-numeric text throws inside the Try, and that path returns 0 without logging.
                Return data_TX
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property FinanceChargeMinimum As Decimal
        Get
            Try
                ' The stored text is converted to Decimal at assignment, so "5" or "5.00" gives 5.
                ' A failed conversion returns Nothing, which for a Decimal is 0. Nothing is logged
                ' on this path.
                Dim data_TX As Decimal = GetSetting("FinanceChargeMinimum", Nothing, -1).Value_TX
                Return data_TX
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    Public ReadOnly Property StatementMessage As String
        Get
            Try
                Dim result As String = GetSetting("StatementMessage", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("StatementMessage setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property
    ''' <summary>
    ''' The key is "StatementShowLogo", not the property name. It uses the same default-True rule as
    ''' FinanceChargeCalculateFromDueDate.
    ''' </summary>
    Public ReadOnly Property StatementLogo As Boolean
        Get
            Try
                Dim result As String = GetSetting("StatementShowLogo", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    If result.ToUpper = "FALSE" OrElse result.ToUpper = "N" OrElse result.ToUpper = "NO" Then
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
    ''' Identical lookup to GracePeriod above, with the same implicit conversion and a silent
    ''' fallback to 0.
    ''' </summary>
    Public ReadOnly Property FinanceChargeGracePeriod As Integer
        Get
            Try
                Dim data_TX As String = GetSetting("FinanceChargeGracePeriod", Nothing, -1).Value_TX
                Return data_TX
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property
    ''' <summary>
    ''' The stored key is singular ("FinanceChargeOnFinanceCharge"). The default-True rule applies,
    ''' so a missing key turns compounding on.
    ''' </summary>
    Public ReadOnly Property FinanceChargesOnFinanceCharges As Boolean
        Get
            Try
                Dim result As String = GetSetting("FinanceChargeOnFinanceCharge", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    If result.ToUpper = "FALSE" OrElse result.ToUpper = "N" OrElse result.ToUpper = "NO" Then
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
    ''' Read/write string setting. The getter follows the String.Empty fallback pattern, and the
    ''' setter stores the value under the same key.
    ''' </summary>
    Public Property AccountingSoftware As String
        Get
            Try
                Dim result As String = GetSetting("AccountingSoftware", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("AccountingSoftware setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            Try
                ' Passes Nothing as the last argument, unlike CostChangeEnableSimpleView's setter,
                ' which passes the current user's id there.
                WriteSetting("AccountingSoftware", value, Nothing, Nothing)
            Catch ex As Exception
                WriteException("AccountingSoftware setting not found. ", ex, m_DataManager)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Returns the text "True" or "False" rather than a Boolean, so callers compare or parse the
    ''' string.
    ''' </summary>
    Public ReadOnly Property StopTimerOnHangUp As String
        Get
            Try
                Dim data_TX As String = GetSetting("StopTimerOnHangUp", Nothing, -1).Value_TX
                ' In VB, a Nothing string compares equal to String.Empty, so a null value skips
                ' this block and yields "False". Only Y or TRUE, case-insensitive and untrimmed,
                ' turn it on; YES does not.
                If data_TX <> String.Empty Then
                    If (data_TX.ToUpper = "Y") OrElse (data_TX.ToUpper = "TRUE") Then
                        Return "True"
                    End If
                End If
                Return "False"
            Catch ex As Exception
                WriteException("StopTimerOnHangUp setting not found", ex, m_DataManager)
                Return "False"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Default-off flag: the value is trimmed and upper-cased first, then only TRUE, Y or YES give
    ''' True. Null, other text and exceptions give False.
    ''' </summary>
    Public ReadOnly Property PackingSlipDisplayLocation As Boolean
        Get
            Try
                Dim data_TX As String = GetSetting("PackingSlipDisplayLocation", Nothing, -1).Value_TX
                If data_TX IsNot Nothing Then
                    data_TX = data_TX.ToUpper.Trim()
                    If data_TX = "TRUE" OrElse data_TX = "Y" OrElse data_TX = "YES" Then
                        Return True
                    End If
                    Return False
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same default-off TRUE/Y/YES rule as PackingSlipDisplayLocation, applied to its own key.
    ''' </summary>
    Public ReadOnly Property PackingSlipShowCustomItemColumn As Boolean
        Get
            Try
                Dim data_TX As String = GetSetting("PackingSlipShowCustomItemColumn", Nothing, -1).Value_TX
                If data_TX IsNot Nothing Then
                    data_TX = data_TX.ToUpper.Trim()
                    If data_TX = "TRUE" OrElse data_TX = "Y" OrElse data_TX = "YES" Then
                        Return True
                    End If
                    Return False
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

   
    ReadOnly Property AutoAddChecksInRegBal() As Boolean
        Get
            Try
                Dim data_TX As String = GetSetting("AutoAddChecksInRegBal", Nothing, -1).Value_TX
                ' The null-conditional makes a missing value pass Nothing to Contains, which
                ' matches none of the three words and yields False. Otherwise this is the same
                ' trimmed, case-insensitive TRUE/Y/YES test as the packing-slip flags.
                Return {"TRUE", "Y", "YES"}.Contains(data_TX?.ToUpper().Trim())
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Parses the raw comma-separated list stored under "FormattedPriceLabel" into alternating
    ''' key/code pairs. For example, "1.5,A,2,B" gives {"1.50" → "A", "2.00" → "B"}. Because the
    ''' text is split on every comma, a code cannot itself contain a comma.
    ''' </summary>
    Public ReadOnly Property FormattedPriceLabel() As Dictionary(Of String, String)
        Get
            ' The dictionary is created before the Try, so on an exception the pairs added so far
            ' are still returned.
            Dim labelDictionary As New Dictionary(Of String, String)
            Try
                Dim data_TX As String = GetSetting("FormattedPriceLabel", Nothing, -1).Value_TX
                If Not String.IsNullOrEmpty(data_TX) Then
                    Dim retailPriceFormat As String() = data_TX.Split(","c)
                    ' A single element has no code to pair with, so an empty dictionary is
                    ' returned.
                    If retailPriceFormat.Length < 2 Then
                        Return labelDictionary
                    End If
                    ' Steps two at a time and stops at Length - 2. With an odd count the last
                    ' element is dropped: "1,A,2" yields only {"1.00" → "A"}.
                    For i As Integer = 0 To retailPriceFormat.Length - 2 Step 2
                        Dim variable As String = retailPriceFormat(i).Trim()
                        Dim zplCode As String = retailPriceFormat(i + 1).Trim()
                        Dim variableAsDecimal As Decimal
                        ' Numeric keys are normalised to two decimals so that "1.5", "1.50" and
                        ' "01.5" all map to "1.50". Both parsing and formatting use the current
                        ' culture, and non-numeric keys are kept as trimmed text.
                        If (Decimal.TryParse(variable, variableAsDecimal)) Then
                            variable = variableAsDecimal.ToString("0.00")
                        End If
                        ' When keys repeat after normalisation, the first pair wins. For
                        ' "1.5,A,1.50,B" the result holds only "A".
                        If Not labelDictionary.ContainsKey(variable) Then
                            labelDictionary.Add(variable, zplCode)
                        End If
                    Next
                End If
            Catch ex As Exception
                WriteException("FormattedPriceLabel setting not found. Returning Empty Dictionary", ex, m_DataManager)
            End Try
            Return labelDictionary
        End Get

    End Property
    ''' <summary>
    ''' Raw, unparsed access to the same "FormattedPriceLabel" key that FormattedPriceLabel splits.
    ''' Text written here is what that property parses on its next read.
    ''' </summary>
    Public Property FormattedPriceZPL As String
        Get
            Try
                Dim type As String = GetSetting("FormattedPriceLabel", Nothing, -1).Value_TX
                If type IsNot Nothing Then
                    Return type
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("FormattedPriceLabel setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            Try
                WriteSetting("FormattedPriceLabel", value, Nothing, Nothing)
            Catch ex As Exception
                WriteException("FormattedPriceLabel setting not found.", ex, m_DataManager)
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Default-True flag like FinanceChargeCalculateFromDueDate, but the value is trimmed first, so
    ''' " no " also turns it off.
    ''' </summary>
    Public ReadOnly Property TimeClockErrorsShowAll As Boolean
        Get
            Try
                Dim settingValue As String = GetSetting("TimeClockErrorsShowAll", Nothing, -1).Value_TX
                If settingValue IsNot Nothing Then
                    settingValue = settingValue.ToUpper.Trim()
                    If settingValue.ToUpper = "FALSE" OrElse settingValue.ToUpper = "N" OrElse settingValue.ToUpper = "NO" Then
                        Return False
                    End If
                    Return True
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Only the word True, trimmed and case-insensitive, gives True; Y or YES give False. The
    ''' setter stores Boolean.ToString(), i.e. "True" or "False", which this getter reads back
    ''' correctly.
    ''' </summary>
    Public Property ShowOfflineCreditAsInvoicePayment As Boolean
        Get
            Try
                Dim temp As String = GetSetting("ShowOfflineCreditAsInvoicePayment", Nothing, -1).Value_TX
                If temp IsNot Nothing Then
                    Return temp.Trim().Equals("True", StringComparison.OrdinalIgnoreCase)
                End If
                Return False
            Catch ex As Exception
                WriteException("ShowOfflineCreditAsInvoicePayment setting not found.", ex, m_DataManager)
                Return False
            End Try
        End Get
        Set(value As Boolean)
            Try
                WriteSetting("ShowOfflineCreditAsInvoicePayment", value.ToString(), Nothing, Nothing)
            Catch ex As Exception
                WriteException("ShowOfflineCreditAsInvoicePayment setting not found.", ex, m_DataManager)
            End Try
        End Set
    End Property


    ''' <summary>
    ''' Per-user setting: the getter looks the key up with the current user's id through
    ''' GetSettingNoSettingGroup, and the setter writes with that same id. If m_DataManager.UserInfo
    ''' is Nothing, both paths throw, log, and the getter returns False.
    ''' </summary>
    Public Property CostChangeEnableSimpleView() As Boolean
        Get
            Try
                Dim data_TX As String = GetSettingNoSettingGroup("CostChangeEnableSimpleView", -1, m_DataManager.UserInfo.UserId).Value_TX
                If data_TX IsNot Nothing Then
                    Return data_TX.Trim().Equals("True", StringComparison.OrdinalIgnoreCase)
                End If
                Return False
            Catch ex As Exception
                WriteException("CostChangeEnableSimpleView setting not found.", ex, m_DataManager)
                Return False
            End Try
        End Get
        Set(value As Boolean)
            Try
                WriteSetting("CostChangeEnableSimpleView", value.ToString(), Nothing, m_DataManager.UserInfo.UserId)
            Catch ex As Exception
                WriteException("CostChangeEnableSimpleView setting not found.", ex, m_DataManager)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' CInt converts the stored text. Because the empty catch swallows conversion errors without
    ''' logging, missing, zero and unparsable values all end up as 0, so callers treat 0 as "no
    ''' default size".
    ''' </summary>
    Public ReadOnly Property DefaultScaleIngredientFontSize As Integer
        Get
            Try
                Dim fontSetting As Setting = GetSetting("DefaultScaleIngredientFontSize", Nothing, -1)
                If fontSetting IsNot Nothing Then
                    Dim settingVal As Integer = CInt(fontSetting.Value_TX)
                    If settingVal <> 0 Then
                        Return settingVal
                    End If
                End If
            Catch ex As Exception

            End Try
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Same lookup and 0 fallback as DefaultScaleIngredientFontSize, for the item-name font size
    ''' key.
    ''' </summary>
    Public ReadOnly Property DefaultScaleItemNameFontSize As Integer
        Get
            Try
                Dim fontSetting As Setting = GetSetting("DefaultScaleItemNameFontSize", Nothing, -1)
                If fontSetting IsNot Nothing Then
                    Dim settingVal As Integer = CInt(fontSetting.Value_TX)
                    If settingVal <> 0 Then
                        Return settingVal
                    End If
                End If
            Catch ex As Exception

            End Try
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Returns Value_TX as stored, without substituting String.Empty, so a null stored value comes
    ''' back as Nothing. The literal below is used only when the lookup throws.
    ''' </summary>
    Public ReadOnly Property WCFLoginURL() As String
        Get
            Try
                Return GetSetting("WCFLoginURL", Nothing, -1).Value_TX
            Catch ex As Exception
                WriteException("WCFLoginURL setting not found.", ex, m_DataManager)
                Return "https://login.microsoftonline.com/<tenant-id>/oauth2/v2.0/token"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as WCFLoginURL: a raw value on success and a fixed literal only on an
    ''' exception.
    ''' </summary>
    Public ReadOnly Property WCFURLENV() As String
        Get
            Try
                Return GetSetting("WCFURLENV", Nothing, -1).Value_TX
            Catch ex As Exception
                WriteException("WCFURLENV setting not found.", ex, m_DataManager)
                Return "erp-environment.example"
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Same pattern as WCFLoginURL: a raw value on success and a fixed literal only on an
    ''' exception.
    ''' </summary>
    Public ReadOnly Property WCFURLBase() As String
        Get
            Try
                Return GetSetting("WCFURLBase", Nothing, -1).Value_TX
            Catch ex As Exception
                WriteException("WCFURLBase setting not found.", ex, m_DataManager)
                Return "https://erp-environment.example/api/services/els_StoreLiveProductInfo/els_StoreLiveProductInfoService/"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same raw-or-literal pattern as the other WCF settings.
    ''' </summary>
    Public ReadOnly Property WCFClientID() As String
        Get
            Try
                Return GetSetting("WCFClientID", Nothing, -1).Value_TX
            Catch ex As Exception
                WriteException("WCFClientID setting not found.", ex, m_DataManager)
                Return "<client-id>"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The stored key is spelled "WFCClientSecret", matching the property name rather than the WCF
    ''' prefix of its neighbours.
    ''' </summary>
    Public ReadOnly Property WFCClientSecret() As String
        Get
            Try
                Return GetSetting("WFCClientSecret", Nothing, -1).Value_TX
            Catch ex As Exception
                WriteException("WFCClientSecret setting not found.", ex, m_DataManager)
                Return "<client-secret>"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Read/write token setting stored as plain text under its own key. The getter maps null to
    ''' String.Empty, and the setter passes Nothing as the last WriteSetting argument.
    ''' </summary>
    Public Property QBOAccessToken As String
        Get
            Try
                Dim result As String = GetSetting("QBOAccessToken", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("QBOAccessToken setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            Try
                WriteSetting("QBOAccessToken", value, Nothing, Nothing)
            Catch ex As Exception
                WriteException("QBOAccessToken setting not found. ", ex, m_DataManager)
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Same read/write pattern as QBOAccessToken, for the refresh token key.
    ''' </summary>
    Public Property QBORefreshToken As String
        Get
            Try
                Dim result As String = GetSetting("QBORefreshToken", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("QBORefreshToken setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            Try
                WriteSetting("QBORefreshToken", value, Nothing, Nothing)
            Catch ex As Exception
                WriteException("QBORefreshToken setting not found. ", ex, m_DataManager)
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Same read/write pattern as QBOAccessToken, for the realm id key.
    ''' </summary>
    Public Property QBORealmId As String
        Get
            Try
                Dim result As String = GetSetting("QBORealmId", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("QBORealmId setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            Try
                WriteSetting("QBORealmId", value, Nothing, Nothing)
            Catch ex As Exception
                WriteException("QBORealmId setting not found. ", ex, m_DataManager)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Same read/write pattern as QBOAccessToken, for the POS customer id key.
    ''' </summary>
    Public Property QBOPosCustomerId As String
        Get
            Try
                Dim result As String = GetSetting("QBOPosCustomerId", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("QBOPosCustomerId setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            Try
                WriteSetting("QBOPosCustomerId", value, Nothing, Nothing)
            Catch ex As Exception
                WriteException("QBOPosCustomerId setting not found. ", ex, m_DataManager)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The stored value is encrypted. DataSecurity.DecryptData returns it as a SecureString, which
    ''' is copied into an unmanaged BSTR and from there into an ordinary managed string for the
    ''' caller.
    ''' </summary>
    Public ReadOnly Property QBOClientID() As String
        Get
            Try
                Dim dataSecurity As New DataSecurity
                Dim secureString As SecureString = Nothing
                secureString = dataSecurity.DecryptData(GetSetting("QBOCLIENTID", Nothing, -1).Value_TX)
                ' A null SecureString makes SecureStringToBSTR throw ArgumentNullException, which
                ' reaches the outer catch and yields String.Empty.
                Dim ptr As IntPtr = System.Runtime.InteropServices.Marshal.SecureStringToBSTR(secureString)
                Dim returnString As String
                Try
                    returnString = System.Runtime.InteropServices.Marshal.PtrToStringUni(ptr)
                Finally
                    ' The Finally zeroes and frees the unmanaged BSTR even if PtrToStringUni
                    ' throws. Only the returned managed string keeps the decrypted text.
                    System.Runtime.InteropServices.Marshal.ZeroFreeBSTR(ptr)
                End Try
                Return returnString
            Catch ex As Exception
                WriteException("QBOClientID setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Same decrypt, BSTR copy and zero-free sequence as QBOClientID, reading the
    ''' "QBOCLIENTIDPASSWORD" key.
    ''' </summary>
    Public ReadOnly Property QBOClientIDPassword() As String
        Get
            Try
                Dim dataSecurity As New DataSecurity
                Dim secureString As SecureString = Nothing
                secureString = dataSecurity.DecryptData(GetSetting("QBOCLIENTIDPASSWORD", Nothing, -1).Value_TX)
                Dim ptr As IntPtr = System.Runtime.InteropServices.Marshal.SecureStringToBSTR(secureString)
                Dim returnString As String
                Try
                    returnString = System.Runtime.InteropServices.Marshal.PtrToStringUni(ptr)
                Finally
                    System.Runtime.InteropServices.Marshal.ZeroFreeBSTR(ptr)
                End Try
                Return returnString
            Catch ex As Exception
                WriteException("QBOClientID setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Read-only string with the String.Empty fallback; the stored key is upper case.
    ''' </summary>
    Public ReadOnly Property QBOBaseAPIURL As String
        Get
            Try
                Dim result As String = GetSetting("QBOBASEAPIURL", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("QBOBaseAPIURL setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as QBOBaseAPIURL, for the auth API URL key.
    ''' </summary>
    Public ReadOnly Property QBOBaseAuthAPIURL As String
        Get
            Try
                Dim result As String = GetSetting("QBOBASEAUTHAPIURL", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("QBOBaseAuthAPIURL setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as QBOBaseAPIURL, for the redirect URL key.
    ''' </summary>
    Public ReadOnly Property QBORedirectURL As String
        Get
            Try
                Dim result As String = GetSetting("QBOREDIRECTURL", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("QBORedirectURL setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as QBOBaseAPIURL, for the token URL key.
    ''' </summary>
    Public ReadOnly Property QBOTokenURL As String
        Get
            Try
                Dim result As String = GetSetting("QBOTOKENURL", Nothing, -1).Value_TX
                If result IsNot Nothing Then
                    Return result
                End If
                Return String.Empty
            Catch ex As Exception
                WriteException("QBOTokenURL setting not found. ", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Returns Value_TX without null mapping, so a stored null comes back as Nothing. String.Empty
    ''' is returned only when the lookup throws.
    ''' </summary>
    Public ReadOnly Property InvoiceAccountingARAccountID As String
        Get
            Try
                Return GetSetting("INVOICEACCOUNTARACCOUNTID", Nothing, -1).Value_TX
            Catch ex As Exception
                WriteException("InvoiceAccountingARAccountID setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property
End Class
