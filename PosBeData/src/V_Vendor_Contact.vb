' Keeps one contact record in memory, with vendor, customer and user ids, a name, notes, address
' and phone values, and a run of custom date, text and flag columns, and moves it between a
' dtoV_Vendor_Contact and the callers bound to it. Each column is held in three parallel fields:
' the current value, a copy taken by BeginEdit that CancelEdit writes back, and a copy taken by
' AcceptChanges that the Original properties expose. Values come in through LoadDataFromDto, which
' goes through the property setters and by default ends with AcceptChanges. They go out through
' GetDto, which builds a fresh dto on each call. Setters raise NotifyPropertyChanged only when the
' stored value really changes, and they treat Nothing and an empty string as the same value.
Imports GalriVik
Imports PosCommon
''' <summary>
''' m_Editing, m_NewObject, IsDeleted, IsInserted, HasChanges, NotifyPropertyChanged, LoadNew,
''' StartDataLoad, EndDataLoad, LoadDataInChildDtos and GetChildDtos are used here but not declared
''' in this class, so their behavior comes from BaseBizDataObject or its ancestors. Only the column
''' handling and the edit snapshots are defined below.
''' </summary>
Public Class V_Vendor_Contact
    Inherits BaseBizDataObject


#Region " ****** Member variables, NEW, override methods ****** "

    ''' <summary>
    ''' Links this object to the dto it was loaded from or will be written to. LoadDataFromDto
    ''' copies it from the dto, GetDto copies it back, and GetClone gives the copy a fresh
    ''' Guid.NewGuid so the clone is not matched with the source's dto. Neither constructor sets it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto. GetDto replaces it
    ''' with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_Vendor_Contact

    ''' <summary>
    ''' These are the current values, read and written by the public properties. A column added to
    ''' this class has to be added to this block, the Old and Org blocks, the long constructor,
    ''' AcceptChanges, BeginEdit, CancelEdit, its property and Original property, LoadDataFromDto,
    ''' GetDto and GetClone. A column left out of any of these silently drops out of that round
    ''' trip: cancel, original value, load, save or clone.
    ''' </summary>
    Private m_Contact_ID As System.Nullable(Of Decimal)
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_User_ID As System.Nullable(Of Decimal)
    Private m_Contact_Name_TX As String
    Private m_Notes_TX As String
    Private m_Email_TX As String
    Private m_Web_TX As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' The custom slots keep their types by number. Slots 15, 16, 18, 19, 20 and 22 are Nullable(Of
    ''' Date). The Dropdown, Text and Bool slots are all stored as String, so the Bool ones follow
    ''' the string setter's null-or-empty rule rather than any boolean check.
    ''' </summary>
    Private m_lblCustomDropdown13 As String
    Private m_lblCustomDropdown14 As String
    Private m_lblCustomDate15 As System.Nullable(Of Date)
    Private m_lblCustomDate16 As System.Nullable(Of Date)
    Private m_lblCustomDropdown17 As String
    Private m_lblCustomDate18 As System.Nullable(Of Date)
    Private m_lblCustomDate19 As System.Nullable(Of Date)
    Private m_lblCustomDate20 As System.Nullable(Of Date)
    Private m_lblCustomText21 As String
    Private m_lblCustomDate22 As System.Nullable(Of Date)
    Private m_lblCustomText23 As String
    Private m_lblCustomBool24 As String
    Private m_lblCustomBool25 As String
    Private m_lblCustomBool26 As String
    Private m_lblCustomDropdown27 As String
    Private m_lblCustomDropdown28 As String
    ''' <summary>
    ''' Address and phone values are plain strings, and this class applies no format check to them.
    ''' Address_ID is the only numeric member of this group.
    ''' </summary>
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Ref_Address_CD As String
    Private m_Address_ID As System.Nullable(Of Decimal)
    Private m_Home_Phone As String
    Private m_Home_Extension_TX As String
    Private m_Cell_Phone As String
    Private m_Cell_Extension_TX As String
    Private m_Fax_Phone As String
    Private m_Fax_Extension_TX As String

    ' ****** Values saved at BeginEdit, restored by CancelEdit ******
    Private m_OldContact_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' BeginEdit fills this block only when no edit is open, so it holds the values from before the
    ''' first BeginEdit of the current edit. Outside an edit these fields can hold an old snapshot.
    ''' CancelEdit does not read it then, because it checks m_Editing before restoring.
    ''' </summary>
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldCust_ID As System.Nullable(Of Decimal)
    Private m_OldUser_ID As System.Nullable(Of Decimal)
    Private m_OldContact_Name_TX As String
    Private m_OldNotes_TX As String
    Private m_OldEmail_TX As String
    Private m_OldWeb_TX As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldlblCustomDropdown13 As String
    Private m_OldlblCustomDropdown14 As String
    Private m_OldlblCustomDate15 As System.Nullable(Of Date)
    Private m_OldlblCustomDate16 As System.Nullable(Of Date)
    Private m_OldlblCustomDropdown17 As String
    Private m_OldlblCustomDate18 As System.Nullable(Of Date)
    Private m_OldlblCustomDate19 As System.Nullable(Of Date)
    Private m_OldlblCustomDate20 As System.Nullable(Of Date)
    Private m_OldlblCustomText21 As String
    Private m_OldlblCustomDate22 As System.Nullable(Of Date)
    Private m_OldlblCustomText23 As String
    Private m_OldlblCustomBool24 As String
    Private m_OldlblCustomBool25 As String
    Private m_OldlblCustomBool26 As String
    Private m_OldlblCustomDropdown27 As String
    Private m_OldlblCustomDropdown28 As String
    Private m_OldAddress_TX As String
    Private m_OldCity_TX As String
    Private m_OldState_TX As String
    Private m_OldZip_TX As String
    Private m_OldCountry_TX As String
    Private m_OldRef_Address_CD As String
    Private m_OldAddress_ID As System.Nullable(Of Decimal)
    Private m_OldHome_Phone As String
    Private m_OldHome_Extension_TX As String
    Private m_OldCell_Phone As String
    Private m_OldCell_Extension_TX As String
    Private m_OldFax_Phone As String
    Private m_OldFax_Extension_TX As String

    ' ****** Saved original values. Updated only at AcceptChanges ******
    Private m_OrgContact_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Within this class only AcceptChanges writes this block. Values set through the long
    ''' constructor or the setters therefore show up in the Original properties only after
    ''' AcceptChanges runs.
    ''' </summary>
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Private m_OrgCust_ID As System.Nullable(Of Decimal)
    Private m_OrgUser_ID As System.Nullable(Of Decimal)
    Private m_OrgContact_Name_TX As String
    Private m_OrgNotes_TX As String
    Private m_OrgEmail_TX As String
    Private m_OrgWeb_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrglblCustomDropdown13 As String
    Private m_OrglblCustomDropdown14 As String
    Private m_OrglblCustomDate15 As System.Nullable(Of Date)
    Private m_OrglblCustomDate16 As System.Nullable(Of Date)
    Private m_OrglblCustomDropdown17 As String
    Private m_OrglblCustomDate18 As System.Nullable(Of Date)
    Private m_OrglblCustomDate19 As System.Nullable(Of Date)
    Private m_OrglblCustomDate20 As System.Nullable(Of Date)
    Private m_OrglblCustomText21 As String
    Private m_OrglblCustomDate22 As System.Nullable(Of Date)
    Private m_OrglblCustomText23 As String
    Private m_OrglblCustomBool24 As String
    Private m_OrglblCustomBool25 As String
    Private m_OrglblCustomBool26 As String
    Private m_OrglblCustomDropdown27 As String
    Private m_OrglblCustomDropdown28 As String
    Private m_OrgAddress_TX As String
    Private m_OrgCity_TX As String
    Private m_OrgState_TX As String
    Private m_OrgZip_TX As String
    Private m_OrgCountry_TX As String
    Private m_OrgRef_Address_CD As String
    Private m_OrgAddress_ID As System.Nullable(Of Decimal)
    Private m_OrgHome_Phone As String
    Private m_OrgHome_Extension_TX As String
    Private m_OrgCell_Phone As String
    Private m_OrgCell_Extension_TX As String
    Private m_OrgFax_Phone As String
    Private m_OrgFax_Extension_TX As String


    ''' <summary>
    ''' Runs the base defaults first, then sets Activ_YN through its property. The change is
    ''' announced through NotifyPropertyChanged when the field was null or empty. If the field
    ''' already holds a different non-empty value, the setter's third branch replaces it too. Only
    ''' this one column gets a default here; every other column keeps whatever it held.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        MyBase.LoadDefaults()
        ' ****** Initialize default values ******

        Activ_YN = "Y"
    End Sub
    ''' <summary>
    ''' Only this constructor calls LoadNew; the full-argument constructor below does not.
    ''' </summary>
    Public Sub New()
        ' ****** Initialize to Null default values and set to LoadNew ******
        ' ****** When object is created, all properties must be Null except defaults, ******
        ' ****** which are set in LoadDefaults method ******
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes every current field directly instead of through the properties. No
    ''' NotifyPropertyChanged is raised, and the string setters' null-versus-empty rule does not
    ''' apply: passing "" stores "", where the setter would keep an existing Nothing. It calls
    ''' neither LoadNew nor LoadDefaults, so Activ_YN is exactly nActiv_YN. It sets neither DtoGUID
    ''' nor the Old or Org fields, so the Original properties stay unset until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nContact_ID As System.Nullable(Of Decimal), ByVal nVendor_ID As System.Nullable(Of Decimal), ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nUser_ID As System.Nullable(Of Decimal), ByVal nContact_Name_TX As String, ByVal nNotes_TX As String, ByVal nEmail_TX As String, ByVal nWeb_TX As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nlblCustomDropdown13 As String, ByVal nlblCustomDropdown14 As String, ByVal nlblCustomDate15 As System.Nullable(Of Date), ByVal nlblCustomDate16 As System.Nullable(Of Date), ByVal nlblCustomDropdown17 As String, ByVal nlblCustomDate18 As System.Nullable(Of Date), ByVal nlblCustomDate19 As System.Nullable(Of Date), ByVal nlblCustomDate20 As System.Nullable(Of Date), ByVal nlblCustomText21 As String, ByVal nlblCustomDate22 As System.Nullable(Of Date), ByVal nlblCustomText23 As String, ByVal nlblCustomBool24 As String, ByVal nlblCustomBool25 As String, ByVal nlblCustomBool26 As String, ByVal nlblCustomDropdown27 As String, ByVal nlblCustomDropdown28 As String, ByVal nAddress_TX As String, ByVal nCity_TX As String, ByVal nState_TX As String, ByVal nZip_TX As String, ByVal nCountry_TX As String, ByVal nRef_Address_CD As String, ByVal nAddress_ID As System.Nullable(Of Decimal), ByVal nHome_Phone As String, ByVal nHome_Extension_TX As String, ByVal nCell_Phone As String, ByVal nCell_Extension_TX As String, ByVal nFax_Phone As String, ByVal nFax_Extension_TX As String)
        m_Contact_ID = nContact_ID
        m_Vendor_ID = nVendor_ID
        m_Cust_ID = nCust_ID
        m_User_ID = nUser_ID
        m_Contact_Name_TX = nContact_Name_TX
        m_Notes_TX = nNotes_TX
        m_Email_TX = nEmail_TX
        m_Web_TX = nWeb_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_lblCustomDropdown13 = nlblCustomDropdown13
        m_lblCustomDropdown14 = nlblCustomDropdown14
        m_lblCustomDate15 = nlblCustomDate15
        m_lblCustomDate16 = nlblCustomDate16
        m_lblCustomDropdown17 = nlblCustomDropdown17
        m_lblCustomDate18 = nlblCustomDate18
        m_lblCustomDate19 = nlblCustomDate19
        m_lblCustomDate20 = nlblCustomDate20
        m_lblCustomText21 = nlblCustomText21
        m_lblCustomDate22 = nlblCustomDate22
        m_lblCustomText23 = nlblCustomText23
        m_lblCustomBool24 = nlblCustomBool24
        m_lblCustomBool25 = nlblCustomBool25
        m_lblCustomBool26 = nlblCustomBool26
        m_lblCustomDropdown27 = nlblCustomDropdown27
        m_lblCustomDropdown28 = nlblCustomDropdown28
        m_Address_TX = nAddress_TX
        m_City_TX = nCity_TX
        m_State_TX = nState_TX
        m_Zip_TX = nZip_TX
        m_Country_TX = nCountry_TX
        m_Ref_Address_CD = nRef_Address_CD
        m_Address_ID = nAddress_ID
        m_Home_Phone = nHome_Phone
        m_Home_Extension_TX = nHome_Extension_TX
        m_Cell_Phone = nCell_Phone
        m_Cell_Extension_TX = nCell_Extension_TX
        m_Fax_Phone = nFax_Phone
        m_Fax_Extension_TX = nFax_Extension_TX
    End Sub

    ''' <summary>
    ''' Because it is Friend, any code in this assembly can write it directly as well as through
    ''' ParentList. CancelEdit reads it to drop a new object from its list.
    ''' </summary>
    Friend m_ParentList As V_Vendor_ContactCollection
    ''' <summary>
    ''' A plain get and set with no notification. Assigning a list here does not add this object to
    ''' that list or remove it from a previous one.
    ''' </summary>
    Public Property ParentList() As V_Vendor_ContactCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_Vendor_ContactCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org block before calling the base, so from then on each
    ''' Original property equals its column until the next change. This method does not touch the
    ''' Old block or m_Editing itself. An edit that is still open therefore keeps its BeginEdit
    ''' snapshot for a later CancelEdit.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'Save original values
        m_OrgContact_ID = m_Contact_ID
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgCust_ID = m_Cust_ID
        m_OrgUser_ID = m_User_ID
        m_OrgContact_Name_TX = m_Contact_Name_TX
        m_OrgNotes_TX = m_Notes_TX
        m_OrgEmail_TX = m_Email_TX
        m_OrgWeb_TX = m_Web_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrglblCustomDropdown13 = m_lblCustomDropdown13
        m_OrglblCustomDropdown14 = m_lblCustomDropdown14
        m_OrglblCustomDate15 = m_lblCustomDate15
        m_OrglblCustomDate16 = m_lblCustomDate16
        m_OrglblCustomDropdown17 = m_lblCustomDropdown17
        m_OrglblCustomDate18 = m_lblCustomDate18
        m_OrglblCustomDate19 = m_lblCustomDate19
        m_OrglblCustomDate20 = m_lblCustomDate20
        m_OrglblCustomText21 = m_lblCustomText21
        m_OrglblCustomDate22 = m_lblCustomDate22
        m_OrglblCustomText23 = m_lblCustomText23
        m_OrglblCustomBool24 = m_lblCustomBool24
        m_OrglblCustomBool25 = m_lblCustomBool25
        m_OrglblCustomBool26 = m_lblCustomBool26
        m_OrglblCustomDropdown27 = m_lblCustomDropdown27
        m_OrglblCustomDropdown28 = m_lblCustomDropdown28
        m_OrgAddress_TX = m_Address_TX
        m_OrgCity_TX = m_City_TX
        m_OrgState_TX = m_State_TX
        m_OrgZip_TX = m_Zip_TX
        m_OrgCountry_TX = m_Country_TX
        m_OrgRef_Address_CD = m_Ref_Address_CD
        m_OrgAddress_ID = m_Address_ID
        m_OrgHome_Phone = m_Home_Phone
        m_OrgHome_Extension_TX = m_Home_Extension_TX
        m_OrgCell_Phone = m_Cell_Phone
        m_OrgCell_Extension_TX = m_Cell_Extension_TX
        m_OrgFax_Phone = m_Fax_Phone
        m_OrgFax_Extension_TX = m_Fax_Extension_TX

        'Forces child collection to accept changes 
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot only on the first call of an edit; a second BeginEdit while m_Editing is
    ''' True skips the copy. Example: Email_TX is "a", BeginEdit, set it to "b", BeginEdit again,
    ''' then CancelEdit restores "a", not "b". The copies are plain field assignments, so no change
    ''' notifications fire here.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' ****** Save current values in case a cancel is issued later ******
            m_OldContact_ID = m_Contact_ID
            m_OldVendor_ID = m_Vendor_ID
            m_OldCust_ID = m_Cust_ID
            m_OldUser_ID = m_User_ID
            m_OldContact_Name_TX = m_Contact_Name_TX
            m_OldNotes_TX = m_Notes_TX
            m_OldEmail_TX = m_Email_TX
            m_OldWeb_TX = m_Web_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldlblCustomDropdown13 = m_lblCustomDropdown13
            m_OldlblCustomDropdown14 = m_lblCustomDropdown14
            m_OldlblCustomDate15 = m_lblCustomDate15
            m_OldlblCustomDate16 = m_lblCustomDate16
            m_OldlblCustomDropdown17 = m_lblCustomDropdown17
            m_OldlblCustomDate18 = m_lblCustomDate18
            m_OldlblCustomDate19 = m_lblCustomDate19
            m_OldlblCustomDate20 = m_lblCustomDate20
            m_OldlblCustomText21 = m_lblCustomText21
            m_OldlblCustomDate22 = m_lblCustomDate22
            m_OldlblCustomText23 = m_lblCustomText23
            m_OldlblCustomBool24 = m_lblCustomBool24
            m_OldlblCustomBool25 = m_lblCustomBool25
            m_OldlblCustomBool26 = m_lblCustomBool26
            m_OldlblCustomDropdown27 = m_lblCustomDropdown27
            m_OldlblCustomDropdown28 = m_lblCustomDropdown28
            m_OldAddress_TX = m_Address_TX
            m_OldCity_TX = m_City_TX
            m_OldState_TX = m_State_TX
            m_OldZip_TX = m_Zip_TX
            m_OldCountry_TX = m_Country_TX
            m_OldRef_Address_CD = m_Ref_Address_CD
            m_OldAddress_ID = m_Address_ID
            m_OldHome_Phone = m_Home_Phone
            m_OldHome_Extension_TX = m_Home_Extension_TX
            m_OldCell_Phone = m_Cell_Phone
            m_OldCell_Extension_TX = m_Cell_Extension_TX
            m_OldFax_Phone = m_Fax_Phone
            m_OldFax_Extension_TX = m_Fax_Extension_TX
        End If
        ' Set after the copy and on every call, so the flag is True whether or not this call took
        ' the snapshot.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Writes the BeginEdit snapshot straight into the fields. Unlike the setters, it raises no
    ''' NotifyPropertyChanged for the restored values. When no edit is open, the current values are
    ''' left as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' ****** Restore original values in case EndEdit was called earlier ******
            m_Contact_ID = m_OldContact_ID
            m_Vendor_ID = m_OldVendor_ID
            m_Cust_ID = m_OldCust_ID
            m_User_ID = m_OldUser_ID
            m_Contact_Name_TX = m_OldContact_Name_TX
            m_Notes_TX = m_OldNotes_TX
            m_Email_TX = m_OldEmail_TX
            m_Web_TX = m_OldWeb_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_lblCustomDropdown13 = m_OldlblCustomDropdown13
            m_lblCustomDropdown14 = m_OldlblCustomDropdown14
            m_lblCustomDate15 = m_OldlblCustomDate15
            m_lblCustomDate16 = m_OldlblCustomDate16
            m_lblCustomDropdown17 = m_OldlblCustomDropdown17
            m_lblCustomDate18 = m_OldlblCustomDate18
            m_lblCustomDate19 = m_OldlblCustomDate19
            m_lblCustomDate20 = m_OldlblCustomDate20
            m_lblCustomText21 = m_OldlblCustomText21
            m_lblCustomDate22 = m_OldlblCustomDate22
            m_lblCustomText23 = m_OldlblCustomText23
            m_lblCustomBool24 = m_OldlblCustomBool24
            m_lblCustomBool25 = m_OldlblCustomBool25
            m_lblCustomBool26 = m_OldlblCustomBool26
            m_lblCustomDropdown27 = m_OldlblCustomDropdown27
            m_lblCustomDropdown28 = m_OldlblCustomDropdown28
            m_Address_TX = m_OldAddress_TX
            m_City_TX = m_OldCity_TX
            m_State_TX = m_OldState_TX
            m_Zip_TX = m_OldZip_TX
            m_Country_TX = m_OldCountry_TX
            m_Ref_Address_CD = m_OldRef_Address_CD
            m_Address_ID = m_OldAddress_ID
            m_Home_Phone = m_OldHome_Phone
            m_Home_Extension_TX = m_OldHome_Extension_TX
            m_Cell_Phone = m_OldCell_Phone
            m_Cell_Extension_TX = m_OldCell_Extension_TX
            m_Fax_Phone = m_OldFax_Phone
            m_Fax_Extension_TX = m_OldFax_Extension_TX
        End If
        ' Runs whether or not an edit was open, so any CancelEdit takes a new object with a parent
        ' list out of that list. VB's And does not short-circuit here, but neither operand
        ' dereferences m_ParentList, so a Nothing list is handled. m_ParentList itself is not
        ' cleared afterwards, so a second CancelEdit calls Remove again on the same list.
        If m_NewObject And Not (m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, after the restore and the removal. A CancelEdit that follows finds no open
        ' edit and leaves the values alone.
        m_Editing = False
    End Sub
#End Region

    ''' <summary>
    ''' A plain get and set. It has no change notification and no equality check, unlike the column
    ''' properties.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ' ****** Properties definitions ******
    Public Property Contact_ID() As System.Nullable(Of Decimal)
        Get
            ' Both branches give the same result as returning m_Contact_ID: Nothing converted to
            ' Nullable(Of Decimal) has no value, and .Value is wrapped back into a Nullable. The
            ' same holds for every Nullable getter in this class.
            If Not m_Contact_ID.HasValue Then
                Return Nothing
            Else
                Return m_Contact_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Four cases by HasValue. Null to value and value to null store and notify. Value to
            ' value stores and notifies only when Equals reports a difference. Null to null does
            ' nothing. Equals compares decimals by numeric value, so assigning 5.00 over a stored
            ' 5.0 counts as no change and the stored 5.0 keeps its scale. This column is the one
            ' PkId returns.
            If Value.HasValue = True And m_Contact_ID.HasValue = False Then
                m_Contact_ID = Value
                NotifyPropertyChanged("Contact_ID")
            ElseIf m_Contact_ID.HasValue = True And Value.HasValue = False Then
                m_Contact_ID = Value
                NotifyPropertyChanged("Contact_ID")
            ElseIf Value.HasValue = True And m_Contact_ID.HasValue = True Then
                If Value.Equals(m_Contact_ID) = False Then
                    m_Contact_ID = Value
                    NotifyPropertyChanged("Contact_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same four-case rule as Contact_ID. LoadDataFromDto and GetClone assign it
    ''' through this setter, so those calls announce Vendor_ID only when the incoming value differs
    ''' from the stored one.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Vendor_ID.HasValue = False Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue = True And Value.HasValue = False Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue = True And m_Vendor_ID.HasValue = True Then
                If Value.Equals(m_Vendor_ID) = False Then
                    m_Vendor_ID = Value
                    NotifyPropertyChanged("Vendor_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Vendor_ID. No rule in this class ties the two together, so both can
    ''' be set at once or both can be null.
    ''' </summary>
    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Cust_ID.HasValue Then
                Return Nothing
            Else
                Return m_Cust_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Cust_ID.HasValue = False Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue = True And Value.HasValue = False Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value.HasValue = True And m_Cust_ID.HasValue = True Then
                If Value.Equals(m_Cust_ID) = False Then
                    m_Cust_ID = Value
                    NotifyPropertyChanged("Cust_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Worked case: with 7 stored, assigning Nothing takes the second branch, stores Nothing and
    ''' notifies. Assigning Nothing again fails all three conditions, so nothing is stored or
    ''' raised.
    ''' </summary>
    Public Property User_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_User_ID.HasValue Then
                Return Nothing
            Else
                Return m_User_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_User_ID.HasValue = False Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf m_User_ID.HasValue = True And Value.HasValue = False Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf Value.HasValue = True And m_User_ID.HasValue = True Then
                If Value.Equals(m_User_ID) = False Then
                    m_User_ID = Value
                    NotifyPropertyChanged("User_ID")
                End If
            End If
        End Set
    End Property

    Public Property Contact_Name_TX() As String
        Get
            Return m_Contact_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty value. Empty to non-empty and non-empty to
            ' empty store and notify. Non-empty to a different non-empty also stores and notifies.
            ' Empty to empty does nothing, so "" over Nothing keeps Nothing and Nothing over ""
            ' keeps "". Going from non-empty to empty stores exactly what was passed, "" or
            ' Nothing. Every String property in this class follows this rule.
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Contact_Name_TX) = True Then
                m_Contact_Name_TX = Value
                NotifyPropertyChanged("Contact_Name_TX")
            ElseIf String.IsNullOrEmpty(m_Contact_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Contact_Name_TX = Value
                NotifyPropertyChanged("Contact_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Contact_Name_TX) = True Then
                ' String.Equals here is ordinal and case-sensitive. Changing "Smith" to "SMITH"
                ' counts as a change and is stored and announced, and a trailing space counts as
                ' well.
                If Value.Equals(m_Contact_Name_TX) = False Then
                    m_Contact_Name_TX = Value
                    NotifyPropertyChanged("Contact_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' No length or content limit is applied; whatever the caller or the dto passes is stored as it
    ''' is.
    ''' </summary>
    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Notes_TX) = True Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            ElseIf String.IsNullOrEmpty(m_Notes_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Notes_TX) = True Then
                If Value.Equals(m_Notes_TX) = False Then
                    m_Notes_TX = Value
                    NotifyPropertyChanged("Notes_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This class applies no format check, so any non-empty text is accepted. Changing only the
    ''' letter case of an address still counts as a change.
    ''' </summary>
    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Email_TX) = True Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")
            ElseIf String.IsNullOrEmpty(m_Email_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Email_TX) = True Then
                If Value.Equals(m_Email_TX) = False Then
                    m_Email_TX = Value
                    NotifyPropertyChanged("Email_TX")
                End If
            End If
        End Set
    End Property

    Public Property Web_TX() As String
        Get
            Return m_Web_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Web_TX) = True Then
                m_Web_TX = Value
                NotifyPropertyChanged("Web_TX")
            ElseIf String.IsNullOrEmpty(m_Web_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Web_TX = Value
                NotifyPropertyChanged("Web_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Web_TX) = True Then
                If Value.Equals(m_Web_TX) = False Then
                    m_Web_TX = Value
                    NotifyPropertyChanged("Web_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dates compare through DateTime equality, which looks only at ticks and ignores Kind. A UTC
    ''' value with the same ticks as a stored local value is treated as unchanged, and the stored
    ''' Kind is kept.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And Value.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue = True And m_Creat_DT.HasValue = True Then
                If Value.Equals(m_Creat_DT) = False Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(Value) = True Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Creat_BY) = True Then
                If Value.Equals(m_Creat_BY) = False Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class fills Creat_DT, Creat_BY, Mod_DT or Mod_BY automatically. They only
    ''' change when a caller, the dto load or a clone assigns them.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And Value.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue = True And m_Mod_DT.HasValue = True Then
                If Value.Equals(m_Mod_DT) = False Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(Value) = True Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Mod_BY) = True Then
                If Value.Equals(m_Mod_BY) = False Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this to "Y", but the setter accepts any string, so values other than "Y"
    ''' and "N" are stored unchanged. Loading a dto whose Activ_YN is Nothing or "" over a current
    ''' "Y" stores that empty value through the second branch.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Activ_YN) = True Then
                If Value.Equals(m_Activ_YN) = False Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomDropdown13() As String
        Get
            Return m_lblCustomDropdown13
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_lblCustomDropdown13) = True Then
                m_lblCustomDropdown13 = Value
                ' The literal passed to NotifyPropertyChanged is the property name. Renaming a
                ' property means changing this string too, or listeners keep hearing the old name.
                NotifyPropertyChanged("lblCustomDropdown13")
            ElseIf String.IsNullOrEmpty(m_lblCustomDropdown13) = False And String.IsNullOrEmpty(Value) = True Then
                m_lblCustomDropdown13 = Value
                NotifyPropertyChanged("lblCustomDropdown13")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_lblCustomDropdown13) = True Then
                If Value.Equals(m_lblCustomDropdown13) = False Then
                    m_lblCustomDropdown13 = Value
                    NotifyPropertyChanged("lblCustomDropdown13")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomDropdown14() As String
        Get
            Return m_lblCustomDropdown14
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_lblCustomDropdown14) = True Then
                m_lblCustomDropdown14 = Value
                NotifyPropertyChanged("lblCustomDropdown14")
            ElseIf String.IsNullOrEmpty(m_lblCustomDropdown14) = False And String.IsNullOrEmpty(Value) = True Then
                m_lblCustomDropdown14 = Value
                NotifyPropertyChanged("lblCustomDropdown14")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_lblCustomDropdown14) = True Then
                If Value.Equals(m_lblCustomDropdown14) = False Then
                    m_lblCustomDropdown14 = Value
                    NotifyPropertyChanged("lblCustomDropdown14")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same four-case rule as Creat_DT. A value with a time part differs from the same
    ''' calendar day at midnight, because equality goes down to ticks.
    ''' </summary>
    Public Property lblCustomDate15() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate15.HasValue Then
                Return Nothing
            Else
                Return m_lblCustomDate15.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_lblCustomDate15.HasValue = False Then
                m_lblCustomDate15 = Value
                NotifyPropertyChanged("lblCustomDate15")
            ElseIf m_lblCustomDate15.HasValue = True And Value.HasValue = False Then
                m_lblCustomDate15 = Value
                NotifyPropertyChanged("lblCustomDate15")
            ElseIf Value.HasValue = True And m_lblCustomDate15.HasValue = True Then
                If Value.Equals(m_lblCustomDate15) = False Then
                    m_lblCustomDate15 = Value
                    NotifyPropertyChanged("lblCustomDate15")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomDate16() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate16.HasValue Then
                Return Nothing
            Else
                Return m_lblCustomDate16.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_lblCustomDate16.HasValue = False Then
                m_lblCustomDate16 = Value
                NotifyPropertyChanged("lblCustomDate16")
            ElseIf m_lblCustomDate16.HasValue = True And Value.HasValue = False Then
                m_lblCustomDate16 = Value
                NotifyPropertyChanged("lblCustomDate16")
            ElseIf Value.HasValue = True And m_lblCustomDate16.HasValue = True Then
                If Value.Equals(m_lblCustomDate16) = False Then
                    m_lblCustomDate16 = Value
                    NotifyPropertyChanged("lblCustomDate16")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomDropdown17() As String
        Get
            Return m_lblCustomDropdown17
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_lblCustomDropdown17) = True Then
                m_lblCustomDropdown17 = Value
                NotifyPropertyChanged("lblCustomDropdown17")
            ElseIf String.IsNullOrEmpty(m_lblCustomDropdown17) = False And String.IsNullOrEmpty(Value) = True Then
                m_lblCustomDropdown17 = Value
                NotifyPropertyChanged("lblCustomDropdown17")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_lblCustomDropdown17) = True Then
                If Value.Equals(m_lblCustomDropdown17) = False Then
                    m_lblCustomDropdown17 = Value
                    NotifyPropertyChanged("lblCustomDropdown17")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomDate18() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate18.HasValue Then
                Return Nothing
            Else
                Return m_lblCustomDate18.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_lblCustomDate18.HasValue = False Then
                m_lblCustomDate18 = Value
                NotifyPropertyChanged("lblCustomDate18")
            ElseIf m_lblCustomDate18.HasValue = True And Value.HasValue = False Then
                m_lblCustomDate18 = Value
                NotifyPropertyChanged("lblCustomDate18")
            ElseIf Value.HasValue = True And m_lblCustomDate18.HasValue = True Then
                If Value.Equals(m_lblCustomDate18) = False Then
                    m_lblCustomDate18 = Value
                    NotifyPropertyChanged("lblCustomDate18")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomDate19() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate19.HasValue Then
                Return Nothing
            Else
                Return m_lblCustomDate19.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_lblCustomDate19.HasValue = False Then
                m_lblCustomDate19 = Value
                NotifyPropertyChanged("lblCustomDate19")
            ElseIf m_lblCustomDate19.HasValue = True And Value.HasValue = False Then
                m_lblCustomDate19 = Value
                NotifyPropertyChanged("lblCustomDate19")
            ElseIf Value.HasValue = True And m_lblCustomDate19.HasValue = True Then
                If Value.Equals(m_lblCustomDate19) = False Then
                    m_lblCustomDate19 = Value
                    NotifyPropertyChanged("lblCustomDate19")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomDate20() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate20.HasValue Then
                Return Nothing
            Else
                Return m_lblCustomDate20.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_lblCustomDate20.HasValue = False Then
                m_lblCustomDate20 = Value
                NotifyPropertyChanged("lblCustomDate20")
            ElseIf m_lblCustomDate20.HasValue = True And Value.HasValue = False Then
                m_lblCustomDate20 = Value
                NotifyPropertyChanged("lblCustomDate20")
            ElseIf Value.HasValue = True And m_lblCustomDate20.HasValue = True Then
                If Value.Equals(m_lblCustomDate20) = False Then
                    m_lblCustomDate20 = Value
                    NotifyPropertyChanged("lblCustomDate20")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomText21() As String
        Get
            Return m_lblCustomText21
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_lblCustomText21) = True Then
                m_lblCustomText21 = Value
                NotifyPropertyChanged("lblCustomText21")
            ElseIf String.IsNullOrEmpty(m_lblCustomText21) = False And String.IsNullOrEmpty(Value) = True Then
                m_lblCustomText21 = Value
                NotifyPropertyChanged("lblCustomText21")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_lblCustomText21) = True Then
                If Value.Equals(m_lblCustomText21) = False Then
                    m_lblCustomText21 = Value
                    NotifyPropertyChanged("lblCustomText21")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomDate22() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate22.HasValue Then
                Return Nothing
            Else
                Return m_lblCustomDate22.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_lblCustomDate22.HasValue = False Then
                m_lblCustomDate22 = Value
                NotifyPropertyChanged("lblCustomDate22")
            ElseIf m_lblCustomDate22.HasValue = True And Value.HasValue = False Then
                m_lblCustomDate22 = Value
                NotifyPropertyChanged("lblCustomDate22")
            ElseIf Value.HasValue = True And m_lblCustomDate22.HasValue = True Then
                If Value.Equals(m_lblCustomDate22) = False Then
                    m_lblCustomDate22 = Value
                    NotifyPropertyChanged("lblCustomDate22")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomText23() As String
        Get
            Return m_lblCustomText23
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_lblCustomText23) = True Then
                m_lblCustomText23 = Value
                NotifyPropertyChanged("lblCustomText23")
            ElseIf String.IsNullOrEmpty(m_lblCustomText23) = False And String.IsNullOrEmpty(Value) = True Then
                m_lblCustomText23 = Value
                NotifyPropertyChanged("lblCustomText23")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_lblCustomText23) = True Then
                If Value.Equals(m_lblCustomText23) = False Then
                    m_lblCustomText23 = Value
                    NotifyPropertyChanged("lblCustomText23")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Typed String, so "True", "true" and "1" are three different stored values. Moving between
    ''' them raises a change, since the comparison is ordinal.
    ''' </summary>
    Public Property lblCustomBool24() As String
        Get
            Return m_lblCustomBool24
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_lblCustomBool24) = True Then
                m_lblCustomBool24 = Value
                NotifyPropertyChanged("lblCustomBool24")
            ElseIf String.IsNullOrEmpty(m_lblCustomBool24) = False And String.IsNullOrEmpty(Value) = True Then
                m_lblCustomBool24 = Value
                NotifyPropertyChanged("lblCustomBool24")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_lblCustomBool24) = True Then
                If Value.Equals(m_lblCustomBool24) = False Then
                    m_lblCustomBool24 = Value
                    NotifyPropertyChanged("lblCustomBool24")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomBool25() As String
        Get
            Return m_lblCustomBool25
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_lblCustomBool25) = True Then
                m_lblCustomBool25 = Value
                NotifyPropertyChanged("lblCustomBool25")
            ElseIf String.IsNullOrEmpty(m_lblCustomBool25) = False And String.IsNullOrEmpty(Value) = True Then
                m_lblCustomBool25 = Value
                NotifyPropertyChanged("lblCustomBool25")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_lblCustomBool25) = True Then
                If Value.Equals(m_lblCustomBool25) = False Then
                    m_lblCustomBool25 = Value
                    NotifyPropertyChanged("lblCustomBool25")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomBool26() As String
        Get
            Return m_lblCustomBool26
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_lblCustomBool26) = True Then
                m_lblCustomBool26 = Value
                NotifyPropertyChanged("lblCustomBool26")
            ElseIf String.IsNullOrEmpty(m_lblCustomBool26) = False And String.IsNullOrEmpty(Value) = True Then
                m_lblCustomBool26 = Value
                NotifyPropertyChanged("lblCustomBool26")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_lblCustomBool26) = True Then
                If Value.Equals(m_lblCustomBool26) = False Then
                    m_lblCustomBool26 = Value
                    NotifyPropertyChanged("lblCustomBool26")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomDropdown27() As String
        Get
            Return m_lblCustomDropdown27
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_lblCustomDropdown27) = True Then
                m_lblCustomDropdown27 = Value
                NotifyPropertyChanged("lblCustomDropdown27")
            ElseIf String.IsNullOrEmpty(m_lblCustomDropdown27) = False And String.IsNullOrEmpty(Value) = True Then
                m_lblCustomDropdown27 = Value
                NotifyPropertyChanged("lblCustomDropdown27")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_lblCustomDropdown27) = True Then
                If Value.Equals(m_lblCustomDropdown27) = False Then
                    m_lblCustomDropdown27 = Value
                    NotifyPropertyChanged("lblCustomDropdown27")
                End If
            End If
        End Set
    End Property

    Public Property lblCustomDropdown28() As String
        Get
            Return m_lblCustomDropdown28
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_lblCustomDropdown28) = True Then
                m_lblCustomDropdown28 = Value
                NotifyPropertyChanged("lblCustomDropdown28")
            ElseIf String.IsNullOrEmpty(m_lblCustomDropdown28) = False And String.IsNullOrEmpty(Value) = True Then
                m_lblCustomDropdown28 = Value
                NotifyPropertyChanged("lblCustomDropdown28")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_lblCustomDropdown28) = True Then
                If Value.Equals(m_lblCustomDropdown28) = False Then
                    m_lblCustomDropdown28 = Value
                    NotifyPropertyChanged("lblCustomDropdown28")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept as free text next to Address_ID and Ref_Address_CD. This class does not keep them
    ''' consistent, so changing Address_ID leaves Address_TX, City_TX and the rest as they were.
    ''' </summary>
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Address_TX) = True Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            ElseIf String.IsNullOrEmpty(m_Address_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Address_TX) = True Then
                If Value.Equals(m_Address_TX) = False Then
                    m_Address_TX = Value
                    NotifyPropertyChanged("Address_TX")
                End If
            End If
        End Set
    End Property

    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_City_TX) = True Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            ElseIf String.IsNullOrEmpty(m_City_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_City_TX) = True Then
                If Value.Equals(m_City_TX) = False Then
                    m_City_TX = Value
                    NotifyPropertyChanged("City_TX")
                End If
            End If
        End Set
    End Property

    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_State_TX) = True Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")
            ElseIf String.IsNullOrEmpty(m_State_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_State_TX) = True Then
                If Value.Equals(m_State_TX) = False Then
                    m_State_TX = Value
                    NotifyPropertyChanged("State_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as a String, so leading zeros as in "01234" are kept. Under the shared string rule,
    ''' "" assigned over Nothing still leaves Nothing.
    ''' </summary>
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Zip_TX) = True Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            ElseIf String.IsNullOrEmpty(m_Zip_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Zip_TX) = True Then
                If Value.Equals(m_Zip_TX) = False Then
                    m_Zip_TX = Value
                    NotifyPropertyChanged("Zip_TX")
                End If
            End If
        End Set
    End Property

    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Country_TX) = True Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")
            ElseIf String.IsNullOrEmpty(m_Country_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Country_TX) = True Then
                If Value.Equals(m_Country_TX) = False Then
                    m_Country_TX = Value
                    NotifyPropertyChanged("Country_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A text code with no list of allowed values checked in this class. Case differences count as
    ''' changes, as with every string column.
    ''' </summary>
    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Ref_Address_CD) = True Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")
            ElseIf String.IsNullOrEmpty(m_Ref_Address_CD) = False And String.IsNullOrEmpty(Value) = True Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Ref_Address_CD) = True Then
                If Value.Equals(m_Ref_Address_CD) = False Then
                    m_Ref_Address_CD = Value
                    NotifyPropertyChanged("Ref_Address_CD")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same four-case Nullable rule as Contact_ID. PkId does not return it.
    ''' </summary>
    Public Property Address_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Address_ID.HasValue Then
                Return Nothing
            Else
                Return m_Address_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Address_ID.HasValue = False Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            ElseIf m_Address_ID.HasValue = True And Value.HasValue = False Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            ElseIf Value.HasValue = True And m_Address_ID.HasValue = True Then
                If Value.Equals(m_Address_ID) = False Then
                    m_Address_ID = Value
                    NotifyPropertyChanged("Address_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each phone number and its extension are separate free-text fields. Nothing here strips
    ''' formatting, so "555 0100" and "5550100" compare as different values.
    ''' </summary>
    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Home_Phone) = True Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")
            ElseIf String.IsNullOrEmpty(m_Home_Phone) = False And String.IsNullOrEmpty(Value) = True Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Home_Phone) = True Then
                If Value.Equals(m_Home_Phone) = False Then
                    m_Home_Phone = Value
                    NotifyPropertyChanged("Home_Phone")
                End If
            End If
        End Set
    End Property

    Public Property Home_Extension_TX() As String
        Get
            Return m_Home_Extension_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Home_Extension_TX) = True Then
                m_Home_Extension_TX = Value
                NotifyPropertyChanged("Home_Extension_TX")
            ElseIf String.IsNullOrEmpty(m_Home_Extension_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Home_Extension_TX = Value
                NotifyPropertyChanged("Home_Extension_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Home_Extension_TX) = True Then
                If Value.Equals(m_Home_Extension_TX) = False Then
                    m_Home_Extension_TX = Value
                    NotifyPropertyChanged("Home_Extension_TX")
                End If
            End If
        End Set
    End Property

    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Cell_Phone) = True Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")
            ElseIf String.IsNullOrEmpty(m_Cell_Phone) = False And String.IsNullOrEmpty(Value) = True Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Cell_Phone) = True Then
                If Value.Equals(m_Cell_Phone) = False Then
                    m_Cell_Phone = Value
                    NotifyPropertyChanged("Cell_Phone")
                End If
            End If
        End Set
    End Property

    Public Property Cell_Extension_TX() As String
        Get
            Return m_Cell_Extension_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Cell_Extension_TX) = True Then
                m_Cell_Extension_TX = Value
                NotifyPropertyChanged("Cell_Extension_TX")
            ElseIf String.IsNullOrEmpty(m_Cell_Extension_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Cell_Extension_TX = Value
                NotifyPropertyChanged("Cell_Extension_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Cell_Extension_TX) = True Then
                If Value.Equals(m_Cell_Extension_TX) = False Then
                    m_Cell_Extension_TX = Value
                    NotifyPropertyChanged("Cell_Extension_TX")
                End If
            End If
        End Set
    End Property

    Public Property Fax_Phone() As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Fax_Phone) = True Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")
            ElseIf String.IsNullOrEmpty(m_Fax_Phone) = False And String.IsNullOrEmpty(Value) = True Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Fax_Phone) = True Then
                If Value.Equals(m_Fax_Phone) = False Then
                    m_Fax_Phone = Value
                    NotifyPropertyChanged("Fax_Phone")
                End If
            End If
        End Set
    End Property

    Public Property Fax_Extension_TX() As String
        Get
            Return m_Fax_Extension_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Fax_Extension_TX) = True Then
                m_Fax_Extension_TX = Value
                NotifyPropertyChanged("Fax_Extension_TX")
            ElseIf String.IsNullOrEmpty(m_Fax_Extension_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Fax_Extension_TX = Value
                NotifyPropertyChanged("Fax_Extension_TX")
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Fax_Extension_TX) = True Then
                If Value.Equals(m_Fax_Extension_TX) = False Then
                    m_Fax_Extension_TX = Value
                    NotifyPropertyChanged("Fax_Extension_TX")
                End If
            End If
        End Set
    End Property

#Region " ****** Original value ReadOnly Properties ******"

    ' ****** Original value ReadOnly Properties ******
    Public ReadOnly Property OriginalContact_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the value as of the last AcceptChanges, not the value from before the
            ' current edit. No property exposes BeginEdit's snapshot.
            Return m_OrgContact_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalUser_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgUser_ID
        End Get
    End Property

    Public ReadOnly Property OriginalContact_Name_TX() As String
        Get
            Return m_OrgContact_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalNotes_TX() As String
        Get
            Return m_OrgNotes_TX
        End Get
    End Property

    Public ReadOnly Property OriginalEmail_TX() As String
        Get
            Return m_OrgEmail_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_TX() As String
        Get
            Return m_OrgWeb_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    ''' <summary>
    ''' LoadDefaults sets Activ_YN without touching m_OrgActiv_YN, so the two can differ until
    ''' AcceptChanges runs again.
    ''' </summary>
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDropdown13() As String
        Get
            Return m_OrglblCustomDropdown13
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDropdown14() As String
        Get
            Return m_OrglblCustomDropdown14
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDate15() As System.Nullable(Of Date)
        Get
            Return m_OrglblCustomDate15
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDate16() As System.Nullable(Of Date)
        Get
            Return m_OrglblCustomDate16
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDropdown17() As String
        Get
            Return m_OrglblCustomDropdown17
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDate18() As System.Nullable(Of Date)
        Get
            Return m_OrglblCustomDate18
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDate19() As System.Nullable(Of Date)
        Get
            Return m_OrglblCustomDate19
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDate20() As System.Nullable(Of Date)
        Get
            Return m_OrglblCustomDate20
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomText21() As String
        Get
            Return m_OrglblCustomText21
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDate22() As System.Nullable(Of Date)
        Get
            Return m_OrglblCustomDate22
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomText23() As String
        Get
            Return m_OrglblCustomText23
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomBool24() As String
        Get
            Return m_OrglblCustomBool24
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomBool25() As String
        Get
            Return m_OrglblCustomBool25
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomBool26() As String
        Get
            Return m_OrglblCustomBool26
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDropdown27() As String
        Get
            Return m_OrglblCustomDropdown27
        End Get
    End Property

    Public ReadOnly Property OriginallblCustomDropdown28() As String
        Get
            Return m_OrglblCustomDropdown28
        End Get
    End Property

    Public ReadOnly Property OriginalAddress_TX() As String
        Get
            Return m_OrgAddress_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCity_TX() As String
        Get
            Return m_OrgCity_TX
        End Get
    End Property

    Public ReadOnly Property OriginalState_TX() As String
        Get
            Return m_OrgState_TX
        End Get
    End Property

    Public ReadOnly Property OriginalZip_TX() As String
        Get
            Return m_OrgZip_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCountry_TX() As String
        Get
            Return m_OrgCountry_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Address_CD() As String
        Get
            Return m_OrgRef_Address_CD
        End Get
    End Property

    Public ReadOnly Property OriginalAddress_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAddress_ID
        End Get
    End Property

    Public ReadOnly Property OriginalHome_Phone() As String
        Get
            Return m_OrgHome_Phone
        End Get
    End Property

    Public ReadOnly Property OriginalHome_Extension_TX() As String
        Get
            Return m_OrgHome_Extension_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCell_Phone() As String
        Get
            Return m_OrgCell_Phone
        End Get
    End Property

    Public ReadOnly Property OriginalCell_Extension_TX() As String
        Get
            Return m_OrgCell_Extension_TX
        End Get
    End Property

    Public ReadOnly Property OriginalFax_Phone() As String
        Get
            Return m_OrgFax_Phone
        End Get
    End Property

    Public ReadOnly Property OriginalFax_Extension_TX() As String
        Get
            ' These are read-only. The Org values change only inside AcceptChanges and cannot be
            ' set from outside.
            Return m_OrgFax_Extension_TX
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Boxes Contact_ID as an Object. When Contact_ID has no value, boxing gives Nothing rather
    ''' than an empty Nullable, so callers comparing keys must handle Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property [PkId]() As Object
        Get
            Return Contact_ID
            'Note: If the primary key is changed, we need to check all methods that calls this property!
        End Get
    End Property

    ''' <summary>
    ''' Delegates with Accept set to True, so after this call the Original properties match the
    ''' loaded dto.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Vendor_Contact)
        'Redirect to Load with Accept=True
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, since its members are read directly. Each column goes through its
    ''' setter, so the null-or-empty and equality rules apply: a dto holding the same values raises
    ''' no notifications, and a dto's "" over a current Nothing leaves Nothing. With Accept False
    ''' the Org block keeps its earlier contents.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Vendor_Contact, ByVal Accept As Boolean)
        'Indicate the start of load data to avoid triggering field validation
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken straight from the dto. CancelEdit does not restore it, because
        ' CancelEdit covers only the column values.
        Me.IsDeleted = dto.IsDeleted

        ' The columns are assigned between StartDataLoad and EndDataLoad. A column moved below
        ' EndDataLoad would be set outside that bracket.
        Me.Contact_ID = dto.Contact_ID
        Me.Vendor_ID = dto.Vendor_ID
        Me.Cust_ID = dto.Cust_ID
        Me.User_ID = dto.User_ID
        Me.Contact_Name_TX = dto.Contact_Name_TX
        Me.Notes_TX = dto.Notes_TX
        Me.Email_TX = dto.Email_TX
        Me.Web_TX = dto.Web_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.lblCustomDropdown13 = dto.lblCustomDropdown13
        Me.lblCustomDropdown14 = dto.lblCustomDropdown14
        Me.lblCustomDate15 = dto.lblCustomDate15
        Me.lblCustomDate16 = dto.lblCustomDate16
        Me.lblCustomDropdown17 = dto.lblCustomDropdown17
        Me.lblCustomDate18 = dto.lblCustomDate18
        Me.lblCustomDate19 = dto.lblCustomDate19
        Me.lblCustomDate20 = dto.lblCustomDate20
        Me.lblCustomText21 = dto.lblCustomText21
        Me.lblCustomDate22 = dto.lblCustomDate22
        Me.lblCustomText23 = dto.lblCustomText23
        Me.lblCustomBool24 = dto.lblCustomBool24
        Me.lblCustomBool25 = dto.lblCustomBool25
        Me.lblCustomBool26 = dto.lblCustomBool26
        Me.lblCustomDropdown27 = dto.lblCustomDropdown27
        Me.lblCustomDropdown28 = dto.lblCustomDropdown28
        Me.Address_TX = dto.Address_TX
        Me.City_TX = dto.City_TX
        Me.State_TX = dto.State_TX
        Me.Zip_TX = dto.Zip_TX
        Me.Country_TX = dto.Country_TX
        Me.Ref_Address_CD = dto.Ref_Address_CD
        Me.Address_ID = dto.Address_ID
        Me.Home_Phone = dto.Home_Phone
        Me.Home_Extension_TX = dto.Home_Extension_TX
        Me.Cell_Phone = dto.Cell_Phone
        Me.Cell_Extension_TX = dto.Cell_Extension_TX
        Me.Fax_Phone = dto.Fax_Phone
        Me.Fax_Extension_TX = dto.Fax_Extension_TX

        'Indicate the end of load data to enable field validation
        EndDataLoad()

        ' Runs after EndDataLoad and after every column copy, so the Org snapshot sees the fully
        ' loaded values. Running it earlier would leave the Original properties holding the
        ' previous contents.
        If Accept = True Then AcceptChanges()

        ' Called after the accept step, whatever Accept is.
        LoadDataInChildDtos()

    End Sub


    ''' <summary>
    ''' Builds a new dto on every call rather than updating the loaded one. The dto passed to
    ''' LoadDataFromDto is not written by this method.
    ''' </summary>
    Public Function GetDto() As dtoV_Vendor_Contact
        m_Dto = New dtoV_Vendor_Contact
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes precedence. For an inserted object with edits this method sets
        ' IsInserted only and leaves HasChanges as the new dto has it. HasChanges is set True only
        ' for an object that is not inserted and has changes.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, which return the stored fields as they are. Nothing
        ' and "" therefore pass out unchanged here, unlike a load through the setters.
        m_Dto.Contact_ID = Me.Contact_ID
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.User_ID = Me.User_ID
        m_Dto.Contact_Name_TX = Me.Contact_Name_TX
        m_Dto.Notes_TX = Me.Notes_TX
        m_Dto.Email_TX = Me.Email_TX
        m_Dto.Web_TX = Me.Web_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.lblCustomDropdown13 = Me.lblCustomDropdown13
        m_Dto.lblCustomDropdown14 = Me.lblCustomDropdown14
        m_Dto.lblCustomDate15 = Me.lblCustomDate15
        m_Dto.lblCustomDate16 = Me.lblCustomDate16
        m_Dto.lblCustomDropdown17 = Me.lblCustomDropdown17
        m_Dto.lblCustomDate18 = Me.lblCustomDate18
        m_Dto.lblCustomDate19 = Me.lblCustomDate19
        m_Dto.lblCustomDate20 = Me.lblCustomDate20
        m_Dto.lblCustomText21 = Me.lblCustomText21
        m_Dto.lblCustomDate22 = Me.lblCustomDate22
        m_Dto.lblCustomText23 = Me.lblCustomText23
        m_Dto.lblCustomBool24 = Me.lblCustomBool24
        m_Dto.lblCustomBool25 = Me.lblCustomBool25
        m_Dto.lblCustomBool26 = Me.lblCustomBool26
        m_Dto.lblCustomDropdown27 = Me.lblCustomDropdown27
        m_Dto.lblCustomDropdown28 = Me.lblCustomDropdown28
        m_Dto.Address_TX = Me.Address_TX
        m_Dto.City_TX = Me.City_TX
        m_Dto.State_TX = Me.State_TX
        m_Dto.Zip_TX = Me.Zip_TX
        m_Dto.Country_TX = Me.Country_TX
        m_Dto.Ref_Address_CD = Me.Ref_Address_CD
        m_Dto.Address_ID = Me.Address_ID
        m_Dto.Home_Phone = Me.Home_Phone
        m_Dto.Home_Extension_TX = Me.Home_Extension_TX
        m_Dto.Cell_Phone = Me.Cell_Phone
        m_Dto.Cell_Extension_TX = Me.Cell_Extension_TX
        m_Dto.Fax_Phone = Me.Fax_Phone
        m_Dto.Fax_Extension_TX = Me.Fax_Extension_TX

        'Call general method that transfers all childs to dto
        GetChildDtos()
        ' m_Dto is returned only after GetChildDtos has run.
        Return m_Dto
    End Function

