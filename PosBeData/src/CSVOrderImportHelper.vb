' Imports web orders from two CSV exports, a header file and a product detail file, into
' customers, customer cards and invoices through the DataManager collections. ImportOrders reads
' both files whole with FileHelpers into CSVOrderHeader and CSVOrderDetail arrays. For each header
' it finds or creates an active customer and skips order numbers that already have a non-canceled
' invoice. Otherwise it builds an invoice whose lines are matched by SKU against UPC records, plus
' an optional shipping line. MoneyConvertor and QtyConvertor strip unit text so decimal columns
' parse, and problems are reported through message boxes, so the import must run where UI can be
' shown.
Imports System.Windows.Forms
Imports FileHelpers

Public Class CSVOrderImportHelper

    ''' <summary>
    ''' Each order is saved separately by NewInvoices.Update, and nothing inside the loop catches
    ''' exceptions from lookups or saves. An exception there stops the import, and orders saved
    ''' before it stay saved. The whole detail array is scanned once per order, so work grows with
    ''' orders times detail rows.
    ''' </summary>
    Public Sub ImportOrders(ByVal m_DataManager As DataManager, ByVal OrdersfilePath As String, ByVal OrderProductsFilePath As String)
        ' The ConditionalRecord on CSVOrderHeader keeps only lines beginning with a quote followed
        ' by O. Column headings and any detail rows in this file are skipped instead of failing
        ' the parse.
        Dim engine As New FileHelperEngine(GetType(CSVOrderHeader))
        Dim orders As CSVOrderHeader() = Nothing
        Try
            orders = engine.ReadFile(OrdersfilePath)
        Catch ex As Exception
            ' Any read or conversion error, such as an empty or non-numeric money column, ends the
            ' import here before any record is written.
            MessageBox.Show($"Error Reading Order File. {ex.Message}")
            Exit Sub
        End Try

        Dim engine2 As New FileHelperEngine(GetType(CSVOrderDetail))
        Dim orderProducts As CSVOrderDetail() = Nothing
        Try
            orderProducts = engine2.ReadFile(OrderProductsFilePath)
        Catch ex As Exception
            ' Both files must parse completely before any customer or invoice is touched, so a bad
            ' detail file also leaves the database unchanged.
            MessageBox.Show($"Error Reading Order Detail File. {ex.Message}")
            Exit Sub
        End Try
        ' One collection is reused for all orders; its query is cleared and reloaded at the
        ' duplicate check for each order.
        Dim NewInvoices As New InvoiceCollection(m_DataManager)
        For Each order In orders
            ' The first lookup is a strict match on zip, address, first and last name, among
            ' active customers only. The address is composed the same way it is stored below:
            ' street1 alone, or street1, CRLF, street2. A customer created by an earlier import of
            ' the same person therefore matches.
            Dim CustColl As New V_CustomerCollection(m_DataManager)
            CustColl.Query.SetWhere_Zip_TX_Equals(order.BillingPostalcode)
            If order.BillingStreetaddress2.Trim = String.Empty Then
                CustColl.Query.SetWhere_Address_TX_Equals(order.BillingStreetaddress1)
            Else
                CustColl.Query.SetWhere_Address_TX_Equals(order.BillingStreetaddress1 & vbCrLf & order.BillingStreetaddress2)
            End If
            CustColl.Query.SetWhere_First_Name_TX_Equals(order.BillingFirstname)
            CustColl.Query.SetWhere_Last_Name_TX_Equals(order.BillingLastname)
            CustColl.Query.SetWhere_Activ_YN_Equals("Y")
            CustColl.LoadDataUsingQuery()

            If CustColl.Count = 0 Then
                ' Email is tried only when the strict match finds nobody and the order has an
                ' email. If several customers match, element 0 is used.
                If order.CustomerEmail <> String.Empty Then
                    CustColl.Query.Clear()
                    CustColl.Query.SetWhere_Email_TX_Equals(order.CustomerEmail)
                    CustColl.Query.SetWhere_Activ_YN_Equals("Y")
                    CustColl.LoadDataUsingQuery()
                End If
            End If

            Dim new_Cust_ID As Integer = 0
            Dim new_Cust_Card_ID As Integer = 0

            If CustColl.Count = 0 Then
                ' New customer path: the customer and one card are built together. The card text
                ' is the billing phone number and the card name is the billing full name.
                Dim newCust = CustColl.NewV_Customer
                newCust.Company_Name_TX = order.BillingCompany
                newCust.First_Name_TX = order.BillingFirstname
                newCust.Last_Name_TX = order.BillingLastname
                newCust.Address_TX = order.BillingStreetaddress1
                If order.BillingStreetaddress2.Trim <> String.Empty Then
                    newCust.Address_TX &= vbCrLf & order.BillingStreetaddress2
                End If
                newCust.City_TX = order.BillingCity
                newCust.State_TX = order.BillingStateProvincecode
                newCust.Zip_TX = order.BillingPostalcode
                newCust.Country_TX = order.BillingISOcountrycode2
                newCust.Activ_YN = "Y"
                newCust.Email_TX = order.CustomerEmail
                newCust.Home_Phone = order.BillingPhonenumber
                Dim newCusCard = newCust.Cards.NewCustomerCard
                newCusCard.Activ_YN = "Y"
                newCusCard.Card_Name_TX = order.BillingFullname
                newCusCard.Card_TX = order.BillingPhonenumber
                ' A single Update saves the customer and its new card. The ID values are read
                ' after it, once the save has filled them in.
                CustColl.Update()
                new_Cust_ID = CustColl(0).Cust_ID.Value
                new_Cust_Card_ID = CustColl(0).Cards(0).Cust_Card_ID.Value
            Else
                ' A matched customer is overwritten with this order's email, phone, address, city,
                ' state and zip, even when it was found by email alone. Company name and country
                ' are left as they were.
                CustColl(0).Email_TX = order.CustomerEmail
                CustColl(0).Home_Phone = order.BillingPhonenumber
                If order.BillingStreetaddress2.Trim = String.Empty Then
                    CustColl(0).Address_TX = order.BillingStreetaddress1
                Else
                    CustColl(0).Address_TX = order.BillingStreetaddress1 & vbCrLf & order.BillingStreetaddress2
                End If
                CustColl(0).City_TX = order.BillingCity
                CustColl(0).State_TX = order.BillingStateProvincecode
                CustColl(0).Zip_TX = order.BillingPostalcode
                ' The customer is saved before the card check, so Cust_ID is available either way.
                CustColl.Update()
                new_Cust_ID = CustColl(0).Cust_ID.Value
                ' The first existing card is reused; a card is only created, and saved with a
                ' second Update, when the customer has none.
                If CustColl(0).Cards.Count > 0 Then
                    new_Cust_Card_ID = CustColl(0).Cards(0).Cust_Card_ID.Value
                Else
                    Dim newCusCard = CustColl(0).Cards.NewCustomerCard
                    newCusCard.Activ_YN = "Y"
                    newCusCard.Card_Name_TX = order.BillingFullname
                    newCusCard.Card_TX = order.BillingPhonenumber
                    CustColl.Update()
                    new_Cust_Card_ID = CustColl(0).Cards(0).Cust_Card_ID.Value
                End If
            End If

            NewInvoices.Query.Clear()
            NewInvoices.Query.SetWhere_InvoiceNo_TX_Equals(order.OrderID)
            ' Invoices with status CANCELED are ignored by the duplicate check. For example, if
            ' order 1001 exists only as a canceled invoice, the count is 0 and 1001 is imported
            ' again.
            NewInvoices.Query.DataQuery.AddCriteria("Ref_Invoice_Sts_CD", "CANCELED", GalriVik.DataqueryOps.NotEqual)
            NewInvoices.LoadDataUsingQuery()
            ' Customer changes above are already saved at this point, so a duplicate order still
            ' updates the customer record.
            If NewInvoices.Count = 0 Then
                Dim newInv = NewInvoices.NewInvoice
                newInv.Cust_ID = new_Cust_ID
                newInv.Cust_Card_ID = new_Cust_Card_ID
                newInv.InvoiceNo_TX = order.OrderID
                newInv.Order_Notes_TX = order.OrderNotes
                newInv.Bill_To_Name_TX = order.BillingFullname
                newInv.Bill_To_Address_TX = order.BillingStreetaddress1
                If order.BillingStreetaddress2.Trim <> String.Empty Then
                    newInv.Bill_To_Address_TX &= vbCrLf & order.BillingStreetaddress2
                End If
                newInv.Bill_To_City_TX = order.BillingCity
                newInv.Bill_To_State_TX = order.BillingStateProvincecode
                newInv.Bill_To_Zip_TX = order.BillingPostalcode
                newInv.Bill_To_Country_TX = order.BillingISOcountrycode2
                newInv.Ship_To_Name_TX = order.DeliveryFullname
                ' The delivery company is appended to the ship-to name after a space, e.g. "Ann
                ' Lee" and "Acme" give "Ann Lee Acme".
                If order.DeliveryCompany.Trim <> String.Empty Then
                    newInv.Ship_To_Name_TX &= " " & order.DeliveryCompany
                End If
                newInv.Ship_To_Address_TX = order.DeliveryStreetaddress1
                If order.DeliveryStreetaddress2.Trim <> String.Empty Then
                    newInv.Ship_To_Address_TX &= vbCrLf & order.DeliveryStreetaddress2
                End If
                newInv.Ship_To_City_TX = order.DeliveryCity
                newInv.Ship_To_State_TX = order.DeliveryStateProvincecode
                newInv.Ship_To_Zip_TX = order.DeliveryPostalcode
                newInv.Ship_To_Country_TX = order.DeliveryISOcountrycode2
                newInv.Ship_Contact_TX = order.DeliveryFullname
                ' Appends to whatever Note_TX the new invoice starts with, rather than assigning
                ' it.
                newInv.Note_TX &= order.OrderComments

                Dim types As New RefShipTypeCollection(m_DataManager)
                ' The ship type is matched by Contains on its name, and the first active match
                ' wins. An unmatched title is kept in the order notes instead, so it is not lost.
                types.Query.SetWhere_Name_TX_Contains(order.Shippingtitle)
                types.Query.SetWhere_Activ_YN_Equals("Y")
                types.LoadDataUsingQuery()
                If types.Count > 0 Then
                    newInv.Ref_Ship_CD = types(0).Ref_Ship_CD
                Else
                    newInv.Order_Notes_TX &= vbCrLf & "Ship Type: " & order.Shippingtitle
                End If
                If order.OrderEmailAddress <> order.CustomerEmail Then
                    newInv.Order_Notes_TX &= vbCrLf & "Order Email: " & order.OrderEmailAddress
                End If
                ' The tax amount comes straight from the file. An empty tax column becomes 0
                ' through FieldNullValue, and that in turn leaves every line non-taxable at the
                ' checks below.
                newInv.Tax_NR = order.Taxamount
                newInv.CalcTax_YN = "N"


                ' Detail rows are linked to the order only by equal OrderID strings; Nothing
                ' entries are skipped.
                For Each item In orderProducts
                    If item IsNot Nothing Then
                        If item.OrderID = order.OrderID Then
                            Dim Itcoll As New UPCCollection(m_DataManager)
                            Itcoll.Query.SetWhere_Activ_YN_Equals("Y")
                            ' The SKU is looked up as an active UPC, and that UPC's Item_ID then
                            ' loads the item. If the UPC exists but no item loads, the line is
                            ' dropped without a message.
                            Itcoll.Query.SetWhere_UPC_TX_Equals(item.SKU)
                            Itcoll.LoadDataUsingQuery()
                            If Itcoll.Count > 0 Then
                                Dim itemColl As New ItemCollection(m_DataManager)
                                itemColl.Query.SetWhere_Item_ID_Equals(Itcoll(0).Item_ID.Value)
                                itemColl.LoadDataUsingQuery()
                                If itemColl.Count > 0 Then
                                    Dim newDtl = newInv.InvoiceDtls.NewInvoiceDtl
                                    Dim ws As PosBeServiceClient = m_DataManager.DataService
                                    ' The service client is closed in Finally whether or not the
                                    ' location lookup succeeds. A failing lookup still propagates
                                    ' and stops the import.
                                    Try
                                        newDtl.Location_ID = ws.GetLocationFromWarehouse(m_DataManager.UserInfo.Warehouse_ID, itemColl(0).Item_ID.Value, String.Empty, "Y", m_DataManager.UserAuth)
                                    Finally
                                        ws.Close()
                                    End Try
                                    newDtl.Item_ID = itemColl(0).Item_ID
                                    newDtl.Item_Name_TX = itemColl(0).Name_TX
                                    newDtl.Qty_NR = item.Quantity
                                    newDtl.Amnt_NR = item.Price
                                    newDtl.Tax_YN = "N"
                                    ' A line is taxable only when the order carried tax and the
                                    ' item is taxable. For example, Taxamount 0 gives N even for a
                                    ' taxable item.
                                    If order.Taxamount > 0 AndAlso itemColl(0).Tax_YN = "Y" Then newDtl.Tax_YN = "Y"
                                    newDtl.Activ_YN = "Y"
                                    newDtl.Order_Qty_NR = item.Quantity
                                    ' Kit components are filled only for KIT items that name at
                                    ' least one attribute SKU; other KIT lines are saved without
                                    ' kit rows.
                                    If itemColl(0).Ref_Item_CD = "KIT" AndAlso (item.AttributeSku1 <> String.Empty Or item.AttributeSku2 <> String.Empty Or item.AttributeSku3 <> String.Empty Or item.AttributeSku4 <> String.Empty Or item.AttributeSku5 <> String.Empty Or item.AttributeSku6 <> String.Empty Or item.AttributeSkuOther <> String.Empty) Then
                                        ' The kit rows are created first, then each of the seven
                                        ' attribute SKUs is applied in order. Each call has its
                                        ' own Try, so one bad SKU is reported and the rest are
                                        ' still applied.
                                        newDtl.CreateInvoiceDtlKits()
                                        Try
                                            newDtl.SetItemOnDtlKit(item.AttributeSku1)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message & " on order " & order.OrderID)
                                        End Try
                                        Try
                                            newDtl.SetItemOnDtlKit(item.AttributeSku2)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message & " on order " & order.OrderID)
                                        End Try
                                        Try
                                            newDtl.SetItemOnDtlKit(item.AttributeSku3)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message & " on order " & order.OrderID)
                                        End Try
                                        Try
                                            newDtl.SetItemOnDtlKit(item.AttributeSku4)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message & " on order " & order.OrderID)
                                        End Try
                                        Try
                                            newDtl.SetItemOnDtlKit(item.AttributeSku5)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message & " on order " & order.OrderID)
                                        End Try
                                        Try
                                            newDtl.SetItemOnDtlKit(item.AttributeSku6)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message & " on order " & order.OrderID)
                                        End Try
                                        Try
                                            newDtl.SetItemOnDtlKit(item.AttributeSkuOther)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message & " on order " & order.OrderID)
                                        End Try

                                    End If
                                End If

                            Else
                                ' An unmatched SKU is reported and its line skipped, but the
                                ' invoice is still saved without it.
                                MessageBox.Show("Unable To Find Matching Product: " & item.SKU & " for order " & order.OrderID, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If
                    End If

                Next

                ' A shipping line is added only when the order has a nonzero shipping amount and a
                ' shipping item number is configured. That number is resolved as a UPC, just like
                ' product SKUs. If it is not found, no line is added and no message is shown.
                If order.Shippingamount <> 0 AndAlso m_DataManager.Settings.ShippingItemNo <> String.Empty Then
                    Dim Itcoll As New UPCCollection(m_DataManager)
                    Itcoll.Query.SetWhere_Activ_YN_Equals("Y")
                    Itcoll.Query.SetWhere_UPC_TX_Equals(m_DataManager.Settings.ShippingItemNo)
                    Itcoll.LoadDataUsingQuery()
                    If Itcoll.Count > 0 Then
                        Dim itemColl As New ItemCollection(m_DataManager)
                        itemColl.Query.SetWhere_Item_ID_Equals(Itcoll(0).Item_ID.Value)
                        itemColl.LoadDataUsingQuery()
                        If itemColl.Count > 0 Then
                            Dim newDtl = newInv.InvoiceDtls.NewInvoiceDtl
                            newDtl.Item_ID = itemColl(0).Item_ID
                            newDtl.Item_Name_TX = itemColl(0).Name_TX
                            ' Shipping is always one unit priced at the order's shipping amount,
                            ' e.g. 7.95 gives Qty 1, Amnt 7.95.
                            newDtl.Qty_NR = 1D
                            newDtl.Amnt_NR = order.Shippingamount
                            Dim ws As PosBeServiceClient = m_DataManager.DataService
                            Try
                                newDtl.Location_ID = ws.GetLocationFromWarehouse(m_DataManager.UserInfo.Warehouse_ID, itemColl(0).Item_ID.Value, String.Empty, "Y", m_DataManager.UserAuth)
                            Finally
                                ws.Close()
                            End Try
                            newDtl.Tax_YN = "N"
                            If order.Taxamount > 0 AndAlso itemColl(0).Tax_YN = "Y" Then newDtl.Tax_YN = "Y"
                            newDtl.Activ_YN = "Y"
                            newDtl.Order_Qty_NR = 1D
                        End If
                    End If
                End If

                ' Totals are computed from the lines just added before the save, so the stored
                ' invoice totals include them.
                newInv.UpdateTotals()
                NewInvoices.Update()
            Else
                MessageBox.Show("Order " & order.OrderID & " already exists and will not be imported.", "Warning", MessageBoxButtons.OK)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Returns Master for lines starting with O, with or without a leading quote, and Detail for
    ''' everything else, including blank lines. ImportOrders reads separate files and does not use
    ''' it.
    ''' </summary>
    Function Selector(ByVal record As String) As FileHelpers.MasterDetail.RecordAction
        If record.StartsWith("O") Or record.StartsWith("""O") Then
            Return MasterDetail.RecordAction.Master
        Else
            Return MasterDetail.RecordAction.Detail
        End If
    End Function

End Class


''' <summary>
''' Fields map to CSV columns in declaration order, and every column is quoted. Only lines starting
''' with a quote followed by O are included, so an unquoted O line is skipped here even though
''' Selector accepts it.
''' </summary>
<DelimitedRecord(","), ConditionalRecord(RecordCondition.IncludeIfBegins, """O")>
Public Class CSVOrderHeader

    <FieldQuoted()>
    Public RecordType As String

    <FieldQuoted()>
    Public OrderID As String

    <FieldQuoted()>
    Public CustomerUserID As String

    <FieldQuoted()>
    Public CustomerEmail As String

    <FieldQuoted()>
    Public OrderEmailAddress As String

    <FieldQuoted()>
    Public BillingFirstname As String

    <FieldQuoted()>
    Public BillingLastname As String

    <FieldQuoted()>
    Public BillingFullname As String

    <FieldQuoted()>
    Public BillingCompany As String

    <FieldQuoted()>
    Public BillingPhonenumber As String

    <FieldQuoted()>
    Public BillingStreetaddress1 As String

    <FieldQuoted()>
    Public BillingStreetaddress2 As String

    <FieldQuoted()>
    Public BillingCity As String

    <FieldQuoted()>
    Public BillingStateProvince As String

    <FieldQuoted()>
    Public BillingStateProvincecode As String

    <FieldQuoted()>
    Public BillingPostalcode As String

    <FieldQuoted()>
    Public BillingCountry As String

    <FieldQuoted()>
    Public BillingISOcountrycode As String

    <FieldQuoted()>
    Public BillingISOcountrycode2 As String

    <FieldQuoted()>
    Public DeliveryFirstname As String

    <FieldQuoted()>
    Public DeliveryLastname As String

    <FieldQuoted()>
    Public DeliveryFullname As String

    <FieldQuoted()>
    Public DeliveryCompany As String

    <FieldQuoted()>
    Public DeliveryPhonenumber As String

    <FieldQuoted()>
    Public DeliveryStreetaddress1 As String

    <FieldQuoted()>
    Public DeliveryStreetaddress2 As String

    <FieldQuoted()>
    Public DeliveryCity As String

    <FieldQuoted()>
    Public DeliveryStateProvince As String

    <FieldQuoted()>
    Public DeliveryStateProvincecode As String

    <FieldQuoted()>
    Public DeliveryPostalcode As String

    <FieldQuoted()>
    Public DeliveryCountry As String

    <FieldQuoted()>
    Public DeliveryISOcountrycode As String

    <FieldQuoted()>
    Public DeliveryISOcountrycode2 As String

    <FieldQuoted()>
    Public OrderComments As String

    <FieldQuoted()>
    Public Creationdate As String

    <FieldQuoted()>
    Public Paymentmethod As String

    <FieldQuoted()>
    Public Creditcardtype As String

    <FieldQuoted()>
    Public Creditcardnumber As String

    ''' <summary>
    ''' With MoneyConvertor, a value such as "$120.00" parses to 120.
    ''' </summary>
    <FieldQuoted()>
    <FieldConverter(GetType(MoneyConvertor))>
    Public Totalcost As Decimal

    <FieldQuoted()>
    <FieldConverter(GetType(MoneyConvertor))>
    Public Ordertotal As Decimal

    <FieldQuoted()>
    Public Coupondiscounttitle As String

    ''' <summary>
    ''' Kept as text, so a dollar sign here never breaks the read.
    ''' </summary>
    <FieldQuoted()>
    Public Coupondiscountamount As String

    <FieldQuoted()>
    Public CouponSKU As String

    <FieldQuoted()>
    Public Shippingtitle As String

    <FieldQuoted()>
    <FieldConverter(GetType(MoneyConvertor))>
    Public Shippingamount As Decimal

    <FieldQuoted()>
    Public Taxtitle As String

    ''' <summary>
    ''' Declares 0 as the value for an empty tax column; ImportOrders relies on this when comparing
    ''' Taxamount with 0.
    ''' </summary>
    <FieldQuoted()>
    <FieldNullValue(GetType(Decimal), "0")>
    <FieldConverter(GetType(MoneyConvertor))>
    Public Taxamount As Decimal

    <FieldQuoted()>
    Public Productcount As String

    <FieldQuoted()>
    Public OrderNotes As String
End Class

''' <summary>
''' Includes only lines starting with a quote followed by D; column order must match the detail
''' export.
''' </summary>
<DelimitedRecord(","), ConditionalRecord(RecordCondition.IncludeIfBegins, """D")>
Public Class CSVOrderDetail

    <FieldQuoted()>
    Public RecordTypeIndicator As String

    <FieldQuoted()>
    Public OrderID As String

    <FieldQuoted()>
    Public OrderProductID As String

    <FieldQuoted()>
    Public SKU As String

    <FieldQuoted()>
    Public Title As String

    ''' <summary>
    ''' Quantity has no converter, so any unit text in this column makes the whole detail read fail.
    ''' </summary>
    <FieldQuoted()>
    Public Quantity As Decimal

    <FieldQuoted()>
    <FieldConverter(GetType(MoneyConvertor))>
    Public Price As Decimal

    <FieldQuoted()>
    <FieldConverter(GetType(MoneyConvertor))>
    Public Cost As Decimal

    ''' <summary>
    ''' Weight values carry units, e.g. "12oz" becomes "12" and parses to 12.
    ''' </summary>
    <FieldQuoted()>
    <FieldConverter(GetType(QtyConvertor))>
    Public Weight As Decimal

    <FieldQuoted()>
    Public Weightunits As String

    <FieldQuoted()>
    <FieldConverter(GetType(MoneyConvertor))>
    Public Totalprice As Decimal

    <FieldQuoted()>
    <FieldConverter(GetType(MoneyConvertor))>
    Public Totalcost As Decimal

    <FieldQuoted()>
    <FieldConverter(GetType(QtyConvertor))>
    Public Totalweight As Decimal

    <FieldQuoted()>
    Public Shippingtype As String

    <FieldQuoted()>
    Public AttributeFlavor1 As String

    <FieldQuoted()>
    Public AttributeSku1 As String

    <FieldQuoted()>
    Public AttributeFlavor2 As String

    <FieldQuoted()>
    Public AttributeSku2 As String

    <FieldQuoted()>
    Public AttributeFlavor3 As String

    <FieldQuoted()>
    Public AttributeSku3 As String

    <FieldQuoted()>
    Public AttributeFlavor4 As String

    <FieldQuoted()>
    Public AttributeSku4 As String

    <FieldQuoted()>
    Public AttributeFlavor5 As String

    <FieldQuoted()>
    Public AttributeSku5 As String

    <FieldQuoted()>
    Public AttributeFlavor6 As String

    <FieldQuoted()>
    Public AttributeSku6 As String

    <FieldQuoted()>
    Public AttributeFlavorOther As String

    <FieldQuoted()>
    Public AttributeSkuOther As String

End Class

''' <summary>
''' Strips only dollar signs before CDec, which parses with the current culture. An empty or
''' otherwise non-numeric value throws, and ImportOrders reports that as a file read error.
''' </summary>
Public Class MoneyConvertor
    Inherits FileHelpers.ConverterBase

    Public Overrides Function StringToField(ByVal from As String) As Object
        ' For example, "$19.99" becomes "19.99" and then 19.99.
        from = from.Replace("$", "")
        Return CDec(from)
    End Function


End Class

''' <summary>
''' Strips pound and ounce suffixes so weight columns parse as plain decimals.
''' </summary>
Public Class QtyConvertor
    Inherits FileHelpers.ConverterBase

    Public Overrides Function StringToField(ByVal from As String) As Object
        from = from.Replace("lb", "")
        ' "oz." must be removed before "oz". For example, "8 oz." becomes "8 " and parses to 8;
        ' reversed, "8 ." would remain and CDec would fail.
        from = from.Replace("oz.", "")
        from = from.Replace("oz", "")
        Return CDec(from)
    End Function

End Class
