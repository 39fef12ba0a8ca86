' Carries one contact record as a flat, serializable set of properties: owner links to a vendor,
' customer or user, a name and notes, audit stamps, a block of numbered custom fields, one
' address, and three phone numbers with extensions, plus bookkeeping flags. Each property is a
' direct pass-through to its private field, with no validation or side effect, so values
' round-trip unchanged. The flags are independent of the data. Editing a property does not set
' HasChanges, and IsDeleted clears nothing, so the code that loads and saves these objects must
' set them.
Option Explicit On

''' <summary>
''' Runtime serialization writes each private field by name, so renaming, retyping or dropping one
''' changes the stored form and can break reading objects written earlier.
''' </summary>
<System.Serializable()>
Public Class dtoV_User_Contact

#Region " Variables "

    Private m_Contact_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Vendor_ID, Cust_ID and User_ID are separate nullable links. Nothing here requires exactly
    ''' one of them, so a record may carry none, one or several, and readers must check HasValue on
    ''' each.
    ''' </summary>
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_User_ID As System.Nullable(Of Decimal)
    Private m_Contact_Name_TX As String
    Private m_Notes_TX As String
    Private m_Email_TX As String
    Private m_Web_TX As String
    ''' <summary>
    ''' Dates are Nullable(Of Date). Nothing marks an unset value, and reading .Value on it throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Only the Date custom fields carry a matching type, as nullable Dates. The Dropdown, Text and
    ''' Bool ones are all strings, so a Bool entry holds whatever text the caller stores and needs
    ''' its own parsing.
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
    ''' The address parts are independent strings. None is checked or formatted, and nothing keeps
    ''' them consistent with Address_ID or Ref_Address_CD.
    ''' </summary>
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Ref_Address_CD As String
    Private m_Address_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Phone numbers and their extensions are free text held in separate fields. Leading zeros and
    ''' punctuation are preserved, and a number can be set without an extension or the reverse.
    ''' </summary>
    Private m_Home_Phone As String
    Private m_Home_Extension_TX As String
    Private m_Cell_Phone As String
    Private m_Cell_Extension_TX As String
    Private m_Fax_Phone As String
    Private m_Fax_Extension_TX As String
    ''' <summary>
    ''' Held apart from m_Mod_DT. No code here copies one into the other, so they match only when a
    ''' caller makes them match.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Guid is a structure with no Nothing state. It keeps its default until assigned, and the
    ''' Booleans below start False.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Properties "

    ''' <summary>
    ''' Assigning replaces the identity outright. Nothing checks that it differs from the Guid on
    ''' any other object.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No property setter in this class sets this flag. A caller relying on it to detect edits must
    ''' set it True after changing values.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Only records the mark; all other fields keep their values when it is set.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    Public Property Contact_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Contact_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Contact_ID = value
        End Set
    End Property

    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Vendor_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Vendor_ID = value
        End Set
    End Property

    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Cust_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Cust_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Can be set together with Vendor_ID or Cust_ID; no rule here stops that.
    ''' </summary>
    Public Property User_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_User_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_User_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Contact_Name_TX is independent of the linked vendor, customer or user. Nothing copies a name
    ''' from them.
    ''' </summary>
    Public Property Contact_Name_TX() As String
        Get
            Return Me.m_Contact_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Contact_Name_TX = value
        End Set
    End Property

    Public Property Notes_TX() As String
        Get
            Return Me.m_Notes_TX
        End Get
        Set(ByVal value As String)
            Me.m_Notes_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Email_TX is stored as given. No format check is made, so an empty or malformed address
    ''' passes through.
    ''' </summary>
    Public Property Email_TX() As String
        Get
            Return Me.m_Email_TX
        End Get
        Set(ByVal value As String)
            Me.m_Email_TX = value
        End Set
    End Property

    Public Property Web_TX() As String
        Get
            Return Me.m_Web_TX
        End Get
        Set(ByVal value As String)
            Me.m_Web_TX = value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Mod_DT is freely settable and is not stamped automatically when other properties change.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Activ_YN is a free string. Nothing here limits it to particular letters or treats Nothing as
    ''' a default.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    Public Property lblCustomDropdown13() As String
        Get
            Return Me.m_lblCustomDropdown13
        End Get
        Set(ByVal value As String)
            Me.m_lblCustomDropdown13 = value
        End Set
    End Property

    Public Property lblCustomDropdown14() As String
        Get
            Return Me.m_lblCustomDropdown14
        End Get
        Set(ByVal value As String)
            Me.m_lblCustomDropdown14 = value
        End Set
    End Property

    ''' <summary>
    ''' Unset custom dates stay Nothing rather than taking Date's default value, so code reading
    ''' them must handle the missing case.
    ''' </summary>
    Public Property lblCustomDate15() As System.Nullable(Of Date)
        Get
            Return Me.m_lblCustomDate15
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_lblCustomDate15 = value
        End Set
    End Property

    Public Property lblCustomDate16() As System.Nullable(Of Date)
        Get
            Return Me.m_lblCustomDate16
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_lblCustomDate16 = value
        End Set
    End Property

    Public Property lblCustomDropdown17() As String
        Get
            Return Me.m_lblCustomDropdown17
        End Get
        Set(ByVal value As String)
            Me.m_lblCustomDropdown17 = value
        End Set
    End Property

    Public Property lblCustomDate18() As System.Nullable(Of Date)
        Get
            Return Me.m_lblCustomDate18
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_lblCustomDate18 = value
        End Set
    End Property

    Public Property lblCustomDate19() As System.Nullable(Of Date)
        Get
            Return Me.m_lblCustomDate19
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_lblCustomDate19 = value
        End Set
    End Property

    Public Property lblCustomDate20() As System.Nullable(Of Date)
        Get
            Return Me.m_lblCustomDate20
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_lblCustomDate20 = value
        End Set
    End Property

    Public Property lblCustomText21() As String
        Get
            Return Me.m_lblCustomText21
        End Get
        Set(ByVal value As String)
            Me.m_lblCustomText21 = value
        End Set
    End Property

    Public Property lblCustomDate22() As System.Nullable(Of Date)
        Get
            Return Me.m_lblCustomDate22
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_lblCustomDate22 = value
        End Set
    End Property

    Public Property lblCustomText23() As String
        Get
            Return Me.m_lblCustomText23
        End Get
        Set(ByVal value As String)
            Me.m_lblCustomText23 = value
        End Set
    End Property

    ''' <summary>
    ''' Although named Bool, this is a String. Any text, an empty string or Nothing is accepted, so
    ''' readers must compare it against whatever values the saving code writes.
    ''' </summary>
    Public Property lblCustomBool24() As String
        Get
            Return Me.m_lblCustomBool24
        End Get
        Set(ByVal value As String)
            Me.m_lblCustomBool24 = value
        End Set
    End Property

    Public Property lblCustomBool25() As String
        Get
            Return Me.m_lblCustomBool25
        End Get
        Set(ByVal value As String)
            Me.m_lblCustomBool25 = value
        End Set
    End Property

    Public Property lblCustomBool26() As String
        Get
            Return Me.m_lblCustomBool26
        End Get
        Set(ByVal value As String)
            Me.m_lblCustomBool26 = value
        End Set
    End Property

    ''' <summary>
    ''' Dropdown values are stored as the raw string given. Nothing here checks it against a list of
    ''' allowed options.
    ''' </summary>
    Public Property lblCustomDropdown27() As String
        Get
            Return Me.m_lblCustomDropdown27
        End Get
        Set(ByVal value As String)
            Me.m_lblCustomDropdown27 = value
        End Set
    End Property

    Public Property lblCustomDropdown28() As String
        Get
            Return Me.m_lblCustomDropdown28
        End Get
        Set(ByVal value As String)
            Me.m_lblCustomDropdown28 = value
        End Set
    End Property

    Public Property Address_TX() As String
        Get
            Return Me.m_Address_TX
        End Get
        Set(ByVal value As String)
            Me.m_Address_TX = value
        End Set
    End Property

    Public Property City_TX() As String
        Get
            Return Me.m_City_TX
        End Get
        Set(ByVal value As String)
            Me.m_City_TX = value
        End Set
    End Property

    Public Property State_TX() As String
        Get
            Return Me.m_State_TX
        End Get
        Set(ByVal value As String)
            Me.m_State_TX = value
        End Set
    End Property

    Public Property Zip_TX() As String
        Get
            Return Me.m_Zip_TX
        End Get
        Set(ByVal value As String)
            Me.m_Zip_TX = value
        End Set
    End Property

    Public Property Country_TX() As String
        Get
            Return Me.m_Country_TX
        End Get
        Set(ByVal value As String)
            Me.m_Country_TX = value
        End Set
    End Property

    Public Property Ref_Address_CD() As String
        Get
            Return Me.m_Ref_Address_CD
        End Get
        Set(ByVal value As String)
            Me.m_Ref_Address_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Address_ID is a nullable number independent of the text address parts. Setting it does not
    ''' load or clear them.
    ''' </summary>
    Public Property Address_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Address_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Address_ID = value
        End Set
    End Property

    Public Property Home_Phone() As String
        Get
            Return Me.m_Home_Phone
        End Get
        Set(ByVal value As String)
            Me.m_Home_Phone = value
        End Set
    End Property

    Public Property Home_Extension_TX() As String
        Get
            Return Me.m_Home_Extension_TX
        End Get
        Set(ByVal value As String)
            Me.m_Home_Extension_TX = value
        End Set
    End Property

    Public Property Cell_Phone() As String
        Get
            Return Me.m_Cell_Phone
        End Get
        Set(ByVal value As String)
            Me.m_Cell_Phone = value
        End Set
    End Property

    Public Property Cell_Extension_TX() As String
        Get
            Return Me.m_Cell_Extension_TX
        End Get
        Set(ByVal value As String)
            Me.m_Cell_Extension_TX = value
        End Set
    End Property

    Public Property Fax_Phone() As String
        Get
            Return Me.m_Fax_Phone
        End Get
        Set(ByVal value As String)
            Me.m_Fax_Phone = value
        End Set
    End Property

    ''' <summary>
    ''' Fax_Extension_TX can hold a value even when Fax_Phone is Nothing, because the two setters do
    ''' not check each other.
    ''' </summary>
    Public Property Fax_Extension_TX() As String
        Get
            Return Me.m_Fax_Extension_TX
        End Get
        Set(ByVal value As String)
            Me.m_Fax_Extension_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this does not change Mod_DT, and changing Mod_DT does not update this.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
