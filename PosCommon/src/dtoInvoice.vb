''' <summary>
''' Holds one invoice header and its detail lines as a serializable data holder. Its members are
''' private fields behind plain get/set properties, with no validation, defaults or calculation. A
''' caller loads identifiers, dates, bill-to and ship-to text, tax, discount and payment amounts,
''' and display text such as names, then attaches the detail array and sets the three Boolean flags
''' to record whether the row is new, changed or removed. Nothing in the class keeps related members
''' in step: amounts, totals, address text and the IDs they go with are each set on their own.
''' Because the type is Serializable, every field, including the detail array, is carried when an
''' instance is serialized.
''' </summary>
<Serializable()> _
    Public Class dtoInvoice

    ''' <summary>
    ''' Stores the array reference as assigned, and the getter hands back that same array, so
    ''' element edits made through the property affect this invoice. It is Nothing until set, so
    ''' loops over the lines must check for Nothing first.
    ''' </summary>
    Private m_InvoiceDtls As dtoInvoiceDtl()

    Public Property InvoiceDtls() As dtoInvoiceDtl()
        Get
            Return m_InvoiceDtls
        End Get
        Set(ByVal value As dtoInvoiceDtl())
            m_InvoiceDtls = value
        End Set
    End Property

    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Neither assigned nor checked by the class. Callers that match instances by this value must
    ''' set it themselves before relying on it.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

#Region " Data "

    ''' <summary>
    ''' The inserted, changed and deleted flags all start False and are independent. No setter
    ''' adjusts another, so any rule about which combinations are allowed lives in the code that
    ''' sets them.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region " Columns "

    Private m_Invoice_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Has no value on a new instance until a caller assigns it. Reading .Value while HasValue is
    ''' False throws InvalidOperationException, so check HasValue when the invoice may not be saved
    ''' yet.
    ''' </summary>
    Public Property Invoice_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Invoice_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Invoice_ID = value
        End Set
    End Property

    Private m_Cust_ID As System.Nullable(Of Decimal)
    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property

    Private m_Ref_Invoice_Sts_CD As String
    ''' <summary>
    ''' Stored separately from Status and Ref_Kitchen_Status_CD. Changing one of these status
    ''' strings does not change the others.
    ''' </summary>
    Public Property Ref_Invoice_Sts_CD() As String
        Get
            Return m_Ref_Invoice_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Invoice_Sts_CD = value
        End Set
    End Property

    Private m_Ref_Ship_CD As String
    Public Property Ref_Ship_CD() As String
        Get
            Return m_Ref_Ship_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Ship_CD = value
        End Set
    End Property

    Private m_Ref_Terms_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Only the ID is kept here. Terms_Name_TX is a separate string that is not looked up or
    ''' refreshed when this changes.
    ''' </summary>
    Public Property Ref_Terms_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Ref_Terms_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Ref_Terms_ID = value
        End Set
    End Property

    Private m_Cust_PO_TX As String
    Public Property Cust_PO_TX() As String
        Get
            Return m_Cust_PO_TX
        End Get
        Set(ByVal value As String)
            m_Cust_PO_TX = value
        End Set
    End Property

    Private m_Store_ID As System.Nullable(Of Decimal)
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Private m_Invoice_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' The date columns, including Ship_DT, Due_DT, Order_DT, RequestedShip_DT and Pack_DT, are
    ''' independent. No ordering between them is enforced, and Due_DT is not derived from Invoice_DT
    ''' or the terms, so callers must set each one.
    ''' </summary>
    Public Property Invoice_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Invoice_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Invoice_DT = value
        End Set
    End Property

    Private m_Ship_DT As System.Nullable(Of DateTime)
    Public Property Ship_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Ship_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Ship_DT = value
        End Set
    End Property

    Private m_Due_DT As System.Nullable(Of DateTime)
    Public Property Due_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Due_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Due_DT = value
        End Set
    End Property

    Private m_Creat_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' The audit fields are not stamped by the class; Creat_DT, Creat_BY, Mod_DT and Mod_BY carry
    ''' only what the caller stores.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Mod_DT As System.Nullable(Of DateTime)
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Private m_Activ_YN As String
    ''' <summary>
    ''' Like CalcTax_YN and TaxProviderUpdated_YN, this is a plain string with no check, so any text
    ''' is kept as given.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

