Imports PosCommon
''' <summary>
''' Business object for one invoice row. It keeps three copies of every column. The m_ fields hold
''' the current values behind the public properties. The m_Old fields are captured by BeginEdit and
''' put back by CancelEdit. The m_Org fields are captured by AcceptChanges and exposed read-only
''' through the Original properties. A new column needs a field in each set and a line in the full
''' constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone. Any
''' step it is left out of silently drops it.
''' </summary>
Public Class InvoiceLoc
    Inherits GalriVik.BaseBizDataObject

#Region "Data Fields"

    ''' <summary>
    ''' Working figure kept outside the tracked columns. It has no Old or Org copy and is not
    ''' restored by CancelEdit. GetDto, LoadDataFromDto and GetClone do not carry it.
    ''' </summary>
    Dim m_Balance As Decimal = 0
    ''' <summary>
    ''' Identity of this row on its transfer objects. GetClone gives the copy a fresh value so the
    ''' two rows stay distinct.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Last transfer object loaded or built. GetDto replaces it on every call.
    ''' </summary>
    Dim m_Dto As dtoInvoiceLoc

    ''' <summary>
    ''' Current column values. The properties read and write these. CancelEdit and the full
    ''' constructor write them directly and raise no change notification.
    ''' </summary>
    Dim m_Invoice_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Nullable columns such as this one start with no value and String columns start as Nothing.
    ''' Until a constructor, LoadDefaults, a dto load or a property assignment sets them, every
    ''' column reads back empty. Cust_ID is named in the required list that Validate builds, but no
    ''' code in this class reads its value or checks it in any other way.
    ''' </summary>
    Dim m_Cust_ID As Nullable(Of Decimal)
    Dim m_Ref_Invoice_Sts_CD As String
    Dim m_Ref_Ship_CD As String
    Dim m_Ref_Terms_ID As Nullable(Of Decimal)
    Dim m_Cust_PO_TX As String
    Dim m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' LoadDefaults gives this field and m_Order_DT the value of Today, whose time part is
    ''' midnight. The ship, due and requested-ship dates are never defaulted, so they stay empty
    ''' until something assigns them.
    ''' </summary>
    Dim m_Invoice_DT As Nullable(Of Date)
    Dim m_Ship_DT As Nullable(Of Date)
    Dim m_Due_DT As Nullable(Of Date)
    Dim m_Creat_DT As Nullable(Of Date)
    ''' <summary>
    ''' The Creat, Mod and Pack audit columns are never filled by this class itself. They arrive
    ''' only through the full constructor, a dto load or a property assignment from outside. After
    ''' that the snapshot, dto and clone steps carry them along unchanged.
    ''' </summary>
    Dim m_Creat_BY As String
    Dim m_Mod_DT As Nullable(Of Date)
    Dim m_Mod_BY As String
    Dim m_Activ_YN As String
    Dim m_Bill_To_Name_TX As String
    Dim m_Bill_To_Address_ID As Nullable(Of Decimal)
    Dim m_Ship_To_Name_TX As String
    Dim m_Ship_To_Address_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' This field is separate from m_Ref_Invoice_Sts_CD. LoadDefaults sets only that code to
    ''' "OPEN", so a freshly defaulted row can carry the code while Status is still empty. No code
    ''' here keeps the two in step.
    ''' </summary>
    Dim m_Status As String
    Dim m_Ship_To_Address_TX As String
    Dim m_Ship_To_City_TX As String
    Dim m_Ship_To_State_TX As String
    Dim m_Ship_To_Zip_TX As String
    Dim m_Ship_To_Country_TX As String
    Dim m_Bill_To_Address_TX As String
    Dim m_Bill_To_City_TX As String
    Dim m_Bill_To_State_TX As String
    Dim m_Bill_To_Zip_TX As String
    Dim m_Bill_To_Country_TX As String
    Dim m_FullName As String
    Dim m_Taxable_Amnt_NR As Nullable(Of Decimal)
    Dim m_Non_Taxable_Amnt_NR As Nullable(Of Decimal)
    Dim m_Sale_ID As Nullable(Of Decimal)
    Dim m_Note_TX As String
    Dim m_Cust_Card_ID As Nullable(Of Decimal)
    Dim m_Order_Notes_TX As String
    ''' <summary>
    ''' LoadDefaults fills this as prefix plus next number, and Validate checks it when it runs for
    ''' "InvoiceNo_TX". The full constructor and CancelEdit write the field directly without the
    ''' setter, so neither of them raises a notification for this column.
    ''' </summary>
    Dim m_InvoiceNo_TX As String
    Dim m_Pack_DT As Nullable(Of Date)
    Dim m_Pack_BY As String
    Dim m_Invoice_Discount_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Holds the value LoadDefaults reads from UserInfo.UserId. If there is no data manager when
    ''' defaults load, it stays empty, and nothing else in this class assigns it.
    ''' </summary>
    Dim m_EnteredBy_User_ID As Nullable(Of Decimal)
    Dim m_Order_DT As Nullable(Of Date)
    Dim m_RequestedShip_DT As Nullable(Of Date)
    Dim m_Ship_Contact_TX As String
    Dim m_Web_Link_ID As String
    Dim m_Tax_NR As Nullable(Of Decimal)
    Dim m_CalcTax_YN As String
    ''' <summary>
    ''' The column name is lower-case. The property, the Original property, the dto member and the
    ''' quoted name passed to NotifyPropertyChanged all use this exact spelling. A rename has to
    ''' change every one of them together, the quoted notification string included.
    ''' </summary>
    Dim m_ref_discount_level_id As Nullable(Of Decimal)
    Dim m_Discount_Amnt_NR As Nullable(Of Decimal)
    Dim m_Ref_Discount_Type_CD As String
    ''' <summary>
    ''' This follows the same lower-case spelling rule as ref_discount_level_id. The class never
    ''' works out this total from Taxable_Amnt_NR, Non_Taxable_Amnt_NR, Tax_NR or the discount
    ''' columns. It only stores, snapshots and copies whatever value it is given.
    ''' </summary>
    Dim m_invoice_total_nr As Nullable(Of Decimal)
    Dim m_Web_Status_CD As String
    ''' <summary>
    ''' This is a plain stored column like the others. Nothing in this class adds it to or subtracts
    ''' it from invoice_total_nr or from Balance.
    ''' </summary>
    Dim m_PrePayments As Nullable(Of Decimal)
    Dim m_SalePerson As String
    Dim m_Card_Name_TX As String
    Dim m_Card_TX As String
    Dim m_ShipVia As String
    Dim m_Terms_Name_TX As String
    ''' <summary>
    ''' This is the last current field. The current, Old and Org sets list the columns in the same
    ''' order, and so do AcceptChanges, BeginEdit and CancelEdit. Keeping that order when a column
    ''' is added makes a missing pair easy to spot.
    ''' </summary>
    Dim m_CustsGroup As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit and restored by CancelEdit.
    ''' </summary>
    Dim m_OldInvoice_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The Old set is written only inside the first-call branch of BeginEdit. Between edits it
    ''' keeps the last snapshot. CancelEdit reads it only while m_Editing is True, so stale Old
    ''' values never overwrite the fields when no edit is open.
    ''' </summary>
    Dim m_OldCust_ID As Nullable(Of Decimal)
    Dim m_OldRef_Invoice_Sts_CD As String
    Dim m_OldRef_Ship_CD As String
    Dim m_OldRef_Terms_ID As Nullable(Of Decimal)
    Dim m_OldCust_PO_TX As String
    Dim m_OldStore_ID As Nullable(Of Decimal)
    Dim m_OldInvoice_DT As Nullable(Of Date)
    Dim m_OldShip_DT As Nullable(Of Date)
    Dim m_OldDue_DT As Nullable(Of Date)
    Dim m_OldCreat_DT As Nullable(Of Date)
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As Nullable(Of Date)
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldBill_To_Name_TX As String
    Dim m_OldBill_To_Address_ID As Nullable(Of Decimal)
    Dim m_OldShip_To_Name_TX As String
    Dim m_OldShip_To_Address_ID As Nullable(Of Decimal)
    Dim m_OldStatus As String
    Dim m_OldShip_To_Address_TX As String
    Dim m_OldShip_To_City_TX As String
    Dim m_OldShip_To_State_TX As String
    Dim m_OldShip_To_Zip_TX As String
    Dim m_OldShip_To_Country_TX As String
    Dim m_OldBill_To_Address_TX As String
    Dim m_OldBill_To_City_TX As String
    Dim m_OldBill_To_State_TX As String
    Dim m_OldBill_To_Zip_TX As String
    Dim m_OldBill_To_Country_TX As String
    Dim m_OldFullName As String
    ''' <summary>
    ''' Amount snapshots hold Nullable values. A cancel therefore puts an empty amount back as
    ''' empty, not as zero, and a zero amount back as zero.
    ''' </summary>
    Dim m_OldTaxable_Amnt_NR As Nullable(Of Decimal)
    Dim m_OldNon_Taxable_Amnt_NR As Nullable(Of Decimal)
    Dim m_OldSale_ID As Nullable(Of Decimal)
    Dim m_OldNote_TX As String
    Dim m_OldCust_Card_ID As Nullable(Of Decimal)
    Dim m_OldOrder_Notes_TX As String
    Dim m_OldInvoiceNo_TX As String
    Dim m_OldPack_DT As Nullable(Of Date)
    Dim m_OldPack_BY As String
    Dim m_OldInvoice_Discount_NR As Nullable(Of Decimal)
    Dim m_OldEnteredBy_User_ID As Nullable(Of Decimal)
    Dim m_OldOrder_DT As Nullable(Of Date)
    Dim m_OldRequestedShip_DT As Nullable(Of Date)
    Dim m_OldShip_Contact_TX As String
    Dim m_OldWeb_Link_ID As String
    Dim m_OldTax_NR As Nullable(Of Decimal)
    Dim m_OldCalcTax_YN As String
    Dim m_Oldref_discount_level_id As Nullable(Of Decimal)
    Dim m_OldDiscount_Amnt_NR As Nullable(Of Decimal)
    Dim m_OldRef_Discount_Type_CD As String
    Dim m_Oldinvoice_total_nr As Nullable(Of Decimal)
    Dim m_OldWeb_Status_CD As String
    Dim m_OldPrePayments As Nullable(Of Decimal)
    Dim m_OldSalePerson As String
    Dim m_OldCard_Name_TX As String
    Dim m_OldCard_TX As String
    Dim m_OldShipVia As String
    Dim m_OldTerms_Name_TX As String
    ''' <summary>
    ''' This is the last of the Old set. A new column needs an Old field here and its pair of lines
    ''' in BeginEdit and CancelEdit. Without them a cancel leaves that column at its edited value
    ''' while every other column rolls back.
    ''' </summary>
    Dim m_OldCustsGroup As String

    ''' <summary>
    ''' Snapshot taken by AcceptChanges and read back through the Original properties. These stay
    ''' Nothing until AcceptChanges first runs.
    ''' </summary>
    Dim m_OrgInvoice_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The property setters never write these fields. After AcceptChanges, changing a property
    ''' leaves its Original value at the accepted state. For example, Cust_ID can read 6 while
    ''' OriginalCust_ID still reads 5 until AcceptChanges runs again.
    ''' </summary>
    Dim m_OrgCust_ID As Nullable(Of Decimal)
    Dim m_OrgRef_Invoice_Sts_CD As String
    Dim m_OrgRef_Ship_CD As String
    Dim m_OrgRef_Terms_ID As Nullable(Of Decimal)
    Dim m_OrgCust_PO_TX As String
    Dim m_OrgStore_ID As Nullable(Of Decimal)
    Dim m_OrgInvoice_DT As Nullable(Of Date)
    Dim m_OrgShip_DT As Nullable(Of Date)
    Dim m_OrgDue_DT As Nullable(Of Date)
    Dim m_OrgCreat_DT As Nullable(Of Date)
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As Nullable(Of Date)
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String
    Dim m_OrgBill_To_Name_TX As String
    Dim m_OrgBill_To_Address_ID As Nullable(Of Decimal)
    Dim m_OrgShip_To_Name_TX As String
    Dim m_OrgShip_To_Address_ID As Nullable(Of Decimal)
    Dim m_OrgStatus As String
    Dim m_OrgShip_To_Address_TX As String
    Dim m_OrgShip_To_City_TX As String
    Dim m_OrgShip_To_State_TX As String
    Dim m_OrgShip_To_Zip_TX As String
    Dim m_OrgShip_To_Country_TX As String
    Dim m_OrgBill_To_Address_TX As String
    Dim m_OrgBill_To_City_TX As String
    Dim m_OrgBill_To_State_TX As String
    Dim m_OrgBill_To_Zip_TX As String
    Dim m_OrgBill_To_Country_TX As String
    Dim m_OrgFullName As String
    Dim m_OrgTaxable_Amnt_NR As Nullable(Of Decimal)
    Dim m_OrgNon_Taxable_Amnt_NR As Nullable(Of Decimal)
    Dim m_OrgSale_ID As Nullable(Of Decimal)
    Dim m_OrgNote_TX As String
    Dim m_OrgCust_Card_ID As Nullable(Of Decimal)
    Dim m_OrgOrder_Notes_TX As String
    ''' <summary>
    ''' Take an invoice loaded with Accept True as INV1045 and then renumbered INV1046. InvoiceNo_TX
    ''' reads INV1046, but OriginalInvoiceNo_TX still reads INV1045 until AcceptChanges runs again.
    ''' </summary>
    Dim m_OrgInvoiceNo_TX As String
    Dim m_OrgPack_DT As Nullable(Of Date)
    Dim m_OrgPack_BY As String
    Dim m_OrgInvoice_Discount_NR As Nullable(Of Decimal)
    Dim m_OrgEnteredBy_User_ID As Nullable(Of Decimal)
    Dim m_OrgOrder_DT As Nullable(Of Date)
    Dim m_OrgRequestedShip_DT As Nullable(Of Date)
    Dim m_OrgShip_Contact_TX As String
    Dim m_OrgWeb_Link_ID As String
    Dim m_OrgTax_NR As Nullable(Of Decimal)
    Dim m_OrgCalcTax_YN As String
    Dim m_Orgref_discount_level_id As Nullable(Of Decimal)
    Dim m_OrgDiscount_Amnt_NR As Nullable(Of Decimal)
    Dim m_OrgRef_Discount_Type_CD As String
    Dim m_Orginvoice_total_nr As Nullable(Of Decimal)
    Dim m_OrgWeb_Status_CD As String
    Dim m_OrgPrePayments As Nullable(Of Decimal)
    Dim m_OrgSalePerson As String
    Dim m_OrgCard_Name_TX As String
    Dim m_OrgCard_TX As String
    Dim m_OrgShipVia As String
    Dim m_OrgTerms_Name_TX As String
    ''' <summary>
    ''' This is the last of the Org set. A new column's Org field also needs a line in AcceptChanges
    ''' and its own Original property. Otherwise its Original value stays Nothing for the life of
    ''' the row.
    ''' </summary>
    Dim m_OrgCustsGroup As String

