''' <summary>
''' Holds a flat, passive record made of these parts: identifiers, Contact_Name_TX, notes, email and
''' web text, sixteen numbered custom fields, one set of address fields, three phone and extension
''' pairs, and audit values. Each of these sits in its own private field behind a get/set property
''' with no validation. Because the parts are flattened side by side, one instance can hold at most
''' one address and one number per phone kind. DtoGUID, IsInserted, HasChanges and IsDeleted are
''' plain stored values that no setter here updates, so callers that edit fields must set them.
''' </summary>
<Serializable> _
Public Class dtoV_Customer_Contact
    ''' <summary>
    ''' Contact_ID, Vendor_ID, Cust_ID and User_ID are independent nullables. The class neither
    ''' requires a particular one to be set nor stops several being set together, so consuming code
    ''' must check HasValue on the ones it relies on.
    ''' </summary>
    Private m_Contact_ID As Nullable(Of Decimal)
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_User_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Text fields start as Nothing, so a string call such as Email_TX.Contains(...) on an unfilled
    ''' record throws NullReferenceException. Guard with IsNothing or String.IsNullOrEmpty.
    ''' </summary>
    Private m_Contact_Name_TX As String
    Private m_Notes_TX As String
    Private m_Email_TX As String
    Private m_Web_TX As String
    ''' <summary>
    ''' Audit dates are Nullable(Of DateTime), so an unset Creat_DT reads HasValue False rather than
    ''' DateTime.MinValue and a missing date is not mistaken for a real one.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Activ_YN is text, not Boolean, so any string is accepted, and comparisons are case- and
    ''' space-sensitive unless the caller normalises them.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' The sixteen numbered custom fields, 13 through 28, use three storage types by name pattern.
    ''' Dropdown and Text names hold String, Date names hold Nullable(Of DateTime), and Bool names
    ''' also hold String. The numbers run as one sequence across the types rather than per type; for
    ''' example, Date15 and Date16 sit between Dropdown14 and Dropdown17.
    ''' </summary>
    Private m_lblCustomDropdown13 As String
    Private m_lblCustomDropdown14 As String
    Private m_lblCustomDate15 As Nullable(Of DateTime)
    Private m_lblCustomDate16 As Nullable(Of DateTime)
    Private m_lblCustomDropdown17 As String
    Private m_lblCustomDate18 As Nullable(Of DateTime)
    Private m_lblCustomDate19 As Nullable(Of DateTime)
    Private m_lblCustomDate20 As Nullable(Of DateTime)
    Private m_lblCustomText21 As String
    Private m_lblCustomDate22 As Nullable(Of DateTime)
    Private m_lblCustomText23 As String
    ''' <summary>
    ''' Although named Bool, lblCustomBool24 to lblCustomBool26 are typed String, so reading one as
    ''' a Boolean needs an explicit conversion. CBool on text that is neither a Boolean word nor a
    ''' number throws InvalidCastException.
    ''' </summary>
    Private m_lblCustomBool24 As String
    Private m_lblCustomBool25 As String
    Private m_lblCustomBool26 As String
    Private m_lblCustomDropdown27 As String
    Private m_lblCustomDropdown28 As String
    ''' <summary>
    ''' Address fields are flattened onto this record. Ref_Address_CD and Address_ID travel with
    ''' them, but nothing here links those keys to the text fields.
    ''' </summary>
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Ref_Address_CD As String
    ''' <summary>
    ''' Address_ID is nullable independently of Contact_ID, so a record can carry address text with
    ''' no Address_ID value.
    ''' </summary>
    Private m_Address_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Phone numbers are strings, so leading zeros and formatting survive as entered: '0123 456'
    ''' stays exactly as given, where a numeric type would drop both the zero and the space.
    ''' </summary>
    Private m_Home_Phone As String
    ''' <summary>
    ''' Each extension is held apart from its number, so joining them for display is the caller's
    ''' job. Home_Phone may be set while Home_Extension_TX stays Nothing.
    ''' </summary>
    Private m_Home_Extension_TX As String
    Private m_Cell_Phone As String
    Private m_Cell_Extension_TX As String
    Private m_Fax_Phone As String
    Private m_Fax_Extension_TX As String
    ''' <summary>
    ''' Changing Mod_DT does not copy the earlier value into OriginalMod_DT, so a caller that needs
    ''' both must set both.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' No constructor or property here generates DtoGUID, so two freshly created records hold equal
    ''' Guids until callers assign distinct ones.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted default to False and are independent. Setting IsDeleted
    ''' does not clear HasChanges, and the class allows all three to be True at once.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' Decimal keys hold up to 28 or 29 significant digits exactly, so an identifier such as
    ''' 12345678901234567890 survives without the rounding a Double would introduce.
    ''' </summary>
    Public Property Contact_ID() As Nullable(Of Decimal)
        Get
            Return m_Contact_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Contact_ID = value
        End Set
    End Property
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_ID = value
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
    Public Property User_ID() As Nullable(Of Decimal)
        Get
            Return m_User_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_User_ID = value
        End Set
    End Property
    Public Property Contact_Name_TX() As String
        Get
            Return m_Contact_Name_TX
        End Get
        Set(ByVal value As String)
            m_Contact_Name_TX = value
        End Set
    End Property
    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal value As String)
            m_Notes_TX = value
        End Set
    End Property
    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal value As String)
            m_Email_TX = value
        End Set
    End Property
    Public Property Web_TX() As String
        Get
            Return m_Web_TX
        End Get
        Set(ByVal value As String)
            m_Web_TX = value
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
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Dropdown values are held as raw strings, and the class keeps no list of allowed choices, so
    ''' any assigned text is accepted.
    ''' </summary>
    Public Property lblCustomDropdown13() As String
        Get
            Return m_lblCustomDropdown13
        End Get
        Set(ByVal value As String)
            m_lblCustomDropdown13 = value
        End Set
    End Property
    Public Property lblCustomDropdown14() As String
        Get
            Return m_lblCustomDropdown14
        End Get
        Set(ByVal value As String)
            m_lblCustomDropdown14 = value
        End Set
    End Property
    ''' <summary>
    ''' Date setters store the value as given, including its Kind and time of day; nothing truncates
    ''' it to a date or converts time zones.
    ''' </summary>
    Public Property lblCustomDate15() As Nullable(Of DateTime)
        Get
            Return m_lblCustomDate15
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_lblCustomDate15 = value
        End Set
    End Property
    Public Property lblCustomDate16() As Nullable(Of DateTime)
        Get
            Return m_lblCustomDate16
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_lblCustomDate16 = value
        End Set
    End Property
    Public Property lblCustomDropdown17() As String
        Get
            Return m_lblCustomDropdown17
        End Get
        Set(ByVal value As String)
            m_lblCustomDropdown17 = value
        End Set
    End Property
    Public Property lblCustomDate18() As Nullable(Of DateTime)
        Get
            Return m_lblCustomDate18
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_lblCustomDate18 = value
        End Set
    End Property
    Public Property lblCustomDate19() As Nullable(Of DateTime)
        Get
            Return m_lblCustomDate19
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_lblCustomDate19 = value
        End Set
    End Property
    Public Property lblCustomDate20() As Nullable(Of DateTime)
        Get
            Return m_lblCustomDate20
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_lblCustomDate20 = value
        End Set
    End Property
    Public Property lblCustomText21() As String
        Get
            Return m_lblCustomText21
        End Get
        Set(ByVal value As String)
            m_lblCustomText21 = value
        End Set
    End Property
    Public Property lblCustomDate22() As Nullable(Of DateTime)
        Get
            Return m_lblCustomDate22
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_lblCustomDate22 = value
        End Set
    End Property
    Public Property lblCustomText23() As String
        Get
            Return m_lblCustomText23
        End Get
        Set(ByVal value As String)
            m_lblCustomText23 = value
        End Set
    End Property
    Public Property lblCustomBool24() As String
        Get
            Return m_lblCustomBool24
        End Get
        Set(ByVal value As String)
            m_lblCustomBool24 = value
        End Set
    End Property
    Public Property lblCustomBool25() As String
        Get
            Return m_lblCustomBool25
        End Get
        Set(ByVal value As String)
            m_lblCustomBool25 = value
        End Set
    End Property
    Public Property lblCustomBool26() As String
        Get
            Return m_lblCustomBool26
        End Get
        Set(ByVal value As String)
            m_lblCustomBool26 = value
        End Set
    End Property
    Public Property lblCustomDropdown27() As String
        Get
            Return m_lblCustomDropdown27
        End Get
        Set(ByVal value As String)
            m_lblCustomDropdown27 = value
        End Set
    End Property
    Public Property lblCustomDropdown28() As String
        Get
            Return m_lblCustomDropdown28
        End Get
        Set(ByVal value As String)
            m_lblCustomDropdown28 = value
        End Set
    End Property
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal value As String)
            m_Address_TX = value
        End Set
    End Property
    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal value As String)
            m_City_TX = value
        End Set
    End Property
    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal value As String)
            m_State_TX = value
        End Set
    End Property
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Zip_TX = value
        End Set
    End Property
    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal value As String)
            m_Country_TX = value
        End Set
    End Property
    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Address_CD = value
        End Set
    End Property
    Public Property Address_ID() As Nullable(Of Decimal)
        Get
            Return m_Address_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Address_ID = value
        End Set
    End Property
    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal value As String)
            m_Home_Phone = value
        End Set
    End Property
    Public Property Home_Extension_TX() As String
        Get
            Return m_Home_Extension_TX
        End Get
        Set(ByVal value As String)
            m_Home_Extension_TX = value
        End Set
    End Property
    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal value As String)
            m_Cell_Phone = value
        End Set
    End Property
    Public Property Cell_Extension_TX() As String
        Get
            Return m_Cell_Extension_TX
        End Get
        Set(ByVal value As String)
            m_Cell_Extension_TX = value
        End Set
    End Property
    Public Property Fax_Phone() As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal value As String)
            m_Fax_Phone = value
        End Set
    End Property
    Public Property Fax_Extension_TX() As String
        Get
            Return m_Fax_Extension_TX
        End Get
        Set(ByVal value As String)
            m_Fax_Extension_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Formatters that honour Serializable write the private m_ fields rather than these
    ''' properties, so renaming or retyping a field changes the serialized shape.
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
