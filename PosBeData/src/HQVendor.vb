' Holds one vendor record as a bindable business object with change tracking, and moves it to and
' from dtoHQVendor. Every column lives in three parallel field sets. The current values sit behind
' the public properties. The m_Old* values are captured by BeginEdit and written back by
' CancelEdit. The m_Org* values are captured by AcceptChanges and exposed through the Original*
' properties. Data comes in through LoadDataFromDto, which assigns through the setters between
' StartDataLoad and EndDataLoad and then, by default, calls AcceptChanges. It goes out through
' GetDto, which builds a new dto flagged as inserted or changed.
Imports System
Imports GalriVik
Imports PosCommon

Partial Public Class HQVendor
   Inherits BaseBizDataObject


	'member variables
	Dim m_DtoGUID As Guid
	''' <summary>
	''' Holds whichever dto was touched last: the one passed to LoadDataFromDto, or the new one
	''' GetDto builds. GetDto replaces it on every call rather than reusing it.
	''' </summary>
	Dim m_Dto As dtoHQVendor
	''' <summary>
	''' Current values behind the public properties. The parameterized constructor and CancelEdit
	''' write these fields directly. LoadDataFromDto and GetClone go through the property setters
	''' instead, so only those two paths apply the setters' change checks and notifications.
	''' </summary>
	Dim m_Vendor_ID as Nullable(Of Decimal)
	Dim m_Vendor_Name_TX as String
	Dim m_Vendor_YN as String
	Dim m_Mfg_YN as String
	Dim m_Notes_TX as String
	Dim m_Creat_BY as String
	Dim m_Creat_DT as Nullable(Of DateTime)
	Dim m_Mod_BY as String
	Dim m_Mod_DT as Nullable(Of DateTime)
	Dim m_Activ_YN as String
	Dim m_CreateName as String
	Dim m_ModName as String
	Dim m_Address_TX as String
	Dim m_City_TX as String
	Dim m_State_TX as String
	Dim m_Zip_TX as String
	Dim m_Country_TX as String
	Dim m_Ref_Address_CD as String
	Dim m_Home_Phone as String
	Dim m_Cell_Phone as String
	Dim m_Fax_Phone as String
	Dim m_Email_TX as String
	Dim m_Web_TX as String
	Dim m_Mfg_Type_CD as Nullable(Of Decimal)
	Dim m_Name_TX as String
	Dim m_Default_Terms_ID as Nullable(Of Decimal)
	Dim m_Address_ID as Nullable(Of Decimal)
	Dim m_Vendor_Account_TX as String
	Dim m_Accounting_Link_ID as String
	Dim m_Last_Sync_DT as Nullable(Of DateTime)
	Dim m_Import_Username_TX as String
	Dim m_Import_Password_TX as String
	Dim m_Import_Code_TX as String
	Dim m_Default_PayTo_Vendor_ID as Nullable(Of Decimal)

	'original property values
	Dim m_OldVendor_ID as Nullable(Of Decimal)
	''' <summary>
	''' The m_Old* fields hold the snapshot taken by BeginEdit and are read only by CancelEdit. They
	''' are a separate set from the m_Org* fields below, which AcceptChanges fills and the Original*
	''' properties return.
	''' </summary>
	Dim m_OldVendor_Name_TX as String
	Dim m_OldVendor_YN as String
	Dim m_OldMfg_YN as String
	Dim m_OldNotes_TX as String
	Dim m_OldCreat_BY as String
	Dim m_OldCreat_DT as Nullable(Of DateTime)
	Dim m_OldMod_BY as String
	Dim m_OldMod_DT as Nullable(Of DateTime)
	Dim m_OldActiv_YN as String
	Dim m_OldCreateName as String
	Dim m_OldModName as String
	Dim m_OldAddress_TX as String
	Dim m_OldCity_TX as String
	Dim m_OldState_TX as String
	Dim m_OldZip_TX as String
	Dim m_OldCountry_TX as String
	Dim m_OldRef_Address_CD as String
	Dim m_OldHome_Phone as String
	Dim m_OldCell_Phone as String
	Dim m_OldFax_Phone as String
	Dim m_OldEmail_TX as String
	Dim m_OldWeb_TX as String
	Dim m_OldMfg_Type_CD as Nullable(Of Decimal)
	Dim m_OldName_TX as String
	Dim m_OldDefault_Terms_ID as Nullable(Of Decimal)
	Dim m_OldAddress_ID as Nullable(Of Decimal)
	Dim m_OldVendor_Account_TX as String
	Dim m_OldAccounting_Link_ID as String
	Dim m_OldLast_Sync_DT as Nullable(Of DateTime)
	Dim m_OldImport_Username_TX as String
	Dim m_OldImport_Password_TX as String
	Dim m_OldImport_Code_TX as String
	Dim m_OldDefault_PayTo_Vendor_ID as Nullable(Of Decimal)

	'original property values
	Dim m_OrgVendor_ID as Nullable(Of Decimal)
	''' <summary>
	''' The m_Org* fields are the baseline as of the last AcceptChanges. Nothing else in this class
	''' writes them, so the Original* properties only move when AcceptChanges runs.
	''' </summary>
	Dim m_OrgVendor_Name_TX as String
	Dim m_OrgVendor_YN as String
	Dim m_OrgMfg_YN as String
	Dim m_OrgNotes_TX as String
	Dim m_OrgCreat_BY as String
	Dim m_OrgCreat_DT as Nullable(Of DateTime)
	Dim m_OrgMod_BY as String
	Dim m_OrgMod_DT as Nullable(Of DateTime)
	Dim m_OrgActiv_YN as String
	Dim m_OrgCreateName as String
	Dim m_OrgModName as String
	Dim m_OrgAddress_TX as String
	Dim m_OrgCity_TX as String
	Dim m_OrgState_TX as String
	Dim m_OrgZip_TX as String
	Dim m_OrgCountry_TX as String
	Dim m_OrgRef_Address_CD as String
	Dim m_OrgHome_Phone as String
	Dim m_OrgCell_Phone as String
	Dim m_OrgFax_Phone as String
	Dim m_OrgEmail_TX as String
	Dim m_OrgWeb_TX as String
	Dim m_OrgMfg_Type_CD as Nullable(Of Decimal)
	Dim m_OrgName_TX as String
	Dim m_OrgDefault_Terms_ID as Nullable(Of Decimal)
	Dim m_OrgAddress_ID as Nullable(Of Decimal)
	Dim m_OrgVendor_Account_TX as String
	Dim m_OrgAccounting_Link_ID as String
	Dim m_OrgLast_Sync_DT as Nullable(Of DateTime)
	Dim m_OrgImport_Username_TX as String
	Dim m_OrgImport_Password_TX as String
	Dim m_OrgImport_Code_TX as String
	Dim m_OrgDefault_PayTo_Vendor_ID as Nullable(Of Decimal)

	''' <summary>
	''' Collection this vendor is attached to, or Nothing. CancelEdit reads it to remove a new,
	''' cancelled object. Friend access lets code elsewhere in the assembly set it without going
	''' through the ParentList property.
	''' </summary>
	Friend m_ParentList As HQVendorCollection


	'constructors
Public Sub New()
' GetClone builds its copy through this constructor, so whatever LoadNew sets up applies to every
' clone before the copied values are assigned over it.
MyBase.New()
Call LoadNew()
End Sub
''' <summary>
''' Writes each field directly, bypassing the setters. No NotifyPropertyChanged fires and LoadNew is
''' not called. Nothing here fills m_Old* or m_Org*. Strings are stored exactly as passed, so an
''' empty string and Nothing stay distinct here, whereas the setters never replace one with the
''' other.
''' </summary>
Public Sub New(ByVal nVendor_ID as Nullable(Of Decimal),ByVal nVendor_Name_TX as String,ByVal nVendor_YN as String,ByVal nMfg_YN as String,ByVal nNotes_TX as String,ByVal nCreat_BY as String,ByVal nCreat_DT as Nullable(Of DateTime),ByVal nMod_BY as String,ByVal nMod_DT as Nullable(Of DateTime),ByVal nActiv_YN as String,ByVal nCreateName as String,ByVal nModName as String,ByVal nAddress_TX as String,ByVal nCity_TX as String,ByVal nState_TX as String,ByVal nZip_TX as String,ByVal nCountry_TX as String,ByVal nRef_Address_CD as String,ByVal nHome_Phone as String,ByVal nCell_Phone as String,ByVal nFax_Phone as String,ByVal nEmail_TX as String,ByVal nWeb_TX as String,ByVal nMfg_Type_CD as Nullable(Of Decimal),ByVal nName_TX as String,ByVal nDefault_Terms_ID as Nullable(Of Decimal),ByVal nAddress_ID as Nullable(Of Decimal),ByVal nVendor_Account_TX as String,ByVal nAccounting_Link_ID as String,ByVal nLast_Sync_DT as Nullable(Of DateTime),ByVal nImport_Username_TX as String,ByVal nImport_Password_TX as String,ByVal nImport_Code_TX as String,ByVal nDefault_PayTo_Vendor_ID as Nullable(Of Decimal))
m_Vendor_ID = nVendor_ID
m_Vendor_Name_TX = nVendor_Name_TX
m_Vendor_YN = nVendor_YN
m_Mfg_YN = nMfg_YN
m_Notes_TX = nNotes_TX
m_Creat_BY = nCreat_BY
m_Creat_DT = nCreat_DT
m_Mod_BY = nMod_BY
m_Mod_DT = nMod_DT
m_Activ_YN = nActiv_YN
m_CreateName = nCreateName
m_ModName = nModName
m_Address_TX = nAddress_TX
m_City_TX = nCity_TX
m_State_TX = nState_TX
m_Zip_TX = nZip_TX
m_Country_TX = nCountry_TX
m_Ref_Address_CD = nRef_Address_CD
m_Home_Phone = nHome_Phone
m_Cell_Phone = nCell_Phone
m_Fax_Phone = nFax_Phone
m_Email_TX = nEmail_TX
m_Web_TX = nWeb_TX
m_Mfg_Type_CD = nMfg_Type_CD
m_Name_TX = nName_TX
m_Default_Terms_ID = nDefault_Terms_ID
m_Address_ID = nAddress_ID
m_Vendor_Account_TX = nVendor_Account_TX
m_Accounting_Link_ID = nAccounting_Link_ID
m_Last_Sync_DT = nLast_Sync_DT
m_Import_Username_TX = nImport_Username_TX
m_Import_Password_TX = nImport_Password_TX
m_Import_Code_TX = nImport_Code_TX
m_Default_PayTo_Vendor_ID = nDefault_PayTo_Vendor_ID
End Sub
''' <summary>
''' Plain accessor over m_ParentList that raises no notification. Setting it to Nothing makes
''' CancelEdit skip the removal step.
''' </summary>
Public Property ParentList() As HQVendorCollection
	Get
		Return m_ParentList
	End Get
	Set(value As HQVendorCollection)
		m_ParentList=value
	End Set
End Property

''' <summary>
''' Makes the current values the new baseline by copying each one into its m_Org* twin. Example: if
''' Vendor_Name_TX went from Nothing to "V1", after this call OriginalVendor_Name_TX also returns
''' "V1". Until the next AcceptChanges, comparing Original* with the live properties shows what
''' changed since then.
''' </summary>
Public Overrides Sub AcceptChanges()

m_OrgVendor_ID = m_Vendor_ID
m_OrgVendor_Name_TX = m_Vendor_Name_TX
m_OrgVendor_YN = m_Vendor_YN
m_OrgMfg_YN = m_Mfg_YN
m_OrgNotes_TX = m_Notes_TX
m_OrgCreat_BY = m_Creat_BY
m_OrgCreat_DT = m_Creat_DT
m_OrgMod_BY = m_Mod_BY
m_OrgMod_DT = m_Mod_DT
m_OrgActiv_YN = m_Activ_YN
m_OrgCreateName = m_CreateName
m_OrgModName = m_ModName
m_OrgAddress_TX = m_Address_TX
m_OrgCity_TX = m_City_TX
m_OrgState_TX = m_State_TX
m_OrgZip_TX = m_Zip_TX
m_OrgCountry_TX = m_Country_TX
m_OrgRef_Address_CD = m_Ref_Address_CD
m_OrgHome_Phone = m_Home_Phone
m_OrgCell_Phone = m_Cell_Phone
m_OrgFax_Phone = m_Fax_Phone
m_OrgEmail_TX = m_Email_TX
m_OrgWeb_TX = m_Web_TX
m_OrgMfg_Type_CD = m_Mfg_Type_CD
m_OrgName_TX = m_Name_TX
m_OrgDefault_Terms_ID = m_Default_Terms_ID
m_OrgAddress_ID = m_Address_ID
m_OrgVendor_Account_TX = m_Vendor_Account_TX
m_OrgAccounting_Link_ID = m_Accounting_Link_ID
m_OrgLast_Sync_DT = m_Last_Sync_DT
m_OrgImport_Username_TX = m_Import_Username_TX
m_OrgImport_Password_TX = m_Import_Password_TX
m_OrgImport_Code_TX = m_Import_Code_TX
m_OrgDefault_PayTo_Vendor_ID = m_Default_PayTo_Vendor_ID
' The base call comes after the copy, so whatever the base class does on acceptance runs with
' m_Org* already equal to the current values.
MyBase.AcceptChanges()
End Sub

''' <summary>
''' Snapshots the current values into m_Old* so CancelEdit can restore them. The m_Org* baseline is
''' untouched, so a cancelled edit returns to the state at BeginEdit, not to the state at the last
''' AcceptChanges.
''' </summary>
Public Overrides Sub BeginEdit()
If Not m_Editing Then  'prevent new values from being overwritten by multiple calls to BeginEdit
	m_OldVendor_ID = m_Vendor_ID
	m_OldVendor_Name_TX = m_Vendor_Name_TX
	m_OldVendor_YN = m_Vendor_YN
	m_OldMfg_YN = m_Mfg_YN
	m_OldNotes_TX = m_Notes_TX
	m_OldCreat_BY = m_Creat_BY
	m_OldCreat_DT = m_Creat_DT
	m_OldMod_BY = m_Mod_BY
	m_OldMod_DT = m_Mod_DT
	m_OldActiv_YN = m_Activ_YN
	m_OldCreateName = m_CreateName
	m_OldModName = m_ModName
	m_OldAddress_TX = m_Address_TX
	m_OldCity_TX = m_City_TX
	m_OldState_TX = m_State_TX
	m_OldZip_TX = m_Zip_TX
	m_OldCountry_TX = m_Country_TX
	m_OldRef_Address_CD = m_Ref_Address_CD
	m_OldHome_Phone = m_Home_Phone
	m_OldCell_Phone = m_Cell_Phone
	m_OldFax_Phone = m_Fax_Phone
	m_OldEmail_TX = m_Email_TX
	m_OldWeb_TX = m_Web_TX
	m_OldMfg_Type_CD = m_Mfg_Type_CD
	m_OldName_TX = m_Name_TX
	m_OldDefault_Terms_ID = m_Default_Terms_ID
	m_OldAddress_ID = m_Address_ID
	m_OldVendor_Account_TX = m_Vendor_Account_TX
	m_OldAccounting_Link_ID = m_Accounting_Link_ID
	m_OldLast_Sync_DT = m_Last_Sync_DT
	m_OldImport_Username_TX = m_Import_Username_TX
	m_OldImport_Password_TX = m_Import_Password_TX
	m_OldImport_Code_TX = m_Import_Code_TX
	m_OldDefault_PayTo_Vendor_ID = m_Default_PayTo_Vendor_ID