#Region "Selected"
    ''' <summary>
    ''' Selection flag held only on this object. It is not tracked, not sent on the dto and not
    ''' copied by GetClone, and setting it raises no change notification.
    ''' </summary>
    Public Property Selected As Boolean
        Get
            Return _Selected
        End Get
        Set(value As Boolean)
            _Selected = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Selected. Both constructors still assign False through the property, which
    ''' is the same value a Boolean field already holds by default.
    ''' </summary>
    Dim _Selected As Boolean
#End Region

#Region "Default Value Logic"
    ''' <summary>
    ''' Fills a new invoice. The number is the configured Invoice_Prefix followed by the next number
    ''' from the data service: prefix "INV" and next number 1045 give "INV1045".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' Only DataManager is tested for Nothing, so ParentList itself must already be set before
        ' this runs. Without a DataManager the row gets no number, store or entering user. A later
        ' validation of InvoiceNo_TX then reports the number as invalid.
        If ParentList.DataManager IsNot Nothing Then
            ' The data service is read once into a local variable. The same instance therefore
            ' makes the number request and is the one the Finally block closes.
            Dim service = ParentList.DataManager.DataService
            ' If reading the prefix or calling GetNextInvoiceNum throws, the service is still
            ' closed and the exception then leaves LoadDefaults. Store_ID, EnteredBy_User_ID, the
            ' status code, both dates and both Y flags are then all left unset.
            Try
                ' Assigned through the property, so a change notification is raised for the new
                ' number.
                InvoiceNo_TX = ParentList.DataManager.Settings.Invoice_Prefix & service.GetNextInvoiceNum(ParentList.DataManager.UserAuth)
            Finally
                ' Closed once the number has been fetched or the call fails; nothing below uses the service.
                service.Close()
            End Try
            ' Store and entering user are taken from UserInfo on the same data manager that
            ' supplied the number.
            Store_ID = ParentList.DataManager.UserInfo.Store_ID
            ' This is assigned through the setter, as Store_ID is. A notification is raised only
            ' if the user's ID differs from what the row already holds. On a row whose value is
            ' still empty, any ID counts as a change.
            EnteredBy_User_ID = ParentList.DataManager.UserInfo.UserId
        End If
        ' These defaults apply even without a data manager. Status starts as "OPEN", and both
        ' dates are set from Today, which carries no time part. The row starts active with tax
        ' calculation on.
        Ref_Invoice_Sts_CD = "OPEN"
        ' Each date reads Today on its own line. The two values are equal unless the clock passes
        ' midnight between the two assignments.
        Invoice_DT = Today
        ' Order_DT is set after Invoice_DT through its own setter. On a new row whose dates are
        ' empty, each assignment raises its own notification.
        Order_DT = Today
        ' Activ_YN and CalcTax_YN take the literal "Y". The setter compares case-sensitively, so
        ' assigning "y" later counts as a change and is stored and notified.
        Activ_YN = "Y"
        CalcTax_YN = "Y"
    End Sub
#End Region

#Region "Validation Logic"
    ''' <summary>
    ''' Override partial function in BaseBizDataObject
    ''' </summary>
    ''' <param name="prop"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub Validate(prop As String)
        ' Base validation runs first. The checks below then overwrite whatever it recorded for
        ' InvoiceNo_TX.
        MyBase.Validate(prop)
        ' The required list is filled only once, guarded by the flag, so repeated validation does
        ' not add the same field twice. Cust_ID and InvoiceNo_TX join whatever the base already
        ' requires.
        If Not m_RequiredFieldsInitiallized Then
            'add required fields to base list
            m_RequiredFields.Add("Cust_ID")
            ' The strings are property names. They must match the names this class passes to
            ' NotifyPropertyChanged, and Validate itself compares prop against the same literal
            ' "InvoiceNo_TX".
            m_RequiredFields.Add("InvoiceNo_TX")
            ' The flag is set only after both names are in the list, so later Validate calls skip
            ' the adds. Nothing in this class resets it, so the list keeps these entries for the
            ' life of the object.
            m_RequiredFieldsInitiallized = True
        End If

        'Add colum logic checks
        If prop = "InvoiceNo_TX" Then
            ' VB string comparison treats Nothing as equal to String.Empty. A Nothing number
            ' therefore also takes the Else branch and is reported as invalid.
            If InvoiceNo_TX <> String.Empty Then
                ' Without a ParentList or DataManager the uniqueness query is skipped. Any error
                ' already recorded for InvoiceNo_TX is then left in place.
                If ParentList IsNot Nothing AndAlso ParentList.DataManager IsNot Nothing Then
                    ' Each check builds its own InvoiceCollection and runs a fresh query, one
                    ' round trip per validation of this field. Other rows held in ParentList are
                    ' not consulted.
                    Dim Test As New InvoiceCollection(ParentList.DataManager)
                    ' The test collection is limited to saved invoices whose number equals the
                    ' current text. With INV1045 on this row, any saved invoice numbered INV1045
                    ' comes back, including this row's own saved record unless it is excluded just
                    ' below.
                    Test.Query.SetWhere_InvoiceNo_TX_Equals(InvoiceNo_TX)
                    'Added support for serial rows (Invoice_ID)
                    If Invoice_ID > 0 Then
                        ' A Nullable with no value compared with 0 gives Nothing, which the If
                        ' treats as False. A new row with no ID therefore adds no exclusion, and
                        ' any saved match counts. With Invoice_ID 77, rows with ID 77 are left
                        ' out, so re-validating a saved invoice does not find itself.
                        Test.Query.DataQuery.AddCriteria("Invoice_ID", Invoice_ID, GalriVik.DataqueryOps.NotEqual)
                    End If
                    ' The where clause and the optional self-exclusion must both be set before
                    ' this load runs.
                    Test.LoadDataUsingQuery()
                    ' A single match is enough to count as a duplicate.
                    If Test.Count > 0 Then
                        ' Removed before adding so the key holds one message at a time.
                        m_ErrorList.Remove("InvoiceNo_TX")
                        ' Both messages use the key "InvoiceNo_TX", the same name Validate
                        ' receives in prop. The duplicate message and the invalid message
                        ' therefore replace each other instead of piling up under different keys.
                        m_ErrorList.Add("InvoiceNo_TX", "Invoice Number Must Be Unique")
                    Else
                        ' A unique number clears any earlier message for this field, including one
                        ' set by the base.
                        m_ErrorList.Remove("InvoiceNo_TX")
                    End If
                End If
            Else
                ' Removed before adding so the key holds one message at a time.
                m_ErrorList.Remove("InvoiceNo_TX")
                ' This is reached for Nothing and "", but not for text made only of spaces. "   "
                ' is not equal to String.Empty, so it goes on to the uniqueness query like any
                ' other number.
                m_ErrorList.Add("InvoiceNo_TX", "Invoice Number Is Invalid")
            End If
        End If
    End Sub
#End Region

#Region "Reference Object Locating Logic"

    ''' <summary>
    ''' Loads the Invoice that has this row's Invoice_ID. It returns the first match, or Nothing
    ''' when none is found or there is no data manager. Invoice_ID must have a value, because .Value
    ''' throws InvalidOperationException when it is empty.
    ''' </summary>
    Public Function GetRegularInvoice() As Invoice
        ' AndAlso stops at the first Nothing. A row without a parent list, or with a list that has
        ' no data manager, returns Nothing instead of throwing. Invoice_ID.Value is read only once
        ' this check has passed.
        If ParentList IsNot Nothing AndAlso ParentList.DataManager IsNot Nothing Then
            ' A new collection is created on every call, so nothing is cached. Each call costs one
            ' query, even when the same Invoice was fetched a moment before.
            Dim claims As New InvoiceCollection(ParentList.DataManager)
            claims.Query.SetWhere_Invoice_ID_Equals(Me.Invoice_ID.Value)
            claims.LoadDataUsingQuery()
            ' An empty result falls through to the final Return Nothing, the same result as having
            ' no data manager. A caller cannot tell the two cases apart from the return value
            ' alone.
            If claims.Count > 0 Then
                ' When more than one Invoice matches, only the first in the collection's order is
                ' returned, and the other rows loaded by the query are discarded.
                Return claims.Item(0)
            End If
        End If
        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' Plain field with no change notification, so bound views are not told when it is set.
    ''' </summary>
    Public Property Balance As Decimal
        Get
            Return m_Balance
        End Get
        Set(value As Decimal)
            ' Any Decimal, negative ones included, is stored as given. There is no comparison with
            ' the old value, and the setter raises no notification.
            m_Balance = value
        End Set
    End Property
#End Region

#Region "Constructors & Destructors"
    ''' <summary>
    ''' Initialize instance and property objects
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()
        ' This goes through the property although the backing field already starts False. LoadNew
        ' runs after it, so anything LoadNew does already sees Selected as False.
        Selected = False
        ' Nothing is loaded from a transfer object here. No Original values exist until
        ' AcceptChanges runs.
        LoadNew()
    End Sub
    '
    ''' <summary>
    ''' Initialize object and set values
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal nInvoice_ID As Nullable(Of Decimal), ByVal nCust_ID As Nullable(Of Decimal), ByVal nRef_Invoice_Sts_CD As String, ByVal nRef_Ship_CD As String, ByVal nRef_Terms_ID As Nullable(Of Decimal), ByVal nCust_PO_TX As String, ByVal nStore_ID As Nullable(Of Decimal), ByVal nInvoice_DT As Nullable(Of Date), ByVal nShip_DT As Nullable(Of Date), ByVal nDue_DT As Nullable(Of Date), ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nBill_To_Name_TX As String, ByVal nBill_To_Address_ID As Nullable(Of Decimal), ByVal nShip_To_Name_TX As String, ByVal nShip_To_Address_ID As Nullable(Of Decimal), ByVal nStatus As String, ByVal nShip_To_Address_TX As String, ByVal nShip_To_City_TX As String, ByVal nShip_To_State_TX As String, ByVal nShip_To_Zip_TX As String, ByVal nShip_To_Country_TX As String, ByVal nBill_To_Address_TX As String, ByVal nBill_To_City_TX As String, ByVal nBill_To_State_TX As String, ByVal nBill_To_Zip_TX As String, ByVal nBill_To_Country_TX As String, ByVal nFullName As String, ByVal nTaxable_Amnt_NR As Nullable(Of Decimal), ByVal nNon_Taxable_Amnt_NR As Nullable(Of Decimal), ByVal nSale_ID As Nullable(Of Decimal), ByVal nNote_TX As String, ByVal nCust_Card_ID As Nullable(Of Decimal), ByVal nOrder_Notes_TX As String, ByVal nInvoiceNo_TX As String, ByVal nPack_DT As Nullable(Of Date), ByVal nPack_BY As String, ByVal nInvoice_Discount_NR As Nullable(Of Decimal), ByVal nEnteredBy_User_ID As Nullable(Of Decimal), ByVal nOrder_DT As Nullable(Of Date), ByVal nRequestedShip_DT As Nullable(Of Date), ByVal nShip_Contact_TX As String, ByVal nWeb_Link_ID As String, ByVal nTax_NR As Nullable(Of Decimal), ByVal nCalcTax_YN As String, ByVal nref_discount_level_id As Nullable(Of Decimal), ByVal nDiscount_Amnt_NR As Nullable(Of Decimal), ByVal nRef_Discount_Type_CD As String, ByVal ninvoice_total_nr As Nullable(Of Decimal), ByVal nWeb_Status_CD As String, ByVal nPrePayments As Nullable(Of Decimal), ByVal nSalePerson As String, ByVal nCard_Name_TX As String, ByVal nCard_TX As String, ByVal nShipVia As String, ByVal nTerms_Name_TX As String, ByVal nCustsGroup As String)
        MyBase.New()
        ' Unlike the parameterless constructor, this one does not call LoadNew. The values passed
        ' in are the only ones the row starts with, and LoadDefaults is not run by this
        ' constructor.
        Selected = False
        ' Values go straight into the fields, so no notifications are raised and the setters'
        ' empty-string rule does not apply; an empty string is kept as given. This constructor
        ' calls neither LoadNew nor AcceptChanges, so the Original properties stay Nothing until
        ' AcceptChanges runs.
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
        ' The invoice number is stored without its setter. No notification names it here, and this
        ' constructor never calls Validate, so a duplicate or empty number is not reported by this
        ' step.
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
        m_PrePayments = nPrePayments
        m_SalePerson = nSalePerson
        m_Card_Name_TX = nCard_Name_TX
        m_Card_TX = nCard_TX
        m_ShipVia = nShipVia
        m_Terms_Name_TX = nTerms_Name_TX
        ' This is the last column assigned. Balance, DtoGUID and ParentList are not parameters.
        ' Balance stays 0, DtoGUID keeps its field default and ParentList stays Nothing until a
        ' caller sets them.
        m_CustsGroup = nCustsGroup
    End Sub
#End Region

#Region "Parent List Lookup"
    ''' <summary>
    ''' CancelEdit removes a new row from this list. GetClone leaves the copy without one.
    ''' </summary>
    Friend m_ParentList As InvoiceLocCollection
    ''' <summary>
    ''' LoadDefaults, Validate and GetRegularInvoice all reach the data manager through this
    ''' property. CancelEdit uses the backing field directly to remove a new row.
    ''' </summary>
    Public Property ParentList() As InvoiceLocCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As InvoiceLocCollection)
            ' This assigns the reference only. It raises no notification, and the row is not added
            ' to or removed from either collection here.
            m_ParentList = Value
        End Set
    End Property
