Imports GalriVik
Imports PosCommon

''' <summary>
''' Vendor or manufacturer record with one embedded address and set of phones. It also owns address
''' and contact child collections. It keeps three copies of every field: current, Old for CancelEdit
''' and Original for AcceptChanges. The import password is held as encrypted text.
''' </summary>
Public Class V_VendorMfg
	Inherits BaseBizDataObject


	''' <summary>
	''' Flags are the strings "Y" and "N". A new record is neither vendor nor manufacturer until one
	''' flag is set, and starts active.
	''' </summary>
	Public Overrides Sub LoadDefaults()
		' Each default is assigned through its public setter. On a record whose flags are still
		' empty, each of the three lines raises its own property-changed notification. A flag that
		' already holds the same letter raises nothing.
		Vendor_YN = "N"
		Mfg_YN = "N"
		Activ_YN = "Y"
	End Sub

	''' <summary>
	''' prop carries the name of the property being validated. Apart from the one-time
	''' required-field registration, only the name "Import_Password_TX" leads to any work in this
	''' override, so every other property is left to the base class.
	''' </summary>
	Protected Overrides Sub Validate(ByVal prop As String)
		' The base call comes first because the comment on it ties binding setup to it. The
		' required-field list is filled only once per object.
		MyBase.Validate(prop)     'call base class to make sure binding is initiallized.
		' m_RequiredFields and its flag are not declared in this class, so they are inherited
		' state. The flag stops Vendor_Name_TX from being added again on each later Validate call,
		' which would otherwise grow the list by one entry per call.
		If Not m_RequiredFieldsInitiallized Then
			m_RequiredFields.Add("Vendor_Name_TX")
			m_RequiredFieldsInitiallized = True
		End If
		' Runs only for a password that is non-empty and differs from the value captured at the
		' last AcceptChanges. After acceptance the original holds the encrypted text, so
		' validating the stored value again does nothing.
		If prop = "Import_Password_TX" AndAlso OriginalImport_Password_TX <> Import_Password_TX And Not String.IsNullOrEmpty(Import_Password_TX) Then
			' A new DataSecurity is created for each password check. The ImportPassword getter
			' creates its own instance the same way, so this object holds no encryption state
			' between calls.
			Dim d As New DataSecurity
			' A value that DecryptData accepts is taken as already encrypted and left alone. Only
			' a value it rejects by throwing is treated as plain text and encrypted below. This
			' lets the same property carry encrypted text from a dto and plain text typed by a
			' user.
			Try
				' The decrypted result is thrown away, and only whether this call throws decides
				' the branch. The Catch takes Exception itself, so any exception type counts, not
				' only one raised for text that is not encrypted.
				d.DecryptData(Import_Password_TX)
			Catch e As Exception
				' Worked case: the original holds encrypted text and a user types abc. The values
				' differ and abc is non-empty. If DecryptData throws on abc, s keeps abc and the
				' field becomes EncryptData of abc, while OriginalImport_Password_TX still holds
				' the earlier text.
				Dim s = Import_Password_TX
				' Writes the field, not the property, so the encrypted form raises no second
				' property-changed notification for Import_Password_TX. Original and Old snapshots
				' keep whatever they held before.
				m_Import_Password_TX = d.EncryptData(s)
			End Try
		End If
	End Sub

	''' <summary>
	''' Both constructors call this right after creating the two collections, so each object
	''' registers them once. The base class then reaches the children through ChildCollections.
	''' </summary>
	Public Overrides Sub LoadNew()
		' Registers the two child collections with the base class. Calling this twice would add
		' each one twice.
		ChildCollections.Add(m_Addresses)
		' Contacts are added second, so ChildCollections holds the address collection first and
		' the contact collection after it.
		ChildCollections.Add(m_Contacts)
	End Sub

	''' <summary>
	''' Fills the child arrays of m_Dto, so m_Dto must already be set. Worked case: four addresses,
	''' one edited, one new and two unchanged, plus one removed earlier, give an array of three
	''' items: the edited and new ones in collection order, then the removed one.
	''' </summary>
	Public Overrides Sub GetChildDtos()
		' Built from the dto types in PosCommon, so each child contributes the result of its own
		' GetDto rather than the business object itself.
		Dim lst As New List(Of PosCommon.dtoVendorAddress)
		' Only children that are changed or inserted go out, followed by the deleted items.
		' Unchanged children are left out of the dto, so an empty array can still mean existing
		' children on the other side.
		lst.AddRange(Addresses.Where(Function(d) d.HasChanges Or d.IsInserted).Select(Function(d) d.GetDto))
		' DeletedItems holds children taken out of the collection, which no longer appear when
		' Addresses is enumerated. Without this line a removal would never be sent.
		lst.AddRange(Addresses.DeletedItems.Select(Function(d) d.GetDto))
		' ToArray copies the list into the dto. When no address changed, an array with zero items
		' is sent rather than Nothing.
		m_Dto.Addresses = lst.ToArray

		Dim lst2 As New List(Of PosCommon.dtoV_Vendor_Contact)
		' Contacts use the same selection as addresses: changed or inserted items in collection
		' order, then deleted items.
		lst2.AddRange(Contacts.Where(Function(d) d.HasChanges Or d.IsInserted).Select(Function(d) d.GetDto))
		lst2.AddRange(Contacts.DeletedItems.Select(Function(d) d.GetDto))
		' Written to the same m_Dto as the address array, so both arrays travel together in one
		' dto.
		m_Dto.Contacts = lst2.ToArray

	End Sub

	''' <summary>
	''' Reads the child arrays from m_Dto. LoadDataFromDto sets m_Dto to the dto being loaded just
	''' before it calls this.
	''' </summary>
	Public Overrides Sub LoadDataInChildDtos()
		' A dto with a Nothing child array leaves the current children as they are. It does not
		' clear them.
		If m_Dto.Addresses IsNot Nothing Then Addresses.MergeDtos(m_Dto.Addresses)
		' The two merges are independent, so a dto may carry a contact array and leave the address
		' array Nothing, or the other way round.
		If m_Dto.Contacts IsNot Nothing Then Contacts.MergeDtos(m_Dto.Contacts)
	End Sub

#Region "Child Collections"
	''' <summary>
	''' Created in the constructors with this object passed as owner, and registered in
	''' ChildCollections by LoadNew.
	''' </summary>
	Private m_Addresses As VendorAddressCollection 'Colection of related child objects
	''' <summary>
	''' Assigning a different collection changes what Addresses returns, but not the entry LoadNew
	''' put in ChildCollections. That entry still refers to the collection held at the time of
	''' registration.
	''' </summary>
	Public Property Addresses() As VendorAddressCollection
		Get
			Return m_Addresses
		End Get
		Set(ByVal Value As VendorAddressCollection)
			m_Addresses = Value
		End Set
	End Property

	''' <summary>
	''' Same ownership rule as m_Addresses: created with this object as owner and registered once by
	''' LoadNew.
	''' </summary>
	Private m_Contacts As V_Vendor_ContactCollection 'Colection of related child objects
	''' <summary>
	''' As with Addresses, setting a new collection here leaves ChildCollections holding the earlier
	''' one.
	''' </summary>
	Public Property Contacts() As V_Vendor_ContactCollection
		Get
			Return m_Contacts
		End Get
		Set(ByVal Value As V_Vendor_ContactCollection)
			m_Contacts = Value
		End Set
	End Property