End If
' Set outside the If, so a second BeginEdit keeps the flag True and leaves the first snapshot in
' place. In this class only CancelEdit clears it.
m_Editing=True
End Sub

''' <summary>
''' Rolls back to the BeginEdit snapshot by writing fields directly, so no NotifyPropertyChanged is
''' raised for the restored values. Without an open edit (m_Editing False), the current values are
''' left as they are.
''' </summary>
Public Overrides Sub CancelEdit()
If m_Editing Then 
	m_Vendor_ID = m_OldVendor_ID
	m_Vendor_Name_TX = m_OldVendor_Name_TX
	m_Vendor_YN = m_OldVendor_YN
	m_Mfg_YN = m_OldMfg_YN
	m_Notes_TX = m_OldNotes_TX
	m_Creat_BY = m_OldCreat_BY
	m_Creat_DT = m_OldCreat_DT
	m_Mod_BY = m_OldMod_BY
	m_Mod_DT = m_OldMod_DT
	m_Activ_YN = m_OldActiv_YN
	m_CreateName = m_OldCreateName
	m_ModName = m_OldModName
	m_Address_TX = m_OldAddress_TX
	m_City_TX = m_OldCity_TX
	m_State_TX = m_OldState_TX
	m_Zip_TX = m_OldZip_TX
	m_Country_TX = m_OldCountry_TX
	m_Ref_Address_CD = m_OldRef_Address_CD
	m_Home_Phone = m_OldHome_Phone
	m_Cell_Phone = m_OldCell_Phone
	m_Fax_Phone = m_OldFax_Phone
	m_Email_TX = m_OldEmail_TX
	m_Web_TX = m_OldWeb_TX
	m_Mfg_Type_CD = m_OldMfg_Type_CD
	m_Name_TX = m_OldName_TX
	m_Default_Terms_ID = m_OldDefault_Terms_ID
	m_Address_ID = m_OldAddress_ID
	m_Vendor_Account_TX = m_OldVendor_Account_TX
	m_Accounting_Link_ID = m_OldAccounting_Link_ID
	m_Last_Sync_DT = m_OldLast_Sync_DT
	m_Import_Username_TX = m_OldImport_Username_TX
	m_Import_Password_TX = m_OldImport_Password_TX
	m_Import_Code_TX = m_OldImport_Code_TX
	m_Default_PayTo_Vendor_ID = m_OldDefault_PayTo_Vendor_ID
End If

' Runs whether or not an edit was open. A vendor flagged new that is attached to a collection is
' removed from that collection. The restore above has already run by then.
If m_NewObject And m_ParentList IsNot Nothing Then
	m_ParentList.Remove(Me)
End If

' Cleared last, so the next BeginEdit takes a fresh snapshot instead of keeping the old one.
m_Editing=False
End Sub

'public prperties
Public Property DtoGUID() as System.Guid
	Get
		' GetDto copies this into the outgoing dto, and GetClone gives each clone a new Guid while
		' copying Vendor_ID. That makes it identify this instance's dto rather than the vendor
		' record itself.
		Return m_DtoGUID
	End Get
	Set(value as System.Guid)
		m_DtoGUID = value
		' nothing to raise yet since its not listed into any object
	End Set
End Property
''' <summary>
''' The getter yields Nothing when unset and otherwise the stored value. The setter raises
''' NotifyPropertyChanged only for a real change: unset to set, set to unset, or two values that
''' differ by Equals. Assigning Nothing over Nothing matches no branch and does nothing.
''' </summary>
Public Property Vendor_ID () as Nullable(Of Decimal)
	Get
		if m_Vendor_ID.HasValue=false then
			Return nothing
		Else
			Return New Nullable(Of Decimal) (m_Vendor_ID)
		End If
	End Get
	Set(value as Nullable(Of Decimal))
		If value.HasValue and Not m_Vendor_ID.HasValue Then
			m_Vendor_ID = value
			NotifyPropertyChanged("Vendor_ID")
		ElseIf m_Vendor_ID.HasValue and not value.HasValue Then
			m_Vendor_ID= value
			NotifyPropertyChanged("Vendor_ID")
		ElseIf value.HasValue and m_Vendor_ID.HasValue then
	 		 ' Decimal.Equals compares numeric value, not scale. With 5.0 stored, assigning 5.00
	 		 ' counts as no change, so the field keeps 5.0 and nothing is raised.
	 		 If not value.Equals(m_Vendor_ID) Then
				m_Vendor_ID = value
				NotifyPropertyChanged("Vendor_ID")
			End If
		End If
	End Set
