' Holds one contact row as an editable object on top of BaseBizDataObject and keeps three copies
' of every column. The current values sit behind the public properties, an Old snapshot is taken
' by BeginEdit and put back by CancelEdit, and an Org baseline is written by AcceptChanges and
' read through the Original properties. Data comes in from a dtoV_User_Contact through
' LoadDataFromDto, which pushes each column through the property setters between StartDataLoad and
' EndDataLoad and, by default, then accepts the result as the baseline. GetDto goes the other way
' and builds a fresh dto carrying the inserted or changed flag. GetClone copies the values into a
' new object under a new DtoGUID. Each setter calls NotifyPropertyChanged only when its own rules
' count the assignment as a change, and the string setters treat Nothing and the empty string as
' the same state.
Option Strict On
Option Explicit On

Imports System
Imports System.Data.SqlClient
Imports PosCommon
Imports GalriVik

#Region " V_User_Contact "
''' <summary>
''' Represents 1  V_User_Contact
''' Implements:
'''    property Contact_ID as Nullable(Of Decimal)
'''    property Vendor_ID as Nullable(Of Decimal)
'''    property Cust_ID as Nullable(Of Decimal)
'''    property User_ID as Nullable(Of Decimal)
'''    property Contact_Name_TX as String
'''    property Notes_TX as String
'''    property Email_TX as String
'''    property Web_TX as String
'''    property Creat_DT as Nullable(Of DateTime)
'''    property Creat_BY as String
'''    property Mod_DT as Nullable(Of DateTime)
'''    property Mod_BY as String
'''    property Activ_YN as String
'''    property lblCustomDropdown13 as String
'''    property lblCustomDropdown14 as String
'''    property lblCustomDate15 as Nullable(Of DateTime)
'''    property lblCustomDate16 as Nullable(Of DateTime)
'''    property lblCustomDropdown17 as String
'''    property lblCustomDate18 as Nullable(Of DateTime)
'''    property lblCustomDate19 as Nullable(Of DateTime)
'''    property lblCustomDate20 as Nullable(Of DateTime)
'''    property lblCustomText21 as String
'''    property lblCustomDate22 as Nullable(Of DateTime)
'''    property lblCustomText23 as String
'''    property lblCustomBool24 as String
'''    property lblCustomBool25 as String
'''    property lblCustomBool26 as String
'''    property lblCustomDropdown27 as String
'''    property lblCustomDropdown28 as String
'''    property Address_TX as String
'''    property City_TX as String
'''    property State_TX as String
'''    property Zip_TX as String
'''    property Country_TX as String
'''    property Ref_Address_CD as String
'''    property Address_ID as Nullable(Of Decimal)
'''    property Home_Phone as String
'''    property Home_Extension_TX as String
'''    property Cell_Phone as String
'''    property Cell_Extension_TX as String
'''    property Fax_Phone as String
'''    property Fax_Extension_TX as String
'''    property ParentList as V_User_ContactCollection
''' Inherits:
'''    BaseBizDataObject
''' </summary>
Public Class V_User_Contact
    Inherits BaseBizDataObject

#Region " Members and Defaults "
    ''' <summary>
    ''' Identity used for the dto round trip. LoadDataFromDto copies it from the incoming dto,
    ''' GetDto writes it into each dto it builds, and GetClone gives the copy a new Guid so that
    ''' clone and source never share it. The parameterised constructor leaves it unset.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto this object handled. LoadDataFromDto keeps the instance it was loaded from, and
    ''' GetDto replaces it with each new dto it builds, so after a GetDto call it no longer refers
    ''' to the loaded instance.
    ''' </summary>
    Private m_Dto As dtoV_User_Contact
    ''' <summary>
    ''' Current column values, read and written by the public properties. The parameterised
    ''' constructor fills them directly without notifications. AcceptChanges, BeginEdit and
    ''' CancelEdit copy them to and from the Old and Org sets below.
    ''' </summary>
    Private m_Contact_ID As Nullable(Of Decimal)
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_User_ID As Nullable(Of Decimal)
    Private m_Contact_Name_TX As String
    Private m_Notes_TX As String
    Private m_Email_TX As String
    Private m_Web_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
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
    Private m_Address_ID As Nullable(Of Decimal)
    Private m_Home_Phone As String
    Private m_Home_Extension_TX As String
    Private m_Cell_Phone As String
    Private m_Cell_Extension_TX As String
    Private m_Fax_Phone As String
    Private m_Fax_Extension_TX As String
    ''' <summary>
    ''' Snapshot written only by a BeginEdit that opens a new edit and read only by CancelEdit.
    ''' These stay Nothing until the first BeginEdit runs.
    ''' </summary>
    Private m_OldContact_ID As Nullable(Of Decimal)
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldCust_ID As Nullable(Of Decimal)
    Private m_OldUser_ID As Nullable(Of Decimal)
    Private m_OldContact_Name_TX As String
    Private m_OldNotes_TX As String
    Private m_OldEmail_TX As String
    Private m_OldWeb_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldlblCustomDropdown13 As String
    Private m_OldlblCustomDropdown14 As String
    Private m_OldlblCustomDate15 As Nullable(Of DateTime)
    Private m_OldlblCustomDate16 As Nullable(Of DateTime)
    Private m_OldlblCustomDropdown17 As String
    Private m_OldlblCustomDate18 As Nullable(Of DateTime)
    Private m_OldlblCustomDate19 As Nullable(Of DateTime)
    Private m_OldlblCustomDate20 As Nullable(Of DateTime)
    Private m_OldlblCustomText21 As String
    Private m_OldlblCustomDate22 As Nullable(Of DateTime)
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
    Private m_OldAddress_ID As Nullable(Of Decimal)
    Private m_OldHome_Phone As String
    Private m_OldHome_Extension_TX As String
    Private m_OldCell_Phone As String
    Private m_OldCell_Extension_TX As String
    Private m_OldFax_Phone As String
    Private m_OldFax_Extension_TX As String
    ''' <summary>
    ''' Baseline values, written only by AcceptChanges and read only by the Original properties.
    ''' They stay Nothing on an object whose changes have never been accepted, such as one built
    ''' with the parameterised constructor and not yet accepted.
    ''' </summary>
    Private m_OrgContact_ID As Nullable(Of Decimal)
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgCust_ID As Nullable(Of Decimal)
    Private m_OrgUser_ID As Nullable(Of Decimal)
    Private m_OrgContact_Name_TX As String
    Private m_OrgNotes_TX As String
    Private m_OrgEmail_TX As String
    Private m_OrgWeb_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrglblCustomDropdown13 As String
    Private m_OrglblCustomDropdown14 As String
    Private m_OrglblCustomDate15 As Nullable(Of DateTime)
    Private m_OrglblCustomDate16 As Nullable(Of DateTime)
    Private m_OrglblCustomDropdown17 As String
    Private m_OrglblCustomDate18 As Nullable(Of DateTime)
    Private m_OrglblCustomDate19 As Nullable(Of DateTime)
    Private m_OrglblCustomDate20 As Nullable(Of DateTime)
    Private m_OrglblCustomText21 As String
    Private m_OrglblCustomDate22 As Nullable(Of DateTime)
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
    Private m_OrgAddress_ID As Nullable(Of Decimal)
    Private m_OrgHome_Phone As String
    Private m_OrgHome_Extension_TX As String
    Private m_OrgCell_Phone As String
    Private m_OrgCell_Extension_TX As String
    Private m_OrgFax_Phone As String
    Private m_OrgFax_Extension_TX As String
