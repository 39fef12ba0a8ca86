' Holds one invoice header and its detail lines as a bindable business object with three parallel
' sets of fields: current values, a BeginEdit snapshot that CancelEdit restores, and an
' AcceptChanges snapshot behind the Original properties. LoadDataFromDto fills it through the
' notifying setters and merges line DTOs; GetDto copies the stored fields out along with only the
' new, changed or deleted lines. Totals, quantities and tax are computed from InvoiceDtls on each
' read, and reading the tax can rewrite Tax_NR, CalcTax_YN and the lines' Tax_YN flags. Defaults,
' the invoice-number check and tax lookup go through ParentList.DataManager, which LoadDefaults
' and the tax code read without a check.
Imports PosCommon
Imports GalriVik
Imports System.ComponentModel

''' <summary>
''' Members such as m_Editing, m_NewObject, m_ErrorList, m_RequiredFields, NotifyPropertyChanged,
''' StartDataLoad and ChildCollections come from BaseBizDataObject. This class supplies the invoice
''' columns and fills the base hooks by overriding LoadDefaults, LoadNew, GetChildDtos,
''' LoadDataInChildDtos, Validate, AcceptChanges, BeginEdit, CancelEdit and PkId.
''' </summary>
Public Class Invoice
    Inherits BaseBizDataObject

#Region "Members"

#Region "Member Data"
    ''' <summary>
    ''' Detail lines of this invoice. Each constructor creates this collection with the invoice as
    ''' its owner before LoadNew registers it in ChildCollections. The tax and quantity code reads
    ''' this field directly and the price totals read it through InvoiceDtls, so both see the same
    ''' collection.
    ''' </summary>
    Private m_InvoiceDtls As InvoiceDtlCollection
    ''' <summary>
    ''' UI selection flag only. AcceptChanges, BeginEdit, GetDto and GetClone do not copy it, and
    ''' its setter raises no change notification.
    ''' </summary>
    Private _Selected As Boolean
    ''' <summary>
    ''' Identity carried to and from the DTO. LoadDataFromDto takes it from the incoming DTO and
    ''' GetDto writes it back. GetClone gives the copy a fresh Guid, so the copy's DTO does not
    ''' carry this object's identity.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The DTO that LoadDataFromDto last loaded or GetDto last built. GetChildDtos writes the
    ''' detail DTOs into it and LoadDataInChildDtos reads them from it, so each of those must run
    ''' after m_Dto has been set for the current load or save.
    ''' </summary>
    Private m_Dto As dtoInvoice
    ''' <summary>
    ''' Current values of the invoice columns. Each has a public property of the same name whose
    ''' setter stores and notifies only on a real change, and each is mirrored by an m_Old field and
    ''' an m_Org field below.
    ''' </summary>
    Private m_Invoice_ID As Nullable(Of Decimal)
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_Ref_Invoice_Sts_CD As String
    Private m_Ref_Ship_CD As String
    Private m_Ref_Terms_ID As Nullable(Of Decimal)
    Private m_Cust_PO_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Invoice_DT As Nullable(Of Date)
    Private m_Ship_DT As Nullable(Of Date)
    Private m_Due_DT As Nullable(Of Date)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Bill_To_Name_TX As String
    Private m_Bill_To_Address_ID As Nullable(Of Decimal)
    Private m_Ship_To_Name_TX As String
    Private m_Ship_To_Address_ID As Nullable(Of Decimal)
    Private m_Status As String
    Private m_Invoice_Header_Message_TX As String
    Private m_Ship_To_Address_TX As String
    Private m_Ship_To_City_TX As String
    Private m_Ship_To_State_TX As String
    Private m_Ship_To_Zip_TX As String
    Private m_Ship_To_Country_TX As String
    Private m_Bill_To_Address_TX As String
    Private m_Bill_To_City_TX As String
    Private m_Bill_To_State_TX As String
    Private m_Bill_To_Zip_TX As String
    Private m_Bill_To_Country_TX As String
    Private m_FullName As String
    Private m_Taxable_Amnt_NR As Nullable(Of Decimal)
    Private m_Non_Taxable_Amnt_NR As Nullable(Of Decimal)
    Private m_Sale_ID As Nullable(Of Decimal)
    Private m_Note_TX As String
    Private m_Cust_Card_ID As Nullable(Of Decimal)
    Private m_Order_Notes_TX As String
    Private m_InvoiceNo_TX As String
    Private m_Pack_DT As Nullable(Of Date)
    Private m_Pack_BY As String
    Private m_Invoice_Discount_NR As Nullable(Of Decimal)
    Private m_EnteredBy_User_ID As Nullable(Of Decimal)
    Private m_Order_DT As Nullable(Of Date)
    Private m_RequestedShip_DT As Nullable(Of Date)
    Private m_Ship_Contact_TX As String
    Private m_Web_Link_ID As String
    Private m_Tax_NR As Nullable(Of Decimal)
    Private m_CalcTax_YN As String
    Private m_ref_discount_level_id As Nullable(Of Decimal)
    Private m_Discount_Amnt_NR As Nullable(Of Decimal)
    Private m_Ref_Discount_Type_CD As String
    Private m_invoice_total_nr As Nullable(Of Decimal)
    Private m_Web_Status_CD As String
    Private m_Tax_Provider_ID_TX As String
    Private m_TaxProviderUpdated_YN As String
    Private m_TaxProviderExemptID As Nullable(Of Decimal)
    Private m_Fin_Charge_Inv_TX As String
    Private m_PrePayments As Nullable(Of Decimal)
    Private m_PaymentTotal As Nullable(Of Decimal)
    Private m_SalePerson As String
    Private m_Card_Name_TX As String
    Private m_Card_TX As String
    Private m_ShipVia As String
    Private m_Terms_Name_TX As String
    Private m_CustsGroup As String
    Private m_Ref_Kitchen_Status_CD As String
    ''' <summary>
    ''' Snapshot that BeginEdit takes and CancelEdit writes back. These values only mean something
    ''' while an edit is open; outside an edit they still hold whatever the last BeginEdit copied.
    ''' </summary>
    Private m_OldInvoice_ID As Nullable(Of Decimal)
    Private m_OldCust_ID As Nullable(Of Decimal)
    Private m_OldRef_Invoice_Sts_CD As String
    Private m_OldRef_Ship_CD As String
    Private m_OldRef_Terms_ID As Nullable(Of Decimal)
    Private m_OldCust_PO_TX As String
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldInvoice_DT As Nullable(Of Date)
    Private m_OldShip_DT As Nullable(Of Date)
    Private m_OldDue_DT As Nullable(Of Date)
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldBill_To_Name_TX As String
    Private m_OldBill_To_Address_ID As Nullable(Of Decimal)
    Private m_OldShip_To_Name_TX As String
    Private m_OldShip_To_Address_ID As Nullable(Of Decimal)
    Private m_OldStatus As String
    Private m_OldInvoice_Header_Message_TX As String
    Private m_OldShip_To_Address_TX As String
    Private m_OldShip_To_City_TX As String
    Private m_OldShip_To_State_TX As String
    Private m_OldShip_To_Zip_TX As String
    Private m_OldShip_To_Country_TX As String
    Private m_OldBill_To_Address_TX As String
    Private m_OldBill_To_City_TX As String
    Private m_OldBill_To_State_TX As String
    Private m_OldBill_To_Zip_TX As String
    Private m_OldBill_To_Country_TX As String
    Private m_OldFullName As String
    Private m_OldTaxable_Amnt_NR As Nullable(Of Decimal)
    Private m_OldNon_Taxable_Amnt_NR As Nullable(Of Decimal)
    Private m_OldSale_ID As Nullable(Of Decimal)
    Private m_OldNote_TX As String
    Private m_OldCust_Card_ID As Nullable(Of Decimal)
    Private m_OldOrder_Notes_TX As String
    Private m_OldInvoiceNo_TX As String
    Private m_OldPack_DT As Nullable(Of Date)
    Private m_OldPack_BY As String
    Private m_OldInvoice_Discount_NR As Nullable(Of Decimal)
    Private m_OldEnteredBy_User_ID As Nullable(Of Decimal)
    Private m_OldOrder_DT As Nullable(Of Date)
    Private m_OldRequestedShip_DT As Nullable(Of Date)
    Private m_OldShip_Contact_TX As String
    Private m_OldWeb_Link_ID As String
    Private m_OldTax_NR As Nullable(Of Decimal)
    Private m_OldCalcTax_YN As String
    Private m_Oldref_discount_level_id As Nullable(Of Decimal)
    Private m_OldDiscount_Amnt_NR As Nullable(Of Decimal)
    Private m_OldRef_Discount_Type_CD As String
    Private m_Oldinvoice_total_nr As Nullable(Of Decimal)
    Private m_OldWeb_Status_CD As String
    Private m_OldTax_Provider_ID_TX As String
    Private m_OldTaxProviderUpdated_YN As String
    Private m_OldTaxProviderExemptID As Nullable(Of Decimal)
    Private m_OldFin_Charge_Inv_TX As String
    Private m_OldPrePayments As Nullable(Of Decimal)
    Private m_OldPaymentTotal As Nullable(Of Decimal)
    Private m_OldSalePerson As String
    Private m_OldCard_Name_TX As String
    Private m_OldCard_TX As String
    Private m_OldShipVia As String
    Private m_OldTerms_Name_TX As String
    Private m_OldCustsGroup As String
    Private m_OldRef_Kitchen_Status_CD As String
    ''' <summary>
    ''' Snapshot that AcceptChanges takes and the Original properties expose read-only. These stay
    ''' Nothing until the first AcceptChanges, which LoadDataFromDto runs unless told not to.
    ''' </summary>
    Private m_OrgInvoice_ID As Nullable(Of Decimal)
    Private m_OrgCust_ID As Nullable(Of Decimal)
    Private m_OrgRef_Invoice_Sts_CD As String
    Private m_OrgRef_Ship_CD As String
    Private m_OrgRef_Terms_ID As Nullable(Of Decimal)
    Private m_OrgCust_PO_TX As String
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgInvoice_DT As Nullable(Of Date)
    Private m_OrgShip_DT As Nullable(Of Date)
    Private m_OrgDue_DT As Nullable(Of Date)
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgBill_To_Name_TX As String
    Private m_OrgBill_To_Address_ID As Nullable(Of Decimal)
    Private m_OrgShip_To_Name_TX As String
    Private m_OrgShip_To_Address_ID As Nullable(Of Decimal)
    Private m_OrgStatus As String
    Private m_OrgInvoice_Header_Message_TX As String
    Private m_OrgShip_To_Address_TX As String
    Private m_OrgShip_To_City_TX As String
    Private m_OrgShip_To_State_TX As String
    Private m_OrgShip_To_Zip_TX As String
    Private m_OrgShip_To_Country_TX As String
    Private m_OrgBill_To_Address_TX As String
    Private m_OrgBill_To_City_TX As String
    Private m_OrgBill_To_State_TX As String
    Private m_OrgBill_To_Zip_TX As String
    Private m_OrgBill_To_Country_TX As String
    Private m_OrgFullName As String
    Private m_OrgTaxable_Amnt_NR As Nullable(Of Decimal)
    Private m_OrgNon_Taxable_Amnt_NR As Nullable(Of Decimal)
    Private m_OrgSale_ID As Nullable(Of Decimal)
    Private m_OrgNote_TX As String
    Private m_OrgCust_Card_ID As Nullable(Of Decimal)
    Private m_OrgOrder_Notes_TX As String
    Private m_OrgInvoiceNo_TX As String
    Private m_OrgPack_DT As Nullable(Of Date)
    Private m_OrgPack_BY As String
    Private m_OrgInvoice_Discount_NR As Nullable(Of Decimal)
    Private m_OrgEnteredBy_User_ID As Nullable(Of Decimal)
    Private m_OrgOrder_DT As Nullable(Of Date)
    Private m_OrgRequestedShip_DT As Nullable(Of Date)
    Private m_OrgShip_Contact_TX As String
    Private m_OrgWeb_Link_ID As String
    Private m_OrgTax_NR As Nullable(Of Decimal)
    Private m_OrgCalcTax_YN As String
    Private m_Orgref_discount_level_id As Nullable(Of Decimal)
    Private m_OrgDiscount_Amnt_NR As Nullable(Of Decimal)
    Private m_OrgRef_Discount_Type_CD As String
    Private m_Orginvoice_total_nr As Nullable(Of Decimal)
    Private m_OrgWeb_Status_CD As String
    Private m_OrgTax_Provider_ID_TX As String
    Private m_OrgTaxProviderUpdated_YN As String
    Private m_OrgTaxProviderExemptID As Nullable(Of Decimal)
    Private m_OrgFin_Charge_Inv_TX As String
    Private m_OrgPrePayments As Nullable(Of Decimal)
    Private m_OrgPaymentTotal As Nullable(Of Decimal)
    Private m_OrgSalePerson As String
    Private m_OrgCard_Name_TX As String
    Private m_OrgCard_TX As String
    Private m_OrgShipVia As String
    Private m_OrgTerms_Name_TX As String
    Private m_OrgCustsGroup As String
    Private m_OrgRef_Kitchen_Status_CD As String
    Friend m_ParentList As InvoiceCollection 'Set when the object is added to / removed from a collection
#End Region


#End Region

