' Imports orders fetched from the Parseur service into the point-of-sale database as invoices. The
' constructor looks up an active web integration by name, reads the endpoint URL, API key and
' parser name from that integration's settings with global settings as fallbacks, and builds a
' Parseur client whose log events are forwarded through Log. DownloadOrders reads the last sync
' time from the ParseurSync row and fetches orders since then. For each order not yet imported it
' matches or creates a customer, then builds an invoice with item, tip, fee and shipping lines,
' saves it, and can close it with a payment. The sync row is stamped with the run's start time
' only after the whole batch has been walked.
Imports PosCommon
Imports StoreLiveWebXChange

''' <summary>
''' Construct this before calling DownloadOrders. Every query and save goes through the DataManager
''' given to the constructor, and each log entry is both raised as an event and written through
''' Logging.
''' </summary>
Public Class ParseurHelper

#Region " Members "

#End Region
#Region " Events "

    ''' <summary>
    ''' Log a message.
    ''' </summary>
    ''' <param name="msg">Message to log.</param>
    Event LogMessage(ByVal msg As String)

    ''' <summary>
    ''' Log an exception.
    ''' </summary>
    ''' <param name="msg">Message.</param>
    ''' <param name="ex">Exception to log.</param>
    Event LogException(ByVal msg As String, ByVal ex As Exception)

#End Region
#Region " Private Members "

    ''' <summary>
    ''' Used by every query and save in this class; it also supplies settings, the current user, the
    ''' user auth and the data service.
    ''' </summary>
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Name of the matched active integration. It stays Nothing when no name is given or no active
    ''' integration matches, and it is passed as it stands to the per-integration settings lookups
    ''' and to the invoice prefix.
    ''' </summary>
    Private m_WebIntegration As String
    Private m_WebIntegrationID As Integer
    ''' <summary>
    ''' Created once in the constructor and reused by every DownloadOrders call.
    ''' </summary>
    Private m_Parseur As Parseur

#End Region
#Region " Constructors "

    ''' <summary>
    ''' dm must not be Nothing, because its settings are read even when IntegrationName is empty.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager, ByVal IntegrationName As String)

        m_DataManager = dm

        ' An empty or Nothing name skips the lookup, so m_WebIntegration stays Nothing for the
        ' settings calls below.
        If Not String.IsNullOrEmpty(IntegrationName) Then
            Dim wic As New WebIntegrationCollection(m_DataManager)
            wic.Query.SetWhere_Integration_Name_TX_Equals(IntegrationName)
            wic.Query.SetWhere_Activ_YN_Equals("Y")
            wic.LoadDataUsingQuery()

            ' When several active integrations share the name, only the first one returned is
            ' used.
            If wic.Count > 0 Then
                m_WebIntegration = wic(0).Integration_Name_TX
                m_WebIntegrationID = Convert.ToInt32(wic(0).Web_Integration_ID.Value)
            End If
        End If

        'Get the system settings.
        Dim URL As String = m_DataManager.Settings.WebCartUrl(m_WebIntegration)
        ' The per-integration value wins, and the global ParseurURL setting is the fallback. Any
        ' exception from that lookup leaves an empty string instead of stopping construction.
        If String.IsNullOrEmpty(URL) Then
            Try
                URL = m_DataManager.Settings.GetSetting("ParseurURL").Value_TX
            Catch ex As Exception
                URL = String.Empty
            End Try
        End If

        Dim APIKey As String = m_DataManager.Settings.WebCartAPIKey(m_WebIntegration)
        ' Same fallback pattern as the URL, with ParseurAPIKey as the global setting.
        If String.IsNullOrEmpty(APIKey) Then
            Try
                APIKey = m_DataManager.Settings.GetSetting("ParseurAPIKey").Value_TX
            Catch ex As Exception
                APIKey = String.Empty
            End Try
        End If

        Dim User As String = m_DataManager.Settings.WebCartUser(m_WebIntegration)
        ' The integration's user value serves as the Parseur parser name, with ParseurParserName
        ' as the global fallback.
        If String.IsNullOrEmpty(User) Then
            Try
                User = m_DataManager.Settings.GetSetting("ParseurParserName").Value_TX
            Catch ex As Exception
                User = String.Empty
            End Try
        End If

        'Create the parseur.
        m_Parseur = New Parseur(URL, APIKey, User)
        ' Routing the client's log events through Log means its messages reach this class's
        ' subscribers and are also written to Logging.
        AddHandler m_Parseur.WriteLogMessage, AddressOf Parseur_WriteLogMessage
        AddHandler m_Parseur.WriteLogException, AddressOf Parseur_WriteLogException

    End Sub

