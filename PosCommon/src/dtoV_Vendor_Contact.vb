''' <summary>
''' Serializable, so each private field name, including the numbered custom ones, is part of the
''' stored form. Renumbering a custom field changes what serialization writes.
''' </summary>
<Serializable()> _
Public Class dtoV_Vendor_Contact

  ''' <summary>
  ''' Contact_ID is Nothing on a new instance until a caller assigns it. Reading .Value while it is
  ''' Nothing throws InvalidOperationException, so test HasValue first.
  ''' </summary>
  Private m_Contact_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Vendor_ID, Cust_ID and User_ID are all Nullable. Nothing here requires exactly one of them to
  ''' be set.
  ''' </summary>
  Private m_Vendor_ID As System.Nullable(Of Decimal)
  Private m_Cust_ID As System.Nullable(Of Decimal)
  Private m_User_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Contact_Name_TX, Notes_TX, Email_TX and Web_TX are free text, and none is trimmed or checked,
  ''' so an email without an at sign is stored unchanged.
  ''' </summary>
  Private m_Contact_Name_TX As String
  Private m_Notes_TX As String
  Private m_Email_TX As String
  Private m_Web_TX As String
  ''' <summary>
  ''' Creat_DT and Creat_BY are filled only through their setters, and nothing in this class stamps
  ''' them when an instance is made, so both start as Nothing.
  ''' </summary>
  Private m_Creat_DT As System.Nullable(Of Date)
  Private m_Creat_BY As String
  ''' <summary>
  ''' Mod_DT and Mod_BY are likewise plain storage, so editing another property does not update
  ''' them.
  ''' </summary>
  Private m_Mod_DT As System.Nullable(Of Date)
  Private m_Mod_BY As String
  ''' <summary>
  ''' A String with no check, so values other than Y or N are accepted.
  ''' </summary>
  Private m_Activ_YN As String
  ''' <summary>
  ''' The custom field types follow the middle word of the name, except the Bool ones, which are
  ''' Strings.
  ''' </summary>
  Private m_lblCustomDropdown13 As String
  ''' <summary>
  ''' Dropdown fields are Strings with no list of allowed values here, so any text is accepted and
  ''' Nothing stays distinct from an empty string.
  ''' </summary>
  Private m_lblCustomDropdown14 As String
  ''' <summary>
  ''' Nullable Date, so an unset custom date is Nothing rather than a default date.
  ''' </summary>
  Private m_lblCustomDate15 As System.Nullable(Of Date)
  ''' <summary>
  ''' When a custom date is Nothing, a lifted comparison such as lblCustomDate16 &gt;
  ''' lblCustomDate15 gives Nothing, which an If statement treats as False.
  ''' </summary>
  Private m_lblCustomDate16 As System.Nullable(Of Date)
  Private m_lblCustomDropdown17 As String
  Private m_lblCustomDate18 As System.Nullable(Of Date)
  Private m_lblCustomDate19 As System.Nullable(Of Date)
  Private m_lblCustomDate20 As System.Nullable(Of Date)
  ''' <summary>
  ''' lblCustomText21 and lblCustomText23 take text of any length, with no limit applied before
  ''' storing.
  ''' </summary>
  Private m_lblCustomText21 As String
  Private m_lblCustomDate22 As System.Nullable(Of Date)
  Private m_lblCustomText23 As String
  ''' <summary>
  ''' lblCustomBool24 through 26 are Strings, not Boolean, so any text is stored and no conversion
  ''' is done here.
  ''' </summary>
  Private m_lblCustomBool24 As String
  ''' <summary>
  ''' Because these are text, "True", "Y" and "1" are three different stored values, and code that
  ''' tests for one spelling will not match the others.
  ''' </summary>
  Private m_lblCustomBool25 As String
  Private m_lblCustomBool26 As String
  Private m_lblCustomDropdown27 As String
  Private m_lblCustomDropdown28 As String
  ''' <summary>
  ''' Address_TX, City_TX, State_TX, Zip_TX and Country_TX are separate Strings with no combined
  ''' form and no check that they agree.
  ''' </summary>
  Private m_Address_TX As String
  Private m_City_TX As String
  Private m_State_TX As String
  ''' <summary>
  ''' As a String, a postal code such as 01234 keeps its leading zero, which a numeric type would
  ''' turn into 1234.
  ''' </summary>
  Private m_Zip_TX As String
  Private m_Country_TX As String
  ''' <summary>
  ''' A String here, while other records in this set hold codes as Decimal. Values are not
  ''' interchangeable without conversion.
  ''' </summary>
  Private m_Ref_Address_CD As String
  ''' <summary>
  ''' Address_ID is stored apart from the address text fields. Changing those fields does not clear
  ''' or change it.
  ''' </summary>
  Private m_Address_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Phone numbers and extensions are separate Strings, so formatting and leading zeros are kept as
  ''' entered.
  ''' </summary>
  Private m_Home_Phone As String
  ''' <summary>
  ''' Each extension is its own String, so clearing a phone number leaves its extension set.
  ''' </summary>
  Private m_Home_Extension_TX As String
  Private m_Cell_Phone As String
  Private m_Cell_Extension_TX As String
  Private m_Fax_Phone As String
  Private m_Fax_Extension_TX As String
  ''' <summary>
  ''' Kept apart from Mod_DT, so assigning Mod_DT leaves it as it was.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of Date)
  ''' <summary>
  ''' No setter touches these flags, so an edit stays unflagged unless the caller sets HasChanges.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' The three flags are False on a new instance, and IsInserted and IsDeleted can both be True,
  ''' since neither setter clears the other.
  ''' </summary>
  Private m_IsInserted As Boolean
  Private m_HasChanges As Boolean
  Private m_IsDeleted As Boolean

  ' Instance Properties
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      ' The Guid is taken as given and nothing here creates a fresh one per instance, so callers
      ' that need a distinct key must assign it.
      m_DtoGUID = value
    End Set
  End Property

  Public Property IsInserted() As Boolean
    Get
      Return m_IsInserted
    End Get
    Set(ByVal value As Boolean)
      ' Setting IsInserted changes only that flag, and HasChanges and IsDeleted stay as they were.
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
      ' IsDeleted only marks the row and the field values are kept, so a deleted contact still
      ' carries all its data.
      m_IsDeleted = value
    End Set
  End Property

  ' Table Field Properties

  Public Property Contact_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Contact_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' Contact_ID is stored as given and is not copied into any other field.
      m_Contact_ID = value
    End Set
  End Property

  Public Property Vendor_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Vendor_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' Setting Vendor_ID does not clear Cust_ID or User_ID, so after Vendor_ID is set to 7, a
      ' Cust_ID of 3 set earlier is still there.
      m_Vendor_ID = value
    End Set
  End Property

  Public Property Cust_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Cust_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Cust_ID = value
    End Set
  End Property

  Public Property User_ID() As System.Nullable(Of Decimal)
    Get
      Return m_User_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_User_ID = value
    End Set
  End Property

  Public Property Contact_Name_TX() As String
    Get
      Return m_Contact_Name_TX
    End Get
    Set(ByVal value As String)
      ' There is no trimming, so "A " and "A" are stored as different names.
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

  Public Property Creat_DT() As System.Nullable(Of Date)
    Get
      Return m_Creat_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      ' Creat_DT accepts any date, including one later than Mod_DT, and no ordering between the
      ' two is enforced.
      m_Creat_DT = value
    End Set
  End Property

  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal value As String)
      ' Creat_BY takes any text, and Nothing stays distinct from an empty string.
      m_Creat_BY = value
    End Set
  End Property

  Public Property Mod_DT() As System.Nullable(Of Date)
    Get
      Return m_Mod_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_Mod_DT = value
    End Set
  End Property

  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal value As String)
      ' Mod_BY is set on its own, and assigning Mod_DT does not require it.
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

  Public Property lblCustomDropdown13() As String
    Get
      Return m_lblCustomDropdown13
    End Get
    Set(ByVal value As String)
      ' The setter stores the text without checking it against any list.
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

  Public Property lblCustomDate15() As System.Nullable(Of Date)
    Get
      Return m_lblCustomDate15
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      ' A Date with a time part keeps that time, because the setter does not truncate to the day.
      m_lblCustomDate15 = value
    End Set
  End Property

  Public Property lblCustomDate16() As System.Nullable(Of Date)
    Get
      Return m_lblCustomDate16
    End Get
    Set(ByVal value As System.Nullable(Of Date))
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

  Public Property lblCustomDate18() As System.Nullable(Of Date)
    Get
      Return m_lblCustomDate18
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_lblCustomDate18 = value
    End Set
  End Property

  Public Property lblCustomDate19() As System.Nullable(Of Date)
    Get
      Return m_lblCustomDate19
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_lblCustomDate19 = value
    End Set
  End Property

  Public Property lblCustomDate20() As System.Nullable(Of Date)
    Get
      Return m_lblCustomDate20
    End Get
    Set(ByVal value As System.Nullable(Of Date))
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

  Public Property lblCustomDate22() As System.Nullable(Of Date)
    Get
      Return m_lblCustomDate22
    End Get
    Set(ByVal value As System.Nullable(Of Date))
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
      ' Whatever text arrives is kept, so an empty string and Nothing remain two different unset
      ' states.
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
      ' lblCustomDropdown27 and 28 behave like 13, 14 and 17: they hold free text with no allowed
      ' list.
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
      ' Address_TX is stored alone, while City_TX, Zip_TX and the rest keep their old values.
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
      ' Ref_Address_CD takes any text, so a numeric code is held in its text form, for example "2"
      ' rather than 2.
      m_Ref_Address_CD = value
    End Set
  End Property

  Public Property Address_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Address_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' Address_ID can be Nothing while the address text fields are filled.
      m_Address_ID = value
    End Set
  End Property

  Public Property Home_Phone() As String
    Get
      Return m_Home_Phone
    End Get
    Set(ByVal value As String)
      ' Home_Phone is stored as typed, so "12-34" and "1234" are different values.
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
      ' Fax_Phone and Fax_Extension_TX are independent of each other, like the home and cell
      ' pairs.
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

  Public Property OriginalMod_DT() As System.Nullable(Of Date)
    Get
      Return m_OriginalMod_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      ' OriginalMod_DT changes only through this setter, so it holds whatever a caller last
      ' assigned, even if Mod_DT has moved on since.
      m_OriginalMod_DT = value
    End Set
  End Property

End Class