#Region "Construct and Load"

    ''' <summary>
    ''' Fills a new invoice with starting values. With a data manager present, it asks the data
    ''' service for the next invoice number, prefixes that number with the configured
    ''' Invoice_Prefix, and takes the store and the user from the current UserInfo. The status,
    ''' dates and Y flags are set in every case. ParentList itself is read without a check, so the
    ''' invoice must already belong to a collection.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' Without a data manager, the number, store and user are left unset, and an empty
        ' InvoiceNo_TX is reported as invalid when Validate next checks that property.
        If ParentList.DataManager IsNot Nothing Then
            Dim Proxy As PosBeServiceClient = ParentList.DataManager.DataService
            Try
                ' Example: with Invoice_Prefix INV and a next number of 1042 the result is
                ' INV1042. A Nothing prefix concatenates as an empty string, so the bare number is
                ' used. The value goes through the InvoiceNo_TX setter and raises its
                ' notification.
                InvoiceNo_TX = ParentList.DataManager.Settings.Invoice_Prefix & CType(Proxy.GetNextInvoiceNum(ParentList.DataManager.UserAuth), String)
            Finally
                ' The proxy is closed right after the single call it serves, whether or not it succeeds.
                Proxy.Close()
            End Try
            ' Store_ID chosen here later picks the store tax list in GetInvoiceTax_NR and
            ' GetTaxAmnt, so it decides which taxes apply to this invoice.
            Store_ID = ParentList.DataManager.UserInfo.Store_ID
            EnteredBy_User_ID = ParentList.DataManager.UserInfo.UserId
        End If
        ' New invoices start OPEN. Only the literal CLOSED status changes behaviour in this class:
        ' it freezes the tax at the stored Tax_NR and skips the total update on a discount-level
        ' change.
        Ref_Invoice_Sts_CD = "OPEN"
        ' Today() has no time part, so Invoice_DT and Order_DT hold midnight of the current local
        ' date.
        Invoice_DT = Today()
        Order_DT = Today()
        Activ_YN = "Y"
        ' CalcTax_YN of Y lets GetInvoiceTax_NR compute the tax from the lines; the InvoiceTax_NR
        ' getter may later set it to N for certain ship-to states.
        CalcTax_YN = "Y"
    End Sub

    ''' <summary>
    ''' Registers the detail collection as a child of this object. Both constructors create
    ''' m_InvoiceDtls just before calling this, so the reference that gets registered is the live
    ''' collection.
    ''' </summary>
    Public Overrides Sub LoadNew()
        ChildCollections.Add(m_InvoiceDtls)
    End Sub

    ''' <summary>
    ''' Collects the detail DTOs to save: lines that are new or have changes, then the lines removed
    ''' into DeletedItems. Unchanged lines are left out, so the receiver gets only the delta. An
    ''' invoice with no line edits sends an empty array rather than Nothing.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim dtos As New List(Of PosCommon.dtoInvoiceDtl)
        ' Or evaluates both sides, so HasChanges and IsInserted are read for every line; a line is
        ' included if either one is True.
        dtos.AddRange((From d As InvoiceDtl In InvoiceDtls Where d.HasChanges = True Or d.IsInserted Select d.GetDto))
        ' Deleted lines are taken from the collection's DeletedItems rather than from the live
        ' list, and they are sent whatever their change flags say.
        dtos.AddRange((From d As InvoiceDtl In InvoiceDtls.DeletedItems Select d.GetDto))
        ' Replaces any earlier detail array on the DTO. GetDto calls this last, after it has
        ' created a fresh m_Dto, so the array belongs to that new DTO.
        m_Dto.InvoiceDtls = dtos.ToArray
    End Sub
    ''' <summary>
    ''' Pushes the detail DTOs carried on m_Dto into the existing line collection through MergeDtos
    ''' instead of replacing the collection, so the object registered in ChildCollections stays the
    ''' same. A DTO without a detail array leaves the lines untouched.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        If m_Dto.InvoiceDtls IsNot Nothing Then
            InvoiceDtls.MergeDtos(m_Dto.InvoiceDtls)
        End If
    End Sub
#End Region

#Region "Public Interface"
    Public Property Selected() As Boolean
        Get
            Return _Selected
        End Get
        Set(ByVal value As Boolean)
            _Selected = value
        End Set
    End Property

    ''' <summary>
    ''' Display text that joins the number, the bill-to name and the short date with " - ", for
    ''' example INV1042, then the name, then the date in the current culture's short format.
    ''' Invoice_DT.Value throws when Invoice_DT is empty, so only dated invoices can be named. A
    ''' Nothing number or name concatenates as an empty string.
    ''' </summary>
    Public ReadOnly Property InvoiceName() As String
        Get
            Return InvoiceNo_TX & " - " & Bill_To_Name_TX & " - " & Invoice_DT.Value.ToShortDateString
        End Get
    End Property


    ''' <summary>
    ''' Exposes the same collection held in m_InvoiceDtls. All totals, quantities and the tax are
    ''' computed from whatever collection this holds at the moment of the read.
    ''' </summary>
    Public Property InvoiceDtls() As InvoiceDtlCollection
        Get
            Return m_InvoiceDtls
        End Get
        Set(ByVal value As InvoiceDtlCollection)
            m_InvoiceDtls = value
        End Set
    End Property

#End Region

#Region "Validation"

    ''' <summary>
    ''' Runs the base checks first, then the invoice rules for the property just named. Required
    ''' fields are registered on the first call. InvoiceNo_TX is checked for being empty and for
    ''' uniqueness against stored invoices. A change of ref_discount_level_id on an invoice that is
    ''' not CLOSED recomputes the stored totals.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        MyBase.Validate(prop)
        ' The flag makes registration happen once per object, so repeated validation does not add
        ' Cust_ID and InvoiceNo_TX to m_RequiredFields again.
        If Not m_RequiredFieldsInitiallized Then
            m_RequiredFields.Add("Cust_ID")
            m_RequiredFields.Add("InvoiceNo_TX")
            m_RequiredFieldsInitiallized = True
        End If

        If prop = "InvoiceNo_TX" Then
            ' VB string comparison treats Nothing as equal to the empty string. A Nothing number
            ' therefore fails this test too and lands in the Invalid branch below.
            If InvoiceNo_TX <> String.Empty Then
                ' Without a collection or a data manager the uniqueness query cannot run. The
                ' check is skipped, and any earlier InvoiceNo_TX error is left as it was.
                If ParentList IsNot Nothing AndAlso ParentList.DataManager IsNot Nothing Then
                    ' A throwaway collection is used only to run the query, so the invoices loaded
                    ' for the check never mix with the caller's list. Each validation of the
                    ' number costs one query through the data manager.
                    Dim TempList As New InvoiceCollection(ParentList.DataManager)
                    TempList.Query.SetWhere_InvoiceNo_TX_Equals(InvoiceNo_TX)
                    ' A saved invoice excludes its own row, so it is not reported as a duplicate
                    ' of itself: invoice 57 numbered INV1042 only finds other rows with that
                    ' number. For an unsaved invoice Invoice_ID is Nothing, the lifted comparison
                    ' yields Nothing, If treats that as False, and no exclusion is added.
                    If Invoice_ID > 0 Then
                        TempList.Query.DataQuery.AddCriteria("Invoice_ID", Invoice_ID, DataqueryOps.NotEqual)
                    End If
                    TempList.LoadDataUsingQuery()
                    ' Remove before Add keeps at most one entry for the key, so a repeated failure
                    ' replaces the message instead of stacking a second one.
                    If TempList.Count > 0 Then
                        m_ErrorList.Remove("InvoiceNo_TX")
                        m_ErrorList.Add("InvoiceNo_TX", "Invoice Number Must Be Unique")
                    Else
                        m_ErrorList.Remove("InvoiceNo_TX")
                    End If
                End If
            Else
                ' The same Remove-then-Add pattern replaces any uniqueness message with the
                ' invalid-number message.
                m_ErrorList.Remove("InvoiceNo_TX")
                m_ErrorList.Add("InvoiceNo_TX", "Invoice Number Is Invalid")
            End If
        End If


        ' And evaluates both sides. The recalculation runs only when the property is the discount
        ' level and the status is anything other than CLOSED, so closed invoices keep their saved
        ' totals.
        If prop = "ref_discount_level_id" And Ref_Invoice_Sts_CD <> "CLOSED" Then
            UpdateTotals()
        End If
    End Sub

#End Region