#End Region

    Private m_Bill_To_Name_TX As String
    ''' <summary>
    ''' The bill-to and ship-to names and address IDs sit apart from the address text fields further
    ''' down. Assigning an address ID does not fill or clear the matching text, so both must be set
    ''' together.
    ''' </summary>
    Public Property Bill_To_Name_TX() As String
        Get
            Return m_Bill_To_Name_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_Name_TX = value
        End Set
    End Property

    Private m_Bill_To_Address_ID As System.Nullable(Of Decimal)
    Public Property Bill_To_Address_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Bill_To_Address_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Bill_To_Address_ID = value
        End Set
    End Property

    Private m_Ship_To_Name_TX As String
    Public Property Ship_To_Name_TX() As String
        Get
            Return m_Ship_To_Name_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_Name_TX = value
        End Set
    End Property

    Private m_Ship_To_Address_ID As System.Nullable(Of Decimal)
    Public Property Ship_To_Address_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Ship_To_Address_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Ship_To_Address_ID = value
        End Set
    End Property

#Region " Extra Columns "

    Private m_Status As String
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = value
        End Set
    End Property

    Private m_Invoice_Header_Message_TX As String
    ''' <summary>
    ''' Plain text stored as given. It has no link to any other member and no length check.
    ''' </summary>
    Public Property Invoice_Header_Message_TX() As String
        Get
            Return m_Invoice_Header_Message_TX
        End Get
        Set(ByVal value As String)
            m_Invoice_Header_Message_TX = value
        End Set
    End Property

#End Region

