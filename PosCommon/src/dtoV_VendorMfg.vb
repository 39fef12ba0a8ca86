''' <summary>
''' Holds one record made of address and contact object arrays plus flat numbers, dates and strings,
''' each exposed through a plain get/set property. No member computes, validates or cross-checks
''' anything, so fields that look related, such as the single address fields and the Addresses
''' array, or Vendor_Name_TX and Name_TX, can disagree. With no constructor, a new instance starts
''' with Guid.Empty, False flags and Nothing in every other field, arrays included. The Serializable
''' attribute lets binary serializers copy the private fields, which needs both array element types
''' to be serializable too.
''' </summary>
<Serializable()> Public Class dtoV_VendorMfg
    ''' <summary>
    ''' Returns the stored array itself, so element edits by one caller are visible to all; it is
    ''' not derived from Address_TX and its neighbours, and they are not derived from it.
    ''' </summary>
    Private m_Addresses As dtoVendorAddress()
    Public Property Addresses() As dtoVendorAddress()
        Get
            Return m_Addresses
        End Get
        Set(ByVal value As dtoVendorAddress())
            m_Addresses = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing until assigned; a loop over it needs a null check, because an unset array is not the
    ''' same as an empty one.
    ''' </summary>
    Private m_Contacts As dtoV_Vendor_Contact()
    Public Property Contacts() As dtoV_Vendor_Contact()
        Get
            Return m_Contacts
        End Get
        Set(ByVal value As dtoV_Vendor_Contact())
            m_Contacts = value
        End Set
    End Property

    ''' <summary>
    ''' Left as Guid.Empty unless a caller assigns it, since nothing in the class creates one.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' The three state flags start False and are independent; setting IsDeleted leaves Activ_YN
    ''' untouched, and IsInserted can be True alongside IsDeleted.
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
    ''' <summary>
    ''' Nullable, so an instance may exist with no id, in which case GetValueOrDefault gives 0.
    ''' </summary>
    Private m_Vendor_ID As Decimal?
    Public Property Vendor_ID() As Decimal?
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Vendor_ID = value
        End Set
    End Property
    Private m_Vendor_Name_TX As String
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Vendor_YN and Mfg_YN are separate free Strings; both may hold the same value, and neither
    ''' setter checks what it receives.
    ''' </summary>
    Private m_Vendor_YN As String
    Public Property Vendor_YN() As String
        Get
            Return m_Vendor_YN
        End Get
        Set(ByVal value As String)
            m_Vendor_YN = value
        End Set
    End Property
    Private m_Mfg_YN As String
    Public Property Mfg_YN() As String
        Get
            Return m_Mfg_YN
        End Get
        Set(ByVal value As String)
            m_Mfg_YN = value
        End Set
    End Property
    Private m_Notes_TX As String
    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal value As String)
            m_Notes_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Creat_BY, Creat_DT, Mod_BY and Mod_DT are never stamped by this class and hold only what the
    ''' caller assigns.
    ''' </summary>
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property
    Private m_Creat_DT As Date?
    Public Property Creat_DT() As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Date?)
            m_Creat_DT = value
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
    Private m_Mod_DT As Date?
    Public Property Mod_DT() As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Date?)
            m_Mod_DT = value
        End Set
    End Property
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property
    ''' <summary>
    ''' CreateName and ModName are stored apart from Creat_BY and Mod_BY, so changing Mod_BY does
    ''' not refresh ModName.
    ''' </summary>
    Private m_CreateName As String
    Public Property CreateName() As String
        Get
            Return m_CreateName
        End Get
        Set(ByVal value As String)
            m_CreateName = value
        End Set
    End Property
    Private m_ModName As String
    Public Property ModName() As String
        Get
            Return m_ModName
        End Get
        Set(ByVal value As String)
            m_ModName = value
        End Set
    End Property
    ''' <summary>
    ''' Address_TX through Country_TX store text exactly as assigned, with no trimming or
    ''' formatting.
    ''' </summary>
    Private m_Address_TX As String
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal value As String)
            m_Address_TX = value
        End Set
    End Property
    Private m_City_TX As String
    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal value As String)
            m_City_TX = value
        End Set
    End Property
    Private m_State_TX As String
    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal value As String)
            m_State_TX = value
        End Set
    End Property
    Private m_Zip_TX As String
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Zip_TX = value
        End Set
    End Property
    Private m_Country_TX As String
    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal value As String)
            m_Country_TX = value
        End Set
    End Property
    Private m_Ref_Address_CD As String
    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Address_CD = value
        End Set
    End Property
    Private m_Home_Phone As String
    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal value As String)
            m_Home_Phone = value
        End Set
    End Property
    ''' <summary>
    ''' Each extension is stored apart from its phone number, so setting Home_Phone to Nothing still
    ''' leaves Home_Extension_TX holding its old text.
    ''' </summary>
    Private m_Home_Extension_TX As String
    Public Property Home_Extension_TX() As String
        Get
            Return m_Home_Extension_TX
        End Get
        Set(ByVal value As String)
            m_Home_Extension_TX = value
        End Set
    End Property
    Private m_Cell_Phone As String
    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal value As String)
            m_Cell_Phone = value
        End Set
    End Property
    Private m_Cell_Extension_TX As String
    Public Property Cell_Extension_TX() As String
        Get
            Return m_Cell_Extension_TX
        End Get
        Set(ByVal value As String)
            m_Cell_Extension_TX = value
        End Set
    End Property
    Private m_Fax_Phone As String
    Public Property Fax_Phone() As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal value As String)
            m_Fax_Phone = value
        End Set
    End Property
    Private m_Fax_Extension_TX As String
    Public Property Fax_Extension_TX() As String
        Get
            Return m_Fax_Extension_TX
        End Get
        Set(ByVal value As String)
            m_Fax_Extension_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Email_TX and Web_TX accept any text; no format check is made on set.
    ''' </summary>
    Private m_Email_TX As String
    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal value As String)
            m_Email_TX = value
        End Set
    End Property
    Private m_Web_TX As String
    Public Property Web_TX() As String
        Get
            Return m_Web_TX
        End Get
        Set(ByVal value As String)
            m_Web_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Typed Decimal? even though Ref_Address_CD, with the same suffix, is a String; only a number
    ''' or Nothing can be stored here.
    ''' </summary>
    Private m_Mfg_Type_CD As Decimal?
    Public Property Mfg_Type_CD() As Decimal?
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(ByVal value As Decimal?)
            m_Mfg_Type_CD = value
        End Set
    End Property
    ''' <summary>
    ''' Stored independently of Vendor_Name_TX, so the two may hold different text.
    ''' </summary>
    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable and unchecked against any other field; Nothing and 0 are distinct stored states.
    ''' </summary>
    Private m_Default_Terms_ID As Decimal?
    Public Property Default_Terms_ID() As Decimal?
        Get
            Return m_Default_Terms_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Default_Terms_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Not checked against the entries in Addresses, so it may or may not match one of them.
    ''' </summary>
    Private m_Address_ID As Decimal?
    Public Property Address_ID() As Decimal?
        Get
            Return m_Address_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Address_ID = value
        End Set
    End Property
    Private m_Vendor_Account_TX As String
    Public Property Vendor_Account_TX() As String
        Get
            Return m_Vendor_Account_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Account_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Accounting_Link_ID and Last_Sync_DT are set separately; assigning a link id does not stamp a
    ''' sync date.
    ''' </summary>
    Private m_Accounting_Link_ID As String
    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property
    Private m_Last_Sync_DT As Date?
    Public Property Last_Sync_DT() As Date?
        Get
            Return m_Last_Sync_DT
        End Get
        Set(ByVal value As Date?)
            m_Last_Sync_DT = value
        End Set
    End Property
    ''' <summary>
    ''' The three Import fields are plain Strings, set and read as-is with no trimming or checks.
    ''' </summary>
    Private m_Import_Username_TX As String
    Public Property Import_Username_TX() As String
        Get
            Return m_Import_Username_TX
        End Get
        Set(ByVal value As String)
            m_Import_Username_TX = value
        End Set
    End Property
    Private m_Import_Password_TX As String
    Public Property Import_Password_TX() As String
        Get
            Return m_Import_Password_TX
        End Get
        Set(ByVal value As String)
            m_Import_Password_TX = value
        End Set
    End Property
    Private m_Import_Code_TX As String
    Public Property Import_Code_TX() As String
        Get
            Return m_Import_Code_TX
        End Get
        Set(ByVal value As String)
            m_Import_Code_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable and unchecked, so it may equal Vendor_ID, hold some other number or be Nothing.
    ''' </summary>
    Private m_Default_PayTo_Vendor_ID As Decimal?
    Public Property Default_PayTo_Vendor_ID() As Decimal?
        Get
            Return m_Default_PayTo_Vendor_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Default_PayTo_Vendor_ID = value
        End Set
    End Property
    ''' <summary>
    ''' No setter copies Mod_DT into this field, so after Mod_DT changes the two hold different
    ''' dates until this is set too.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
