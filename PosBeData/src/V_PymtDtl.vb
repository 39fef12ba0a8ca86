Imports GalriVik
Imports PosCommon

''' <summary>
''' One payment-detail row. It holds three sets of values: the current ones, a snapshot for
''' cancelling an edit, and a baseline from the last AcceptChanges.
''' </summary>
Public Class V_PymtDtl
    Inherits BaseBizDataObject

    ''' <summary>
    ''' The selection flag is not part of the edit snapshots, the baseline, the DTO or the
    ''' clone.
    ''' </summary>
    Private m_Selected As Boolean

    ''' <summary>
    ''' Shared by every instance of this class. The keys are Integer while the IDs here are
    ''' Decimal, so each lookup converts the ID to Integer. When a cache is Nothing, every step
    ''' that uses it is skipped.
    ''' </summary>
    Public Shared InvoiceCache As Dictionary(Of Integer, Invoice)
    ''' <summary>
    ''' Read only by Total_NR and Unapplied_NR, and only with HouseCharge_Pymt_ID as the key. The
    ''' field is Shared and Public, so assigning or clearing it changes the result for every row at
    ''' once. When it is Nothing, Total_NR skips the unpaid step and, if the row has a house-charge
    ''' payment ID, goes straight to its database query.
    ''' </summary>
    Public Shared UnpaidInvoiceCache As Dictionary(Of Integer, V_UnpaidInvoice)

    ''' <summary>
    ''' New rows start active.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        ' This assignment goes through the Activ_YN setter, not the field. On a row whose field is
        ' still Nothing, "Y" counts as a change, so PropertyChanged fires for Activ_YN. If the
        ' field already reads "Y", nothing is raised.
        Me.Activ_YN = "Y"

    End Sub

#Region " Properites "

    ''' <summary>
    ''' The name match ignores case. A Nothing name fails the first test, because VB compares
    ''' Nothing equal to an empty string. Example: "Check" with check number 1042 gives "Check:
    ''' 1042". Any other name comes back unchanged, even when it is Nothing.
    ''' </summary>
    Public ReadOnly Property PaymentNameWithCheckNo As String
        Get
            ' Every test is joined with AndAlso, so ToUpper is reached only for a non-empty name.
            ' Any casing matches: "check", "CHECK" and "Check" all qualify. The returned text
            ' keeps the stored casing, so "check" with number 7 gives "check: 7". A check with an
            ' empty or Nothing number skips the suffix and returns just the name, for example
            ' "Check".
            If Me.Sale_Pay_Name_TX <> String.Empty AndAlso Me.Sale_Pay_Name_TX.ToUpper() = "CHECK" AndAlso Me.Check_TX <> String.Empty Then
                ' The name comes first and the number second, separated by a colon and a space.
                ' The number is inserted as text exactly as stored, with no trimming.
                Return String.Format("{0}: {1}", Me.Sale_Pay_Name_TX, Me.Check_TX)
            End If

            Return Me.Sale_Pay_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' The payment-side sale number wins when it is set. Otherwise the charge-side number is
    ''' used, and reading it when it too is empty throws InvalidOperationException. The Decimal
    ''' is turned into a String on return.
    ''' </summary>
    Public ReadOnly Property POS_Sale_NR As String
        Get
            ' HasValue is tested first, and AndAlso stops .Value from being read when no
            ' payment-side number exists. The second test works on the number after conversion to
            ' text, so any stored value passes, including 0, which becomes "0".
            If HousePymtPOS_Sale_NR.HasValue AndAlso Not String.IsNullOrEmpty(HousePymtPOS_Sale_NR.Value) Then
                ' The Decimal keeps its scale when converted, so a stored 1042.00 reads back as
                ' "1042.00", not "1042". The separator follows the current culture.
                Return HousePymtPOS_Sale_NR.Value
            Else
                ' Taken whenever the payment-side number is absent. The charge-side number is
                ' converted to text the same way, so 87 becomes "87".
                Return HouseChargePOS_Sale_NR.Value
            End If
        End Get
    End Property

    ''' <summary>
    ''' Falls back to the payment's own name when the sale name is Nothing or empty.
    ''' </summary>
    Public ReadOnly Property Pay_Name_TX As String
        Get
            ' An empty sale name counts as missing, just like Nothing, so "" falls through to the
            ' payment's own name.
            If Me.Sale_Pay_Name_TX IsNot Nothing AndAlso Not String.IsNullOrEmpty(Me.Sale_Pay_Name_TX) Then
                Return Me.Sale_Pay_Name_TX
            Else
                ' There is no further fallback. When both names are missing, the result is
                ' whatever Pymt_Pay_Name_TX holds, Nothing or "".
                Return Me.Pymt_Pay_Name_TX
            End If
        End Get
    End Property

    ''' <summary>
    ''' Works out the invoice total by trying sources in a fixed order: the house-charge invoice
    ''' in InvoiceCache, then the prepayment invoice in InvoiceCache, then the unpaid-invoice
    ''' entry keyed by HouseCharge_Pymt_ID, and last a database query for that payment. The
    ''' first source that matches wins, so a row carrying both a house-charge and a prepayment
    ''' invoice reports the house-charge one. Whenever no value is found the result is 0,
    ''' because Nothing becomes 0 for Decimal.
    ''' </summary>
    Public ReadOnly Property Total_NR() As Decimal
        Get
            ' Both conditions are needed before the lookup. HasValue guards the .Value read, and
            ' the null test guards ContainsKey. If either fails, or the ID is not a key, control
            ' drops to the prepayment step instead of returning.
            If HouseChargeInvoiceID.HasValue AndAlso InvoiceCache IsNot Nothing Then
                ' ContainsKey receives the Decimal ID narrowed to Integer, so 1042D becomes key
                ' 1042. A fractional ID rounds to the nearest whole number with ties to even, so
                ' 12.5 looks up 12. An ID beyond the Integer range throws OverflowException rather
                ' than counting as a miss.
                If InvoiceCache.ContainsKey(HouseChargeInvoiceID.Value) Then
                    ' The indexer narrows the ID again in the same way, so it reads the same entry
                    ' ContainsKey just found.
                    Dim objInvc As Invoice = InvoiceCache(HouseChargeInvoiceID.Value)

                    ' A stored invoice total wins over the computed TotalInvoice. Unlike the
                    ' unpaid and query steps below, no absolute value is taken here, so a stored
                    ' -30.00 comes back as -30.00.
                    If objInvc.invoice_total_nr.HasValue Then
                        Return objInvc.invoice_total_nr.Value
                    Else
                        ' Used only when the cached invoice has no stored total. The computed
                        ' value is returned as it comes, sign included.
                        Return objInvc.TotalInvoice
                    End If
                End If
            End If

            ' Reached only when the house-charge step returned nothing. For example, if
            ' HouseChargeInvoiceID 7 is not cached and PrePayment_Invoice_ID 9 is cached with a
            ' stored total of 120.00, the result is 120.00.
            If Me.PrePayment_Invoice_ID.HasValue AndAlso InvoiceCache IsNot Nothing Then
                If InvoiceCache.ContainsKey(Me.PrePayment_Invoice_ID.Value) Then
                    ' The prepayment ID is narrowed to an Integer key in the same way as the
                    ' house-charge ID.
                    Dim objInvc As Invoice = InvoiceCache(Me.PrePayment_Invoice_ID.Value)

                    If objInvc.invoice_total_nr.HasValue Then
                        ' As in the house-charge step, the stored total is returned with its sign.
                        Return objInvc.invoice_total_nr.Value
                    Else
                        Return objInvc.TotalInvoice
                    End If
                End If
            End If

            ' The unpaid cache is keyed by the house-charge payment ID, not by an invoice ID.
            If HouseCharge_Pymt_ID.HasValue AndAlso UnpaidInvoiceCache IsNot Nothing Then
                ' The payment ID is narrowed to Integer here just as the invoice IDs are. Payment
                ' and invoice numbers cannot collide, because they live in different dictionaries.
                If UnpaidInvoiceCache.ContainsKey(HouseCharge_Pymt_ID.Value) Then
                    ' Only the entry's invoice total is used by Total_NR. Its Payments_NR plays no
                    ' part here.
                    Dim objInvc As V_UnpaidInvoice = UnpaidInvoiceCache(HouseCharge_Pymt_ID.Value)

                    If objInvc.invoice_total_nr.HasValue Then
                        ' Payment-side totals are reported as a positive amount, for example
                        ' -45.50 becomes 45.50.
                        Return Math.Abs(objInvc.invoice_total_nr.Value)
                    End If

                    ' An unpaid entry without a total stops the search here with 0. The
                    ' payment query below is never tried for that ID.
                    Return Nothing
                End If
            End If

            ' This last step reads through ParentList.DataManager, so the row must belong to a
            ' collection before Total_NR reaches it. Each read that gets this far runs a new
            ' query. Nothing is kept between reads.
            If HouseCharge_Pymt_ID.HasValue Then
                ' PymtCollection is a separate type from V_PymtDtlCollection. Only the DataManager
                ' is taken from the parent list, and the rows loaded here stay in this local
                ' collection, which goes out of scope when the getter ends.
                Dim objPymts As New PymtCollection(Me.ParentList.DataManager)
                ' The filter has to be set on the query before LoadDataUsingQuery runs, because
                ' that call executes the query built here.
                objPymts.Query.SetWhere_Pymt_ID_Equals(HouseCharge_Pymt_ID.Value)
                ' Runs the filtered query and fills objPymts. A filter that matches nothing leaves
                ' Count at 0.
                objPymts.LoadDataUsingQuery()

                ' If no payment row is found, or it has no amount, control runs off the end of
                ' the getter and the total is 0.
                If objPymts.Count > 0 Then
                    ' Only the first loaded row is read. If the filter matches more than one, the
                    ' rest are ignored, and a first row without an amount is treated like no row
                    ' at all.
                    If objPymts(0).Amnt_NR.HasValue Then
                        ' A payment of -45.50 is reported as 45.50, which matches the sign
                        ' handling of the unpaid step above.
                        Return Math.Abs(objPymts(0).Amnt_NR.Value)
                    End If
                End If
            Else
                ' Reached only when HouseCharge_Pymt_ID is empty. A row whose only link is an
                ' uncached prepayment invoice ends here with 0 and never queries.
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Works out the invoice balance as total minus payments. It uses the same first two cache
    ''' steps as Total_NR, then the unpaid cache. Unlike Total_NR it never queries the database
    ''' and never takes an absolute value. Example: total 150.00 with payments of 40.00 gives
    ''' 110.00, and an unpaid entry with total -80.00 and no payments gives -80.00. When no
    ''' cache holds a match the result is 0.
    ''' </summary>
    Public ReadOnly Property Unapplied_NR() As Decimal
        Get
            ' The guards, key conversion and step order match Total_NR, so a row with both invoice
            ' IDs subtracts against the house-charge invoice whenever that one is cached.
            If HouseChargeInvoiceID.HasValue AndAlso InvoiceCache IsNot Nothing Then
                If InvoiceCache.ContainsKey(HouseChargeInvoiceID.Value) Then
                    Dim objInvc As Invoice = InvoiceCache(HouseChargeInvoiceID.Value)
                    ' Missing payments count as zero. The value is held as Object, so the
                    ' subtraction below is resolved at run time.
                    Dim objPayments As Object = If(objInvc.Payments, 0)

                    ' The stored total wins over TotalInvoice, as in Total_NR.
                    If objInvc.invoice_total_nr.HasValue Then
                        ' Decimal minus Object is resolved at run time. The Object holds either
                        ' the invoice's Payments value or 0, and the difference is converted back
                        ' to Decimal on return. For example, a total of 200.00 with no payments
                        ' gives 200.00.
                        Return objInvc.invoice_total_nr.Value - objPayments
                    Else
                        ' TotalInvoice is used only when no stored total exists, and the same
                        ' run-time subtraction applies.
                        Return objInvc.TotalInvoice - objPayments
                    End If
                End If
            End If

            ' Tried only when the house-charge step found no cached invoice. A prepayment invoice
            ' is then handled the same way.
            If Me.PrePayment_Invoice_ID.HasValue AndAlso InvoiceCache IsNot Nothing Then
                If InvoiceCache.ContainsKey(Me.PrePayment_Invoice_ID.Value) Then
                    Dim objInvc As Invoice = InvoiceCache(Me.PrePayment_Invoice_ID.Value)
                    ' Payments falls back to 0 here too, so an invoice with total 60.00 and no
                    ' payments gives 60.00.
                    Dim objPayments As Object = If(objInvc.Payments, 0)

                    If objInvc.invoice_total_nr.HasValue Then
                        ' For example, a stored total of 90.00 with payments of 100.00 gives
                        ' -10.00. Overpayment shows as a negative balance because no absolute
                        ' value is taken.
                        Return objInvc.invoice_total_nr.Value - objPayments
                    Else
                        ' A computed TotalInvoice of 75.00 with payments of 75.00 gives 0, the
                        ' same result a missing invoice produces. A zero here does not tell the
                        ' two cases apart.
                        Return objInvc.TotalInvoice - objPayments
                    End If
                End If
            End If

            ' This is where the two totals can disagree. An entry with total -80.00 and payments
            ' -30.00 gives -50.00 here, while Total_NR reports 80.00 for the same entry.
            If HouseCharge_Pymt_ID.HasValue AndAlso UnpaidInvoiceCache IsNot Nothing Then
                If UnpaidInvoiceCache.ContainsKey(HouseCharge_Pymt_ID.Value) Then
                    ' Payments_NR is read only in this property. Total_NR ignores it.
                    Dim objInvc As V_UnpaidInvoice = UnpaidInvoiceCache(HouseCharge_Pymt_ID.Value)

                    If objInvc.invoice_total_nr.HasValue Then
                        ' A missing Payments_NR counts as zero, so only the invoice total has
                        ' to be present.
                        Return objInvc.invoice_total_nr.Value - objInvc.Payments_NR.GetValueOrDefault()
                    Else
                        ' An unpaid entry without a total ends the search with 0. No later step
                        ' could supply a value, because Unapplied_NR never queries.
                        Return Nothing
                    End If
                End If
            End If

            ' Reached when no cache holds a match, including when both caches are Nothing or the
            ' row has none of the three IDs.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' A plain flag with no change rule. Setting it never raises PropertyChanged, even when the
    ''' value flips from False to True.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(ByVal value As Boolean)
            m_Selected = value
        End Set
    End Property

    Private _Invoice As Invoice
    Public ReadOnly Property Invoice() As Invoice
        Get
            Return _Invoice
        End Get
    End Property