#Region " Partial Invoice Columns "

    Private m_Ship_To_Address_TX As String
    ''' <summary>
    ''' These address text fields duplicate what the address IDs refer to, but they are filled
    ''' independently. Leaving them Nothing is allowed, so readers must handle Nothing rather than
    ''' an empty string.
    ''' </summary>
    Public Property Ship_To_Address_TX() As String
        Get
            Return m_Ship_To_Address_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_Address_TX = value
        End Set
    End Property

    Private m_Ship_To_City_TX As String
    Public Property Ship_To_City_TX() As String
        Get
            Return m_Ship_To_City_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_City_TX = value
        End Set
    End Property

    Private m_Ship_To_State_TX As String
    Public Property Ship_To_State_TX() As String
        Get
            Return m_Ship_To_State_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_State_TX = value
        End Set
    End Property

    Private m_Ship_To_Zip_TX As String
    Public Property Ship_To_Zip_TX() As String
        Get
            Return m_Ship_To_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_Zip_TX = value
        End Set
    End Property

    Private m_Ship_To_Country_TX As String
    Public Property Ship_To_Country_TX() As String
        Get
            Return m_Ship_To_Country_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_Country_TX = value
        End Set
    End Property

    Private m_Bill_To_Address_TX As String
    Public Property Bill_To_Address_TX() As String
        Get
            Return m_Bill_To_Address_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_Address_TX = value
        End Set
    End Property

    Private m_Bill_To_City_TX As String
    Public Property Bill_To_City_TX() As String
        Get
            Return m_Bill_To_City_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_City_TX = value
        End Set
    End Property

    Private m_Bill_To_State_TX As String
    Public Property Bill_To_State_TX() As String
        Get
            Return m_Bill_To_State_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_State_TX = value
        End Set
    End Property

    Private m_Bill_To_Zip_TX As String
    Public Property Bill_To_Zip_TX() As String
        Get
            Return m_Bill_To_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_Zip_TX = value
        End Set
    End Property

    Private m_Bill_To_Country_TX As String
    Public Property Bill_To_Country_TX() As String
        Get
            Return m_Bill_To_Country_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_Country_TX = value
        End Set
    End Property

#End Region

    Private m_FullName As String
    Public Property FullName() As String
        Get
            Return m_FullName
        End Get
        Set(ByVal value As String)
            m_FullName = value
        End Set
    End Property

    Private m_Taxable_Amnt_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The amount fields are never summed here. When adding them, note that Visual Basic nullable
    ''' arithmetic returns Nothing if either side has no value: Taxable_Amnt_NR of 100 plus an unset
    ''' Non_Taxable_Amnt_NR gives Nothing, while using GetValueOrDefault on both gives 100.
    ''' </summary>
    Public Property Taxable_Amnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Taxable_Amnt_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Taxable_Amnt_NR = value
        End Set
    End Property

    Private m_Non_Taxable_Amnt_NR As System.Nullable(Of Decimal)
    Public Property Non_Taxable_Amnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Non_Taxable_Amnt_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Non_Taxable_Amnt_NR = value
        End Set
    End Property

    Private m_Sale_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Has no value unless a caller links the invoice; nothing here ties it to the invoice ID.
    ''' </summary>
    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property

    Private m_Note_TX As String
    Public Property Note_TX() As String
        Get
            Return m_Note_TX
        End Get
        Set(ByVal value As String)
            m_Note_TX = value
        End Set
    End Property

    Private m_Cust_Card_ID As System.Nullable(Of Decimal)
    Public Property Cust_Card_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Cust_Card_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Cust_Card_ID = value
        End Set
    End Property

    Private m_Order_Notes_TX As String
    Public Property Order_Notes_TX() As String
        Get
            Return m_Order_Notes_TX
        End Get
        Set(ByVal value As String)
            m_Order_Notes_TX = value
        End Set
    End Property

    Private m_InvoiceNo_TX As String
    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(ByVal value As String)
            m_InvoiceNo_TX = value
        End Set
    End Property

    Private m_Pack_DT As System.Nullable(Of DateTime)
    Public Property Pack_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Pack_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Pack_DT = value
        End Set
    End Property

    Private m_Pack_BY As String
    Public Property Pack_BY() As String
        Get
            Return m_Pack_BY
        End Get
        Set(ByVal value As String)
            m_Pack_BY = value
        End Set
    End Property

    Private m_Invoice_Discount_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Invoice_Discount_NR, Discount_Amnt_NR, ref_discount_level_id and Ref_Discount_Type_CD are
    ''' all stored independently. None is computed from another, so changing the discount type or
    ''' level leaves the amounts as they were.
    ''' </summary>
    Public Property Invoice_Discount_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Invoice_Discount_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Invoice_Discount_NR = value
        End Set
    End Property

    Private m_EnteredBy_User_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' A nullable ID separate from Creat_BY and Mod_BY, which are strings. Nothing here keeps them
    ''' in agreement.
    ''' </summary>
    Public Property EnteredBy_User_ID() As System.Nullable(Of Decimal)
        Get
            Return m_EnteredBy_User_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_EnteredBy_User_ID = value
        End Set
    End Property

    Private m_Order_DT As System.Nullable(Of DateTime)
    Public Property Order_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Order_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Order_DT = value
        End Set
    End Property

    Private m_RequestedShip_DT As System.Nullable(Of DateTime)
    Public Property RequestedShip_DT() As System.Nullable(Of DateTime)
        Get
            Return m_RequestedShip_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_RequestedShip_DT = value
        End Set
    End Property

    Private m_Ship_Contact_TX As String
    Public Property Ship_Contact_TX() As String
        Get
            Return m_Ship_Contact_TX
        End Get
        Set(ByVal value As String)
            m_Ship_Contact_TX = value
        End Set
    End Property

    Private m_Web_Link_ID As String
    ''' <summary>
    ''' Unlike the Decimal ID members, this identifier is a String, so it must be compared and
    ''' stored as text.
    ''' </summary>
    Public Property Web_Link_ID() As String
        Get
            Return m_Web_Link_ID
        End Get
        Set(ByVal value As String)
            m_Web_Link_ID = value
        End Set
    End Property

    Private m_Tax_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Not calculated from Taxable_Amnt_NR, and CalcTax_YN is only stored, never acted on here.
    ''' Whatever tax a caller assigns is what the instance carries.
    ''' </summary>
    Public Property Tax_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Tax_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Tax_NR = value
        End Set
    End Property

    Private m_CalcTax_YN As String
    Public Property CalcTax_YN() As String
        Get
            Return m_CalcTax_YN
        End Get
        Set(ByVal value As String)
            m_CalcTax_YN = value
        End Set
    End Property

    Private m_ref_discount_level_id As System.Nullable(Of Decimal)
    Public Property ref_discount_level_id() As System.Nullable(Of Decimal)
        Get
            Return m_ref_discount_level_id
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_ref_discount_level_id = value
        End Set
    End Property

    Private m_Discount_Amnt_NR As System.Nullable(Of Decimal)
    Public Property Discount_Amnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Discount_Amnt_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Discount_Amnt_NR = value
        End Set
    End Property

    Private m_Ref_Discount_Type_CD As String
    Public Property Ref_Discount_Type_CD() As String
        Get
            Return m_Ref_Discount_Type_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Discount_Type_CD = value
        End Set
    End Property

    Private m_invoice_total_nr As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Not derived from the amounts, discounts or lines. In Visual Basic, comparing an unset
    ''' nullable such as invoice_total_nr &gt; 0 yields Nothing, which an If statement treats as
    ''' False, so an unset total silently takes the else branch.
    ''' </summary>
    Public Property invoice_total_nr() As System.Nullable(Of Decimal)
        Get
            Return m_invoice_total_nr
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_invoice_total_nr = value
        End Set
    End Property

    Private m_Web_Status_CD As String
    Public Property Web_Status_CD() As String
        Get
            Return m_Web_Status_CD
        End Get
        Set(ByVal value As String)
            m_Web_Status_CD = value
        End Set
    End Property

    Private m_Tax_Provider_ID_TX As String
    ''' <summary>
    ''' Kept as a String, while TaxProviderExemptID below is a nullable Decimal. The two are not
    ''' linked here.
    ''' </summary>
    Public Property Tax_Provider_ID_TX() As String
        Get
            Return m_Tax_Provider_ID_TX
        End Get
        Set(ByVal value As String)
            m_Tax_Provider_ID_TX = value
        End Set
    End Property

    Private m_TaxProviderUpdated_YN As String
    Public Property TaxProviderUpdated_YN() As String
        Get
            Return m_TaxProviderUpdated_YN
        End Get
        Set(ByVal value As String)
            m_TaxProviderUpdated_YN = value
        End Set
    End Property

    Private m_TaxProviderExemptID As System.Nullable(Of Decimal)
    Public Property TaxProviderExemptID() As System.Nullable(Of Decimal)
        Get
            Return m_TaxProviderExemptID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_TaxProviderExemptID = value
        End Set
    End Property

    Private m_Fin_Charge_Inv_TX As String
    Public Property Fin_Charge_Inv_TX() As String
        Get
            Return m_Fin_Charge_Inv_TX
        End Get
        Set(ByVal value As String)
            m_Fin_Charge_Inv_TX = value
        End Set
    End Property


    '20090129 -->
    Private m_PrePayments As System.Nullable(Of Decimal)
    ''' <summary>
    ''' PrePayments and PaymentTotal are independent, and no balance is computed. A caller working
    ''' out invoice_total_nr minus PaymentTotal gets Nothing when either is unset, so default them
    ''' first: a total of 250 less an unset payment becomes 250 only after GetValueOrDefault.
    ''' </summary>
    Public Property PrePayments() As System.Nullable(Of Decimal)
        Get
            Return m_PrePayments
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_PrePayments = value
        End Set
    End Property

    Private m_PaymentTotal As System.Nullable(Of Decimal)
    Public Property PaymentTotal() As System.Nullable(Of Decimal)
        Get
            Return m_PaymentTotal
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_PaymentTotal = value
        End Set
    End Property

    Private m_SalePerson As String
    ''' <summary>
    ''' SalePerson, ShipVia and CustsGroup are display strings with no matching ID in this class, so
    ''' they are carried exactly as assigned.
    ''' </summary>
    Public Property SalePerson() As String
        Get
            Return m_SalePerson
        End Get
        Set(ByVal value As String)
            m_SalePerson = value
        End Set
    End Property

    Private m_Card_Name_TX As String
    ''' <summary>
    ''' Stored as plain strings next to Cust_Card_ID, with no link enforced between the ID and these
    ''' texts.
    ''' </summary>
    Public Property Card_Name_TX() As String
        Get
            Return m_Card_Name_TX
        End Get
        Set(ByVal value As String)
            m_Card_Name_TX = value
        End Set
    End Property

    Private m_Card_TX As String
    Public Property Card_TX() As String
        Get
            Return m_Card_TX
        End Get
        Set(ByVal value As String)
            m_Card_TX = value
        End Set
    End Property

    Private m_ShipVia As String
    Public Property ShipVia() As String
        Get
            Return m_ShipVia
        End Get
        Set(ByVal value As String)
            m_ShipVia = value
        End Set
    End Property

    Private m_Terms_Name_TX As String
    Public Property Terms_Name_TX() As String
        Get
            Return m_Terms_Name_TX
        End Get
        Set(ByVal value As String)
            m_Terms_Name_TX = value
        End Set
    End Property

    Private m_CustsGroup As String
    Public Property CustsGroup() As String
        Get
            Return m_CustsGroup
        End Get
        Set(ByVal value As String)
            m_CustsGroup = value
        End Set
    End Property
    '20090129 <--

    '20100916 -->
    Private m_Ref_Kitchen_Status_CD As String
    ''' <summary>
    ''' A third status string, independent of Ref_Invoice_Sts_CD and Status. Setting it affects
    ''' nothing else on the instance.
    ''' </summary>
    Public Property Ref_Kitchen_Status_CD() As String
        Get
            Return m_Ref_Kitchen_Status_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Kitchen_Status_CD = value
        End Set
    End Property
    '20100916 <--

    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Held apart from Mod_DT. Assigning Mod_DT does not update this value, and assigning this
    ''' value does not update Mod_DT.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