#End Region

#Region " Special extra code added to object "

	''' <summary>
	''' A plain field with no notification. GetDto, LoadDataFromDto, GetClone, AcceptChanges and the
	''' BeginEdit snapshot do not copy it, so its value lives only on this object.
	''' </summary>
	Private m_EditSequence As Integer

	Public Property EditSequence() As Integer
		Get
			' Returned as stored. Nothing in this class increments or checks it.
			Return m_EditSequence
		End Get
		Set(ByVal value As Integer)
			m_EditSequence = value
		End Set
	End Property

	''' <summary>
	''' Read-only and computed from Import_Password_TX on every access. No decrypted value is cached
	''' on the object.
	''' </summary>
	Public ReadOnly Property ImportPassword() As Security.SecureString
		Get
			Dim d As New DataSecurity
			' Decrypts the stored text on every read and hands back a SecureString. DecryptData
			' can throw for text it cannot decrypt, as the handler in Validate relies on, and
			' nothing here catches that.
			Return d.DecryptData(Import_Password_TX)
		End Get
	End Property

	''' <summary>
	''' Both getter and setter work only on the Addresses child collection. The vendor's own
	''' embedded Ref_Address_CD and address fields play no part here.
	''' </summary>
	Public Property PayToAddress() As VendorAddress
		Get
			' Lookup order: first an address with Default_YN "Y" and Ref_Address_CD "PAY", then
			' any "PAY" address in collection order. Codes compare case-sensitively, so "pay" does
			' not match. Returns Nothing when the collection is Nothing, empty, or has no PAY
			' address.
			If Addresses IsNot Nothing AndAlso Addresses.Count > 0 Then
				' Worked case: A is coded PAY with Default_YN N, followed by B coded PAY with
				' Default_YN Y. This loop returns B. If B were marked N instead, this loop finds
				' nothing and the next one returns A, the first PAY address in collection order.
				For Each address In Addresses
					If address.Default_YN = "Y" AndAlso address.Ref_Address_CD = "PAY" Then
						Return address
					End If
				Next
				For Each address In Addresses
					If address.Ref_Address_CD = "PAY" Then
						Return address
					End If
				Next
				' Reached when the collection has items but none has Ref_Address_CD equal to PAY.
				Return Nothing
			Else
				' Also reached when Addresses is Nothing, because AndAlso stops before Count is
				' read.
				Return Nothing
			End If
		End Get
		Set(ByVal value As VendorAddress)

			' When the collection is empty or holds no address coded "PAY", the given address is
			' added, coded "PAY".
			If Addresses IsNot Nothing AndAlso Addresses.Count > 0 Then
				' The flag becomes True whenever a PAY address exists once the swap step is done.
				' A True flag means value is not appended.
				Dim add As Boolean = False
				For Each address In Addresses
					If address.Default_YN = "Y" AndAlso address.Ref_Address_CD = "PAY" Then
						add = True
						' Replaces the first default PAY address at its own index. value keeps its
						' own Ref_Address_CD and Default_YN as given, so the getter finds it again
						' only if value is itself coded PAY.
						Addresses(Addresses.IndexOf(address)) = value
						' Leaves the enumeration right after the slot is replaced, so at most one
						' address is swapped.
						Exit For
					End If
				Next
				' Scans the collection as it now stands, after any swap. Worked case: with a
				' single address coded PAY and Default_YN N, the first loop swaps nothing, this
				' loop sets the flag, and the collection is left as it was.
				For Each address In Addresses
					If address.Ref_Address_CD = "PAY" Then
						' There is no Exit For, so every address is visited even after a match.
						' The flag ends the same either way.
						add = True
					End If
				Next
				If Not add Then
					' value's code is overwritten with PAY whatever it held before. Default_YN is
					' left as given, so the getter may reach this address only through its second
					' loop.
					value.Ref_Address_CD = "PAY"
					Addresses.Add(value)
				End If
			Else
				' The branch for an empty collection. value is coded PAY and becomes the only
				' address.
				value.Ref_Address_CD = "PAY"
				Addresses.Add(value)
			End If

		End Set
	End Property

#End Region