#End Region
    ''' <summary>
    ''' Applies the base defaults first and then marks the contact active. Activ_YN is set through
    ''' its property, so a notification is raised only if the field did not already hold "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        MyBase.LoadDefaults()
        Me.Activ_YN = "Y"
    End Sub
    ''' <summary>
    ''' Sets up a blank object through the inherited LoadNew; this constructor assigns no column
    ''' values itself.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub
    ''' <summary>
    ''' Writes each argument straight into its field and skips the property setters. No
    ''' NotifyPropertyChanged is raised, and an empty string passed in is kept as "" instead of
    ''' going through the setters' Nothing-versus-empty rule. Neither LoadNew nor AcceptChanges is
    ''' called, so Activ_YN is not defaulted by this code, DtoGUID is unset, and the Original
    ''' properties return Nothing until the caller accepts changes.
    ''' </summary>
    Public Sub New(ByVal nContact_ID As Nullable(Of Decimal), _
               ByVal nVendor_ID As Nullable(Of Decimal), _
               ByVal nCust_ID As Nullable(Of Decimal), _
               ByVal nUser_ID As Nullable(Of Decimal), _
               ByVal nContact_Name_TX As String, _
               ByVal nNotes_TX As String, _
               ByVal nEmail_TX As String, _
               ByVal nWeb_TX As String, _
               ByVal nCreat_DT As Nullable(Of DateTime), _
               ByVal nCreat_BY As String, _
               ByVal nMod_DT As Nullable(Of DateTime), _
               ByVal nMod_BY As String, _
               ByVal nActiv_YN As String, _
               ByVal nlblCustomDropdown13 As String, _
               ByVal nlblCustomDropdown14 As String, _
               ByVal nlblCustomDate15 As Nullable(Of DateTime), _
               ByVal nlblCustomDate16 As Nullable(Of DateTime), _
               ByVal nlblCustomDropdown17 As String, _
               ByVal nlblCustomDate18 As Nullable(Of DateTime), _
               ByVal nlblCustomDate19 As Nullable(Of DateTime), _
               ByVal nlblCustomDate20 As Nullable(Of DateTime), _
               ByVal nlblCustomText21 As String, _
               ByVal nlblCustomDate22 As Nullable(Of DateTime), _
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
               ByVal nAddress_ID As Nullable(Of Decimal), _
               ByVal nHome_Phone As String, _
               ByVal nHome_Extension_TX As String, _
               ByVal nCell_Phone As String, _
               ByVal nCell_Extension_TX As String, _
               ByVal nFax_Phone As String, _
               ByVal nFax_Extension_TX As String)
        Me.m_Contact_ID = nContact_ID
        Me.m_Vendor_ID = nVendor_ID
        Me.m_Cust_ID = nCust_ID
        Me.m_User_ID = nUser_ID
        Me.m_Contact_Name_TX = nContact_Name_TX
        Me.m_Notes_TX = nNotes_TX
        Me.m_Email_TX = nEmail_TX
        Me.m_Web_TX = nWeb_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_lblCustomDropdown13 = nlblCustomDropdown13
        Me.m_lblCustomDropdown14 = nlblCustomDropdown14
        Me.m_lblCustomDate15 = nlblCustomDate15
        Me.m_lblCustomDate16 = nlblCustomDate16
        Me.m_lblCustomDropdown17 = nlblCustomDropdown17
        Me.m_lblCustomDate18 = nlblCustomDate18
        Me.m_lblCustomDate19 = nlblCustomDate19
        Me.m_lblCustomDate20 = nlblCustomDate20
        Me.m_lblCustomText21 = nlblCustomText21
        Me.m_lblCustomDate22 = nlblCustomDate22
        Me.m_lblCustomText23 = nlblCustomText23
        Me.m_lblCustomBool24 = nlblCustomBool24
        Me.m_lblCustomBool25 = nlblCustomBool25
        Me.m_lblCustomBool26 = nlblCustomBool26
        Me.m_lblCustomDropdown27 = nlblCustomDropdown27
        Me.m_lblCustomDropdown28 = nlblCustomDropdown28
        Me.m_Address_TX = nAddress_TX
        Me.m_City_TX = nCity_TX
        Me.m_State_TX = nState_TX
        Me.m_Zip_TX = nZip_TX
        Me.m_Country_TX = nCountry_TX
        Me.m_Ref_Address_CD = nRef_Address_CD
        Me.m_Address_ID = nAddress_ID
        Me.m_Home_Phone = nHome_Phone
        Me.m_Home_Extension_TX = nHome_Extension_TX
        Me.m_Cell_Phone = nCell_Phone
        Me.m_Cell_Extension_TX = nCell_Extension_TX
        Me.m_Fax_Phone = nFax_Phone
        Me.m_Fax_Extension_TX = nFax_Extension_TX
    End Sub
#Region " Parent + Child Lists "
    ''' <summary>
    ''' List that holds this object. CancelEdit uses it to take a new, cancelled object back out of
    ''' the list. Because the field is Friend, other code in the assembly can also set it directly,
    ''' without going through the property.
    ''' </summary>
    Friend m_ParentList As V_User_ContactCollection
    ''' <summary>
    ''' Plain get and set over m_ParentList, with no notification. GetClone does not copy it, so a
    ''' clone belongs to no list until one is assigned.
    ''' </summary>
    Public Property ParentList() As V_User_ContactCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_User_ContactCollection)
            m_ParentList = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Makes the current values the new baseline: each field is copied into its Org counterpart,
    ''' and the Original properties then report those copies. This override leaves the Old snapshot
    ''' and the m_Editing flag alone.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'Set Originals to Current
        Me.m_OrgContact_ID = Me.m_Contact_ID
        Me.m_OrgVendor_ID = Me.m_Vendor_ID
        Me.m_OrgCust_ID = Me.m_Cust_ID
        Me.m_OrgUser_ID = Me.m_User_ID
        Me.m_OrgContact_Name_TX = Me.m_Contact_Name_TX
        Me.m_OrgNotes_TX = Me.m_Notes_TX
        Me.m_OrgEmail_TX = Me.m_Email_TX
        Me.m_OrgWeb_TX = Me.m_Web_TX
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrglblCustomDropdown13 = Me.m_lblCustomDropdown13
        Me.m_OrglblCustomDropdown14 = Me.m_lblCustomDropdown14
        Me.m_OrglblCustomDate15 = Me.m_lblCustomDate15
        Me.m_OrglblCustomDate16 = Me.m_lblCustomDate16
        Me.m_OrglblCustomDropdown17 = Me.m_lblCustomDropdown17
        Me.m_OrglblCustomDate18 = Me.m_lblCustomDate18
        Me.m_OrglblCustomDate19 = Me.m_lblCustomDate19
        Me.m_OrglblCustomDate20 = Me.m_lblCustomDate20
        Me.m_OrglblCustomText21 = Me.m_lblCustomText21
        Me.m_OrglblCustomDate22 = Me.m_lblCustomDate22
        Me.m_OrglblCustomText23 = Me.m_lblCustomText23
        Me.m_OrglblCustomBool24 = Me.m_lblCustomBool24
        Me.m_OrglblCustomBool25 = Me.m_lblCustomBool25
        Me.m_OrglblCustomBool26 = Me.m_lblCustomBool26
        Me.m_OrglblCustomDropdown27 = Me.m_lblCustomDropdown27
        Me.m_OrglblCustomDropdown28 = Me.m_lblCustomDropdown28
        Me.m_OrgAddress_TX = Me.m_Address_TX
        Me.m_OrgCity_TX = Me.m_City_TX
        Me.m_OrgState_TX = Me.m_State_TX
        Me.m_OrgZip_TX = Me.m_Zip_TX
        Me.m_OrgCountry_TX = Me.m_Country_TX
        Me.m_OrgRef_Address_CD = Me.m_Ref_Address_CD
        Me.m_OrgAddress_ID = Me.m_Address_ID
        Me.m_OrgHome_Phone = Me.m_Home_Phone
        Me.m_OrgHome_Extension_TX = Me.m_Home_Extension_TX
        Me.m_OrgCell_Phone = Me.m_Cell_Phone
        Me.m_OrgCell_Extension_TX = Me.m_Cell_Extension_TX
        Me.m_OrgFax_Phone = Me.m_Fax_Phone
        Me.m_OrgFax_Extension_TX = Me.m_Fax_Extension_TX
        ' The base step comes after all the Org copies, so when the base AcceptChanges runs, the
        ' Original properties already match the current values.
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Opens an edit by saving every current value into the Old fields and then raising the
    ''' inherited m_Editing flag. A call made while an edit is already open skips the copy, so
    ''' repeated calls keep the values from the first one. Example: set Email_TX to "a", call
    ''' BeginEdit, change it to "b", call BeginEdit again, change it to "c", and CancelEdit brings
    ''' back "a", not "b".
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not Me.m_Editing Then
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
        ' Set on every call. Within this class only CancelEdit clears it, which lets the next
        ' BeginEdit take a fresh snapshot.
        Me.m_Editing = True
    End Sub
    ''' <summary>
    ''' Rolls back an open edit by copying the Old snapshot over the current fields. If the object
    ''' is new and sits in a list, it is then removed from that list, and finally m_Editing is
    ''' cleared. The restore writes the fields directly, so no NotifyPropertyChanged is raised for
    ''' the reverted values, and the Org baseline is left unchanged.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an open edit, the Old fields may be stale or still Nothing, so nothing is
        ' restored. The list removal and the flag reset below still run.
        If Me.m_Editing Then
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
        ' remove me if I am new
        If m_NewObject And Me.m_ParentList IsNot Nothing Then
            ' Sits outside the restore block, so a new object in a list is removed even when no
            ' edit was open. m_NewObject is inherited. The condition uses And, so both operands
            ' are evaluated; neither can throw, so this has no effect on the outcome.
            Me.m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit sees no open edit and takes a new snapshot.
        Me.m_Editing = False
    End Sub
#Region " Public Properties "
    ''' <summary>
    ''' Plain get and set with no change notification, unlike the column properties. LoadDataFromDto
    ''' and GetClone set it through here.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns Nothing for an empty field and the value otherwise, which gives the same
    ''' Nullable as returning the field itself. Every Nullable setter in this class has the same
    ''' shape: it writes and notifies when a value arrives over Nothing, when Nothing replaces a
    ''' value, or when two values differ. Nothing over Nothing and equal values do neither.
    ''' Contact_ID is also the value PkId returns.
    ''' </summary>
    Public Property Contact_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Contact_ID.HasValue Then Return Nothing Else Return m_Contact_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Example: with the field at 10, assigning 10 fails all three tests and nothing
            ' happens. Assigning 11 reaches the third branch, which stores 11 and notifies.
            ' Assigning Nothing takes the second branch.
            If value.HasValue And Not Me.m_Contact_ID.HasValue Then
                ' Going in to a value
                Me.m_Contact_ID = value
                MyBase.NotifyPropertyChanged("Contact_ID")
            ElseIf Me.m_Contact_ID.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_Contact_ID = value
                MyBase.NotifyPropertyChanged("Contact_ID")
            ElseIf value.HasValue AndAlso Me.m_Contact_ID.HasValue AndAlso Not value.Equals(Me.m_Contact_ID) Then
                ' changing from a value
                Me.m_Contact_ID = value
                MyBase.NotifyPropertyChanged("Contact_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Equality here is Decimal equality, which ignores scale. With 5 stored, assigning 5.00 counts
    ''' as no change, so the field keeps 5 with its original scale and no notification is raised.
    ''' </summary>
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Vendor_ID.HasValue Then Return Nothing Else Return m_Vendor_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The first two tests use And rather than AndAlso. Both sides only read HasValue, so
            ' evaluating both changes nothing.
            If value.HasValue And Not Me.m_Vendor_ID.HasValue Then
                ' Going in to a value
                Me.m_Vendor_ID = value
                MyBase.NotifyPropertyChanged("Vendor_ID")
            ElseIf Me.m_Vendor_ID.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_Vendor_ID = value
                MyBase.NotifyPropertyChanged("Vendor_ID")
            ElseIf value.HasValue AndAlso Me.m_Vendor_ID.HasValue AndAlso Not value.Equals(Me.m_Vendor_ID) Then
                ' changing from a value
                Me.m_Vendor_ID = value
                MyBase.NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning Nothing while the field is already Nothing matches no branch, so clearing an empty
    ''' Cust_ID raises no notification.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Cust_ID.HasValue Then Return Nothing Else Return m_Cust_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not Me.m_Cust_ID.HasValue Then
                ' Going in to a value
                Me.m_Cust_ID = value
                MyBase.NotifyPropertyChanged("Cust_ID")
            ElseIf Me.m_Cust_ID.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_Cust_ID = value
                MyBase.NotifyPropertyChanged("Cust_ID")
            ElseIf value.HasValue AndAlso Me.m_Cust_ID.HasValue AndAlso Not value.Equals(Me.m_Cust_ID) Then
                ' changing from a value
                Me.m_Cust_ID = value
                MyBase.NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each NotifyPropertyChanged call passes the literal "User_ID". If the property is renamed,
    ''' these strings must be renamed with it, or notifications go out under the old name; the same
    ''' holds for every property here.
    ''' </summary>
    Public Property User_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_User_ID.HasValue Then Return Nothing Else Return m_User_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not Me.m_User_ID.HasValue Then
                ' Going in to a value
                Me.m_User_ID = value
                MyBase.NotifyPropertyChanged("User_ID")
            ElseIf Me.m_User_ID.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_User_ID = value
                MyBase.NotifyPropertyChanged("User_ID")
            ElseIf value.HasValue AndAlso Me.m_User_ID.HasValue AndAlso Not value.Equals(Me.m_User_ID) Then
                ' changing from a value
                Me.m_User_ID = value
                MyBase.NotifyPropertyChanged("User_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The string setters use String.IsNullOrEmpty, so Nothing and "" count as the same empty
    ''' state. With the field Nothing, assigning "" matches no branch and the field stays Nothing.
    ''' With "abc" stored, assigning "" takes the second branch, stores "" and notifies once.
    ''' </summary>
    Public Property Contact_Name_TX() As String
        Get
            Return m_Contact_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Contact_Name_TX) Then
                ' Going in to a value
                Me.m_Contact_Name_TX = value
                MyBase.NotifyPropertyChanged("Contact_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Contact_Name_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Contact_Name_TX = value
                MyBase.NotifyPropertyChanged("Contact_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Contact_Name_TX) AndAlso Not value.Equals(Me.m_Contact_Name_TX) Then
                ' changing from a value
                Me.m_Contact_Name_TX = value
                MyBase.NotifyPropertyChanged("Contact_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The third test uses String.Equals, an ordinal, case-sensitive comparison, so changing "abc"
    ''' to "ABC" stores the new text and notifies.
    ''' </summary>
    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Notes_TX) Then
                ' Going in to a value
                Me.m_Notes_TX = value
                MyBase.NotifyPropertyChanged("Notes_TX")
            ElseIf Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Notes_TX = value
                MyBase.NotifyPropertyChanged("Notes_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Notes_TX) AndAlso Not value.Equals(Me.m_Notes_TX) Then
                ' changing from a value
                Me.m_Notes_TX = value
                MyBase.NotifyPropertyChanged("Notes_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only Nothing and "" count as empty. A single space is a value, so replacing Nothing with " "
    ''' stores the space and notifies.
    ''' </summary>
    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Email_TX) Then
                ' Going in to a value
                Me.m_Email_TX = value
                MyBase.NotifyPropertyChanged("Email_TX")
            ElseIf Not String.IsNullOrEmpty(m_Email_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Email_TX = value
                MyBase.NotifyPropertyChanged("Email_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Email_TX) AndAlso Not value.Equals(Me.m_Email_TX) Then
                ' changing from a value
                Me.m_Email_TX = value
                MyBase.NotifyPropertyChanged("Email_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing keeps whichever empty form was passed. From "x", assigning Nothing stores Nothing
    ''' and assigning "" stores "". A later switch between those two empty forms is ignored.
    ''' </summary>
    Public Property Web_TX() As String
        Get
            Return m_Web_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_TX) Then
                ' Going in to a value
                Me.m_Web_TX = value
                MyBase.NotifyPropertyChanged("Web_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Web_TX = value
                MyBase.NotifyPropertyChanged("Web_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_TX) AndAlso Not value.Equals(Me.m_Web_TX) Then
                ' changing from a value
                Me.m_Web_TX = value
                MyBase.NotifyPropertyChanged("Web_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' DateTime equality compares ticks only. Assigning the same instant with a different Kind is
    ''' treated as unchanged, and the stored Kind stays as it was.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not Me.m_Creat_DT.HasValue Then Return Nothing Else Return m_Creat_DT.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not Me.m_Creat_DT.HasValue Then
                ' Going in to a value
                Me.m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not value.Equals(Me.m_Creat_DT) Then
                ' changing from a value
                Me.m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' In the third test AndAlso checks that value is non-empty first, so value.Equals is never
    ''' called on Nothing.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                ' Going in to a value
                Me.m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(Me.m_Creat_BY) Then
                ' changing from a value
                Me.m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Going from a date to Nothing always notifies, because the second test needs only that the
    ''' field has a value and the new one does not.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not Me.m_Mod_DT.HasValue Then Return Nothing Else Return m_Mod_DT.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not Me.m_Mod_DT.HasValue Then
                ' Going in to a value
                Me.m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not value.Equals(Me.m_Mod_DT) Then
                ' changing from a value
                Me.m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each branch assigns the field before calling NotifyPropertyChanged, so anything that reads
    ''' Mod_BY during that call already sees the new value.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                ' Going in to a value
                Me.m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(Me.m_Mod_BY) Then
                ' changing from a value
                Me.m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults sets "Y" through this setter. Any non-empty text is stored as given, and the
    ''' comparison is case-sensitive, so "y" and "Y" count as different values.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                ' Going in to a value
                Me.m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(Me.m_Activ_YN) Then
                ' changing from a value
                Me.m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each column here is listed separately in the three field sets, the parameterised
    ''' constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone. A
    ''' column added or removed must be changed in all of those places, or the copies fall out of
    ''' step.
    ''' </summary>
    Public Property lblCustomDropdown13() As String
        Get
            Return m_lblCustomDropdown13
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomDropdown13) Then
                ' Going in to a value
                Me.m_lblCustomDropdown13 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown13")
            ElseIf Not String.IsNullOrEmpty(m_lblCustomDropdown13) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_lblCustomDropdown13 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown13")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomDropdown13) AndAlso Not value.Equals(Me.m_lblCustomDropdown13) Then
                ' changing from a value
                Me.m_lblCustomDropdown13 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown13")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning the text already stored, for example from a dto that holds the same value, matches
    ''' no branch. A reload therefore raises nothing for columns that did not change.
    ''' </summary>
    Public Property lblCustomDropdown14() As String
        Get
            Return m_lblCustomDropdown14
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomDropdown14) Then
                ' Going in to a value
                Me.m_lblCustomDropdown14 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown14")
            ElseIf Not String.IsNullOrEmpty(m_lblCustomDropdown14) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_lblCustomDropdown14 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown14")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomDropdown14) AndAlso Not value.Equals(Me.m_lblCustomDropdown14) Then
                ' changing from a value
                Me.m_lblCustomDropdown14 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown14")
            End If
        End Set
    End Property
    ''' <summary>
    ''' From Nothing, any date is stored and notified. Assigning the identical date again afterwards
    ''' changes nothing.
    ''' </summary>
    Public Property lblCustomDate15() As Nullable(Of DateTime)
        Get
            If Not Me.m_lblCustomDate15.HasValue Then Return Nothing Else Return m_lblCustomDate15.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not Me.m_lblCustomDate15.HasValue Then
                ' Going in to a value
                Me.m_lblCustomDate15 = value
                MyBase.NotifyPropertyChanged("lblCustomDate15")
            ElseIf Me.m_lblCustomDate15.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_lblCustomDate15 = value
                MyBase.NotifyPropertyChanged("lblCustomDate15")
            ElseIf value.HasValue AndAlso Me.m_lblCustomDate15.HasValue AndAlso Not value.Equals(Me.m_lblCustomDate15) Then
                ' changing from a value
                Me.m_lblCustomDate15 = value
                MyBase.NotifyPropertyChanged("lblCustomDate15")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Because the return type is itself Nullable, the getter's Return Nothing yields an empty
    ''' Nullable, not DateTime.MinValue.
    ''' </summary>
    Public Property lblCustomDate16() As Nullable(Of DateTime)
        Get
            If Not Me.m_lblCustomDate16.HasValue Then Return Nothing Else Return m_lblCustomDate16.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not Me.m_lblCustomDate16.HasValue Then
                ' Going in to a value
                Me.m_lblCustomDate16 = value
                MyBase.NotifyPropertyChanged("lblCustomDate16")
            ElseIf Me.m_lblCustomDate16.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_lblCustomDate16 = value
                MyBase.NotifyPropertyChanged("lblCustomDate16")
            ElseIf value.HasValue AndAlso Me.m_lblCustomDate16.HasValue AndAlso Not value.Equals(Me.m_lblCustomDate16) Then
                ' changing from a value
                Me.m_lblCustomDate16 = value
                MyBase.NotifyPropertyChanged("lblCustomDate16")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing over "" is ignored as well: with the field holding "", assigning Nothing leaves ""
    ''' in place. The stored empty form therefore depends on which form was written first.
    ''' </summary>
    Public Property lblCustomDropdown17() As String
        Get
            Return m_lblCustomDropdown17
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomDropdown17) Then
                ' Going in to a value
                Me.m_lblCustomDropdown17 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown17")
            ElseIf Not String.IsNullOrEmpty(m_lblCustomDropdown17) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_lblCustomDropdown17 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown17")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomDropdown17) AndAlso Not value.Equals(Me.m_lblCustomDropdown17) Then
                ' changing from a value
                Me.m_lblCustomDropdown17 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown17")
            End If
        End Set
    End Property
    Public Property lblCustomDate18() As Nullable(Of DateTime)
        Get
            If Not Me.m_lblCustomDate18.HasValue Then Return Nothing Else Return m_lblCustomDate18.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not Me.m_lblCustomDate18.HasValue Then
                ' Going in to a value
                Me.m_lblCustomDate18 = value
                MyBase.NotifyPropertyChanged("lblCustomDate18")
            ElseIf Me.m_lblCustomDate18.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_lblCustomDate18 = value
                MyBase.NotifyPropertyChanged("lblCustomDate18")
            ElseIf value.HasValue AndAlso Me.m_lblCustomDate18.HasValue AndAlso Not value.Equals(Me.m_lblCustomDate18) Then
                ' changing from a value
                Me.m_lblCustomDate18 = value
                MyBase.NotifyPropertyChanged("lblCustomDate18")
            End If
        End Set
    End Property
    ''' <summary>
    ''' DateTime comparison is exact to the tick, so a difference of a single tick counts as a
    ''' change and notifies.
    ''' </summary>
    Public Property lblCustomDate19() As Nullable(Of DateTime)
        Get
            If Not Me.m_lblCustomDate19.HasValue Then Return Nothing Else Return m_lblCustomDate19.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not Me.m_lblCustomDate19.HasValue Then
                ' Going in to a value
                Me.m_lblCustomDate19 = value
                MyBase.NotifyPropertyChanged("lblCustomDate19")
            ElseIf Me.m_lblCustomDate19.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_lblCustomDate19 = value
                MyBase.NotifyPropertyChanged("lblCustomDate19")
            ElseIf value.HasValue AndAlso Me.m_lblCustomDate19.HasValue AndAlso Not value.Equals(Me.m_lblCustomDate19) Then
                ' changing from a value
                Me.m_lblCustomDate19 = value
                MyBase.NotifyPropertyChanged("lblCustomDate19")
            End If
        End Set
    End Property
    Public Property lblCustomDate20() As Nullable(Of DateTime)
        Get
            If Not Me.m_lblCustomDate20.HasValue Then Return Nothing Else Return m_lblCustomDate20.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not Me.m_lblCustomDate20.HasValue Then
                ' Going in to a value
                Me.m_lblCustomDate20 = value
                MyBase.NotifyPropertyChanged("lblCustomDate20")
            ElseIf Me.m_lblCustomDate20.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_lblCustomDate20 = value
                MyBase.NotifyPropertyChanged("lblCustomDate20")
            ElseIf value.HasValue AndAlso Me.m_lblCustomDate20.HasValue AndAlso Not value.Equals(Me.m_lblCustomDate20) Then
                ' changing from a value
                Me.m_lblCustomDate20 = value
                MyBase.NotifyPropertyChanged("lblCustomDate20")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text is stored without trimming, so "abc" and "abc " are different values and replacing one
    ''' with the other notifies.
    ''' </summary>
    Public Property lblCustomText21() As String
        Get
            Return m_lblCustomText21
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomText21) Then
                ' Going in to a value
                Me.m_lblCustomText21 = value
                MyBase.NotifyPropertyChanged("lblCustomText21")
            ElseIf Not String.IsNullOrEmpty(m_lblCustomText21) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_lblCustomText21 = value
                MyBase.NotifyPropertyChanged("lblCustomText21")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomText21) AndAlso Not value.Equals(Me.m_lblCustomText21) Then
                ' changing from a value
                Me.m_lblCustomText21 = value
                MyBase.NotifyPropertyChanged("lblCustomText21")
            End If
        End Set
    End Property
    Public Property lblCustomDate22() As Nullable(Of DateTime)
        Get
            If Not Me.m_lblCustomDate22.HasValue Then Return Nothing Else Return m_lblCustomDate22.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not Me.m_lblCustomDate22.HasValue Then
                ' Going in to a value
                Me.m_lblCustomDate22 = value
                MyBase.NotifyPropertyChanged("lblCustomDate22")
            ElseIf Me.m_lblCustomDate22.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_lblCustomDate22 = value
                MyBase.NotifyPropertyChanged("lblCustomDate22")
            ElseIf value.HasValue AndAlso Me.m_lblCustomDate22.HasValue AndAlso Not value.Equals(Me.m_lblCustomDate22) Then
                ' changing from a value
                Me.m_lblCustomDate22 = value
                MyBase.NotifyPropertyChanged("lblCustomDate22")
            End If
        End Set
    End Property
    Public Property lblCustomText23() As String
        Get
            Return m_lblCustomText23
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomText23) Then
                ' Going in to a value
                Me.m_lblCustomText23 = value
                MyBase.NotifyPropertyChanged("lblCustomText23")
            ElseIf Not String.IsNullOrEmpty(m_lblCustomText23) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_lblCustomText23 = value
                MyBase.NotifyPropertyChanged("lblCustomText23")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomText23) AndAlso Not value.Equals(Me.m_lblCustomText23) Then
                ' changing from a value
                Me.m_lblCustomText23 = value
                MyBase.NotifyPropertyChanged("lblCustomText23")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Typed as String. Any non-empty text is accepted, and case matters in the comparison, exactly
    ''' as for the other text columns.
    ''' </summary>
    Public Property lblCustomBool24() As String
        Get
            Return m_lblCustomBool24
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomBool24) Then
                ' Going in to a value
                Me.m_lblCustomBool24 = value
                MyBase.NotifyPropertyChanged("lblCustomBool24")
            ElseIf Not String.IsNullOrEmpty(m_lblCustomBool24) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_lblCustomBool24 = value
                MyBase.NotifyPropertyChanged("lblCustomBool24")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomBool24) AndAlso Not value.Equals(Me.m_lblCustomBool24) Then
                ' changing from a value
                Me.m_lblCustomBool24 = value
                MyBase.NotifyPropertyChanged("lblCustomBool24")
            End If
        End Set
    End Property
    Public Property lblCustomBool25() As String
        Get
            Return m_lblCustomBool25
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomBool25) Then
                ' Going in to a value
                Me.m_lblCustomBool25 = value
                MyBase.NotifyPropertyChanged("lblCustomBool25")
            ElseIf Not String.IsNullOrEmpty(m_lblCustomBool25) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_lblCustomBool25 = value
                MyBase.NotifyPropertyChanged("lblCustomBool25")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomBool25) AndAlso Not value.Equals(Me.m_lblCustomBool25) Then
                ' changing from a value
                Me.m_lblCustomBool25 = value
                MyBase.NotifyPropertyChanged("lblCustomBool25")
            End If
        End Set
    End Property
    Public Property lblCustomBool26() As String
        Get
            Return m_lblCustomBool26
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomBool26) Then
                ' Going in to a value
                Me.m_lblCustomBool26 = value
                MyBase.NotifyPropertyChanged("lblCustomBool26")
            ElseIf Not String.IsNullOrEmpty(m_lblCustomBool26) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_lblCustomBool26 = value
                MyBase.NotifyPropertyChanged("lblCustomBool26")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomBool26) AndAlso Not value.Equals(Me.m_lblCustomBool26) Then
                ' changing from a value
                Me.m_lblCustomBool26 = value
                MyBase.NotifyPropertyChanged("lblCustomBool26")
            End If
        End Set
    End Property
    Public Property lblCustomDropdown27() As String
        Get
            Return m_lblCustomDropdown27
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomDropdown27) Then
                ' Going in to a value
                Me.m_lblCustomDropdown27 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown27")
            ElseIf Not String.IsNullOrEmpty(m_lblCustomDropdown27) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_lblCustomDropdown27 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown27")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomDropdown27) AndAlso Not value.Equals(Me.m_lblCustomDropdown27) Then
                ' changing from a value
                Me.m_lblCustomDropdown27 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown27")
            End If
        End Set
    End Property
    Public Property lblCustomDropdown28() As String
        Get
            Return m_lblCustomDropdown28
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomDropdown28) Then
                ' Going in to a value
                Me.m_lblCustomDropdown28 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown28")
            ElseIf Not String.IsNullOrEmpty(m_lblCustomDropdown28) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_lblCustomDropdown28 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown28")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomDropdown28) AndAlso Not value.Equals(Me.m_lblCustomDropdown28) Then
                ' changing from a value
                Me.m_lblCustomDropdown28 = value
                MyBase.NotifyPropertyChanged("lblCustomDropdown28")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning Nothing or "" onto an empty field is ignored, so loading a blank address over a
    ''' blank one raises nothing.
    ''' </summary>
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Address_TX) Then
                ' Going in to a value
                Me.m_Address_TX = value
                MyBase.NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Address_TX = value
                MyBase.NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) AndAlso Not value.Equals(Me.m_Address_TX) Then
                ' changing from a value
                Me.m_Address_TX = value
                MyBase.NotifyPropertyChanged("Address_TX")
            End If
        End Set
    End Property
    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_City_TX) Then
                ' Going in to a value
                Me.m_City_TX = value
                MyBase.NotifyPropertyChanged("City_TX")
            ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_City_TX = value
                MyBase.NotifyPropertyChanged("City_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_City_TX) AndAlso Not value.Equals(Me.m_City_TX) Then
                ' changing from a value
                Me.m_City_TX = value
                MyBase.NotifyPropertyChanged("City_TX")
            End If
        End Set
    End Property
    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_State_TX) Then
                ' Going in to a value
                Me.m_State_TX = value
                MyBase.NotifyPropertyChanged("State_TX")
            ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_State_TX = value
                MyBase.NotifyPropertyChanged("State_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_State_TX) AndAlso Not value.Equals(Me.m_State_TX) Then
                ' changing from a value
                Me.m_State_TX = value
                MyBase.NotifyPropertyChanged("State_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Kept as text, so leading zeros stay as given and "01234" differs from "1234".
    ''' </summary>
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Zip_TX) Then
                ' Going in to a value
                Me.m_Zip_TX = value
                MyBase.NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Zip_TX = value
                MyBase.NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) AndAlso Not value.Equals(Me.m_Zip_TX) Then
                ' changing from a value
                Me.m_Zip_TX = value
                MyBase.NotifyPropertyChanged("Zip_TX")
            End If
        End Set
    End Property
    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Country_TX) Then
                ' Going in to a value
                Me.m_Country_TX = value
                MyBase.NotifyPropertyChanged("Country_TX")
            ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Country_TX = value
                MyBase.NotifyPropertyChanged("Country_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) AndAlso Not value.Equals(Me.m_Country_TX) Then
                ' changing from a value
                Me.m_Country_TX = value
                MyBase.NotifyPropertyChanged("Country_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any non-empty code is stored as given; the setter does not look the code up or check it
    ''' against anything.
    ''' </summary>
    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
                ' Going in to a value
                Me.m_Ref_Address_CD = value
                MyBase.NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Ref_Address_CD = value
                MyBase.NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Address_CD) AndAlso Not value.Equals(Me.m_Ref_Address_CD) Then
                ' changing from a value
                Me.m_Ref_Address_CD = value
                MyBase.NotifyPropertyChanged("Ref_Address_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Going from 7 to Nothing takes the second branch and notifies. Assigning Nothing again
    ''' afterwards is ignored.
    ''' </summary>
    Public Property Address_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Address_ID.HasValue Then Return Nothing Else Return m_Address_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not Me.m_Address_ID.HasValue Then
                ' Going in to a value
                Me.m_Address_ID = value
                MyBase.NotifyPropertyChanged("Address_ID")
            ElseIf Me.m_Address_ID.HasValue And Not value.HasValue Then
                ' going in to a Null
                Me.m_Address_ID = value
                MyBase.NotifyPropertyChanged("Address_ID")
            ElseIf value.HasValue AndAlso Me.m_Address_ID.HasValue AndAlso Not value.Equals(Me.m_Address_ID) Then
                ' changing from a value
                Me.m_Address_ID = value
                MyBase.NotifyPropertyChanged("Address_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Phone text is kept exactly as given, so "12-34" and "1234" compare unequal and switching
    ''' between them notifies.
    ''' </summary>
    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Home_Phone) Then
                ' Going in to a value
                Me.m_Home_Phone = value
                MyBase.NotifyPropertyChanged("Home_Phone")
            ElseIf Not String.IsNullOrEmpty(m_Home_Phone) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Home_Phone = value
                MyBase.NotifyPropertyChanged("Home_Phone")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Home_Phone) AndAlso Not value.Equals(Me.m_Home_Phone) Then
                ' changing from a value
                Me.m_Home_Phone = value
                MyBase.NotifyPropertyChanged("Home_Phone")
            End If
        End Set
    End Property
    Public Property Home_Extension_TX() As String
        Get
            Return m_Home_Extension_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Home_Extension_TX) Then
                ' Going in to a value
                Me.m_Home_Extension_TX = value
                MyBase.NotifyPropertyChanged("Home_Extension_TX")
            ElseIf Not String.IsNullOrEmpty(m_Home_Extension_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Home_Extension_TX = value
                MyBase.NotifyPropertyChanged("Home_Extension_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Home_Extension_TX) AndAlso Not value.Equals(Me.m_Home_Extension_TX) Then
                ' changing from a value
                Me.m_Home_Extension_TX = value
                MyBase.NotifyPropertyChanged("Home_Extension_TX")
            End If
        End Set
    End Property
    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cell_Phone) Then
                ' Going in to a value
                Me.m_Cell_Phone = value
                MyBase.NotifyPropertyChanged("Cell_Phone")
            ElseIf Not String.IsNullOrEmpty(m_Cell_Phone) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Cell_Phone = value
                MyBase.NotifyPropertyChanged("Cell_Phone")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cell_Phone) AndAlso Not value.Equals(Me.m_Cell_Phone) Then
                ' changing from a value
                Me.m_Cell_Phone = value
                MyBase.NotifyPropertyChanged("Cell_Phone")
            End If
        End Set
    End Property
    Public Property Cell_Extension_TX() As String
        Get
            Return m_Cell_Extension_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cell_Extension_TX) Then
                ' Going in to a value
                Me.m_Cell_Extension_TX = value
                MyBase.NotifyPropertyChanged("Cell_Extension_TX")
            ElseIf Not String.IsNullOrEmpty(m_Cell_Extension_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Cell_Extension_TX = value
                MyBase.NotifyPropertyChanged("Cell_Extension_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cell_Extension_TX) AndAlso Not value.Equals(Me.m_Cell_Extension_TX) Then
                ' changing from a value
                Me.m_Cell_Extension_TX = value
                MyBase.NotifyPropertyChanged("Cell_Extension_TX")
            End If
        End Set
    End Property
    Public Property Fax_Phone() As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fax_Phone) Then
                ' Going in to a value
                Me.m_Fax_Phone = value
                MyBase.NotifyPropertyChanged("Fax_Phone")
            ElseIf Not String.IsNullOrEmpty(m_Fax_Phone) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Fax_Phone = value
                MyBase.NotifyPropertyChanged("Fax_Phone")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fax_Phone) AndAlso Not value.Equals(Me.m_Fax_Phone) Then
                ' changing from a value
                Me.m_Fax_Phone = value
                MyBase.NotifyPropertyChanged("Fax_Phone")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Last column in every copy list: LoadDataFromDto, GetDto and GetClone each end their column
    ''' copies with it.
    ''' </summary>
    Public Property Fax_Extension_TX() As String
        Get
            Return m_Fax_Extension_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fax_Extension_TX) Then
                ' Going in to a value
                Me.m_Fax_Extension_TX = value
                MyBase.NotifyPropertyChanged("Fax_Extension_TX")
            ElseIf Not String.IsNullOrEmpty(m_Fax_Extension_TX) And String.IsNullOrEmpty(value) Then
                ' going in to a Null
                Me.m_Fax_Extension_TX = value
                MyBase.NotifyPropertyChanged("Fax_Extension_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fax_Extension_TX) AndAlso Not value.Equals(Me.m_Fax_Extension_TX) Then
                ' changing from a value
                Me.m_Fax_Extension_TX = value
                MyBase.NotifyPropertyChanged("Fax_Extension_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reports the Contact_ID accepted by the last AcceptChanges, or Nothing before any. Comparing
    ''' it with Contact_ID shows whether the key changed since then.
    ''' </summary>
    Public ReadOnly Property OriginalContact_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgContact_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgCust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalUser_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgUser_ID
        End Get
    End Property
    ''' <summary>
    ''' Like every Original property, it is read-only and CancelEdit does not touch it, so it keeps
    ''' the accepted value while an edit is rolled back.
    ''' </summary>
    Public ReadOnly Property OriginalContact_Name_TX() As String
        Get
            Return Me.m_OrgContact_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalNotes_TX() As String
        Get
            Return Me.m_OrgNotes_TX
        End Get
    End Property
    Public ReadOnly Property OriginalEmail_TX() As String
        Get
            Return Me.m_OrgEmail_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWeb_TX() As String
        Get
            Return Me.m_OrgWeb_TX
        End Get
    End Property
    ''' <summary>
    ''' After LoadDataFromDto with Accept set to False, this still shows the previously accepted
    ''' date, not the one just loaded.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property
    ''' <summary>
    ''' After a later change to Activ_YN, this keeps the older accepted value until AcceptChanges
    ''' runs again.
    ''' </summary>
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDropdown13() As String
        Get
            Return Me.m_OrglblCustomDropdown13
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDropdown14() As String
        Get
            Return Me.m_OrglblCustomDropdown14
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDate15() As Nullable(Of DateTime)
        Get
            Return Me.m_OrglblCustomDate15
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDate16() As Nullable(Of DateTime)
        Get
            Return Me.m_OrglblCustomDate16
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDropdown17() As String
        Get
            Return Me.m_OrglblCustomDropdown17
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDate18() As Nullable(Of DateTime)
        Get
            Return Me.m_OrglblCustomDate18
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDate19() As Nullable(Of DateTime)
        Get
            Return Me.m_OrglblCustomDate19
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDate20() As Nullable(Of DateTime)
        Get
            Return Me.m_OrglblCustomDate20
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomText21() As String
        Get
            Return Me.m_OrglblCustomText21
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDate22() As Nullable(Of DateTime)
        Get
            Return Me.m_OrglblCustomDate22
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomText23() As String
        Get
            Return Me.m_OrglblCustomText23
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomBool24() As String
        Get
            Return Me.m_OrglblCustomBool24
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomBool25() As String
        Get
            Return Me.m_OrglblCustomBool25
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomBool26() As String
        Get
            Return Me.m_OrglblCustomBool26
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDropdown27() As String
        Get
            Return Me.m_OrglblCustomDropdown27
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomDropdown28() As String
        Get
            Return Me.m_OrglblCustomDropdown28
        End Get
    End Property
    Public ReadOnly Property OriginalAddress_TX() As String
        Get
            Return Me.m_OrgAddress_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCity_TX() As String
        Get
            Return Me.m_OrgCity_TX
        End Get
    End Property
    Public ReadOnly Property OriginalState_TX() As String
        Get
            Return Me.m_OrgState_TX
        End Get
    End Property
    Public ReadOnly Property OriginalZip_TX() As String
        Get
            Return Me.m_OrgZip_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCountry_TX() As String
        Get
            Return Me.m_OrgCountry_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Address_CD() As String
        Get
            Return Me.m_OrgRef_Address_CD
        End Get
    End Property
    Public ReadOnly Property OriginalAddress_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgAddress_ID
        End Get
    End Property
    Public ReadOnly Property OriginalHome_Phone() As String
        Get
            Return Me.m_OrgHome_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalHome_Extension_TX() As String
        Get
            Return Me.m_OrgHome_Extension_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCell_Phone() As String
        Get
            Return Me.m_OrgCell_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalCell_Extension_TX() As String
        Get
            Return Me.m_OrgCell_Extension_TX
        End Get
    End Property
    Public ReadOnly Property OriginalFax_Phone() As String
        Get
            Return Me.m_OrgFax_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalFax_Extension_TX() As String
        Get
            Return Me.m_OrgFax_Extension_TX
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Return the system defined primary key for this object.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Returns Contact_ID boxed as Object. A Contact_ID without a value boxes to Nothing,
            ' so callers get Nothing rather than an empty Nullable.
            Return Me.Contact_ID
        End Get
    End Property
#Region " Load + Save "
    ''' <summary>
    ''' Loads and accepts in one step by passing True, so afterwards the Original properties match
    ''' the loaded values.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_User_Contact)
        Me.LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Copies a dto into this object through the property setters, so only real changes are
    ''' notified and the setter rules apply; for example, an incoming "" leaves a field that holds
    ''' Nothing as Nothing. With Accept True, the loaded values become the baseline through
    ''' AcceptChanges. With False, the earlier baseline stays, and the Original properties still
    ''' show the values from before the load.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_User_Contact, ByVal Accept As Boolean)
        ' Paired with EndDataLoad below, and all the property copies run between the two calls. If
        ' dto is Nothing, reading dto.DtoGUID two lines down throws NullReferenceException after
        ' StartDataLoad has run and before EndDataLoad.
        Me.StartDataLoad()
        ' Kept until the next GetDto call, which replaces it.
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        ' Columns are loaded in declaration order. No setter here reads another property, so the
        ' order does not change the stored result.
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
        ' Closes the bracket opened by StartDataLoad, so AcceptChanges and the child loading below
        ' run outside it.
        Me.EndDataLoad()
        ' The Org fields are filled only after every column is set, so the baseline holds the
        ' complete loaded row.
        If Accept Then Me.AcceptChanges()
        ' Runs last and regardless of Accept, once this object's own columns and baseline are in
        ' place.
        Me.LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new dtoV_User_Contact from the current values on every call, stores it in m_Dto and
    ''' returns it. Values are read through the getters, so Nothing stays Nothing and "" passes
    ''' through as "". IsDeleted and DtoGUID are carried across so the receiver can match and
    ''' classify the row.
    ''' </summary>
    Public Function GetDto() As dtoV_User_Contact
        Me.m_Dto = New dtoV_User_Contact
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence. An inserted object that was also edited gets IsInserted True,
        ' and this method does not set HasChanges on its dto.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        Else
            ' Only ever sets HasChanges to True. When there are no changes, the dto keeps whatever
            ' HasChanges its constructor gave it.
            If Me.HasChanges Then Me.m_Dto.HasChanges = True
        End If

        Me.m_Dto.Contact_ID = Me.Contact_ID
        Me.m_Dto.Vendor_ID = Me.Vendor_ID
        Me.m_Dto.Cust_ID = Me.Cust_ID
        Me.m_Dto.User_ID = Me.User_ID
        Me.m_Dto.Contact_Name_TX = Me.Contact_Name_TX
        Me.m_Dto.Notes_TX = Me.Notes_TX
        Me.m_Dto.Email_TX = Me.Email_TX
        Me.m_Dto.Web_TX = Me.Web_TX
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN
        Me.m_Dto.lblCustomDropdown13 = Me.lblCustomDropdown13
        Me.m_Dto.lblCustomDropdown14 = Me.lblCustomDropdown14
        Me.m_Dto.lblCustomDate15 = Me.lblCustomDate15
        Me.m_Dto.lblCustomDate16 = Me.lblCustomDate16
        Me.m_Dto.lblCustomDropdown17 = Me.lblCustomDropdown17
        Me.m_Dto.lblCustomDate18 = Me.lblCustomDate18
        Me.m_Dto.lblCustomDate19 = Me.lblCustomDate19
        Me.m_Dto.lblCustomDate20 = Me.lblCustomDate20
        Me.m_Dto.lblCustomText21 = Me.lblCustomText21
        Me.m_Dto.lblCustomDate22 = Me.lblCustomDate22
        Me.m_Dto.lblCustomText23 = Me.lblCustomText23
        Me.m_Dto.lblCustomBool24 = Me.lblCustomBool24
        Me.m_Dto.lblCustomBool25 = Me.lblCustomBool25
        Me.m_Dto.lblCustomBool26 = Me.lblCustomBool26
        Me.m_Dto.lblCustomDropdown27 = Me.lblCustomDropdown27
        Me.m_Dto.lblCustomDropdown28 = Me.lblCustomDropdown28
        Me.m_Dto.Address_TX = Me.Address_TX
        Me.m_Dto.City_TX = Me.City_TX
        Me.m_Dto.State_TX = Me.State_TX
        Me.m_Dto.Zip_TX = Me.Zip_TX
        Me.m_Dto.Country_TX = Me.Country_TX
        Me.m_Dto.Ref_Address_CD = Me.Ref_Address_CD
        Me.m_Dto.Address_ID = Me.Address_ID
        Me.m_Dto.Home_Phone = Me.Home_Phone
        Me.m_Dto.Home_Extension_TX = Me.Home_Extension_TX
        Me.m_Dto.Cell_Phone = Me.Cell_Phone
        Me.m_Dto.Cell_Extension_TX = Me.Cell_Extension_TX
        Me.m_Dto.Fax_Phone = Me.Fax_Phone
        Me.m_Dto.Fax_Extension_TX = Me.Fax_Extension_TX
        ' Called after m_Dto already refers to the new, filled dto, so GetChildDtos runs while the
        ' field holds this instance.
        Me.GetChildDtos()
        Return Me.m_Dto
    End Function
    ''' <summary>
    ''' Creates a copy with the same column values but a new DtoGUID. Values go through the clone's
    ''' setters after its parameterless constructor, so copied values that differ from the clone's
    ''' starting state raise notifications on the clone. IsDeleted, ParentList, the Org baseline and
    ''' the Old snapshot are not copied from the source.
    ''' </summary>
    Public Function GetClone() As V_User_Contact
        ' The parameterless constructor runs LoadNew, so the clone starts from a new object's
        ' state instead of copying this object's flags.
        Dim clone As V_User_Contact = New V_User_Contact()
        ' A fresh Guid, so GetDto on the clone and on the source produce dtos with different
        ' DtoGUID values.
        clone.DtoGUID = System.Guid.NewGuid()
        ' The key is copied as well, so the source and the clone report the same PkId.
        clone.Contact_ID = Me.Contact_ID
        clone.Vendor_ID = Me.Vendor_ID
        clone.Cust_ID = Me.Cust_ID
        clone.User_ID = Me.User_ID
        ' Goes through the clone's setter. If the clone's field still holds Nothing, an empty
        ' source string leaves it Nothing, so a source Contact_Name_TX of "" reads back as Nothing
        ' on the clone.
        clone.Contact_Name_TX = Me.Contact_Name_TX
        clone.Notes_TX = Me.Notes_TX
        clone.Email_TX = Me.Email_TX
        clone.Web_TX = Me.Web_TX
        clone.Creat_DT = Me.Creat_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Mod_BY = Me.Mod_BY
        ' Copied like the other columns. If the clone already holds "Y" and the source holds
        ' Nothing, the setter's second branch clears the clone's value and notifies.
        clone.Activ_YN = Me.Activ_YN
        clone.lblCustomDropdown13 = Me.lblCustomDropdown13
        clone.lblCustomDropdown14 = Me.lblCustomDropdown14
        clone.lblCustomDate15 = Me.lblCustomDate15
        clone.lblCustomDate16 = Me.lblCustomDate16
        clone.lblCustomDropdown17 = Me.lblCustomDropdown17
        clone.lblCustomDate18 = Me.lblCustomDate18
        clone.lblCustomDate19 = Me.lblCustomDate19
        clone.lblCustomDate20 = Me.lblCustomDate20
        clone.lblCustomText21 = Me.lblCustomText21
        clone.lblCustomDate22 = Me.lblCustomDate22
        clone.lblCustomText23 = Me.lblCustomText23
        clone.lblCustomBool24 = Me.lblCustomBool24
        clone.lblCustomBool25 = Me.lblCustomBool25
        clone.lblCustomBool26 = Me.lblCustomBool26
        clone.lblCustomDropdown27 = Me.lblCustomDropdown27
        clone.lblCustomDropdown28 = Me.lblCustomDropdown28
        clone.Address_TX = Me.Address_TX
        clone.City_TX = Me.City_TX
        clone.State_TX = Me.State_TX
        clone.Zip_TX = Me.Zip_TX
        clone.Country_TX = Me.Country_TX
        clone.Ref_Address_CD = Me.Ref_Address_CD
        clone.Address_ID = Me.Address_ID
        clone.Home_Phone = Me.Home_Phone
        clone.Home_Extension_TX = Me.Home_Extension_TX
        clone.Cell_Phone = Me.Cell_Phone
        clone.Cell_Extension_TX = Me.Cell_Extension_TX
        clone.Fax_Phone = Me.Fax_Phone
        clone.Fax_Extension_TX = Me.Fax_Extension_TX

        ' Returned without calling AcceptChanges, so the clone's Original properties do not
        ' reflect the copied values until the caller accepts them.
        Return clone
    End Function
#End Region
End Class
#End Region