End Property

''' <summary>
''' The setter treats Nothing and "" as the same empty state. Assigning "" over Nothing, or Nothing
''' over "", matches no branch, so the stored form stays as it was and no event fires. Every other
''' string property below follows the same three-branch rule.
''' </summary>
Public Property Vendor_Name_TX() as String
	Get
		Return m_Vendor_Name_TX
	End Get
	Set(value as String)
		' The first two branches use And rather than AndAlso, so both IsNullOrEmpty calls always
		' run. IsNullOrEmpty accepts Nothing, so neither call can throw.
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
			m_Vendor_Name_TX = value
			NotifyPropertyChanged("Vendor_Name_TX")
		ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
			m_Vendor_Name_TX= value
			NotifyPropertyChanged("Vendor_Name_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) Then
	 		 ' String.Equals here is ordinal and case-sensitive. Replacing "ABC" with "abc" counts
	 		 ' as a change, stores the new text and raises Vendor_Name_TX.
	 		 If Not value.Equals(m_Vendor_Name_TX) Then
				m_Vendor_Name_TX = value
				NotifyPropertyChanged("Vendor_Name_TX")
			End If
		End If
	End Set
End Property

''' <summary>
''' Nothing in this setter limits the value to particular letters. Any non-empty string is stored as
''' given and compared by the same ordinal rule.
''' </summary>
Public Property Vendor_YN() as String
	Get
		Return m_Vendor_YN
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_YN) Then
			m_Vendor_YN = value
			NotifyPropertyChanged("Vendor_YN")
		ElseIf Not String.IsNullOrEmpty(m_Vendor_YN) And String.IsNullOrEmpty(value) Then
			m_Vendor_YN= value
			NotifyPropertyChanged("Vendor_YN")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_YN) Then
	 		 If Not value.Equals(m_Vendor_YN) Then
				m_Vendor_YN = value
				NotifyPropertyChanged("Vendor_YN")
			End If
		End If
	End Set
End Property

Public Property Mfg_YN() as String
	Get
		Return m_Mfg_YN
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_YN) Then
			m_Mfg_YN = value
			NotifyPropertyChanged("Mfg_YN")
		ElseIf Not String.IsNullOrEmpty(m_Mfg_YN) And String.IsNullOrEmpty(value) Then
			m_Mfg_YN= value
			NotifyPropertyChanged("Mfg_YN")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mfg_YN) Then
	 		 If Not value.Equals(m_Mfg_YN) Then
				m_Mfg_YN = value
				NotifyPropertyChanged("Mfg_YN")
			End If
		End If
	End Set
End Property

''' <summary>
''' Whitespace is not empty to IsNullOrEmpty. Replacing Nothing with " " takes the first branch,
''' stores the space and raises Notes_TX.
''' </summary>
Public Property Notes_TX() as String
	Get
		Return m_Notes_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Notes_TX) Then
			m_Notes_TX = value
			NotifyPropertyChanged("Notes_TX")
		ElseIf Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(value) Then
			m_Notes_TX= value
			NotifyPropertyChanged("Notes_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Notes_TX) Then
	 		 If Not value.Equals(m_Notes_TX) Then
				m_Notes_TX = value
				NotifyPropertyChanged("Notes_TX")
			End If
		End If
	End Set
End Property

''' <summary>
''' No trimming happens before the comparison. With "ab" stored, assigning "ab " is a change and
''' raises Creat_BY.
''' </summary>
Public Property Creat_BY() as String
	Get
		Return m_Creat_BY
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
			m_Creat_BY = value
			NotifyPropertyChanged("Creat_BY")
		ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
			m_Creat_BY= value
			NotifyPropertyChanged("Creat_BY")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) Then
	 		 If Not value.Equals(m_Creat_BY) Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			End If
		End If
	End Set
End Property

''' <summary>
''' The nullable DateTime properties follow the same three-branch rule as Vendor_ID: only a move
''' between unset and set, or between two unequal dates, stores the value and raises an event.
''' </summary>
Public Property Creat_DT () as Nullable(Of DateTime)
	Get
		if m_Creat_DT.HasValue=false then
			Return nothing
		Else
			Return New Nullable(Of DateTime) (m_Creat_DT)
		End If
	End Get
	Set(value as Nullable(Of DateTime))
		If value.HasValue and Not m_Creat_DT.HasValue Then
			m_Creat_DT = value
			NotifyPropertyChanged("Creat_DT")
		ElseIf m_Creat_DT.HasValue and not value.HasValue Then
			m_Creat_DT= value
			NotifyPropertyChanged("Creat_DT")
		ElseIf value.HasValue and m_Creat_DT.HasValue then
	 		 ' DateTime.Equals compares ticks only, ignoring Kind. A value with the same ticks but
	 		 ' a different Kind counts as unchanged, and the stored value with its original Kind
	 		 ' is kept.
	 		 If not value.Equals(m_Creat_DT) Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			End If
		End If
	End Set
End Property

Public Property Mod_BY() as String
	Get
		Return m_Mod_BY
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
			m_Mod_BY = value
			NotifyPropertyChanged("Mod_BY")
		ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
			m_Mod_BY= value
			NotifyPropertyChanged("Mod_BY")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) Then
	 		 If Not value.Equals(m_Mod_BY) Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			End If
		End If
	End Set
End Property

Public Property Mod_DT () as Nullable(Of DateTime)
	Get
		if m_Mod_DT.HasValue=false then
			Return nothing
		Else
			Return New Nullable(Of DateTime) (m_Mod_DT)
		End If
	End Get
	Set(value as Nullable(Of DateTime))
		If value.HasValue and Not m_Mod_DT.HasValue Then
			m_Mod_DT = value
			NotifyPropertyChanged("Mod_DT")
		ElseIf m_Mod_DT.HasValue and not value.HasValue Then
			' Clearing a set date takes this branch, storing Nothing and raising Mod_DT. A second
			' Nothing afterwards matches no branch and raises nothing.
			m_Mod_DT= value
			NotifyPropertyChanged("Mod_DT")
		ElseIf value.HasValue and m_Mod_DT.HasValue then
	 		 If not value.Equals(m_Mod_DT) Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			End If
		End If
	End Set
End Property

Public Property Activ_YN() as String
	Get
		Return m_Activ_YN
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
			m_Activ_YN = value
			NotifyPropertyChanged("Activ_YN")
		ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
			m_Activ_YN= value
			NotifyPropertyChanged("Activ_YN")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) Then
	 		 ' Case matters here as in every string setter. With "Y" stored, assigning "y"
	 		 ' replaces it and raises Activ_YN.
	 		 If Not value.Equals(m_Activ_YN) Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			End If
		End If
	End Set
End Property

Public Property CreateName() as String
	Get
		Return m_CreateName
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CreateName) Then
			m_CreateName = value
			NotifyPropertyChanged("CreateName")
		ElseIf Not String.IsNullOrEmpty(m_CreateName) And String.IsNullOrEmpty(value) Then
			m_CreateName= value
			NotifyPropertyChanged("CreateName")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CreateName) Then
	 		 If Not value.Equals(m_CreateName) Then
				m_CreateName = value
				NotifyPropertyChanged("CreateName")
			End If
		End If
	End Set
End Property

Public Property ModName() as String
	Get
		Return m_ModName
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ModName) Then
			m_ModName = value
			NotifyPropertyChanged("ModName")
		ElseIf Not String.IsNullOrEmpty(m_ModName) And String.IsNullOrEmpty(value) Then
			m_ModName= value
			NotifyPropertyChanged("ModName")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ModName) Then
	 		 If Not value.Equals(m_ModName) Then
				m_ModName = value
				NotifyPropertyChanged("ModName")
			End If
		End If
	End Set
End Property

Public Property Address_TX() as String
	Get
		Return m_Address_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Address_TX) Then
			m_Address_TX = value
			NotifyPropertyChanged("Address_TX")
		ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(value) Then
			m_Address_TX= value
			NotifyPropertyChanged("Address_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) Then
	 		 If Not value.Equals(m_Address_TX) Then
				m_Address_TX = value
				NotifyPropertyChanged("Address_TX")
			End If
		End If
	End Set
End Property

Public Property City_TX() as String
	Get
		Return m_City_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_City_TX) Then
			m_City_TX = value
			NotifyPropertyChanged("City_TX")
		ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(value) Then
			m_City_TX= value
			NotifyPropertyChanged("City_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_City_TX) Then
	 		 If Not value.Equals(m_City_TX) Then
				m_City_TX = value
				NotifyPropertyChanged("City_TX")
			End If
		End If
	End Set
End Property

Public Property State_TX() as String
	Get
		Return m_State_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_State_TX) Then
			m_State_TX = value
			NotifyPropertyChanged("State_TX")
		ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(value) Then
			m_State_TX= value
			NotifyPropertyChanged("State_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_State_TX) Then
	 		 If Not value.Equals(m_State_TX) Then
				m_State_TX = value
				NotifyPropertyChanged("State_TX")
			End If
		End If
	End Set
End Property

''' <summary>
''' Kept as text, so leading zeros survive. "01234" and "1234" are different strings, and switching
''' between them raises Zip_TX.
''' </summary>
Public Property Zip_TX() as String
	Get
		Return m_Zip_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Zip_TX) Then
			m_Zip_TX = value
			NotifyPropertyChanged("Zip_TX")
		ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(value) Then
			m_Zip_TX= value
			NotifyPropertyChanged("Zip_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) Then
	 		 If Not value.Equals(m_Zip_TX) Then
				m_Zip_TX = value
				NotifyPropertyChanged("Zip_TX")
			End If
		End If
	End Set
End Property

Public Property Country_TX() as String
	Get
		Return m_Country_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Country_TX) Then
			m_Country_TX = value
			NotifyPropertyChanged("Country_TX")
		ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(value) Then
			m_Country_TX= value
			NotifyPropertyChanged("Country_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) Then
	 		 If Not value.Equals(m_Country_TX) Then
				m_Country_TX = value
				NotifyPropertyChanged("Country_TX")
			End If
		End If
	End Set
End Property

Public Property Ref_Address_CD() as String
	Get
		Return m_Ref_Address_CD
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
			m_Ref_Address_CD = value
			NotifyPropertyChanged("Ref_Address_CD")
		ElseIf Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(value) Then
			m_Ref_Address_CD= value
			NotifyPropertyChanged("Ref_Address_CD")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Address_CD) Then
	 		 If Not value.Equals(m_Ref_Address_CD) Then
				m_Ref_Address_CD = value
				NotifyPropertyChanged("Ref_Address_CD")
			End If
		End If
	End Set
End Property

Public Property Home_Phone() as String
	Get
		Return m_Home_Phone
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Home_Phone) Then
			m_Home_Phone = value
			NotifyPropertyChanged("Home_Phone")
		ElseIf Not String.IsNullOrEmpty(m_Home_Phone) And String.IsNullOrEmpty(value) Then
			m_Home_Phone= value
			NotifyPropertyChanged("Home_Phone")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Home_Phone) Then
	 		 If Not value.Equals(m_Home_Phone) Then
				m_Home_Phone = value
				NotifyPropertyChanged("Home_Phone")
			End If
		End If
	End Set
End Property

Public Property Cell_Phone() as String
	Get
		Return m_Cell_Phone
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cell_Phone) Then
			m_Cell_Phone = value
			NotifyPropertyChanged("Cell_Phone")
		ElseIf Not String.IsNullOrEmpty(m_Cell_Phone) And String.IsNullOrEmpty(value) Then
			m_Cell_Phone= value
			NotifyPropertyChanged("Cell_Phone")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cell_Phone) Then
	 		 If Not value.Equals(m_Cell_Phone) Then
				m_Cell_Phone = value
				NotifyPropertyChanged("Cell_Phone")
			End If
		End If
	End Set
End Property

Public Property Fax_Phone() as String
	Get
		Return m_Fax_Phone
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fax_Phone) Then
			m_Fax_Phone = value
			NotifyPropertyChanged("Fax_Phone")
		ElseIf Not String.IsNullOrEmpty(m_Fax_Phone) And String.IsNullOrEmpty(value) Then
			m_Fax_Phone= value
			NotifyPropertyChanged("Fax_Phone")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fax_Phone) Then
	 		 If Not value.Equals(m_Fax_Phone) Then
				m_Fax_Phone = value
				NotifyPropertyChanged("Fax_Phone")
			End If
		End If
	End Set
End Property

Public Property Email_TX() as String
	Get
		Return m_Email_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Email_TX) Then
			m_Email_TX = value
			NotifyPropertyChanged("Email_TX")
		ElseIf Not String.IsNullOrEmpty(m_Email_TX) And String.IsNullOrEmpty(value) Then
			m_Email_TX= value
			NotifyPropertyChanged("Email_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Email_TX) Then
	 		 If Not value.Equals(m_Email_TX) Then
				m_Email_TX = value
				NotifyPropertyChanged("Email_TX")
			End If
		End If
	End Set
End Property

Public Property Web_TX() as String
	Get
		Return m_Web_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_TX) Then
			m_Web_TX = value
			NotifyPropertyChanged("Web_TX")
		ElseIf Not String.IsNullOrEmpty(m_Web_TX) And String.IsNullOrEmpty(value) Then
			m_Web_TX= value
			NotifyPropertyChanged("Web_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_TX) Then
	 		 If Not value.Equals(m_Web_TX) Then
				m_Web_TX = value
				NotifyPropertyChanged("Web_TX")
			End If
		End If
	End Set
End Property

Public Property Mfg_Type_CD () as Nullable(Of Decimal)
	Get
		if m_Mfg_Type_CD.HasValue=false then
			Return nothing
		Else
			Return New Nullable(Of Decimal) (m_Mfg_Type_CD)
		End If
	End Get
	Set(value as Nullable(Of Decimal))
		If value.HasValue and Not m_Mfg_Type_CD.HasValue Then
			m_Mfg_Type_CD = value
			NotifyPropertyChanged("Mfg_Type_CD")
		ElseIf m_Mfg_Type_CD.HasValue and not value.HasValue Then
			m_Mfg_Type_CD= value
			NotifyPropertyChanged("Mfg_Type_CD")
		ElseIf value.HasValue and m_Mfg_Type_CD.HasValue then
	 		 ' Same scale-insensitive Decimal comparison as Vendor_ID. With 2 stored, assigning
	 		 ' 2.0 is equal, so no event fires and 2 stays.
	 		 If not value.Equals(m_Mfg_Type_CD) Then
				m_Mfg_Type_CD = value
				NotifyPropertyChanged("Mfg_Type_CD")
			End If
		End If
	End Set
End Property

Public Property Name_TX() as String
	Get
		Return m_Name_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
			m_Name_TX = value
			NotifyPropertyChanged("Name_TX")
		ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
			m_Name_TX= value
			NotifyPropertyChanged("Name_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) Then
	 		 If Not value.Equals(m_Name_TX) Then
				m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			End If
		End If
	End Set
End Property

''' <summary>
''' A nullable id using the Vendor_ID rules. The setter stores whatever number it is given, without
''' a lookup, and only compares it to the current value.
''' </summary>
Public Property Default_Terms_ID () as Nullable(Of Decimal)
	Get
		if m_Default_Terms_ID.HasValue=false then
			Return nothing
		Else
			Return New Nullable(Of Decimal) (m_Default_Terms_ID)
		End If
	End Get
	Set(value as Nullable(Of Decimal))
		If value.HasValue and Not m_Default_Terms_ID.HasValue Then
			m_Default_Terms_ID = value
			NotifyPropertyChanged("Default_Terms_ID")
		ElseIf m_Default_Terms_ID.HasValue and not value.HasValue Then
			m_Default_Terms_ID= value
			NotifyPropertyChanged("Default_Terms_ID")
		ElseIf value.HasValue and m_Default_Terms_ID.HasValue then
	 		 If not value.Equals(m_Default_Terms_ID) Then
				m_Default_Terms_ID = value
				NotifyPropertyChanged("Default_Terms_ID")
			End If
		End If
	End Set
End Property

Public Property Address_ID () as Nullable(Of Decimal)
	Get
		if m_Address_ID.HasValue=false then
			Return nothing
		Else
			Return New Nullable(Of Decimal) (m_Address_ID)
		End If
	End Get
	Set(value as Nullable(Of Decimal))
		If value.HasValue and Not m_Address_ID.HasValue Then
			m_Address_ID = value
			NotifyPropertyChanged("Address_ID")
		ElseIf m_Address_ID.HasValue and not value.HasValue Then
			m_Address_ID= value
			NotifyPropertyChanged("Address_ID")
		ElseIf value.HasValue and m_Address_ID.HasValue then
	 		 If not value.Equals(m_Address_ID) Then
				m_Address_ID = value
				NotifyPropertyChanged("Address_ID")
			End If
		End If
	End Set
End Property

Public Property Vendor_Account_TX() as String
	Get
		Return m_Vendor_Account_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Account_TX) Then
			m_Vendor_Account_TX = value
			NotifyPropertyChanged("Vendor_Account_TX")
		ElseIf Not String.IsNullOrEmpty(m_Vendor_Account_TX) And String.IsNullOrEmpty(value) Then
			m_Vendor_Account_TX= value
			NotifyPropertyChanged("Vendor_Account_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Account_TX) Then
	 		 If Not value.Equals(m_Vendor_Account_TX) Then
				m_Vendor_Account_TX = value
				NotifyPropertyChanged("Vendor_Account_TX")
			End If
		End If
	End Set
End Property

Public Property Accounting_Link_ID() as String
	Get
		Return m_Accounting_Link_ID
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
			m_Accounting_Link_ID = value
			NotifyPropertyChanged("Accounting_Link_ID")
		ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(value) Then
			m_Accounting_Link_ID= value
			NotifyPropertyChanged("Accounting_Link_ID")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) Then
	 		 If Not value.Equals(m_Accounting_Link_ID) Then
				m_Accounting_Link_ID = value
				NotifyPropertyChanged("Accounting_Link_ID")
			End If
		End If
	End Set
End Property

''' <summary>
''' The two getter branches give the same result a plain return of the field would: Nothing when
''' unset, the stored date otherwise.
''' </summary>
Public Property Last_Sync_DT () as Nullable(Of DateTime)
	Get
		if m_Last_Sync_DT.HasValue=false then
			Return nothing
		Else
			Return New Nullable(Of DateTime) (m_Last_Sync_DT)
		End If
	End Get
	Set(value as Nullable(Of DateTime))
		If value.HasValue and Not m_Last_Sync_DT.HasValue Then
			m_Last_Sync_DT = value
			NotifyPropertyChanged("Last_Sync_DT")
		ElseIf m_Last_Sync_DT.HasValue and not value.HasValue Then
			m_Last_Sync_DT= value
			NotifyPropertyChanged("Last_Sync_DT")
		ElseIf value.HasValue and m_Last_Sync_DT.HasValue then
	 		 If not value.Equals(m_Last_Sync_DT) Then
				m_Last_Sync_DT = value
				NotifyPropertyChanged("Last_Sync_DT")
			End If
		End If
	End Set
End Property

Public Property Import_Username_TX() as String
	Get
		Return m_Import_Username_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Import_Username_TX) Then
			m_Import_Username_TX = value
			NotifyPropertyChanged("Import_Username_TX")
		ElseIf Not String.IsNullOrEmpty(m_Import_Username_TX) And String.IsNullOrEmpty(value) Then
			m_Import_Username_TX= value
			NotifyPropertyChanged("Import_Username_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Import_Username_TX) Then
	 		 If Not value.Equals(m_Import_Username_TX) Then
				m_Import_Username_TX = value
				NotifyPropertyChanged("Import_Username_TX")
			End If
		End If
	End Set
End Property

Public Property Import_Password_TX() as String
	Get
		Return m_Import_Password_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Import_Password_TX) Then
			m_Import_Password_TX = value
			NotifyPropertyChanged("Import_Password_TX")
		ElseIf Not String.IsNullOrEmpty(m_Import_Password_TX) And String.IsNullOrEmpty(value) Then
			m_Import_Password_TX= value
			NotifyPropertyChanged("Import_Password_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Import_Password_TX) Then
	 		 If Not value.Equals(m_Import_Password_TX) Then
				m_Import_Password_TX = value
				NotifyPropertyChanged("Import_Password_TX")
			End If
		End If
	End Set
End Property

Public Property Import_Code_TX() as String
	Get
		Return m_Import_Code_TX
	End Get
	Set(value as String)
		If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Import_Code_TX) Then
			m_Import_Code_TX = value
			NotifyPropertyChanged("Import_Code_TX")
		ElseIf Not String.IsNullOrEmpty(m_Import_Code_TX) And String.IsNullOrEmpty(value) Then
			m_Import_Code_TX= value
			NotifyPropertyChanged("Import_Code_TX")
		ElseIf not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Import_Code_TX) Then
	 		 If Not value.Equals(m_Import_Code_TX) Then
				m_Import_Code_TX = value
				NotifyPropertyChanged("Import_Code_TX")
			End If
		End If
	End Set
End Property

''' <summary>
''' Last of the nullable Decimal properties; same three-branch rule. GetClone copies it through this
''' setter, so a clone starts with an equal value.
''' </summary>
Public Property Default_PayTo_Vendor_ID () as Nullable(Of Decimal)
	Get
		if m_Default_PayTo_Vendor_ID.HasValue=false then
			Return nothing
		Else
			Return New Nullable(Of Decimal) (m_Default_PayTo_Vendor_ID)
		End If
	End Get
	Set(value as Nullable(Of Decimal))
		If value.HasValue and Not m_Default_PayTo_Vendor_ID.HasValue Then
			m_Default_PayTo_Vendor_ID = value
			NotifyPropertyChanged("Default_PayTo_Vendor_ID")
		ElseIf m_Default_PayTo_Vendor_ID.HasValue and not value.HasValue Then
			m_Default_PayTo_Vendor_ID= value
			NotifyPropertyChanged("Default_PayTo_Vendor_ID")
		ElseIf value.HasValue and m_Default_PayTo_Vendor_ID.HasValue then
	 		 If not value.Equals(m_Default_PayTo_Vendor_ID) Then
				m_Default_PayTo_Vendor_ID = value
				NotifyPropertyChanged("Default_PayTo_Vendor_ID")
			End If
		End If
	End Set
End Property


' original default values
 Public ReadOnly Property OriginalVendor_ID as Nullable(Of Decimal)
	Get
		' The Original* properties read m_Org* directly and raise nothing. They change only when
		' AcceptChanges runs, including the call LoadDataFromDto makes by default.
		Return m_OrgVendor_ID
	End Get
End Property
 Public ReadOnly Property OriginalVendor_Name_TX as String
	Get
		Return m_OrgVendor_Name_TX
	End Get
End Property
 Public ReadOnly Property OriginalVendor_YN as String
	Get
		Return m_OrgVendor_YN
	End Get
End Property
 Public ReadOnly Property OriginalMfg_YN as String
	Get
		Return m_OrgMfg_YN
	End Get
End Property
 Public ReadOnly Property OriginalNotes_TX as String
	Get
		Return m_OrgNotes_TX
	End Get
End Property
 Public ReadOnly Property OriginalCreat_BY as String
	Get
		Return m_OrgCreat_BY
	End Get
End Property
 Public ReadOnly Property OriginalCreat_DT as Nullable(Of DateTime)
	Get
		Return m_OrgCreat_DT
	End Get
End Property
 Public ReadOnly Property OriginalMod_BY as String
	Get
		Return m_OrgMod_BY
	End Get
End Property
 Public ReadOnly Property OriginalMod_DT as Nullable(Of DateTime)
	Get
		Return m_OrgMod_DT
	End Get
End Property
 Public ReadOnly Property OriginalActiv_YN as String
	Get
		Return m_OrgActiv_YN
	End Get
End Property
 Public ReadOnly Property OriginalCreateName as String
	Get
		Return m_OrgCreateName
	End Get
End Property
 Public ReadOnly Property OriginalModName as String
	Get
		Return m_OrgModName
	End Get
End Property
 Public ReadOnly Property OriginalAddress_TX as String
	Get
		Return m_OrgAddress_TX
	End Get
End Property
 Public ReadOnly Property OriginalCity_TX as String
	Get
		Return m_OrgCity_TX
	End Get
End Property
 Public ReadOnly Property OriginalState_TX as String
	Get
		Return m_OrgState_TX
	End Get
End Property
 Public ReadOnly Property OriginalZip_TX as String
	Get
		Return m_OrgZip_TX
	End Get
End Property
 Public ReadOnly Property OriginalCountry_TX as String
	Get
		Return m_OrgCountry_TX
	End Get
End Property
 Public ReadOnly Property OriginalRef_Address_CD as String
	Get
		Return m_OrgRef_Address_CD
	End Get
End Property
 Public ReadOnly Property OriginalHome_Phone as String
	Get
		Return m_OrgHome_Phone
	End Get
End Property
 Public ReadOnly Property OriginalCell_Phone as String
	Get
		Return m_OrgCell_Phone
	End Get
End Property
 Public ReadOnly Property OriginalFax_Phone as String
	Get
		Return m_OrgFax_Phone
	End Get
End Property
 Public ReadOnly Property OriginalEmail_TX as String
	Get
		Return m_OrgEmail_TX
	End Get
End Property
 Public ReadOnly Property OriginalWeb_TX as String
	Get
		Return m_OrgWeb_TX
	End Get
End Property
 Public ReadOnly Property OriginalMfg_Type_CD as Nullable(Of Decimal)
	Get
		Return m_OrgMfg_Type_CD
	End Get
End Property
 Public ReadOnly Property OriginalName_TX as String
	Get
		Return m_OrgName_TX
	End Get
End Property
 Public ReadOnly Property OriginalDefault_Terms_ID as Nullable(Of Decimal)
	Get
		Return m_OrgDefault_Terms_ID
	End Get
End Property
 Public ReadOnly Property OriginalAddress_ID as Nullable(Of Decimal)
	Get
		Return m_OrgAddress_ID
	End Get
End Property
 Public ReadOnly Property OriginalVendor_Account_TX as String
	Get
		Return m_OrgVendor_Account_TX
	End Get
End Property
 Public ReadOnly Property OriginalAccounting_Link_ID as String
	Get
		Return m_OrgAccounting_Link_ID
	End Get
End Property
 Public ReadOnly Property OriginalLast_Sync_DT as Nullable(Of DateTime)
	Get
		Return m_OrgLast_Sync_DT
	End Get
End Property
 Public ReadOnly Property OriginalImport_Username_TX as String
	Get
		Return m_OrgImport_Username_TX
	End Get
End Property
 Public ReadOnly Property OriginalImport_Password_TX as String
	Get
		Return m_OrgImport_Password_TX
	End Get
End Property
 Public ReadOnly Property OriginalImport_Code_TX as String
	Get
		Return m_OrgImport_Code_TX
	End Get
End Property
 Public ReadOnly Property OriginalDefault_PayTo_Vendor_ID as Nullable(Of Decimal)
	Get
		' Like the other Original* getters, this returns the stored Nullable directly, without the
		' HasValue branch the live getter uses; the result is the same.
		Return m_OrgDefault_PayTo_Vendor_ID
	End Get
End Property
''' <summary>
''' Vendor_ID boxed as Object. When Vendor_ID has no value, boxing an empty Nullable gives Nothing,
''' so an unsaved vendor with no id reports a PkId of Nothing.
''' </summary>
Public Overrides ReadOnly Property PkId As Object
	Get
		Return Vendor_ID
	End Get
End Property

''' <summary>
''' The default overload passes True, so a plain load treats the dto's values as the accepted
''' baseline.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoHQVendor)
	Call LoadDataFromDto(dto, True)