#End Region

#Region "Edit Tracking"
    ''' <summary>
    ''' Makes the current values the originals, then lets the base finish. It leaves m_Editing and
    ''' the Old snapshot as they are. A CancelEdit after this therefore still restores the values
    ''' captured by the last BeginEdit.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Copies go field to field and bypass the getters. They take the current values at the
        ' moment of the call, so the unsaved changes of an open edit also become the originals.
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
        ' This is the accepted invoice number. Validate never reads it, so a row whose number is
        ' changed back to its accepted value is still checked against saved invoices like any
        ' other number.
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
        m_OrgPrePayments = m_PrePayments
        m_OrgSalePerson = m_SalePerson
        m_OrgCard_Name_TX = m_Card_Name_TX
        m_OrgCard_TX = m_Card_TX
        m_OrgShipVia = m_ShipVia
        m_OrgTerms_Name_TX = m_Terms_Name_TX
        m_OrgCustsGroup = m_CustsGroup
        ' The base step runs only after every Org field holds the current value, so the full set
        ' of originals is in place before it starts.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first BeginEdit takes a snapshot. Repeated calls before CancelEdit keep the earlier
    ''' values, so a cancel returns to the state before the outermost edit began.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Once an edit is open, nested calls find this condition False, so the outermost snapshot
        ' is kept. Example: BeginEdit with Cust_ID 5, set it to 6, call BeginEdit again, set it to
        ' 7, then CancelEdit. Cust_ID goes back to 5, not 6.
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
            ' The number captured here is what CancelEdit later writes back straight into the
            ' field, without going through the setter.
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
            m_OldPrePayments = m_PrePayments
            m_OldSalePerson = m_SalePerson
            m_OldCard_Name_TX = m_Card_Name_TX
            m_OldCard_TX = m_Card_TX
            m_OldShipVia = m_ShipVia
            m_OldTerms_Name_TX = m_Terms_Name_TX
            m_OldCustsGroup = m_CustsGroup
        End If
        ' This is set on every call, nested or not. In this class only CancelEdit clears it, and
        ' AcceptChanges leaves it set.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the fields directly, so no NotifyPropertyChanged is raised for the restored values.
    ''' Bound views are not told of the rollback by this method.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' With no open edit the fields are left as they are. Only the new-row removal further down
        ' can take effect.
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
            ' The number is restored without the setter, so no notification names InvoiceNo_TX.
            ' This method does not touch m_ErrorList either, so a message recorded for the edited
            ' number is not cleared here.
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
            m_PrePayments = m_OldPrePayments
            m_SalePerson = m_OldSalePerson
            m_Card_Name_TX = m_OldCard_Name_TX
            m_Card_TX = m_OldCard_TX
            m_ShipVia = m_OldShipVia
            m_Terms_Name_TX = m_OldTerms_Name_TX
            ' This is the last restore. Balance and Selected are not part of the snapshot, so
            ' changes made to them during the edit survive the cancel.
            m_CustsGroup = m_OldCustsGroup
        End If
        ' A row still marked new is taken out of its parent list even when no edit was open.
        ' Cancelling a freshly added row therefore discards it.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' A new row in an open edit is first restored and then removed. A row that is not new
            ' stays in its list with its restored values. The removal runs while m_Editing is
            ' still True, before it is cleared below.
            m_ParentList.Remove(Me)
        End If
        ' Cleared so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' No change notification is raised for this value. GetClone always replaces it with a new
    ''' Guid.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            ' Within this class the only writes are the copy from the dto in LoadDataFromDto and
            ' the fresh Guid.NewGuid() in GetClone. The setter raises no notification, as the
            ' summary says.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Key of the row, returned by PkId. Validate leaves this ID out of the uniqueness query, and
    ''' GetRegularInvoice looks the Invoice up by it.
    ''' </summary>
    Public Property Invoice_ID As Nullable(Of Decimal)
        Get
            ' Same as returning the field, since Nothing converts to a Nullable with no value.
            If Not m_Invoice_ID.HasValue Then
                Return Nothing
            Else
                Return m_Invoice_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' Stores and notifies only on a real change: empty to a value, a value to empty, or
            ' one value to a different one. Decimal equality ignores scale, so setting 12.50 over
            ' 12.5 counts as no change and the stored 12.5 is kept.
            If value.HasValue And Not m_Invoice_ID.HasValue Then
                ' With the field empty and a value of 42, this branch stores 42 and notifies. With
                ' the field at 42 and a value of Nothing, the next branch clears it and notifies.
                ' 42 over 42, or Nothing over Nothing, matches no branch, so nothing is stored or
                ' raised.
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf m_Invoice_ID.HasValue And Not value.HasValue Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf value.HasValue AndAlso m_Invoice_ID.HasValue AndAlso Not value.Equals(m_Invoice_ID) Then
                ' Equals boxes the field. When both sides have values it compares the two
                ' Decimals, so setting 43 over 42 takes this branch.
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Required by Validate.
    ''' </summary>
    Public Property Cust_ID As Nullable(Of Decimal)
        Get
            If Not m_Cust_ID.HasValue Then
                Return Nothing
            Else
                Return m_Cust_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' Validate has no Cust_ID branch of its own. Apart from its place in the required
            ' list, the customer ID gets no check in this class.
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
    ''' Starts as "OPEN" from LoadDefaults.
    ''' </summary>
    Public Property Ref_Invoice_Sts_CD As String
        Get
            Return m_Ref_Invoice_Sts_CD
        End Get
        Set(value As String)
            ' Nothing and "" count as the same empty value. Setting "" over Nothing, or Nothing
            ' over "", stores nothing and raises no notification. Otherwise the field changes only
            ' when the text differs by ordinal, case-sensitive comparison, so "open" over "OPEN"
            ' is a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) Then
                ' For a field holding Nothing and a value of "OPEN", this branch stores "OPEN" and
                ' notifies. "" over "OPEN" takes the next branch, stores "" and notifies. "OPEN"
                ' over "OPEN", or Nothing over "", matches no branch.
                m_Ref_Invoice_Sts_CD = value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Invoice_Sts_CD = value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) AndAlso Not value.Equals(m_Ref_Invoice_Sts_CD) Then
                ' String.Equals here is ordinal, so "OPEN " with a trailing space also differs
                ' from "OPEN" and is stored and notified.
                m_Ref_Invoice_Sts_CD = value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            End If
        End Set
    End Property

    Public Property Ref_Ship_CD As String
        Get
            Return m_Ref_Ship_CD
        End Get
        Set(value As String)
            ' This follows the same three-branch rule as Ref_Invoice_Sts_CD. No default is given,
            ' so a new row carries no shipping code until one is assigned.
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

    Public Property Ref_Terms_ID As Nullable(Of Decimal)
        Get
            If Not m_Ref_Terms_ID.HasValue Then
                Return Nothing
            Else
                Return m_Ref_Terms_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' No code here links this ID to Terms_Name_TX. Setting one leaves the other exactly as
            ' it was.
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

    Public Property Cust_PO_TX As String
        Get
            Return m_Cust_PO_TX
        End Get
        Set(value As String)
            ' A Cust_PO_TX made only of spaces is not empty to IsNullOrEmpty, so it is stored and
            ' notified like any other text.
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
    ''' Filled from UserInfo.Store_ID by LoadDefaults when a data manager is present.
    ''' </summary>
    Public Property Store_ID As Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' LoadDefaults assigns this through the setter. On a new row with an empty store, a
            ' known store ID therefore raises one notification.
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
    ''' Starts as Today from LoadDefaults. Date equality compares ticks only, so the same instant
    ''' with a different Kind counts as no change and the stored Kind is kept.
    ''' </summary>
    Public Property Invoice_DT As Nullable(Of Date)
        Get
            If Not m_Invoice_DT.HasValue Then
                Return Nothing
            Else
                Return m_Invoice_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
            If value.HasValue And Not m_Invoice_DT.HasValue Then
                m_Invoice_DT = value
                NotifyPropertyChanged("Invoice_DT")
            ElseIf m_Invoice_DT.HasValue And Not value.HasValue Then
                m_Invoice_DT = value
                NotifyPropertyChanged("Invoice_DT")
            ElseIf value.HasValue AndAlso m_Invoice_DT.HasValue AndAlso Not value.Equals(m_Invoice_DT) Then
                ' The time of day counts here. Today at midnight and Today at 09:30 are different
                ' Dates, so setting the later one stores it and notifies.
                m_Invoice_DT = value
                NotifyPropertyChanged("Invoice_DT")
            End If
        End Set
    End Property

    Public Property Ship_DT As Nullable(Of Date)
        Get
            If Not m_Ship_DT.HasValue Then
                Return Nothing
            Else
                Return m_Ship_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
            ' No check relates Ship_DT to Invoice_DT or Due_DT. A ship date earlier than the
            ' invoice date is stored as given.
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

    Public Property Due_DT As Nullable(Of Date)
        Get
            If Not m_Due_DT.HasValue Then
                Return Nothing
            Else
                Return m_Due_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
            ' The due date is not derived from Ref_Terms_ID or Invoice_DT anywhere in this class.
            ' It stays empty unless something assigns it.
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

    Public Property Creat_DT As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
            ' Only callers or loads set this date. LoadDefaults does not stamp a creation date or
            ' a creator.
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

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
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

    Public Property Mod_DT As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
            ' Neither AcceptChanges nor any other setter here updates this date, so editing other
            ' columns leaves it unchanged.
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

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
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
    ''' Starts as "Y" from LoadDefaults.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            ' Any non-empty text is accepted. "Y" is only the default, and "X" would be stored and
            ' notified in the same way.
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

    Public Property Bill_To_Name_TX As String
        Get
            Return m_Bill_To_Name_TX
        End Get
        Set(value As String)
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

    Public Property Bill_To_Address_ID As Nullable(Of Decimal)
        Get
            If Not m_Bill_To_Address_ID.HasValue Then
                Return Nothing
            Else
                Return m_Bill_To_Address_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' The ID and the Bill_To text columns are independent here. Setting the ID does not
            ' refill the name, address, city, state, zip or country.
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

    Public Property Ship_To_Name_TX As String
        Get
            Return m_Ship_To_Name_TX
        End Get
        Set(value As String)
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

    Public Property Ship_To_Address_ID As Nullable(Of Decimal)
        Get
            If Not m_Ship_To_Address_ID.HasValue Then
                Return Nothing
            Else
                Return m_Ship_To_Address_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' As with the billing side, changing this ID leaves the Ship_To text columns as they
            ' were.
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

    Public Property Status As String
        Get
            Return m_Status
        End Get
        Set(value As String)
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

    Public Property Ship_To_Address_TX As String
        Get
            Return m_Ship_To_Address_TX
        End Get
        Set(value As String)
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

    Public Property Ship_To_City_TX As String
        Get
            Return m_Ship_To_City_TX
        End Get
        Set(value As String)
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

    Public Property Ship_To_State_TX As String
        Get
            Return m_Ship_To_State_TX
        End Get
        Set(value As String)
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

    Public Property Ship_To_Zip_TX As String
        Get
            Return m_Ship_To_Zip_TX
        End Get
        Set(value As String)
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

    Public Property Ship_To_Country_TX As String
        Get
            Return m_Ship_To_Country_TX
        End Get
        Set(value As String)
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

    Public Property Bill_To_Address_TX As String
        Get
            Return m_Bill_To_Address_TX
        End Get
        Set(value As String)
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

    Public Property Bill_To_City_TX As String
        Get
            Return m_Bill_To_City_TX
        End Get
        Set(value As String)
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

    Public Property Bill_To_State_TX As String
        Get
            Return m_Bill_To_State_TX
        End Get
        Set(value As String)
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

    Public Property Bill_To_Zip_TX As String
        Get
            Return m_Bill_To_Zip_TX
        End Get
        Set(value As String)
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

    Public Property Bill_To_Country_TX As String
        Get
            Return m_Bill_To_Country_TX
        End Get
        Set(value As String)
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

    Public Property FullName As String
        Get
            Return m_FullName
        End Get
        Set(value As String)
            ' FullName is not built from the bill-to or ship-to names. It holds only what is
            ' assigned to it.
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

    Public Property Taxable_Amnt_NR As Nullable(Of Decimal)
        Get
            If Not m_Taxable_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return m_Taxable_Amnt_NR.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' Setting 0 over an empty amount is a change. The first branch stores 0 and notifies,
            ' so an empty amount and a zero amount stay distinct.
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

    Public Property Non_Taxable_Amnt_NR As Nullable(Of Decimal)
        Get
            If Not m_Non_Taxable_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return m_Non_Taxable_Amnt_NR.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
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

    Public Property Sale_ID As Nullable(Of Decimal)
        Get
            If Not m_Sale_ID.HasValue Then
                Return Nothing
            Else
                Return m_Sale_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' This ID is only stored and copied. Unlike Invoice_ID in GetRegularInvoice, no lookup
            ' is made from it here.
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

    Public Property Note_TX As String
        Get
            Return m_Note_TX
        End Get
        Set(value As String)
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

    Public Property Cust_Card_ID As Nullable(Of Decimal)
        Get
            If Not m_Cust_Card_ID.HasValue Then
                Return Nothing
            Else
                Return m_Cust_Card_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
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

    Public Property Order_Notes_TX As String
        Get
            Return m_Order_Notes_TX
        End Get
        Set(value As String)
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
    ''' Required, and checked by Validate against saved invoices for uniqueness. LoadDefaults builds
    ''' it from the prefix and the next number. An empty value stored here is reported as invalid.
    ''' </summary>
    Public Property InvoiceNo_TX As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(value As String)
            ' Clearing INV1045 with "" takes the second branch, stores "" and notifies. A later
            ' validation of InvoiceNo_TX then records the invalid message.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(m_InvoiceNo_TX) And String.IsNullOrEmpty(value) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_InvoiceNo_TX) AndAlso Not value.Equals(m_InvoiceNo_TX) Then
                ' A change of case, INV1045 to inv1045, is stored and notified here because the
                ' comparison is ordinal.
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            End If
        End Set
    End Property

    Public Property Pack_DT As Nullable(Of Date)
        Get
            If Not m_Pack_DT.HasValue Then
                Return Nothing
            Else
                Return m_Pack_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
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

    Public Property Pack_BY As String
        Get
            Return m_Pack_BY
        End Get
        Set(value As String)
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

    Public Property Invoice_Discount_NR As Nullable(Of Decimal)
        Get
            If Not m_Invoice_Discount_NR.HasValue Then
                Return Nothing
            Else
                Return m_Invoice_Discount_NR.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' This is held apart from Discount_Amnt_NR and ref_discount_level_id, and no code here
            ' keeps the three consistent.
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
    ''' Filled from UserInfo.UserId by LoadDefaults when a data manager is present.
    ''' </summary>
    Public Property EnteredBy_User_ID As Nullable(Of Decimal)
        Get
            If Not m_EnteredBy_User_ID.HasValue Then
                Return Nothing
            Else
                Return m_EnteredBy_User_ID.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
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

    ''' <summary>
    ''' Starts as Today from LoadDefaults, the same date as Invoice_DT.
    ''' </summary>
    Public Property Order_DT As Nullable(Of Date)
        Get
            If Not m_Order_DT.HasValue Then
                Return Nothing
            Else
                Return m_Order_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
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

    Public Property RequestedShip_DT As Nullable(Of Date)
        Get
            If Not m_RequestedShip_DT.HasValue Then
                Return Nothing
            Else
                Return m_RequestedShip_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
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

    Public Property Ship_Contact_TX As String
        Get
            Return m_Ship_Contact_TX
        End Get
        Set(value As String)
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

    Public Property Web_Link_ID As String
        Get
            Return m_Web_Link_ID
        End Get
        Set(value As String)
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

    Public Property Tax_NR As Nullable(Of Decimal)
        Get
            If Not m_Tax_NR.HasValue Then
                Return Nothing
            Else
                Return m_Tax_NR.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' Tax_NR is stored as given even when CalcTax_YN is "N". This class does not compute
            ' tax from it or from the taxable amount.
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
    ''' Starts as "Y" from LoadDefaults.
    ''' </summary>
    Public Property CalcTax_YN As String
        Get
            Return m_CalcTax_YN
        End Get
        Set(value As String)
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

    Public Property ref_discount_level_id As Nullable(Of Decimal)
        Get
            If Not m_ref_discount_level_id.HasValue Then
                Return Nothing
            Else
                Return m_ref_discount_level_id.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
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

    Public Property Discount_Amnt_NR As Nullable(Of Decimal)
        Get
            If Not m_Discount_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return m_Discount_Amnt_NR.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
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

    Public Property Ref_Discount_Type_CD As String
        Get
            Return m_Ref_Discount_Type_CD
        End Get
        Set(value As String)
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

    Public Property invoice_total_nr As Nullable(Of Decimal)
        Get
            If Not m_invoice_total_nr.HasValue Then
                Return Nothing
            Else
                Return m_invoice_total_nr.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' Negative and zero totals are stored as given. No range is enforced here beyond the
            ' Decimal type itself.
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

    Public Property Web_Status_CD As String
        Get
            Return m_Web_Status_CD
        End Get
        Set(value As String)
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

    Public Property PrePayments As Nullable(Of Decimal)
        Get
            If Not m_PrePayments.HasValue Then
                Return Nothing
            Else
                Return m_PrePayments.Value
            End If
        End Get
        Set(value As Nullable(Of Decimal))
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

    Public Property SalePerson As String
        Get
            Return m_SalePerson
        End Get
        Set(value As String)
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

    Public Property Card_Name_TX As String
        Get
            Return m_Card_Name_TX
        End Get
        Set(value As String)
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

    Public Property Card_TX As String
        Get
            Return m_Card_TX
        End Get
        Set(value As String)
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

    Public Property ShipVia As String
        Get
            Return m_ShipVia
        End Get
        Set(value As String)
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

    Public Property Terms_Name_TX As String
        Get
            Return m_Terms_Name_TX
        End Get
        Set(value As String)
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

    Public Property CustsGroup As String
        Get
            Return m_CustsGroup
        End Get
        Set(value As String)
            ' This is the last tracked property. A new column's property should keep this
            ' three-branch shape so it follows the same empty rule and notification behaviour as
            ' the others.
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
#End Region