#End Region
#Region " Private Methods "

    ''' <summary>
    ''' This is the single logging path. Passing an exception selects LogException plus
    ''' Logging.WriteException; otherwise LogMessage plus Logging.WriteMessage is used. The event is
    ''' raised before the write in both cases.
    ''' </summary>
    Private Sub Log(ByVal msg As String, Optional ByVal ex As Exception = Nothing)

        If ex IsNot Nothing Then
            RaiseEvent LogException(msg, ex)
            Logging.WriteException(msg, ex, m_DataManager)
        Else
            RaiseEvent LogMessage(msg)
            Logging.WriteMessage(msg, m_DataManager)
        End If

    End Sub

    ''' <summary>
    ''' Returns the run of leading digits after trimming. For example, "  123 Main St" gives "123"
    ''' and "12B Oak Ave" gives "12". Nothing, blank input, or an address that starts with a
    ''' non-digit gives an empty string.
    ''' </summary>
    Private Function GetAddressNumber(ByVal fullAddress As String) As String

        Dim retVal As String = String.Empty

        ' The second check treats whitespace-only input like empty input, so the loop never runs
        ' for it.
        If Not String.IsNullOrEmpty(fullAddress) AndAlso Not String.IsNullOrEmpty(fullAddress.Trim) Then
            fullAddress = fullAddress.Trim
            For Each c As Char In fullAddress
                ' The loop stops at the first non-digit, so later digits, such as those in "Main
                ' St Apt 5", are never collected.
                If Not IsNumeric(c) Then Exit For
                retVal &= c
            Next
        End If

        Return retVal

    End Function

    ''' <summary>
    ''' Handlers wired in the constructor; they only adapt the client's events to Log.
    ''' </summary>
    Private Sub Parseur_WriteLogMessage(ByVal msg As String)
        Log(msg)
    End Sub

    Private Sub Parseur_WriteLogException(ByVal msg As String, ByVal ex As System.Exception)
        Log(msg, ex)
    End Sub

#End Region
#Region " Public Methods "
    ''' <summary>
    ''' Being an Async Sub, this cannot be awaited by callers, so all failures are caught and logged
    ''' inside. Each order is handled in its own Try, so one bad order does not stop the rest.
    ''' </summary>
    Public Async Sub DownloadOrders()
        ' Taken before the fetch. The sync row receives this start time, so the next run's window
        ' begins where this run began rather than where it ended.
        Dim LastUpdate As Date = Now
        ' Used as the since-date on a first run, when no ParseurSync row exists yet.
        Dim LastSyncDate As Date = CDate("1/1/1900")
        Dim sc As New SyncCollection(m_DataManager)
        sc.Query.SetWhere_SyncTable_TX_Equals("ParseurSync")
        sc.LoadDataUsingQuery()
        ' Only the first row whose SyncTable_TX is ParseurSync is read.
        If sc.Count > 0 Then
            LastSyncDate = sc(0).LastUpdate_DT.Value
        Else
            ' A missing row is created here so that sc(0) can be written after the loop. It is
            ' saved only by sc.Update at the end.
            With sc.NewSync()
                .SyncTable_TX = "ParseurSync"
                .LastUpdate_DT = CDate("1/1/1900")
            End With

        End If

        'Get the orders.
        Try
            ' If the fetch throws, the outer Catch logs it and the sync time is not advanced, so
            ' the next run asks again from the same date.
            Dim Orders = Await(m_Parseur.GetOrders(LastSyncDate))

            For Each order In Orders
                ' The import key joins confirmationCode and orderNumber with no separator; for
                ' example "ABC" and "1001" give "ABC1001". Either part may be missing, and if both
                ' are empty the order is skipped after the log line below.
                Dim orderNumber As String = String.Empty
                If Not String.IsNullOrEmpty(order.confirmationCode) Then
                    orderNumber &= order.confirmationCode
                End If
                If Not String.IsNullOrEmpty(order.orderNumber) Then
                    orderNumber &= order.orderNumber
                End If

                Try
                    Log("Creating order #" & orderNumber)

                    If Not String.IsNullOrEmpty(orderNumber) Then
                        'Check if the order has already been imported.
                        Dim ic As New InvoiceCollection(m_DataManager)
                        ' Saved invoices carry this key in Web_Link_ID. An order fetched again
                        ' after it was imported is found here and skipped, so repeated runs over
                        ' the same window add no duplicates.
                        ic.Query.SetWhere_Web_Link_ID_Equals(orderNumber)
                        ic.LoadDataUsingQuery()

                        If ic.Count = 0 Then

                            ' A CustomerID of 0 means no customer was resolved, and it blocks
                            ' invoice creation below. CardID stays 0 when the customer has no
                            ' card.
                            Dim CustomerID As Integer = 0
                            Dim CardID As Integer = 0

                            Dim Address As String = String.Empty
                            Dim City As String = String.Empty
                            Dim State As String = String.Empty
                            Dim Zip As String = String.Empty
                            Dim Country As String = String.Empty
                            ' The structured dropoff address is preferred over the flat dropoff
                            ' fields. Within it, a state code wins over the state name, so State
                            ' holds "NY" rather than "New York" when both are present.
                            If order.dropoffFullAddress IsNot Nothing Then
                                Address = order.dropoffFullAddress.address1
                                City = order.dropoffFullAddress.city
                                If Not String.IsNullOrEmpty(order.dropoffFullAddress.state_code) Then
                                    State = order.dropoffFullAddress.state_code
                                Else
                                    State = order.dropoffFullAddress.state
                                End If
                                Zip = order.dropoffFullAddress.zip
                                Country = order.dropoffFullAddress.country
                            Else
                                Address = order.dropoffAddress
                                City = order.dropoffCity
                                State = order.dropoffState
                                Zip = order.dropoffZip
                                Country = order.dropoffCountry
                            End If

                            ' The customer lookup and save are isolated. Any failure is logged and
                            ' leaves CustomerID at 0, which skips this order's invoice but not
                            ' later orders.
                            Try
                                'Create a new customer.
                                'First try to match the customer name and address.
                                Dim vcc As New V_CustomerCollection(m_DataManager)
                                vcc.Query.SetWhere_FullName_Equals(order.dropoffName)
                                ' The first match needs the exact full name plus the city,
                                ' ignoring case, and the state. Both branches filter on the same
                                ' values, because City and State were already taken from whichever
                                ' address source applied.
                                If order.dropoffFullAddress IsNot Nothing Then
                                    'Match the address from those results.
                                    vcc.Query.SetWhere_City_TX_EqualsNoCase(City)
                                    vcc.Query.SetWhere_State_TX_Equals(State)
                                Else
                                    'Match the address from those results.
                                    vcc.Query.SetWhere_City_TX_EqualsNoCase(order.dropoffCity)
                                    vcc.Query.SetWhere_State_TX_Equals(order.dropoffState)
                                End If
                                vcc.LoadDataUsingQuery()

                                If vcc.Count = 0 Then
                                    ' This fallback ignores the name and matches city, state and a
                                    ' street-number prefix. For example, "123 Main St" searches
                                    ' for addresses starting with "123 ". An address with no
                                    ' leading digits gives a prefix of a single space.
                                    vcc = New V_CustomerCollection(m_DataManager)
                                    'Match the address from those results.
                                    vcc.Query.SetWhere_City_TX_EqualsNoCase(City)
                                    vcc.Query.SetWhere_State_TX_Equals(State)
                                    Dim streetNo As String = GetAddressNumber(Address)
                                    vcc.Query.SetWhere_Address_TX_StartsWith(streetNo & " ")
                                    vcc.LoadDataUsingQuery()

                                    ' When neither query matches, a blank customer is added so
                                    ' that vcc(0) exists for the assignments below.
                                    If vcc.Count = 0 Then vcc.NewV_Customer()
                                End If

                                'Check to see if the customer has a name. If so, parse it and save broken up.
                                Dim name As String = order.dropoffName
                                ' Only names with a space inside are split; a single-word name
                                ' leaves the name fields as they were.
                                If Not String.IsNullOrEmpty(name) AndAlso Not String.IsNullOrEmpty(name.Trim) AndAlso name.Trim.Contains(" ") Then
                                    ' Empty entries are dropped, so repeated spaces do not matter.
                                    ' "Mary Ann Smith" sets First "Mary", MI "A" (the first letter
                                    ' of the middle word) and Last "Smith". "John Smith" sets only
                                    ' First and Last. With four or more words, the third word
                                    ' becomes the last name and the rest are ignored.
                                    Dim names As String() = name.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                                    If names.Length >= 1 Then
                                        vcc(0).First_Name_TX = names(0)
                                        If names.Length >= 3 Then
                                            vcc(0).MI_TX = names(1)(0)
                                            vcc(0).Last_Name_TX = names(2)
                                        ElseIf names.Length = 2 Then
                                            vcc(0).Last_Name_TX = names(1)
                                        End If
                                    End If
                                End If

                                ' These fields are overwritten on every import, so a matched
                                ' existing customer takes the latest order's email, company and
                                ' dropoff address.
                                vcc(0).Email_TX = order.dropoffEmail
                                vcc(0).Company_Name_TX = order.dropoffCompany
                                vcc(0).Address_TX = Address
                                vcc(0).City_TX = City
                                vcc(0).State_TX = State
                                vcc(0).Zip_TX = Zip
                                vcc(0).Country_TX = Country

                                'Add the card.
                                If vcc(0).Cards IsNot Nothing AndAlso vcc(0).Cards.Count > 0 Then
                                    CardID = Convert.ToInt32(vcc(0).Cards(0).Cust_Card_ID.Value)
                                ElseIf Not String.IsNullOrEmpty(vcc(0).Default_Phone) Then
                                    Dim card = vcc(0).Cards.NewCustomerCard()
                                    card.Card_TX = vcc(0).Default_Phone
                                    card.Cust_ID = vcc(0).Cust_ID
                                End If

                                vcc.Update()
                                CustomerID = Convert.ToInt32(vcc(0).Cust_ID.Value)

                                ' CardID is read again after Update so that a card added above is
                                ' also picked up.
                                If vcc(0).Cards IsNot Nothing AndAlso vcc(0).Cards.Count > 0 Then CardID = Convert.ToInt32(vcc(0).Cards(0).Cust_Card_ID.Value)

                            Catch ex As Exception
                                Log("There was a problem getting the customer for order #" & orderNumber & ".", ex)
                            End Try

                            If CustomerID <> 0 Then
                                Dim i As Invoice = ic.NewInvoice()
                                i.Cust_ID = CustomerID
                                ' With no card, the invoice's card reference is cleared rather
                                ' than set to 0.
                                If CardID > 0 Then
                                    i.Cust_Card_ID = CardID
                                Else
                                    i.Cust_Card_ID = Nothing
                                End If
                                ' This must equal the key checked above, or the same order would
                                ' be imported again on the next run.
                                i.Web_Link_ID = orderNumber
                                ' The invoice number is the integration's prefix followed by the
                                ' import key; for example, prefix "WEB-" and key "ABC1001" give
                                ' "WEB-ABC1001".
                                i.InvoiceNo_TX = m_DataManager.Settings.WebOrderInvoicePrefix(m_WebIntegration) & orderNumber

                                'Set the billing information.
                                If Not String.IsNullOrEmpty(order.billingCompany) AndAlso order.billingCompany.Trim <> String.Empty Then
                                    ' Bill-to name order of choice: a non-blank billing company,
                                    ' then the trimmed billing name, then the dropoff name,
                                    ' otherwise an empty string.
                                    i.Bill_To_Name_TX = order.billingCompany.Trim
                                ElseIf (order.billingName) IsNot Nothing Then
                                    i.Bill_To_Name_TX = order.billingName.Trim
                                ElseIf (order.dropoffName) IsNot Nothing Then
                                    i.Bill_To_Name_TX = order.dropoffName
                                Else
                                    i.Bill_To_Name_TX = ""
                                End If
                                ' The billing address is used only when all five billing fields
                                ' are non-empty. If any one is missing, such as the billing zip,
                                ' the whole bill-to address comes from the dropoff address, so the
                                ' two sources are never mixed.
                                If Not String.IsNullOrEmpty(order.billingAddress) AndAlso Not String.IsNullOrEmpty(order.billingCity) AndAlso Not String.IsNullOrEmpty(order.billingState) AndAlso Not String.IsNullOrEmpty(order.billingZip) AndAlso Not String.IsNullOrEmpty(order.billingCountry) Then
                                    i.Bill_To_Address_TX = order.billingAddress
                                    i.Bill_To_City_TX = order.billingCity
                                    i.Bill_To_State_TX = order.billingState
                                    i.Bill_To_Zip_TX = order.billingZip
                                    i.Bill_To_Country_TX = order.billingCountry
                                Else
                                    'Default to the shipping information.
                                    i.Bill_To_Address_TX = Address
                                    i.Bill_To_City_TX = City
                                    i.Bill_To_State_TX = State
                                    i.Bill_To_Zip_TX = Zip
                                    i.Bill_To_Country_TX = Country
                                End If

                                'Shipping information.
                                i.Ship_To_Name_TX = order.dropoffName
                                i.Ship_To_Address_TX = Address
                                i.Ship_To_City_TX = City
                                i.Ship_To_State_TX = State
                                i.Ship_To_Zip_TX = Zip
                                i.Ship_To_Country_TX = Country
                                i.Ship_Contact_TX = order.dropoffName


                                'Tax
                                If order.tax IsNot Nothing AndAlso CDec(order.tax) <> 0 Then
                                    ' The tax figure comes from the order. A non-zero tax field
                                    ' wins; otherwise the Taxes entries are summed, so 1.25 and
                                    ' 0.75 give 2.00; otherwise 0 is used.
                                    i.Tax_NR = CDec(order.tax)
                                ElseIf order.Taxes IsNot Nothing AndAlso order.Taxes.Count > 0 Then
                                    Dim taxTotal As Decimal = 0
                                    For Each t In order.Taxes
                                        taxTotal += CDec(t.Amount)
                                    Next
                                    i.Tax_NR = taxTotal
                                Else
                                    i.Tax_NR = 0
                                End If
                                ' Set to N here and as Tax_YN on every detail line below, matching
                                ' a tax amount that was taken directly from the order.
                                i.CalcTax_YN = "N"

                                ' A missing or zero grand total leaves invoice_total_nr unassigned
                                ' at this step.
                                If order.grandTotal IsNot Nothing AndAlso order.grandTotal <> 0 Then
                                    i.invoice_total_nr = order.grandTotal
                                End If
                                If order.discount IsNot Nothing Then
                                    i.Invoice_Discount_NR = order.discount
                                End If
                                ' 01/01/0001 is DateTime.MinValue, the value an unset date
                                ' carries, so such dates are not copied.
                                If order.datetime IsNot Nothing AndAlso order.datetime <> CDate("01/01/0001") Then
                                    i.Invoice_DT = order.datetime
                                End If
                                If Not String.IsNullOrEmpty(order.source) Then
                                    ' Order_Notes_TX collects the source and order metadata, while
                                    ' Note_TX below collects delivery details.
                                    i.Order_Notes_TX &= "Order From " & order.source
                                End If
                                If Not String.IsNullOrEmpty(order.confirmationLink) Then
                                    i.Order_Notes_TX &= "Confirmation Link: " & order.confirmationLink & vbNewLine
                                End If
                                If Not order.dropoffEarliestTime Is Nothing Then
                                    ' The time uses a 24-hour clock, so 2:30 PM shows as 14:30,
                                    ' with the date as month-day-year.
                                    i.Order_Notes_TX &= "Earliest Delivery/Pickup Time: " & order.dropoffEarliestTime.Value.ToString("MM-dd-yyyy HH:mm") & vbNewLine
                                End If
                                If Not String.IsNullOrEmpty(order.orderType) Then
                                    i.Order_Notes_TX &= "Order Type: " & order.orderType & vbNewLine
                                End If
                                If Not String.IsNullOrEmpty(order.orderSubType) Then
                                    i.Order_Notes_TX &= "Secondary Order Type: " & order.orderSubType & vbNewLine
                                End If
                                If Not String.IsNullOrEmpty(order.paymentMode) Then
                                    i.Order_Notes_TX &= "Payment Mode: " & order.paymentMode
                                End If

                                'Notes
                                If Not String.IsNullOrEmpty(order.pickupName) Then
                                    i.Note_TX &= order.pickupName & " Order" & vbNewLine
                                End If
                                If Not String.IsNullOrEmpty(order.unitNumber) Then
                                    i.Note_TX &= "Apartment/Unit Number: " & order.unitNumber & vbNewLine
                                End If
                                If Not String.IsNullOrEmpty(order.deliveryInstructions) Then
                                    i.Note_TX &= "Delivery Instructions: " & order.deliveryInstructions & vbNewLine
                                End If
                                If Not String.IsNullOrEmpty(order.dropoffDescription) Then
                                    i.Note_TX &= "Additional Delivery Instructions: " & order.dropoffDescription & vbNewLine
                                End If
                                If Not String.IsNullOrEmpty(order.deliveryMethod) Then
                                    i.Note_TX &= "Delivery Method: " & order.deliveryMethod & vbNewLine
                                End If

                                'Get the user.
                                Dim uc As New UserCollection(m_DataManager)
                                ' The current user's warehouse sets the stock location for every
                                ' line. If no user row matches, every location stays 0 and no
                                ' item, tip or shipping line is added.
                                uc.Query.SetWhere_UserId_Equals(m_DataManager.UserInfo.UserId)
                                uc.LoadDataUsingQuery()

                                ' Shared by the item and tip lookups, and reset before each one.
                                Dim locationID As Integer = 0 'Default to 0.

                                'Items
                                For Each it In order.items

                                    Try
                                        Log("Adding item """ + it.description + """ to order #" + orderNumber)

                                        'Find the item that matches the description.
                                        Dim vic As New V_ItemCollection(m_DataManager)
                                        ' Each order line's description must equal an active
                                        ' item's name, ignoring case, and the first match is used.
                                        vic.Query.SetWhere_Name_TX_EqualsNoCase(it.description)
                                        vic.Query.SetWhere_Activ_YN_Equals("Y")
                                        vic.LoadDataUsingQuery()

                                        If vic.Count > 0 Then

                                            ' Reset for each item so that a location found for an
                                            ' earlier item is never reused.
                                            locationID = 0

                                            If uc.Count > 0 Then
                                                'Get the location ID.
                                                With m_DataManager.DataService
                                                    ' The data service is closed in Finally after each
                                                    ' location call, even when the lookup throws.
                                                    Try
                                                        locationID = .GetLocationFromWarehouse(Convert.ToInt32(uc(0).Warehouse_ID.Value), Convert.ToInt32(vic(0).Item_ID.Value), String.Empty, "Y", m_DataManager.UserAuth)
                                                    Finally
                                                        .Close()
                                                    End Try
                                                End With
                                            End If

                                            If locationID <> 0 Then
                                                'Add that item.
                                                Dim idtl As InvoiceDtl = i.InvoiceDtls.NewInvoiceDtl
                                                idtl.Item_ID = vic(0).Item_ID
                                                idtl.Item_Name_TX = vic(0).Name_TX
                                                Try
                                                    ' A non-numeric quantity keeps only its leading
                                                    ' digits: "2 pcs" gives 2, while "x2" gives nothing
                                                    ' and leaves Qty_NR unset. Any conversion error sets
                                                    ' the quantity to 1.
                                                    If Not IsNumeric(it.quantity) Then
                                                        Dim quantity As String = String.Empty
                                                        For Each c As Char In it.quantity
                                                            If Not IsNumeric(c) Then Exit For
                                                            quantity &= c
                                                        Next
                                                        If quantity <> String.Empty Then idtl.Qty_NR = CDec(quantity)
                                                    Else
                                                        idtl.Qty_NR = CDec(it.quantity)
                                                    End If
                                                Catch ex As Exception
                                                    Log("Error when assigning quantity! Quantity will be set to 1.", ex)
                                                    idtl.Qty_NR = 1
                                                End Try

                                                Try
                                                    ' A missing price becomes 0, and so does a price
                                                    ' that fails to convert.
                                                    If Not it.price Is Nothing Then
                                                        idtl.Amnt_NR = CDec(it.price)
                                                    Else
                                                        idtl.Amnt_NR = 0
                                                    End If
                                                Catch ex As Exception
                                                    Log("Error when assigning price! Price will be set to 0.", ex)
                                                    idtl.Amnt_NR = 0
                                                End Try

                                                idtl.Location_ID = locationID
                                                idtl.Tax_YN = "N"
                                                idtl.Activ_YN = "Y"
                                                ' The order quantity copies whatever value the sold
                                                ' quantity ended up with.
                                                idtl.Order_Qty_NR = idtl.Qty_NR
                                            Else
                                                Log("Location ID was 0. Invoice detail could not be created for item with description """ & it.description & """.")
                                            End If
                                        Else
                                            Log("Couldn't find an item with description """ & it.description & """ for order #" & orderNumber & ".")
                                        End If
                                    Catch ex As Exception
                                        'Log that there was an item with a problem, but don't let it interrupt the order from being imported.
                                        Log("There was a problem saving item with description """ & it.description & """ for order #" & orderNumber & ".", ex)
                                    End Try

                                Next

                                'Tips
                                If Not String.IsNullOrEmpty(order.tip) AndAlso IsNumeric(order.tip) AndAlso m_DataManager.PosSettings.TipItem <> String.Empty AndAlso CDec(order.tip) <> 0 Then
                                    'There is a tip. Add the tip item if it's set and it can be found.
                                    Dim tipUpc As New UPCCollection(m_DataManager)
                                    ' TipItem is matched as an active UPC. A tip is added only
                                    ' when it is a non-empty, numeric, non-zero string and this
                                    ' setting is filled in. The line uses the UPC's item but is
                                    ' named "Delivery Fee", with quantity 1 and the tip as its
                                    ' amount.
                                    tipUpc.Query.SetWhere_UPC_TX_Equals(m_DataManager.PosSettings.TipItem)
                                    tipUpc.Query.SetWhere_Activ_YN_Equals("Y")
                                    tipUpc.LoadDataUsingQuery()
                                    If tipUpc.Count > 0 Then
                                        ' Reset so that the last item's location is not used for
                                        ' the tip.
                                        locationID = 0
                                        If uc.Count > 0 Then
                                            'Get the location ID.
                                            With m_DataManager.DataService
                                                Try
                                                    locationID = .GetLocationFromWarehouse(Convert.ToInt32(uc(0).Warehouse_ID.Value), Convert.ToInt32(tipUpc(0).Item_ID.Value), String.Empty, "Y", m_DataManager.UserAuth)
                                                Finally
                                                    .Close()
                                                End Try
                                            End With
                                        End If
                                        If locationID <> 0 Then
                                            Dim idtl As InvoiceDtl = i.InvoiceDtls.NewInvoiceDtl
                                            idtl.Item_ID = tipUpc(0).Item_ID
                                            idtl.Item_Name_TX = "Delivery Fee"
                                            idtl.Qty_NR = 1
                                            idtl.Amnt_NR = CDec(order.tip)
                                            idtl.Location_ID = locationID
                                            idtl.Tax_YN = "N"
                                            idtl.Activ_YN = "Y"
                                            idtl.Order_Qty_NR = 1
                                        Else
                                            Log("Location ID was 0. Tip item couldn't be added to invoice.")
                                        End If
                                    Else
                                        'Log no tip item that matched the TipItem setting was found.
                                        Log("There is a tip number set in settings, but no tip item was found. Tip will not be added. Tip amount: $" & order.tip)
                                    End If
                                ElseIf Not String.IsNullOrEmpty(order.tip) AndAlso IsNumeric(order.tip) AndAlso CDec(order.tip) <> 0 AndAlso m_DataManager.PosSettings.TipItem = String.Empty Then
                                    'There was a tip on the order, but the TipItem setting isn't set.
                                    Log("There was a tip on the order, but no tip item set in the TipItem setting. Tip will not be added. Tip amount: $" & order.tip)
                                End If
                                'Shipping.
                                Dim ucd As New UPCCollection(m_DataManager)
                                ' The shipping UPC, its item row and the location are shared by
                                ' the delivery-fee, service-fee and ship-amount lines. They are
                                ' loaded only when customerFee or shipAmount is positive and
                                ' ShippingItemNo is set; otherwise they stay empty or 0.
                                Dim ic2 As New ItemCollection(m_DataManager)
                                Dim location As Integer = 0

                                If order.customerFee > 0 OrElse order.shipAmount > 0 Then
                                    If m_DataManager.Settings.ShippingItemNo <> String.Empty Then
                                        ucd.Query.SetWhere_Activ_YN_Equals("Y")
                                        ucd.Query.SetWhere_UPC_TX_Equals(m_DataManager.Settings.ShippingItemNo)
                                        ucd.LoadDataUsingQuery()
                                        ' The item row is loaded only for a non-zero ship amount,
                                        ' because only that line uses the item's own name.
                                        If ucd.Count > 0 AndAlso order.shipAmount IsNot Nothing AndAlso order.shipAmount <> 0 Then
                                            'There is a shipping item.
                                            ic2.Query.SetWhere_Item_ID_Equals(ucd(0).Item_ID.Value)
                                            ic2.LoadDataUsingQuery()
                                        End If

                                        If uc.Count > 0 AndAlso ucd.Count > 0 Then
                                            'Get the location ID.
                                            With m_DataManager.DataService
                                                Try
                                                    location = .GetLocationFromWarehouse(Convert.ToInt32(uc(0).Warehouse_ID.Value), Convert.ToInt32(ucd(0).Item_ID.Value), String.Empty, "Y", m_DataManager.UserAuth)
                                                Finally
                                                    .Close()
                                                End Try
                                            End With
                                        End If

                                        ' Logged once, covering all three shipping-related lines.
                                        If location = 0 Then
                                            Log("Location ID was 0. Shipping details couldn't be added to invoice.")
                                        End If
                                    End If
                                End If

                                ' A positive customer fee becomes a "Delivery Fee" line on the
                                ' shipping item. Without the item or a location, it is only
                                ' logged.
                                If order.customerFee IsNot Nothing AndAlso order.customerFee > 0 AndAlso ucd.Count > 0 AndAlso location <> 0 Then
                                    Dim idtl As InvoiceDtl = i.InvoiceDtls.NewInvoiceDtl
                                    idtl.Item_ID = ucd(0).Item_ID
                                    idtl.Item_Name_TX = "Delivery Fee"
                                    idtl.Qty_NR = 1
                                    idtl.Amnt_NR = order.customerFee
                                    idtl.Location_ID = location
                                    idtl.Tax_YN = "N"
                                    idtl.Activ_YN = "Y"
                                    idtl.Order_Qty_NR = 1
                                ElseIf order.customerFee IsNot Nothing AndAlso order.customerFee > 0 Then
                                    'Print message to log.
                                    Log("Couldn't find shipping item; didn't add delivery fee to order. Fee amount: $" & order.customerFee)
                                End If

                                ' Any non-zero service fee, negative ones included, becomes a
                                ' "Service Fee" line on the shipping item. It depends on the
                                ' lookup above, which runs only when customerFee or shipAmount is
                                ' positive.
                                If order.serviceFee IsNot Nothing AndAlso order.serviceFee <> 0 AndAlso ucd.Count > 0 AndAlso location <> 0 Then
                                    Dim idtl As InvoiceDtl = i.InvoiceDtls.NewInvoiceDtl
                                    idtl.Item_ID = ucd(0).Item_ID
                                    idtl.Item_Name_TX = "Service Fee"
                                    idtl.Qty_NR = 1
                                    idtl.Amnt_NR = order.serviceFee
                                    idtl.Location_ID = location
                                    idtl.Tax_YN = "N"
                                    idtl.Activ_YN = "Y"
                                    idtl.Order_Qty_NR = 1
                                ElseIf order.serviceFee IsNot Nothing AndAlso order.serviceFee <> 0 Then
                                    'Print message to log.
                                    Log("Couldn't find shipping item; didn't add service fee to order. Fee amount: $" & order.serviceFee)
                                End If

                                ' The ship-amount line takes the shipping item's own name. Only
                                ' the case of an empty ShippingItemNo setting has its own log
                                ' message here.
                                If order.shipAmount IsNot Nothing AndAlso order.shipAmount <> 0 AndAlso m_DataManager.Settings.ShippingItemNo <> String.Empty AndAlso ic2.Count > 0 AndAlso location <> 0 Then
                                    Dim idtl As InvoiceDtl = i.InvoiceDtls.NewInvoiceDtl
                                    idtl.Item_ID = ic2(0).Item_ID
                                    idtl.Item_Name_TX = ic2(0).Name_TX
                                    idtl.Qty_NR = 1
                                    idtl.Amnt_NR = order.shipAmount
                                    idtl.Location_ID = location
                                    idtl.Tax_YN = "N"
                                    idtl.Activ_YN = "Y"
                                    idtl.Order_Qty_NR = 1
                                ElseIf order.shipAmount IsNot Nothing AndAlso order.shipAmount <> 0 AndAlso m_DataManager.Settings.ShippingItemNo = String.Empty Then
                                    Log("ShippingItemNo setting was empty. Shipping item won't be added to order #" & orderNumber & ".")
                                End If

                                'Update the totals.
                                i.UpdateTotals()

                                'Save the invoice.
                                ic.Update()

                                ' ic was empty before NewInvoice, so ic(0) is the invoice just
                                ' saved. Invoice_ID > 0 shows that it received an ID.
                                If m_DataManager.Settings.AutoCloseWebOrders Then
                                    'Automatically "pay" for the order by creating a new payment and status log.
                                    If ic(0).Invoice_ID > 0 Then
                                        ' The payment covers the whole grand total under code CC.
                                        ' The card text comes from the invoice's customer card
                                        ' when that card is active; for a card created from a
                                        ' phone number, that text is the phone.
                                        Dim pymt As New dtoPymt
                                        pymt.Store_ID = ic(0).Store_ID
                                        pymt.Cust_ID = ic(0).Cust_ID
                                        pymt.Amnt_NR = ic(0).GrandInvoiceTotal
                                        pymt.Ref_Sale_Pay_CD = "CC"
                                        Dim CardNumber As String = String.Empty
                                        If ic(0).Cust_Card_ID.HasValue AndAlso ic(0).Cust_Card_ID <> 0 Then
                                            Dim ccc As New CustomerCardCollection(m_DataManager)
                                            ccc.Query.SetWhere_Cust_Card_ID_Equals(ic(0).Cust_Card_ID.Value)
                                            ccc.Query.SetWhere_Activ_YN_Equals("Y")
                                            ccc.LoadDataUsingQuery()
                                            If ccc.Count > 0 Then CardNumber = ccc(0).Card_TX
                                        End If
                                        ' The data service is closed in Finally whether or not
                                        ' CompleteInvoice succeeds.
                                        With m_DataManager.DataService
                                            Try
                                                .CompleteInvoice(ic(0).Invoice_ID, CardNumber, ic(0).FullName, "N", 0, ic(0).GrandInvoiceTotal, ic(0).Tax_NR, ic(0).Invoice_DT, pymt, m_DataManager.UserAuth)
                                            Finally
                                                .Close()
                                            End Try
                                        End With
                                    End If
                                End If

                            Else
                                ' Only the customer step sets CustomerID, so a 0 here comes from
                                ' the failure logged in its Catch.
                                Log("Customer ID was 0; something must have failed when creating a new customer. Import will not continue.")
                            End If
                        Else
                            Log("Order #" & orderNumber & " already exists and will not be imported.")
                        End If

                    End If
                Catch ex As Exception
                    ' A failure here is logged and the loop moves on to the next order. The sync
                    ' time is still advanced after the loop.
                    Log("Error on order #" & orderNumber & ".", ex)
                End Try
            Next

            ' Receives the start time taken before the fetch. It is saved only when the fetch and
            ' the loop finish without an uncaught exception.
            sc(0).LastUpdate_DT = LastUpdate
            sc.Update()

        Catch ex As Exception
            ' Catches fetch failures and any error raised while writing the sync row, so the Async
            ' Sub never throws to its caller.
            Log("Problem getting orders.", ex)
        End Try
    End Sub


#End Region
End Class
