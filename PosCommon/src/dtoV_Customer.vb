''' <summary>
''' Holds one customer record as a flat, serializable set of values, plus four child arrays for
''' addresses, contacts, cards and notes, so the record can be passed between layers or processes in
''' one piece. Every property reads or writes its own private backing field. No property validates,
''' converts or derives a value, and no setter touches another field. Three Boolean flags and a Guid
''' travel with the data so callers can mark the record's state, but the class never sets them
''' itself. Because the attribute drives field-based serialization, the private field names and
''' types define the serialized shape, and each child DTO type must itself be serializable.
''' </summary>
<Serializable()>
Public Class dtoV_Customer

    ''' <summary>
    ''' The four child arrays start as Nothing rather than empty, so code that loops over them must
    ''' check for Nothing first.
    ''' </summary>
    Private m_Addresses As dtoCustomerAddress()
    Private m_Contacts As dtoV_Customer_Contact()
    Private m_Cards As dtoCustomerCard()
    Private m_Notes As dtoCustomerNote()
    ''' <summary>
    ''' The nullable numeric and date fields let Nothing mean "no value", as distinct from zero or
    ''' the minimum date. A new instance has every one of them set to Nothing.
    ''' </summary>
    Private m_Cust_ID As Decimal?
    Private m_First_Name_TX As String
    Private m_MI_TX As String
    Private m_Last_Name_TX As String
    Private m_Company_Name_TX As String
    Private m_SalesTax_FEIN_TX As String
    Private m_DOB_DT As Date?
    Private m_DL_TX As String
    ''' <summary>
    ''' Fields ending in _YN are plain strings. Nothing here limits them to particular letters, so
    ''' comparisons made elsewhere decide what counts as yes.
    ''' </summary>
    Private m_Accept_Checks_YN As String
    Private m_Notes_TX As String
    Private m_Last_Sale_DT As Date?
    Private m_Balance_NR As Decimal?
    Private m_Credit_Limit_NR As Decimal?
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Activ_YN As String
    Private m_StoreLiveCloud_LastLocalUpdate_DT As Date?
    Private m_Email_TX As String
    Private m_Web_TX As String
    Private m_CreateName As String
    Private m_ModName As String
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Ref_Address_CD As String
    Private m_Home_Phone As String
    Private m_Home_Extension_TX As String
    Private m_Cell_Phone As String
    Private m_Cell_Extension_TX As String
    Private m_Fax_Phone As String
    Private m_Fax_Extension_TX As String
    Private m_Default_Phone As String
    Private m_Default_Terms_Name_TX As String
    Private m_Ref_Ship_Name_TX As String
    Private m_SalesPerson_User_Name_TX As String
    Private m_Primary_Customer_Card_TX As String
    Private m_Ref_Discount_Level_Name As String
    ''' <summary>
    ''' FullName is stored on its own and is never built from the first, middle and last name
    ''' fields. Changing those fields leaves it stale unless it is set as well.
    ''' </summary>
    Private m_FullName As String
    Private m_Accounting_Link_ID As String
    Private m_Last_Sync_DT As Date?
    Private m_Default_Terms_ID As Decimal?
    Private m_Address_ID As Decimal?
    Private m_Ref_Discount_Level_ID As Decimal?
    Private m_Tax_Exempt_YN As String
    Private m_Tax_Exempt_TX As String
    Private m_LinkTo_Vendor_ID As Decimal?
    Private m_PrintReceipt_YN As String
    Private m_Web_Link_ID As String
    Private m_Card_No_Tx As String
    Private m_Card_Key_TX As String
    Private m_Card_Token_TX As String
    Private m_Card_Exp_TX As String
    Private m_SalesPerson_User_ID As Decimal?
    Private m_Allow_BackOrders_YN As String
    Private m_Ref_Ship_CD As String
    Private m_Ref_Customer_CD As String
    Private m_Ref_Customer_Name_TX As String
    Private m_TT_Employee_ID As Decimal?
    Private m_StoreLiveCloud_Cust_ID As Decimal?
    Private m_lblCustomText29 As String
    Private m_Jira_Account_ID As String
    Private m_Display_Note_YN As String
    Private m_Admin_Store_ID As Decimal?
    Private m_CustsGroup As String
    Private m_License_Expiration_DT As Date?
    Private m_OriginalMod_DT As Date?
    ''' <summary>
    ''' Guid is a structure, so this field is never Nothing. The three Boolean flags below start as
    ''' False on every new instance.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' The getter returns the same array reference held in the field, so changing an element
    ''' through the returned array also changes this DTO. Replacing the whole array goes through the
    ''' setter.
    ''' </summary>
    Public Property Addresses As dtoCustomerAddress()
        Get
            Return m_Addresses
        End Get
        Set(value As dtoCustomerAddress())
            m_Addresses = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the array exactly as given, so it may hold Nothing elements or duplicate
    ''' contacts and nothing here rejects them.
    ''' </summary>
    Public Property Contacts As dtoV_Customer_Contact()
        Get
            Return m_Contacts
        End Get
        Set(value As dtoV_Customer_Contact())
            m_Contacts = value
        End Set
    End Property

    Public Property Cards As dtoCustomerCard()
        Get
            Return m_Cards
        End Get
        Set(value As dtoCustomerCard())
            m_Cards = value
        End Set
    End Property

    ''' <summary>
    ''' The Notes array and the Notes_TX string are separate. Nothing in this class keeps them in
    ''' step.
    ''' </summary>
    Public Property Notes As dtoCustomerNote()
        Get
            Return m_Notes
        End Get
        Set(value As dtoCustomerNote())
            m_Notes = value
        End Set
    End Property

    ''' <summary>
    ''' The class never generates or assigns this identifier. It keeps the structure's default until
    ''' a caller sets it, so any code that keys on it must assign it first.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are independent flags with no rule between them. A
    ''' caller can set IsInserted and IsDeleted at the same time and the class will not object.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No property setter in this class sets HasChanges, so editing a field leaves the flag as it
    ''' was. A caller that relies on this flag must set it to True after making changes.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Cust_ID is Nothing on a new instance, which lets callers tell a record with no key apart
    ''' from one whose key is zero.
    ''' </summary>
    Public Property Cust_ID As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property

    Public Property First_Name_TX As String
        Get
            Return m_First_Name_TX
        End Get
        Set(value As String)
            m_First_Name_TX = value
        End Set
    End Property

    Public Property MI_TX As String
        Get
            Return m_MI_TX
        End Get
        Set(value As String)
            m_MI_TX = value
        End Set
    End Property

    Public Property Last_Name_TX As String
        Get
            Return m_Last_Name_TX
        End Get
        Set(value As String)
            m_Last_Name_TX = value
        End Set
    End Property

    Public Property Company_Name_TX As String
        Get
            Return m_Company_Name_TX
        End Get
        Set(value As String)
            m_Company_Name_TX = value
        End Set
    End Property

    Public Property SalesTax_FEIN_TX As String
        Get
            Return m_SalesTax_FEIN_TX
        End Get
        Set(value As String)
            m_SalesTax_FEIN_TX = value
        End Set
    End Property

    Public Property DOB_DT As Date?
        Get
            Return m_DOB_DT
        End Get
        Set(value As Date?)
            m_DOB_DT = value
        End Set
    End Property

    Public Property DL_TX As String
        Get
            Return m_DL_TX
        End Get
        Set(value As String)
            m_DL_TX = value
        End Set
    End Property

    Public Property Accept_Checks_YN As String
        Get
            Return m_Accept_Checks_YN
        End Get
        Set(value As String)
            m_Accept_Checks_YN = value
        End Set
    End Property

    Public Property Notes_TX As String
        Get
            Return m_Notes_TX
        End Get
        Set(value As String)
            m_Notes_TX = value
        End Set
    End Property

    Public Property Last_Sale_DT As Date?
        Get
            Return m_Last_Sale_DT
        End Get
        Set(value As Date?)
            m_Last_Sale_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Balance_NR and Credit_Limit_NR are stored independently and never compared. A balance above
    ''' the limit, or a negative limit, is accepted exactly as given.
    ''' </summary>
    Public Property Balance_NR As Decimal?
        Get
            Return m_Balance_NR
        End Get
        Set(value As Decimal?)
            m_Balance_NR = value
        End Set
    End Property

    Public Property Credit_Limit_NR As Decimal?
        Get
            Return m_Credit_Limit_NR
        End Get
        Set(value As Decimal?)
            m_Credit_Limit_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_BY and CreateName are separate values with no link between them, as are Mod_BY and
    ''' ModName. Setting one never fills in the other.
    ''' </summary>
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Mod_DT is not updated automatically when another property changes. Whoever edits the record
    ''' must set it explicitly.
    ''' </summary>
    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property StoreLiveCloud_LastLocalUpdate_DT As Date?
        Get
            Return m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(value As Date?)
            m_StoreLiveCloud_LastLocalUpdate_DT = value
        End Set
    End Property

    Public Property Email_TX As String
        Get
            Return m_Email_TX
        End Get
        Set(value As String)
            m_Email_TX = value
        End Set
    End Property

    Public Property Web_TX As String
        Get
            Return m_Web_TX
        End Get
        Set(value As String)
            m_Web_TX = value
        End Set
    End Property

    Public Property CreateName As String
        Get
            Return m_CreateName
        End Get
        Set(value As String)
            m_CreateName = value
        End Set
    End Property

    Public Property ModName As String
        Get
            Return m_ModName
        End Get
        Set(value As String)
            m_ModName = value
        End Set
    End Property

    ''' <summary>
    ''' These flat address fields sit beside the Addresses array and Address_ID. Nothing in this
    ''' class copies values between them, so which one holds current data depends on the code that
    ''' fills the DTO.
    ''' </summary>
    Public Property Address_TX As String
        Get
            Return m_Address_TX
        End Get
        Set(value As String)
            m_Address_TX = value
        End Set
    End Property

    Public Property City_TX As String
        Get
            Return m_City_TX
        End Get
        Set(value As String)
            m_City_TX = value
        End Set
    End Property

    Public Property State_TX As String
        Get
            Return m_State_TX
        End Get
        Set(value As String)
            m_State_TX = value
        End Set
    End Property

    Public Property Zip_TX As String
        Get
            Return m_Zip_TX
        End Get
        Set(value As String)
            m_Zip_TX = value
        End Set
    End Property

    Public Property Country_TX As String
        Get
            Return m_Country_TX
        End Get
        Set(value As String)
            m_Country_TX = value
        End Set
    End Property

    Public Property Ref_Address_CD As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(value As String)
            m_Ref_Address_CD = value
        End Set
    End Property

    Public Property Home_Phone As String
        Get
            Return m_Home_Phone
        End Get
        Set(value As String)
            m_Home_Phone = value
        End Set
    End Property

    Public Property Home_Extension_TX As String
        Get
            Return m_Home_Extension_TX
        End Get
        Set(value As String)
            m_Home_Extension_TX = value
        End Set
    End Property

    Public Property Cell_Phone As String
        Get
            Return m_Cell_Phone
        End Get
        Set(value As String)
            m_Cell_Phone = value
        End Set
    End Property

    Public Property Cell_Extension_TX As String
        Get
            Return m_Cell_Extension_TX
        End Get
        Set(value As String)
            m_Cell_Extension_TX = value
        End Set
    End Property

    Public Property Fax_Phone As String
        Get
            Return m_Fax_Phone
        End Get
        Set(value As String)
            m_Fax_Phone = value
        End Set
    End Property

    Public Property Fax_Extension_TX As String
        Get
            Return m_Fax_Extension_TX
        End Get
        Set(value As String)
            m_Fax_Extension_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Default_Phone is its own string and is not derived from Home_Phone, Cell_Phone or Fax_Phone.
    ''' The same holds for each extension field, which is not tied to its phone.
    ''' </summary>
    Public Property Default_Phone As String
        Get
            Return m_Default_Phone
        End Get
        Set(value As String)
            m_Default_Phone = value
        End Set
    End Property

    Public Property Default_Terms_Name_TX As String
        Get
            Return m_Default_Terms_Name_TX
        End Get
        Set(value As String)
            m_Default_Terms_Name_TX = value
        End Set
    End Property

    Public Property Ref_Ship_Name_TX As String
        Get
            Return m_Ref_Ship_Name_TX
        End Get
        Set(value As String)
            m_Ref_Ship_Name_TX = value
        End Set
    End Property

    Public Property SalesPerson_User_Name_TX As String
        Get
            Return m_SalesPerson_User_Name_TX
        End Get
        Set(value As String)
            m_SalesPerson_User_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Primary_Customer_Card_TX and the Card_ fields further down are not checked against the Cards
    ''' array. A value here need not match any element there.
    ''' </summary>
    Public Property Primary_Customer_Card_TX As String
        Get
            Return m_Primary_Customer_Card_TX
        End Get
        Set(value As String)
            m_Primary_Customer_Card_TX = value
        End Set
    End Property

    Public Property Ref_Discount_Level_Name As String
        Get
            Return m_Ref_Discount_Level_Name
        End Get
        Set(value As String)
            m_Ref_Discount_Level_Name = value
        End Set
    End Property

    Public Property FullName As String
        Get
            Return m_FullName
        End Get
        Set(value As String)
            m_FullName = value
        End Set
    End Property

    Public Property Accounting_Link_ID As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Last_Sync_DT and StoreLiveCloud_LastLocalUpdate_DT are only ever set by callers. This class
    ''' never stamps them with the current time.
    ''' </summary>
    Public Property Last_Sync_DT As Date?
        Get
            Return m_Last_Sync_DT
        End Get
        Set(value As Date?)
            m_Last_Sync_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Each _ID property that pairs with a name property, such as Default_Terms_ID with
    ''' Default_Terms_Name_TX, is set independently. Changing the ID does not refresh the name.
    ''' </summary>
    Public Property Default_Terms_ID As Decimal?
        Get
            Return m_Default_Terms_ID
        End Get
        Set(value As Decimal?)
            m_Default_Terms_ID = value
        End Set
    End Property

    Public Property Address_ID As Decimal?
        Get
            Return m_Address_ID
        End Get
        Set(value As Decimal?)
            m_Address_ID = value
        End Set
    End Property

    Public Property Ref_Discount_Level_ID As Decimal?
        Get
            Return m_Ref_Discount_Level_ID
        End Get
        Set(value As Decimal?)
            m_Ref_Discount_Level_ID = value
        End Set
    End Property

    Public Property Tax_Exempt_YN As String
        Get
            Return m_Tax_Exempt_YN
        End Get
        Set(value As String)
            m_Tax_Exempt_YN = value
        End Set
    End Property

    Public Property Tax_Exempt_TX As String
        Get
            Return m_Tax_Exempt_TX
        End Get
        Set(value As String)
            m_Tax_Exempt_TX = value
        End Set
    End Property

    ''' <summary>
    ''' LinkTo_Vendor_ID stays Nothing unless a caller sets it. A zero value is a distinct, stored
    ''' number, not the same as no link.
    ''' </summary>
    Public Property LinkTo_Vendor_ID As Decimal?
        Get
            Return m_LinkTo_Vendor_ID
        End Get
        Set(value As Decimal?)
            m_LinkTo_Vendor_ID = value
        End Set
    End Property

    Public Property PrintReceipt_YN As String
        Get
            Return m_PrintReceipt_YN
        End Get
        Set(value As String)
            m_PrintReceipt_YN = value
        End Set
    End Property

    Public Property Web_Link_ID As String
        Get
            Return m_Web_Link_ID
        End Get
        Set(value As String)
            m_Web_Link_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The card number, key, token and expiry strings are carried exactly as set, with no format
    ''' check. For example, an expiry written in any layout is accepted, and each of these fields is
    ''' part of the serialized form like every other field.
    ''' </summary>
    Public Property Card_No_Tx As String
        Get
            Return m_Card_No_Tx
        End Get
        Set(value As String)
            m_Card_No_Tx = value
        End Set
    End Property

    Public Property Card_Key_TX As String
        Get
            Return m_Card_Key_TX
        End Get
        Set(value As String)
            m_Card_Key_TX = value
        End Set
    End Property

    Public Property Card_Token_TX As String
        Get
            Return m_Card_Token_TX
        End Get
        Set(value As String)
            m_Card_Token_TX = value
        End Set
    End Property

    Public Property Card_Exp_TX As String
        Get
            Return m_Card_Exp_TX
        End Get
        Set(value As String)
            m_Card_Exp_TX = value
        End Set
    End Property

    ''' <summary>
    ''' SalesPerson_User_ID and SalesPerson_User_Name_TX are set independently. Changing one does
    ''' not refresh the other.
    ''' </summary>
    Public Property SalesPerson_User_ID As Decimal?
        Get
            Return m_SalesPerson_User_ID
        End Get
        Set(value As Decimal?)
            m_SalesPerson_User_ID = value
        End Set
    End Property

    Public Property Allow_BackOrders_YN As String
        Get
            Return m_Allow_BackOrders_YN
        End Get
        Set(value As String)
            m_Allow_BackOrders_YN = value
        End Set
    End Property

    Public Property Ref_Ship_CD As String
        Get
            Return m_Ref_Ship_CD
        End Get
        Set(value As String)
            m_Ref_Ship_CD = value
        End Set
    End Property

    Public Property Ref_Customer_CD As String
        Get
            Return m_Ref_Customer_CD
        End Get
        Set(value As String)
            m_Ref_Customer_CD = value
        End Set
    End Property

    Public Property Ref_Customer_Name_TX As String
        Get
            Return m_Ref_Customer_Name_TX
        End Get
        Set(value As String)
            m_Ref_Customer_Name_TX = value
        End Set
    End Property

    Public Property TT_Employee_ID As Decimal?
        Get
            Return m_TT_Employee_ID
        End Get
        Set(value As Decimal?)
            m_TT_Employee_ID = value
        End Set
    End Property

    ''' <summary>
    ''' StoreLiveCloud_Cust_ID is a separate nullable key from Cust_ID. The two are never compared
    ''' or copied into each other here.
    ''' </summary>
    Public Property StoreLiveCloud_Cust_ID As Decimal?
        Get
            Return m_StoreLiveCloud_Cust_ID
        End Get
        Set(value As Decimal?)
            m_StoreLiveCloud_Cust_ID = value
        End Set
    End Property

    Public Property lblCustomText29 As String
        Get
            Return m_lblCustomText29
        End Get
        Set(value As String)
            m_lblCustomText29 = value
        End Set
    End Property

    Public Property Jira_Account_ID As String
        Get
            Return m_Jira_Account_ID
        End Get
        Set(value As String)
            m_Jira_Account_ID = value
        End Set
    End Property

    Public Property Display_Note_YN As String
        Get
            Return m_Display_Note_YN
        End Get
        Set(value As String)
            m_Display_Note_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Admin_Store_ID follows the same nullable pattern as the other IDs, so Nothing and zero stay
    ''' distinguishable.
    ''' </summary>
    Public Property Admin_Store_ID As Decimal?
        Get
            Return m_Admin_Store_ID
        End Get
        Set(value As Decimal?)
            m_Admin_Store_ID = value
        End Set
    End Property

    Public Property CustsGroup As String
        Get
            Return m_CustsGroup
        End Get
        Set(value As String)
            m_CustsGroup = value
        End Set
    End Property

    ''' <summary>
    ''' License_Expiration_DT is a nullable date that this class never compares with the current
    ''' date. No expired value is flagged or cleared here.
    ''' </summary>
    Public Property License_Expiration_DT As Date?
        Get
            Return m_License_Expiration_DT
        End Get
        Set(value As Date?)
            m_License_Expiration_DT = value
        End Set
    End Property

    ''' <summary>
    ''' OriginalMod_DT and Mod_DT are separate fields, and nothing here copies one into the other. A
    ''' caller that needs both populated must set each one.
    ''' </summary>
    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