#Region "Original Values"
    ''' <summary>
    ''' Value as of the last AcceptChanges. It is Nothing before the first one, including for rows
    ''' built with the full constructor.
    ''' </summary>
    Public ReadOnly Property OriginalInvoice_ID As Nullable(Of Decimal)
        Get
            ' This returns the Org field without the HasValue branching the current properties
            ' use. The result is the same Nullable either way.
            Return m_OrgInvoice_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    ''' <summary>
    ''' Take an invoice loaded with Accept True while its code is "OPEN". If the code is then
    ''' reassigned, this still returns "OPEN" until the next AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Invoice_Sts_CD As String
        Get
            Return m_OrgRef_Invoice_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Ship_CD As String
        Get
            Return m_OrgRef_Ship_CD
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Terms_ID As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Terms_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCust_PO_TX As String
        Get
            Return m_OrgCust_PO_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_DT As Nullable(Of Date)
        Get
            Return m_OrgInvoice_DT
        End Get
    End Property

    Public ReadOnly Property OriginalShip_DT As Nullable(Of Date)
        Get
            Return m_OrgShip_DT
        End Get
    End Property

    Public ReadOnly Property OriginalDue_DT As Nullable(Of Date)
        Get
            Return m_OrgDue_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalBill_To_Name_TX As String
        Get
            Return m_OrgBill_To_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalBill_To_Address_ID As Nullable(Of Decimal)
        Get
            Return m_OrgBill_To_Address_ID
        End Get
    End Property

    Public ReadOnly Property OriginalShip_To_Name_TX As String
        Get
            Return m_OrgShip_To_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalShip_To_Address_ID As Nullable(Of Decimal)
        Get
            Return m_OrgShip_To_Address_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStatus As String
        Get
            Return m_OrgStatus
        End Get
    End Property

    Public ReadOnly Property OriginalShip_To_Address_TX As String
        Get
            Return m_OrgShip_To_Address_TX
        End Get
    End Property

    Public ReadOnly Property OriginalShip_To_City_TX As String
        Get
            Return m_OrgShip_To_City_TX
        End Get
    End Property

    Public ReadOnly Property OriginalShip_To_State_TX As String
        Get
            Return m_OrgShip_To_State_TX
        End Get
    End Property

    Public ReadOnly Property OriginalShip_To_Zip_TX As String
        Get
            Return m_OrgShip_To_Zip_TX
        End Get
    End Property

    Public ReadOnly Property OriginalShip_To_Country_TX As String
        Get
            Return m_OrgShip_To_Country_TX
        End Get
    End Property

    Public ReadOnly Property OriginalBill_To_Address_TX As String
        Get
            Return m_OrgBill_To_Address_TX
        End Get
    End Property

    Public ReadOnly Property OriginalBill_To_City_TX As String
        Get
            Return m_OrgBill_To_City_TX
        End Get
    End Property

    Public ReadOnly Property OriginalBill_To_State_TX As String
        Get
            Return m_OrgBill_To_State_TX
        End Get
    End Property

    Public ReadOnly Property OriginalBill_To_Zip_TX As String
        Get
            Return m_OrgBill_To_Zip_TX
        End Get
    End Property

    Public ReadOnly Property OriginalBill_To_Country_TX As String
        Get
            Return m_OrgBill_To_Country_TX
        End Get
    End Property

    Public ReadOnly Property OriginalFullName As String
        Get
            Return m_OrgFullName
        End Get
    End Property

    Public ReadOnly Property OriginalTaxable_Amnt_NR As Nullable(Of Decimal)
        Get
            Return m_OrgTaxable_Amnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalNon_Taxable_Amnt_NR As Nullable(Of Decimal)
        Get
            Return m_OrgNon_Taxable_Amnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalSale_ID As Nullable(Of Decimal)
        Get
            Return m_OrgSale_ID
        End Get
    End Property

    Public ReadOnly Property OriginalNote_TX As String
        Get
            Return m_OrgNote_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCust_Card_ID As Nullable(Of Decimal)
        Get
            Return m_OrgCust_Card_ID
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_Notes_TX As String
        Get
            Return m_OrgOrder_Notes_TX
        End Get
    End Property

    ''' <summary>
    ''' This stays at the last accepted number while InvoiceNo_TX is edited and validated. Validate
    ''' never reads it.
    ''' </summary>
    Public ReadOnly Property OriginalInvoiceNo_TX As String
        Get
            Return m_OrgInvoiceNo_TX
        End Get
    End Property

    Public ReadOnly Property OriginalPack_DT As Nullable(Of Date)
        Get
            Return m_OrgPack_DT
        End Get
    End Property

    Public ReadOnly Property OriginalPack_BY As String
        Get
            Return m_OrgPack_BY
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_Discount_NR As Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_Discount_NR
        End Get
    End Property

    Public ReadOnly Property OriginalEnteredBy_User_ID As Nullable(Of Decimal)
        Get
            Return m_OrgEnteredBy_User_ID
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_DT As Nullable(Of Date)
        Get
            Return m_OrgOrder_DT
        End Get
    End Property

    Public ReadOnly Property OriginalRequestedShip_DT As Nullable(Of Date)
        Get
            Return m_OrgRequestedShip_DT
        End Get
    End Property

    Public ReadOnly Property OriginalShip_Contact_TX As String
        Get
            Return m_OrgShip_Contact_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Link_ID As String
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax_NR As Nullable(Of Decimal)
        Get
            Return m_OrgTax_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCalcTax_YN As String
        Get
            Return m_OrgCalcTax_YN
        End Get
    End Property

    Public ReadOnly Property Originalref_discount_level_id As Nullable(Of Decimal)
        Get
            Return m_Orgref_discount_level_id
        End Get
    End Property

    Public ReadOnly Property OriginalDiscount_Amnt_NR As Nullable(Of Decimal)
        Get
            Return m_OrgDiscount_Amnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Discount_Type_CD As String
        Get
            Return m_OrgRef_Discount_Type_CD
        End Get
    End Property

    Public ReadOnly Property Originalinvoice_total_nr As Nullable(Of Decimal)
        Get
            Return m_Orginvoice_total_nr
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Status_CD As String
        Get
            Return m_OrgWeb_Status_CD
        End Get
    End Property

    Public ReadOnly Property OriginalPrePayments As Nullable(Of Decimal)
        Get
            Return m_OrgPrePayments
        End Get
    End Property

    Public ReadOnly Property OriginalSalePerson As String
        Get
            Return m_OrgSalePerson
        End Get
    End Property

    Public ReadOnly Property OriginalCard_Name_TX As String
        Get
            Return m_OrgCard_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCard_TX As String
        Get
            Return m_OrgCard_TX
        End Get
    End Property

    Public ReadOnly Property OriginalShipVia As String
        Get
            Return m_OrgShipVia
        End Get
    End Property

    Public ReadOnly Property OriginalTerms_Name_TX As String
        Get
            Return m_OrgTerms_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCustsGroup As String
        Get
            ' This is the last Original property. Like the rest it is read-only, and only
            ' AcceptChanges changes its value.
            Return m_OrgCustsGroup
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Invoice_ID boxed as Object. An Invoice_ID with no value boxes to Nothing, so a row without
    ''' an ID reports no key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' This reads through the property getter, so the key always matches what Invoice_ID
            ' returns at that moment, including right after a CancelEdit.
            Return Invoice_ID
        End Get
    End Property