End Sub

Public Sub LoadDataFromDto(ByVal dto As dtoHQVendor, ByVal Accept As Boolean)
	' The assignments between StartDataLoad and EndDataLoad go through the property setters. Their
	' change rules therefore apply here: a dto string of "" leaves a Nothing field as Nothing, and
	' an equal Decimal such as 5.00 leaves a stored 5.0 unchanged.
	StartDataLoad()
	' Keeps a reference to the passed dto itself, not a copy. A later GetDto replaces it with a
	' new instance.
	m_Dto = dto
	' A Nothing dto throws a NullReferenceException here. By then StartDataLoad has run and m_Dto
	' is Nothing, but EndDataLoad has not been reached.
	DtoGUID = dto.DtoGUID
	IsDeleted = dto.IsDeleted
	Vendor_ID = dto.Vendor_ID
	Vendor_Name_TX = dto.Vendor_Name_TX
	Vendor_YN = dto.Vendor_YN
	Mfg_YN = dto.Mfg_YN
	Notes_TX = dto.Notes_TX
	Creat_BY = dto.Creat_BY
	Creat_DT = dto.Creat_DT
	Mod_BY = dto.Mod_BY
	Mod_DT = dto.Mod_DT
	Activ_YN = dto.Activ_YN
	CreateName = dto.CreateName
	ModName = dto.ModName
	Address_TX = dto.Address_TX
	City_TX = dto.City_TX
	State_TX = dto.State_TX
	Zip_TX = dto.Zip_TX
	Country_TX = dto.Country_TX
	Ref_Address_CD = dto.Ref_Address_CD
	Home_Phone = dto.Home_Phone
	Cell_Phone = dto.Cell_Phone
	Fax_Phone = dto.Fax_Phone
	Email_TX = dto.Email_TX
	Web_TX = dto.Web_TX
	Mfg_Type_CD = dto.Mfg_Type_CD
	Name_TX = dto.Name_TX
	Default_Terms_ID = dto.Default_Terms_ID
	Address_ID = dto.Address_ID
	Vendor_Account_TX = dto.Vendor_Account_TX
	Accounting_Link_ID = dto.Accounting_Link_ID
	Last_Sync_DT = dto.Last_Sync_DT
	Import_Username_TX = dto.Import_Username_TX
	Import_Password_TX = dto.Import_Password_TX
	Import_Code_TX = dto.Import_Code_TX
	Default_PayTo_Vendor_ID = dto.Default_PayTo_Vendor_ID
	EndDataLoad()
	' With Accept False, m_Org* keeps the previous baseline. The Original* properties then still
	' show the earlier values while the live properties show the dto's.
	If Accept Then
		'set orginal values
		AcceptChanges()
	End If
	' Runs last, after any acceptance, and whether Accept is True or False.
	LoadDataInChildDtos()
	
