''' <summary>
''' Holds one customer record, plus one attached card record, as plain values that can be passed
''' between layers as a single object. Each public property reads or writes its own private field
''' directly. There is no validation, conversion, default or side effect, so whatever one caller
''' stores is exactly what the next caller reads back. A Guid and three Boolean flags sit apart from
''' the record data, and the class never changes them itself, so any insert, change or delete
''' bookkeeping belongs to the calling code. Under the Serializable attribute, formatters that
''' honour it copy every private field, whatever the properties would return.
''' </summary>
<Serializable()>
Public Class dtoPosCustomer

    ''' <summary>
    ''' The card values use an underscore prefix instead of m_, and they are independent of the
    ''' customer fields: nothing here links Cust_Card_ID to Cust_ID or checks that the two refer to
    ''' the same record.
    ''' </summary>
    Private _Cust_Card_ID As Nullable(Of Decimal)
    Private _Card_TX As String
    Private _Card_Name_TX As String
    Private _Ref_Customer_Card_CD As String
    ''' <summary>
    ''' Keys and amounts are Nullable(Of Decimal), so an unset value (Nothing) stays distinct from
    ''' zero. Readers must check HasValue before using Value, or reading an unset value throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_First_Name_TX As String
    Private m_MI_TX As String
    Private m_Last_Name_TX As String
    Private m_Company_Name_TX As String
    Private m_SalesTax_FEIN_TX As String
  ''' <summary>
  ''' Dates are Nullable(Of Date) for the same reason: an unset date is Nothing, not Date.MinValue,
  ''' and comparisons against it must handle the Nothing case first.
  ''' </summary>
  Private m_DOB_DT As Nullable(Of Date)
    Private m_DL_TX As String
    ''' <summary>
    ''' The YN fields are plain strings with no restriction to particular values. A caller may store
    ''' Nothing, an empty string or any casing, and comparisons elsewhere have to allow for that.
    ''' </summary>
    Private m_Accept_Checks_YN As String
    Private m_Notes_TX As String
  Private m_Last_Sale_DT As Nullable(Of Date)
    Private m_Balance_NR As Nullable(Of Decimal)
    Private m_Credit_Limit_NR As Nullable(Of Decimal)
    Private m_Creat_BY As String
  Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_BY As String
  Private m_Mod_DT As Nullable(Of Date)
    Private m_Activ_YN As String
    Private m_Email_TX As String
    Private m_Web_TX As String
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Ref_Address_CD As String
    Private m_Home_Phone_TX As String
    Private m_Cell_Phone_TX As String
    Private m_Fax_Phone_TX As String
    Private m_Accounting_Link_ID As String
  Private m_Last_Sync_DT As Nullable(Of Date)
    Private m_Default_Terms_ID As Nullable(Of Decimal)
    Private m_Address_ID As Nullable(Of Decimal)
    Private m_Ref_Discount_Level_ID As Nullable(Of Decimal)
    Private m_Tax_Exempt_YN As String
    Private m_Tax_Exempt_TX As String
    Private m_PrintReceipt_YN As String
    Private m_Discount_Level_Percnt_NR As Nullable(Of Decimal)
    Private m_Ref_Customer_CD As String
  ''' <summary>
  ''' This field is kept apart from m_Mod_DT, and nothing in the class copies one into the other.
  ''' Assigning Mod_DT therefore leaves OriginalMod_DT holding whatever was last stored in it.
  ''' </summary>
  Private m_OriginalMod_DT As Nullable(Of Date)

    ''' <summary>
    ''' The Guid is never generated here. It keeps its default value until a caller assigns one, so
    ''' code that uses it to tell instances apart must set it first.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Each Boolean starts as False when an instance is constructed. A new object therefore reports
    ''' itself as neither inserted, changed nor deleted until a caller sets a flag.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Returns the stored value unchanged. Assigning Nothing clears it, and no other card or
    ''' customer field is touched.
    ''' </summary>
    Public Property Cust_Card_ID() As Nullable(Of Decimal)
        Get
            Return (_Cust_Card_ID)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            _Cust_Card_ID = Value
        End Set
    End Property

    Public Property Card_TX() As String
        Get
            Return (_Card_TX)
        End Get

        Set(ByVal Value As String)
            _Card_TX = Value
        End Set
    End Property

    Public Property Card_Name_TX() As String
        Get
            Return (_Card_Name_TX)
        End Get

        Set(ByVal Value As String)
            _Card_Name_TX = Value
        End Set
    End Property

    Public Property Ref_Customer_Card_CD() As String
        Get
            Return (_Ref_Customer_Card_CD)
        End Get

        Set(ByVal Value As String)
            _Ref_Customer_Card_CD = Value
        End Set
    End Property

    ''' <summary>
    ''' Plain get and set, with no check for duplicates across instances.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return (m_DtoGUID)
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The class never sets IsInserted. Whether it means the record is new or already saved is
    ''' decided entirely by the code that assigns it.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return (m_IsInserted)
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property

    ''' <summary>
    ''' No setter in this class raises HasChanges. For example, assigning a new First_Name_TX leaves
    ''' HasChanges False, so code that edits properties must also set this flag itself.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return (m_HasChanges)
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property

    ''' <summary>
    ''' IsDeleted, IsInserted and HasChanges are independent. All three can be True at once, and the
    ''' class enforces no rule between them.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return (m_IsDeleted)
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property


    ''' <summary>
    ''' Cust_ID can be Nothing. The class does not create or check the value, so a new record has no
    ''' key until a caller assigns one.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return (m_Cust_ID)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Cust_ID = Value
        End Set
    End Property

    Public Property First_Name_TX() As String
        Get
            Return (m_First_Name_TX)
        End Get

        Set(ByVal Value As String)
            m_First_Name_TX = Value
        End Set
    End Property

    Public Property MI_TX() As String
        Get
            Return (m_MI_TX)
        End Get

        Set(ByVal Value As String)
            m_MI_TX = Value
        End Set
    End Property

    Public Property Last_Name_TX() As String
        Get
            Return (m_Last_Name_TX)
        End Get

        Set(ByVal Value As String)
            m_Last_Name_TX = Value
        End Set
    End Property

    Public Property Company_Name_TX() As String
        Get
            Return (m_Company_Name_TX)
        End Get

        Set(ByVal Value As String)
            m_Company_Name_TX = Value
        End Set
    End Property

    Public Property SalesTax_FEIN_TX() As String
        Get
            Return (m_SalesTax_FEIN_TX)
        End Get

        Set(ByVal Value As String)
            m_SalesTax_FEIN_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Any date is accepted as is, including one in the future.
    ''' </summary>
    Public Property DOB_DT() As Nullable(Of Date)
        Get
            Return (m_DOB_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_DOB_DT = Value
    End Set
  End Property

    Public Property DL_TX() As String
        Get
            Return (m_DL_TX)
        End Get

        Set(ByVal Value As String)
            m_DL_TX = Value
        End Set
    End Property

    Public Property Accept_Checks_YN() As String
        Get
            Return (m_Accept_Checks_YN)
        End Get

        Set(ByVal Value As String)
            m_Accept_Checks_YN = Value
        End Set
    End Property

    Public Property Notes_TX() As String
        Get
            Return (m_Notes_TX)
        End Get

        Set(ByVal Value As String)
            m_Notes_TX = Value
        End Set
    End Property

    Public Property Last_Sale_DT() As Nullable(Of Date)
        Get
            Return (m_Last_Sale_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Last_Sale_DT = Value
    End Set
  End Property

    ''' <summary>
    ''' The balance and the credit limit are stored separately, and nothing here compares them. A
    ''' balance of 600 against a limit of 500 is kept as given.
    ''' </summary>
    Public Property Balance_NR() As Nullable(Of Decimal)
        Get
            Return (m_Balance_NR)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Balance_NR = Value
        End Set
    End Property

    Public Property Credit_Limit_NR() As Nullable(Of Decimal)
        Get
            Return (m_Credit_Limit_NR)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Credit_Limit_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' The Creat and Mod fields are set only by callers. The class does not fill in the current
    ''' user or time when values change.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return (m_Creat_BY)
        End Get

    Set(ByVal Value As String)
      m_Creat_BY = Value
    End Set
  End Property

    ''' <summary>
    ''' No ordering between Creat_DT and Mod_DT is checked, so a modification date earlier than the
    ''' creation date is stored without complaint.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return (m_Creat_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Creat_DT = Value
    End Set
  End Property

    Public Property Mod_BY() As String
        Get
            Return (m_Mod_BY)
        End Get

    Set(ByVal Value As String)
      m_Mod_BY = Value
    End Set
  End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return (m_Mod_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Mod_DT = Value
    End Set
  End Property

    ''' <summary>
    ''' Activ_YN only holds text. The class does not stop inactive records from being edited or
    ''' used.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return (m_Activ_YN)
        End Get

        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property

    Public Property Email_TX() As String
        Get
            Return (m_Email_TX)
        End Get

        Set(ByVal Value As String)
            m_Email_TX = Value
        End Set
    End Property

    Public Property Web_TX() As String
        Get
            Return (m_Web_TX)
        End Get

        Set(ByVal Value As String)
            m_Web_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' The address text fields are stored separately from Address_ID, and changing one does not
    ''' update the other.
    ''' </summary>
    Public Property Address_TX() As String
        Get
            Return (m_Address_TX)
        End Get

        Set(ByVal Value As String)
            m_Address_TX = Value
        End Set
    End Property

    Public Property City_TX() As String
        Get
            Return (m_City_TX)
        End Get

        Set(ByVal Value As String)
            m_City_TX = Value
        End Set
    End Property

    Public Property State_TX() As String
        Get
            Return (m_State_TX)
        End Get

        Set(ByVal Value As String)
            m_State_TX = Value
        End Set
    End Property

    Public Property Zip_TX() As String
        Get
            Return (m_Zip_TX)
        End Get

        Set(ByVal Value As String)
            m_Zip_TX = Value
        End Set
    End Property

    Public Property Country_TX() As String
        Get
            Return (m_Country_TX)
        End Get

        Set(ByVal Value As String)
            m_Country_TX = Value
        End Set
    End Property

    Public Property Ref_Address_CD() As String
        Get
            Return (m_Ref_Address_CD)
        End Get

        Set(ByVal Value As String)
            m_Ref_Address_CD = Value
        End Set
    End Property

    Public Property Home_Phone_TX() As String
        Get
            Return (m_Home_Phone_TX)
        End Get

        Set(ByVal Value As String)
            m_Home_Phone_TX = Value
        End Set
    End Property

    Public Property Cell_Phone_TX() As String
        Get
            Return (m_Cell_Phone_TX)
        End Get

        Set(ByVal Value As String)
            m_Cell_Phone_TX = Value
        End Set
    End Property

    Public Property Fax_Phone_TX() As String
        Get
            Return (m_Fax_Phone_TX)
        End Get

        Set(ByVal Value As String)
            m_Fax_Phone_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other ID members, this value is a String, so an empty string and Nothing are two
    ''' different states that callers must both handle.
    ''' </summary>
    Public Property Accounting_Link_ID() As String
        Get
            Return (m_Accounting_Link_ID)
        End Get

        Set(ByVal Value As String)
            m_Accounting_Link_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Last_Sync_DT is independent of Mod_DT, and no comparison between the two is made here.
    ''' </summary>
    Public Property Last_Sync_DT() As Nullable(Of Date)
        Get
            Return (m_Last_Sync_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Last_Sync_DT = Value
    End Set
  End Property

    Public Property Default_Terms_ID() As Nullable(Of Decimal)
        Get
            Return (m_Default_Terms_ID)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Default_Terms_ID = Value
        End Set
    End Property

    Public Property Address_ID() As Nullable(Of Decimal)
        Get
            Return (m_Address_ID)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Address_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' This ID and Discount_Level_Percnt_NR are not kept in step. Changing the ID leaves the stored
    ''' percentage as it was until a caller replaces it too.
    ''' </summary>
    Public Property Ref_Discount_Level_ID() As Nullable(Of Decimal)
        Get
            Return (m_Ref_Discount_Level_ID)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Ref_Discount_Level_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' The YN flag and the text value are separate. Setting Tax_Exempt_YN does not require, fill in
    ''' or clear Tax_Exempt_TX.
    ''' </summary>
    Public Property Tax_Exempt_YN() As String
        Get
            Return (m_Tax_Exempt_YN)
        End Get

        Set(ByVal Value As String)
            m_Tax_Exempt_YN = Value
        End Set
    End Property

    Public Property Tax_Exempt_TX() As String
        Get
            Return (m_Tax_Exempt_TX)
        End Get

        Set(ByVal Value As String)
            m_Tax_Exempt_TX = Value
        End Set
    End Property

    Public Property PrintReceipt_YN() As String
        Get
            Return (m_PrintReceipt_YN)
        End Get

        Set(ByVal Value As String)
            m_PrintReceipt_YN = Value
        End Set
    End Property

    ''' <summary>
    ''' No range check is applied, so values such as 150 or -5 are stored unchanged. Any limit on
    ''' the percentage must be enforced before it is assigned.
    ''' </summary>
    Public Property Discount_Level_Percnt_NR() As Nullable(Of Decimal)
        Get
            Return (m_Discount_Level_Percnt_NR)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Discount_Level_Percnt_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as free text with no lookup or check against other values.
    ''' </summary>
    Public Property Ref_Customer_CD() As String
        Get
            Return (m_Ref_Customer_CD)
        End Get

        Set(ByVal Value As String)
            m_Ref_Customer_CD = Value
        End Set
    End Property

    ''' <summary>
    ''' This value is kept only as long as callers leave it alone. Because Mod_DT has its own field,
    ''' the two can be compared after edits to see whether the stored modification date moved.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return (m_OriginalMod_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_OriginalMod_DT = Value
    End Set
  End Property

End Class