#Region "Dto Conversion"
    ''' <summary>
    ''' dto must not be Nothing, because the two-argument overload reads its members straight away.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInvoiceLoc)
        ' Loading through this overload also makes the loaded values the originals.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Columns go through the property setters between StartDataLoad and EndDataLoad. Under the
    ''' setters' empty rule, a dto "" over a Nothing field stays Nothing, and a dto Nothing over ""
    ''' stays "". A load can therefore leave "" and Nothing swapped relative to the dto.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInvoiceLoc, ByVal Accept As Boolean)
        ' This is paired with the EndDataLoad call after the last column. If reading dto or any
        ' setter throws, the load ends without that call. A dto of Nothing throws
        ' NullReferenceException at dto.DtoGUID, after this call and after m_Dto has been set.
        MyBase.StartDataLoad()
        ' This is stored before any column is read, so even a load that fails part way leaves
        ' m_Dto pointing at the dto that was passed in.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' The deleted flag is taken from the dto before any column is set.
        IsDeleted = dto.IsDeleted
        ' From here on every column goes through its setter. Values equal to the current ones are
        ' skipped, and each real change raises its own notification while the data load is open.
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
        ' The invoice number arrives through its setter like every other column. This method never
        ' calls Validate itself.
        InvoiceNo_TX = dto.InvoiceNo_TX
        Pack_DT = dto.Pack_DT
        Pack_BY = dto.Pack_BY
        Invoice_Discount_NR = dto.Invoice_Discount_NR
        EnteredBy_User_ID = dto.EnteredBy_User_ID
        Order_DT = dto.Order_DT
        RequestedShip_DT = dto.RequestedShip_DT
        Ship_Contact_TX = dto.Ship_Contact_TX
        Web_Link_ID = dto.Web_Link_ID
        Tax_NR = dto.Tax_NR
        CalcTax_YN = dto.CalcTax_YN
        ref_discount_level_id = dto.ref_discount_level_id
        Discount_Amnt_NR = dto.Discount_Amnt_NR
        Ref_Discount_Type_CD = dto.Ref_Discount_Type_CD
        invoice_total_nr = dto.invoice_total_nr
        Web_Status_CD = dto.Web_Status_CD
        PrePayments = dto.PrePayments
        SalePerson = dto.SalePerson
        Card_Name_TX = dto.Card_Name_TX
        Card_TX = dto.Card_TX
        ShipVia = dto.ShipVia
        Terms_Name_TX = dto.Terms_Name_TX
        ' This is the last column. Balance, Selected and ParentList are not part of the dto and
        ' keep whatever values the row already held.
        CustsGroup = dto.CustsGroup
        MyBase.EndDataLoad()
        ' Runs after EndDataLoad, so the originals match what was just loaded. With Accept False
        ' the Original values keep what they held before the load.
        If Accept Then
            ' AcceptChanges ends with MyBase.AcceptChanges, so both the Org fields and the base
            ' step are brought to the just-loaded state.
            AcceptChanges()
        End If
        ' Child dtos load last, after this row's columns and originals are set. At that point
        ' m_Dto still refers to the dto passed in.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and keeps it in m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoInvoiceLoc
        ' This replaces any dto from an earlier call or load. A caller holding the earlier
        ' instance keeps it, but this row no longer refers to it.
        m_Dto = New dtoInvoiceLoc()
        ' The row and its dto share one GUID. Within this class only GetClone issues a new one.
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes precedence, so an inserted row never sends HasChanges True. A row that is
        ' neither inserted nor changed sends neither flag.
        If IsInserted Then
            ' A row that is both inserted and changed sends IsInserted True, and HasChanges keeps
            ' the new dto's own default.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Columns are read through the getters, which return the same values as the fields. They
        ' run in the same order LoadDataFromDto sets them, so the two lists are easy to compare
        ' when a column is added.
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
        m_Dto.PrePayments = PrePayments
        m_Dto.SalePerson = SalePerson
        m_Dto.Card_Name_TX = Card_Name_TX
        m_Dto.Card_TX = Card_TX
        m_Dto.ShipVia = ShipVia
        m_Dto.Terms_Name_TX = Terms_Name_TX
        m_Dto.CustsGroup = CustsGroup
        ' Called only once m_Dto holds the new dto and every column.
        GetChildDtos()
        ' This returns the same instance now held in m_Dto, so any change a caller makes to it is
        ' also seen through m_Dto.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copy with a fresh DtoGUID but the same Invoice_ID, so both rows carry the same key.
    ''' IsDeleted, Balance, ParentList and the Old and Original values are not copied, and Selected
    ''' stays False. The values pass through the setters after the parameterless constructor has
    ''' run. They replace what is there, except that "" and Nothing count as the same.
    ''' </summary>
    Public Function GetClone() As InvoiceLoc
        ' The parameterless constructor, LoadNew included, runs before any initializer assignment,
        ' so each copied value is compared with whatever the new object holds after that.
        ' ParentList is not copied, so Validate on the clone skips the uniqueness query and
        ' CancelEdit on the clone removes it from no list. Notifications from these setters are
        ' raised on the clone, not on this row.
        Return New InvoiceLoc With {
            .DtoGUID = Guid.NewGuid(),
            .Invoice_ID = Invoice_ID,
            .Cust_ID = Cust_ID,
            .Ref_Invoice_Sts_CD = Ref_Invoice_Sts_CD,
            .Ref_Ship_CD = Ref_Ship_CD,
            .Ref_Terms_ID = Ref_Terms_ID,
            .Cust_PO_TX = Cust_PO_TX,
            .Store_ID = Store_ID,
            .Invoice_DT = Invoice_DT,
            .Ship_DT = Ship_DT,
            .Due_DT = Due_DT,
            .Creat_DT = Creat_DT,
            .Creat_BY = Creat_BY,
            .Mod_DT = Mod_DT,
            .Mod_BY = Mod_BY,
            .Activ_YN = Activ_YN,
            .Bill_To_Name_TX = Bill_To_Name_TX,
            .Bill_To_Address_ID = Bill_To_Address_ID,
            .Ship_To_Name_TX = Ship_To_Name_TX,
            .Ship_To_Address_ID = Ship_To_Address_ID,
            .Status = Status,
            .Ship_To_Address_TX = Ship_To_Address_TX,
            .Ship_To_City_TX = Ship_To_City_TX,
            .Ship_To_State_TX = Ship_To_State_TX,
            .Ship_To_Zip_TX = Ship_To_Zip_TX,
            .Ship_To_Country_TX = Ship_To_Country_TX,
            .Bill_To_Address_TX = Bill_To_Address_TX,
            .Bill_To_City_TX = Bill_To_City_TX,
            .Bill_To_State_TX = Bill_To_State_TX,
            .Bill_To_Zip_TX = Bill_To_Zip_TX,
            .Bill_To_Country_TX = Bill_To_Country_TX,
            .FullName = FullName,
            .Taxable_Amnt_NR = Taxable_Amnt_NR,
            .Non_Taxable_Amnt_NR = Non_Taxable_Amnt_NR,
            .Sale_ID = Sale_ID,
            .Note_TX = Note_TX,
            .Cust_Card_ID = Cust_Card_ID,
            .Order_Notes_TX = Order_Notes_TX,
            .InvoiceNo_TX = InvoiceNo_TX,
            .Pack_DT = Pack_DT,
            .Pack_BY = Pack_BY,
            .Invoice_Discount_NR = Invoice_Discount_NR,
            .EnteredBy_User_ID = EnteredBy_User_ID,
            .Order_DT = Order_DT,
            .RequestedShip_DT = RequestedShip_DT,
            .Ship_Contact_TX = Ship_Contact_TX,
            .Web_Link_ID = Web_Link_ID,
            .Tax_NR = Tax_NR,
            .CalcTax_YN = CalcTax_YN,
            .ref_discount_level_id = ref_discount_level_id,
            .Discount_Amnt_NR = Discount_Amnt_NR,
            .Ref_Discount_Type_CD = Ref_Discount_Type_CD,
            .invoice_total_nr = invoice_total_nr,
            .Web_Status_CD = Web_Status_CD,
            .PrePayments = PrePayments,
            .SalePerson = SalePerson,
            .Card_Name_TX = Card_Name_TX,
            .Card_TX = Card_TX,
            .ShipVia = ShipVia,
            .Terms_Name_TX = Terms_Name_TX,
            .CustsGroup = CustsGroup
        }
    End Function
#End Region

End Class
