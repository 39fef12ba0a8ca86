' Builds JSON request bodies for a payment gateway's API by joining strings, posts them through
' SendRequest to the URL in the store's PaymentUrl setting, and picks values out of the replies by
' text search or Newtonsoft.Json parsing. Every request body begins with the credentials block
' from GetMerchantAuth, and most caller-supplied values pass through JsonEscape first. Results
' come back mostly as strings, and failures are shown by an "ERROR" prefix, an empty string or
' Nothing. ChargeUnstoredCard chains several methods: it reads recent unsettled transactions,
' finds one by invoice or customer, opens the gateway's virtual terminal and polls until a new
' matching transaction appears. Apart from the DataManager, the only state shared between calls is
' the m_StayOpen flag.
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Newtonsoft.Json.Linq

Public Class AuthorizeDotNetHelper

    Private m_Datamanager As DataManager
    ''' <summary>
    ''' Set to True when ChargeUnstoredCard starts polling and back to False when a matching
    ''' transaction is found. It is the loop condition for that polling.
    ''' </summary>
    Private m_StayOpen As Boolean = False
    ''' <summary>
    ''' Starts with "ERROR", so callers that test for that prefix treat a missing reply the same way
    ''' as any other failure returned by this class.
    ''' </summary>
    Private Const NO_RESPONSE_MSG As String = "ERRORNo response received. Verify that your StoreLIVE! settings are correct and try again."

    Public Sub New(dm As DataManager)
        m_Datamanager = dm
    End Sub

    ''' <summary>
    ''' Does a linear scan and returns the first transaction whose invoiceNumber equals invoiceID
    ''' exactly. GetLatestTransactions asks for newest-first order, so with that list the first
    ''' match is the newest in the page. A null response, a null list or no match gives Nothing.
    ''' </summary>
    Public Function GetLatestInvoiceTransaction(ByVal invoiceID As String, ByVal trans As TransactionsResponse) As Transaction
        If trans IsNot Nothing AndAlso trans.transactions IsNot Nothing Then
            For Each t In trans.transactions
                If t.invoiceNumber = invoiceID Then
                    Return t
                End If
            Next
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Extracts a value by searching the text, not by parsing JSON. It returns the first occurrence
    ''' and only works for string values. Example: for mainString {"text": "Hi"} and prop "text",
    ''' the search for text": finds index 2, and skipping 4+2 characters leaves  "Hi"}. The text
    ''' after the next quote is Hi"}, and cutting at the following quote gives Hi. Empty inputs, or
    ''' a prop that does not appear, give an empty string.
    ''' </summary>
    Public Function GetProperty(ByVal mainString As String, ByVal prop As String) As String
        If Not String.IsNullOrEmpty(mainString) AndAlso Not String.IsNullOrEmpty(prop) AndAlso mainString.Contains(prop) Then
            Dim temp As String = mainString.Substring(mainString.IndexOf(prop & """:") + prop.Length + 2)
            Dim val As String = temp.Substring(temp.IndexOf(""""c) + 1)
            Return val.Remove(val.IndexOf(""""c)).Trim()
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Escapes a value for use inside a quoted JSON string.
    ''' </summary>
    Private Shared Function JsonEscape(ByVal value As String) As String
        ' JsonConvert.ToString returns the value escaped and wrapped in double quotes, so dropping
        ' the first and last characters leaves only the escaped body. For example, a"b becomes
        ' "a\"b" and then a\"b. A null value is treated as empty.
        Dim quoted As String = Newtonsoft.Json.JsonConvert.ToString(If(value, String.Empty))
        Return quoted.Substring(1, quoted.Length - 2)
    End Function

    ''' <summary>
    ''' Gets a string containing the merchant authentication credentials.
    ''' </summary>
    Private Function GetMerchantAuth() As String
        ' Both settings must be present. If either is missing, the failure is logged and an empty
        ' block is returned, so the request is sent without credentials.
        If Not String.IsNullOrEmpty(m_Datamanager.PosSettings.PaymentUser) AndAlso Not String.IsNullOrEmpty(m_Datamanager.PosSettings.PaymentPass) Then
            Dim ds As New DataSecurity()
            Dim userPtr As IntPtr = IntPtr.Zero
            Dim passPtr As IntPtr = IntPtr.Zero
            Try
                ' DecryptData yields SecureStrings, which are copied into unmanaged BSTRs to read
                ' them as strings. The Finally block zeroes and frees both BSTRs whether or not
                ' formatting succeeds.
                userPtr = Marshal.SecureStringToBSTR(ds.DecryptData(m_Datamanager.PosSettings.PaymentUser))
                passPtr = Marshal.SecureStringToBSTR(ds.DecryptData(m_Datamanager.PosSettings.PaymentPass))
                Dim username As String = Marshal.PtrToStringUni(userPtr)
                Dim password As String = Marshal.PtrToStringUni(passPtr)
                ' The block ends with a trailing comma so callers can append their next property
                ' directly after it.
                Return String.Format("""merchantAuthentication"": {{""name"": ""{0}"", ""transactionKey"": ""{1}"" }},", JsonEscape(username), JsonEscape(password))
            Finally
                If userPtr <> IntPtr.Zero Then Marshal.ZeroFreeBSTR(userPtr)
                If passPtr <> IntPtr.Zero Then Marshal.ZeroFreeBSTR(passPtr)
            End Try
        Else
            Logging.WriteMessage("PosSettings.PaymentUser or PosSettings.PaymentPass settings are not set. Authorize.net API call will fail.", m_Datamanager)
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' List entries carry no customer id, so this fetches the details of each listed transaction.
    ''' That is one extra request per entry, up to 10 with GetLatestTransactions. It keeps the
    ''' entries whose transaction.customer.id equals custID. Empty replies, unparseable JSON and
    ''' missing transaction or customer objects are skipped. The matches are ordered by
    ''' submitTimeUTC, newest first, and an empty list gives Nothing.
    ''' </summary>
    Public Async Function GetLatestCustomerTransaction(ByVal custID As String, ByVal trans As TransactionsResponse) As Task(Of Transaction)
        If trans?.transactions Is Nothing OrElse trans.transactions.Count = 0 Then
            Return Nothing
        End If

        Dim allCustomerTransactions As New List(Of Transaction)

        For Each t In trans.transactions
            Dim rawJson As String = Await GetTransactionDetails(t.transId)

            If String.IsNullOrWhiteSpace(rawJson) Then Continue For
            ' A leading byte order mark would make JObject.Parse fail, so it is stripped first.
            rawJson = rawJson.TrimStart(ChrW(&HFEFF)) ' Remove BOM if present

            Dim parsed As JObject
            Try
                parsed = JObject.Parse(rawJson)
            Catch ex As Exception
                Continue For ' Skip malformed
            End Try

            ' TryCast yields Nothing when the token is missing or is not an object, and the entry
            ' is then skipped instead of throwing.
            Dim transactionObj As JObject = TryCast(parsed("transaction"), JObject)
            If transactionObj Is Nothing Then Continue For

            Dim customerObj As JObject = TryCast(transactionObj("customer"), JObject)
            If customerObj Is Nothing Then Continue For

            Dim txCustId As String = customerObj("id")?.ToString()
            If Not String.IsNullOrEmpty(txCustId) AndAlso txCustId = custID Then
                allCustomerTransactions.Add(t)
            End If
        Next

        ' A submitTimeUTC that fails to parse counts as DateTime.MinValue, so that entry sorts
        ' last and is picked only if it is the sole match.
        Return allCustomerTransactions.OrderByDescending(Function(t)
                                                             Dim dt As DateTime
                                                             If DateTime.TryParse(t.submitTimeUTC, dt) Then
                                                                 Return dt
                                                             Else
                                                                 Return DateTime.MinValue
                                                             End If
                                                         End Function).FirstOrDefault()
    End Function


    ''' <summary>
    ''' The trailing comma from GetMerchantAuth joins the credentials to transId. The raw reply, or
    ''' SendRequest's error text, is returned unchanged.
    ''' </summary>
    Public Async Function GetTransactionDetails(ByVal transactionID As String) As Task(Of String)
        Dim request As String = "{ ""getTransactionDetailsRequest"": { " & GetMerchantAuth()
        request &= """transId"": """ & JsonEscape(transactionID) & """ }}"

        Return Await SendRequest(request)
    End Function

    ''' <summary>
    ''' Success is judged by "SUCCESS" appearing anywhere in the reply, ignoring case. Any other
    ''' reply, including error text from SendRequest, gives False.
    ''' </summary>
    Public Async Function RemoveStoredCard(ByVal profileID As String, ByVal pymtProfileID As String) As Task(Of Boolean)
        Dim request As String = "{ ""deleteCustomerPaymentProfileRequest"": { "
        request &= GetMerchantAuth()
        request &= """customerProfileId"":""" & JsonEscape(profileID) & ""","
        request &= """customerPaymentProfileId"":""" & JsonEscape(pymtProfileID) & """"
        request &= "}}"

        Dim resp As String = Await SendRequest(request)
        If Not String.IsNullOrEmpty(resp) AndAlso resp.ToUpper.Contains("SUCCESS") Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Asks for the unmasked expiration date. The reply is then trimmed by string cutting so that
    ''' UpdateExpirationDate can search the payment profile text with GetProperty.
    ''' </summary>
    Private Async Function GetCustomerPaymentProfile(ByVal profileID As String, ByVal paymentProfileID As String) As Task(Of String)

        Dim request As String = "{ ""getCustomerPaymentProfileRequest"": { "
        request &= GetMerchantAuth()
        request &= """customerProfileId"": """ & JsonEscape(profileID) & ""","
        request &= """customerPaymentProfileId"": """ & JsonEscape(paymentProfileID) & ""","
        request &= """unmaskExpirationDate"": ""true"","
        request &= """includeIssuerInfo"": ""true""}}"

        Dim resp As String = Await SendRequest(request)

        'Remove the ResultCode section, if it exists
        If Not resp.StartsWith("{") AndAlso Not resp.StartsWith("""paymentProfile""") Then
            ' Drops everything up to and including the first brace, unless the reply already
            ' starts with a brace or with "paymentProfile".
            resp = resp.Substring(resp.IndexOf("{") + 1)
        End If
        If resp.StartsWith("{") Then
            resp = resp.Substring(1)
        End If

        'Remove the Messages section, if it exists
        If resp.IndexOf("""messages""") > 0 Then
            ' Cuts one character before "messages", which removes the separating comma and
            ' everything after it. For example, {"paymentProfile":{...},"messages":{...}} first
            ' loses its leading brace, then becomes "paymentProfile":{...}.
            resp = resp.Remove(resp.IndexOf("""messages""") - 1)
        End If
        Return resp
    End Function

    Private Async Function SendRequest(ByVal request As String) As Task(Of String)
        Try
            ' PaymentUrl is read again for the current store on every call. When it is missing, a
            ' readable message is returned instead of a reply.
            Dim setting As PosAdminSetting = m_Datamanager.PosSettings.GetSetting("PaymentUrl", m_Datamanager.UserInfo.Store_ID)
            If setting Is Nothing OrElse String.IsNullOrEmpty(setting.Value_TX) Then
                Return "The PaymentUrl POS Setting is null. Please provide a PaymentUrl setting."
            End If
            ' The method contains no Await, so the upload runs on the calling thread before the
            ' returned task completes.
            Dim myWebClient As New WebClient()
            ' The body is encoded as UTF-8, and the response is decoded the same way.
            Dim postArray As Byte() = System.Text.Encoding.UTF8.GetBytes(request)

            ' WebClient.UploadData with only an address and a body sends a POST.
            Dim responseBytes As Byte() = myWebClient.UploadData(setting.Value_TX, postArray)

            Return System.Text.Encoding.UTF8.GetString(responseBytes)
        Catch ex As Exception
            ' Exceptions become their message text. Callers therefore get a non-empty string on
            ' failure and can only tell it from a gateway reply by its content.
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Builds the profile with the customer number as merchantCustomerId. The inner "profile"
    ''' object is closed either by the "}}" that also closes shipToList or by the single "}" when no
    ''' address is sent. The final append closes the request object and the root. Returns the new
    ''' customerProfileId, NO_RESPONSE_MSG on an empty reply, or "ERROR" followed by the reply's
    ''' message text.
    ''' </summary>
    Public Async Function CreateCustomerProfile(ByVal customer As V_Customer) As Task(Of String)
        Dim sb As New System.Text.StringBuilder

        sb.Append("{ ""createCustomerProfileRequest"": { " & GetMerchantAuth)
        sb.Append(String.Format("""profile"": {{ ""merchantCustomerId"": ""{0}"", ", JsonEscape(Convert.ToString(customer.Cust_ID))))
        sb.Append(String.Format("""description"": ""{0}""", JsonEscape(customer.FullName)))

        If Not String.IsNullOrEmpty(customer.Email_TX) Then
            sb.Append(", ")
            sb.Append(String.Format("""email"": ""{0}""", JsonEscape(customer.Email_TX)))
        End If

        If customer.Addresses IsNot Nothing AndAlso customer.Addresses.Count > 0 Then
            'Find an applicable address, starting with SHIP
            Dim foundCust As CustomerAddress = Nothing
            ' Takes the first SHIP address. Only if there is none does it look for the first
            ' PRIMARY address. With a non-empty list that holds neither, no address is sent, even
            ' if the default address fields are filled.
            For Each t In customer.Addresses
                If t.Ref_Address_CD = "SHIP" Then
                    foundCust = t
                    Exit For
                End If
            Next
            'If no SHIP address, find a PRIMARY address
            If foundCust Is Nothing Then
                For Each t In customer.Addresses
                    If t.Ref_Address_CD = "PRIMARY" Then
                        foundCust = t
                        Exit For
                    End If
                Next
            End If
            'If still no applicable address, just skip the whole thing. The createCustomerProfileRequest 
            ' complains if the billTo address is empty.
            If foundCust IsNot Nothing Then
                ' The optional name and company fields end with a comma so that address can
                ' follow. The zip has no trailing comma, so each later optional field starts with
                ' one.
                sb.Append(", ")
                sb.Append("""shipToList"": { ")
                If Not String.IsNullOrEmpty(customer.First_Name_TX) Then
                    sb.Append(String.Format("""firstName"": ""{0}"", ", JsonEscape(customer.First_Name_TX)))
                End If
                If Not String.IsNullOrEmpty(customer.Last_Name_TX) Then
                    sb.Append(String.Format("""lastName"": ""{0}"", ", JsonEscape(customer.Last_Name_TX)))
                End If
                If Not String.IsNullOrEmpty(customer.Company_Name_TX) Then
                    sb.Append(String.Format("""company"": ""{0}"", ", JsonEscape(customer.Company_Name_TX)))
                End If
                sb.Append(String.Format("""address"": ""{0}"", ", JsonEscape(foundCust.Address_TX)))
                sb.Append(String.Format("""city"": ""{0}"", ", JsonEscape(foundCust.City_TX)))
                sb.Append(String.Format("""state"": ""{0}"", ", JsonEscape(foundCust.State_TX)))
                sb.Append(String.Format("""zip"": ""{0}""", JsonEscape(foundCust.Zip_TX)))
                If Not String.IsNullOrEmpty(foundCust.Country_TX) Then
                    sb.Append(String.Format(", ""country"": ""{0}""", JsonEscape(foundCust.Country_TX)))
                End If
                If Not String.IsNullOrEmpty(customer.Default_Phone) Then
                    sb.Append(String.Format(", ""phoneNumber"": ""{0}""", JsonEscape(customer.Default_Phone)))
                End If
                If Not String.IsNullOrEmpty(customer.Fax_Phone) Then
                    sb.Append(String.Format(", ""faxNumber"": ""{0}""", JsonEscape(customer.Fax_Phone)))
                End If
                sb.Append("}}")
            Else
                sb.Append("}")
            End If
        ElseIf Not String.IsNullOrEmpty(customer.Address_TX) Then
            ' If customer.Addresses is empty, but there's an address in the default address fields, we add it as a ship-to address
            sb.Append(", ")
            ' Unlike the list branch, this branch always writes firstName and lastName, even when
            ' they are empty.
            sb.Append(String.Format("""shipToList"": {{ ""firstName"": ""{0}"", ""lastName"": ""{1}"",", JsonEscape(customer.First_Name_TX), JsonEscape(customer.Last_Name_TX)))
            If Not String.IsNullOrEmpty(customer.Company_Name_TX) Then
                sb.Append(String.Format("""company"": ""{0}"",", JsonEscape(customer.Company_Name_TX)))
            End If
            sb.Append(String.Format("""address"": ""{0}"",", JsonEscape(customer.Address_TX)))
            sb.Append(String.Format("""city"": ""{0}"",", JsonEscape(customer.City_TX)))
            sb.Append(String.Format("""state"": ""{0}"",", JsonEscape(customer.State_TX)))
            sb.Append(String.Format("""zip"": ""{0}""", JsonEscape(customer.Zip_TX)))
            If Not String.IsNullOrEmpty(customer.Country_TX) Then
                sb.Append(String.Format(", ""country"": ""{0}""", JsonEscape(customer.Country_TX)))
            End If
            If Not String.IsNullOrEmpty(customer.Default_Phone) Then
                sb.Append(String.Format(", ""phoneNumber"": ""{0}""", JsonEscape(customer.Default_Phone)))
            End If
            If Not String.IsNullOrEmpty(customer.Fax_Phone) Then
                sb.Append(String.Format(", ""faxNumber"": ""{0}""", JsonEscape(customer.Fax_Phone)))
            End If
            sb.Append("}}")
        Else
            sb.Append("}")
        End If

        'close the outer}
        sb.Append("}}")
        Dim resp As String = Await SendRequest(sb.ToString)

        ' A reply that mentions customerProfileId anywhere is taken as success, and its string
        ' value is returned.
        If Not String.IsNullOrEmpty(resp) AndAlso resp.Contains("customerProfileId") Then
            Return GetProperty(resp, "customerProfileId")
        ElseIf String.IsNullOrEmpty(resp) Then
            Return NO_RESPONSE_MSG
        Else
            ' Drops any text before the first brace. Exception text from SendRequest usually has
            ' no brace and is kept whole.
            If Not resp.StartsWith("{") AndAlso resp.Contains("{") Then
                resp = resp.Substring(resp.IndexOf("{"c))
            End If

            ' When the reply has a "text" property, only its first value is kept as the error
            ' detail.
            If resp.Contains(""""c & "text" & """"c) Then
                resp = GetProperty(resp, "text")
            End If

            Return "ERROR" & resp
        End If
    End Function

    ''' <summary>
    ''' Looks the profile up by merchantCustomerId, which is the local customer number, not by the
    ''' gateway's profile id. Empty replies, any reply containing "ERROR" in any case, and
    ''' exceptions (which are logged) all give Nothing.
    ''' </summary>
    Public Async Function GetCustomerProfile(ByVal customerID As Integer) As Task(Of CustomerProfile)
        Try
            Dim req As String = String.Format("{{ ""getCustomerProfileRequest"": {{ {0} ""merchantCustomerId"": ", GetMerchantAuth())
            req &= String.Format("""{0}"", ""unmaskExpirationDate"": ""true"", ""includeIssuerInfo"": ""true"" }}}}", customerID)
            Dim resp As String = Await SendRequest(req)
            If Not String.IsNullOrEmpty(resp) Then
                If Not resp.StartsWith("{") Then
                    resp = resp.Substring(resp.IndexOf("{"c))
                End If
                If Not resp.ToUpper.Contains("ERROR") Then
                    Dim ret As New CustomerProfile
                    ret.CustomerID = customerID
                    ret.CustomerProfileID = GetProperty(resp, "customerProfileId")
                    'Get customerPaymentProfileIds
                    If resp.Contains("paymentProfiles") Then
                        ' Skips the 15 characters of paymentProfiles plus the quote and colon (17
                        ' in all). The text is then cut after the first "]", and that array is
                        ' deserialized into the payment profile list.
                        Dim tmp As String = resp.Substring(resp.IndexOf("paymentProfiles"":") + 17)
                        tmp = tmp.Remove(tmp.IndexOf("]") + 1)
                        ret.CustomerPymtProfiles = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of CustomerPymtProfile))(tmp)
                    End If
                    Return ret
                End If
            End If
        Catch ex As Exception
            Logging.WriteException("Error getting Authorize.Net customer profile.", ex, m_Datamanager)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Records the newest matching transaction and its submitTimeLocal, then opens the virtual
    ''' terminal where the card is entered by hand. It then polls for a transaction with a different
    ''' id whose invoiceNumber starts with invoiceNo and whose submit time differs from the recorded
    ''' one. It returns that transaction's details, or Nothing on timeout.
    ''' </summary>
    Public Async Function ChargeUnstoredCard(ByVal invoiceNo As String, ByVal customerID As String, ByVal amnt As Decimal) As Task(Of String)
        Dim resp As TransactionsResponse = Await GetLatestTransactions()
        Dim trans As Transaction = GetLatestInvoiceTransaction(invoiceNo, resp)
        If trans Is Nothing Then
            trans = Await GetLatestCustomerTransaction(customerID, resp)
        End If

        Dim origID As String = String.Empty
        If trans IsNot Nothing Then
            origID = trans.transId
        End If

        Dim tmp As String = String.Empty
        ' With no earlier transaction, this fixed text is what the loop compares against, so any
        ' submit time the gateway returns will differ from it.
        Dim invoiceTime As String = "1/1/2000"
        If trans IsNot Nothing Then
            tmp = Await GetTransactionDetails(origID)
            If Not String.IsNullOrEmpty(tmp) Then
                invoiceTime = GetProperty(tmp, "submitTimeLocal")
            End If
        End If

        Dim setting = m_Datamanager.PosSettings.GetSetting("PaymentUrl", m_Datamanager.UserInfo.Store_ID)
        Dim surl As String = String.Empty
        If setting Is Nothing OrElse String.IsNullOrEmpty(setting.Value_TX) Then
            surl = "https://account.authorize.net/ui/themes/anet/Transaction/VirtualTerminal.aspx"
        ElseIf setting.Value_TX.ToUpper.StartsWith("HTTPS://APITEST", StringComparison.Ordinal) Then
            surl = "https://sandbox.authorize.net/UI/themes/sandbox/Transaction/VirtualTerminal.aspx"
        Else
            surl = "https://account.authorize.net/ui/themes/anet/Transaction/VirtualTerminal.aspx"
        End If
        ' Opens the terminal page outside this program. The method then waits for the result to
        ' appear through the API.
        Process.Start(surl)
        m_StayOpen = True
        Dim cnt As Integer = 0
        While (m_StayOpen)
            Dim resp2 As TransactionsResponse = Await GetLatestTransactions()
            Dim trans2 As Transaction = GetLatestInvoiceTransaction(invoiceNo, resp2)
            If trans2 Is Nothing Then
                trans2 = Await GetLatestCustomerTransaction(customerID, resp2)
            End If
            Dim newID As String = String.Empty
            If trans2 IsNot Nothing Then
                newID = trans2.transId
            End If

            ' When nothing was found, newID is empty and the details request is still sent. That
            ' reply cannot pass the test below, because origID is empty too or the invoice does
            ' not match.
            Dim resp3 As String = Await GetTransactionDetails(newID)
            If Not String.IsNullOrEmpty(resp3) AndAlso origID <> newID AndAlso GetProperty(resp3, "invoiceNumber").StartsWith(invoiceNo) AndAlso GetProperty(resp3, "submitTimeLocal") <> invoiceTime Then
                'If it was the same invoice number and the transaction time was after the inv time, assume success.
                m_StayOpen = False
                Return resp3
            End If
            cnt += 1
            ' cnt counts failed checks. The 61st failure returns, so there are at most 61 polls,
            ' with a one-second wait after each of the first 60.
            If cnt > 60 Then
                Return Nothing
            End If
            Thread.Sleep(1000)
        End While

        Return Nothing
    End Function

    ''' <summary>
    ''' Fetches the profile by customer number and returns an empty string when there is no profile
    ''' or it has no payment profiles. Otherwise it returns the gateway's raw reply to an
    ''' authCaptureTransaction.
    ''' </summary>
    Public Async Function ChargeStoredCard(ByVal pymtProfileID As String, ByVal invoiceNo As String, ByVal customerID As Integer, ByVal amount As Decimal) As Task(Of String)
        Dim cust As CustomerProfile = Await GetCustomerProfile(customerID)
        If cust IsNot Nothing AndAlso cust.CustomerPymtProfiles IsNot Nothing AndAlso cust.CustomerPymtProfiles.Count > 0 Then
            'We normally pass a valid pymt profile ID, but if it's empty (charging house account?) just grab the 
            ' first profile and use it. I know it's a cop-out.
            Dim sb As New System.Text.StringBuilder
            sb.Append("{ ""createTransactionRequest"": {" & GetMerchantAuth)
            sb.Append("""transactionRequest"": { ""transactionType"": ""authCaptureTransaction"", ")
            ' The amount is formatted with the invariant culture, so 12.50D gives "12.50" whatever
            ' the machine's decimal separator.
            sb.Append(String.Format(Globalization.CultureInfo.InvariantCulture, """amount"": ""{0}"", ", amount))
            sb.Append(String.Format("""profile"": {{ ""customerProfileId"": ""{0}"", ", JsonEscape(cust.CustomerProfileID)))
            Dim paymtProfFound As Boolean = False
            For Each pymProf In cust.CustomerPymtProfiles
                ' Uses the profile whose id equals pymtProfileID, or the default profile when
                ' pymtProfileID is empty. Example: with profiles [A (default), B], "" picks A, "B"
                ' picks B, and "Z" finds nothing, so the fallback picks A as the first in the
                ' list.
                If (pymProf.defaultPaymentProfile AndAlso pymtProfileID = "") OrElse pymProf.customerPaymentProfileID = pymtProfileID Then
                    ' Inside String.Format, "}}}}" yields two braces, which close paymentProfile
                    ' and profile. The plain string in the fallback writes "}}" directly.
                    sb.Append(String.Format("""paymentProfile"": {{ ""paymentProfileId"": ""{0}"" }}}}, ", JsonEscape(pymProf.customerPaymentProfileID)))
                    paymtProfFound = True
                    Exit For
                End If
            Next
            If Not paymtProfFound Then
                sb.Append("""paymentProfile"": { ""paymentProfileId"": """ & JsonEscape(cust.CustomerPymtProfiles(0).customerPaymentProfileID) & """ }}, ")
            End If
            If Not String.IsNullOrEmpty(invoiceNo) Then
                sb.Append("""order"": { ""invoiceNumber"": """ & JsonEscape(invoiceNo) & """ }, ")
            End If
            ' This is a plain string, so the four braces close authorizationIndicatorType,
            ' transactionRequest, createTransactionRequest and the root.
            sb.Append("""authorizationIndicatorType"": { ""authorizationIndicator"": ""final"" }}}}")

            Return Await SendRequest(sb.ToString)
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Reads the current payment profile, swaps in the new expiration date and rebuilds the full
    ''' paymentProfile, because the update replaces the whole profile. Returns the expiration date
    ''' read back after the update, "ERROR" with the reply or exception message, or NO_RESPONSE_MSG.
    ''' When the profile has no expirationDate, it returns an empty string and sends nothing.
    ''' </summary>
    Public Async Function UpdateExpirationDate(ByVal profileID As String, ByVal pymtProfileID As String, ByVal newExpDate As String) As Task(Of String)
        Dim ret As String = String.Empty
        Dim custPymtProfile As String = String.Empty
        Try
            Dim resp As String = Await GetCustomerPaymentProfile(profileID, pymtProfileID)
            Dim prevDate As String = GetProperty(resp, "expirationDate")
            If prevDate <> String.Empty Then
                'Replace exp date in resp
                resp = resp.Replace("""" & prevDate & """", """" & newExpDate & """")
                'Also replace customerProfileID, which needs to not be included (so we need to remove it).
                resp = resp.Replace("""customerProfileId"":""" & profileID & """,", "")

                'Need to build a long string here, because updateCustomerPaymentProfileRequest requires all the required data from
                ' createCustomerProfileRequest
                Dim sAddress As String = resp.Substring(resp.IndexOf("""billTo"":"))
                ' Keeps billTo up to its first closing brace, which covers its flat address
                ' fields.
                sAddress = sAddress.Remove(sAddress.IndexOf("}"c))
                Dim sbAddress As New System.Text.StringBuilder()
                ' Every field is written even when GetProperty finds nothing, which sends empty
                ' strings for the missing ones.
                sbAddress.Append(String.Format("""billTo"":{{""firstName"":""{0}"",", GetProperty(sAddress, "firstName")))
                sbAddress.Append(String.Format("""lastName"":""{0}"",", GetProperty(sAddress, "lastName")))
                sbAddress.Append(String.Format("""company"":""{0}"",", GetProperty(sAddress, "company")))
                sbAddress.Append("""address"":""" & GetProperty(sAddress, "address") & """,")
                sbAddress.Append("""city"":""" & GetProperty(sAddress, "city") & """,")
                sbAddress.Append("""state"":""" & GetProperty(sAddress, "state") & """,")
                sbAddress.Append("""zip"":""" & GetProperty(sAddress, "zip") & """,")
                sbAddress.Append("""country"":""" & GetProperty(sAddress, "country") & """,")
                sbAddress.Append("""phoneNumber"":""" & GetProperty(sAddress, "phoneNumber") & """,")
                sbAddress.Append("""faxNumber"":""" & GetProperty(sAddress, "faxNumber") & """}")
                custPymtProfile = """paymentProfile"":{" & sbAddress.ToString
                ' The expirationDate is read from resp after the replacement above, so it carries
                ' newExpDate.
                custPymtProfile &= ",""payment"":{""creditCard"":{""cardNumber"":""" & GetProperty(resp, "cardNumber") & """,""expirationDate"":""" & GetProperty(resp, "expirationDate") & """}},"
                custPymtProfile &= """defaultPaymentProfile"":"
                ' The gateway sends defaultPaymentProfile as a JSON boolean, quoted or not.
                Dim defPympProf = System.Text.RegularExpressions.Regex.Match(resp, """defaultPaymentProfile"":\s*""?(true|false)").Groups(1).Value
                If defPympProf <> String.Empty Then
                    custPymtProfile &= defPympProf
                Else
                    custPymtProfile &= "false"
                End If
                custPymtProfile &= ",""customerPaymentProfileId"":""" & JsonEscape(pymtProfileID) & """},"

                Dim request As String = "{""updateCustomerPaymentProfileRequest"":{" & GetMerchantAuth()
                request &= """customerProfileId"":""" & JsonEscape(profileID) & ""","
                request &= custPymtProfile
                request &= """validationMode"":""liveMode""}}"

                'Send initial request
                resp = Await SendRequest(request)
                'If we get the specific "TEST MODE ERROR" response, then we are likely using kTerm, which 
                ' requires the invalid testMode parm in order for the sale to succeed.
                If Not String.IsNullOrEmpty(resp) AndAlso resp.ToUpper.Contains("TEST MODE") Then
                    ' Sends the same request again with testMode in place of liveMode when the
                    ' first reply mentions TEST MODE.
                    request = request.Replace("liveMode", "testMode")
                    resp = Await SendRequest(request)
                End If
                If Not String.IsNullOrEmpty(resp) AndAlso resp.ToUpper.Contains("ERROR") Then
                    ret = "ERROR" & resp
                Else
                    If String.IsNullOrEmpty(resp) Then
                        ret = NO_RESPONSE_MSG
                        Return ret
                    End If
                    ' Reads the profile again on success, so the returned date is what the gateway
                    ' now stores.
                    resp = Await GetCustomerPaymentProfile(profileID, pymtProfileID)
                    'If there's no error, the text response contains everything we need.
                    ret = GetProperty(resp, "expirationDate")
                End If
            End If
        Catch ex As Exception
            Logging.WriteException("Error updating expiration date for profile ID " & profileID.ToString, ex, m_Datamanager)
            ret = "ERROR" & ex.Message
        End Try
        Return ret
    End Function

    Public Async Function GetLatestTransactions() As Task(Of TransactionsResponse)
        ' Requests unsettled transactions sorted newest first by submitTimeUTC, with a limit of 10
        ' per page. GetLatestInvoiceTransaction relies on this order.
        Dim request As String = "{ ""getUnsettledTransactionListRequest"": {" & GetMerchantAuth()
        request &= """sorting"": { ""orderBy"": ""submitTimeUTC"", ""orderDescending"": true },"
        request &= """paging"": { ""limit"": ""10"", ""offset"": ""1"" } }}"
        request = Await SendRequest(request)

        ' Replies without "transId", such as errors or an empty list, give Nothing. A reply that
        ' fails to deserialize throws to the caller.
        If Not String.IsNullOrEmpty(request) AndAlso request.Contains("transId") Then
            ' Removes the byte order mark so deserialization starts at the JSON.
            request = request.TrimStart(ChrW(&HFEFF))
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of TransactionsResponse)(request)
        End If
        Return Nothing

    End Function

End Class
