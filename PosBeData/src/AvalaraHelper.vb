' Builds a tax-calculation request for one invoice, sends it to the tax provider's REST API, and
' writes the returned tax back onto the invoice and its detail rows. The main constructor loads
' the invoice, the customer card, the store's warehouse address and the detail lines into private
' fields. It then checks the addresses and assembles the JSON body in m_String. Callers then run
' UploadAvalara, which fills m_Response, and then UpdateInvoice, which parses that response. Any
' failed lookup shows a message box and leaves m_String unset, so the later upload does nothing.
Imports System.Linq
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Text

Public Class AvalaraHelper

    Private m_PurchaseOrderNumber As String
    Private m_CustomerID As Object
    Private m_ShipToAddress As String
    Private m_ShipToCity As String
    Private m_ShipToStateTX As String
    Private m_ShipToZipTX As String
    Private m_ShipToCountry As String
    Private m_ShipFromAddress As String
    Private m_ShipFromCity As String
    Private m_ShipFromStateTX As String
    Private m_ShipFromZipTX As String
    Private m_ShipFromCountry As String
    Private m_SalesOrder As Boolean
    Private m_TaxProviderCompanyCode As Object
    Private m_TaxProviderLocationCode As String
    Private m_InvoiceDate As String

    Private m_Datamanager As DataManager
    ''' <summary>
    ''' Holds the JSON request body. It stays Nothing until CreateUploadString runs, and
    ''' UploadAvalara skips the upload while it is Nothing.
    ''' </summary>
    Private m_String As String
    ''' <summary>
    ''' Holds the raw provider reply written by UploadAvalara. UpdateInvoice parses it, so the two
    ''' must be called in that order.
    ''' </summary>
    Private m_Response As String
    Private m_DocumentCode As Object

    Sub New(ByVal invoicenumber As String, ByVal salesOrderYN As Boolean, location As String, commitYN As Boolean, ByVal dl As DataManager)
        m_Datamanager = dl
        m_SalesOrder = salesOrderYN
        'Create objects for all the items that can be created with invoice
        Dim invoiceCollection As New InvoiceCollection(dl)
        invoiceCollection.Query.SetWhere_Invoice_ID_Equals(invoicenumber)
        invoiceCollection.LoadDataUsingQuery()

        Dim parsedDateTime As DateTime
        ' If the stored invoice date cannot be parsed, today's date is sent instead, in the same
        ' yyyy-MM-dd form.
        If DateTime.TryParse(invoiceCollection(0).Invoice_DT.ToString, parsedDateTime) Then
            m_InvoiceDate = parsedDateTime.ToString("yyyy-MM-dd")
        Else
            m_InvoiceDate = Now.ToString("yyyy-MM-dd")
        End If

        'Get customer id from card
        Dim ccc As New CustomerCardCollection(m_Datamanager)
        ccc.Query.SetWhere_Activ_YN_Equals("Y")
        ccc.Query.SetWhere_Cust_ID_Equals(invoiceCollection(0).Cust_ID.Value)
        ccc.LoadDataUsingQuery()
        ' The customer code comes from the first active card for the invoice's customer. If there
        ' is none, the constructor returns before any request body is built.
        If ccc.Count > 0 AndAlso ccc(0).Card_TX IsNot Nothing Then
            m_CustomerID = ccc(0).Card_TX
        Else
            MessageBox.Show("Customer card must be set for " & invoiceCollection(0).Bill_To_Name_TX, "Missing Tax Provider Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        m_PurchaseOrderNumber = invoiceCollection(0).InvoiceNo_TX
        m_ShipToAddress = invoiceCollection(0).Ship_To_Address_TX
        m_ShipToCity = invoiceCollection(0).Ship_To_City_TX
        m_ShipToStateTX = invoiceCollection(0).Ship_To_State_TX
        m_ShipToZipTX = invoiceCollection(0).Ship_To_Zip_TX
        m_ShipToCountry = invoiceCollection(0).Ship_To_Country_TX
        ' The invoice number serves both as the purchase order number and as the document code.
        ' UpdateInvoice later uses the same value to find the invoice again.
        m_DocumentCode = invoiceCollection(0).InvoiceNo_TX

        ' Fills the ship-from fields from the store's default warehouse. ValidateAddresses then
        ' rejects the invoice if that lookup stopped early and left fields empty.
        GetShipFromLocation(location)
        If ValidateAddresses() Then

            'Create objects for items with an id from other tables
            Dim dtlCollection As New InvoiceDtlCollection(dl)
            dtlCollection.Query.SetWhere_Invoice_ID_Equals(invoicenumber)
            dtlCollection.Query.SetWhere_Activ_YN_Equals("Y")
            dtlCollection.LoadDataUsingQuery()

            'Build item json segments
            Dim itemSegment As String = "{""lines"":["
            For i As Integer = 0 To dtlCollection.Count - 1
                ' The quantity is rounded to a whole number by Convert.ToInt32, which rounds
                ' halves to even, so 2.5 becomes 2. It is then made positive, so a quantity of -3
                ' is sent as 3.
                Dim qty = Math.Abs(Convert.ToInt32(dtlCollection(i).Qty_NR.Value))
                Dim price = dtlCollection(i).ExtPrice
                Dim taxCode = GetTaxCode(Convert.ToInt32(dtlCollection(i).Item_ID.Value))
                ' GetTaxCode has already shown its own warning when it returns Nothing. Returning
                ' here abandons the whole request rather than sending a partial line list.
                If taxCode = Nothing Then
                    Return
                End If
                Dim description As String
                ' Double quotes are stripped from item names. A blank name becomes a single space
                ' so the description is never empty.
                If dtlCollection(i).Item_Name_TX <> Nothing Then
                    description = dtlCollection(i).Item_Name_TX.Replace("""", "")
                Else
                    description = " "
                End If
                ' InvariantCulture keeps a period as the decimal separator in the amount whatever
                ' the machine's locale. Line numbers start at 1 (index 0 is sent as "1"), which
                ' UpdateInvoice relies on when it matches results back to detail rows.
                itemSegment &= String.Format(System.Globalization.CultureInfo.InvariantCulture, "{{""number"":""{0}"",""quantity"":{1},""amount"":{2},", i + 1, qty, price)
                itemSegment &= String.Format("""taxCode"":""{0}"",""itemCode"":""{1}"",""description"":""{2}""}}", JsonText(taxCode), JsonText(dtlCollection(i).ItemNum), JsonText(description))
                ' A comma is added after every line object except the last, so that the array
                ' stays valid JSON.
                If i <> dtlCollection.Count - 1 Then
                    itemSegment &= ","
                End If
            Next
            ' The segment closes the lines array but not the outer object. CreateUploadString
            ' appends the remaining properties and the closing brace.
            itemSegment &= "]"

            ' If the company code setting is missing, a message is shown but processing continues
            ' to build the body.
            If GetCompanyCode() IsNot Nothing Then
                m_TaxProviderCompanyCode = GetCompanyCode()
            Else
                MessageBox.Show("Tax provider company code is missing. Check settings.", "Invalid Setting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            CreateUploadString(itemSegment, commitYN)
        End If
    End Sub
    ''' <summary>
    ''' Lightweight constructor for callers that only need the settings lookups, the web client or
    ''' ChangeInvoiceStatus, without loading an invoice.
    ''' </summary>
    Sub New(ByVal dl As DataManager)
        m_Datamanager = dl

    End Sub

    ''' <summary>
    ''' Reads the active TaxProviderCompanyCode setting. Returns Nothing when no active row exists.
    ''' </summary>
    Public Function GetCompanyCode()
        Dim OpsCollection As V_Pos_Settings_ManagerCollection
        OpsCollection = New V_Pos_Settings_ManagerCollection(m_Datamanager)
        OpsCollection.Query.SetWhere_Name_TX_Equals("TaxProviderCompanyCode")
        OpsCollection.Query.SetWhere_Activ_YN_Equals("Y")
        OpsCollection.LoadDataUsingQuery()

        If OpsCollection.Count = 0 Then Return Nothing
        Return OpsCollection(0).Value_Tx

    End Function

    ''' <summary>
    ''' Resolves an item's tax category to the provider's tax code through the reference table. It
    ''' warns and returns Nothing when the item is not found or has no category.
    ''' </summary>
    Private Function GetTaxCode(id As Integer)
        Dim itemCollection = New ItemCollection(m_Datamanager)
        itemCollection.Query.SetWhere_Item_ID_Equals(id)
        itemCollection.LoadDataUsingQuery()
        If itemCollection.Count > 0 Then
            If itemCollection(0).Tax_Category_Code_ID.HasValue Then
                Dim refTaxCodeCol = New RefTaxCodeCollection(m_Datamanager)
                refTaxCodeCol.Query.SetWhere_Tax_Code_ID_Equals(itemCollection(0).Tax_Category_Code_ID.Value)
                refTaxCodeCol.LoadDataUsingQuery()
                Return refTaxCodeCol(0).Ref_Tax_CD
            Else
                MessageBox.Show("Missing Tax Category Code Item: """ & itemCollection(0).Name_TX & """" + vbCrLf + vbCrLf + "Please Add Tax Category Code To This Item To Continue Processing Tax.", "No Tax Code Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            MessageBox.Show("Item: " & id & " Not Found So No Tax Code Was Also Found. Please Ensure The Item and Tax Code are Set To Continue.", "No Item Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' JsonConvert.ToString produces a quoted, escaped JSON string literal. Removing the first and
    ''' last characters leaves just the escaped content, ready to be placed inside quotes already in
    ''' the template. For example, a"b becomes a\"b.
    ''' </summary>
    Private Shared Function JsonText(value As Object) As String
        Dim quoted As String = JsonConvert.ToString(Convert.ToString(value))
        Return quoted.Substring(1, quoted.Length - 2)
    End Function

    ''' <summary>
    ''' Continues the object opened by the item segment. The document type is chosen from the
    ''' sales-order flag, and the shipping addresses are nested under one addresses object.
    ''' </summary>
    Private Sub CreateUploadString(items As String, commit As Boolean)
        Dim tempString As New StringBuilder()
        tempString.Append(items)
        tempString.Append(",""type"":")
        If m_SalesOrder Then
            tempString.Append("""SalesOrder"",")
        Else
            tempString.Append("""SalesInvoice"",")
        End If
        tempString.Append(String.Format("""companyCode"":""{0}"",", JsonText(m_TaxProviderCompanyCode)))

        If m_TaxProviderLocationCode IsNot Nothing OrElse m_TaxProviderLocationCode <> "" Then
            tempString.Append(String.Format("""reportingLocationCode"":""{0}"",", JsonText(m_TaxProviderLocationCode)))
        End If

        If m_DocumentCode IsNot Nothing OrElse m_DocumentCode <> "" Then
            tempString.Append(String.Format("""code"":""{0}"",", JsonText(m_DocumentCode)))
        End If

        tempString.Append(String.Format("""date"":""{0}"",", JsonText(m_InvoiceDate)))
        tempString.Append(String.Format("""customerCode"":""{0}"",", JsonText(m_CustomerID)))
        tempString.Append(String.Format("""purchaseOrderNo"":""{0}"",", JsonText(m_PurchaseOrderNumber)))
        ' Each String.Format template doubles its literal braces, so {{ and }} print as single
        ' braces while {0} is the placeholder.
        tempString.Append(String.Format("""addresses"":{{""shipFrom"":{{""line1"":""{0}"",", JsonText(m_ShipFromAddress)))
        tempString.Append(String.Format("""city"":""{0}"",", JsonText(m_ShipFromCity)))
        tempString.Append(String.Format("""region"":""{0}"",", JsonText(m_ShipFromStateTX)))
        tempString.Append(String.Format("""country"":""{0}"",", JsonText(m_ShipFromCountry)))
        tempString.Append(String.Format("""postalCode"":""{0}""}},", JsonText(m_ShipFromZipTX)))
        tempString.Append(String.Format("""shipTo"":{{""line1"":""{0}"",", JsonText(m_ShipToAddress)))
        tempString.Append(String.Format("""city"":""{0}"",", JsonText(m_ShipToCity)))
        tempString.Append(String.Format("""region"":""{0}"",", JsonText(m_ShipToStateTX)))
        tempString.Append(String.Format("""country"":""{0}"",", JsonText(m_ShipToCountry)))
        tempString.Append(String.Format("""postalCode"":""{0}""}}}},", JsonText(m_ShipToZipTX)))
        tempString.Append("""commit"":")
        ' The commit flag is written as the quoted text "True" or "False", not as a JSON boolean.
        If commit Then
            tempString.Append("""True"",")
        Else
            tempString.Append("""False"",")
        End If

        tempString.Append("""currencyCode"":""USD""}")

        m_String = tempString.ToString()
    End Sub

    ''' <summary>
    ''' Builds a client for each call, with Basic authentication made from the base64 of the ASCII
    ''' text user:password and a JSON content type.
    ''' </summary>
    Public Function GetNewWebClient() As Net.WebClient
        Dim fullhostname As String = m_Datamanager.PosSettings.TaxProviderURL
        Dim hostname As String
        Dim ind As Integer = -1
        If fullhostname IsNot Nothing Then ind = fullhostname.IndexOf(".com")
        If ind <> -1 Then hostname = fullhostname.Substring(8, (ind - 8 + ".com".Length))

        Dim client As New Net.WebClient()
        Dim username = m_Datamanager.PosSettings.TaxProviderUser
        Dim password = m_Datamanager.PosSettings.TaxProviderPassword
        client.Headers.Add("Authorization", "Basic " + Convert.ToBase64String(Encoding.ASCII.GetBytes(username + ":" + password)))
        client.Headers.Add("Content-Type", "application/json")
        client.Headers.Add("X-Avalara-Client", "1")
        client.Headers.Add("Host", hostname)
        ' Setting Proxy to Nothing makes the client connect directly instead of using the system
        ' proxy.
        client.Proxy = Nothing

        Return client
    End Function

    Public Function GetResponse()
        Return m_Response
    End Function

    Function GetFromState()
        Return m_ShipFromStateTX.ToUpper()
    End Function

    Function GetM_String()
        Return m_String
    End Function

    Public Function ValidateResponse(response As String) As Boolean

        ' Count here is the LINQ character count. A response is accepted when it is non-empty and
        ' contains "id" in any letter case.
        If Nothing <> response AndAlso response.Count > 0 AndAlso response.ToLower().Contains("id") Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub GetShipFromLocation(ByVal location As String)

        'Get location's default warehouse id from store id
        Dim refCol As New RefStoreCollection(m_Datamanager)
        refCol.Query.SetWhere_Store_ID_Equals(location)
        refCol.LoadDataUsingQuery()
        ' Each lookup step returns early when its link is missing. The ship-from fields then stay
        ' Nothing, and ValidateAddresses reports the missing warehouse address.
        If Not refCol(0).Default_Warehouse_ID.HasValue Then Return
        Dim whid As String = refCol(0).Default_Warehouse_ID.Value

        'Get warehouse address id from warehouse id
        Dim warehouseCol As New WarehouseCollection(m_Datamanager)
        warehouseCol.Query.SetWhere_Warehouse_ID_Equals(whid)
        warehouseCol.LoadDataUsingQuery()
        If Not warehouseCol(0).Warehouse_Address_ID.HasValue Then Return
        Dim addressid As String = warehouseCol(0).Warehouse_Address_ID.Value


        'Get warehouse address from address id
        Dim addressCol As New CustomerAddressCollection(m_Datamanager)
        addressCol.Query.SetWhere_Address_ID_Equals(addressid)
        addressCol.LoadDataUsingQuery()
        m_ShipFromAddress = addressCol(0).Address_TX
        m_ShipFromCity = addressCol(0).City_TX
        m_ShipFromStateTX = addressCol(0).State_TX
        m_ShipFromZipTX = addressCol(0).Zip_TX
        m_ShipFromCountry = addressCol(0).Country_TX

        'Get location's tax provider location id from store id, if it exists
        If refCol(0).Tax_Provider_Location_ID IsNot Nothing And refCol(0).Tax_Provider_Location_ID <> String.Empty Then
            m_TaxProviderLocationCode = refCol(0).Tax_Provider_Location_ID
        End If

    End Sub

    Public Function ValidateAddresses()

        'Fix country of province with address if necessary as avalara hates USA
        If m_ShipFromCountry = "USA" Or m_ShipFromCountry = "" Then m_ShipFromCountry = "US"
        If m_ShipToCountry = "USA" Or m_ShipToCountry = "" Then m_ShipToCountry = "US"

        'Check that ship from address that is grabbed from db isn't missing any required fields
        If m_ShipFromAddress = Nothing _
        OrElse m_ShipFromCity = Nothing _
        OrElse m_ShipFromStateTX = Nothing _
        OrElse m_ShipFromZipTX = Nothing _
        OrElse m_ShipFromCountry = Nothing Then

            MessageBox.Show("Unable to locate warehouse address. Please verify default warehouse settings for this store and ensure all address fields are filled correctly.",
                    "Ship From Address Error",
                     MessageBoxButtons.OK,
                     MessageBoxIcon.Error)
            Return False

            'Check that ship to address that is grabbed from invoice isn't missing any required fields
        ElseIf m_ShipToAddress = Nothing _
        OrElse m_ShipToCity = Nothing _
        OrElse m_ShipToStateTX = Nothing _
        OrElse m_ShipToZipTX = Nothing _
        OrElse m_ShipToCountry = Nothing Then

            MessageBox.Show("Missing ship to address information. Please verify that all fields are provided.",
                    "Address Error",
                     MessageBoxButtons.OK,
                     MessageBoxIcon.Error)
            Return False

        End If

        Return True

    End Function

    Public Sub UploadAvalara()
        If m_String <> Nothing Then

            If (m_Datamanager.PosSettings.TaxProviderURL IsNot Nothing) Then
                ' The request goes to the transactions/create endpoint under the configured base
                ' URL. A failed request raises a WebException from UploadData, which this method
                ' does not catch.
                Dim url As String = m_Datamanager.PosSettings.TaxProviderURL & "transactions/create"
                ' The body is encoded as UTF-8, and the response is decoded the same way.
                Dim byteArray As Byte() = Encoding.UTF8.GetBytes(m_String)
                Dim client As Net.WebClient = GetNewWebClient()
                Dim response As Byte() = client.UploadData(url, "POST", byteArray)
                m_Response = Encoding.UTF8.GetString(response)

            Else
                MessageBox.Show("Missing Tax Provider URL Setting", "Upload Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Public Sub UpdateInvoice()
        Dim invoiceCol As New InvoiceCollection(m_Datamanager)
        invoiceCol.Query.SetWhere_InvoiceNo_TX_Equals(m_PurchaseOrderNumber)
        invoiceCol.LoadDataUsingQuery()

        ' Expects a JSON object with totalTax, code and a lines array. Each line carries
        ' lineNumber, tax, isItemTaxable and exemptCertId.
        Dim jsonResponse = JObject.Parse(m_Response)

        'Update header level level variables
        invoiceCol(0).Tax_NR = CDec(jsonResponse("totalTax").ToString)
        ' The provider's transaction code is stored on the invoice. ChangeInvoiceStatus later uses
        ' it to uncommit the transaction.
        If invoiceCol(0).Tax_Provider_ID_TX <> jsonResponse("code").ToString Then invoiceCol(0).Tax_Provider_ID_TX = jsonResponse("code").ToString
        ' The exemption certificate is read from the first response line only and applied at
        ' header level. It is written only when it is non-zero and differs from the stored value.
        Dim firstLine = CType(jsonResponse("lines")(0), JObject)
        If CDec(firstLine("exemptCertId")) <> 0 OrElse CDec(firstLine("exemptCertId")) <> 0 Then
            If invoiceCol(0).TaxProviderExemptID Is Nothing Then
                invoiceCol(0).TaxProviderExemptID = CDec(firstLine("exemptCertId"))
            ElseIf invoiceCol(0).TaxProviderExemptID <> CDec(firstLine("exemptCertId")) Then
                invoiceCol(0).TaxProviderExemptID = CDec(firstLine("exemptCertId"))
            End If
        End If

        'Update dtl level variables
        Dim count = 1
        ' Both maps are keyed by the provider's line number as text. Dictionary.Add throws if the
        ' response repeats a line number.
        Dim taxlines As New Dictionary(Of String, Double)
        Dim isitemtaxable As New Dictionary(Of String, Boolean)
        For Each line As JObject In jsonResponse("lines")
            Dim linenumber As String = line("lineNumber").ToString
            Dim tax As Double = line("tax").ToObject(Of Double)()
            taxlines.Add(linenumber, tax)
        Next
        For Each line As JObject In jsonResponse("lines")
            Dim linenumber As String = line("lineNumber").ToString
            Dim isTaxable As Boolean = line("isItemTaxable").ToObject(Of Boolean)()
            isitemtaxable.Add(linenumber, isTaxable)
        Next

        'Update invoice 
        Dim invoiceDtlsCol = New InvoiceDtlCollection(m_Datamanager)
        invoiceDtlsCol.Query.SetWhere_Activ_YN_Equals("Y")
        invoiceDtlsCol.Query.SetWhere_InvoiceNo_TX_Equals(m_PurchaseOrderNumber)
        invoiceDtlsCol.LoadDataUsingQuery()
        ' Detail rows are matched to response lines by their position in this collection, counting
        ' from 1 to mirror the numbers sent in the request. The counter advances only when the
        ' current position has a taxable flag in the response.
        For Each item As InvoiceDtl In invoiceDtlsCol
            Dim lineCount = count
            Dim key As String = lineCount
            If taxlines.ContainsKey(key) Then
                Dim taxvalue As Double = taxlines(key)
                item.Tax_Provider_Amnt_NR = taxvalue
            End If
            If isitemtaxable.ContainsKey(key) Then
                If isitemtaxable(key) = True Then
                    item.Tax_YN = "Y"
                Else
                    item.Tax_YN = "N"
                End If
                count += 1
            End If
        Next

        ' The invoice total is recomputed from the header amount property after the new tax is
        ' set, and both collections are then saved.
        invoiceCol(0).invoice_total_nr = invoiceCol(0).GrandHeaderOnlyInvoiceAmnt_NR

        invoiceCol.Update()
        invoiceDtlsCol.Update()
    End Sub

    Public Sub ChangeInvoiceStatus(invoiceID As String)
        Dim invoiceCol As New InvoiceCollection(m_Datamanager)

        invoiceCol.Query.SetWhere_Invoice_ID_Equals(invoiceID)
        invoiceCol.LoadDataUsingQuery()

        ' Only an invoice with a stored provider transaction code is uncommitted. A WebException
        ' from the provider is logged and ignored, so a missing remote transaction does not stop
        ' the caller.
        If invoiceCol(0).Tax_Provider_ID_TX <> Nothing Then
            Dim client As Net.WebClient = GetNewWebClient()
            Try
                client.UploadString(m_Datamanager.PosSettings.TaxProviderURL & String.Format("companies/{0}/transactions/{1}/uncommit", GetCompanyCode(), invoiceCol(0).Tax_Provider_ID_TX), "POST", "Uncommit")
            Catch ex As Net.WebException
                Logging.WriteMessage("Nothing to uncommit from tax provider.", m_Datamanager)
            End Try
        End If

    End Sub

End Class