#End Region

#Region "Constructors"

    ''' <summary>
    ''' Used for new rows and by GetClone. Unlike the field-by-field constructor, it goes through
    ''' LoadNew and assigns no data fields itself.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        m_Selected = False

        ' LoadNew is inherited and runs inside the constructor. Whatever it sets is already in
        ' place before an object initializer, such as the one in GetClone, assigns values through
        ' the setters.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the fields directly, so no PropertyChanged is raised. Neither LoadNew nor
    ''' AcceptChanges is called, so the Original* properties stay empty until AcceptChanges
    ''' runs.
    ''' </summary>
    Public Sub New(ByVal nPymt_Dtl_ID As System.Nullable(Of Decimal), ByVal nAmnt_NR As System.Nullable(Of Decimal), ByVal nCreat_BY As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nActiv_YN As String, ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nRef_Sale_Pay_CD As String, ByVal nPymt_Pay_Name_TX As String, ByVal nPay_DT As System.Nullable(Of Date), ByVal nHousePymt_Sale_Dtl_ID As System.Nullable(Of Decimal), ByVal nHouseCharge_Pymt_ID As System.Nullable(Of Decimal), ByVal nHouseCharge_Return_Pymt_ID As System.Nullable(Of Decimal), ByVal nHouseChargeSale_ID As System.Nullable(Of Decimal), ByVal nHousePymtSale_ID As System.Nullable(Of Decimal), ByVal nHouseChargePOS_Sale_NR As System.Nullable(Of Decimal), ByVal nHousePymtPOS_Sale_NR As System.Nullable(Of Decimal), ByVal nHouseCharge_Accounting_Link_ID As String, ByVal nHousePymt_Accounting_Link_ID As String, ByVal nPrePayment_Invoice_ID As System.Nullable(Of Decimal), ByVal nPrePaymentInvoiceNo_TX As String, ByVal nHouseChargeInvoiceID As System.Nullable(Of Decimal), ByVal nHouseChargeInvoiceNo_TX As String, ByVal nHousePymtInvoiceID As System.Nullable(Of Decimal), ByVal nHousePaymentInvoiceNo_TX As String, ByVal nHousePymt_Pymt_ID As System.Nullable(Of Decimal), ByVal nCheck_TX As String, ByVal nSale_Pay_Name_TX As String, ByVal nDoc_Num_TX As String)
        ' Takes one argument per data field, in the order the fields are declared, and assigns
        ' each straight to its backing field.
        MyBase.New()

        m_Selected = False

        ' Values are stored without the setter comparisons, so Nothing and empty strings stay
        ' exactly as passed. For example, an empty nCheck_TX is kept as "", whereas the setter
        ' would leave a Nothing field as Nothing.
        m_Pymt_Dtl_ID = nPymt_Dtl_ID
        m_Amnt_NR = nAmnt_NR
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        ' Assigned after MyBase.New, so any earlier value is replaced. A Nothing argument leaves
        ' the row without the "Y" that LoadDefaults gives.
        m_Activ_YN = nActiv_YN
        m_Cust_ID = nCust_ID
        m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD
        m_Pymt_Pay_Name_TX = nPymt_Pay_Name_TX
        m_Pay_DT = nPay_DT
        m_HousePymt_Sale_Dtl_ID = nHousePymt_Sale_Dtl_ID
        ' Once this is set, the unpaid-cache and query steps of Total_NR apply to the row straight
        ' away.
        m_HouseCharge_Pymt_ID = nHouseCharge_Pymt_ID
        m_HouseCharge_Return_Pymt_ID = nHouseCharge_Return_Pymt_ID
        m_HouseChargeSale_ID = nHouseChargeSale_ID
        m_HousePymtSale_ID = nHousePymtSale_ID
        m_HouseChargePOS_Sale_NR = nHouseChargePOS_Sale_NR
        m_HousePymtPOS_Sale_NR = nHousePymtPOS_Sale_NR
        m_HouseCharge_Accounting_Link_ID = nHouseCharge_Accounting_Link_ID
        m_HousePymt_Accounting_Link_ID = nHousePymt_Accounting_Link_ID
        m_PrePayment_Invoice_ID = nPrePayment_Invoice_ID
        m_PrePaymentInvoiceNo_TX = nPrePaymentInvoiceNo_TX
        m_HouseChargeInvoiceID = nHouseChargeInvoiceID
        m_HouseChargeInvoiceNo_TX = nHouseChargeInvoiceNo_TX
        m_HousePymtInvoiceID = nHousePymtInvoiceID
        m_HousePaymentInvoiceNo_TX = nHousePaymentInvoiceNo_TX
        m_HousePymt_Pymt_ID = nHousePymt_Pymt_ID
        m_Check_TX = nCheck_TX
        m_Sale_Pay_Name_TX = nSale_Pay_Name_TX
        ' This is the last field assigned. DtoGUID and ParentList are not set by this constructor.
        m_Doc_Num_TX = nDoc_Num_TX

    End Sub