#Region " ****** Clone ****** "
    ' ****** Cloning ******
    Public Function GetClone() As V_Vendor_Contact
        ' New() runs LoadNew, so the clone starts from whatever that sets up, and every column is
        ' then written through the setters. Contact_ID is copied too, so clone and source report
        ' the same PkId until one of them changes Contact_ID.
        Dim objNew As New V_Vendor_Contact()
        ' A fresh Guid keeps the clone from sharing the source's DtoGUID.
        objNew.DtoGUID = Guid.NewGuid()
        objNew.Contact_ID = Me.Contact_ID
        objNew.Vendor_ID = Me.Vendor_ID
        objNew.Cust_ID = Me.Cust_ID
        objNew.User_ID = Me.User_ID
        objNew.Contact_Name_TX = Me.Contact_Name_TX
        objNew.Notes_TX = Me.Notes_TX
        objNew.Email_TX = Me.Email_TX
        objNew.Web_TX = Me.Web_TX
        objNew.Creat_DT = Me.Creat_DT
        objNew.Creat_BY = Me.Creat_BY
        objNew.Mod_DT = Me.Mod_DT
        objNew.Mod_BY = Me.Mod_BY
        ' Goes through the setter over whatever default the clone already holds. A source value of
        ' Nothing or "" replaces a non-empty default, and a different non-empty source value
        ' replaces it as well.
        objNew.Activ_YN = Me.Activ_YN
        objNew.lblCustomDropdown13 = Me.lblCustomDropdown13
        objNew.lblCustomDropdown14 = Me.lblCustomDropdown14
        objNew.lblCustomDate15 = Me.lblCustomDate15
        objNew.lblCustomDate16 = Me.lblCustomDate16
        objNew.lblCustomDropdown17 = Me.lblCustomDropdown17
        objNew.lblCustomDate18 = Me.lblCustomDate18
        objNew.lblCustomDate19 = Me.lblCustomDate19
        objNew.lblCustomDate20 = Me.lblCustomDate20
        objNew.lblCustomText21 = Me.lblCustomText21
        objNew.lblCustomDate22 = Me.lblCustomDate22
        objNew.lblCustomText23 = Me.lblCustomText23
        objNew.lblCustomBool24 = Me.lblCustomBool24
        objNew.lblCustomBool25 = Me.lblCustomBool25
        objNew.lblCustomBool26 = Me.lblCustomBool26
        objNew.lblCustomDropdown27 = Me.lblCustomDropdown27
        objNew.lblCustomDropdown28 = Me.lblCustomDropdown28
        objNew.Address_TX = Me.Address_TX
        objNew.City_TX = Me.City_TX
        objNew.State_TX = Me.State_TX
        objNew.Zip_TX = Me.Zip_TX
        objNew.Country_TX = Me.Country_TX
        objNew.Ref_Address_CD = Me.Ref_Address_CD
        objNew.Address_ID = Me.Address_ID
        objNew.Home_Phone = Me.Home_Phone
        objNew.Home_Extension_TX = Me.Home_Extension_TX
        objNew.Cell_Phone = Me.Cell_Phone
        objNew.Cell_Extension_TX = Me.Cell_Extension_TX
        objNew.Fax_Phone = Me.Fax_Phone
        objNew.Fax_Extension_TX = Me.Fax_Extension_TX
        ' IsDeleted, ParentList, m_Dto and the Old and Org blocks are not copied. GetClone does
        ' not call AcceptChanges, so the clone's Original properties are not taken from the
        ' source.
        Return objNew
    End Function
#End Region

End Class