End Sub

''' <summary>
''' Builds a new dto on each call and stores it in m_Dto. The values are read through the property
''' getters, so unset nullables go out as Nothing.
''' </summary>
Public Function GetDto() As dtoHQVendor
	m_Dto = New dtoHQVendor
	m_Dto.DtoGUID = DtoGUID
	m_Dto.IsDeleted = IsDeleted
	' The two flags are set exclusively by this code. An inserted object gets only IsInserted.
	' Otherwise HasChanges is set only when HasChanges() returns True. In every other case both
	' stay at the dto's own defaults.
	If IsInserted Then
		m_Dto.IsInserted = True
	Else
		If HasChanges() Then
			m_Dto.HasChanges = True
		End If
	End If
	m_Dto.Vendor_ID = Vendor_ID
	m_Dto.Vendor_Name_TX = Vendor_Name_TX
	m_Dto.Vendor_YN = Vendor_YN
	m_Dto.Mfg_YN = Mfg_YN
	m_Dto.Notes_TX = Notes_TX
	m_Dto.Creat_BY = Creat_BY
	m_Dto.Creat_DT = Creat_DT
	m_Dto.Mod_BY = Mod_BY
	m_Dto.Mod_DT = Mod_DT
	m_Dto.Activ_YN = Activ_YN
	m_Dto.CreateName = CreateName
	m_Dto.ModName = ModName
	m_Dto.Address_TX = Address_TX
	m_Dto.City_TX = City_TX
	m_Dto.State_TX = State_TX
	m_Dto.Zip_TX = Zip_TX
	m_Dto.Country_TX = Country_TX
	m_Dto.Ref_Address_CD = Ref_Address_CD
	m_Dto.Home_Phone = Home_Phone
	m_Dto.Cell_Phone = Cell_Phone
	m_Dto.Fax_Phone = Fax_Phone
	m_Dto.Email_TX = Email_TX
	m_Dto.Web_TX = Web_TX
	m_Dto.Mfg_Type_CD = Mfg_Type_CD
	m_Dto.Name_TX = Name_TX
	m_Dto.Default_Terms_ID = Default_Terms_ID
	m_Dto.Address_ID = Address_ID
	m_Dto.Vendor_Account_TX = Vendor_Account_TX
	m_Dto.Accounting_Link_ID = Accounting_Link_ID
	m_Dto.Last_Sync_DT = Last_Sync_DT
	m_Dto.Import_Username_TX = Import_Username_TX
	m_Dto.Import_Password_TX = Import_Password_TX
	m_Dto.Import_Code_TX = Import_Code_TX
	m_Dto.Default_PayTo_Vendor_ID = Default_PayTo_Vendor_ID
	' Called after every field is copied, at a point where m_Dto already refers to the same new
	' dto that is returned below.
	GetChildDtos()
	Return m_Dto
