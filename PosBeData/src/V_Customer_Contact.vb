' Holds one editable contact record, with its name, notes, address, phone numbers, audit columns
' and numbered custom fields, and moves it to and from a dtoV_Customer_Contact. Each column is
' kept three times. The live value sits behind the public property. An Old copy is taken by
' BeginEdit and put back by CancelEdit. An Org copy is taken by AcceptChanges and returned by the
' Original properties. LoadDataFromDto pushes the DTO's values through the property setters and,
' by default, then calls AcceptChanges so the Org copies match what was loaded; GetDto and
' GetClone read the properties back out. Every setter stores a value and calls
' NotifyPropertyChanged only when it differs from the current one, and the String setters treat
' Nothing and an empty string as the same value.
Imports GalriVik
Imports PosCommon

''' <summary>
''' This class overrides LoadDefaults, AcceptChanges, BeginEdit, CancelEdit and PkId. Everything
''' else is column-by-column copying, so adding a column means editing several places together: the
''' three field lists, the long constructor, AcceptChanges, BeginEdit, CancelEdit, the property, its
''' Original property, LoadDataFromDto, GetDto and GetClone. If one list is missed, that column
''' silently drops out of that path.
''' </summary>
Public Class V_Customer_Contact
    Inherits BaseBizDataObject

    ''' <summary>
    ''' This is the identity of the DTO the object round-trips with. LoadDataFromDto copies it in,
    ''' GetDto writes it back out, and GetClone gives each copy a newly generated Guid, so a clone
    ''' never carries the source's DtoGUID.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the last DTO handled. LoadDataFromDto sets it to its argument. GetDto replaces it with
    ''' a new instance on every call, and does so before GetChildDtos runs.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_Customer_Contact

    ''' <summary>
    ''' The base defaults run first. Then Activ_YN is set to "Y" through its setter, so a
    ''' notification is raised only when the field was null, empty or held some other text.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        MyBase.LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Every field starts as Nothing: an empty Nullable or a null String. LoadNew is the only step
    ''' run here. GetClone builds its copies through this constructor before it fills their columns.
    ''' </summary>
    Public Sub New()
        Call LoadNew()
    End Sub

    ''' <summary>
    ''' Fills every live field straight from the arguments and bypasses the property setters. As a
    ''' result, no NotifyPropertyChanged calls are made and no null-versus-empty filtering happens,
    ''' so an empty string argument is stored as empty. LoadNew is not called. The Old and Org
    ''' copies stay Nothing until BeginEdit or AcceptChanges runs, so every Original property
    ''' returns Nothing right after this constructor.
    ''' </summary>
    Public Sub New(ByVal nContact_ID As System.Nullable(Of Decimal), _
        ByVal nVendor_ID As System.Nullable(Of Decimal), _
        ByVal nCust_ID As System.Nullable(Of Decimal), _
        ByVal nUser_ID As System.Nullable(Of Decimal), _
        ByVal nContact_Name_TX As String, _
        ByVal nNotes_TX As String, _
        ByVal nEmail_TX As String, _
        ByVal nWeb_TX As String, _
        ByVal nCreat_DT As System.Nullable(Of DateTime), _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As System.Nullable(Of DateTime), _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String, _
        ByVal nlblCustomDropdown13 As String, _
        ByVal nlblCustomDropdown14 As String, _
        ByVal nlblCustomDate15 As System.Nullable(Of DateTime), _
        ByVal nlblCustomDate16 As System.Nullable(Of DateTime), _
        ByVal nlblCustomDropdown17 As String, _
        ByVal nlblCustomDate18 As System.Nullable(Of DateTime), _
        ByVal nlblCustomDate19 As System.Nullable(Of DateTime), _
        ByVal nlblCustomDate20 As System.Nullable(Of DateTime), _
        ByVal nlblCustomText21 As String, _
        ByVal nlblCustomDate22 As System.Nullable(Of DateTime), _
        ByVal nlblCustomText23 As String, _
        ByVal nlblCustomBool24 As String, _
        ByVal nlblCustomBool25 As String, _
        ByVal nlblCustomBool26 As String, _
        ByVal nlblCustomDropdown27 As String, _
        ByVal nlblCustomDropdown28 As String, _
        ByVal nAddress_TX As String, _
        ByVal nCity_TX As String, _
        ByVal nState_TX As String, _
        ByVal nZip_TX As String, _
        ByVal nCountry_TX As String, _
        ByVal nRef_Address_CD As String, _
        ByVal nAddress_ID As System.Nullable(Of Decimal), _
        ByVal nHome_Phone As String, _
        ByVal nHome_Extension_TX As String, _
        ByVal nCell_Phone As String, _
        ByVal nCell_Extension_TX As String, _
        ByVal nFax_Phone As String, _
        ByVal nFax_Extension_TX As String _
        )
        ' Parameters follow the field declaration order, and positional callers must match it. For
        ' example, swapping two adjacent String arguments such as nHome_Phone and
        ' nHome_Extension_TX still compiles but stores each value in the other's field.
        m_Contact_ID = nContact_ID
        m_Vendor_ID = nVendor_ID
        m_Cust_ID = nCust_ID
        m_User_ID = nUser_ID
        m_Contact_Name_TX = nContact_Name_TX
        m_Notes_TX = nNotes_TX
        m_Email_TX = nEmail_TX
        m_Web_TX = nWeb_TX
        ' The audit columns Creat_DT, Creat_BY, Mod_DT and Mod_BY are taken as given. Nothing in
        ' this class stamps a time or a user into them.
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        ' Any earlier value of this field, including a "Y" from LoadDefaults, is replaced by
        ' nActiv_YN, even when nActiv_YN is Nothing.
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
        ' Address_ID is stored independently of the address text fields. Passing an ID with blank
        ' text, or text with no ID, is accepted as is.
        m_Address_ID = nAddress_ID
        m_Home_Phone = nHome_Phone
        m_Home_Extension_TX = nHome_Extension_TX
        m_Cell_Phone = nCell_Phone
        m_Cell_Extension_TX = nCell_Extension_TX
        m_Fax_Phone = nFax_Phone
        m_Fax_Extension_TX = nFax_Extension_TX

    End Sub

    ''' <summary>
    ''' Holds the collection this row sits in; CancelEdit uses it to remove a new row. Because it is
    ''' Friend, code in the same assembly can assign it directly as well as through ParentList.
    ''' </summary>
    Friend m_ParentList As V_Customer_ContactCollection
    ''' <summary>
    ''' A plain pass-through with no change notification. Assigning Nothing detaches the row, and
    ''' after that CancelEdit has no list to remove it from.
    ''' </summary>
    Public Property ParentList() As V_Customer_ContactCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_Customer_ContactCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Commits the current values as the new baseline by copying each live field into its Org
    ''' counterpart, which the Original properties return. Example: City_TX is loaded as "A" and
    ''' edited to "B"; before this call OriginalCity_TX returns "A", and afterwards both City_TX and
    ''' OriginalCity_TX return "B". The copies are direct field assignments, so no notifications are
    ''' raised.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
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

        ' Called last, so the Org snapshot is already complete when the base class does its own
        ' commit work.
        MyBase.AcceptChanges()
    End Sub


    ''' <summary>
    ''' The Old snapshot is taken only when no edit is open, so a second BeginEdit before a cancel
    ''' keeps the first snapshot. Example: City_TX is "A"; BeginEdit; set it to "B"; BeginEdit
    ''' again; CancelEdit then restores "A", not "B".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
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
        ' Set even when it is already True. CancelEdit is the only method in this class that
        ' clears it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the Old snapshot only when an edit is open. It writes the fields directly, so this
    ''' method makes no NotifyPropertyChanged calls for the reverted values. Without a prior
    ''' BeginEdit the Old fields are still Nothing, and that is exactly why the m_Editing guard
    ''' matters: without it, a cancel would blank every column.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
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

        ' This check sits outside the m_Editing test, so a new object is removed from its parent
        ' list on any CancelEdit, even one with no edit open. Nothing is removed when the row is
        ' not new or when ParentList is Nothing.
        If m_NewObject Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If

        End If
        ' Cleared last, after any removal, so the object always leaves CancelEdit with no edit
        ' open, whichever branch ran.
        m_Editing = False
    End Sub


    ''' <summary>
    ''' A plain get and set with no change notification. LoadDataFromDto and GetClone write it, and
    ''' GetDto reads it into the outgoing DTO.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' These are the live values behind the public properties. The Nullable IDs and dates are
    ''' empty, not zero, when unknown. The Strings may be Nothing or empty, and the setters treat
    ''' the two alike.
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

    ''' <summary>
    ''' The edit snapshot. It is filled by BeginEdit, read back by CancelEdit, and read nowhere else
    ''' in this class.
    ''' </summary>
    Private m_OldContact_ID As System.Nullable(Of Decimal)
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

    ''' <summary>
    ''' The committed baseline. It is written only by AcceptChanges and read only by the Original
    ''' properties, so until the first AcceptChanges every Original property returns Nothing.
    ''' </summary>
    Private m_OrgContact_ID As System.Nullable(Of Decimal)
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
    ''' This is the key column, and it is also what PkId returns.
    ''' </summary>
    Public Property Contact_ID() As System.Nullable(Of Decimal)
        Get
            ' Both branches yield the same content as the field: an empty Nullable when it is
            ' unset, otherwise a new Nullable holding the same Decimal.
            If Not m_Contact_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Contact_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))


            ' Three cases store the value and notify: unset to set, set to unset, or both set with
            ' different values. An empty value over an empty field, or an equal value over a set
            ' field, does nothing. Decimal equality ignores scale, so assigning 5.00 over a stored
            ' 5.0 counts as equal: the field keeps 5.0 and no notification is raised.
            If Value.HasValue And Not m_Contact_ID.HasValue Then
                m_Contact_ID = Value
                NotifyPropertyChanged("Contact_ID")
            ElseIf m_Contact_ID.HasValue And Not Value.HasValue Then
                m_Contact_ID = Value
                NotifyPropertyChanged("Contact_ID")
            ElseIf Value.HasValue AndAlso m_Contact_ID.HasValue AndAlso Not Value.Equals(m_Contact_ID) Then
                m_Contact_ID = Value
                NotifyPropertyChanged("Contact_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-case setter as Contact_ID. Clearing a stored Vendor_ID with an empty
    ''' Nullable takes the second branch, so the field becomes empty and "Vendor_ID" is notified.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))


            If Value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Worked case: with 12 stored, assigning 12 matches no branch and raises nothing; assigning 13
    ''' takes the third branch, stores 13 and notifies "Cust_ID".
    ''' </summary>
    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Cust_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Cust_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))


            If Value.HasValue And Not m_Cust_ID.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue And Not Value.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not Value.Equals(m_Cust_ID) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' When the field is unset, assigning 0 takes the first branch. Zero is a value here like any
    ''' other and is not treated as empty.
    ''' </summary>
    Public Property User_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_User_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_User_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))


            If Value.HasValue And Not m_User_ID.HasValue Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf m_User_ID.HasValue And Not Value.HasValue Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf Value.HasValue AndAlso m_User_ID.HasValue AndAlso Not Value.Equals(m_User_ID) Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored reference as is, so callers may receive either Nothing or ""
    ''' for a blank name.
    ''' </summary>
    Public Property Contact_Name_TX() As String
        Get
            Return m_Contact_Name_TX
        End Get
        Set(ByVal Value As String)
            ' The String setters test IsNullOrEmpty first, so Nothing and "" count as the same
            ' value. For example, a field holding Nothing stays Nothing when "" is assigned, and
            ' no notification is raised.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Contact_Name_TX) Then
                m_Contact_Name_TX = Value
                NotifyPropertyChanged("Contact_Name_TX")

            ElseIf Not String.IsNullOrEmpty(m_Contact_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Contact_Name_TX = Value
                NotifyPropertyChanged("Contact_Name_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Contact_Name_TX) AndAlso Not Value.Equals(m_Contact_Name_TX) Then
                m_Contact_Name_TX = Value
                NotifyPropertyChanged("Contact_Name_TX")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same null-or-empty rules as Contact_Name_TX. Whitespace-only text, such as a
    ''' single space, is not empty to IsNullOrEmpty, so it is stored and notified like any other
    ''' text.
    ''' </summary>
    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Notes_TX) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")

            ElseIf Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(Value) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Notes_TX) AndAlso Not Value.Equals(m_Notes_TX) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")

            End If
        End Set
    End Property
    ''' <summary>
    ''' No format checking is done; any non-empty string is accepted and stored unchanged.
    ''' </summary>
    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Email_TX) Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")

            ElseIf Not String.IsNullOrEmpty(m_Email_TX) And String.IsNullOrEmpty(Value) Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Email_TX) AndAlso Not Value.Equals(m_Email_TX) Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored as given, with no trimming or case folding. A value that differs from the stored one
    ''' only in letter case raises a change.
    ''' </summary>
    Public Property Web_TX() As String
        Get
            Return m_Web_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_TX) Then
                m_Web_TX = Value
                NotifyPropertyChanged("Web_TX")

            ElseIf Not String.IsNullOrEmpty(m_Web_TX) And String.IsNullOrEmpty(Value) Then
                m_Web_TX = Value
                NotifyPropertyChanged("Web_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_TX) AndAlso Not Value.Equals(m_Web_TX) Then
                m_Web_TX = Value
                NotifyPropertyChanged("Web_TX")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Date values use the same three cases as the Decimal IDs. Dates compare by ticks, so a value
    ''' that differs by even a fraction of a second counts as a change.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")

            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")

            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Like every other column, this is filled through the property by LoadDataFromDto and
    ''' GetClone. Nothing in this class fills it on its own.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")

            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")

            End If
        End Set
    End Property
    ''' <summary>
    ''' When the field is empty, any Date takes the first branch, including Date.MinValue, which is
    ''' a value and not an empty marker.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")

            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")

            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string rules as Creat_BY. Replacing a stored user name with "" clears it
    ''' and notifies "Mod_BY".
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")

            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")

            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults writes "Y" here. The setter does no validation, so any other string, including
    ''' a lowercase "y", is stored exactly as given.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")

            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")

            End If
        End Set
    End Property
    ''' <summary>
    ''' The custom columns take their type from their naming group. Dropdown and Text fields are
    ''' Strings, and Date fields are Nullable Dates.
    ''' </summary>
    Public Property lblCustomDropdown13() As String
        Get
            Return m_lblCustomDropdown13
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_lblCustomDropdown13) Then
                m_lblCustomDropdown13 = Value
                NotifyPropertyChanged("lblCustomDropdown13")

            ElseIf Not String.IsNullOrEmpty(m_lblCustomDropdown13) And String.IsNullOrEmpty(Value) Then
                m_lblCustomDropdown13 = Value
                NotifyPropertyChanged("lblCustomDropdown13")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_lblCustomDropdown13) AndAlso Not Value.Equals(m_lblCustomDropdown13) Then
                m_lblCustomDropdown13 = Value
                NotifyPropertyChanged("lblCustomDropdown13")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string setter rules as lblCustomDropdown13. Each custom property notifies
    ''' under its own name, so listeners can tell the columns apart.
    ''' </summary>
    Public Property lblCustomDropdown14() As String
        Get
            Return m_lblCustomDropdown14
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_lblCustomDropdown14) Then
                m_lblCustomDropdown14 = Value
                NotifyPropertyChanged("lblCustomDropdown14")

            ElseIf Not String.IsNullOrEmpty(m_lblCustomDropdown14) And String.IsNullOrEmpty(Value) Then
                m_lblCustomDropdown14 = Value
                NotifyPropertyChanged("lblCustomDropdown14")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_lblCustomDropdown14) AndAlso Not Value.Equals(m_lblCustomDropdown14) Then
                m_lblCustomDropdown14 = Value
                NotifyPropertyChanged("lblCustomDropdown14")

            End If
        End Set
    End Property
    ''' <summary>
    ''' A Nullable Date. To clear it, pass an empty Nullable; that takes the second branch when a
    ''' date is stored.
    ''' </summary>
    Public Property lblCustomDate15() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate15.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_lblCustomDate15.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_lblCustomDate15.HasValue Then
                m_lblCustomDate15 = Value
                NotifyPropertyChanged("lblCustomDate15")

            ElseIf m_lblCustomDate15.HasValue And Not Value.HasValue Then
                m_lblCustomDate15 = Value
                NotifyPropertyChanged("lblCustomDate15")

            ElseIf Value.HasValue AndAlso m_lblCustomDate15.HasValue AndAlso Not Value.Equals(m_lblCustomDate15) Then
                m_lblCustomDate15 = Value
                NotifyPropertyChanged("lblCustomDate15")

            End If
        End Set
    End Property
    Public Property lblCustomDate16() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate16.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_lblCustomDate16.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_lblCustomDate16.HasValue Then
                m_lblCustomDate16 = Value
                NotifyPropertyChanged("lblCustomDate16")

            ElseIf m_lblCustomDate16.HasValue And Not Value.HasValue Then
                m_lblCustomDate16 = Value
                NotifyPropertyChanged("lblCustomDate16")

            ElseIf Value.HasValue AndAlso m_lblCustomDate16.HasValue AndAlso Not Value.Equals(m_lblCustomDate16) Then
                m_lblCustomDate16 = Value
                NotifyPropertyChanged("lblCustomDate16")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string rules as the other Dropdown columns. The text is stored as given,
    ''' with no check against a list of choices.
    ''' </summary>
    Public Property lblCustomDropdown17() As String
        Get
            Return m_lblCustomDropdown17
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_lblCustomDropdown17) Then
                m_lblCustomDropdown17 = Value
                NotifyPropertyChanged("lblCustomDropdown17")

            ElseIf Not String.IsNullOrEmpty(m_lblCustomDropdown17) And String.IsNullOrEmpty(Value) Then
                m_lblCustomDropdown17 = Value
                NotifyPropertyChanged("lblCustomDropdown17")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_lblCustomDropdown17) AndAlso Not Value.Equals(m_lblCustomDropdown17) Then
                m_lblCustomDropdown17 = Value
                NotifyPropertyChanged("lblCustomDropdown17")

            End If
        End Set
    End Property
    ''' <summary>
    ''' A Nullable Date custom column. Assigning the date it already holds matches no branch, so
    ''' nothing is raised.
    ''' </summary>
    Public Property lblCustomDate18() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate18.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_lblCustomDate18.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_lblCustomDate18.HasValue Then
                m_lblCustomDate18 = Value
                NotifyPropertyChanged("lblCustomDate18")

            ElseIf m_lblCustomDate18.HasValue And Not Value.HasValue Then
                m_lblCustomDate18 = Value
                NotifyPropertyChanged("lblCustomDate18")

            ElseIf Value.HasValue AndAlso m_lblCustomDate18.HasValue AndAlso Not Value.Equals(m_lblCustomDate18) Then
                m_lblCustomDate18 = Value
                NotifyPropertyChanged("lblCustomDate18")

            End If
        End Set
    End Property
    Public Property lblCustomDate19() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate19.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_lblCustomDate19.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_lblCustomDate19.HasValue Then
                m_lblCustomDate19 = Value
                NotifyPropertyChanged("lblCustomDate19")

            ElseIf m_lblCustomDate19.HasValue And Not Value.HasValue Then
                m_lblCustomDate19 = Value
                NotifyPropertyChanged("lblCustomDate19")

            ElseIf Value.HasValue AndAlso m_lblCustomDate19.HasValue AndAlso Not Value.Equals(m_lblCustomDate19) Then
                m_lblCustomDate19 = Value
                NotifyPropertyChanged("lblCustomDate19")

            End If
        End Set
    End Property
    Public Property lblCustomDate20() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate20.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_lblCustomDate20.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_lblCustomDate20.HasValue Then
                m_lblCustomDate20 = Value
                NotifyPropertyChanged("lblCustomDate20")

            ElseIf m_lblCustomDate20.HasValue And Not Value.HasValue Then
                m_lblCustomDate20 = Value
                NotifyPropertyChanged("lblCustomDate20")

            ElseIf Value.HasValue AndAlso m_lblCustomDate20.HasValue AndAlso Not Value.Equals(m_lblCustomDate20) Then
                m_lblCustomDate20 = Value
                NotifyPropertyChanged("lblCustomDate20")

            End If
        End Set
    End Property
    ''' <summary>
    ''' A String custom column. Long text is stored whole; no length limit is applied here.
    ''' </summary>
    Public Property lblCustomText21() As String
        Get
            Return m_lblCustomText21
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_lblCustomText21) Then
                m_lblCustomText21 = Value
                NotifyPropertyChanged("lblCustomText21")

            ElseIf Not String.IsNullOrEmpty(m_lblCustomText21) And String.IsNullOrEmpty(Value) Then
                m_lblCustomText21 = Value
                NotifyPropertyChanged("lblCustomText21")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_lblCustomText21) AndAlso Not Value.Equals(m_lblCustomText21) Then
                m_lblCustomText21 = Value
                NotifyPropertyChanged("lblCustomText21")

            End If
        End Set
    End Property
    Public Property lblCustomDate22() As System.Nullable(Of Date)
        Get
            If Not m_lblCustomDate22.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_lblCustomDate22.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_lblCustomDate22.HasValue Then
                m_lblCustomDate22 = Value
                NotifyPropertyChanged("lblCustomDate22")

            ElseIf m_lblCustomDate22.HasValue And Not Value.HasValue Then
                m_lblCustomDate22 = Value
                NotifyPropertyChanged("lblCustomDate22")

            ElseIf Value.HasValue AndAlso m_lblCustomDate22.HasValue AndAlso Not Value.Equals(m_lblCustomDate22) Then
                m_lblCustomDate22 = Value
                NotifyPropertyChanged("lblCustomDate22")

            End If
        End Set
    End Property
    Public Property lblCustomText23() As String
        Get
            Return m_lblCustomText23
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_lblCustomText23) Then
                m_lblCustomText23 = Value
                NotifyPropertyChanged("lblCustomText23")

            ElseIf Not String.IsNullOrEmpty(m_lblCustomText23) And String.IsNullOrEmpty(Value) Then
                m_lblCustomText23 = Value
                NotifyPropertyChanged("lblCustomText23")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_lblCustomText23) AndAlso Not Value.Equals(m_lblCustomText23) Then
                m_lblCustomText23 = Value
                NotifyPropertyChanged("lblCustomText23")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Although it is named Bool, this is a String property with the string setter rules. A blank
    ''' value cannot be told apart from Nothing for change detection, and any text is accepted.
    ''' </summary>
    Public Property lblCustomBool24() As String
        Get
            Return m_lblCustomBool24
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_lblCustomBool24) Then
                m_lblCustomBool24 = Value
                NotifyPropertyChanged("lblCustomBool24")

            ElseIf Not String.IsNullOrEmpty(m_lblCustomBool24) And String.IsNullOrEmpty(Value) Then
                m_lblCustomBool24 = Value
                NotifyPropertyChanged("lblCustomBool24")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_lblCustomBool24) AndAlso Not Value.Equals(m_lblCustomBool24) Then
                m_lblCustomBool24 = Value
                NotifyPropertyChanged("lblCustomBool24")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Behaves like lblCustomBool24: "Y", "N", "True" or any other string is stored unchanged, with
    ''' no conversion to a Boolean.
    ''' </summary>
    Public Property lblCustomBool25() As String
        Get
            Return m_lblCustomBool25
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_lblCustomBool25) Then
                m_lblCustomBool25 = Value
                NotifyPropertyChanged("lblCustomBool25")

            ElseIf Not String.IsNullOrEmpty(m_lblCustomBool25) And String.IsNullOrEmpty(Value) Then
                m_lblCustomBool25 = Value
                NotifyPropertyChanged("lblCustomBool25")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_lblCustomBool25) AndAlso Not Value.Equals(m_lblCustomBool25) Then
                m_lblCustomBool25 = Value
                NotifyPropertyChanged("lblCustomBool25")

            End If
        End Set
    End Property
    Public Property lblCustomBool26() As String
        Get
            Return m_lblCustomBool26
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_lblCustomBool26) Then
                m_lblCustomBool26 = Value
                NotifyPropertyChanged("lblCustomBool26")

            ElseIf Not String.IsNullOrEmpty(m_lblCustomBool26) And String.IsNullOrEmpty(Value) Then
                m_lblCustomBool26 = Value
                NotifyPropertyChanged("lblCustomBool26")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_lblCustomBool26) AndAlso Not Value.Equals(m_lblCustomBool26) Then
                m_lblCustomBool26 = Value
                NotifyPropertyChanged("lblCustomBool26")

            End If
        End Set
    End Property
    Public Property lblCustomDropdown27() As String
        Get
            Return m_lblCustomDropdown27
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_lblCustomDropdown27) Then
                m_lblCustomDropdown27 = Value
                NotifyPropertyChanged("lblCustomDropdown27")

            ElseIf Not String.IsNullOrEmpty(m_lblCustomDropdown27) And String.IsNullOrEmpty(Value) Then
                m_lblCustomDropdown27 = Value
                NotifyPropertyChanged("lblCustomDropdown27")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_lblCustomDropdown27) AndAlso Not Value.Equals(m_lblCustomDropdown27) Then
                m_lblCustomDropdown27 = Value
                NotifyPropertyChanged("lblCustomDropdown27")

            End If
        End Set
    End Property
    ''' <summary>
    ''' This is the last custom column. It is copied by each of the snapshot, DTO and clone methods
    ''' in the same position as its field declaration.
    ''' </summary>
    Public Property lblCustomDropdown28() As String
        Get
            Return m_lblCustomDropdown28
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_lblCustomDropdown28) Then
                m_lblCustomDropdown28 = Value
                NotifyPropertyChanged("lblCustomDropdown28")

            ElseIf Not String.IsNullOrEmpty(m_lblCustomDropdown28) And String.IsNullOrEmpty(Value) Then
                m_lblCustomDropdown28 = Value
                NotifyPropertyChanged("lblCustomDropdown28")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_lblCustomDropdown28) AndAlso Not Value.Equals(m_lblCustomDropdown28) Then
                m_lblCustomDropdown28 = Value
                NotifyPropertyChanged("lblCustomDropdown28")

            End If
        End Set
    End Property
    ''' <summary>
    ''' The address columns are flat strings. Address_ID and Ref_Address_CD are held beside them,
    ''' and nothing in this class keeps them consistent with the text.
    ''' </summary>
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Address_TX) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")

            ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(Value) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) AndAlso Not Value.Equals(m_Address_TX) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")

            End If
        End Set
    End Property
    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_City_TX) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")

            ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(Value) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_City_TX) AndAlso Not Value.Equals(m_City_TX) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored as given; a state value and its spelled-out form count as different values and raise
    ''' a change.
    ''' </summary>
    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_State_TX) Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")

            ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(Value) Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_State_TX) AndAlso Not Value.Equals(m_State_TX) Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")

            End If
        End Set
    End Property
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Zip_TX) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")

            ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(Value) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) AndAlso Not Value.Equals(m_Zip_TX) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")

            End If
        End Set
    End Property
    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Country_TX) Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")

            ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(Value) Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) AndAlso Not Value.Equals(m_Country_TX) Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")

            End If
        End Set
    End Property
    ''' <summary>
    ''' A String code with the usual null-or-empty rules. Nothing checks it against Address_ID.
    ''' </summary>
    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")

            ElseIf Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Address_CD) AndAlso Not Value.Equals(m_Ref_Address_CD) Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Uses the same Nullable Decimal setter as the IDs near the top of the class, and the same
    ''' scale-insensitive equality.
    ''' </summary>
    Public Property Address_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Address_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Address_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))


            If Value.HasValue And Not m_Address_ID.HasValue Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            ElseIf m_Address_ID.HasValue And Not Value.HasValue Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            ElseIf Value.HasValue AndAlso m_Address_ID.HasValue AndAlso Not Value.Equals(m_Address_ID) Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Phone numbers and their extensions are separate strings with no parsing. Changing only an
    ''' extension notifies that extension's property alone.
    ''' </summary>
    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Home_Phone) Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")

            ElseIf Not String.IsNullOrEmpty(m_Home_Phone) And String.IsNullOrEmpty(Value) Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Home_Phone) AndAlso Not Value.Equals(m_Home_Phone) Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")

            End If
        End Set
    End Property
    Public Property Home_Extension_TX() As String
        Get
            Return m_Home_Extension_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Home_Extension_TX) Then
                m_Home_Extension_TX = Value
                NotifyPropertyChanged("Home_Extension_TX")

            ElseIf Not String.IsNullOrEmpty(m_Home_Extension_TX) And String.IsNullOrEmpty(Value) Then
                m_Home_Extension_TX = Value
                NotifyPropertyChanged("Home_Extension_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Home_Extension_TX) AndAlso Not Value.Equals(m_Home_Extension_TX) Then
                m_Home_Extension_TX = Value
                NotifyPropertyChanged("Home_Extension_TX")

            End If
        End Set
    End Property
    ''' <summary>
    ''' The stored format is whatever the caller passed. Two spellings of the same number with
    ''' different punctuation count as different values.
    ''' </summary>
    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cell_Phone) Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")

            ElseIf Not String.IsNullOrEmpty(m_Cell_Phone) And String.IsNullOrEmpty(Value) Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cell_Phone) AndAlso Not Value.Equals(m_Cell_Phone) Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")

            End If
        End Set
    End Property
    Public Property Cell_Extension_TX() As String
        Get
            Return m_Cell_Extension_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cell_Extension_TX) Then
                m_Cell_Extension_TX = Value
                NotifyPropertyChanged("Cell_Extension_TX")

            ElseIf Not String.IsNullOrEmpty(m_Cell_Extension_TX) And String.IsNullOrEmpty(Value) Then
                m_Cell_Extension_TX = Value
                NotifyPropertyChanged("Cell_Extension_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cell_Extension_TX) AndAlso Not Value.Equals(m_Cell_Extension_TX) Then
                m_Cell_Extension_TX = Value
                NotifyPropertyChanged("Cell_Extension_TX")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string rules as the other phone fields. Blank text over a stored number
    ''' clears it.
    ''' </summary>
    Public Property Fax_Phone() As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fax_Phone) Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")

            ElseIf Not String.IsNullOrEmpty(m_Fax_Phone) And String.IsNullOrEmpty(Value) Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Fax_Phone) AndAlso Not Value.Equals(m_Fax_Phone) Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")

            End If
        End Set
    End Property
    Public Property Fax_Extension_TX() As String
        Get
            Return m_Fax_Extension_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fax_Extension_TX) Then
                m_Fax_Extension_TX = Value
                NotifyPropertyChanged("Fax_Extension_TX")

            ElseIf Not String.IsNullOrEmpty(m_Fax_Extension_TX) And String.IsNullOrEmpty(Value) Then
                m_Fax_Extension_TX = Value
                NotifyPropertyChanged("Fax_Extension_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Fax_Extension_TX) AndAlso Not Value.Equals(m_Fax_Extension_TX) Then
                m_Fax_Extension_TX = Value
                NotifyPropertyChanged("Fax_Extension_TX")

            End If
        End Set
    End Property
    ''' <summary>
    ''' Returns the Org copy from the last AcceptChanges, not the value at BeginEdit. Comparing it
    ''' with Contact_ID shows whether the key changed since the last commit.
    ''' </summary>
    Public ReadOnly Property OriginalContact_ID() As System.Nullable(Of Decimal)
        Get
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
    ''' <summary>
    ''' After LoadDataFromDto with Accept False, this still holds the name from the previous commit,
    ''' not the newly loaded one.
    ''' </summary>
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
    ''' <summary>
    ''' Returns the committed creation date; it is Nothing until AcceptChanges has run at least
    ''' once.
    ''' </summary>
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
    ''' After a load with Accept True, this equals the DTO's Activ_YN exactly as stored by the
    ''' setter.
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
    ''' <summary>
    ''' The committed Address_ID; it is an empty Nullable until the first AcceptChanges.
    ''' </summary>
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
            Return m_OrgFax_Extension_TX
        End Get
    End Property


    ''' <summary>
    ''' Returns Contact_ID as Object. Boxing an empty Nullable gives Nothing, so a row without a
    ''' Contact_ID reports a Nothing key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Contact_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and commits in one step by passing True for Accept.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Customer_Contact)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Copies the DTO into this object and optionally commits it. Passing False leaves the Org
    ''' copies at their earlier values, so the loaded values stay pending against that older
    ''' baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Customer_Contact, ByVal Accept As Boolean)

        ' StartDataLoad runs before any property is set and EndDataLoad runs after the last one.
        ' Between them, each setter still calls NotifyPropertyChanged for every value that
        ' differs.
        StartDataLoad()

        ' A Nothing dto passes this line but throws at the dto.DtoGUID read on the next line.
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        ' IsDeleted is copied from the DTO before any column, so the flag is already in place
        ' while the columns load.
        IsDeleted = dto.IsDeleted

        ' The columns go through the setters, so the null-or-empty rule applies. A field already
        ' holding Nothing is not overwritten by an empty string from the DTO, while a populated
        ' field is replaced by the DTO's Nothing or "". Loading the same DTO twice changes nothing
        ' the second time.
        Contact_ID = dto.Contact_ID
        Vendor_ID = dto.Vendor_ID
        Cust_ID = dto.Cust_ID
        User_ID = dto.User_ID
        Contact_Name_TX = dto.Contact_Name_TX
        Notes_TX = dto.Notes_TX
        Email_TX = dto.Email_TX
        Web_TX = dto.Web_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        ' Overwrites any "Y" from LoadDefaults with the DTO's value, but only when that value is
        ' not blank or the field is not already blank.
        Activ_YN = dto.Activ_YN
        lblCustomDropdown13 = dto.lblCustomDropdown13
        lblCustomDropdown14 = dto.lblCustomDropdown14
        lblCustomDate15 = dto.lblCustomDate15
        lblCustomDate16 = dto.lblCustomDate16
        lblCustomDropdown17 = dto.lblCustomDropdown17
        lblCustomDate18 = dto.lblCustomDate18
        lblCustomDate19 = dto.lblCustomDate19
        lblCustomDate20 = dto.lblCustomDate20
        lblCustomText21 = dto.lblCustomText21
        lblCustomDate22 = dto.lblCustomDate22
        lblCustomText23 = dto.lblCustomText23
        lblCustomBool24 = dto.lblCustomBool24
        lblCustomBool25 = dto.lblCustomBool25
        lblCustomBool26 = dto.lblCustomBool26
        lblCustomDropdown27 = dto.lblCustomDropdown27
        lblCustomDropdown28 = dto.lblCustomDropdown28
        Address_TX = dto.Address_TX
        City_TX = dto.City_TX
        State_TX = dto.State_TX
        Zip_TX = dto.Zip_TX
        Country_TX = dto.Country_TX
        Ref_Address_CD = dto.Ref_Address_CD
        Address_ID = dto.Address_ID
        Home_Phone = dto.Home_Phone
        Home_Extension_TX = dto.Home_Extension_TX
        Cell_Phone = dto.Cell_Phone
        Cell_Extension_TX = dto.Cell_Extension_TX
        Fax_Phone = dto.Fax_Phone
        Fax_Extension_TX = dto.Fax_Extension_TX

        ' Closes the load before AcceptChanges runs, so the commit happens outside the load
        ' bracket.
        EndDataLoad()

        ' With Accept True, the freshly loaded values become the Org baseline, so the Original
        ' properties match the DTO.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs after the optional AcceptChanges in both cases, so any child loading happens once
        ' this row is committed when Accept is True.
        LoadDataInChildDtos()


    End Sub

    ''' <summary>
    ''' Builds a new DTO on each call from the current property values, rather than updating the
    ''' previous m_Dto in place.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_Customer_Contact
        m_Dto = New PosCommon.dtoV_Customer_Contact

        ' Carries the current DtoGUID out unchanged, so a DTO from GetDto pairs with the one
        ' loaded earlier through LoadDataFromDto.
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority over HasChanges. An inserted row that was also edited is sent
        ' with IsInserted True and HasChanges left at the DTO's default. IsDeleted is copied
        ' separately, so it can be True alongside either flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, so the DTO receives the live values, not the Org
        ' baseline. An empty string stays empty and Nothing stays Nothing.
        m_Dto.Contact_ID = Contact_ID
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Cust_ID = Cust_ID
        m_Dto.User_ID = User_ID
        m_Dto.Contact_Name_TX = Contact_Name_TX
        m_Dto.Notes_TX = Notes_TX
        m_Dto.Email_TX = Email_TX
        m_Dto.Web_TX = Web_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.lblCustomDropdown13 = lblCustomDropdown13
        m_Dto.lblCustomDropdown14 = lblCustomDropdown14
        m_Dto.lblCustomDate15 = lblCustomDate15
        m_Dto.lblCustomDate16 = lblCustomDate16
        m_Dto.lblCustomDropdown17 = lblCustomDropdown17
        m_Dto.lblCustomDate18 = lblCustomDate18
        m_Dto.lblCustomDate19 = lblCustomDate19
        m_Dto.lblCustomDate20 = lblCustomDate20
        m_Dto.lblCustomText21 = lblCustomText21
        m_Dto.lblCustomDate22 = lblCustomDate22
        m_Dto.lblCustomText23 = lblCustomText23
        m_Dto.lblCustomBool24 = lblCustomBool24
        m_Dto.lblCustomBool25 = lblCustomBool25
        m_Dto.lblCustomBool26 = lblCustomBool26
        m_Dto.lblCustomDropdown27 = lblCustomDropdown27
        m_Dto.lblCustomDropdown28 = lblCustomDropdown28
        m_Dto.Address_TX = Address_TX
        m_Dto.City_TX = City_TX
        m_Dto.State_TX = State_TX
        m_Dto.Zip_TX = Zip_TX
        m_Dto.Country_TX = Country_TX
        m_Dto.Ref_Address_CD = Ref_Address_CD
        m_Dto.Address_ID = Address_ID
        m_Dto.Home_Phone = Home_Phone
        m_Dto.Home_Extension_TX = Home_Extension_TX
        m_Dto.Cell_Phone = Cell_Phone
        m_Dto.Cell_Extension_TX = Cell_Extension_TX
        m_Dto.Fax_Phone = Fax_Phone
        m_Dto.Fax_Extension_TX = Fax_Extension_TX

        ' Called after every flag and column has been set on m_Dto, so m_Dto is complete if
        ' GetChildDtos reads from it.
        GetChildDtos()

        ' The same instance stays in m_Dto until the next GetDto or LoadDataFromDto.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Makes a detached copy: a new object built through the parameterless constructor, with a new
    ''' DtoGUID and every column copied through the setters. IsDeleted, ParentList and the Old and
    ''' Org snapshots are not copied. The clone's Contact_ID equals the source's, so both report the
    ''' same PkId.
    ''' </summary>
    Public Function GetClone() As V_Customer_Contact

        Dim oClone As New V_Customer_Contact
        ' The new Guid is set before the columns, so the clone never shares the source's DtoGUID.
        oClone.DtoGUID = System.Guid.NewGuid()

        ' The setter rules apply on the clone. A field that LoadNew already filled is overwritten
        ' unless both the source value and the existing value are blank, in which case the clone
        ' keeps its own. Example: if the clone holds Activ_YN "Y" and the source holds Nothing,
        ' the second branch stores Nothing.
        oClone.Contact_ID = Me.Contact_ID
        oClone.Vendor_ID = Me.Vendor_ID
        oClone.Cust_ID = Me.Cust_ID
        oClone.User_ID = Me.User_ID
        oClone.Contact_Name_TX = Me.Contact_Name_TX
        oClone.Notes_TX = Me.Notes_TX
        oClone.Email_TX = Me.Email_TX
        oClone.Web_TX = Me.Web_TX
        oClone.Creat_DT = Me.Creat_DT
        oClone.Creat_BY = Me.Creat_BY
        oClone.Mod_DT = Me.Mod_DT
        oClone.Mod_BY = Me.Mod_BY
        ' If the clone already holds "Y" and the source holds "", the result is "", not "Y",
        ' because the second setter branch replaces a non-empty value with the blank one.
        oClone.Activ_YN = Me.Activ_YN
        oClone.lblCustomDropdown13 = Me.lblCustomDropdown13
        oClone.lblCustomDropdown14 = Me.lblCustomDropdown14
        oClone.lblCustomDate15 = Me.lblCustomDate15
        oClone.lblCustomDate16 = Me.lblCustomDate16
        oClone.lblCustomDropdown17 = Me.lblCustomDropdown17
        oClone.lblCustomDate18 = Me.lblCustomDate18
        oClone.lblCustomDate19 = Me.lblCustomDate19
        oClone.lblCustomDate20 = Me.lblCustomDate20
        oClone.lblCustomText21 = Me.lblCustomText21
        oClone.lblCustomDate22 = Me.lblCustomDate22
        oClone.lblCustomText23 = Me.lblCustomText23
        oClone.lblCustomBool24 = Me.lblCustomBool24
        oClone.lblCustomBool25 = Me.lblCustomBool25
        oClone.lblCustomBool26 = Me.lblCustomBool26
        oClone.lblCustomDropdown27 = Me.lblCustomDropdown27
        oClone.lblCustomDropdown28 = Me.lblCustomDropdown28
        oClone.Address_TX = Me.Address_TX
        oClone.City_TX = Me.City_TX
        oClone.State_TX = Me.State_TX
        oClone.Zip_TX = Me.Zip_TX
        oClone.Country_TX = Me.Country_TX
        oClone.Ref_Address_CD = Me.Ref_Address_CD
        oClone.Address_ID = Me.Address_ID
        oClone.Home_Phone = Me.Home_Phone
        oClone.Home_Extension_TX = Me.Home_Extension_TX
        oClone.Cell_Phone = Me.Cell_Phone
        oClone.Cell_Extension_TX = Me.Cell_Extension_TX
        oClone.Fax_Phone = Me.Fax_Phone
        oClone.Fax_Extension_TX = Me.Fax_Extension_TX


        ' Returned without calling AcceptChanges, so the copied values are not committed as the
        ' clone's baseline.
        Return oClone

    End Function

End Class