#Region "New Constructors"
	''' <summary>
	''' The collections must exist before LoadNew, which adds them to ChildCollections.
	''' </summary>
	Public Sub New()
		' Me is passed so each collection knows its owning vendor before LoadNew registers it.
		m_Addresses = New VendorAddressCollection(Me)
		' Contacts get the same owner reference as addresses.
		m_Contacts = New V_Vendor_ContactCollection(Me)
		LoadNew()
	End Sub
	''' <summary>
	''' Writes the fields directly, so no notifications fire and the Original values stay Nothing
	''' until AcceptChanges. LoadNew is called here, so the child collections are added to
	''' ChildCollections.
	''' </summary>
	Public Sub New(ByVal nVendor_ID As System.Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nVendor_YN As String, ByVal nMfg_YN As String, ByVal nNotes_TX As String, ByVal nCreat_BY As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nActiv_YN As String, ByVal nCreateName As String, ByVal nModName As String, ByVal nAddress_TX As String, ByVal nCity_TX As String, ByVal nState_TX As String, ByVal nZip_TX As String, ByVal nCountry_TX As String, ByVal nRef_Address_CD As String, ByVal nHome_Phone As String, ByVal nHome_Extension_TX As String, ByVal nCell_Phone As String, ByVal nCell_Extension_TX As String, ByVal nFax_Phone As String, ByVal nFax_Extension_TX As String, ByVal nEmail_TX As String, ByVal nWeb_TX As String, ByVal nMfg_Type_CD As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nDefault_Terms_ID As System.Nullable(Of Decimal), ByVal nAddress_ID As System.Nullable(Of Decimal), ByVal nVendor_Account_TX As String, ByVal nAccounting_Link_ID As String, ByVal nLast_Sync_DT As System.Nullable(Of Date), ByVal nImport_Username_TX As String, ByVal nImport_Password_TX As String, ByVal nImport_Code_TX As String, ByVal nDefault_PayTo_Vendor_ID As System.Nullable(Of Decimal))
		' Same collection setup and registration as the parameterless constructor.
		m_Addresses = New VendorAddressCollection(Me)
		m_Contacts = New V_Vendor_ContactCollection(Me)
		LoadNew()
		' Each field takes its argument as given, with no checks. A Nothing argument leaves the
		' field Nothing. Vendor_YN, Mfg_YN and Activ_YN are not defaulted here the way
		' LoadDefaults does it.
		m_Vendor_ID = nVendor_ID
		' The name can be Nothing here even though Validate lists Vendor_Name_TX as required,
		' because this constructor does not call Validate.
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
		m_Home_Extension_TX = nHome_Extension_TX
		m_Cell_Phone = nCell_Phone
		m_Cell_Extension_TX = nCell_Extension_TX
		m_Fax_Phone = nFax_Phone
		m_Fax_Extension_TX = nFax_Extension_TX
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
		' The password is stored exactly as passed. Nothing in this constructor encrypts or
		' decrypts it.
		m_Import_Password_TX = nImport_Password_TX
		m_Import_Code_TX = nImport_Code_TX
		m_Default_PayTo_Vendor_ID = nDefault_PayTo_Vendor_ID
	End Sub
#End Region

