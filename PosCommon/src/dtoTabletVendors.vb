''' <summary>
''' DTO class for Tablet.Vendors table
''' </summary>
<Serializable()>
Public Class dtoTabletVendors

    ''' <summary>
    ''' This is a Private field reached only through the property. Under Serializable it is written
    ''' by field name, and Vendor_ID with HasValue False is distinct from 0.
    ''' </summary>
    Dim m_Vendor_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Vendor_ID
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Vendor_Name_TX and Name_TX are separate Strings. Neither setter copies into the other.
    ''' </summary>
    Dim m_Vendor_Name_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Vendor_Name_TX
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Vendor_YN and Mfg_YN are independent free strings. The class does not require either one to
    ''' be set, and both may hold any text.
    ''' </summary>
    Dim m_Vendor_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Vendor_YN
    ''' </summary>
    Public Property Vendor_YN() As String
        Get
            Return m_Vendor_YN
        End Get
        Set(ByVal value As String)
            m_Vendor_YN = value
        End Set
    End Property

    Dim m_Mfg_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Mfg_YN
    ''' </summary>
    Public Property Mfg_YN() As String
        Get
            Return m_Mfg_YN
        End Get
        Set(ByVal value As String)
            m_Mfg_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Notes_TX has no length check, so long text is stored as given.
    ''' </summary>
    Dim m_Notes_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Notes_TX
    ''' </summary>
    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal value As String)
            m_Notes_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_BY and Creat_DT are never filled automatically. A new instance has Nothing in both
    ''' until a caller assigns them.
    ''' </summary>
    Dim m_Creat_BY As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Creat_BY
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Dim m_Creat_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Creat_DT
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Dim m_Mod_BY As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Mod_BY
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Mod_DT is stored without affecting OriginalMod_DT or Last_Sync_DT.
    ''' </summary>
    Dim m_Mod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Mod_DT
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Activ_YN accepts any string, and its value has no effect on the other fields.
    ''' </summary>
    Dim m_Activ_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Activ_YN
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' The address text fields (Address_TX, City_TX, State_TX, Zip_TX, Country_TX) sit alongside
    ''' Address_ID and Ref_Address_CD. The class does not keep them consistent with one another.
    ''' </summary>
    Dim m_Address_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Address_TX
    ''' </summary>
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal value As String)
            m_Address_TX = value
        End Set
    End Property

    Dim m_City_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.City_TX
    ''' </summary>
    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal value As String)
            m_City_TX = value
        End Set
    End Property

    Dim m_State_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.State_TX
    ''' </summary>
    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal value As String)
            m_State_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Zip_TX is a String, so leading zeros and letters are kept exactly as assigned.
    ''' </summary>
    Dim m_Zip_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Zip_TX
    ''' </summary>
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Zip_TX = value
        End Set
    End Property

    Dim m_Country_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Country_TX
    ''' </summary>
    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal value As String)
            m_Country_TX = value
        End Set
    End Property

    Dim m_Ref_Address_CD As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Ref_Address_CD
    ''' </summary>
    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Address_CD = value
        End Set
    End Property

    ''' <summary>
    ''' The phone fields are Strings, so punctuation, spaces and leading zeros are stored as typed.
    ''' No number format is checked.
    ''' </summary>
    Dim m_Home_Phone As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Home_Phone
    ''' </summary>
    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal value As String)
            m_Home_Phone = value
        End Set
    End Property

    Dim m_Cell_Phone As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Cell_Phone
    ''' </summary>
    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal value As String)
            m_Cell_Phone = value
        End Set
    End Property

    Dim m_Fax_Phone As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Fax_Phone
    ''' </summary>
    Public Property Fax_Phone() As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal value As String)
            m_Fax_Phone = value
        End Set
    End Property

    ''' <summary>
    ''' Email_TX and Web_TX are held as plain text with no format validation.
    ''' </summary>
    Dim m_Email_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Email_TX
    ''' </summary>
    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal value As String)
            m_Email_TX = value
        End Set
    End Property

    Dim m_Web_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Web_TX
    ''' </summary>
    Public Property Web_TX() As String
        Get
            Return m_Web_TX
        End Get
        Set(ByVal value As String)
            m_Web_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Mfg_Type_CD is stored as a Decimal? even though its name ends in CD. It is not checked
    ''' against Mfg_YN.
    ''' </summary>
    Dim m_Mfg_Type_CD As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Mfg_Type_CD
    ''' </summary>
    Public Property Mfg_Type_CD() As System.Nullable(Of Decimal)
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Mfg_Type_CD = value
        End Set
    End Property

    Dim m_Name_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Name_TX
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Default_Terms_ID is stored with no lookup, and Nothing means no value was assigned.
    ''' </summary>
    Dim m_Default_Terms_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Default_Terms_ID
    ''' </summary>
    Public Property Default_Terms_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Default_Terms_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_Terms_ID = value
        End Set
    End Property

    Dim m_Address_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Address_ID
    ''' </summary>
    Public Property Address_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Address_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Address_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Vendor_Account_TX and Accounting_Link_ID are both Strings. The class treats them as
    ''' unrelated values.
    ''' </summary>
    Dim m_Vendor_Account_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Vendor_Account_TX
    ''' </summary>
    Public Property Vendor_Account_TX() As String
        Get
            Return m_Vendor_Account_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Account_TX = value
        End Set
    End Property

    Dim m_Accounting_Link_ID As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Accounting_Link_ID
    ''' </summary>
    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Last_Sync_DT is never updated by this class. It changes only when a caller assigns it.
    ''' </summary>
    Dim m_Last_Sync_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Last_Sync_DT
    ''' </summary>
    Public Property Last_Sync_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Last_Sync_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Last_Sync_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Import_Username_TX, Import_Password_TX and Import_Code_TX are stored as the strings they are
    ''' given, with no transformation. Like every other field, they are included when the instance
    ''' is serialized.
    ''' </summary>
    Dim m_Import_Username_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Import_Username_TX
    ''' </summary>
    Public Property Import_Username_TX() As String
        Get
            Return m_Import_Username_TX
        End Get
        Set(ByVal value As String)
            m_Import_Username_TX = value
        End Set
    End Property

    Dim m_Import_Password_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Import_Password_TX
    ''' </summary>
    Public Property Import_Password_TX() As String
        Get
            Return m_Import_Password_TX
        End Get
        Set(ByVal value As String)
            m_Import_Password_TX = value
        End Set
    End Property

    Dim m_Import_Code_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Import_Code_TX
    ''' </summary>
    Public Property Import_Code_TX() As String
        Get
            Return m_Import_Code_TX
        End Get
        Set(ByVal value As String)
            m_Import_Code_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Default_PayTo_Vendor_ID is not compared with Vendor_ID, so it may equal it, differ from it,
    ''' or be Nothing.
    ''' </summary>
    Dim m_Default_PayTo_Vendor_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.Default_PayTo_Vendor_ID
    ''' </summary>
    Public Property Default_PayTo_Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Default_PayTo_Vendor_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_PayTo_Vendor_ID = value
        End Set
    End Property

    ''' <summary>
    ''' OriginalMod_DT is set only through this property. Assigning Mod_DT does not change it.
    ''' </summary>
    Dim m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.Vendors.OriginalMod_DT
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property


    ''' <summary>
    ''' The class never generates DtoGUID. It has no table column and holds whatever the caller
    ''' assigns.
    ''' </summary>
    Dim m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted start False, and no data setter changes them. Editing
    ''' Email_TX, for example, leaves HasChanges False until the caller sets it.
    ''' </summary>
    Dim m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Dim m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' IsDeleted does not clear IsInserted or HasChanges, so any combination of the three flags can
    ''' occur.
    ''' </summary>
    Dim m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

End Class
