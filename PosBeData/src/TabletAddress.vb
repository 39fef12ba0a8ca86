' Represents one address record as an editable object whose sixteen columns are each kept in three
' field sets: the current values, a snapshot taken by BeginEdit that CancelEdit restores, and a
' baseline taken by AcceptChanges that the Original properties expose. Data arrives through
' LoadDataFromDto, which pushes each dtoTabletAddress value through the property setters between
' StartDataLoad and EndDataLoad and, by default, then makes those values the baseline. Setters
' store a value and raise NotifyPropertyChanged only when it differs from the stored one, with
' Nothing and empty strings counted as equal. GetDto builds a fresh dtoTabletAddress from the
' current values and the insert and change flags, and GetClone copies the column values into a new
' instance. When the object belongs to a TabletAddressCollection, cancelling the edit of a new
' object takes it out of that list.
Imports GalriVik
Imports PosCommon

Public Class TabletAddress
	Inherits BaseBizDataObject

	''' <summary>
	''' Copied from the dto on load and written back by GetDto; the snapshot, baseline and clone
	''' code never touches it.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Holds the last dto given to LoadDataFromDto or built by GetDto; each GetDto call replaces it
	''' with a new instance.
	''' </summary>
	Private m_Dto As dtoTabletAddress

	''' <summary>
	''' Current column values; these are what the public properties read and write and what GetDto
	''' and GetClone copy.
	''' </summary>
	Private m_Address_ID As Nullable(Of Decimal)
	Private m_Cust_ID As Nullable(Of Decimal)
	Private m_User_ID As Nullable(Of Decimal)
	Private m_Address_TX As String
	Private m_City_TX As String
	Private m_State_TX As String
	Private m_Zip_TX As String
	Private m_Country_TX As String
	Private m_Creat_DT As Nullable(Of Date)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of Date)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Ref_Address_CD As String
	Private m_Vendor_ID As Nullable(Of Decimal)
	Private m_Default_YN As String

	''' <summary>
	''' Snapshot of the current values taken by the first BeginEdit of an edit; CancelEdit copies
	''' them back.
	''' </summary>
	Private m_OldAddress_ID As Nullable(Of Decimal)
	Private m_OldCust_ID As Nullable(Of Decimal)
	Private m_OldUser_ID As Nullable(Of Decimal)
	Private m_OldAddress_TX As String
	Private m_OldCity_TX As String
	Private m_OldState_TX As String
	Private m_OldZip_TX As String
	Private m_OldCountry_TX As String
	Private m_OldCreat_DT As Nullable(Of Date)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As Nullable(Of Date)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldRef_Address_CD As String
	Private m_OldVendor_ID As Nullable(Of Decimal)
	Private m_OldDefault_YN As String

	''' <summary>
	''' Baseline values set by AcceptChanges and exposed read-only through the Original properties;
	''' they stay Nothing until AcceptChanges first runs.
	''' </summary>
	Private m_OrgAddress_ID As Nullable(Of Decimal)
	Private m_OrgCust_ID As Nullable(Of Decimal)
	Private m_OrgUser_ID As Nullable(Of Decimal)
	Private m_OrgAddress_TX As String
	Private m_OrgCity_TX As String
	Private m_OrgState_TX As String
	Private m_OrgZip_TX As String
	Private m_OrgCountry_TX As String
	Private m_OrgCreat_DT As Nullable(Of Date)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Nullable(Of Date)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgRef_Address_CD As String
	Private m_OrgVendor_ID As Nullable(Of Decimal)
	Private m_OrgDefault_YN As String

	''' <summary>
	''' Owning collection; being Friend, code in the same assembly can set it without the property,
	''' and CancelEdit uses it to drop a new object.
	''' </summary>
	Friend m_ParentList As TabletAddressCollection

	''' <summary>
	''' Creates an empty object and hands its setup to LoadNew, which is not declared in this class.
	''' </summary>
	Public Sub New()
		LoadNew()
	End Sub

	''' <summary>
	''' Fills the current fields straight from the arguments, so no NotifyPropertyChanged is raised
	''' and, unlike the parameterless constructor, LoadNew is not called; the Old and Original
	''' fields stay Nothing until BeginEdit or AcceptChanges runs.
	''' </summary>
	Public Sub New(
	 ByVal nAddress_ID As Nullable(Of Decimal),
	 ByVal nCust_ID As Nullable(Of Decimal),
	 ByVal nUser_ID As Nullable(Of Decimal),
	 ByVal nAddress_TX As String,
	 ByVal nCity_TX As String,
	 ByVal nState_TX As String,
	 ByVal nZip_TX As String,
	 ByVal nCountry_TX As String,
	 ByVal nCreat_DT As Nullable(Of DateTime),
	 ByVal nCreat_BY As String,
	 ByVal nMod_DT As Nullable(Of DateTime),
	 ByVal nMod_BY As String,
	 ByVal nActiv_YN As String,
	 ByVal nRef_Address_CD As String,
	 ByVal nVendor_ID As Nullable(Of Decimal),
	 ByVal nDefault_YN As String)

		' Direct field writes keep values the setters would skip: an empty string is stored as
		' given, whereas the setter leaves a Nothing field as Nothing when handed an empty string.
		m_Address_ID = nAddress_ID
		m_Cust_ID = nCust_ID
		m_User_ID = nUser_ID
		m_Address_TX = nAddress_TX
		m_City_TX = nCity_TX
		m_State_TX = nState_TX
		m_Zip_TX = nZip_TX
		m_Country_TX = nCountry_TX
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Ref_Address_CD = nRef_Address_CD
		m_Vendor_ID = nVendor_ID
		m_Default_YN = nDefault_YN
	End Sub

	''' <summary>
	''' CancelEdit reads whatever parent was assigned last, whether through this property or the
	''' Friend field.
	''' </summary>
	Public Property ParentList() As TabletAddressCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As TabletAddressCollection)
			m_ParentList = value
		End Set
	End Property

	''' <summary>
	''' Makes the current values the new baseline, so afterwards each Original property equals its
	''' current property until a setter changes it.
	''' </summary>
	Public Overrides Sub AcceptChanges()

		m_OrgAddress_ID = m_Address_ID
		m_OrgCust_ID = m_Cust_ID
		m_OrgUser_ID = m_User_ID
		m_OrgAddress_TX = m_Address_TX
		m_OrgCity_TX = m_City_TX
		m_OrgState_TX = m_State_TX
		m_OrgZip_TX = m_Zip_TX
		m_OrgCountry_TX = m_Country_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgRef_Address_CD = m_Ref_Address_CD
		m_OrgVendor_ID = m_Vendor_ID
		m_OrgDefault_YN = m_Default_YN

		' The Original fields are already updated when the base class runs its part of the accept.
		MyBase.AcceptChanges()

	End Sub

	Public Overrides Sub BeginEdit()
		' The snapshot is taken only when no edit is open, so repeated BeginEdit calls keep the
		' values from the first one; for example, set City_TX to A, BeginEdit, set B, BeginEdit
		' again, set C, and CancelEdit restores A, not B.
		If Not m_Editing Then
			m_OldAddress_ID = m_Address_ID
			m_OldCust_ID = m_Cust_ID
			m_OldUser_ID = m_User_ID
			m_OldAddress_TX = m_Address_TX
			m_OldCity_TX = m_City_TX
			m_OldState_TX = m_State_TX
			m_OldZip_TX = m_Zip_TX
			m_OldCountry_TX = m_Country_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldRef_Address_CD = m_Ref_Address_CD
			m_OldVendor_ID = m_Vendor_ID
			m_OldDefault_YN = m_Default_YN
		End If
		' Marks the edit open; no method in this class other than CancelEdit sets it back to
		' False.
		m_Editing = True
	End Sub

	''' <summary>
	''' Restores the BeginEdit snapshot by writing the fields directly, so no NotifyPropertyChanged
	''' is raised for the reverted values.
	''' </summary>
	Public Overrides Sub CancelEdit()
		' Without an open edit the fields are left as they are, since the Old values may be from
		' an earlier edit or still Nothing.
		If m_Editing Then
			m_Address_ID = m_OldAddress_ID
			m_Cust_ID = m_OldCust_ID
			m_User_ID = m_OldUser_ID
			m_Address_TX = m_OldAddress_TX
			m_City_TX = m_OldCity_TX
			m_State_TX = m_OldState_TX
			m_Zip_TX = m_OldZip_TX
			m_Country_TX = m_OldCountry_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Ref_Address_CD = m_OldRef_Address_CD
			m_Vendor_ID = m_OldVendor_ID
			m_Default_YN = m_OldDefault_YN
		End If

		' A new object is taken out of its parent list on cancel whether or not an edit was open;
		' when no parent is set this step does nothing.
		If m_NewObject Then
			If m_ParentList IsNot Nothing Then
				m_ParentList.Remove(Me)
			End If
		End If

		' Closing the edit lets the next BeginEdit take a fresh snapshot.
		m_Editing = False
	End Sub

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property
	''' <summary>
	''' The getter returns the stored value, or Nothing when the field holds none.
	''' </summary>
	Public Property Address_ID As Nullable(Of Decimal)
		Get
			If m_Address_ID Is Nothing Then
				Return Nothing
			End If
			Return m_Address_ID.Value
		End Get
		Set(ByVal value As Nullable(Of Decimal))
				' The three branches raise a notice only on a real change: Nothing to a value, a
				' value to Nothing, or two different values; Nothing to Nothing matches no branch
				' and is ignored.
				If value IsNot Nothing And m_Address_ID Is Nothing Then
					m_Address_ID = value
					NotifyPropertyChanged("Address_ID")
				ElseIf m_Address_ID IsNot Nothing And value Is Nothing Then
					m_Address_ID = value
					NotifyPropertyChanged("Address_ID")
				ElseIf (value IsNot Nothing) AndAlso (m_Address_ID IsNot Nothing) Then
					' Decimal equality ignores scale, so setting 5.00 when 5.0 is stored keeps 5.0
					' and raises nothing.
					If Not value.Equals(m_Address_ID) Then
						m_Address_ID = value
						NotifyPropertyChanged("Address_ID")
					End If
				End If
		End Set
	End Property

	''' <summary>
	''' Follows the same change-only rule as Address_ID, notifying under the name Cust_ID.
	''' </summary>
	Public Property Cust_ID As Nullable(Of Decimal)
		Get
			If m_Cust_ID Is Nothing Then
				Return Nothing
			End If
			Return m_Cust_ID.Value
		End Get
		Set(ByVal value As Nullable(Of Decimal))
				If value IsNot Nothing And m_Cust_ID Is Nothing Then
					m_Cust_ID = value
					NotifyPropertyChanged("Cust_ID")
				ElseIf m_Cust_ID IsNot Nothing And value Is Nothing Then
					m_Cust_ID = value
					NotifyPropertyChanged("Cust_ID")
				ElseIf (value IsNot Nothing) AndAlso (m_Cust_ID IsNot Nothing) Then
					If Not value.Equals(m_Cust_ID) Then
						m_Cust_ID = value
						NotifyPropertyChanged("Cust_ID")
					End If
				End If
		End Set
	End Property

	Public Property User_ID As Nullable(Of Decimal)
		Get
			If m_User_ID Is Nothing Then
				Return Nothing
			End If
			Return m_User_ID.Value
		End Get
		Set(ByVal value As Nullable(Of Decimal))
				If value IsNot Nothing And m_User_ID Is Nothing Then
					m_User_ID = value
					NotifyPropertyChanged("User_ID")
				ElseIf m_User_ID IsNot Nothing And value Is Nothing Then
					m_User_ID = value
					NotifyPropertyChanged("User_ID")
				ElseIf (value IsNot Nothing) AndAlso (m_User_ID IsNot Nothing) Then
					If Not value.Equals(m_User_ID) Then
						m_User_ID = value
						NotifyPropertyChanged("User_ID")
					End If
				End If
		End Set
	End Property

	''' <summary>
	''' Strings are tested with String.IsNullOrEmpty, so Nothing and an empty string count as the
	''' same value: setting "" when the field is Nothing, or Nothing when it holds "", matches no
	''' branch and leaves the field unchanged.
	''' </summary>
	Public Property Address_TX As String
		Get
				Return m_Address_TX
		End Get
		Set(ByVal value As String)
				If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Address_TX) Then
					m_Address_TX = value
					NotifyPropertyChanged("Address_TX")
				ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(value) Then
					m_Address_TX = value
					NotifyPropertyChanged("Address_TX")
				ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) Then
					' String.Equals is ordinal and case-sensitive here, so replacing "abc" with
					' "ABC" counts as a change and is stored.
					If Not value.Equals(m_Address_TX) Then
						m_Address_TX = value
						NotifyPropertyChanged("Address_TX")
					End If
				End If
		End Set
	End Property

	''' <summary>
	''' Same rule as Address_TX, with City_TX passed to NotifyPropertyChanged.
	''' </summary>
	Public Property City_TX As String
		Get
				Return m_City_TX
		End Get
		Set(ByVal value As String)
				If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_City_TX) Then
					m_City_TX = value
					NotifyPropertyChanged("City_TX")
				ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(value) Then
					m_City_TX = value
					NotifyPropertyChanged("City_TX")
				ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_City_TX) Then
					If Not value.Equals(m_City_TX) Then
						m_City_TX = value
						NotifyPropertyChanged("City_TX")
					End If
				End If
		End Set
	End Property

	Public Property State_TX As String
		Get
				Return m_State_TX
		End Get
		Set(ByVal value As String)
				If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_State_TX) Then
					m_State_TX = value
					NotifyPropertyChanged("State_TX")
				ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(value) Then
					m_State_TX = value
					NotifyPropertyChanged("State_TX")
				ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_State_TX) Then
					If Not value.Equals(m_State_TX) Then
						m_State_TX = value
						NotifyPropertyChanged("State_TX")
					End If
				End If
		End Set
	End Property

	''' <summary>
	''' No trimming happens, so "12345 " against a stored "12345" counts as a change.
	''' </summary>
	Public Property Zip_TX As String
		Get
				Return m_Zip_TX
		End Get
		Set(ByVal value As String)
				If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Zip_TX) Then
					m_Zip_TX = value
					NotifyPropertyChanged("Zip_TX")
				ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(value) Then
					m_Zip_TX = value
					NotifyPropertyChanged("Zip_TX")
				ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) Then
					If Not value.Equals(m_Zip_TX) Then
						m_Zip_TX = value
						NotifyPropertyChanged("Zip_TX")
					End If
				End If
		End Set
	End Property

	Public Property Country_TX As String
		Get
				Return m_Country_TX
		End Get
		Set(ByVal value As String)
				If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Country_TX) Then
					m_Country_TX = value
					NotifyPropertyChanged("Country_TX")
				ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(value) Then
					m_Country_TX = value
					NotifyPropertyChanged("Country_TX")
				ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) Then
					If Not value.Equals(m_Country_TX) Then
						m_Country_TX = value
						NotifyPropertyChanged("Country_TX")
					End If
				End If
		End Set
	End Property

	''' <summary>
	''' Nullable dates compare by their DateTime value, so setting the same instant again raises
	''' nothing, while a value differing only by a millisecond is stored as a change.
	''' </summary>
	Public Property Creat_DT() As Nullable(Of DateTime)
		Get
			If m_Creat_DT Is Nothing Then
				Return Nothing
			End If
			Return m_Creat_DT.Value
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			If value IsNot Nothing And m_Creat_DT Is Nothing Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT IsNot Nothing And value Is Nothing Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			ElseIf (value IsNot Nothing) AndAlso (m_Creat_DT IsNot Nothing) Then
				If Not value.Equals(m_Creat_DT) Then
					m_Creat_DT = value
					NotifyPropertyChanged("Creat_DT")
				End If
			End If
		End Set
	End Property
	Public Property Creat_BY As String
		Get
				Return m_Creat_BY
		End Get
		Set(ByVal value As String)
				If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
					m_Creat_BY = value
					NotifyPropertyChanged("Creat_BY")
				ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
					m_Creat_BY = value
					NotifyPropertyChanged("Creat_BY")
				ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) Then
					If Not value.Equals(m_Creat_BY) Then
						m_Creat_BY = value
						NotifyPropertyChanged("Creat_BY")
					End If
				End If
		End Set
	End Property

	''' <summary>
	''' Follows the Creat_DT rule; nothing in this class sets Mod_DT or Mod_BY when other columns
	''' change.
	''' </summary>
	Public Property Mod_DT() As Nullable(Of DateTime)
		Get
			If m_Mod_DT Is Nothing Then
				Return Nothing
			End If
			Return m_Mod_DT.Value
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			If value IsNot Nothing And m_Mod_DT Is Nothing Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT IsNot Nothing And value Is Nothing Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf (value IsNot Nothing) AndAlso (m_Mod_DT IsNot Nothing) Then
				If Not value.Equals(m_Mod_DT) Then
					m_Mod_DT = value
					NotifyPropertyChanged("Mod_DT")
				End If
			End If
		End Set
	End Property
	Public Property Mod_BY As String
		Get
				Return m_Mod_BY
		End Get
		Set(ByVal value As String)
				If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
					m_Mod_BY = value
					NotifyPropertyChanged("Mod_BY")
				ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
					m_Mod_BY = value
					NotifyPropertyChanged("Mod_BY")
				ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) Then
					If Not value.Equals(m_Mod_BY) Then
						m_Mod_BY = value
						NotifyPropertyChanged("Mod_BY")
					End If
				End If
		End Set
	End Property

	''' <summary>
	''' Any string is accepted with no value list enforced, and the comparison is case-sensitive, so
	''' "y" replacing "Y" is a change.
	''' </summary>
	Public Property Activ_YN As String
		Get
				Return m_Activ_YN
		End Get
		Set(ByVal value As String)
				If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
					m_Activ_YN = value
					NotifyPropertyChanged("Activ_YN")
				ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
					m_Activ_YN = value
					NotifyPropertyChanged("Activ_YN")
				ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) Then
					If Not value.Equals(m_Activ_YN) Then
						m_Activ_YN = value
						NotifyPropertyChanged("Activ_YN")
					End If
				End If
		End Set
	End Property

	Public Property Ref_Address_CD As String
		Get
				Return m_Ref_Address_CD
		End Get
		Set(ByVal value As String)
				If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
					m_Ref_Address_CD = value
					NotifyPropertyChanged("Ref_Address_CD")
				ElseIf Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(value) Then
					m_Ref_Address_CD = value
					NotifyPropertyChanged("Ref_Address_CD")
				ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Address_CD) Then
					If Not value.Equals(m_Ref_Address_CD) Then
						m_Ref_Address_CD = value
						NotifyPropertyChanged("Ref_Address_CD")
					End If
				End If
		End Set
	End Property

	''' <summary>
	''' Same change-only rule as Address_ID, notifying under the name Vendor_ID.
	''' </summary>
	Public Property Vendor_ID As Nullable(Of Decimal)
		Get
			If m_Vendor_ID Is Nothing Then
				Return Nothing
			End If
			Return m_Vendor_ID.Value
		End Get
		Set(ByVal value As Nullable(Of Decimal))
				If value IsNot Nothing And m_Vendor_ID Is Nothing Then
					m_Vendor_ID = value
					NotifyPropertyChanged("Vendor_ID")
				ElseIf m_Vendor_ID IsNot Nothing And value Is Nothing Then
					m_Vendor_ID = value
					NotifyPropertyChanged("Vendor_ID")
				ElseIf (value IsNot Nothing) AndAlso (m_Vendor_ID IsNot Nothing) Then
					If Not value.Equals(m_Vendor_ID) Then
						m_Vendor_ID = value
						NotifyPropertyChanged("Vendor_ID")
					End If
				End If
		End Set
	End Property

	''' <summary>
	''' Stored per object only; nothing here touches Default_YN on other addresses in the parent
	''' list.
	''' </summary>
	Public Property Default_YN As String
		Get
				Return m_Default_YN
		End Get
		Set(ByVal value As String)
				If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_YN) Then
					m_Default_YN = value
					NotifyPropertyChanged("Default_YN")
				ElseIf Not String.IsNullOrEmpty(m_Default_YN) And String.IsNullOrEmpty(value) Then
					m_Default_YN = value
					NotifyPropertyChanged("Default_YN")
				ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_YN) Then
					If Not value.Equals(m_Default_YN) Then
						m_Default_YN = value
						NotifyPropertyChanged("Default_YN")
					End If
				End If
		End Set
	End Property


	''' <summary>
	''' Returns the baseline from the last AcceptChanges; comparing it with Address_ID shows whether
	''' the key changed since then.
	''' </summary>
	Public ReadOnly Property OriginalAddress_ID As Nullable(Of Decimal)
		Get
			Return m_OrgAddress_ID
		End Get
	End Property

	Public ReadOnly Property OriginalCust_ID As Nullable(Of Decimal)
		Get
			Return m_OrgCust_ID
		End Get
	End Property

	Public ReadOnly Property OriginalUser_ID As Nullable(Of Decimal)
		Get
			Return m_OrgUser_ID
		End Get
	End Property

	Public ReadOnly Property OriginalAddress_TX As String
		Get
			Return m_OrgAddress_TX
		End Get
	End Property

	Public ReadOnly Property OriginalCity_TX As String
		Get
			Return m_OrgCity_TX
		End Get
	End Property

	Public ReadOnly Property OriginalState_TX As String
		Get
			Return m_OrgState_TX
		End Get
	End Property

	Public ReadOnly Property OriginalZip_TX As String
		Get
			Return m_OrgZip_TX
		End Get
	End Property

	Public ReadOnly Property OriginalCountry_TX As String
		Get
			Return m_OrgCountry_TX
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT As Nullable(Of DateTime)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT As Nullable(Of DateTime)
		Get
			Return m_OrgMod_DT
		End Get
	End Property

	Public ReadOnly Property OriginalMod_BY As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property

	Public ReadOnly Property OriginalActiv_YN As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Address_CD As String
		Get
			Return m_OrgRef_Address_CD
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_ID As Nullable(Of Decimal)
		Get
			Return m_OrgVendor_ID
		End Get
	End Property

	Public ReadOnly Property OriginalDefault_YN As String
		Get
			Return m_OrgDefault_YN
		End Get
	End Property


	''' <summary>
	''' Primary key for the base class, taken from Address_ID and boxed; a Nullable with no value
	''' boxes to Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Address_ID
		End Get
	End Property

	''' <summary>
	''' Loads a dto and accepts the loaded values as the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoTabletAddress)
		'Call from New, Get Root, etc
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' With Accept False the loaded values become current but the Original properties keep their
	''' earlier baseline, so the two can differ afterwards.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoTabletAddress, ByVal Accept As Boolean)
		'Call from New, Get Root, etc
		Me.StartDataLoad()
		' A Nothing dto fails on the next line when DtoGUID is read, after StartDataLoad has run
		' and before EndDataLoad.
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		' Columns go through the setters, so a dto value equal to the current one is not
		' reassigned, and an empty dto string leaves a field that is Nothing as Nothing.
		Address_ID = dto.Address_ID
		Cust_ID = dto.Cust_ID
		User_ID = dto.User_ID
		Address_TX = dto.Address_TX
		City_TX = dto.City_TX
		State_TX = dto.State_TX
		Zip_TX = dto.Zip_TX
		Country_TX = dto.Country_TX
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Mod_DT = dto.Mod_DT
		Mod_BY = dto.Mod_BY
		Activ_YN = dto.Activ_YN
		Ref_Address_CD = dto.Ref_Address_CD
		Vendor_ID = dto.Vendor_ID
		Default_YN = dto.Default_YN
		Me.EndDataLoad()
		' Runs after EndDataLoad, so the baseline is taken once every column holds its dto value.
		If Accept Then
			Me.AcceptChanges()
		End If
		' Child dtos are loaded after the accept step, whichever value Accept has.
		Me.LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Builds a new dto from the current state and keeps it in m_Dto, replacing any loaded dto.
	''' </summary>
	Public Function GetDto() As dtoTabletAddress
		m_Dto = New dtoTabletAddress
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' An inserted object sets only IsInserted, leaving HasChanges at the dto's default even if
		' columns were edited; HasChanges is set only for a non-inserted object with changes.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If
		' Column values are read through the getters, which return the fields unchanged.
		m_Dto.Address_ID = Me.Address_ID
		m_Dto.Cust_ID = Me.Cust_ID
		m_Dto.User_ID = Me.User_ID
		m_Dto.Address_TX = Me.Address_TX
		m_Dto.City_TX = Me.City_TX
		m_Dto.State_TX = Me.State_TX
		m_Dto.Zip_TX = Me.Zip_TX
		m_Dto.Country_TX = Me.Country_TX
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Ref_Address_CD = Me.Ref_Address_CD
		m_Dto.Vendor_ID = Me.Vendor_ID
		m_Dto.Default_YN = Me.Default_YN
		' Runs once m_Dto refers to the new dto and all columns have been copied into it.
		Me.GetChildDtos()
		Return m_Dto
	End Function

	''' <summary>
	''' Copies only the sixteen columns; DtoGUID, IsDeleted, ParentList and the Old and Original
	''' fields are not carried over.
	''' </summary>
	Public Function GetClone() As TabletAddress
		' The parameterless constructor runs LoadNew, and each copied value then passes through
		' the clone's setters with their change-only rules; GetClone does not call AcceptChanges
		' on the clone.
		Dim clone As TabletAddress = New TabletAddress()
		clone.Address_ID = Me.Address_ID
		clone.Cust_ID = Me.Cust_ID
		clone.User_ID = Me.User_ID
		clone.Address_TX = Me.Address_TX
		clone.City_TX = Me.City_TX
		clone.State_TX = Me.State_TX
		clone.Zip_TX = Me.Zip_TX
		clone.Country_TX = Me.Country_TX
		clone.Creat_DT = Me.Creat_DT
		clone.Creat_BY = Me.Creat_BY
		clone.Mod_DT = Me.Mod_DT
		clone.Mod_BY = Me.Mod_BY
		clone.Activ_YN = Me.Activ_YN
		clone.Ref_Address_CD = Me.Ref_Address_CD
		clone.Vendor_ID = Me.Vendor_ID
		clone.Default_YN = Me.Default_YN
		Return clone
	End Function

End Class