#Region "Properties"

	' ##### Accept Changes Code #####
	Friend m_ParentList As V_VendorMfgCollection
	''' <summary>
	''' CancelEdit uses this list to drop a new object that was cancelled.
	''' </summary>
	Public Property ParentList() As V_VendorMfgCollection
		Get
			' The Friend field m_ParentList can also be set from elsewhere in the assembly without
			' going through this property.
			Return m_ParentList
		End Get
		Set(ByVal Value As V_VendorMfgCollection)
			' Setting ParentList does not add this object to that list.
			m_ParentList = Value
		End Set
	End Property

	''' <summary>
	''' Captures the current values as the Original values that Validate and callers compare
	''' against. The base AcceptChanges runs after they are set.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		' Copies this object's own fields only. This override does not touch the address and
		' contact collections.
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
		m_OrgHome_Extension_TX = m_Home_Extension_TX
		m_OrgCell_Phone = m_Cell_Phone
		m_OrgCell_Extension_TX = m_Cell_Extension_TX
		m_OrgFax_Phone = m_Fax_Phone
		m_OrgFax_Extension_TX = m_Fax_Extension_TX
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
		' If a typed password has not been encrypted yet, the plain text becomes the original
		' here. Worked case: original and current are both abc, so Validate later sees them as
		' equal and leaves the password unencrypted.
		m_OrgImport_Password_TX = m_Import_Password_TX
		m_OrgImport_Code_TX = m_Import_Code_TX
		' Last of the per-field copies. A field added to this class needs a matching line here and
		' in BeginEdit, CancelEdit, the full constructor, GetDto, LoadDataFromDto and GetClone to
		' stay in step.
		m_OrgDefault_PayTo_Vendor_ID = m_Default_PayTo_Vendor_ID
		MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()
		' The snapshot is taken only on the first call. Nested BeginEdit calls keep the earliest
		' state, so one CancelEdit rolls back to before the first edit.
		If Not m_Editing Then
			' The snapshot covers only these fields. EditSequence, DtoGUID, ParentList and both
			' child collections are not saved, so CancelEdit cannot roll them back.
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
			m_OldHome_Extension_TX = m_Home_Extension_TX
			m_OldCell_Phone = m_Cell_Phone
			m_OldCell_Extension_TX = m_Cell_Extension_TX
			m_OldFax_Phone = m_Fax_Phone
			m_OldFax_Extension_TX = m_Fax_Extension_TX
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
			' Same field list as AcceptChanges and CancelEdit. A field left out here but restored
			' in CancelEdit would be reset to Nothing on cancel.
			m_OldDefault_PayTo_Vendor_ID = m_Default_PayTo_Vendor_ID
		End If
		' Set on every call. Only CancelEdit sets it back to False in this class.
		m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		' Restores the fields directly, so no property-changed notifications are raised for the
		' rolled-back values. Bound views may need refreshing.
		If m_Editing Then
			' Puts back the whole snapshot, including Vendor_ID and the audit fields, even fields
			' the edit never touched.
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
			m_Home_Extension_TX = m_OldHome_Extension_TX
			m_Cell_Phone = m_OldCell_Phone
			m_Cell_Extension_TX = m_OldCell_Extension_TX
			m_Fax_Phone = m_OldFax_Phone
			m_Fax_Extension_TX = m_OldFax_Extension_TX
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
			' Restores the password in the form it had at BeginEdit, either plain or encrypted,
			' depending on whether Validate had already run.
			m_Import_Password_TX = m_OldImport_Password_TX
			m_Import_Code_TX = m_OldImport_Code_TX
			' Last restored field. This override does not reset HasChanges, so that flag stays as
			' the base class holds it.
			m_Default_PayTo_Vendor_ID = m_OldDefault_PayTo_Vendor_ID
		End If
		' This check sits outside the m_Editing test, so a new object is removed from its parent
		' list even when no edit was begun. It happens only when ParentList was set.
		If m_NewObject Then
			If m_ParentList IsNot Nothing Then
				' m_NewObject is not declared in this class, so it is inherited state.
				m_ParentList.Remove(Me)
			End If
		End If
		' Cleared last, so a second CancelEdit skips the restore and the next BeginEdit takes a
		' fresh snapshot.
		m_Editing = False
	End Sub

	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Copied to and from the dto so that a returned dto can be paired with this object.
	''' </summary>
	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As System.Guid)
			m_DtoGUID = value
		End Set
	End Property

	''' <summary>
	''' Stays Nothing until LoadDataFromDto or GetDto assigns it. GetChildDtos writes its child
	''' arrays, and LoadDataInChildDtos reads them.
	''' </summary>
	Private m_Dto As PosCommon.dtoV_VendorMfg

	Private m_Vendor_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Also the value behind PkId.
	''' </summary>
	Public Property Vendor_ID() As System.Nullable(Of Decimal)
		Get
			' Returning Nothing here gives the same result as returning the empty field. Both
			' branches yield a Nullable with no value.
			If (Not m_Vendor_ID.HasValue) Then
				Return Nothing
			Else
				Return m_Vendor_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' This pattern repeats for every nullable property. It assigns and notifies only when
			' the value really changes: null to value, value to null, or value to a different
			' value. Setting the same value twice raises nothing.
			If Value.HasValue And Not m_Vendor_ID.HasValue Then
				m_Vendor_ID = Value
				' First branch covers going from no value to a value, for example Nothing to 12.
				' Going from 12 to Nothing takes the next branch.
				NotifyPropertyChanged("Vendor_ID")
			ElseIf Not Value.HasValue And m_Vendor_ID.HasValue Then
				m_Vendor_ID = Value
				NotifyPropertyChanged("Vendor_ID")
			ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
				m_Vendor_ID = Value
				NotifyPropertyChanged("Vendor_ID")
			End If
		End Set
	End Property

	Private m_Vendor_Name_TX As String
	Public Property Vendor_Name_TX() As String
		Get
			Return m_Vendor_Name_TX
		End Get
		Set(ByVal Value As String)
			' Vendor_Name_TX is the required field, yet this setter accepts an empty value.
			' Clearing a non-empty name takes the second branch and notifies.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
				m_Vendor_Name_TX = Value
				NotifyPropertyChanged("Vendor_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Vendor_Name_TX = Value
				NotifyPropertyChanged("Vendor_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX) Then
				m_Vendor_Name_TX = Value
				NotifyPropertyChanged("Vendor_Name_TX")
			End If
		End Set
	End Property

	Private m_Vendor_YN As String
	Public Property Vendor_YN() As String
		Get
			Return m_Vendor_YN
		End Get
		Set(ByVal Value As String)
			' Any string is accepted. Nothing limits this flag to Y or N, so a lowercase y is
			' stored and compares as different from Y.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_YN) Then
				m_Vendor_YN = Value
				NotifyPropertyChanged("Vendor_YN")
			ElseIf Not String.IsNullOrEmpty(m_Vendor_YN) And String.IsNullOrEmpty(Value) Then
				m_Vendor_YN = Value
				NotifyPropertyChanged("Vendor_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_YN) AndAlso Not Value.Equals(m_Vendor_YN) Then
				m_Vendor_YN = Value
				NotifyPropertyChanged("Vendor_YN")
			End If
		End Set
	End Property

	Private m_Mfg_YN As String
	Public Property Mfg_YN() As String
		Get
			Return m_Mfg_YN
		End Get
		Set(ByVal Value As String)
			' Same as Vendor_YN: no check against Y and N. LoadDefaults starts it at N.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mfg_YN) Then
				m_Mfg_YN = Value
				NotifyPropertyChanged("Mfg_YN")
			ElseIf Not String.IsNullOrEmpty(m_Mfg_YN) And String.IsNullOrEmpty(Value) Then
				m_Mfg_YN = Value
				NotifyPropertyChanged("Mfg_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mfg_YN) AndAlso Not Value.Equals(m_Mfg_YN) Then
				m_Mfg_YN = Value
				NotifyPropertyChanged("Mfg_YN")
			End If
		End Set
	End Property

	Private m_Notes_TX As String
	Public Property Notes_TX() As String
		Get
			Return m_Notes_TX
		End Get
		Set(ByVal Value As String)
			' IsNullOrEmpty does not trim, so a value of only spaces counts as non-empty and is
			' stored.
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

	Private m_Creat_BY As String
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

	Private m_Creat_DT As System.Nullable(Of Date)
	Public Property Creat_DT() As System.Nullable(Of Date)
		Get
			If (Not m_Creat_DT.HasValue) Then
				Return Nothing
			Else
				Return m_Creat_DT
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Date))
			' Date values compare by ticks, so midnight and one second past midnight differ and
			' notify. A change only in Kind does not notify.
			If Value.HasValue And Not m_Creat_DT.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf Not Value.HasValue And m_Creat_DT.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

	Private m_Mod_BY As String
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

	Private m_Mod_DT As System.Nullable(Of Date)
	Public Property Mod_DT() As System.Nullable(Of Date)
		Get
			If (Not m_Mod_DT.HasValue) Then
				Return Nothing
			Else
				Return m_Mod_DT
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Date))
			' Mod_DT follows the same pattern. A dto carrying Nothing here clears a value already
			' held.
			If Value.HasValue And Not m_Mod_DT.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf Not Value.HasValue And m_Mod_DT.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	Private m_Activ_YN As String
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			' LoadDefaults sets this to Y through this setter.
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

	Private m_CreateName As String
	Public Property CreateName() As String
		Get
			Return m_CreateName
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CreateName) Then
				m_CreateName = Value
				NotifyPropertyChanged("CreateName")
			ElseIf Not String.IsNullOrEmpty(m_CreateName) And String.IsNullOrEmpty(Value) Then
				m_CreateName = Value
				NotifyPropertyChanged("CreateName")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CreateName) AndAlso Not Value.Equals(m_CreateName) Then
				m_CreateName = Value
				NotifyPropertyChanged("CreateName")
			End If
		End Set
	End Property

	Private m_ModName As String
	Public Property ModName() As String
		Get
			Return m_ModName
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ModName) Then
				m_ModName = Value
				NotifyPropertyChanged("ModName")
			ElseIf Not String.IsNullOrEmpty(m_ModName) And String.IsNullOrEmpty(Value) Then
				m_ModName = Value
				NotifyPropertyChanged("ModName")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ModName) AndAlso Not Value.Equals(m_ModName) Then
				m_ModName = Value
				NotifyPropertyChanged("ModName")
			End If
		End Set
	End Property

	Private m_Address_TX As String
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

	Private m_City_TX As String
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

	Private m_State_TX As String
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

	Private m_Zip_TX As String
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

	Private m_Country_TX As String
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

	Private m_Ref_Address_CD As String
	Public Property Ref_Address_CD() As String
		Get
			Return m_Ref_Address_CD
		End Get
		Set(ByVal Value As String)
			' The code of the vendor's embedded address. It is separate from the Ref_Address_CD of
			' each child address that PayToAddress searches.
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

	Private m_Home_Phone As String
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

	Private m_Home_Extension_TX As String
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

	Private m_Cell_Phone As String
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

	Private m_Cell_Extension_TX As String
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

	Private m_Fax_Phone As String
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

	Private m_Fax_Extension_TX As String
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

	Private m_Email_TX As String
	Public Property Email_TX() As String
		Get
			Return m_Email_TX
		End Get
		Set(ByVal Value As String)
			' No format check is made, so any string is stored as given.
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

	Private m_Web_TX As String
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

	Private m_Mfg_Type_CD As System.Nullable(Of Decimal)
	Public Property Mfg_Type_CD() As System.Nullable(Of Decimal)
		Get
			If (Not m_Mfg_Type_CD.HasValue) Then
				Return Nothing
			Else
				Return m_Mfg_Type_CD
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' Stored as a Decimal without checking it against any list of codes.
			If Value.HasValue And Not m_Mfg_Type_CD.HasValue Then
				m_Mfg_Type_CD = Value
				NotifyPropertyChanged("Mfg_Type_CD")
			ElseIf Not Value.HasValue And m_Mfg_Type_CD.HasValue Then
				m_Mfg_Type_CD = Value
				NotifyPropertyChanged("Mfg_Type_CD")
			ElseIf Value.HasValue AndAlso m_Mfg_Type_CD.HasValue AndAlso Not Value.Equals(m_Mfg_Type_CD) Then
				m_Mfg_Type_CD = Value
				NotifyPropertyChanged("Mfg_Type_CD")
			End If
		End Set
	End Property

	Private m_Name_TX As String
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property

	Private m_Default_Terms_ID As System.Nullable(Of Decimal)
	Public Property Default_Terms_ID() As System.Nullable(Of Decimal)
		Get
			If (Not m_Default_Terms_ID.HasValue) Then
				Return Nothing
			Else
				Return m_Default_Terms_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue And Not m_Default_Terms_ID.HasValue Then
				m_Default_Terms_ID = Value
				NotifyPropertyChanged("Default_Terms_ID")
			ElseIf Not Value.HasValue And m_Default_Terms_ID.HasValue Then
				m_Default_Terms_ID = Value
				NotifyPropertyChanged("Default_Terms_ID")
			ElseIf Value.HasValue AndAlso m_Default_Terms_ID.HasValue AndAlso Not Value.Equals(m_Default_Terms_ID) Then
				m_Default_Terms_ID = Value
				NotifyPropertyChanged("Default_Terms_ID")
			End If
		End Set
	End Property

	Private m_Address_ID As System.Nullable(Of Decimal)
	Public Property Address_ID() As System.Nullable(Of Decimal)
		Get
			If (Not m_Address_ID.HasValue) Then
				Return Nothing
			Else
				Return m_Address_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' Nothing in this class ties this value to any child in Addresses.
			If Value.HasValue And Not m_Address_ID.HasValue Then
				m_Address_ID = Value
				NotifyPropertyChanged("Address_ID")
			ElseIf Not Value.HasValue And m_Address_ID.HasValue Then
				m_Address_ID = Value
				NotifyPropertyChanged("Address_ID")
			ElseIf Value.HasValue AndAlso m_Address_ID.HasValue AndAlso Not Value.Equals(m_Address_ID) Then
				m_Address_ID = Value
				NotifyPropertyChanged("Address_ID")
			End If
		End Set
	End Property

	Private m_Vendor_Account_TX As String
	Public Property Vendor_Account_TX() As String
		Get
			Return m_Vendor_Account_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Account_TX) Then
				m_Vendor_Account_TX = Value
				NotifyPropertyChanged("Vendor_Account_TX")
			ElseIf Not String.IsNullOrEmpty(m_Vendor_Account_TX) And String.IsNullOrEmpty(Value) Then
				m_Vendor_Account_TX = Value
				NotifyPropertyChanged("Vendor_Account_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Account_TX) AndAlso Not Value.Equals(m_Vendor_Account_TX) Then
				m_Vendor_Account_TX = Value
				NotifyPropertyChanged("Vendor_Account_TX")
			End If
		End Set
	End Property

	Private m_Accounting_Link_ID As String
	Public Property Accounting_Link_ID() As String
		Get
			Return m_Accounting_Link_ID
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
				m_Accounting_Link_ID = Value
				NotifyPropertyChanged("Accounting_Link_ID")
			ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
				m_Accounting_Link_ID = Value
				NotifyPropertyChanged("Accounting_Link_ID")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) AndAlso Not Value.Equals(m_Accounting_Link_ID) Then
				m_Accounting_Link_ID = Value
				NotifyPropertyChanged("Accounting_Link_ID")
			End If
		End Set
	End Property

	Private m_Last_Sync_DT As System.Nullable(Of Date)
	Public Property Last_Sync_DT() As System.Nullable(Of Date)
		Get
			If (Not m_Last_Sync_DT.HasValue) Then
				Return Nothing
			Else
				Return m_Last_Sync_DT
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Date))
			' In this class only this property or a loaded dto sets it. Nothing here stamps it
			' automatically.
			If Value.HasValue And Not m_Last_Sync_DT.HasValue Then
				m_Last_Sync_DT = Value
				NotifyPropertyChanged("Last_Sync_DT")
			ElseIf Not Value.HasValue And m_Last_Sync_DT.HasValue Then
				m_Last_Sync_DT = Value
				NotifyPropertyChanged("Last_Sync_DT")
			ElseIf Value.HasValue AndAlso m_Last_Sync_DT.HasValue AndAlso Not Value.Equals(m_Last_Sync_DT) Then
				m_Last_Sync_DT = Value
				NotifyPropertyChanged("Last_Sync_DT")
			End If
		End Set
	End Property

	Private m_Import_Username_TX As String
	Public Property Import_Username_TX() As String
		Get
			Return m_Import_Username_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Import_Username_TX) Then
				m_Import_Username_TX = Value
				NotifyPropertyChanged("Import_Username_TX")
			ElseIf Not String.IsNullOrEmpty(m_Import_Username_TX) And String.IsNullOrEmpty(Value) Then
				m_Import_Username_TX = Value
				NotifyPropertyChanged("Import_Username_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Import_Username_TX) AndAlso Not Value.Equals(m_Import_Username_TX) Then
				m_Import_Username_TX = Value
				NotifyPropertyChanged("Import_Username_TX")
			End If
		End Set
	End Property

	Private m_Import_Password_TX As String
	Public Property Import_Password_TX() As String
		Get
			Return m_Import_Password_TX
		End Get
		Set(ByVal Value As String)
			' This setter pattern repeats for every string property. Nothing and empty string
			' count as the same value, so moving between them neither assigns nor notifies.
			' Non-empty values compare with String.Equals, which is ordinal and case-sensitive, so
			' "abc" to "ABC" does notify.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Import_Password_TX) Then
				m_Import_Password_TX = Value
				NotifyPropertyChanged("Import_Password_TX")
			ElseIf Not String.IsNullOrEmpty(m_Import_Password_TX) And String.IsNullOrEmpty(Value) Then
				' Clearing the password takes this branch. Validate skips empty passwords, so an
				' empty value is stored without encryption.
				m_Import_Password_TX = Value
				NotifyPropertyChanged("Import_Password_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Import_Password_TX) AndAlso Not Value.Equals(m_Import_Password_TX) Then
				' The setter itself never encrypts. The only encryption step in this class is in
				' Validate.
				m_Import_Password_TX = Value
				NotifyPropertyChanged("Import_Password_TX")
			End If
		End Set
	End Property

	Private m_Import_Code_TX As String
	Public Property Import_Code_TX() As String
		Get
			Return m_Import_Code_TX
		End Get
		Set(ByVal Value As String)
			' Stored as plain text. Unlike Import_Password_TX, it has no encryption step in
			' Validate.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Import_Code_TX) Then
				m_Import_Code_TX = Value
				NotifyPropertyChanged("Import_Code_TX")
			ElseIf Not String.IsNullOrEmpty(m_Import_Code_TX) And String.IsNullOrEmpty(Value) Then
				m_Import_Code_TX = Value
				NotifyPropertyChanged("Import_Code_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Import_Code_TX) AndAlso Not Value.Equals(m_Import_Code_TX) Then
				m_Import_Code_TX = Value
				NotifyPropertyChanged("Import_Code_TX")
			End If
		End Set
	End Property

	Private m_Default_PayTo_Vendor_ID As System.Nullable(Of Decimal)
	Public Property Default_PayTo_Vendor_ID() As System.Nullable(Of Decimal)
		Get
			If (Not m_Default_PayTo_Vendor_ID.HasValue) Then
				Return Nothing
			Else
				Return m_Default_PayTo_Vendor_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' No code in this class links this value to PayToAddress. The two are kept separately.
			If Value.HasValue And Not m_Default_PayTo_Vendor_ID.HasValue Then
				m_Default_PayTo_Vendor_ID = Value
				NotifyPropertyChanged("Default_PayTo_Vendor_ID")
			ElseIf Not Value.HasValue And m_Default_PayTo_Vendor_ID.HasValue Then
				m_Default_PayTo_Vendor_ID = Value
				NotifyPropertyChanged("Default_PayTo_Vendor_ID")
			ElseIf Value.HasValue AndAlso m_Default_PayTo_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Default_PayTo_Vendor_ID) Then
				m_Default_PayTo_Vendor_ID = Value
				NotifyPropertyChanged("Default_PayTo_Vendor_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' The Old fields are written only by BeginEdit and read only by CancelEdit. Before the first
	''' BeginEdit they hold Nothing.
	''' </summary>
	Private m_OldVendor_ID As System.Nullable(Of Decimal)
	Private m_OldVendor_Name_TX As String
	Private m_OldVendor_YN As String
	Private m_OldMfg_YN As String
	Private m_OldNotes_TX As String
	Private m_OldCreat_BY As String
	Private m_OldCreat_DT As System.Nullable(Of Date)
	Private m_OldMod_BY As String
	Private m_OldMod_DT As System.Nullable(Of Date)
	Private m_OldActiv_YN As String
	Private m_OldCreateName As String
	Private m_OldModName As String
	Private m_OldAddress_TX As String
	Private m_OldCity_TX As String
	Private m_OldState_TX As String
	Private m_OldZip_TX As String
	Private m_OldCountry_TX As String
	Private m_OldRef_Address_CD As String
	Private m_OldHome_Phone As String
	Private m_OldHome_Extension_TX As String
	Private m_OldCell_Phone As String
	Private m_OldCell_Extension_TX As String
	Private m_OldFax_Phone As String
	Private m_OldFax_Extension_TX As String
	Private m_OldEmail_TX As String
	Private m_OldWeb_TX As String
	Private m_OldMfg_Type_CD As System.Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldDefault_Terms_ID As System.Nullable(Of Decimal)
	Private m_OldAddress_ID As System.Nullable(Of Decimal)
	Private m_OldVendor_Account_TX As String
	Private m_OldAccounting_Link_ID As String
	Private m_OldLast_Sync_DT As System.Nullable(Of Date)
	Private m_OldImport_Username_TX As String
	Private m_OldImport_Password_TX As String
	Private m_OldImport_Code_TX As String
	Private m_OldDefault_PayTo_Vendor_ID As System.Nullable(Of Decimal)

	''' <summary>
	''' The Org fields are written only by AcceptChanges and exposed read-only. Until the first
	''' AcceptChanges every Original property returns Nothing.
	''' </summary>
	Private m_OrgVendor_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
		Get
			' Returns the value captured at the last AcceptChanges, not the BeginEdit snapshot.
			Return m_OrgVendor_ID
		End Get
	End Property

	Private m_OrgVendor_Name_TX As String
	Public ReadOnly Property OriginalVendor_Name_TX() As String
		Get
			Return m_OrgVendor_Name_TX
		End Get
	End Property

	Private m_OrgVendor_YN As String
	Public ReadOnly Property OriginalVendor_YN() As String
		Get
			Return m_OrgVendor_YN
		End Get
	End Property

	Private m_OrgMfg_YN As String
	Public ReadOnly Property OriginalMfg_YN() As String
		Get
			Return m_OrgMfg_YN
		End Get
	End Property

	Private m_OrgNotes_TX As String
	Public ReadOnly Property OriginalNotes_TX() As String
		Get
			Return m_OrgNotes_TX
		End Get
	End Property

	Private m_OrgCreat_BY As String
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Private m_OrgCreat_DT As System.Nullable(Of Date)
	Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Private m_OrgMod_BY As String
	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property

	Private m_OrgMod_DT As System.Nullable(Of Date)
	Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgMod_DT
		End Get
	End Property

	Private m_OrgActiv_YN As String
	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

	Private m_OrgCreateName As String
	Public ReadOnly Property OriginalCreateName() As String
		Get
			Return m_OrgCreateName
		End Get
	End Property

	Private m_OrgModName As String
	Public ReadOnly Property OriginalModName() As String
		Get
			Return m_OrgModName
		End Get
	End Property

	Private m_OrgAddress_TX As String
	Public ReadOnly Property OriginalAddress_TX() As String
		Get
			Return m_OrgAddress_TX
		End Get
	End Property

	Private m_OrgCity_TX As String
	Public ReadOnly Property OriginalCity_TX() As String
		Get
			Return m_OrgCity_TX
		End Get
	End Property

	Private m_OrgState_TX As String
	Public ReadOnly Property OriginalState_TX() As String
		Get
			Return m_OrgState_TX
		End Get
	End Property

	Private m_OrgZip_TX As String
	Public ReadOnly Property OriginalZip_TX() As String
		Get
			Return m_OrgZip_TX
		End Get
	End Property

	Private m_OrgCountry_TX As String
	Public ReadOnly Property OriginalCountry_TX() As String
		Get
			Return m_OrgCountry_TX
		End Get
	End Property

	Private m_OrgRef_Address_CD As String
	Public ReadOnly Property OriginalRef_Address_CD() As String
		Get
			Return m_OrgRef_Address_CD
		End Get
	End Property

	Private m_OrgHome_Phone As String
	Public ReadOnly Property OriginalHome_Phone() As String
		Get
			Return m_OrgHome_Phone
		End Get
	End Property

	Private m_OrgHome_Extension_TX As String
	Public ReadOnly Property OriginalHome_Extension_TX() As String
		Get
			Return m_OrgHome_Extension_TX
		End Get
	End Property

	Private m_OrgCell_Phone As String
	Public ReadOnly Property OriginalCell_Phone() As String
		Get
			Return m_OrgCell_Phone
		End Get
	End Property

	Private m_OrgCell_Extension_TX As String
	Public ReadOnly Property OriginalCell_Extension_TX() As String
		Get
			Return m_OrgCell_Extension_TX
		End Get
	End Property

	Private m_OrgFax_Phone As String
	Public ReadOnly Property OriginalFax_Phone() As String
		Get
			Return m_OrgFax_Phone
		End Get
	End Property

	Private m_OrgFax_Extension_TX As String
	Public ReadOnly Property OriginalFax_Extension_TX() As String
		Get
			Return m_OrgFax_Extension_TX
		End Get
	End Property

	Private m_OrgEmail_TX As String
	Public ReadOnly Property OriginalEmail_TX() As String
		Get
			Return m_OrgEmail_TX
		End Get
	End Property

	Private m_OrgWeb_TX As String
	Public ReadOnly Property OriginalWeb_TX() As String
		Get
			Return m_OrgWeb_TX
		End Get
	End Property

	Private m_OrgMfg_Type_CD As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalMfg_Type_CD() As System.Nullable(Of Decimal)
		Get
			Return m_OrgMfg_Type_CD
		End Get
	End Property

	Private m_OrgName_TX As String
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property

	Private m_OrgDefault_Terms_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalDefault_Terms_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgDefault_Terms_ID
		End Get
	End Property

	Private m_OrgAddress_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalAddress_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgAddress_ID
		End Get
	End Property

	Private m_OrgVendor_Account_TX As String
	Public ReadOnly Property OriginalVendor_Account_TX() As String
		Get
			Return m_OrgVendor_Account_TX
		End Get
	End Property

	Private m_OrgAccounting_Link_ID As String
	Public ReadOnly Property OriginalAccounting_Link_ID() As String
		Get
			Return m_OrgAccounting_Link_ID
		End Get
	End Property

	Private m_OrgLast_Sync_DT As System.Nullable(Of Date)
	Public ReadOnly Property OriginalLast_Sync_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgLast_Sync_DT
		End Get
	End Property

	Private m_OrgImport_Username_TX As String
	Public ReadOnly Property OriginalImport_Username_TX() As String
		Get
			Return m_OrgImport_Username_TX
		End Get
	End Property

	Private m_OrgImport_Password_TX As String
	''' <summary>
	''' Validate compares the current password with this value to decide whether to run its
	''' encryption check.
	''' </summary>
	Public ReadOnly Property OriginalImport_Password_TX() As String
		Get
			Return m_OrgImport_Password_TX
		End Get
	End Property

	Private m_OrgImport_Code_TX As String
	Public ReadOnly Property OriginalImport_Code_TX() As String
		Get
			Return m_OrgImport_Code_TX
		End Get
	End Property

	Private m_OrgDefault_PayTo_Vendor_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalDefault_PayTo_Vendor_ID() As System.Nullable(Of Decimal)
		Get
			' Like every Original property it has no setter, so only AcceptChanges changes it.
			Return m_OrgDefault_PayTo_Vendor_ID
		End Get
	End Property

	''' <summary>
	''' Nothing for a record whose Vendor_ID has not been assigned.
	''' </summary>
	Public Overrides ReadOnly Property PkId As Object
		Get
			' Reads through the Vendor_ID getter. A Vendor_ID that holds a value comes back boxed
			' as a Decimal.
			Return Me.Vendor_ID
		End Get
	End Property

#End Region

#Region "DTO Code"
	''' <summary>
	''' Loads and accepts in one step, so the loaded values become the originals.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_VendorMfg)
		LoadDataFromDto(dto, True)
	End Sub
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_VendorMfg, ByVal Accept As Boolean)
		' Assigns through the public properties, so each field that differs raises its own
		' property-changed notification between StartDataLoad and EndDataLoad.
		StartDataLoad()
		' Kept so that LoadDataInChildDtos can read the child arrays of this same dto.
		m_Dto = dto
		' The object takes the dto's GUID, so a dto built later by GetDto carries the same GUID
		' back.
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		Vendor_ID = dto.Vendor_ID
		' Each setter compares with the current value, so a field equal to the dto's raises
		' nothing. Worked case: the current City_TX holds a name and dto.City_TX is Nothing, so
		' the field becomes Nothing and notifies. A dto cannot leave a field unchanged by sending
		' Nothing.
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
		Home_Extension_TX = dto.Home_Extension_TX
		Cell_Phone = dto.Cell_Phone
		Cell_Extension_TX = dto.Cell_Extension_TX
		Fax_Phone = dto.Fax_Phone
		Fax_Extension_TX = dto.Fax_Extension_TX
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
		' The dto password passes through the setter unchanged. It is encrypted only if Validate
		' later sees it as changed and DecryptData rejects it.
		Import_Password_TX = dto.Import_Password_TX
		Import_Code_TX = dto.Import_Code_TX
		' Last field copied. The dto does not carry EditSequence.
		Default_PayTo_Vendor_ID = dto.Default_PayTo_Vendor_ID
		EndDataLoad()
		' Acceptance comes after all fields are set, so the Original values match the loaded dto.
		' With Accept False the originals keep their earlier values. The import password check in
		' Validate compares against those originals.
		If Accept Then AcceptChanges()
		' Children are merged after the parent's originals are captured. Their acceptance is left
		' to their own collections.
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Sends the current values. A dto built between BeginEdit and CancelEdit carries the edited
	''' values, not the snapshot.
	''' </summary>
	Public Function GetDto() As PosCommon.dtoV_VendorMfg
		' Each call builds a fresh dto and replaces m_Dto. A later LoadDataInChildDtos then reads
		' from the dto built here.
		m_Dto = New PosCommon.dtoV_VendorMfg
		' The GUID goes out unchanged, so the dto that comes back can be paired with this object.
		m_Dto.DtoGUID = DtoGUID
		' Copied regardless of the inserted and changed flags below, so a deleted object can also
		' be marked as inserted.
		m_Dto.IsDeleted = Me.IsDeleted
		' Inserted takes precedence, so a new object that was also edited is sent with IsInserted
		' only and HasChanges left unset.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			m_Dto.HasChanges = True
		End If
		' Values are read through the getters. For nullable fields the getters return no value
		' exactly when the field has none, so the dto sees the same state.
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
		m_Dto.Home_Extension_TX = Home_Extension_TX
		m_Dto.Cell_Phone = Cell_Phone
		m_Dto.Cell_Extension_TX = Cell_Extension_TX
		m_Dto.Fax_Phone = Fax_Phone
		m_Dto.Fax_Extension_TX = Fax_Extension_TX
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
		' Sent in its stored form, not through the ImportPassword getter, so no decryption happens
		' here.
		m_Dto.Import_Password_TX = Import_Password_TX
		m_Dto.Import_Code_TX = Import_Code_TX
		m_Dto.Default_PayTo_Vendor_ID = Default_PayTo_Vendor_ID
		' Must run after m_Dto is created, because GetChildDtos writes the child arrays into
		' m_Dto.
		GetChildDtos()
		' The same object stays in m_Dto after return, so a later LoadDataInChildDtos reads the
		' arrays of this instance.
		Return m_Dto
	End Function

	''' <summary>
	''' The clone is not placed in any ParentList. EditSequence and IsDeleted are not copied, so
	''' they keep their new-object values.
	''' </summary>
	Public Function GetClone() As V_VendorMfg
		' The parameterless constructor creates and registers the child collections, so the
		' clone's ChildCollections is set up like that of any new object.
		Dim d As New V_VendorMfg()
		' A new GUID keeps the clone from being matched to the source object's dto.
		d.DtoGUID = System.Guid.NewGuid()
		' Copies scalar fields only. The clone starts with the empty address and contact
		' collections from its constructor. AcceptChanges is never called on it, so its Original
		' values stay Nothing. The password is copied in its stored form.
		d.Vendor_ID = Vendor_ID
		' Copied through the clone's setters, so each non-empty value raises a property-changed
		' notification on the clone as it is set.
		d.Vendor_Name_TX = Vendor_Name_TX
		d.Vendor_YN = Vendor_YN
		d.Mfg_YN = Mfg_YN
		d.Notes_TX = Notes_TX
		d.Creat_BY = Creat_BY
		d.Creat_DT = Creat_DT
		d.Mod_BY = Mod_BY
		d.Mod_DT = Mod_DT
		d.Activ_YN = Activ_YN
		d.CreateName = CreateName
		d.ModName = ModName
		d.Address_TX = Address_TX
		d.City_TX = City_TX
		d.State_TX = State_TX
		d.Zip_TX = Zip_TX
		d.Country_TX = Country_TX
		d.Ref_Address_CD = Ref_Address_CD
		d.Home_Phone = Home_Phone
		d.Home_Extension_TX = Home_Extension_TX
		d.Cell_Phone = Cell_Phone
		d.Cell_Extension_TX = Cell_Extension_TX
		d.Fax_Phone = Fax_Phone
		d.Fax_Extension_TX = Fax_Extension_TX
		d.Email_TX = Email_TX
		d.Web_TX = Web_TX
		d.Mfg_Type_CD = Mfg_Type_CD
		d.Name_TX = Name_TX
		d.Default_Terms_ID = Default_Terms_ID
		d.Address_ID = Address_ID
		d.Vendor_Account_TX = Vendor_Account_TX
		d.Accounting_Link_ID = Accounting_Link_ID
		d.Last_Sync_DT = Last_Sync_DT
		d.Import_Username_TX = Import_Username_TX
		' The clone's Original password is Nothing, so Validate on the clone counts any non-empty
		' password as changed and runs the decrypt test.
		d.Import_Password_TX = Import_Password_TX
		d.Import_Code_TX = Import_Code_TX
		d.Default_PayTo_Vendor_ID = Default_PayTo_Vendor_ID
		Return d
	End Function
#End Region

End Class
