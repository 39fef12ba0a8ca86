''' <summary>
''' Carries one invoice record between layers as a serializable set of values. It holds the record's
''' own columns, joined display text such as addresses, names, card and terms, and four bookkeeping
''' members: a GUID plus inserted, changed and deleted flags. Every property reads or writes its
''' private field directly, with no checks, conversion or side effects. Nothing here keeps related
''' values consistent or updates the flags. IDs, amounts and dates are nullable, so an unset column
''' stays Nothing instead of becoming zero or DateTime.MinValue. Callers choose the order in which
''' values are filled and must set the flags themselves.
''' </summary>
<Serializable()> _
Public Class dtoInvoiceLoc
    ''' <summary>
    ''' Because the class is marked Serializable, every field must also be of a serializable type,
    ''' as String, Boolean, Guid and the Nullable Decimal and DateTime fields here are. Adding a
    ''' field of a type that is not serializable makes serializing the whole object fail.
    ''' </summary>
    Private m_Invoice_ID As Nullable(Of Decimal)
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_Ref_Invoice_Sts_CD As String
    Private m_Ref_Ship_CD As String
    Private m_Ref_Terms_ID As Nullable(Of Decimal)
    Private m_Cust_PO_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Invoice_DT As Nullable(Of DateTime)
    Private m_Ship_DT As Nullable(Of DateTime)
    Private m_Due_DT As Nullable(Of DateTime)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Bill_To_Name_TX As String
    Private m_Bill_To_Address_ID As Nullable(Of Decimal)
    Private m_Ship_To_Name_TX As String
    Private m_Ship_To_Address_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Status is a free string kept apart from Ref_Invoice_Sts_CD. No member copies or checks one
    ''' against the other.
    ''' </summary>
    Private m_Status As String
    ''' <summary>
    ''' These address text fields sit beside Ship_To_Address_ID and Bill_To_Address_ID, but neither
    ''' is derived from the other here. An ID can change while the text still describes the earlier
    ''' address.
    ''' </summary>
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
    Private m_Pack_DT As Nullable(Of DateTime)
    Private m_Pack_BY As String
    Private m_Invoice_Discount_NR As Nullable(Of Decimal)
    Private m_EnteredBy_User_ID As Nullable(Of Decimal)
    Private m_Order_DT As Nullable(Of DateTime)
    Private m_RequestedShip_DT As Nullable(Of DateTime)
    Private m_Ship_Contact_TX As String
    Private m_Web_Link_ID As String
    Private m_Tax_NR As Nullable(Of Decimal)
    Private m_CalcTax_YN As String
    Private m_ref_discount_level_id As Nullable(Of Decimal)
    Private m_Discount_Amnt_NR As Nullable(Of Decimal)
    Private m_Ref_Discount_Type_CD As String
    Private m_invoice_total_nr As Nullable(Of Decimal)
    Private m_Web_Status_CD As String
    Private m_PrePayments As Nullable(Of Decimal)
    Private m_SalePerson As String
    Private m_Card_Name_TX As String
    Private m_Card_TX As String
    Private m_ShipVia As String
    Private m_Terms_Name_TX As String
    Private m_CustsGroup As String
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' The constructor assigns nothing, so this starts as Guid.Empty. Two new objects share that
    ''' value until a caller sets one, so it does not tell instances apart on its own.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' All three state flags start False and change only through their setters.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' After construction every field keeps its .NET default: strings are Nothing, nullables are
    ''' empty, the Guid is empty and the flags are False.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The flag is only stored. No member of this class reads it, so its meaning comes entirely
    ''' from the callers that set and test it.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No setter raises this flag. Assigning Cust_ID or any other property leaves it False, so code
    ''' that edits the object must also set it when the edit should be noticed.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this to True removes nothing. Every value stays readable and is serialized along
    ''' with the flag.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Stays empty on a new object, because the class neither generates an ID nor ties one to
    ''' DtoGUID. Test HasValue or use GetValueOrDefault before comparing it. In VB a comparison with
    ''' an empty nullable yields Nothing, which an If treats as False.
    ''' </summary>
    Public Property Invoice_ID() As Nullable(Of Decimal)
        Get
            Return m_Invoice_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Invoice_ID = value
        End Set
    End Property


    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property


    ''' <summary>
    ''' Code values are stored exactly as given, with no validation, trimming or case change, so
    ''' callers comparing them must allow for that.
    ''' </summary>
    Public Property Ref_Invoice_Sts_CD() As String
        Get
            Return m_Ref_Invoice_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Invoice_Sts_CD = value
        End Set
    End Property

    Public Property Ref_Ship_CD() As String
        Get
            Return m_Ref_Ship_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Ship_CD = value
        End Set
    End Property

    Public Property Ref_Terms_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Terms_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Terms_ID = value
        End Set
    End Property


    Public Property Cust_PO_TX() As String
        Get
            Return m_Cust_PO_TX
        End Get
        Set(ByVal value As String)
            m_Cust_PO_TX = value
        End Set
    End Property


    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Dates keep their time part and Kind exactly as assigned. No date is checked against another,
    ''' so a Due_DT earlier than Invoice_DT is accepted.
    ''' </summary>
    Public Property Invoice_DT() As Nullable(Of DateTime)
        Get
            Return m_Invoice_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Invoice_DT = value
        End Set
    End Property


    Public Property Ship_DT() As Nullable(Of DateTime)
        Get
            Return m_Ship_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Ship_DT = value
        End Set
    End Property

    Public Property Due_DT() As Nullable(Of DateTime)
        Get
            Return m_Due_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Due_DT = value
        End Set
    End Property


    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property


    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property


    ''' <summary>
    ''' Mod_DT and Mod_BY change only when assigned directly. Changing other properties does not
    ''' touch them.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property


    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property


    ''' <summary>
    ''' This is a String rather than a Boolean, so any text, Nothing or an empty string is accepted.
    ''' Compare its contents explicitly: CBool throws on most text other than numbers, True or
    ''' False.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property


    Public Property Bill_To_Name_TX() As String
        Get
            Return m_Bill_To_Name_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_Name_TX = value
        End Set
    End Property


    ''' <summary>
    ''' Only the ID is held here. The matching text fields are filled separately, and nothing checks
    ''' that they agree.
    ''' </summary>
    Public Property Bill_To_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_Bill_To_Address_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Bill_To_Address_ID = value
        End Set
    End Property


    Public Property Ship_To_Name_TX() As String
        Get
            Return m_Ship_To_Name_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_Name_TX = value
        End Set
    End Property


    Public Property Ship_To_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_Ship_To_Address_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ship_To_Address_ID = value
        End Set
    End Property


    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = value
        End Set
    End Property


    Public Property Ship_To_Address_TX() As String
        Get
            Return m_Ship_To_Address_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_Address_TX = value
        End Set
    End Property


    Public Property Ship_To_City_TX() As String
        Get
            Return m_Ship_To_City_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_City_TX = value
        End Set
    End Property


    Public Property Ship_To_State_TX() As String
        Get
            Return m_Ship_To_State_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_State_TX = value
        End Set
    End Property


    Public Property Ship_To_Zip_TX() As String
        Get
            Return m_Ship_To_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_Zip_TX = value
        End Set
    End Property


    Public Property Ship_To_Country_TX() As String
        Get
            Return m_Ship_To_Country_TX
        End Get
        Set(ByVal value As String)
            m_Ship_To_Country_TX = value
        End Set
    End Property


    Public Property Bill_To_Address_TX() As String
        Get
            Return m_Bill_To_Address_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_Address_TX = value
        End Set
    End Property


    Public Property Bill_To_City_TX() As String
        Get
            Return m_Bill_To_City_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_City_TX = value
        End Set
    End Property


    Public Property Bill_To_State_TX() As String
        Get
            Return m_Bill_To_State_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_State_TX = value
        End Set
    End Property


    Public Property Bill_To_Zip_TX() As String
        Get
            Return m_Bill_To_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_Zip_TX = value
        End Set
    End Property


    Public Property Bill_To_Country_TX() As String
        Get
            Return m_Bill_To_Country_TX
        End Get
        Set(ByVal value As String)
            m_Bill_To_Country_TX = value
        End Set
    End Property


    Public Property FullName() As String
        Get
            Return m_FullName
        End Get
        Set(ByVal value As String)
            m_FullName = value
        End Set
    End Property


    ''' <summary>
    ''' The amounts are stored independently of invoice_total_nr, Tax_NR and the discount fields.
    ''' For example, Taxable 100, Non_Taxable 20 and Tax 8 do not make invoice_total_nr 128. The
    ''' total stays whatever was last assigned.
    ''' </summary>
    Public Property Taxable_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Taxable_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Taxable_Amnt_NR = value
        End Set
    End Property


    Public Property Non_Taxable_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Non_Taxable_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Non_Taxable_Amnt_NR = value
        End Set
    End Property


    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property


    Public Property Note_TX() As String
        Get
            Return m_Note_TX
        End Get
        Set(ByVal value As String)
            m_Note_TX = value
        End Set
    End Property


    Public Property Cust_Card_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_Card_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cust_Card_ID = value
        End Set
    End Property


    Public Property Order_Notes_TX() As String
        Get
            Return m_Order_Notes_TX
        End Get
        Set(ByVal value As String)
            m_Order_Notes_TX = value
        End Set
    End Property


    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(ByVal value As String)
            m_InvoiceNo_TX = value
        End Set
    End Property


    Public Property Pack_DT() As Nullable(Of DateTime)
        Get
            Return m_Pack_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Pack_DT = value
        End Set
    End Property

    Public Property Pack_BY() As String
        Get
            Return m_Pack_BY
        End Get
        Set(ByVal value As String)
            m_Pack_BY = value
        End Set
    End Property


    ''' <summary>
    ''' Invoice_Discount_NR, Discount_Amnt_NR, ref_discount_level_id and Ref_Discount_Type_CD are
    ''' separate stored values. None is computed from another, so a caller changing one must update
    ''' the others itself.
    ''' </summary>
    Public Property Invoice_Discount_NR() As Nullable(Of Decimal)
        Get
            Return m_Invoice_Discount_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Invoice_Discount_NR = value
        End Set
    End Property


    Public Property EnteredBy_User_ID() As Nullable(Of Decimal)
        Get
            Return m_EnteredBy_User_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_EnteredBy_User_ID = value
        End Set
    End Property

    Public Property Order_DT() As Nullable(Of DateTime)
        Get
            Return m_Order_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Order_DT = value
        End Set
    End Property


    Public Property RequestedShip_DT() As Nullable(Of DateTime)
        Get
            Return m_RequestedShip_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_RequestedShip_DT = value
        End Set
    End Property


    Public Property Ship_Contact_TX() As String
        Get
            Return m_Ship_Contact_TX
        End Get
        Set(ByVal value As String)
            m_Ship_Contact_TX = value
        End Set
    End Property


    Public Property Web_Link_ID() As String
        Get
            Return m_Web_Link_ID
        End Get
        Set(ByVal value As String)
            m_Web_Link_ID = value
        End Set
    End Property


    ''' <summary>
    ''' Setting CalcTax_YN does not compute or clear Tax_NR. Both keep whatever values callers
    ''' assign.
    ''' </summary>
    Public Property Tax_NR() As Nullable(Of Decimal)
        Get
            Return m_Tax_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax_NR = value
        End Set
    End Property


    Public Property CalcTax_YN() As String
        Get
            Return m_CalcTax_YN
        End Get
        Set(ByVal value As String)
            m_CalcTax_YN = value
        End Set
    End Property


    ''' <summary>
    ''' VB resolves this lowercase name case-insensitively in code. Reflection lookups such as
    ''' Type.GetProperty match case-sensitively by default, so any string-based binding must use
    ''' this exact spelling.
    ''' </summary>
    Public Property ref_discount_level_id() As Nullable(Of Decimal)
        Get
            Return m_ref_discount_level_id
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_ref_discount_level_id = value
        End Set
    End Property


    Public Property Discount_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Discount_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Discount_Amnt_NR = value
        End Set
    End Property


    Public Property Ref_Discount_Type_CD() As String
        Get
            Return m_Ref_Discount_Type_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Discount_Type_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Assigned, never calculated. The same exact-spelling rule applies here for reflection-based
    ''' lookups.
    ''' </summary>
    Public Property invoice_total_nr() As Nullable(Of Decimal)
        Get
            Return m_invoice_total_nr
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_invoice_total_nr = value
        End Set
    End Property

    Public Property Web_Status_CD() As String
        Get
            Return m_Web_Status_CD
        End Get
        Set(ByVal value As String)
            m_Web_Status_CD = value
        End Set
    End Property

    ''' <summary>
    ''' A balance computed as invoice_total_nr minus PrePayments is Nothing, not the total, when
    ''' PrePayments is unset. VB nullable operators return Nothing if either operand is empty. For
    ''' example, 128 minus an unset value gives Nothing rather than 128.
    ''' </summary>
    Public Property PrePayments() As Nullable(Of Decimal)
        Get
            Return m_PrePayments
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_PrePayments = value
        End Set
    End Property

    Public Property SalePerson() As String
        Get
            Return m_SalePerson
        End Get
        Set(ByVal value As String)
            m_SalePerson = value
        End Set
    End Property



    ''' <summary>
    ''' Card_Name_TX and Card_TX are stored alongside Cust_Card_ID without being looked up from it.
    ''' Changing the ID leaves both strings as they were.
    ''' </summary>
    Public Property Card_Name_TX() As String
        Get
            Return m_Card_Name_TX
        End Get
        Set(ByVal value As String)
            m_Card_Name_TX = value
        End Set
    End Property

    Public Property Card_TX() As String
        Get
            Return m_Card_TX
        End Get
        Set(ByVal value As String)
            m_Card_TX = value
        End Set
    End Property


    ''' <summary>
    ''' ShipVia is kept apart from Ref_Ship_CD. Setting one does not update the other.
    ''' </summary>
    Public Property ShipVia() As String
        Get
            Return m_ShipVia
        End Get
        Set(ByVal value As String)
            m_ShipVia = value
        End Set
    End Property


    ''' <summary>
    ''' The name text is not resolved from Ref_Terms_ID. Callers that change the ID must refresh
    ''' this text themselves.
    ''' </summary>
    Public Property Terms_Name_TX() As String
        Get
            Return m_Terms_Name_TX
        End Get
        Set(ByVal value As String)
            m_Terms_Name_TX = value
        End Set
    End Property


    Public Property CustsGroup() As String
        Get
            Return m_CustsGroup
        End Get
        Set(ByVal value As String)
            m_CustsGroup = value
        End Set
    End Property


    ''' <summary>
    ''' Held separately from Mod_DT, and no member copies one into the other. A caller that needs
    ''' the value as first read must set this explicitly, and it stays unchanged however often
    ''' Mod_DT is reassigned.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