#Region "Other - Custom"

    ''' <summary>
    ''' Recomputes and stores two persisted aggregates: Invoice_Discount_NR as the sum of every
    ''' line's TotalDiscount, and invoice_total_nr as active line prices plus Tax_NR. It then
    ''' announces the derived totals. Both writes need a data manager and a customer; without them
    ''' the stored values stay as they were, but the notifications still fire. Tax_NR is used as
    ''' stored and is not recalculated here.
    ''' </summary>
    Public Sub UpdateTotals()
        If ParentList IsNot Nothing AndAlso ParentList.DataManager IsNot Nothing Then
            Dim TempTotal As Decimal
            If Cust_ID IsNot Nothing Then
                TempTotal = 0
                ' There is no Activ_YN filter here, so inactive lines also add their
                ' TotalDiscount, unlike the price sum below.
                For Each line As InvoiceDtl In InvoiceDtls
                    TempTotal = TempTotal + line.TotalDiscount
                Next
                Invoice_Discount_NR = TempTotal
            End If
        End If

        ' The second block repeats the same guard, so a missing customer or data manager leaves
        ' both stored totals unchanged together.
        If ParentList IsNot Nothing AndAlso ParentList.DataManager IsNot Nothing Then
            Dim TempTotal As Decimal
            If Cust_ID IsNot Nothing Then
                TempTotal = 0
                For Each line As InvoiceDtl In InvoiceDtls
                    ' Only lines flagged exactly N are skipped. A line whose flag is Y, empty or
                    ' Nothing is counted, because VB compares Nothing as an empty string.
                    If line.Activ_YN <> "N" Then
                        TempTotal = TempTotal + line.ExtPrice
                    End If
                Next
                ' Decimal plus Nullable is lifted, so when Tax_NR is empty the sum is Nothing and
                ' invoice_total_nr is cleared. Example: active ExtPrice values of 10.00 and 5.50,
                ' an inactive line of 3.00 and a Tax_NR of 1.24 give 16.74.
                invoice_total_nr = TempTotal + Tax_NR
            End If
        End If

        ' These fire unconditionally so that bound views re-read InvoiceTotal and
        ' GrandInvoiceTotal. Those properties are computed and have no setters of their own to
        ' raise the event.
        NotifyPropertyChanged("Invoice_Discount_NR")
        NotifyPropertyChanged("InvoiceTotal")
        NotifyPropertyChanged("Tax_NR")
        NotifyPropertyChanged("GrandInvoiceTotal")

    End Sub

    ''' <summary>
    ''' Sum of ExtPrice over the lines not flagged N. It is recomputed on every read and excludes
    ''' both the tax and the invoice-level discount. It matches the line part of invoice_total_nr
    ''' but, unlike that field, does not need an UpdateTotals call to stay current.
    ''' </summary>
    Public ReadOnly Property InvoiceTotal() As Decimal
        Get
            Dim LineTotal As Decimal = 0
            For Each line As InvoiceDtl In InvoiceDtls
                If line.Activ_YN <> "N" Then
                    LineTotal = LineTotal + line.ExtPrice
                End If
            Next
            Return LineTotal
        End Get
    End Property
    ''' <summary>
    ''' Line total computed as in InvoiceTotal, with Invoice_Discount_NR added as it stands, so the
    ''' stored sign of the discount sets the direction. Lines of 100 with a discount of -10 give 90;
    ''' with +10 they give 110. An empty discount is ignored.
    ''' </summary>
    Public ReadOnly Property InvoiceTotalincludeDiscount() As Decimal
        Get
            ' This local variable hides the InvoiceTotal property inside the getter; the property
            ' itself is not called here.
            Dim InvoiceTotal As Decimal = 0
            For Each line As InvoiceDtl In InvoiceDtls
                If line.Activ_YN <> "N" Then
                    InvoiceTotal = InvoiceTotal + line.ExtPrice
                End If
            Next
            If Invoice_Discount_NR IsNot Nothing Then
                InvoiceTotal = InvoiceTotal + Invoice_Discount_NR
            End If

            Return (InvoiceTotal)
        End Get
    End Property
    ''' <summary>
    ''' Total of the lines marked Discountable_YN Y, each rounded to cents away from zero before
    ''' summing. Active status is not checked. Rounding each line can differ from rounding the sum:
    ''' 2.345 and 1.005 give 2.35 + 1.01 = 3.36, while their raw sum of 3.350 rounds to 3.35.
    ''' </summary>
    Public ReadOnly Property InvoiceDiscountableTotal() As Decimal
        Get
            Dim InvoiceTotal As Decimal = 0
            For Each line As InvoiceDtl In InvoiceDtls
                If line.Discountable_YN = "Y" Then
                    InvoiceTotal = InvoiceTotal + Math.Round(line.ExtPrice, 2, MidpointRounding.AwayFromZero)
                End If

            Next
            Return InvoiceTotal
        End Get
    End Property

    ''' <summary>
    ''' Returns the invoice tax computed by GetInvoiceTax_NR, which may also write Tax_NR and change
    ''' line flags. When a tax provider type is configured and the ship-to state is in
    ''' TaxCollectionStates but not in TaxExemptStates, it first sets CalcTax_YN to N.
    ''' GetInvoiceTax_NR then returns the stored Tax_NR instead of computing one, and this getter
    ''' never sets the flag back to Y.
    ''' </summary>
    Public Property InvoiceTax_NR() As Decimal
        Get
            ' Or evaluates both operands. If TaxProviderType is a String, Nothing fails both
            ' tests, because VB treats Nothing as equal to the empty string, while an empty string
            ' passes the IsNot Nothing test. So only Nothing takes the Else branch.
            If ParentList.DataManager.PosSettings.TaxProviderType IsNot Nothing Or ParentList.DataManager.PosSettings.TaxProviderType <> "" Then
                ' Array.IndexOf returns -1 when the state is absent, and the match is exact and
                ' case-sensitive. A state listed in TaxCollectionStates and absent from
                ' TaxExemptStates turns calculation off. A state in both lists, or in neither,
                ' leaves the flag alone.
                If Array.IndexOf(ParentList.DataManager.PosSettings.TaxExemptStates, Ship_To_State_TX) = -1 And Array.IndexOf(ParentList.DataManager.PosSettings.TaxCollectionStates, Ship_To_State_TX) <> -1 Then
                    CalcTax_YN = "N"
                End If
                ' GetInvoiceTax_NR has no As clause and returns Object, so the result is converted
                ' here. Each of its paths returns a computed amount, the stored Tax_NR when it has
                ' a value, or 0.
                Return CType(GetInvoiceTax_NR(), Decimal)
            Else
                Return CType(GetInvoiceTax_NR(), Decimal)
            End If
        End Get
        Set(ByVal value As Decimal)
            ' A Decimal setter cannot clear Tax_NR. Assigning here stores the value and notifies
            ' only if it differs from the current one.
            Tax_NR = value
        End Set
    End Property

#Region "Take out for a day or for ever"
    ''' <summary>
    ''' Computes the tax from the lines in two passes when calculation is on, the invoice is not
    ''' CLOSED and there are lines; otherwise it returns the stored figure. Pass one marks
    ''' non-taxable the lines that no non-zero store tax covers. Pass two totals each store tax over
    ''' the remaining lines and asks PosCommon.Tax.GetTax for its amount. The rounded sum is stored
    ''' in Tax_NR, so reading the tax also updates the persisted value.
    ''' </summary>
    Private Function GetInvoiceTax_NR()
        If CalcTax_YN <> "N" AndAlso Ref_Invoice_Sts_CD <> "CLOSED" AndAlso InvoiceDtls IsNot Nothing AndAlso InvoiceDtls.Count > 0 Then
            Dim InvoiceTax_NR As Decimal = 0
            Dim InvoiceDtls_Tmp As New InvoiceDtlCollection(ParentList.DataManager)
            ' The store tax list is fetched once per calculation by Store_ID. GetTaxAmnt fetches
            ' the same list again for each line and tax in order to count the store's taxes.
            Dim TaxList As List(Of PosCommon.Tax) = ParentList.DataManager.Taxes.GetStoreTax(Store_ID, ParentList.DataManager)

            'First - Build "included taxes" list against which to check for Taxability
            For Each line As InvoiceDtl In m_InvoiceDtls
                ' Here both flags must be exactly Y, which is stricter than the price totals,
                ' where only lines flagged N are skipped. A line with an empty Activ_YN adds to
                ' InvoiceTotal but is not taxed.
                If line.Tax_YN = "Y" AndAlso line.Activ_YN = "Y" Then

                    ' TaxFlag stays True only if no covering store tax has a non-zero rate. For
                    ' example, a line covered only by a tax with a rate of 0 keeps TaxFlag True
                    ' and is marked non-taxable.
                    Dim TaxFlag As Boolean = True
                    ' Exit For stops at the first covering tax with a non-zero rate, since one
                    ' such tax is enough to keep the line taxable.
                    For Each t In TaxList
                        ' A line with no tax IDs of its own is treated as covered by every store
                        ' tax. A line with IDs is covered only by the taxes for which
                        ' line(Tax_ID) is true.
                        If line.HasTaxID = False OrElse line(t.Tax_ID) Then
                            If t.Tax_Rate <> 0 Then
                                TaxFlag = False
                                Exit For
                            End If
                        End If
                    Next
                    If TaxFlag Then
                        ' This writes to the detail line itself, so the line stays non-taxable
                        ' after the calculation ends and later reads skip it in pass one.
                        line.Tax_YN = "N"
                    Else
                        ' InvoiceDtls_Tmp is only a working list for pass two, created with the
                        ' same data manager and dropped when the function returns.
                        InvoiceDtls_Tmp.Add(line)
                    End If
                End If
            Next
            'Second - total tax for each driving tax type against the list of taxed lines
            For Each t1 In TaxList
                ' Taxable_Sales_NR lives on the Tax objects of the store list. It is reset before
                ' accumulating so that the sum covers only this calculation's lines, even if the
                ' same Tax objects are handed out again.
                t1.Taxable_Sales_NR = 0
                For Each line1 In InvoiceDtls_Tmp
                    ' GetTaxAmnt returns the line's ExtPrice when this tax applies to the line and
                    ' the line amount meets the tax's minimum, and 0 otherwise.
                    t1.Taxable_Sales_NR += GetTaxAmnt(line1, t1)
                Next
                ' GetTax turns one tax's taxable sales into an amount using its TaxCode and
                ' Tax_Rate. The amounts of all taxes are added unrounded.
                InvoiceTax_NR += PosCommon.Tax.GetTax(t1.Taxable_Sales_NR, t1.TaxCode, t1.Tax_Rate)
            Next
            ' Rounding is applied once to the sum, not to each tax: two taxes of 0.125 each give
            ' 0.25, not 0.13 + 0.13 = 0.26. The value is stored through the setter, so Tax_NR
            ' notifies when it changes.
            Tax_NR = Math.Round(CType(InvoiceTax_NR, Decimal), 2, MidpointRounding.AwayFromZero)
            Return Math.Round(CType(InvoiceTax_NR, Decimal), 2, MidpointRounding.AwayFromZero)
        ElseIf CalcTax_YN <> "N" AndAlso Ref_Invoice_Sts_CD <> "CLOSED" Then
            ' With calculation allowed and no lines, the stored tax is reset to 0 and that 0 is
            ' returned.
            If InvoiceDtls Is Nothing OrElse InvoiceDtls.Count = 0 Then
                Tax_NR = 0
                Return Tax_NR
            Else
                If Tax_NR IsNot Nothing Then
                    Return Tax_NR
                Else
                    Return 0
                End If

            End If

        Else
            ' CLOSED invoices and invoices with CalcTax_YN N return the stored Tax_NR unchanged,
            ' or 0 when it is empty, so their tax is not recalculated here.
            If Tax_NR IsNot Nothing Then
                Return Tax_NR
            Else
                Return 0
            End If

        End If

    End Function

    ''' <summary>
    ''' Returns the taxable base of one line for one tax, or 0. A line with no tax IDs of its own,
    ''' in a store with at most one tax, is taxed by that tax; otherwise the line's own flag for
    ''' this tax decides. Both branches also need the absolute line amount to reach Min_Taxable_NR,
    ''' so a return of -7.00 meets a minimum of 5 just as a sale of 7.00 does.
    ''' </summary>
    Private Function GetTaxAmnt(ByVal id As InvoiceDtl, ByVal t As PosCommon.Tax) As Decimal
        Dim TaxAmnt As Decimal = 0
        ' And evaluates every operand, so Amnt_NR.Value is read even when HasTaxID is True. Every
        ' line that reaches here needs an Amnt_NR value. The store tax list is fetched again on
        ' each call to count its taxes, and a count of 0 or 1 passes.
        If id.HasTaxID = False And Math.Abs(id.Amnt_NR.Value) >= t.Min_Taxable_NR AndAlso ParentList.DataManager.Taxes.GetStoreTax(Store_ID, ParentList.DataManager).Count < 2 Then
            TaxAmnt = GetBaseTaxAmnt(id, t)
            ' Records the applied tax's ID on the line itself, and this change outlives the
            ' calculation.
            id.Tax1_ID = CDec(t.Tax_ID)
        ElseIf id(t.Tax_ID) And Math.Abs(id.Amnt_NR.Value) >= t.Min_Taxable_NR Then
            TaxAmnt = GetBaseTaxAmnt(id, t)
        End If
        Return TaxAmnt
    End Function

    ''' <summary>
    ''' Returns the line's ExtPrice when its Tax_YN is Y, and 0 otherwise. Lines that arrive from
    ''' the temporary list in GetInvoiceTax_NR already had Tax_YN set to Y, so for them the full
    ''' extended price is the base.
    ''' </summary>
    Private Function GetBaseTaxAmnt(ByVal id As InvoiceDtl, ByVal t As PosCommon.Tax) As Decimal
        Dim TaxAmnt As Decimal = 0
        If id.Tax_YN = "Y" Then
            TaxAmnt = TaxAmnt + id.ExtPrice
        End If

        Return TaxAmnt
    End Function

#End Region

    ''' <summary>
    ''' Grand total built from the stored header amounts instead of the lines: non-taxable plus
    ''' taxable plus tax, minus the invoice discount when it has a value. Reading InvoiceTax_NR here
    ''' runs the tax calculation with its side effects. Example: 40 + 60 + 8 with a discount of 10
    ''' gives 98.
    ''' </summary>
    Public ReadOnly Property GrandHeaderOnlyInvoiceAmnt_NR() As Decimal
        Get
            Dim GrandTotal_NR As Decimal = 0
            ' The two header amounts are Nullable, so their lifted sum has no value when either of
            ' them is empty.
            GrandTotal_NR = Non_Taxable_Amnt_NR + Taxable_Amnt_NR + InvoiceTax_NR

            If Invoice_Discount_NR IsNot Nothing Then
                GrandTotal_NR = GrandTotal_NR - Invoice_Discount_NR
            End If
            Return GrandTotal_NR
        End Get
    End Property

    ''' <summary>
    ''' Adds the tax to InvoiceTotalincludeDiscount, which has already added Invoice_Discount_NR,
    ''' and then subtracts that discount. Traced with lines of 100, a discount of 10 and tax of 8:
    ''' 100 + 10 = 110, plus 8 gives 118, minus 10 gives 108.
    ''' </summary>
    Public ReadOnly Property GrandInvoiceTotalIncludeDiscount() As Decimal
        Get
            Dim GrandTotal As Decimal = 0
            GrandTotal = InvoiceTax_NR + InvoiceTotalincludeDiscount
            If Invoice_Discount_NR IsNot Nothing Then
                GrandTotal = GrandTotal - Invoice_Discount_NR
            End If
            Return GrandTotal
        End Get
    End Property


    ''' <summary>
    ''' Tax plus the active line total; the invoice-level discount is not included. InvoiceTax_NR is
    ''' evaluated first, so any Tax_YN flags it clears and the Tax_NR it stores are in place before
    ''' the lines are summed. InvoiceTotal does not read Tax_YN, so the sum is the same either way.
    ''' </summary>
    Public ReadOnly Property GrandInvoiceTotal() As Decimal
        Get
            Return InvoiceTax_NR + InvoiceTotal
        End Get
    End Property

    ''' <summary>
    ''' GrandInvoiceTotal minus payments. A non-zero PaymentTotal takes precedence, and PrePayments
    ''' is used only when PaymentTotal is empty or zero. With a grand total of 108: PaymentTotal 50
    ''' with PrePayments 20 gives 58; PaymentTotal 0 with PrePayments 20 gives 88; neither set gives
    ''' 108.
    ''' </summary>
    Public ReadOnly Property AmountDue() As Decimal
        Get
            If PaymentTotal IsNot Nothing AndAlso PaymentTotal <> 0 Then
                Return GrandInvoiceTotal - PaymentTotal
            ElseIf PrePayments IsNot Nothing Then
                Return GrandInvoiceTotal - PrePayments
            Else
                Return GrandInvoiceTotal
            End If
        End Get
    End Property

    ''' <summary>
    ''' Sum of Order_Qty_NR over the lines whose Activ_YN is exactly Y, skipping lines with no
    ''' quantity. Unlike the price totals, a line with an empty or Nothing active flag is not
    ''' counted.
    ''' </summary>
    Public ReadOnly Property TotalOrderQty() As Decimal
        Get
            Dim runningTotal As Decimal = 0
            For Each item As InvoiceDtl In m_InvoiceDtls
                If item.Activ_YN = "Y" Then
                    If item.Order_Qty_NR IsNot Nothing Then
                        runningTotal += item.Order_Qty_NR
                    End If
                End If
            Next
            Return runningTotal
        End Get
    End Property

    ''' <summary>
    ''' Same rules as TotalOrderQty, applied to Qty_NR instead of Order_Qty_NR.
    ''' </summary>
    Public ReadOnly Property TotalInvoicedQty() As Decimal
        Get
            Dim runningTotal As Decimal = 0
            For Each item As InvoiceDtl In m_InvoiceDtls
                If item.Activ_YN = "Y" Then
                    If item.Qty_NR IsNot Nothing Then
                        runningTotal += item.Qty_NR
                    End If
                End If
            Next
            Return runningTotal
        End Get
    End Property

    ''' <summary>
    ''' Reloads this invoice's active lines from the data store by Invoice_ID, sums their ExtPrice,
    ''' then adds InvoiceTax_NR. The line part reflects saved lines only, while the tax comes from
    ''' the in-memory lines, so unsaved edits show in the tax but not in the line sum. Each read
    ''' runs a query.
    ''' </summary>
    Public ReadOnly Property TotalInvoice() As Decimal
        Get
            Dim DisTmp As New InvoiceDtlCollection(ParentList.DataManager)
            DisTmp.Query.SetWhere_Invoice_ID_Equals(Invoice_ID)
            ' Only lines stored with Activ_YN Y are loaded. This matches the quantity totals
            ' rather than InvoiceTotal, which skips only lines flagged N.
            DisTmp.Query.SetWhere_Activ_YN_Equals("Y")
            DisTmp.LoadDataUsingQuery()

            Dim runningTotal As Decimal = 0
            For Each item As InvoiceDtl In DisTmp
                runningTotal += item.ExtPrice
            Next
            runningTotal = runningTotal + InvoiceTax_NR
            Return runningTotal
        End Get
    End Property
    ''' <summary>
    ''' Reports the same payment figure that AmountDue subtracts: PaymentTotal when non-zero, else
    ''' PrePayments when set, else 0. With no As clause the property is typed Object.
    ''' </summary>
    Public ReadOnly Property Payments()
        Get
            If PaymentTotal IsNot Nothing AndAlso PaymentTotal <> 0 Then
                Return PaymentTotal
            ElseIf PrePayments IsNot Nothing Then
                Return PrePayments
            Else
                Return 0
            End If
        End Get
    End Property

#End Region

#Region "Construction And Initialisation"
    ''' <summary>
    ''' The collection must be created before LoadNew, because LoadNew registers whatever
    ''' m_InvoiceDtls holds as a child. Swapping the two calls would register Nothing.
    ''' </summary>
    Public Sub New()
        m_InvoiceDtls = New InvoiceDtlCollection(Me)
        Selected = False
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fields are written directly, so no notifications fire and the setter rules do not apply.
    ''' This constructor calls LoadNew, so its detail collection is in ChildCollections.
    ''' It does not call AcceptChanges, so every Original value stays Nothing until AcceptChanges
    ''' runs.
    ''' </summary>
    Public Sub New(nInvoice_ID As Nullable(Of Decimal), nCust_ID As Nullable(Of Decimal), nRef_Invoice_Sts_CD As String, nRef_Ship_CD As String, nRef_Terms_ID As Nullable(Of Decimal), nCust_PO_TX As String, nStore_ID As Nullable(Of Decimal), nInvoice_DT As Nullable(Of Date), nShip_DT As Nullable(Of Date), nDue_DT As Nullable(Of Date), nCreat_DT As Nullable(Of Date), nCreat_BY As String, nMod_DT As Nullable(Of Date), nMod_BY As String, nActiv_YN As String, nBill_To_Name_TX As String, nBill_To_Address_ID As Nullable(Of Decimal), nShip_To_Name_TX As String, nShip_To_Address_ID As Nullable(Of Decimal), nStatus As String, nInvoice_Header_Message_TX As String, nShip_To_Address_TX As String, nShip_To_City_TX As String, nShip_To_State_TX As String, nShip_To_Zip_TX As String, nShip_To_Country_TX As String, nBill_To_Address_TX As String, nBill_To_City_TX As String, nBill_To_State_TX As String, nBill_To_Zip_TX As String, nBill_To_Country_TX As String, nFullName As String, nTaxable_Amnt_NR As Nullable(Of Decimal), nNon_Taxable_Amnt_NR As Nullable(Of Decimal), nSale_ID As Nullable(Of Decimal), nNote_TX As String, nCust_Card_ID As Nullable(Of Decimal), nOrder_Notes_TX As String, nInvoiceNo_TX As String, nPack_DT As Nullable(Of Date), nPack_BY As String, nInvoice_Discount_NR As Nullable(Of Decimal), nEnteredBy_User_ID As Nullable(Of Decimal), nOrder_DT As Nullable(Of Date), nRequestedShip_DT As Nullable(Of Date), nShip_Contact_TX As String, nWeb_Link_ID As String, nTax_NR As Nullable(Of Decimal), nCalcTax_YN As String, nref_discount_level_id As Nullable(Of Decimal), nDiscount_Amnt_NR As Nullable(Of Decimal), nRef_Discount_Type_CD As String, ninvoice_total_nr As Nullable(Of Decimal), nWeb_Status_CD As String, nTax_Provider_ID_TX As String, nTaxProviderUpdated_YN As String, nTaxProviderExemptID As Nullable(Of Decimal), nFin_Charge_Inv_TX As String, nPrePayments As Nullable(Of Decimal), nPaymentTotal As Nullable(Of Decimal), nSalePerson As String, nCard_Name_TX As String, nCard_TX As String, nShipVia As String, nTerms_Name_TX As String, nCustsGroup As String, nRef_Kitchen_Status_CD As String)
        m_InvoiceDtls = New InvoiceDtlCollection(Me)
        Selected = False
        LoadNew()
        ' Header assignments start here. The detail collection stays empty because this
        ' constructor takes header values only.
        m_Invoice_ID = nInvoice_ID
        m_Cust_ID = nCust_ID
        m_Ref_Invoice_Sts_CD = nRef_Invoice_Sts_CD
        m_Ref_Ship_CD = nRef_Ship_CD
        m_Ref_Terms_ID = nRef_Terms_ID
        m_Cust_PO_TX = nCust_PO_TX
        m_Store_ID = nStore_ID
        m_Invoice_DT = nInvoice_DT
        m_Ship_DT = nShip_DT
        m_Due_DT = nDue_DT
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Bill_To_Name_TX = nBill_To_Name_TX
        m_Bill_To_Address_ID = nBill_To_Address_ID
        m_Ship_To_Name_TX = nShip_To_Name_TX
        m_Ship_To_Address_ID = nShip_To_Address_ID
        m_Status = nStatus
        m_Invoice_Header_Message_TX = nInvoice_Header_Message_TX
        m_Ship_To_Address_TX = nShip_To_Address_TX
        m_Ship_To_City_TX = nShip_To_City_TX
        m_Ship_To_State_TX = nShip_To_State_TX
        m_Ship_To_Zip_TX = nShip_To_Zip_TX
        m_Ship_To_Country_TX = nShip_To_Country_TX
        m_Bill_To_Address_TX = nBill_To_Address_TX
        m_Bill_To_City_TX = nBill_To_City_TX
        m_Bill_To_State_TX = nBill_To_State_TX
        m_Bill_To_Zip_TX = nBill_To_Zip_TX
        m_Bill_To_Country_TX = nBill_To_Country_TX
        m_FullName = nFullName
        m_Taxable_Amnt_NR = nTaxable_Amnt_NR
        m_Non_Taxable_Amnt_NR = nNon_Taxable_Amnt_NR
        m_Sale_ID = nSale_ID
        m_Note_TX = nNote_TX
        m_Cust_Card_ID = nCust_Card_ID
        m_Order_Notes_TX = nOrder_Notes_TX
        m_InvoiceNo_TX = nInvoiceNo_TX
        m_Pack_DT = nPack_DT
        m_Pack_BY = nPack_BY
        m_Invoice_Discount_NR = nInvoice_Discount_NR
        m_EnteredBy_User_ID = nEnteredBy_User_ID
        m_Order_DT = nOrder_DT
        m_RequestedShip_DT = nRequestedShip_DT
        m_Ship_Contact_TX = nShip_Contact_TX
        m_Web_Link_ID = nWeb_Link_ID
        m_Tax_NR = nTax_NR
        m_CalcTax_YN = nCalcTax_YN
        m_ref_discount_level_id = nref_discount_level_id
        m_Discount_Amnt_NR = nDiscount_Amnt_NR
        m_Ref_Discount_Type_CD = nRef_Discount_Type_CD
        m_invoice_total_nr = ninvoice_total_nr
        m_Web_Status_CD = nWeb_Status_CD
        m_Tax_Provider_ID_TX = nTax_Provider_ID_TX
        m_TaxProviderUpdated_YN = nTaxProviderUpdated_YN
        m_TaxProviderExemptID = nTaxProviderExemptID
        m_Fin_Charge_Inv_TX = nFin_Charge_Inv_TX
        m_PrePayments = nPrePayments
        m_PaymentTotal = nPaymentTotal
        m_SalePerson = nSalePerson
        m_Card_Name_TX = nCard_Name_TX
        m_Card_TX = nCard_TX
        m_ShipVia = nShipVia
        m_Terms_Name_TX = nTerms_Name_TX
        m_CustsGroup = nCustsGroup
        m_Ref_Kitchen_Status_CD = nRef_Kitchen_Status_CD
    End Sub
#End Region

#Region "BO Specific Properties"

    ''' <summary>
    ''' The owning InvoiceCollection. Its DataManager supplies the settings, user info, queries and
    ''' tax lists used by LoadDefaults, Validate, UpdateTotals and the tax and total properties.
    ''' This is a plain accessor with no notification. A clone or a newly constructed invoice has no
    ''' parent until a collection sets one.
    ''' </summary>
    Public Property ParentList() As InvoiceCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As InvoiceCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region "Boilerplate"

#Region "Original and old values"
    ''' <summary>
    ''' Copies each current column field into its m_Org counterpart, making the present state the
    ''' baseline that the Original properties report, then lets the base class finish. DtoGUID,
    ''' Selected and the detail lines are outside the snapshot. The fields are copied directly, so
    ''' no change notifications fire.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgInvoice_ID = m_Invoice_ID
        m_OrgCust_ID = m_Cust_ID
        m_OrgRef_Invoice_Sts_CD = m_Ref_Invoice_Sts_CD
        m_OrgRef_Ship_CD = m_Ref_Ship_CD
        m_OrgRef_Terms_ID = m_Ref_Terms_ID
        m_OrgCust_PO_TX = m_Cust_PO_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgInvoice_DT = m_Invoice_DT
        m_OrgShip_DT = m_Ship_DT
        m_OrgDue_DT = m_Due_DT
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgBill_To_Name_TX = m_Bill_To_Name_TX
        m_OrgBill_To_Address_ID = m_Bill_To_Address_ID
        m_OrgShip_To_Name_TX = m_Ship_To_Name_TX
        m_OrgShip_To_Address_ID = m_Ship_To_Address_ID
        m_OrgStatus = m_Status
        m_OrgInvoice_Header_Message_TX = m_Invoice_Header_Message_TX
        m_OrgShip_To_Address_TX = m_Ship_To_Address_TX
        m_OrgShip_To_City_TX = m_Ship_To_City_TX
        m_OrgShip_To_State_TX = m_Ship_To_State_TX
        m_OrgShip_To_Zip_TX = m_Ship_To_Zip_TX
        m_OrgShip_To_Country_TX = m_Ship_To_Country_TX
        m_OrgBill_To_Address_TX = m_Bill_To_Address_TX
        m_OrgBill_To_City_TX = m_Bill_To_City_TX
        m_OrgBill_To_State_TX = m_Bill_To_State_TX
        m_OrgBill_To_Zip_TX = m_Bill_To_Zip_TX
        m_OrgBill_To_Country_TX = m_Bill_To_Country_TX
        m_OrgFullName = m_FullName
        m_OrgTaxable_Amnt_NR = m_Taxable_Amnt_NR
        m_OrgNon_Taxable_Amnt_NR = m_Non_Taxable_Amnt_NR
        m_OrgSale_ID = m_Sale_ID
        m_OrgNote_TX = m_Note_TX
        m_OrgCust_Card_ID = m_Cust_Card_ID
        m_OrgOrder_Notes_TX = m_Order_Notes_TX
        m_OrgInvoiceNo_TX = m_InvoiceNo_TX
        m_OrgPack_DT = m_Pack_DT
        m_OrgPack_BY = m_Pack_BY
        m_OrgInvoice_Discount_NR = m_Invoice_Discount_NR
        m_OrgEnteredBy_User_ID = m_EnteredBy_User_ID
        m_OrgOrder_DT = m_Order_DT
        m_OrgRequestedShip_DT = m_RequestedShip_DT
        m_OrgShip_Contact_TX = m_Ship_Contact_TX
        m_OrgWeb_Link_ID = m_Web_Link_ID
        m_OrgTax_NR = m_Tax_NR
        m_OrgCalcTax_YN = m_CalcTax_YN
        m_Orgref_discount_level_id = m_ref_discount_level_id
        m_OrgDiscount_Amnt_NR = m_Discount_Amnt_NR
        m_OrgRef_Discount_Type_CD = m_Ref_Discount_Type_CD
        m_Orginvoice_total_nr = m_invoice_total_nr
        m_OrgWeb_Status_CD = m_Web_Status_CD
        m_OrgTax_Provider_ID_TX = m_Tax_Provider_ID_TX
        m_OrgTaxProviderUpdated_YN = m_TaxProviderUpdated_YN
        m_OrgTaxProviderExemptID = m_TaxProviderExemptID
        m_OrgFin_Charge_Inv_TX = m_Fin_Charge_Inv_TX
        m_OrgPrePayments = m_PrePayments
        m_OrgPaymentTotal = m_PaymentTotal
        m_OrgSalePerson = m_SalePerson
        m_OrgCard_Name_TX = m_Card_Name_TX
        m_OrgCard_TX = m_Card_TX
        m_OrgShipVia = m_ShipVia
        m_OrgTerms_Name_TX = m_Terms_Name_TX
        m_OrgCustsGroup = m_CustsGroup
        m_OrgRef_Kitchen_Status_CD = m_Ref_Kitchen_Status_CD
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Takes the m_Old snapshot only when no edit is open. Repeated BeginEdit calls during one edit
    ''' keep the values from the first call, and CancelEdit restores to that point.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldInvoice_ID = m_Invoice_ID
            m_OldCust_ID = m_Cust_ID
            m_OldRef_Invoice_Sts_CD = m_Ref_Invoice_Sts_CD
            m_OldRef_Ship_CD = m_Ref_Ship_CD
            m_OldRef_Terms_ID = m_Ref_Terms_ID
            m_OldCust_PO_TX = m_Cust_PO_TX
            m_OldStore_ID = m_Store_ID
            m_OldInvoice_DT = m_Invoice_DT
            m_OldShip_DT = m_Ship_DT
            m_OldDue_DT = m_Due_DT
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldBill_To_Name_TX = m_Bill_To_Name_TX
            m_OldBill_To_Address_ID = m_Bill_To_Address_ID
            m_OldShip_To_Name_TX = m_Ship_To_Name_TX
            m_OldShip_To_Address_ID = m_Ship_To_Address_ID
            m_OldStatus = m_Status
            m_OldInvoice_Header_Message_TX = m_Invoice_Header_Message_TX
            m_OldShip_To_Address_TX = m_Ship_To_Address_TX
            m_OldShip_To_City_TX = m_Ship_To_City_TX
            m_OldShip_To_State_TX = m_Ship_To_State_TX
            m_OldShip_To_Zip_TX = m_Ship_To_Zip_TX
            m_OldShip_To_Country_TX = m_Ship_To_Country_TX
            m_OldBill_To_Address_TX = m_Bill_To_Address_TX
            m_OldBill_To_City_TX = m_Bill_To_City_TX
            m_OldBill_To_State_TX = m_Bill_To_State_TX
            m_OldBill_To_Zip_TX = m_Bill_To_Zip_TX
            m_OldBill_To_Country_TX = m_Bill_To_Country_TX
            m_OldFullName = m_FullName
            m_OldTaxable_Amnt_NR = m_Taxable_Amnt_NR
            m_OldNon_Taxable_Amnt_NR = m_Non_Taxable_Amnt_NR
            m_OldSale_ID = m_Sale_ID
            m_OldNote_TX = m_Note_TX
            m_OldCust_Card_ID = m_Cust_Card_ID
            m_OldOrder_Notes_TX = m_Order_Notes_TX
            m_OldInvoiceNo_TX = m_InvoiceNo_TX
            m_OldPack_DT = m_Pack_DT
            m_OldPack_BY = m_Pack_BY
            m_OldInvoice_Discount_NR = m_Invoice_Discount_NR
            m_OldEnteredBy_User_ID = m_EnteredBy_User_ID
            m_OldOrder_DT = m_Order_DT
            m_OldRequestedShip_DT = m_RequestedShip_DT
            m_OldShip_Contact_TX = m_Ship_Contact_TX
            m_OldWeb_Link_ID = m_Web_Link_ID
            m_OldTax_NR = m_Tax_NR
            m_OldCalcTax_YN = m_CalcTax_YN
            m_Oldref_discount_level_id = m_ref_discount_level_id
            m_OldDiscount_Amnt_NR = m_Discount_Amnt_NR
            m_OldRef_Discount_Type_CD = m_Ref_Discount_Type_CD
            m_Oldinvoice_total_nr = m_invoice_total_nr
            m_OldWeb_Status_CD = m_Web_Status_CD
            m_OldTax_Provider_ID_TX = m_Tax_Provider_ID_TX
            m_OldTaxProviderUpdated_YN = m_TaxProviderUpdated_YN
            m_OldTaxProviderExemptID = m_TaxProviderExemptID
            m_OldFin_Charge_Inv_TX = m_Fin_Charge_Inv_TX
            m_OldPrePayments = m_PrePayments
            m_OldPaymentTotal = m_PaymentTotal
            m_OldSalePerson = m_SalePerson
            m_OldCard_Name_TX = m_Card_Name_TX
            m_OldCard_TX = m_Card_TX
            m_OldShipVia = m_ShipVia
            m_OldTerms_Name_TX = m_Terms_Name_TX
            m_OldCustsGroup = m_CustsGroup
            m_OldRef_Kitchen_Status_CD = m_Ref_Kitchen_Status_CD
        End If
        ' The flag is set whether or not a snapshot was taken. In this class only CancelEdit
        ' clears it.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' If an edit is open, restores each column field from the m_Old snapshot, then removes an
    ''' object whose m_NewObject flag is set from its parent collection, then closes the edit.
    ''' Restoration writes the fields directly, so no property-change notifications fire and bound
    ''' views are not told about the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Invoice_ID = m_OldInvoice_ID
            m_Cust_ID = m_OldCust_ID
            m_Ref_Invoice_Sts_CD = m_OldRef_Invoice_Sts_CD
            m_Ref_Ship_CD = m_OldRef_Ship_CD
            m_Ref_Terms_ID = m_OldRef_Terms_ID
            m_Cust_PO_TX = m_OldCust_PO_TX
            m_Store_ID = m_OldStore_ID
            m_Invoice_DT = m_OldInvoice_DT
            m_Ship_DT = m_OldShip_DT
            m_Due_DT = m_OldDue_DT
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Bill_To_Name_TX = m_OldBill_To_Name_TX
            m_Bill_To_Address_ID = m_OldBill_To_Address_ID
            m_Ship_To_Name_TX = m_OldShip_To_Name_TX
            m_Ship_To_Address_ID = m_OldShip_To_Address_ID
            m_Status = m_OldStatus
            m_Invoice_Header_Message_TX = m_OldInvoice_Header_Message_TX
            m_Ship_To_Address_TX = m_OldShip_To_Address_TX
            m_Ship_To_City_TX = m_OldShip_To_City_TX
            m_Ship_To_State_TX = m_OldShip_To_State_TX
            m_Ship_To_Zip_TX = m_OldShip_To_Zip_TX
            m_Ship_To_Country_TX = m_OldShip_To_Country_TX
            m_Bill_To_Address_TX = m_OldBill_To_Address_TX
            m_Bill_To_City_TX = m_OldBill_To_City_TX
            m_Bill_To_State_TX = m_OldBill_To_State_TX
            m_Bill_To_Zip_TX = m_OldBill_To_Zip_TX
            m_Bill_To_Country_TX = m_OldBill_To_Country_TX
            m_FullName = m_OldFullName
            m_Taxable_Amnt_NR = m_OldTaxable_Amnt_NR
            m_Non_Taxable_Amnt_NR = m_OldNon_Taxable_Amnt_NR
            m_Sale_ID = m_OldSale_ID
            m_Note_TX = m_OldNote_TX
            m_Cust_Card_ID = m_OldCust_Card_ID
            m_Order_Notes_TX = m_OldOrder_Notes_TX
            m_InvoiceNo_TX = m_OldInvoiceNo_TX
            m_Pack_DT = m_OldPack_DT
            m_Pack_BY = m_OldPack_BY
            m_Invoice_Discount_NR = m_OldInvoice_Discount_NR
            m_EnteredBy_User_ID = m_OldEnteredBy_User_ID
            m_Order_DT = m_OldOrder_DT
            m_RequestedShip_DT = m_OldRequestedShip_DT
            m_Ship_Contact_TX = m_OldShip_Contact_TX
            m_Web_Link_ID = m_OldWeb_Link_ID
            m_Tax_NR = m_OldTax_NR
            m_CalcTax_YN = m_OldCalcTax_YN
            m_ref_discount_level_id = m_Oldref_discount_level_id
            m_Discount_Amnt_NR = m_OldDiscount_Amnt_NR
            m_Ref_Discount_Type_CD = m_OldRef_Discount_Type_CD
            m_invoice_total_nr = m_Oldinvoice_total_nr
            m_Web_Status_CD = m_OldWeb_Status_CD
            m_Tax_Provider_ID_TX = m_OldTax_Provider_ID_TX
            m_TaxProviderUpdated_YN = m_OldTaxProviderUpdated_YN
            m_TaxProviderExemptID = m_OldTaxProviderExemptID
            m_Fin_Charge_Inv_TX = m_OldFin_Charge_Inv_TX
            m_PrePayments = m_OldPrePayments
            m_PaymentTotal = m_OldPaymentTotal
            m_SalePerson = m_OldSalePerson
            m_Card_Name_TX = m_OldCard_Name_TX
            m_Card_TX = m_OldCard_TX
            m_ShipVia = m_OldShipVia
            m_Terms_Name_TX = m_OldTerms_Name_TX
            m_CustsGroup = m_OldCustsGroup
            m_Ref_Kitchen_Status_CD = m_OldRef_Kitchen_Status_CD
        End If
        ' This removal does not depend on m_Editing, so CancelEdit on a new object removes it from
        ' its list even when BeginEdit was never called. An invoice without a ParentList is left
        ' alone.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Follows the pattern shared by each Nullable property below. The getter returns an empty
    ''' Nullable or the stored value. The setter stores and notifies only for empty to value, value
    ''' to empty, or one value to a different one; an equal value, or Nothing over Nothing, does
    ''' nothing. Equality is Nullable.Equals, so for Decimal 1.0 and 1.00 are equal and the field
    ''' keeps 1.0 without a notification.
    ''' </summary>
    Public Property Invoice_ID() As Nullable(Of Decimal)
        Get
            If Not m_Invoice_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Invoice_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' And evaluates both HasValue tests here, but the three branches are mutually
            ' exclusive, so each call makes at most one assignment and one notification.
            ' Invoice_ID is also what PkId returns and what Validate excludes in the uniqueness
            ' query.
            If value.HasValue And Not m_Invoice_ID.HasValue Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf m_Invoice_ID.HasValue And Not value.HasValue Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf value.HasValue AndAlso m_Invoice_ID.HasValue AndAlso Not value.Equals(m_Invoice_ID) Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Required field registered in Validate. While Cust_ID is empty, UpdateTotals writes neither
    ''' stored total.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If Not m_Cust_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Cust_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Cust_ID.HasValue Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue And Not value.HasValue Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not value.Equals(m_Cust_ID) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rule as each String property below, with Nothing and empty treated alike. Empty
    ''' to non-empty, non-empty to empty, or a different non-empty value stores and notifies.
    ''' Switching between Nothing and an empty string does nothing, so the field keeps whichever one
    ''' it held. String.Equals is ordinal and case-sensitive, so OPEN to open counts as a change.
    ''' </summary>
    Public Property Ref_Invoice_Sts_CD() As String
        Get
            Return m_Ref_Invoice_Sts_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) Then
                m_Ref_Invoice_Sts_CD = value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Invoice_Sts_CD = value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) AndAlso Not value.Equals(m_Ref_Invoice_Sts_CD) Then
                m_Ref_Invoice_Sts_CD = value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            End If
        End Set
    End Property
    Public Property Ref_Ship_CD() As String
        Get
            Return m_Ref_Ship_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Ship_CD) Then
                m_Ref_Ship_CD = value
                NotifyPropertyChanged("Ref_Ship_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Ship_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Ship_CD = value
                NotifyPropertyChanged("Ref_Ship_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Ship_CD) AndAlso Not value.Equals(m_Ref_Ship_CD) Then
                m_Ref_Ship_CD = value
                NotifyPropertyChanged("Ref_Ship_CD")
            End If
        End Set
    End Property
    Public Property Ref_Terms_ID() As Nullable(Of Decimal)
        Get
            If Not m_Ref_Terms_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Ref_Terms_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Ref_Terms_ID.HasValue Then
                m_Ref_Terms_ID = value
                NotifyPropertyChanged("Ref_Terms_ID")
            ElseIf m_Ref_Terms_ID.HasValue And Not value.HasValue Then
                m_Ref_Terms_ID = value
                NotifyPropertyChanged("Ref_Terms_ID")
            ElseIf value.HasValue AndAlso m_Ref_Terms_ID.HasValue AndAlso Not value.Equals(m_Ref_Terms_ID) Then
                m_Ref_Terms_ID = value
                NotifyPropertyChanged("Ref_Terms_ID")
            End If
        End Set
    End Property
    Public Property Cust_PO_TX() As String
        Get
            Return m_Cust_PO_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cust_PO_TX) Then
                m_Cust_PO_TX = value
                NotifyPropertyChanged("Cust_PO_TX")
            ElseIf Not String.IsNullOrEmpty(m_Cust_PO_TX) And String.IsNullOrEmpty(value) Then
                m_Cust_PO_TX = value
                NotifyPropertyChanged("Cust_PO_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cust_PO_TX) AndAlso Not value.Equals(m_Cust_PO_TX) Then
                m_Cust_PO_TX = value
                NotifyPropertyChanged("Cust_PO_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Set from the user's store in LoadDefaults. GetInvoiceTax_NR and GetTaxAmnt use it to pick
    ''' the store's tax list, so changing it changes which taxes apply on the next tax read.
    ''' </summary>
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' InvoiceName reads its Value, so InvoiceName needs this to be set. LoadDefaults sets it to
    ''' the current date.
    ''' </summary>
    Public Property Invoice_DT() As Nullable(Of Date)
        Get
            If Not m_Invoice_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return m_Invoice_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Invoice_DT.HasValue Then
                m_Invoice_DT = value
                NotifyPropertyChanged("Invoice_DT")
            ElseIf m_Invoice_DT.HasValue And Not value.HasValue Then
                m_Invoice_DT = value
                NotifyPropertyChanged("Invoice_DT")
            ElseIf value.HasValue AndAlso m_Invoice_DT.HasValue AndAlso Not value.Equals(m_Invoice_DT) Then
                m_Invoice_DT = value
                NotifyPropertyChanged("Invoice_DT")
            End If
        End Set
    End Property
    Public Property Ship_DT() As Nullable(Of Date)
        Get
            If Not m_Ship_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return m_Ship_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Ship_DT.HasValue Then
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            ElseIf m_Ship_DT.HasValue And Not value.HasValue Then
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            ElseIf value.HasValue AndAlso m_Ship_DT.HasValue AndAlso Not value.Equals(m_Ship_DT) Then
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            End If
        End Set
    End Property
    Public Property Due_DT() As Nullable(Of Date)
        Get
            If Not m_Due_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return m_Due_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Due_DT.HasValue Then
                m_Due_DT = value
                NotifyPropertyChanged("Due_DT")
            ElseIf m_Due_DT.HasValue And Not value.HasValue Then
                m_Due_DT = value
                NotifyPropertyChanged("Due_DT")
            ElseIf value.HasValue AndAlso m_Due_DT.HasValue AndAlso Not value.Equals(m_Due_DT) Then
                m_Due_DT = value
                NotifyPropertyChanged("Due_DT")
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Header active flag, defaulted to Y by LoadDefaults. The totals, quantities and tax in this
    ''' class read each line's own Activ_YN, not this one.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Public Property Bill_To_Name_TX() As String
        Get
            Return m_Bill_To_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Bill_To_Name_TX) Then
                m_Bill_To_Name_TX = value
                NotifyPropertyChanged("Bill_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Bill_To_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Bill_To_Name_TX = value
                NotifyPropertyChanged("Bill_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_Name_TX) AndAlso Not value.Equals(m_Bill_To_Name_TX) Then
                m_Bill_To_Name_TX = value
                NotifyPropertyChanged("Bill_To_Name_TX")
            End If
        End Set
    End Property
    Public Property Bill_To_Address_ID() As Nullable(Of Decimal)
        Get
            If Not m_Bill_To_Address_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Bill_To_Address_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Bill_To_Address_ID.HasValue Then
                m_Bill_To_Address_ID = value
                NotifyPropertyChanged("Bill_To_Address_ID")
            ElseIf m_Bill_To_Address_ID.HasValue And Not value.HasValue Then
                m_Bill_To_Address_ID = value
                NotifyPropertyChanged("Bill_To_Address_ID")
            ElseIf value.HasValue AndAlso m_Bill_To_Address_ID.HasValue AndAlso Not value.Equals(m_Bill_To_Address_ID) Then
                m_Bill_To_Address_ID = value
                NotifyPropertyChanged("Bill_To_Address_ID")
            End If
        End Set
    End Property
    Public Property Ship_To_Name_TX() As String
        Get
            Return m_Ship_To_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_Name_TX) Then
                m_Ship_To_Name_TX = value
                NotifyPropertyChanged("Ship_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Ship_To_Name_TX = value
                NotifyPropertyChanged("Ship_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Name_TX) AndAlso Not value.Equals(m_Ship_To_Name_TX) Then
                m_Ship_To_Name_TX = value
                NotifyPropertyChanged("Ship_To_Name_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_Address_ID() As Nullable(Of Decimal)
        Get
            If Not m_Ship_To_Address_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Ship_To_Address_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Ship_To_Address_ID.HasValue Then
                m_Ship_To_Address_ID = value
                NotifyPropertyChanged("Ship_To_Address_ID")
            ElseIf m_Ship_To_Address_ID.HasValue And Not value.HasValue Then
                m_Ship_To_Address_ID = value
                NotifyPropertyChanged("Ship_To_Address_ID")
            ElseIf value.HasValue AndAlso m_Ship_To_Address_ID.HasValue AndAlso Not value.Equals(m_Ship_To_Address_ID) Then
                m_Ship_To_Address_ID = value
                NotifyPropertyChanged("Ship_To_Address_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A separate field from Ref_Invoice_Sts_CD. The CLOSED checks in this class read only
    ''' Ref_Invoice_Sts_CD.
    ''' </summary>
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Status) Then
                m_Status = value
                NotifyPropertyChanged("Status")
            ElseIf Not String.IsNullOrEmpty(m_Status) And String.IsNullOrEmpty(value) Then
                m_Status = value
                NotifyPropertyChanged("Status")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Status) AndAlso Not value.Equals(m_Status) Then
                m_Status = value
                NotifyPropertyChanged("Status")
            End If
        End Set
    End Property
    Public Property Invoice_Header_Message_TX() As String
        Get
            Return m_Invoice_Header_Message_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Invoice_Header_Message_TX) Then
                m_Invoice_Header_Message_TX = value
                NotifyPropertyChanged("Invoice_Header_Message_TX")
            ElseIf Not String.IsNullOrEmpty(m_Invoice_Header_Message_TX) And String.IsNullOrEmpty(value) Then
                m_Invoice_Header_Message_TX = value
                NotifyPropertyChanged("Invoice_Header_Message_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Invoice_Header_Message_TX) AndAlso Not value.Equals(m_Invoice_Header_Message_TX) Then
                m_Invoice_Header_Message_TX = value
                NotifyPropertyChanged("Invoice_Header_Message_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_Address_TX() As String
        Get
            Return m_Ship_To_Address_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_Address_TX) Then
                m_Ship_To_Address_TX = value
                NotifyPropertyChanged("Ship_To_Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Address_TX) And String.IsNullOrEmpty(value) Then
                m_Ship_To_Address_TX = value
                NotifyPropertyChanged("Ship_To_Address_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_TX) AndAlso Not value.Equals(m_Ship_To_Address_TX) Then
                m_Ship_To_Address_TX = value
                NotifyPropertyChanged("Ship_To_Address_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_City_TX() As String
        Get
            Return m_Ship_To_City_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_City_TX) Then
                m_Ship_To_City_TX = value
                NotifyPropertyChanged("Ship_To_City_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_City_TX) And String.IsNullOrEmpty(value) Then
                m_Ship_To_City_TX = value
                NotifyPropertyChanged("Ship_To_City_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_City_TX) AndAlso Not value.Equals(m_Ship_To_City_TX) Then
                m_Ship_To_City_TX = value
                NotifyPropertyChanged("Ship_To_City_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The InvoiceTax_NR getter looks this value up in the provider state lists with an exact,
    ''' case-sensitive match, so a state stored in a different form or case is not found.
    ''' </summary>
    Public Property Ship_To_State_TX() As String
        Get
            Return m_Ship_To_State_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_State_TX) Then
                m_Ship_To_State_TX = value
                NotifyPropertyChanged("Ship_To_State_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_State_TX) And String.IsNullOrEmpty(value) Then
                m_Ship_To_State_TX = value
                NotifyPropertyChanged("Ship_To_State_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_State_TX) AndAlso Not value.Equals(m_Ship_To_State_TX) Then
                m_Ship_To_State_TX = value
                NotifyPropertyChanged("Ship_To_State_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_Zip_TX() As String
        Get
            Return m_Ship_To_Zip_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_Zip_TX) Then
                m_Ship_To_Zip_TX = value
                NotifyPropertyChanged("Ship_To_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Zip_TX) And String.IsNullOrEmpty(value) Then
                m_Ship_To_Zip_TX = value
                NotifyPropertyChanged("Ship_To_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Zip_TX) AndAlso Not value.Equals(m_Ship_To_Zip_TX) Then
                m_Ship_To_Zip_TX = value
                NotifyPropertyChanged("Ship_To_Zip_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_Country_TX() As String
        Get
            Return m_Ship_To_Country_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_To_Country_TX) Then
                m_Ship_To_Country_TX = value
                NotifyPropertyChanged("Ship_To_Country_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Country_TX) And String.IsNullOrEmpty(value) Then
                m_Ship_To_Country_TX = value
                NotifyPropertyChanged("Ship_To_Country_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Country_TX) AndAlso Not value.Equals(m_Ship_To_Country_TX) Then
                m_Ship_To_Country_TX = value
                NotifyPropertyChanged("Ship_To_Country_TX")
            End If
        End Set
    End Property
    Public Property Bill_To_Address_TX() As String
        Get
            Return m_Bill_To_Address_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Bill_To_Address_TX) Then
                m_Bill_To_Address_TX = value
                NotifyPropertyChanged("Bill_To_Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Bill_To_Address_TX) And String.IsNullOrEmpty(value) Then
                m_Bill_To_Address_TX = value
                NotifyPropertyChanged("Bill_To_Address_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_Address_TX) AndAlso Not value.Equals(m_Bill_To_Address_TX) Then
                m_Bill_To_Address_TX = value
                NotifyPropertyChanged("Bill_To_Address_TX")
            End If
        End Set
    End Property
    Public Property Bill_To_City_TX() As String
        Get
            Return m_Bill_To_City_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Bill_To_City_TX) Then
                m_Bill_To_City_TX = value
                NotifyPropertyChanged("Bill_To_City_TX")
            ElseIf Not String.IsNullOrEmpty(m_Bill_To_City_TX) And String.IsNullOrEmpty(value) Then
                m_Bill_To_City_TX = value
                NotifyPropertyChanged("Bill_To_City_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_City_TX) AndAlso Not value.Equals(m_Bill_To_City_TX) Then
                m_Bill_To_City_TX = value
                NotifyPropertyChanged("Bill_To_City_TX")
            End If
        End Set
    End Property
    Public Property Bill_To_State_TX() As String
        Get
            Return m_Bill_To_State_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Bill_To_State_TX) Then
                m_Bill_To_State_TX = value
                NotifyPropertyChanged("Bill_To_State_TX")
            ElseIf Not String.IsNullOrEmpty(m_Bill_To_State_TX) And String.IsNullOrEmpty(value) Then
                m_Bill_To_State_TX = value
                NotifyPropertyChanged("Bill_To_State_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_State_TX) AndAlso Not value.Equals(m_Bill_To_State_TX) Then
                m_Bill_To_State_TX = value
                NotifyPropertyChanged("Bill_To_State_TX")
            End If
        End Set
    End Property
    Public Property Bill_To_Zip_TX() As String
        Get
            Return m_Bill_To_Zip_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Bill_To_Zip_TX) Then
                m_Bill_To_Zip_TX = value
                NotifyPropertyChanged("Bill_To_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(m_Bill_To_Zip_TX) And String.IsNullOrEmpty(value) Then
                m_Bill_To_Zip_TX = value
                NotifyPropertyChanged("Bill_To_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_Zip_TX) AndAlso Not value.Equals(m_Bill_To_Zip_TX) Then
                m_Bill_To_Zip_TX = value
                NotifyPropertyChanged("Bill_To_Zip_TX")
            End If
        End Set
    End Property
    Public Property Bill_To_Country_TX() As String
        Get
            Return m_Bill_To_Country_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Bill_To_Country_TX) Then
                m_Bill_To_Country_TX = value
                NotifyPropertyChanged("Bill_To_Country_TX")
            ElseIf Not String.IsNullOrEmpty(m_Bill_To_Country_TX) And String.IsNullOrEmpty(value) Then
                m_Bill_To_Country_TX = value
                NotifyPropertyChanged("Bill_To_Country_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_Country_TX) AndAlso Not value.Equals(m_Bill_To_Country_TX) Then
                m_Bill_To_Country_TX = value
                NotifyPropertyChanged("Bill_To_Country_TX")
            End If
        End Set
    End Property
    Public Property FullName() As String
        Get
            Return m_FullName
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_FullName) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
            ElseIf Not String.IsNullOrEmpty(m_FullName) And String.IsNullOrEmpty(value) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_FullName) AndAlso Not value.Equals(m_FullName) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Header-level amount that, in this class, only GrandHeaderOnlyInvoiceAmnt_NR reads. Nothing
    ''' here derives it from the lines.
    ''' </summary>
    Public Property Taxable_Amnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_Taxable_Amnt_NR.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Taxable_Amnt_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Taxable_Amnt_NR.HasValue Then
                m_Taxable_Amnt_NR = value
                NotifyPropertyChanged("Taxable_Amnt_NR")
            ElseIf m_Taxable_Amnt_NR.HasValue And Not value.HasValue Then
                m_Taxable_Amnt_NR = value
                NotifyPropertyChanged("Taxable_Amnt_NR")
            ElseIf value.HasValue AndAlso m_Taxable_Amnt_NR.HasValue AndAlso Not value.Equals(m_Taxable_Amnt_NR) Then
                m_Taxable_Amnt_NR = value
                NotifyPropertyChanged("Taxable_Amnt_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Partner of Taxable_Amnt_NR in GrandHeaderOnlyInvoiceAmnt_NR; it is likewise stored rather
    ''' than computed here.
    ''' </summary>
    Public Property Non_Taxable_Amnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_Non_Taxable_Amnt_NR.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Non_Taxable_Amnt_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Non_Taxable_Amnt_NR.HasValue Then
                m_Non_Taxable_Amnt_NR = value
                NotifyPropertyChanged("Non_Taxable_Amnt_NR")
            ElseIf m_Non_Taxable_Amnt_NR.HasValue And Not value.HasValue Then
                m_Non_Taxable_Amnt_NR = value
                NotifyPropertyChanged("Non_Taxable_Amnt_NR")
            ElseIf value.HasValue AndAlso m_Non_Taxable_Amnt_NR.HasValue AndAlso Not value.Equals(m_Non_Taxable_Amnt_NR) Then
                m_Non_Taxable_Amnt_NR = value
                NotifyPropertyChanged("Non_Taxable_Amnt_NR")
            End If
        End Set
    End Property
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            If Not m_Sale_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Sale_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Sale_ID.HasValue Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf m_Sale_ID.HasValue And Not value.HasValue Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not value.Equals(m_Sale_ID) Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property
    Public Property Note_TX() As String
        Get
            Return m_Note_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Note_TX) Then
                m_Note_TX = value
                NotifyPropertyChanged("Note_TX")
            ElseIf Not String.IsNullOrEmpty(m_Note_TX) And String.IsNullOrEmpty(value) Then
                m_Note_TX = value
                NotifyPropertyChanged("Note_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Note_TX) AndAlso Not value.Equals(m_Note_TX) Then
                m_Note_TX = value
                NotifyPropertyChanged("Note_TX")
            End If
        End Set
    End Property
    Public Property Cust_Card_ID() As Nullable(Of Decimal)
        Get
            If Not m_Cust_Card_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Cust_Card_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Cust_Card_ID.HasValue Then
                m_Cust_Card_ID = value
                NotifyPropertyChanged("Cust_Card_ID")
            ElseIf m_Cust_Card_ID.HasValue And Not value.HasValue Then
                m_Cust_Card_ID = value
                NotifyPropertyChanged("Cust_Card_ID")
            ElseIf value.HasValue AndAlso m_Cust_Card_ID.HasValue AndAlso Not value.Equals(m_Cust_Card_ID) Then
                m_Cust_Card_ID = value
                NotifyPropertyChanged("Cust_Card_ID")
            End If
        End Set
    End Property
    Public Property Order_Notes_TX() As String
        Get
            Return m_Order_Notes_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Order_Notes_TX) Then
                m_Order_Notes_TX = value
                NotifyPropertyChanged("Order_Notes_TX")
            ElseIf Not String.IsNullOrEmpty(m_Order_Notes_TX) And String.IsNullOrEmpty(value) Then
                m_Order_Notes_TX = value
                NotifyPropertyChanged("Order_Notes_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Order_Notes_TX) AndAlso Not value.Equals(m_Order_Notes_TX) Then
                m_Order_Notes_TX = value
                NotifyPropertyChanged("Order_Notes_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Required, and checked for uniqueness by Validate. LoadDefaults fills it from the service's
    ''' next number with the configured prefix. Because this setter treats empty and Nothing alike,
    ''' assigning Nothing to an empty number leaves it as it was.
    ''' </summary>
    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(m_InvoiceNo_TX) And String.IsNullOrEmpty(value) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_InvoiceNo_TX) AndAlso Not value.Equals(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            End If
        End Set
    End Property
    Public Property Pack_DT() As Nullable(Of Date)
        Get
            If Not m_Pack_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return m_Pack_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Pack_DT.HasValue Then
                m_Pack_DT = value
                NotifyPropertyChanged("Pack_DT")
            ElseIf m_Pack_DT.HasValue And Not value.HasValue Then
                m_Pack_DT = value
                NotifyPropertyChanged("Pack_DT")
            ElseIf value.HasValue AndAlso m_Pack_DT.HasValue AndAlso Not value.Equals(m_Pack_DT) Then
                m_Pack_DT = value
                NotifyPropertyChanged("Pack_DT")
            End If
        End Set
    End Property
    Public Property Pack_BY() As String
        Get
            Return m_Pack_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Pack_BY) Then
                m_Pack_BY = value
                NotifyPropertyChanged("Pack_BY")
            ElseIf Not String.IsNullOrEmpty(m_Pack_BY) And String.IsNullOrEmpty(value) Then
                m_Pack_BY = value
                NotifyPropertyChanged("Pack_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Pack_BY) AndAlso Not value.Equals(m_Pack_BY) Then
                m_Pack_BY = value
                NotifyPropertyChanged("Pack_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored discount that UpdateTotals writes from the lines' TotalDiscount.
    ''' InvoiceTotalincludeDiscount adds it, while GrandHeaderOnlyInvoiceAmnt_NR and
    ''' GrandInvoiceTotalIncludeDiscount subtract it; all three skip an empty value.
    ''' </summary>
    Public Property Invoice_Discount_NR() As Nullable(Of Decimal)
        Get
            If Not m_Invoice_Discount_NR.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Invoice_Discount_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Invoice_Discount_NR.HasValue Then
                m_Invoice_Discount_NR = value
                NotifyPropertyChanged("Invoice_Discount_NR")
            ElseIf m_Invoice_Discount_NR.HasValue And Not value.HasValue Then
                m_Invoice_Discount_NR = value
                NotifyPropertyChanged("Invoice_Discount_NR")
            ElseIf value.HasValue AndAlso m_Invoice_Discount_NR.HasValue AndAlso Not value.Equals(m_Invoice_Discount_NR) Then
                m_Invoice_Discount_NR = value
                NotifyPropertyChanged("Invoice_Discount_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Defaulted from UserInfo.UserId in LoadDefaults when a data manager exists.
    ''' </summary>
    Public Property EnteredBy_User_ID() As Nullable(Of Decimal)
        Get
            If Not m_EnteredBy_User_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_EnteredBy_User_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_EnteredBy_User_ID.HasValue Then
                m_EnteredBy_User_ID = value
                NotifyPropertyChanged("EnteredBy_User_ID")
            ElseIf m_EnteredBy_User_ID.HasValue And Not value.HasValue Then
                m_EnteredBy_User_ID = value
                NotifyPropertyChanged("EnteredBy_User_ID")
            ElseIf value.HasValue AndAlso m_EnteredBy_User_ID.HasValue AndAlso Not value.Equals(m_EnteredBy_User_ID) Then
                m_EnteredBy_User_ID = value
                NotifyPropertyChanged("EnteredBy_User_ID")
            End If
        End Set
    End Property
    Public Property Order_DT() As Nullable(Of Date)
        Get
            If Not m_Order_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return m_Order_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Order_DT.HasValue Then
                m_Order_DT = value
                NotifyPropertyChanged("Order_DT")
            ElseIf m_Order_DT.HasValue And Not value.HasValue Then
                m_Order_DT = value
                NotifyPropertyChanged("Order_DT")
            ElseIf value.HasValue AndAlso m_Order_DT.HasValue AndAlso Not value.Equals(m_Order_DT) Then
                m_Order_DT = value
                NotifyPropertyChanged("Order_DT")
            End If
        End Set
    End Property
    Public Property RequestedShip_DT() As Nullable(Of Date)
        Get
            If Not m_RequestedShip_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return m_RequestedShip_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_RequestedShip_DT.HasValue Then
                m_RequestedShip_DT = value
                NotifyPropertyChanged("RequestedShip_DT")
            ElseIf m_RequestedShip_DT.HasValue And Not value.HasValue Then
                m_RequestedShip_DT = value
                NotifyPropertyChanged("RequestedShip_DT")
            ElseIf value.HasValue AndAlso m_RequestedShip_DT.HasValue AndAlso Not value.Equals(m_RequestedShip_DT) Then
                m_RequestedShip_DT = value
                NotifyPropertyChanged("RequestedShip_DT")
            End If
        End Set
    End Property
    Public Property Ship_Contact_TX() As String
        Get
            Return m_Ship_Contact_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ship_Contact_TX) Then
                m_Ship_Contact_TX = value
                NotifyPropertyChanged("Ship_Contact_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_Contact_TX) And String.IsNullOrEmpty(value) Then
                m_Ship_Contact_TX = value
                NotifyPropertyChanged("Ship_Contact_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_Contact_TX) AndAlso Not value.Equals(m_Ship_Contact_TX) Then
                m_Ship_Contact_TX = value
                NotifyPropertyChanged("Ship_Contact_TX")
            End If
        End Set
    End Property
    Public Property Web_Link_ID() As String
        Get
            Return m_Web_Link_ID
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Link_ID) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Web_Link_ID) And String.IsNullOrEmpty(value) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Link_ID) AndAlso Not value.Equals(m_Web_Link_ID) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Persisted tax. GetInvoiceTax_NR overwrites it whenever it computes a tax or finds no lines,
    ''' and returns it unchanged for CLOSED invoices or when CalcTax_YN is N. UpdateTotals adds it
    ''' into invoice_total_nr.
    ''' </summary>
    Public Property Tax_NR() As Nullable(Of Decimal)
        Get
            If Not m_Tax_NR.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Tax_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Tax_NR.HasValue Then
                m_Tax_NR = value
                NotifyPropertyChanged("Tax_NR")
            ElseIf m_Tax_NR.HasValue And Not value.HasValue Then
                m_Tax_NR = value
                NotifyPropertyChanged("Tax_NR")
            ElseIf value.HasValue AndAlso m_Tax_NR.HasValue AndAlso Not value.Equals(m_Tax_NR) Then
                m_Tax_NR = value
                NotifyPropertyChanged("Tax_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any value other than N lets the tax be computed from the lines, while N holds it at the
    ''' stored Tax_NR. LoadDefaults sets Y and the InvoiceTax_NR getter may set N.
    ''' </summary>
    Public Property CalcTax_YN() As String
        Get
            Return m_CalcTax_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CalcTax_YN) Then
                m_CalcTax_YN = value
                NotifyPropertyChanged("CalcTax_YN")
            ElseIf Not String.IsNullOrEmpty(m_CalcTax_YN) And String.IsNullOrEmpty(value) Then
                m_CalcTax_YN = value
                NotifyPropertyChanged("CalcTax_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CalcTax_YN) AndAlso Not value.Equals(m_CalcTax_YN) Then
                m_CalcTax_YN = value
                NotifyPropertyChanged("CalcTax_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Validate reacts to this property name by running UpdateTotals unless the invoice is CLOSED.
    ''' </summary>
    Public Property ref_discount_level_id() As Nullable(Of Decimal)
        Get
            If Not m_ref_discount_level_id.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_ref_discount_level_id.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_ref_discount_level_id.HasValue Then
                m_ref_discount_level_id = value
                NotifyPropertyChanged("ref_discount_level_id")
            ElseIf m_ref_discount_level_id.HasValue And Not value.HasValue Then
                m_ref_discount_level_id = value
                NotifyPropertyChanged("ref_discount_level_id")
            ElseIf value.HasValue AndAlso m_ref_discount_level_id.HasValue AndAlso Not value.Equals(m_ref_discount_level_id) Then
                m_ref_discount_level_id = value
                NotifyPropertyChanged("ref_discount_level_id")
            End If
        End Set
    End Property
    Public Property Discount_Amnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_Discount_Amnt_NR.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Discount_Amnt_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Discount_Amnt_NR.HasValue Then
                m_Discount_Amnt_NR = value
                NotifyPropertyChanged("Discount_Amnt_NR")
            ElseIf m_Discount_Amnt_NR.HasValue And Not value.HasValue Then
                m_Discount_Amnt_NR = value
                NotifyPropertyChanged("Discount_Amnt_NR")
            ElseIf value.HasValue AndAlso m_Discount_Amnt_NR.HasValue AndAlso Not value.Equals(m_Discount_Amnt_NR) Then
                m_Discount_Amnt_NR = value
                NotifyPropertyChanged("Discount_Amnt_NR")
            End If
        End Set
    End Property
    Public Property Ref_Discount_Type_CD() As String
        Get
            Return m_Ref_Discount_Type_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Discount_Type_CD) Then
                m_Ref_Discount_Type_CD = value
                NotifyPropertyChanged("Ref_Discount_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Discount_Type_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Discount_Type_CD = value
                NotifyPropertyChanged("Ref_Discount_Type_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Discount_Type_CD) AndAlso Not value.Equals(m_Ref_Discount_Type_CD) Then
                m_Ref_Discount_Type_CD = value
                NotifyPropertyChanged("Ref_Discount_Type_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored total that UpdateTotals writes as active line prices plus Tax_NR. The computed
    ''' InvoiceTotal and GrandInvoiceTotal do not read it.
    ''' </summary>
    Public Property invoice_total_nr() As Nullable(Of Decimal)
        Get
            If Not m_invoice_total_nr.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_invoice_total_nr.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_invoice_total_nr.HasValue Then
                m_invoice_total_nr = value
                NotifyPropertyChanged("invoice_total_nr")
            ElseIf m_invoice_total_nr.HasValue And Not value.HasValue Then
                m_invoice_total_nr = value
                NotifyPropertyChanged("invoice_total_nr")
            ElseIf value.HasValue AndAlso m_invoice_total_nr.HasValue AndAlso Not value.Equals(m_invoice_total_nr) Then
                m_invoice_total_nr = value
                NotifyPropertyChanged("invoice_total_nr")
            End If
        End Set
    End Property
    Public Property Web_Status_CD() As String
        Get
            Return m_Web_Status_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Status_CD) Then
                m_Web_Status_CD = value
                NotifyPropertyChanged("Web_Status_CD")
            ElseIf Not String.IsNullOrEmpty(m_Web_Status_CD) And String.IsNullOrEmpty(value) Then
                m_Web_Status_CD = value
                NotifyPropertyChanged("Web_Status_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Status_CD) AndAlso Not value.Equals(m_Web_Status_CD) Then
                m_Web_Status_CD = value
                NotifyPropertyChanged("Web_Status_CD")
            End If
        End Set
    End Property
    Public Property Tax_Provider_ID_TX() As String
        Get
            Return m_Tax_Provider_ID_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_Provider_ID_TX) Then
                m_Tax_Provider_ID_TX = value
                NotifyPropertyChanged("Tax_Provider_ID_TX")
            ElseIf Not String.IsNullOrEmpty(m_Tax_Provider_ID_TX) And String.IsNullOrEmpty(value) Then
                m_Tax_Provider_ID_TX = value
                NotifyPropertyChanged("Tax_Provider_ID_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_Provider_ID_TX) AndAlso Not value.Equals(m_Tax_Provider_ID_TX) Then
                m_Tax_Provider_ID_TX = value
                NotifyPropertyChanged("Tax_Provider_ID_TX")
            End If
        End Set
    End Property
    Public Property TaxProviderUpdated_YN() As String
        Get
            Return m_TaxProviderUpdated_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_TaxProviderUpdated_YN) Then
                m_TaxProviderUpdated_YN = value
                NotifyPropertyChanged("TaxProviderUpdated_YN")
            ElseIf Not String.IsNullOrEmpty(m_TaxProviderUpdated_YN) And String.IsNullOrEmpty(value) Then
                m_TaxProviderUpdated_YN = value
                NotifyPropertyChanged("TaxProviderUpdated_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_TaxProviderUpdated_YN) AndAlso Not value.Equals(m_TaxProviderUpdated_YN) Then
                m_TaxProviderUpdated_YN = value
                NotifyPropertyChanged("TaxProviderUpdated_YN")
            End If
        End Set
    End Property
    Public Property TaxProviderExemptID() As Nullable(Of Decimal)
        Get
            If Not m_TaxProviderExemptID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_TaxProviderExemptID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_TaxProviderExemptID.HasValue Then
                m_TaxProviderExemptID = value
                NotifyPropertyChanged("TaxProviderExemptID")
            ElseIf m_TaxProviderExemptID.HasValue And Not value.HasValue Then
                m_TaxProviderExemptID = value
                NotifyPropertyChanged("TaxProviderExemptID")
            ElseIf value.HasValue AndAlso m_TaxProviderExemptID.HasValue AndAlso Not value.Equals(m_TaxProviderExemptID) Then
                m_TaxProviderExemptID = value
                NotifyPropertyChanged("TaxProviderExemptID")
            End If
        End Set
    End Property
    Public Property Fin_Charge_Inv_TX() As String
        Get
            Return m_Fin_Charge_Inv_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fin_Charge_Inv_TX) Then
                m_Fin_Charge_Inv_TX = value
                NotifyPropertyChanged("Fin_Charge_Inv_TX")
            ElseIf Not String.IsNullOrEmpty(m_Fin_Charge_Inv_TX) And String.IsNullOrEmpty(value) Then
                m_Fin_Charge_Inv_TX = value
                NotifyPropertyChanged("Fin_Charge_Inv_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fin_Charge_Inv_TX) AndAlso Not value.Equals(m_Fin_Charge_Inv_TX) Then
                m_Fin_Charge_Inv_TX = value
                NotifyPropertyChanged("Fin_Charge_Inv_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' AmountDue subtracts it, and Payments reports it, only while PaymentTotal is empty or zero.
    ''' </summary>
    Public Property PrePayments() As Nullable(Of Decimal)
        Get
            If Not m_PrePayments.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_PrePayments.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_PrePayments.HasValue Then
                m_PrePayments = value
                NotifyPropertyChanged("PrePayments")
            ElseIf m_PrePayments.HasValue And Not value.HasValue Then
                m_PrePayments = value
                NotifyPropertyChanged("PrePayments")
            ElseIf value.HasValue AndAlso m_PrePayments.HasValue AndAlso Not value.Equals(m_PrePayments) Then
                m_PrePayments = value
                NotifyPropertyChanged("PrePayments")
            End If
        End Set
    End Property
    ''' <summary>
    ''' In AmountDue and Payments it takes precedence over PrePayments whenever it is non-zero.
    ''' </summary>
    Public Property PaymentTotal() As Nullable(Of Decimal)
        Get
            If Not m_PaymentTotal.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_PaymentTotal.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_PaymentTotal.HasValue Then
                m_PaymentTotal = value
                NotifyPropertyChanged("PaymentTotal")
            ElseIf m_PaymentTotal.HasValue And Not value.HasValue Then
                m_PaymentTotal = value
                NotifyPropertyChanged("PaymentTotal")
            ElseIf value.HasValue AndAlso m_PaymentTotal.HasValue AndAlso Not value.Equals(m_PaymentTotal) Then
                m_PaymentTotal = value
                NotifyPropertyChanged("PaymentTotal")
            End If
        End Set
    End Property
    Public Property SalePerson() As String
        Get
            Return m_SalePerson
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SalePerson) Then
                m_SalePerson = value
                NotifyPropertyChanged("SalePerson")
            ElseIf Not String.IsNullOrEmpty(m_SalePerson) And String.IsNullOrEmpty(value) Then
                m_SalePerson = value
                NotifyPropertyChanged("SalePerson")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SalePerson) AndAlso Not value.Equals(m_SalePerson) Then
                m_SalePerson = value
                NotifyPropertyChanged("SalePerson")
            End If
        End Set
    End Property
    Public Property Card_Name_TX() As String
        Get
            Return m_Card_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_Name_TX) Then
                m_Card_Name_TX = value
                NotifyPropertyChanged("Card_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Card_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Card_Name_TX = value
                NotifyPropertyChanged("Card_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Card_Name_TX) AndAlso Not value.Equals(m_Card_Name_TX) Then
                m_Card_Name_TX = value
                NotifyPropertyChanged("Card_Name_TX")
            End If
        End Set
    End Property
    Public Property Card_TX() As String
        Get
            Return m_Card_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_TX) Then
                m_Card_TX = value
                NotifyPropertyChanged("Card_TX")
            ElseIf Not String.IsNullOrEmpty(m_Card_TX) And String.IsNullOrEmpty(value) Then
                m_Card_TX = value
                NotifyPropertyChanged("Card_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Card_TX) AndAlso Not value.Equals(m_Card_TX) Then
                m_Card_TX = value
                NotifyPropertyChanged("Card_TX")
            End If
        End Set
    End Property
    Public Property ShipVia() As String
        Get
            Return m_ShipVia
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ShipVia) Then
                m_ShipVia = value
                NotifyPropertyChanged("ShipVia")
            ElseIf Not String.IsNullOrEmpty(m_ShipVia) And String.IsNullOrEmpty(value) Then
                m_ShipVia = value
                NotifyPropertyChanged("ShipVia")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ShipVia) AndAlso Not value.Equals(m_ShipVia) Then
                m_ShipVia = value
                NotifyPropertyChanged("ShipVia")
            End If
        End Set
    End Property
    Public Property Terms_Name_TX() As String
        Get
            Return m_Terms_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Terms_Name_TX) Then
                m_Terms_Name_TX = value
                NotifyPropertyChanged("Terms_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Terms_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Terms_Name_TX = value
                NotifyPropertyChanged("Terms_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Terms_Name_TX) AndAlso Not value.Equals(m_Terms_Name_TX) Then
                m_Terms_Name_TX = value
                NotifyPropertyChanged("Terms_Name_TX")
            End If
        End Set
    End Property
    Public Property CustsGroup() As String
        Get
            Return m_CustsGroup
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CustsGroup) Then
                m_CustsGroup = value
                NotifyPropertyChanged("CustsGroup")
            ElseIf Not String.IsNullOrEmpty(m_CustsGroup) And String.IsNullOrEmpty(value) Then
                m_CustsGroup = value
                NotifyPropertyChanged("CustsGroup")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CustsGroup) AndAlso Not value.Equals(m_CustsGroup) Then
                m_CustsGroup = value
                NotifyPropertyChanged("CustsGroup")
            End If
        End Set
    End Property
    Public Property Ref_Kitchen_Status_CD() As String
        Get
            Return m_Ref_Kitchen_Status_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Kitchen_Status_CD) Then
                m_Ref_Kitchen_Status_CD = value
                NotifyPropertyChanged("Ref_Kitchen_Status_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Kitchen_Status_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Kitchen_Status_CD = value
                NotifyPropertyChanged("Ref_Kitchen_Status_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Kitchen_Status_CD) AndAlso Not value.Equals(m_Ref_Kitchen_Status_CD) Then
                m_Ref_Kitchen_Status_CD = value
                NotifyPropertyChanged("Ref_Kitchen_Status_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each Original property returns the m_Org snapshot from the last AcceptChanges. Later edits
    ''' and CancelEdit do not change it, and before any AcceptChanges it is Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalInvoice_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Invoice_Sts_CD() As String
        Get
            Return m_OrgRef_Invoice_Sts_CD
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Ship_CD() As String
        Get
            Return m_OrgRef_Ship_CD
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Terms_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Terms_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCust_PO_TX() As String
        Get
            Return m_OrgCust_PO_TX
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalInvoice_DT() As Nullable(Of Date)
        Get
            Return m_OrgInvoice_DT
        End Get
    End Property
    Public ReadOnly Property OriginalShip_DT() As Nullable(Of Date)
        Get
            Return m_OrgShip_DT
        End Get
    End Property
    Public ReadOnly Property OriginalDue_DT() As Nullable(Of Date)
        Get
            Return m_OrgDue_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalBill_To_Name_TX() As String
        Get
            Return m_OrgBill_To_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalBill_To_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgBill_To_Address_ID
        End Get
    End Property
    Public ReadOnly Property OriginalShip_To_Name_TX() As String
        Get
            Return m_OrgShip_To_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalShip_To_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgShip_To_Address_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStatus() As String
        Get
            Return m_OrgStatus
        End Get
    End Property
    Public ReadOnly Property OriginalInvoice_Header_Message_TX() As String
        Get
            Return m_OrgInvoice_Header_Message_TX
        End Get
    End Property
    Public ReadOnly Property OriginalShip_To_Address_TX() As String
        Get
            Return m_OrgShip_To_Address_TX
        End Get
    End Property
    Public ReadOnly Property OriginalShip_To_City_TX() As String
        Get
            Return m_OrgShip_To_City_TX
        End Get
    End Property
    Public ReadOnly Property OriginalShip_To_State_TX() As String
        Get
            Return m_OrgShip_To_State_TX
        End Get
    End Property
    Public ReadOnly Property OriginalShip_To_Zip_TX() As String
        Get
            Return m_OrgShip_To_Zip_TX
        End Get
    End Property
    Public ReadOnly Property OriginalShip_To_Country_TX() As String
        Get
            Return m_OrgShip_To_Country_TX
        End Get
    End Property
    Public ReadOnly Property OriginalBill_To_Address_TX() As String
        Get
            Return m_OrgBill_To_Address_TX
        End Get
    End Property
    Public ReadOnly Property OriginalBill_To_City_TX() As String
        Get
            Return m_OrgBill_To_City_TX
        End Get
    End Property
    Public ReadOnly Property OriginalBill_To_State_TX() As String
        Get
            Return m_OrgBill_To_State_TX
        End Get
    End Property
    Public ReadOnly Property OriginalBill_To_Zip_TX() As String
        Get
            Return m_OrgBill_To_Zip_TX
        End Get
    End Property
    Public ReadOnly Property OriginalBill_To_Country_TX() As String
        Get
            Return m_OrgBill_To_Country_TX
        End Get
    End Property
    Public ReadOnly Property OriginalFullName() As String
        Get
            Return m_OrgFullName
        End Get
    End Property
    Public ReadOnly Property OriginalTaxable_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgTaxable_Amnt_NR
        End Get
    End Property
    Public ReadOnly Property OriginalNon_Taxable_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgNon_Taxable_Amnt_NR
        End Get
    End Property
    Public ReadOnly Property OriginalSale_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSale_ID
        End Get
    End Property
    Public ReadOnly Property OriginalNote_TX() As String
        Get
            Return m_OrgNote_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCust_Card_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_Card_ID
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_Notes_TX() As String
        Get
            Return m_OrgOrder_Notes_TX
        End Get
    End Property
    Public ReadOnly Property OriginalInvoiceNo_TX() As String
        Get
            Return m_OrgInvoiceNo_TX
        End Get
    End Property
    Public ReadOnly Property OriginalPack_DT() As Nullable(Of Date)
        Get
            Return m_OrgPack_DT
        End Get
    End Property
    Public ReadOnly Property OriginalPack_BY() As String
        Get
            Return m_OrgPack_BY
        End Get
    End Property
    Public ReadOnly Property OriginalInvoice_Discount_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_Discount_NR
        End Get
    End Property
    Public ReadOnly Property OriginalEnteredBy_User_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgEnteredBy_User_ID
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_DT() As Nullable(Of Date)
        Get
            Return m_OrgOrder_DT
        End Get
    End Property
    Public ReadOnly Property OriginalRequestedShip_DT() As Nullable(Of Date)
        Get
            Return m_OrgRequestedShip_DT
        End Get
    End Property
    Public ReadOnly Property OriginalShip_Contact_TX() As String
        Get
            Return m_OrgShip_Contact_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWeb_Link_ID() As String
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property
    ''' <summary>
    ''' Comparing this with Tax_NR shows whether a tax read has changed the stored tax since the
    ''' last accept.
    ''' </summary>
    Public ReadOnly Property OriginalTax_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgTax_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCalcTax_YN() As String
        Get
            Return m_OrgCalcTax_YN
        End Get
    End Property
    Public ReadOnly Property Originalref_discount_level_id() As Nullable(Of Decimal)
        Get
            Return m_Orgref_discount_level_id
        End Get
    End Property
    Public ReadOnly Property OriginalDiscount_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgDiscount_Amnt_NR
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Discount_Type_CD() As String
        Get
            Return m_OrgRef_Discount_Type_CD
        End Get
    End Property
    Public ReadOnly Property Originalinvoice_total_nr() As Nullable(Of Decimal)
        Get
            Return m_Orginvoice_total_nr
        End Get
    End Property
    Public ReadOnly Property OriginalWeb_Status_CD() As String
        Get
            Return m_OrgWeb_Status_CD
        End Get
    End Property
    Public ReadOnly Property OriginalTax_Provider_ID_TX() As String
        Get
            Return m_OrgTax_Provider_ID_TX
        End Get
    End Property
    Public ReadOnly Property OriginalTaxProviderUpdated_YN() As String
        Get
            Return m_OrgTaxProviderUpdated_YN
        End Get
    End Property
    Public ReadOnly Property OriginalTaxProviderExemptID() As Nullable(Of Decimal)
        Get
            Return m_OrgTaxProviderExemptID
        End Get
    End Property
    Public ReadOnly Property OriginalFin_Charge_Inv_TX() As String
        Get
            Return m_OrgFin_Charge_Inv_TX
        End Get
    End Property
    Public ReadOnly Property OriginalPrePayments() As Nullable(Of Decimal)
        Get
            Return m_OrgPrePayments
        End Get
    End Property
    Public ReadOnly Property OriginalPaymentTotal() As Nullable(Of Decimal)
        Get
            Return m_OrgPaymentTotal
        End Get
    End Property
    Public ReadOnly Property OriginalSalePerson() As String
        Get
            Return m_OrgSalePerson
        End Get
    End Property
    Public ReadOnly Property OriginalCard_Name_TX() As String
        Get
            Return m_OrgCard_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCard_TX() As String
        Get
            Return m_OrgCard_TX
        End Get
    End Property
    Public ReadOnly Property OriginalShipVia() As String
        Get
            Return m_OrgShipVia
        End Get
    End Property
    Public ReadOnly Property OriginalTerms_Name_TX() As String
        Get
            Return m_OrgTerms_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCustsGroup() As String
        Get
            Return m_OrgCustsGroup
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Kitchen_Status_CD() As String
        Get
            Return m_OrgRef_Kitchen_Status_CD
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Boxes Invoice_ID. An empty Nullable boxes to a null reference, so an invoice without an ID
    ''' yields Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Invoice_ID
        End Get
    End Property

#Region "DTO Functions"

    ''' <summary>
    ''' Loads with Accept True, so the loaded values become the baseline that the Original
    ''' properties report.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoInvoice)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Copies a DTO into this object through the property setters between StartDataLoad and
    ''' EndDataLoad, optionally accepts, then merges the child line DTOs. Because the setters are
    ''' used, their rules apply: an empty string in the DTO does not replace a Nothing field, and a
    ''' Nothing does not replace an empty one.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoInvoice, ByVal Accept As Boolean)
        StartDataLoad()
        ' m_Dto is set first because LoadDataInChildDtos, at the end of this method, reads the
        ' detail array from it.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Invoice_ID = dto.Invoice_ID
        Cust_ID = dto.Cust_ID
        Ref_Invoice_Sts_CD = dto.Ref_Invoice_Sts_CD
        Ref_Ship_CD = dto.Ref_Ship_CD
        Ref_Terms_ID = dto.Ref_Terms_ID
        Cust_PO_TX = dto.Cust_PO_TX
        Store_ID = dto.Store_ID
        Invoice_DT = dto.Invoice_DT
        Ship_DT = dto.Ship_DT
        Due_DT = dto.Due_DT
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Bill_To_Name_TX = dto.Bill_To_Name_TX
        Bill_To_Address_ID = dto.Bill_To_Address_ID
        Ship_To_Name_TX = dto.Ship_To_Name_TX
        Ship_To_Address_ID = dto.Ship_To_Address_ID
        Status = dto.Status
        Invoice_Header_Message_TX = dto.Invoice_Header_Message_TX
        Ship_To_Address_TX = dto.Ship_To_Address_TX
        Ship_To_City_TX = dto.Ship_To_City_TX
        Ship_To_State_TX = dto.Ship_To_State_TX
        Ship_To_Zip_TX = dto.Ship_To_Zip_TX
        Ship_To_Country_TX = dto.Ship_To_Country_TX
        Bill_To_Address_TX = dto.Bill_To_Address_TX
        Bill_To_City_TX = dto.Bill_To_City_TX
        Bill_To_State_TX = dto.Bill_To_State_TX
        Bill_To_Zip_TX = dto.Bill_To_Zip_TX
        Bill_To_Country_TX = dto.Bill_To_Country_TX
        FullName = dto.FullName
        Taxable_Amnt_NR = dto.Taxable_Amnt_NR
        Non_Taxable_Amnt_NR = dto.Non_Taxable_Amnt_NR
        Sale_ID = dto.Sale_ID
        Note_TX = dto.Note_TX
        Cust_Card_ID = dto.Cust_Card_ID
        Order_Notes_TX = dto.Order_Notes_TX
        InvoiceNo_TX = dto.InvoiceNo_TX
        Pack_DT = dto.Pack_DT
        Pack_BY = dto.Pack_BY
        Invoice_Discount_NR = dto.Invoice_Discount_NR
        EnteredBy_User_ID = dto.EnteredBy_User_ID
        Order_DT = dto.Order_DT
        RequestedShip_DT = dto.RequestedShip_DT
        Ship_Contact_TX = dto.Ship_Contact_TX
        Web_Link_ID = dto.Web_Link_ID
        ' Tax_NR is loaded as stored. No tax calculation runs during the load; the line-based
        ' totals are computed only when they are read later.
        Tax_NR = dto.Tax_NR
        CalcTax_YN = dto.CalcTax_YN
        ref_discount_level_id = dto.ref_discount_level_id
        Discount_Amnt_NR = dto.Discount_Amnt_NR
        Ref_Discount_Type_CD = dto.Ref_Discount_Type_CD
        invoice_total_nr = dto.invoice_total_nr
        Web_Status_CD = dto.Web_Status_CD
        Tax_Provider_ID_TX = dto.Tax_Provider_ID_TX
        TaxProviderUpdated_YN = dto.TaxProviderUpdated_YN
        TaxProviderExemptID = dto.TaxProviderExemptID
        Fin_Charge_Inv_TX = dto.Fin_Charge_Inv_TX
        PrePayments = dto.PrePayments
        PaymentTotal = dto.PaymentTotal
        SalePerson = dto.SalePerson
        Card_Name_TX = dto.Card_Name_TX
        Card_TX = dto.Card_TX
        ShipVia = dto.ShipVia
        Terms_Name_TX = dto.Terms_Name_TX
        CustsGroup = dto.CustsGroup
        Ref_Kitchen_Status_CD = dto.Ref_Kitchen_Status_CD
        EndDataLoad()
        ' With Accept True the m_Org snapshot is taken before the child lines are merged. With
        ' Accept False the earlier snapshot stays, so the Original values still show the state
        ' from before the load.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO from the current values, replacing m_Dto, and finishes with GetChildDtos so
    ''' that only new, changed and deleted lines travel with it. Computed totals are not copied;
    ''' stored fields such as Tax_NR and invoice_total_nr are, and they carry whatever they last
    ''' held.
    ''' </summary>
    Public Function GetDto() As dtoInvoice
        m_Dto = New dtoInvoice
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted invoice is sent with IsInserted only and not
        ' also marked HasChanges. An object with neither flag leaves the DTO's flags at their
        ' defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Invoice_ID = Invoice_ID
        m_Dto.Cust_ID = Cust_ID
        m_Dto.Ref_Invoice_Sts_CD = Ref_Invoice_Sts_CD
        m_Dto.Ref_Ship_CD = Ref_Ship_CD
        m_Dto.Ref_Terms_ID = Ref_Terms_ID
        m_Dto.Cust_PO_TX = Cust_PO_TX
        m_Dto.Store_ID = Store_ID
        m_Dto.Invoice_DT = Invoice_DT
        m_Dto.Ship_DT = Ship_DT
        m_Dto.Due_DT = Due_DT
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Bill_To_Name_TX = Bill_To_Name_TX
        m_Dto.Bill_To_Address_ID = Bill_To_Address_ID
        m_Dto.Ship_To_Name_TX = Ship_To_Name_TX
        m_Dto.Ship_To_Address_ID = Ship_To_Address_ID
        m_Dto.Status = Status
        m_Dto.Invoice_Header_Message_TX = Invoice_Header_Message_TX
        m_Dto.Ship_To_Address_TX = Ship_To_Address_TX
        m_Dto.Ship_To_City_TX = Ship_To_City_TX
        m_Dto.Ship_To_State_TX = Ship_To_State_TX
        m_Dto.Ship_To_Zip_TX = Ship_To_Zip_TX
        m_Dto.Ship_To_Country_TX = Ship_To_Country_TX
        m_Dto.Bill_To_Address_TX = Bill_To_Address_TX
        m_Dto.Bill_To_City_TX = Bill_To_City_TX
        m_Dto.Bill_To_State_TX = Bill_To_State_TX
        m_Dto.Bill_To_Zip_TX = Bill_To_Zip_TX
        m_Dto.Bill_To_Country_TX = Bill_To_Country_TX
        m_Dto.FullName = FullName
        m_Dto.Taxable_Amnt_NR = Taxable_Amnt_NR
        m_Dto.Non_Taxable_Amnt_NR = Non_Taxable_Amnt_NR
        m_Dto.Sale_ID = Sale_ID
        m_Dto.Note_TX = Note_TX
        m_Dto.Cust_Card_ID = Cust_Card_ID
        m_Dto.Order_Notes_TX = Order_Notes_TX
        m_Dto.InvoiceNo_TX = InvoiceNo_TX
        m_Dto.Pack_DT = Pack_DT
        m_Dto.Pack_BY = Pack_BY
        m_Dto.Invoice_Discount_NR = Invoice_Discount_NR
        m_Dto.EnteredBy_User_ID = EnteredBy_User_ID
        m_Dto.Order_DT = Order_DT
        m_Dto.RequestedShip_DT = RequestedShip_DT
        m_Dto.Ship_Contact_TX = Ship_Contact_TX
        m_Dto.Web_Link_ID = Web_Link_ID
        m_Dto.Tax_NR = Tax_NR
        m_Dto.CalcTax_YN = CalcTax_YN
        m_Dto.ref_discount_level_id = ref_discount_level_id
        m_Dto.Discount_Amnt_NR = Discount_Amnt_NR
        m_Dto.Ref_Discount_Type_CD = Ref_Discount_Type_CD
        m_Dto.invoice_total_nr = invoice_total_nr
        m_Dto.Web_Status_CD = Web_Status_CD
        m_Dto.Tax_Provider_ID_TX = Tax_Provider_ID_TX
        m_Dto.TaxProviderUpdated_YN = TaxProviderUpdated_YN
        m_Dto.TaxProviderExemptID = TaxProviderExemptID
        m_Dto.Fin_Charge_Inv_TX = Fin_Charge_Inv_TX
        m_Dto.PrePayments = PrePayments
        m_Dto.PaymentTotal = PaymentTotal
        m_Dto.SalePerson = SalePerson
        m_Dto.Card_Name_TX = Card_Name_TX
        m_Dto.Card_TX = Card_TX
        m_Dto.ShipVia = ShipVia
        m_Dto.Terms_Name_TX = Terms_Name_TX
        m_Dto.CustsGroup = CustsGroup
        m_Dto.Ref_Kitchen_Status_CD = Ref_Kitchen_Status_CD
        ' Must stay after the new m_Dto is created, because GetChildDtos writes the detail array
        ' into m_Dto.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the header into a new Invoice through an object initializer, so each assignment runs
    ''' its property setter and notification. The copy gets a fresh DtoGUID but the same Invoice_ID.
    ''' It has no detail lines, no ParentList and no Original values, since AcceptChanges is not
    ''' called, and its selection flag starts False.
    ''' </summary>
    Public Function GetClone() As Invoice
        Return New Invoice With {.DtoGUID = Guid.NewGuid, .Invoice_ID = Invoice_ID, .Cust_ID = Cust_ID, .Ref_Invoice_Sts_CD = Ref_Invoice_Sts_CD, .Ref_Ship_CD = Ref_Ship_CD, .Ref_Terms_ID = Ref_Terms_ID, .Cust_PO_TX = Cust_PO_TX, .Store_ID = Store_ID, .Invoice_DT = Invoice_DT, .Ship_DT = Ship_DT, .Due_DT = Due_DT, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Bill_To_Name_TX = Bill_To_Name_TX, .Bill_To_Address_ID = Bill_To_Address_ID, .Ship_To_Name_TX = Ship_To_Name_TX, .Ship_To_Address_ID = Ship_To_Address_ID, .Status = Status, .Invoice_Header_Message_TX = Invoice_Header_Message_TX, .Ship_To_Address_TX = Ship_To_Address_TX, .Ship_To_City_TX = Ship_To_City_TX, .Ship_To_State_TX = Ship_To_State_TX, .Ship_To_Zip_TX = Ship_To_Zip_TX, .Ship_To_Country_TX = Ship_To_Country_TX, .Bill_To_Address_TX = Bill_To_Address_TX, .Bill_To_City_TX = Bill_To_City_TX, .Bill_To_State_TX = Bill_To_State_TX, .Bill_To_Zip_TX = Bill_To_Zip_TX, .Bill_To_Country_TX = Bill_To_Country_TX, .FullName = FullName, .Taxable_Amnt_NR = Taxable_Amnt_NR, .Non_Taxable_Amnt_NR = Non_Taxable_Amnt_NR, .Sale_ID = Sale_ID, .Note_TX = Note_TX, .Cust_Card_ID = Cust_Card_ID, .Order_Notes_TX = Order_Notes_TX, .InvoiceNo_TX = InvoiceNo_TX, .Pack_DT = Pack_DT, .Pack_BY = Pack_BY, .Invoice_Discount_NR = Invoice_Discount_NR, .EnteredBy_User_ID = EnteredBy_User_ID, .Order_DT = Order_DT, .RequestedShip_DT = RequestedShip_DT, .Ship_Contact_TX = Ship_Contact_TX, .Web_Link_ID = Web_Link_ID, .Tax_NR = Tax_NR, .CalcTax_YN = CalcTax_YN, .ref_discount_level_id = ref_discount_level_id, .Discount_Amnt_NR = Discount_Amnt_NR, .Ref_Discount_Type_CD = Ref_Discount_Type_CD, .invoice_total_nr = invoice_total_nr, .Web_Status_CD = Web_Status_CD, .Tax_Provider_ID_TX = Tax_Provider_ID_TX, .TaxProviderUpdated_YN = TaxProviderUpdated_YN, .TaxProviderExemptID = TaxProviderExemptID, .Fin_Charge_Inv_TX = Fin_Charge_Inv_TX, .PrePayments = PrePayments, .PaymentTotal = PaymentTotal, .SalePerson = SalePerson, .Card_Name_TX = Card_Name_TX, .Card_TX = Card_TX, .ShipVia = ShipVia, .Terms_Name_TX = Terms_Name_TX, .CustsGroup = CustsGroup, .Ref_Kitchen_Status_CD = Ref_Kitchen_Status_CD}
    End Function

#End Region
#End Region

End Class