#End Region

#Region " Object Persistence "

    ''' <summary>
    ''' Friend, so the owning collection can set it directly. CancelEdit removes new rows from
    ''' this list, and Total_NR queries through its DataManager.
    ''' </summary>
    Friend m_ParentList As V_PymtDtlCollection

    ''' <summary>
    ''' Total_NR's query step and CancelEdit's removal both go through this reference.
    ''' </summary>
    Public Property ParentList() As V_PymtDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_PymtDtlCollection)
            ' The setter only stores the reference. It neither adds the row to the new collection
            ' nor removes it from an earlier one. After Nothing is assigned, CancelEdit skips its
            ' removal step.
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the Org fields that the Original* properties report.
    ''' After this, those properties match the current values until the next edit.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Strings are immutable and Nullable values are copied, so later edits to the current
        ' fields never reach this baseline.
        MyClass.m_OrgPymt_Dtl_ID = m_Pymt_Dtl_ID
        MyClass.m_OrgAmnt_NR = m_Amnt_NR
        MyClass.m_OrgCreat_BY = m_Creat_BY
        MyClass.m_OrgCreat_DT = m_Creat_DT
        MyClass.m_OrgMod_BY = m_Mod_BY
        MyClass.m_OrgMod_DT = m_Mod_DT
        MyClass.m_OrgActiv_YN = m_Activ_YN
        MyClass.m_OrgCust_ID = m_Cust_ID
        MyClass.m_OrgRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
        MyClass.m_OrgPymt_Pay_Name_TX = m_Pymt_Pay_Name_TX
        MyClass.m_OrgPay_DT = m_Pay_DT
        MyClass.m_OrgHousePymt_Sale_Dtl_ID = m_HousePymt_Sale_Dtl_ID
        MyClass.m_OrgHouseCharge_Pymt_ID = m_HouseCharge_Pymt_ID
        MyClass.m_OrgHouseCharge_Return_Pymt_ID = m_HouseCharge_Return_Pymt_ID
        MyClass.m_OrgHouseChargeSale_ID = m_HouseChargeSale_ID
        MyClass.m_OrgHousePymtSale_ID = m_HousePymtSale_ID
        MyClass.m_OrgHouseChargePOS_Sale_NR = m_HouseChargePOS_Sale_NR
        MyClass.m_OrgHousePymtPOS_Sale_NR = m_HousePymtPOS_Sale_NR
        MyClass.m_OrgHouseCharge_Accounting_Link_ID = m_HouseCharge_Accounting_Link_ID
        MyClass.m_OrgHousePymt_Accounting_Link_ID = m_HousePymt_Accounting_Link_ID
        MyClass.m_OrgPrePayment_Invoice_ID = m_PrePayment_Invoice_ID
        MyClass.m_OrgPrePaymentInvoiceNo_TX = m_PrePaymentInvoiceNo_TX
        MyClass.m_OrgHouseChargeInvoiceID = m_HouseChargeInvoiceID
        MyClass.m_OrgHouseChargeInvoiceNo_TX = m_HouseChargeInvoiceNo_TX
        MyClass.m_OrgHousePymtInvoiceID = m_HousePymtInvoiceID
        MyClass.m_OrgHousePaymentInvoiceNo_TX = m_HousePaymentInvoiceNo_TX
        MyClass.m_OrgHousePymt_Pymt_ID = m_HousePymt_Pymt_ID
        MyClass.m_OrgCheck_TX = m_Check_TX
        MyClass.m_OrgSale_Pay_Name_TX = m_Sale_Pay_Name_TX
        MyClass.m_OrgDoc_Num_TX = m_Doc_Num_TX
        ' The base class's AcceptChanges is called only after every field has been copied.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first BeginEdit of an edit takes the snapshot. Further calls before CancelEdit
    ''' leave it alone, so a cancel always rolls back to the state before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' In this class only CancelEdit clears m_Editing, and this AcceptChanges override does not
        ' touch it in its own code.
        If Not m_Editing Then
            ' Only the data fields are captured. DtoGUID, ParentList and IsDeleted are not part of
            ' the snapshot, so a cancel leaves them as they are.
            MyClass.m_OldPymt_Dtl_ID = m_Pymt_Dtl_ID
            MyClass.m_OldAmnt_NR = m_Amnt_NR
            MyClass.m_OldCreat_BY = m_Creat_BY
            MyClass.m_OldCreat_DT = m_Creat_DT
            MyClass.m_OldMod_BY = m_Mod_BY
            MyClass.m_OldMod_DT = m_Mod_DT
            MyClass.m_OldActiv_YN = m_Activ_YN
            MyClass.m_OldCust_ID = m_Cust_ID
            MyClass.m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
            MyClass.m_OldPymt_Pay_Name_TX = m_Pymt_Pay_Name_TX
            MyClass.m_OldPay_DT = m_Pay_DT
            MyClass.m_OldHousePymt_Sale_Dtl_ID = m_HousePymt_Sale_Dtl_ID
            MyClass.m_OldHouseCharge_Pymt_ID = m_HouseCharge_Pymt_ID
            MyClass.m_OldHouseCharge_Return_Pymt_ID = m_HouseCharge_Return_Pymt_ID
            MyClass.m_OldHouseChargeSale_ID = m_HouseChargeSale_ID
            MyClass.m_OldHousePymtSale_ID = m_HousePymtSale_ID
            MyClass.m_OldHouseChargePOS_Sale_NR = m_HouseChargePOS_Sale_NR
            MyClass.m_OldHousePymtPOS_Sale_NR = m_HousePymtPOS_Sale_NR
            MyClass.m_OldHouseCharge_Accounting_Link_ID = m_HouseCharge_Accounting_Link_ID
            MyClass.m_OldHousePymt_Accounting_Link_ID = m_HousePymt_Accounting_Link_ID
            MyClass.m_OldPrePayment_Invoice_ID = m_PrePayment_Invoice_ID
            MyClass.m_OldPrePaymentInvoiceNo_TX = m_PrePaymentInvoiceNo_TX
            MyClass.m_OldHouseChargeInvoiceID = m_HouseChargeInvoiceID
            MyClass.m_OldHouseChargeInvoiceNo_TX = m_HouseChargeInvoiceNo_TX
            MyClass.m_OldHousePymtInvoiceID = m_HousePymtInvoiceID
            MyClass.m_OldHousePaymentInvoiceNo_TX = m_HousePaymentInvoiceNo_TX
            MyClass.m_OldHousePymt_Pymt_ID = m_HousePymt_Pymt_ID
            MyClass.m_OldCheck_TX = m_Check_TX
            MyClass.m_OldSale_Pay_Name_TX = m_Sale_Pay_Name_TX
            MyClass.m_OldDoc_Num_TX = m_Doc_Num_TX
        End If
        ' Set on every call, including calls that skip the snapshot block.
        MyClass.m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot by writing the fields directly. This bypasses the
    ''' setters, so no PropertyChanged is raised for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' With no edit open, the current values stay as they are, including any changes made
        ' through the setters.
        If m_Editing Then
            ' Each field returns to its snapshot value. For example, an Amnt_NR edited from 20.00
            ' to 25.00 after BeginEdit goes back to 20.00. Listeners bound to Amnt_NR still show
            ' 25.00 until they re-read it.
            m_Pymt_Dtl_ID = MyClass.m_OldPymt_Dtl_ID
            m_Amnt_NR = MyClass.m_OldAmnt_NR
            m_Creat_BY = MyClass.m_OldCreat_BY
            m_Creat_DT = MyClass.m_OldCreat_DT
            m_Mod_BY = MyClass.m_OldMod_BY
            m_Mod_DT = MyClass.m_OldMod_DT
            m_Activ_YN = MyClass.m_OldActiv_YN
            m_Cust_ID = MyClass.m_OldCust_ID
            m_Ref_Sale_Pay_CD = MyClass.m_OldRef_Sale_Pay_CD
            m_Pymt_Pay_Name_TX = MyClass.m_OldPymt_Pay_Name_TX
            m_Pay_DT = MyClass.m_OldPay_DT
            m_HousePymt_Sale_Dtl_ID = MyClass.m_OldHousePymt_Sale_Dtl_ID
            m_HouseCharge_Pymt_ID = MyClass.m_OldHouseCharge_Pymt_ID
            m_HouseCharge_Return_Pymt_ID = MyClass.m_OldHouseCharge_Return_Pymt_ID
            m_HouseChargeSale_ID = MyClass.m_OldHouseChargeSale_ID
            m_HousePymtSale_ID = MyClass.m_OldHousePymtSale_ID
            m_HouseChargePOS_Sale_NR = MyClass.m_OldHouseChargePOS_Sale_NR
            m_HousePymtPOS_Sale_NR = MyClass.m_OldHousePymtPOS_Sale_NR
            m_HouseCharge_Accounting_Link_ID = MyClass.m_OldHouseCharge_Accounting_Link_ID
            m_HousePymt_Accounting_Link_ID = MyClass.m_OldHousePymt_Accounting_Link_ID
            m_PrePayment_Invoice_ID = MyClass.m_OldPrePayment_Invoice_ID
            m_PrePaymentInvoiceNo_TX = MyClass.m_OldPrePaymentInvoiceNo_TX
            m_HouseChargeInvoiceID = MyClass.m_OldHouseChargeInvoiceID
            m_HouseChargeInvoiceNo_TX = MyClass.m_OldHouseChargeInvoiceNo_TX
            m_HousePymtInvoiceID = MyClass.m_OldHousePymtInvoiceID
            m_HousePaymentInvoiceNo_TX = MyClass.m_OldHousePaymentInvoiceNo_TX
            m_HousePymt_Pymt_ID = MyClass.m_OldHousePymt_Pymt_ID
            m_Check_TX = MyClass.m_OldCheck_TX
            m_Sale_Pay_Name_TX = MyClass.m_OldSale_Pay_Name_TX
            m_Doc_Num_TX = MyClass.m_OldDoc_Num_TX
        End If
        ' A row the base class marks as new is also dropped from its parent list. This happens
        ' even when no edit was open.
        If MyClass.m_NewObject Then
            If m_ParentList IsNot Nothing Then
                ' The row removes itself from the collection but keeps its m_ParentList reference
                ' afterwards.
                m_ParentList.Remove(Me)
            End If
        End If
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' The identifier that ties a row to its DTO. LoadDataFromDto copies it in, GetDto copies it
    ''' out, and GetClone gives the copy a fresh one.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' A plain property with no change rule, so assigning it raises no PropertyChanged.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Current values. CancelEdit and the constructors write these directly, and everything
    ''' else goes through the properties.
    ''' </summary>
    Private m_Pymt_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' This row's own amount. The amount Total_NR returns from its query comes from a
    ''' PymtCollection row, not from this field.
    ''' </summary>
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Activ_YN As String
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_Ref_Sale_Pay_CD As String
    Private m_Pymt_Pay_Name_TX As String
    Private m_Pay_DT As System.Nullable(Of Date)
    Private m_HousePymt_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_HouseCharge_Pymt_ID As System.Nullable(Of Decimal)
    Private m_HouseCharge_Return_Pymt_ID As System.Nullable(Of Decimal)
    Private m_HouseChargeSale_ID As System.Nullable(Of Decimal)
    Private m_HousePymtSale_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Held as Decimal but read as text through POS_Sale_NR, together with the payment-side number
    ''' below.
    ''' </summary>
    Private m_HouseChargePOS_Sale_NR As System.Nullable(Of Decimal)
    Private m_HousePymtPOS_Sale_NR As System.Nullable(Of Decimal)
    Private m_HouseCharge_Accounting_Link_ID As String
    Private m_HousePymt_Accounting_Link_ID As String
    Private m_PrePayment_Invoice_ID As System.Nullable(Of Decimal)
    Private m_PrePaymentInvoiceNo_TX As String
    Private m_HouseChargeInvoiceID As System.Nullable(Of Decimal)
    Private m_HouseChargeInvoiceNo_TX As String
    Private m_HousePymtInvoiceID As System.Nullable(Of Decimal)
    Private m_HousePaymentInvoiceNo_TX As String
    Private m_HousePymt_Pymt_ID As System.Nullable(Of Decimal)
    Private m_Check_TX As String
    Private m_Sale_Pay_Name_TX As String
    Private m_Doc_Num_TX As String

    ''' <summary>
    ''' Snapshot taken by BeginEdit and written back by CancelEdit.
    ''' </summary>
    Private m_OldPymt_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' These hold the values from the last BeginEdit until the next one. CancelEdit reads them but
    ''' does not clear them.
    ''' </summary>
    Private m_OldAmnt_NR As System.Nullable(Of Decimal)
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldActiv_YN As String
    Private m_OldCust_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Sale_Pay_CD As String
    Private m_OldPymt_Pay_Name_TX As String
    Private m_OldPay_DT As System.Nullable(Of Date)
    Private m_OldHousePymt_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OldHouseCharge_Pymt_ID As System.Nullable(Of Decimal)
    Private m_OldHouseCharge_Return_Pymt_ID As System.Nullable(Of Decimal)
    Private m_OldHouseChargeSale_ID As System.Nullable(Of Decimal)
    Private m_OldHousePymtSale_ID As System.Nullable(Of Decimal)
    Private m_OldHouseChargePOS_Sale_NR As System.Nullable(Of Decimal)
    Private m_OldHousePymtPOS_Sale_NR As System.Nullable(Of Decimal)
    Private m_OldHouseCharge_Accounting_Link_ID As String
    Private m_OldHousePymt_Accounting_Link_ID As String
    Private m_OldPrePayment_Invoice_ID As System.Nullable(Of Decimal)
    Private m_OldPrePaymentInvoiceNo_TX As String
    Private m_OldHouseChargeInvoiceID As System.Nullable(Of Decimal)
    Private m_OldHouseChargeInvoiceNo_TX As String
    Private m_OldHousePymtInvoiceID As System.Nullable(Of Decimal)
    Private m_OldHousePaymentInvoiceNo_TX As String
    Private m_OldHousePymt_Pymt_ID As System.Nullable(Of Decimal)
    Private m_OldCheck_TX As String
    Private m_OldSale_Pay_Name_TX As String
    Private m_OldDoc_Num_TX As String

    Public Property Pymt_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            ' Rebuilding the Nullable from its value gives the same number. Nullable is a value
            ' type, so each caller gets its own copy.
            If Not m_Pymt_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Pymt_Dtl_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' A change is stored and announced only in three cases: empty to value, value to
            ' empty, or one value to a different value. Setting the same value again raises no
            ' PropertyChanged. Every other Nullable property below follows the same rule.
            If value.HasValue And (Not m_Pymt_Dtl_ID.HasValue) Then
                m_Pymt_Dtl_ID = value
                ' The name passed must match the property name exactly, because listeners match on
                ' this string.
                NotifyPropertyChanged("Pymt_Dtl_ID")
            ElseIf m_Pymt_Dtl_ID.HasValue And (Not value.HasValue) Then
                m_Pymt_Dtl_ID = value
                NotifyPropertyChanged("Pymt_Dtl_ID")
            ElseIf value.HasValue AndAlso m_Pymt_Dtl_ID.HasValue AndAlso Not value.Equals(m_Pymt_Dtl_ID) Then
                m_Pymt_Dtl_ID = value
                NotifyPropertyChanged("Pymt_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Amnt_NR.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Clearing a stored amount to Nothing is a change and raises PropertyChanged. Nothing
            ' over Nothing raises nothing.
            If value.HasValue And (Not m_Amnt_NR.HasValue) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And (Not value.HasValue) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' For string properties, Nothing and an empty string count as the same value, and
            ' the rest of the comparison is case-sensitive. Example: a field holding Nothing
            ' that is set to "" keeps Nothing and raises nothing, while "check" replacing
            ' "Check" counts as a change. Every other string property below follows the same
            ' rule.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                ' For example, Nothing replaced by "abc" stores "abc" and raises PropertyChanged
                ' for Creat_BY.
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                ' Clearing to "" stores "" rather than Nothing, so the field can later hold either
                ' form of empty.
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Date has no null of its own. An empty Nullable stands for a missing date, and moving
            ' between empty and a date is always a change.
            If value.HasValue And (Not m_Creat_DT.HasValue) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And (Not value.HasValue) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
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

    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Clearing a stored date raises PropertyChanged for Mod_DT, and setting the same
            ' instant again raises nothing.
            If value.HasValue And (Not m_Mod_DT.HasValue) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And (Not value.HasValue) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this to "Y" for new rows.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' For example, "Y" replaced by "N" raises PropertyChanged, while setting "Y" again
            ' raises nothing.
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

    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Cust_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Cust_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' A customer ID appearing on a row that had none raises PropertyChanged for Cust_ID.
            If value.HasValue And (Not m_Cust_ID.HasValue) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue And (Not value.HasValue) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not value.Equals(m_Cust_ID) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) AndAlso Not value.Equals(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Pay_Name_TX reads this field when the sale name is missing, but only "Pymt_Pay_Name_TX" is
    ''' announced when it changes. Pay_Name_TX raises no event of its own.
    ''' </summary>
    Public Property Pymt_Pay_Name_TX() As String
        Get
            Return m_Pymt_Pay_Name_TX
        End Get
        Set(ByVal value As String)
            ' For example, a Nothing payment name set to "Cash" stores "Cash" and raises
            ' PropertyChanged.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Pymt_Pay_Name_TX) Then
                m_Pymt_Pay_Name_TX = value
                NotifyPropertyChanged("Pymt_Pay_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Pymt_Pay_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Pymt_Pay_Name_TX = value
                NotifyPropertyChanged("Pymt_Pay_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Pymt_Pay_Name_TX) AndAlso Not value.Equals(m_Pymt_Pay_Name_TX) Then
                m_Pymt_Pay_Name_TX = value
                NotifyPropertyChanged("Pymt_Pay_Name_TX")
            End If
        End Set
    End Property

    Public Property Pay_DT() As System.Nullable(Of Date)
        Get
            If Not m_Pay_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Pay_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' A payment date set on a row that had none raises PropertyChanged for Pay_DT.
            If value.HasValue And (Not m_Pay_DT.HasValue) Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            ElseIf m_Pay_DT.HasValue And (Not value.HasValue) Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            ElseIf value.HasValue AndAlso m_Pay_DT.HasValue AndAlso Not value.Equals(m_Pay_DT) Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            End If
        End Set
    End Property

    Public Property HousePymt_Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_HousePymt_Sale_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_HousePymt_Sale_Dtl_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Moving from one sale-detail ID to another, for example 3 to 4, raises
            ' PropertyChanged.
            If value.HasValue And (Not m_HousePymt_Sale_Dtl_ID.HasValue) Then
                m_HousePymt_Sale_Dtl_ID = value
                NotifyPropertyChanged("HousePymt_Sale_Dtl_ID")
            ElseIf m_HousePymt_Sale_Dtl_ID.HasValue And (Not value.HasValue) Then
                m_HousePymt_Sale_Dtl_ID = value
                NotifyPropertyChanged("HousePymt_Sale_Dtl_ID")
            ElseIf value.HasValue AndAlso m_HousePymt_Sale_Dtl_ID.HasValue AndAlso Not value.Equals(m_HousePymt_Sale_Dtl_ID) Then
                m_HousePymt_Sale_Dtl_ID = value
                NotifyPropertyChanged("HousePymt_Sale_Dtl_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Key into UnpaidInvoiceCache and the payment ID queried by Total_NR.
    ''' </summary>
    Public Property HouseCharge_Pymt_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_HouseCharge_Pymt_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_HouseCharge_Pymt_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Only "HouseCharge_Pymt_ID" is announced here. Total_NR and Unapplied_NR change with
            ' it but raise no event of their own.
            If value.HasValue And (Not m_HouseCharge_Pymt_ID.HasValue) Then
                m_HouseCharge_Pymt_ID = value
                NotifyPropertyChanged("HouseCharge_Pymt_ID")
            ElseIf m_HouseCharge_Pymt_ID.HasValue And (Not value.HasValue) Then
                m_HouseCharge_Pymt_ID = value
                NotifyPropertyChanged("HouseCharge_Pymt_ID")
            ElseIf value.HasValue AndAlso m_HouseCharge_Pymt_ID.HasValue AndAlso Not value.Equals(m_HouseCharge_Pymt_ID) Then
                m_HouseCharge_Pymt_ID = value
                NotifyPropertyChanged("HouseCharge_Pymt_ID")
            End If
        End Set
    End Property

    Public Property HouseCharge_Return_Pymt_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_HouseCharge_Return_Pymt_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_HouseCharge_Return_Pymt_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' A return-payment ID set on a row that had none raises PropertyChanged.
            If value.HasValue And (Not m_HouseCharge_Return_Pymt_ID.HasValue) Then
                m_HouseCharge_Return_Pymt_ID = value
                NotifyPropertyChanged("HouseCharge_Return_Pymt_ID")
            ElseIf m_HouseCharge_Return_Pymt_ID.HasValue And (Not value.HasValue) Then
                m_HouseCharge_Return_Pymt_ID = value
                NotifyPropertyChanged("HouseCharge_Return_Pymt_ID")
            ElseIf value.HasValue AndAlso m_HouseCharge_Return_Pymt_ID.HasValue AndAlso Not value.Equals(m_HouseCharge_Return_Pymt_ID) Then
                m_HouseCharge_Return_Pymt_ID = value
                NotifyPropertyChanged("HouseCharge_Return_Pymt_ID")
            End If
        End Set
    End Property

    Public Property HouseChargeSale_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_HouseChargeSale_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_HouseChargeSale_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And (Not m_HouseChargeSale_ID.HasValue) Then
                m_HouseChargeSale_ID = value
                NotifyPropertyChanged("HouseChargeSale_ID")
            ElseIf m_HouseChargeSale_ID.HasValue And (Not value.HasValue) Then
                m_HouseChargeSale_ID = value
                NotifyPropertyChanged("HouseChargeSale_ID")
            ElseIf value.HasValue AndAlso m_HouseChargeSale_ID.HasValue AndAlso Not value.Equals(m_HouseChargeSale_ID) Then
                m_HouseChargeSale_ID = value
                NotifyPropertyChanged("HouseChargeSale_ID")
            End If
        End Set
    End Property

    Public Property HousePymtSale_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_HousePymtSale_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_HousePymtSale_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And (Not m_HousePymtSale_ID.HasValue) Then
                m_HousePymtSale_ID = value
                NotifyPropertyChanged("HousePymtSale_ID")
            ElseIf m_HousePymtSale_ID.HasValue And (Not value.HasValue) Then
                m_HousePymtSale_ID = value
                NotifyPropertyChanged("HousePymtSale_ID")
            ElseIf value.HasValue AndAlso m_HousePymtSale_ID.HasValue AndAlso Not value.Equals(m_HousePymtSale_ID) Then
                m_HousePymtSale_ID = value
                NotifyPropertyChanged("HousePymtSale_ID")
            End If
        End Set
    End Property

    Public Property HouseChargePOS_Sale_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_HouseChargePOS_Sale_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_HouseChargePOS_Sale_NR.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' POS_Sale_NR reads this field but is not announced when it changes.
            If value.HasValue And (Not m_HouseChargePOS_Sale_NR.HasValue) Then
                m_HouseChargePOS_Sale_NR = value
                NotifyPropertyChanged("HouseChargePOS_Sale_NR")
            ElseIf m_HouseChargePOS_Sale_NR.HasValue And (Not value.HasValue) Then
                m_HouseChargePOS_Sale_NR = value
                NotifyPropertyChanged("HouseChargePOS_Sale_NR")
            ElseIf value.HasValue AndAlso m_HouseChargePOS_Sale_NR.HasValue AndAlso Not value.Equals(m_HouseChargePOS_Sale_NR) Then
                m_HouseChargePOS_Sale_NR = value
                NotifyPropertyChanged("HouseChargePOS_Sale_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Preferred over HouseChargePOS_Sale_NR by POS_Sale_NR when set.
    ''' </summary>
    Public Property HousePymtPOS_Sale_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_HousePymtPOS_Sale_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_HousePymtPOS_Sale_NR.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Clearing this field makes POS_Sale_NR switch to the charge-side number. For example,
            ' with the payment side 501 cleared and the charge side 77, POS_Sale_NR gives "77".
            If value.HasValue And (Not m_HousePymtPOS_Sale_NR.HasValue) Then
                m_HousePymtPOS_Sale_NR = value
                NotifyPropertyChanged("HousePymtPOS_Sale_NR")
            ElseIf m_HousePymtPOS_Sale_NR.HasValue And (Not value.HasValue) Then
                m_HousePymtPOS_Sale_NR = value
                NotifyPropertyChanged("HousePymtPOS_Sale_NR")
            ElseIf value.HasValue AndAlso m_HousePymtPOS_Sale_NR.HasValue AndAlso Not value.Equals(m_HousePymtPOS_Sale_NR) Then
                m_HousePymtPOS_Sale_NR = value
                NotifyPropertyChanged("HousePymtPOS_Sale_NR")
            End If
        End Set
    End Property

    Public Property HouseCharge_Accounting_Link_ID() As String
        Get
            Return m_HouseCharge_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_HouseCharge_Accounting_Link_ID) Then
                m_HouseCharge_Accounting_Link_ID = value
                NotifyPropertyChanged("HouseCharge_Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_HouseCharge_Accounting_Link_ID) And String.IsNullOrEmpty(value) Then
                m_HouseCharge_Accounting_Link_ID = value
                NotifyPropertyChanged("HouseCharge_Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_HouseCharge_Accounting_Link_ID) AndAlso Not value.Equals(m_HouseCharge_Accounting_Link_ID) Then
                m_HouseCharge_Accounting_Link_ID = value
                NotifyPropertyChanged("HouseCharge_Accounting_Link_ID")
            End If
        End Set
    End Property

    Public Property HousePymt_Accounting_Link_ID() As String
        Get
            Return m_HousePymt_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_HousePymt_Accounting_Link_ID) Then
                m_HousePymt_Accounting_Link_ID = value
                NotifyPropertyChanged("HousePymt_Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_HousePymt_Accounting_Link_ID) And String.IsNullOrEmpty(value) Then
                m_HousePymt_Accounting_Link_ID = value
                NotifyPropertyChanged("HousePymt_Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_HousePymt_Accounting_Link_ID) AndAlso Not value.Equals(m_HousePymt_Accounting_Link_ID) Then
                m_HousePymt_Accounting_Link_ID = value
                NotifyPropertyChanged("HousePymt_Accounting_Link_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Second InvoiceCache key tried by Total_NR and Unapplied_NR.
    ''' </summary>
    Public Property PrePayment_Invoice_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_PrePayment_Invoice_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_PrePayment_Invoice_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' With HouseChargeInvoiceID empty, setting this to 9 makes Total_NR and Unapplied_NR
            ' read invoice 9 from InvoiceCache. No event is raised for the totals.
            If value.HasValue And (Not m_PrePayment_Invoice_ID.HasValue) Then
                m_PrePayment_Invoice_ID = value
                NotifyPropertyChanged("PrePayment_Invoice_ID")
            ElseIf m_PrePayment_Invoice_ID.HasValue And (Not value.HasValue) Then
                m_PrePayment_Invoice_ID = value
                NotifyPropertyChanged("PrePayment_Invoice_ID")
            ElseIf value.HasValue AndAlso m_PrePayment_Invoice_ID.HasValue AndAlso Not value.Equals(m_PrePayment_Invoice_ID) Then
                m_PrePayment_Invoice_ID = value
                NotifyPropertyChanged("PrePayment_Invoice_ID")
            End If
        End Set
    End Property

    Public Property PrePaymentInvoiceNo_TX() As String
        Get
            Return m_PrePaymentInvoiceNo_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PrePaymentInvoiceNo_TX) Then
                m_PrePaymentInvoiceNo_TX = value
                NotifyPropertyChanged("PrePaymentInvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(m_PrePaymentInvoiceNo_TX) And String.IsNullOrEmpty(value) Then
                m_PrePaymentInvoiceNo_TX = value
                NotifyPropertyChanged("PrePaymentInvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PrePaymentInvoiceNo_TX) AndAlso Not value.Equals(m_PrePaymentInvoiceNo_TX) Then
                m_PrePaymentInvoiceNo_TX = value
                NotifyPropertyChanged("PrePaymentInvoiceNo_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Used as an InvoiceCache key by Total_NR and Unapplied_NR, and checked before
    ''' PrePayment_Invoice_ID.
    ''' </summary>
    Public Property HouseChargeInvoiceID() As System.Nullable(Of Decimal)
        Get
            If Not m_HouseChargeInvoiceID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_HouseChargeInvoiceID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Setting this to a cached ID makes both totals use that invoice from the next read
            ' on. No PropertyChanged is raised for Total_NR or Unapplied_NR.
            If value.HasValue And (Not m_HouseChargeInvoiceID.HasValue) Then
                m_HouseChargeInvoiceID = value
                NotifyPropertyChanged("HouseChargeInvoiceID")
            ElseIf m_HouseChargeInvoiceID.HasValue And (Not value.HasValue) Then
                m_HouseChargeInvoiceID = value
                NotifyPropertyChanged("HouseChargeInvoiceID")
            ElseIf value.HasValue AndAlso m_HouseChargeInvoiceID.HasValue AndAlso Not value.Equals(m_HouseChargeInvoiceID) Then
                m_HouseChargeInvoiceID = value
                NotifyPropertyChanged("HouseChargeInvoiceID")
            End If
        End Set
    End Property

    Public Property HouseChargeInvoiceNo_TX() As String
        Get
            Return m_HouseChargeInvoiceNo_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_HouseChargeInvoiceNo_TX) Then
                m_HouseChargeInvoiceNo_TX = value
                NotifyPropertyChanged("HouseChargeInvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(m_HouseChargeInvoiceNo_TX) And String.IsNullOrEmpty(value) Then
                m_HouseChargeInvoiceNo_TX = value
                NotifyPropertyChanged("HouseChargeInvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_HouseChargeInvoiceNo_TX) AndAlso Not value.Equals(m_HouseChargeInvoiceNo_TX) Then
                m_HouseChargeInvoiceNo_TX = value
                NotifyPropertyChanged("HouseChargeInvoiceNo_TX")
            End If
        End Set
    End Property

    Public Property HousePymtInvoiceID() As System.Nullable(Of Decimal)
        Get
            If Not m_HousePymtInvoiceID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_HousePymtInvoiceID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And (Not m_HousePymtInvoiceID.HasValue) Then
                m_HousePymtInvoiceID = value
                NotifyPropertyChanged("HousePymtInvoiceID")
            ElseIf m_HousePymtInvoiceID.HasValue And (Not value.HasValue) Then
                m_HousePymtInvoiceID = value
                NotifyPropertyChanged("HousePymtInvoiceID")
            ElseIf value.HasValue AndAlso m_HousePymtInvoiceID.HasValue AndAlso Not value.Equals(m_HousePymtInvoiceID) Then
                m_HousePymtInvoiceID = value
                NotifyPropertyChanged("HousePymtInvoiceID")
            End If
        End Set
    End Property

    Public Property HousePaymentInvoiceNo_TX() As String
        Get
            Return m_HousePaymentInvoiceNo_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_HousePaymentInvoiceNo_TX) Then
                m_HousePaymentInvoiceNo_TX = value
                NotifyPropertyChanged("HousePaymentInvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(m_HousePaymentInvoiceNo_TX) And String.IsNullOrEmpty(value) Then
                m_HousePaymentInvoiceNo_TX = value
                NotifyPropertyChanged("HousePaymentInvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_HousePaymentInvoiceNo_TX) AndAlso Not value.Equals(m_HousePaymentInvoiceNo_TX) Then
                m_HousePaymentInvoiceNo_TX = value
                NotifyPropertyChanged("HousePaymentInvoiceNo_TX")
            End If
        End Set
    End Property

    Public Property HousePymt_Pymt_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_HousePymt_Pymt_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_HousePymt_Pymt_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And (Not m_HousePymt_Pymt_ID.HasValue) Then
                m_HousePymt_Pymt_ID = value
                NotifyPropertyChanged("HousePymt_Pymt_ID")
            ElseIf m_HousePymt_Pymt_ID.HasValue And (Not value.HasValue) Then
                m_HousePymt_Pymt_ID = value
                NotifyPropertyChanged("HousePymt_Pymt_ID")
            ElseIf value.HasValue AndAlso m_HousePymt_Pymt_ID.HasValue AndAlso Not value.Equals(m_HousePymt_Pymt_ID) Then
                m_HousePymt_Pymt_ID = value
                NotifyPropertyChanged("HousePymt_Pymt_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shown after the name by PaymentNameWithCheckNo only for check payments.
    ''' </summary>
    Public Property Check_TX() As String
        Get
            Return m_Check_TX
        End Get
        Set(ByVal value As String)
            ' A change here alters PaymentNameWithCheckNo, but only "Check_TX" is announced.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Check_TX) Then
                m_Check_TX = value
                NotifyPropertyChanged("Check_TX")
            ElseIf Not String.IsNullOrEmpty(m_Check_TX) And String.IsNullOrEmpty(value) Then
                m_Check_TX = value
                NotifyPropertyChanged("Check_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Check_TX) AndAlso Not value.Equals(m_Check_TX) Then
                m_Check_TX = value
                NotifyPropertyChanged("Check_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Drives PaymentNameWithCheckNo and takes priority in Pay_Name_TX.
    ''' </summary>
    Public Property Sale_Pay_Name_TX() As String
        Get
            Return m_Sale_Pay_Name_TX
        End Get
        Set(ByVal value As String)
            ' A change here can alter both PaymentNameWithCheckNo and Pay_Name_TX, but only
            ' "Sale_Pay_Name_TX" is announced.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sale_Pay_Name_TX) Then
                m_Sale_Pay_Name_TX = value
                NotifyPropertyChanged("Sale_Pay_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Sale_Pay_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Sale_Pay_Name_TX = value
                NotifyPropertyChanged("Sale_Pay_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sale_Pay_Name_TX) AndAlso Not value.Equals(m_Sale_Pay_Name_TX) Then
                m_Sale_Pay_Name_TX = value
                NotifyPropertyChanged("Sale_Pay_Name_TX")
            End If
        End Set
    End Property

    Public Property Doc_Num_TX() As String
        Get
            Return m_Doc_Num_TX
        End Get
        Set(ByVal value As String)
            ' For example, a stored document number replaced by "" stores "" and raises
            ' PropertyChanged.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Doc_Num_TX) Then
                m_Doc_Num_TX = value
                NotifyPropertyChanged("Doc_Num_TX")
            ElseIf Not String.IsNullOrEmpty(m_Doc_Num_TX) And String.IsNullOrEmpty(value) Then
                m_Doc_Num_TX = value
                NotifyPropertyChanged("Doc_Num_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Doc_Num_TX) AndAlso Not value.Equals(m_Doc_Num_TX) Then
                m_Doc_Num_TX = value
                NotifyPropertyChanged("Doc_Num_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Baseline copied by AcceptChanges and exposed through the Original* properties.
    ''' </summary>
    Private m_OrgPymt_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' CancelEdit restores the current fields from the Old set and leaves these untouched, so a
    ''' cancelled edit never shifts the baseline.
    ''' </summary>
    Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgActiv_YN As String
    Private m_OrgCust_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Sale_Pay_CD As String
    Private m_OrgPymt_Pay_Name_TX As String
    Private m_OrgPay_DT As System.Nullable(Of Date)
    Private m_OrgHousePymt_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OrgHouseCharge_Pymt_ID As System.Nullable(Of Decimal)
    Private m_OrgHouseCharge_Return_Pymt_ID As System.Nullable(Of Decimal)
    Private m_OrgHouseChargeSale_ID As System.Nullable(Of Decimal)
    Private m_OrgHousePymtSale_ID As System.Nullable(Of Decimal)
    Private m_OrgHouseChargePOS_Sale_NR As System.Nullable(Of Decimal)
    Private m_OrgHousePymtPOS_Sale_NR As System.Nullable(Of Decimal)
    Private m_OrgHouseCharge_Accounting_Link_ID As String
    Private m_OrgHousePymt_Accounting_Link_ID As String
    Private m_OrgPrePayment_Invoice_ID As System.Nullable(Of Decimal)
    Private m_OrgPrePaymentInvoiceNo_TX As String
    Private m_OrgHouseChargeInvoiceID As System.Nullable(Of Decimal)
    Private m_OrgHouseChargeInvoiceNo_TX As String
    Private m_OrgHousePymtInvoiceID As System.Nullable(Of Decimal)
    Private m_OrgHousePaymentInvoiceNo_TX As String
    Private m_OrgHousePymt_Pymt_ID As System.Nullable(Of Decimal)
    Private m_OrgCheck_TX As String
    Private m_OrgSale_Pay_Name_TX As String
    Private m_OrgDoc_Num_TX As String

    ''' <summary>
    ''' The Original* properties report values as of the last AcceptChanges. They are read-only,
    ''' and the property setters never change them.
    ''' </summary>
    Public ReadOnly Property OriginalPymt_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the field as it stands. Comparing it with Pymt_Dtl_ID shows whether the key
            ' changed since the last accept.
            Return m_OrgPymt_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
        Get
            ' Comparing this with Amnt_NR shows an unsaved change, for example 20.00 here and
            ' 25.00 current after an edit.
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Sale_Pay_CD() As String
        Get
            Return m_OrgRef_Sale_Pay_CD
        End Get
    End Property

    Public ReadOnly Property OriginalPymt_Pay_Name_TX() As String
        Get
            Return m_OrgPymt_Pay_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalPay_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgPay_DT
        End Get
    End Property

    Public ReadOnly Property OriginalHousePymt_Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgHousePymt_Sale_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalHouseCharge_Pymt_ID() As System.Nullable(Of Decimal)
        Get
            ' Compared with HouseCharge_Pymt_ID, this shows whether the key used by Total_NR moved
            ' since the last accept.
            Return m_OrgHouseCharge_Pymt_ID
        End Get
    End Property

    Public ReadOnly Property OriginalHouseCharge_Return_Pymt_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgHouseCharge_Return_Pymt_ID
        End Get
    End Property

    Public ReadOnly Property OriginalHouseChargeSale_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgHouseChargeSale_ID
        End Get
    End Property

    Public ReadOnly Property OriginalHousePymtSale_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgHousePymtSale_ID
        End Get
    End Property

    Public ReadOnly Property OriginalHouseChargePOS_Sale_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgHouseChargePOS_Sale_NR
        End Get
    End Property

    Public ReadOnly Property OriginalHousePymtPOS_Sale_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgHousePymtPOS_Sale_NR
        End Get
    End Property

    Public ReadOnly Property OriginalHouseCharge_Accounting_Link_ID() As String
        Get
            Return m_OrgHouseCharge_Accounting_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalHousePymt_Accounting_Link_ID() As String
        Get
            Return m_OrgHousePymt_Accounting_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPrePayment_Invoice_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPrePayment_Invoice_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPrePaymentInvoiceNo_TX() As String
        Get
            Return m_OrgPrePaymentInvoiceNo_TX
        End Get
    End Property

    Public ReadOnly Property OriginalHouseChargeInvoiceID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgHouseChargeInvoiceID
        End Get
    End Property

    Public ReadOnly Property OriginalHouseChargeInvoiceNo_TX() As String
        Get
            Return m_OrgHouseChargeInvoiceNo_TX
        End Get
    End Property

    Public ReadOnly Property OriginalHousePymtInvoiceID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgHousePymtInvoiceID
        End Get
    End Property

    Public ReadOnly Property OriginalHousePaymentInvoiceNo_TX() As String
        Get
            Return m_OrgHousePaymentInvoiceNo_TX
        End Get
    End Property

    Public ReadOnly Property OriginalHousePymt_Pymt_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgHousePymt_Pymt_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCheck_TX() As String
        Get
            Return m_OrgCheck_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Pay_Name_TX() As String
        Get
            Return m_OrgSale_Pay_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDoc_Num_TX() As String
        Get
            Return m_OrgDoc_Num_TX
        End Get
    End Property

    ''' <summary>
    ''' A row without Pymt_Dtl_ID reports Nothing as its key, because an empty Nullable boxes to
    ''' Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' A set ID comes back boxed as Decimal, not Integer. Object.Equals therefore finds 55D
            ' and a boxed 55 unequal, so comparisons need a Decimal.
            Return Pymt_Dtl_ID
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As dtoV_PymtDtl)
        ' Accepts by default, so a row loaded from a DTO starts with its Original* values
        ' equal to the loaded ones.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Holds the last DTO loaded or built. LoadDataFromDto stores the incoming one, and GetDto
    ''' replaces it on each call.
    ''' </summary>
    Private m_Dto As dtoV_PymtDtl
    ''' <summary>
    ''' Values pass through the property setters, so the change rules above apply. For example,
    ''' an empty DTO string leaves a Nothing field as Nothing. Loading into an existing row
    ''' updates only the fields that differ.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_PymtDtl, ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad are base-class calls that bracket every field assignment
        ' below. The accept and the child load run only after EndDataLoad.
        StartDataLoad()
        m_Dto = dto
        ' Copying DtoGUID gives the row and the DTO the same identifier.
        DtoGUID = dto.DtoGUID
        ' IsDeleted is a base-class property. It is taken from the DTO before any data field, with
        ' none of this class's change rules applied.
        IsDeleted = dto.IsDeleted
        ' Fields are loaded in declaration order. A PropertyChanged listener that reads another
        ' field during the load may still see that field's old value.
        Pymt_Dtl_ID = dto.Pymt_Dtl_ID
        Amnt_NR = dto.Amnt_NR
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        ' A DTO with "" in Activ_YN, loaded over a row holding "Y", clears the flag to "", because
        ' going from non-empty to empty is a change.
        Activ_YN = dto.Activ_YN
        Cust_ID = dto.Cust_ID
        Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
        Pymt_Pay_Name_TX = dto.Pymt_Pay_Name_TX
        Pay_DT = dto.Pay_DT
        HousePymt_Sale_Dtl_ID = dto.HousePymt_Sale_Dtl_ID
        HouseCharge_Pymt_ID = dto.HouseCharge_Pymt_ID
        HouseCharge_Return_Pymt_ID = dto.HouseCharge_Return_Pymt_ID
        HouseChargeSale_ID = dto.HouseChargeSale_ID
        HousePymtSale_ID = dto.HousePymtSale_ID
        HouseChargePOS_Sale_NR = dto.HouseChargePOS_Sale_NR
        HousePymtPOS_Sale_NR = dto.HousePymtPOS_Sale_NR
        HouseCharge_Accounting_Link_ID = dto.HouseCharge_Accounting_Link_ID
        HousePymt_Accounting_Link_ID = dto.HousePymt_Accounting_Link_ID
        PrePayment_Invoice_ID = dto.PrePayment_Invoice_ID
        PrePaymentInvoiceNo_TX = dto.PrePaymentInvoiceNo_TX
        HouseChargeInvoiceID = dto.HouseChargeInvoiceID
        HouseChargeInvoiceNo_TX = dto.HouseChargeInvoiceNo_TX
        HousePymtInvoiceID = dto.HousePymtInvoiceID
        HousePaymentInvoiceNo_TX = dto.HousePaymentInvoiceNo_TX
        HousePymt_Pymt_ID = dto.HousePymt_Pymt_ID
        Check_TX = dto.Check_TX
        Sale_Pay_Name_TX = dto.Sale_Pay_Name_TX
        Doc_Num_TX = dto.Doc_Num_TX
        EndDataLoad()
        ' With Accept False, the Original* values keep their earlier baseline, so the loaded
        ' values count as changes against it.
        If Accept = True Then AcceptChanges()
        ' Child DTOs are loaded after the row's own fields and after any accept.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and replaces the one kept in m_Dto. Child DTOs are
    ''' gathered only after the row's own fields are copied.
    ''' </summary>
    Public Function GetDto() As dtoV_PymtDtl
        ' Creating a new DTO here means DTOs handed out earlier keep their values. Only m_Dto is
        ' repointed to the new one.
        m_Dto = New dtoV_PymtDtl()
        ' The DTO carries the row's own DtoGUID, so passing it back through LoadDataFromDto
        ' restores the same identifier.
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted and HasChanges are exclusive here. An inserted row that was later edited
        ' reports only IsInserted.
        If IsInserted Then
            ' HasChanges is not assigned in this branch.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, so Nullable values arrive as copies and strings as
        ' the current references.
        m_Dto.Pymt_Dtl_ID = Pymt_Dtl_ID
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Cust_ID = Cust_ID
        m_Dto.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
        m_Dto.Pymt_Pay_Name_TX = Pymt_Pay_Name_TX
        m_Dto.Pay_DT = Pay_DT
        m_Dto.HousePymt_Sale_Dtl_ID = HousePymt_Sale_Dtl_ID
        m_Dto.HouseCharge_Pymt_ID = HouseCharge_Pymt_ID
        m_Dto.HouseCharge_Return_Pymt_ID = HouseCharge_Return_Pymt_ID
        m_Dto.HouseChargeSale_ID = HouseChargeSale_ID
        m_Dto.HousePymtSale_ID = HousePymtSale_ID
        m_Dto.HouseChargePOS_Sale_NR = HouseChargePOS_Sale_NR
        m_Dto.HousePymtPOS_Sale_NR = HousePymtPOS_Sale_NR
        m_Dto.HouseCharge_Accounting_Link_ID = HouseCharge_Accounting_Link_ID
        m_Dto.HousePymt_Accounting_Link_ID = HousePymt_Accounting_Link_ID
        m_Dto.PrePayment_Invoice_ID = PrePayment_Invoice_ID
        m_Dto.PrePaymentInvoiceNo_TX = PrePaymentInvoiceNo_TX
        m_Dto.HouseChargeInvoiceID = HouseChargeInvoiceID
        m_Dto.HouseChargeInvoiceNo_TX = HouseChargeInvoiceNo_TX
        m_Dto.HousePymtInvoiceID = HousePymtInvoiceID
        m_Dto.HousePaymentInvoiceNo_TX = HousePaymentInvoiceNo_TX
        m_Dto.HousePymt_Pymt_ID = HousePymt_Pymt_ID
        m_Dto.Check_TX = Check_TX
        m_Dto.Sale_Pay_Name_TX = Sale_Pay_Name_TX
        m_Dto.Doc_Num_TX = Doc_Num_TX
        GetChildDtos()
        ' Returns the same object that m_Dto now holds, so a later GetDto replaces it in m_Dto but
        ' not for the caller.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Each value goes through a setter on the fresh row, so every value that differs from what
    ''' LoadNew left raises PropertyChanged on the clone.
    ''' </summary>
    Public Function GetClone() As V_PymtDtl
        ' The clone gets a new DtoGUID but keeps Pymt_Dtl_ID, so it shares the source's
        ' primary key. IsDeleted, Selected, ParentList and the Old and Original snapshots are
        ' not copied. The default constructor, and so LoadNew, runs before these values are
        ' set through the setters.
        Return New V_PymtDtl() With {.DtoGUID = Guid.NewGuid(), .Pymt_Dtl_ID = Pymt_Dtl_ID, .Amnt_NR = Amnt_NR, .Creat_BY = Creat_BY, .Creat_DT = Creat_DT, .Mod_BY = Mod_BY, .Mod_DT = Mod_DT, .Activ_YN = Activ_YN, .Cust_ID = Cust_ID, .Ref_Sale_Pay_CD = Ref_Sale_Pay_CD, .Pymt_Pay_Name_TX = Pymt_Pay_Name_TX, .Pay_DT = Pay_DT, .HousePymt_Sale_Dtl_ID = HousePymt_Sale_Dtl_ID, .HouseCharge_Pymt_ID = HouseCharge_Pymt_ID, .HouseCharge_Return_Pymt_ID = HouseCharge_Return_Pymt_ID, .HouseChargeSale_ID = HouseChargeSale_ID, .HousePymtSale_ID = HousePymtSale_ID, .HouseChargePOS_Sale_NR = HouseChargePOS_Sale_NR, .HousePymtPOS_Sale_NR = HousePymtPOS_Sale_NR, .HouseCharge_Accounting_Link_ID = HouseCharge_Accounting_Link_ID, .HousePymt_Accounting_Link_ID = HousePymt_Accounting_Link_ID, .PrePayment_Invoice_ID = PrePayment_Invoice_ID, .PrePaymentInvoiceNo_TX = PrePaymentInvoiceNo_TX, .HouseChargeInvoiceID = HouseChargeInvoiceID, .HouseChargeInvoiceNo_TX = HouseChargeInvoiceNo_TX, .HousePymtInvoiceID = HousePymtInvoiceID, .HousePaymentInvoiceNo_TX = HousePaymentInvoiceNo_TX, .HousePymt_Pymt_ID = HousePymt_Pymt_ID, .Check_TX = Check_TX, .Sale_Pay_Name_TX = Sale_Pay_Name_TX, .Doc_Num_TX = Doc_Num_TX}
    End Function
#End Region

End Class