End Function

Public Function GetClone() As HQVendor
	Return New HQVendor With{
		.DtoGUID = Guid.NewGuid(),
		.Vendor_ID =Vendor_ID,
		.Vendor_Name_TX =Vendor_Name_TX,
		.Vendor_YN =Vendor_YN,
		.Mfg_YN =Mfg_YN,
		.Notes_TX =Notes_TX,
		.Creat_BY =Creat_BY,
		.Creat_DT =Creat_DT,
		.Mod_BY =Mod_BY,
		.Mod_DT =Mod_DT,
		.Activ_YN =Activ_YN,
		.CreateName =CreateName,
		.ModName =ModName,
		.Address_TX =Address_TX,
		.City_TX =City_TX,
		.State_TX =State_TX,
		.Zip_TX =Zip_TX,
		.Country_TX =Country_TX,
		.Ref_Address_CD =Ref_Address_CD,
		.Home_Phone =Home_Phone,
		.Cell_Phone =Cell_Phone,
		.Fax_Phone =Fax_Phone,
		.Email_TX =Email_TX,
		.Web_TX =Web_TX,
		.Mfg_Type_CD =Mfg_Type_CD,
		.Name_TX =Name_TX,
		.Default_Terms_ID =Default_Terms_ID,
		.Address_ID =Address_ID,
		.Vendor_Account_TX =Vendor_Account_TX,
		.Accounting_Link_ID =Accounting_Link_ID,
		.Last_Sync_DT =Last_Sync_DT,
		.Import_Username_TX =Import_Username_TX,
		.Import_Password_TX =Import_Password_TX,
		.Import_Code_TX =Import_Code_TX,
		.Default_PayTo_Vendor_ID =Default_PayTo_Vendor_ID
	}
  End Function

End Class
