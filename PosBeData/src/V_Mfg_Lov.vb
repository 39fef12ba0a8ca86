' Holds one vendor/manufacturer list row (ID, name, type code, modification date, active flag) as
' an editable business object and moves it to and from a dtoV_Mfg_Lov. Each field has three
' copies: the current value, an edit snapshot taken by BeginEdit and restored by CancelEdit, and
' an accepted original set by AcceptChanges and read through the Original properties.
' LoadDataFromDto fills the current values through the property setters and by default then
' accepts them, so the originals match what was loaded. GetDto builds a fresh DTO from the current
' values plus insert and change flags.
Option Explicit On
Option Strict On
Imports System
Imports PosCommon

Public Class V_Mfg_Lov
	Inherits GalriVik.BaseBizDataObject

	Private m_DtoGUID As Guid
	Private m_Dto As dtoV_Mfg_Lov
	Private m_Vendor_ID As Decimal?
	Private m_Vendor_Name_TX As String
	Private m_Mfg_Type_CD As Decimal?
	Private m_Mod_DT As DateTime?
	Private m_Activ_YN As String
	''' <summary>
	''' Edit snapshot: written only by the first BeginEdit of an edit and read back only by
	''' CancelEdit.
	''' </summary>
	Private m_OldVendor_ID As Decimal?
	Private m_OldVendor_Name_TX As String
	Private m_OldMfg_Type_CD As Decimal?
	Private m_OldMod_DT As DateTime?
	Private m_OldActiv_YN As String
	''' <summary>
	''' Accepted values: written only by AcceptChanges. They stay Nothing until it runs, for example
	''' after the field-list constructor.
	''' </summary>
	Private m_OrgVendor_ID As Decimal?
	Private m_OrgVendor_Name_TX As String
	Private m_OrgMfg_Type_CD As Decimal?
	Private m_OrgMod_DT As DateTime?
	Private m_OrgActiv_YN As String
	''' <summary>
	''' Friend, so the owning collection can set it directly. CancelEdit uses it to drop a new
	''' object that was never committed.
	''' </summary>
	Friend m_ParentList As V_Mfg_LovCollection

	Public Sub New()
		MyBase.New()
		LoadNew()
	End Sub

	''' <summary>
	''' Assigns the fields directly, so no property-change notifications are raised. LoadNew is not
	''' called here, unlike the parameterless constructor.
	''' </summary>
	Public Sub New(ByVal nVendor_ID As Decimal?, ByVal nVendor_Name_TX As String, ByVal nMfg_Type_CD As Decimal?, ByVal nMod_DT As DateTime?, ByVal nActiv_YN As String)
		MyBase.New()
		m_Vendor_ID = nVendor_ID
		m_Vendor_Name_TX = nVendor_Name_TX
		m_Mfg_Type_CD = nMfg_Type_CD
		m_Mod_DT = nMod_DT
		m_Activ_YN = nActiv_YN
	End Sub

	Public Property ParentList() As V_Mfg_LovCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As V_Mfg_LovCollection)
			m_ParentList = value
		End Set
	End Property

	Public Overrides Sub AcceptChanges()
		m_OrgVendor_ID = m_Vendor_ID
		m_OrgVendor_Name_TX = m_Vendor_Name_TX
		m_OrgMfg_Type_CD = m_Mfg_Type_CD
		m_OrgMod_DT = m_Mod_DT
		m_OrgActiv_YN = m_Activ_YN
		MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()
		' Only the first BeginEdit takes the snapshot. Repeated calls during one edit keep the
		' values from before the edit began.
		If Not m_Editing Then
			m_OldVendor_ID = m_Vendor_ID
			m_OldVendor_Name_TX = m_Vendor_Name_TX
			m_OldMfg_Type_CD = m_Mfg_Type_CD
			m_OldMod_DT = m_Mod_DT
			m_OldActiv_YN = m_Activ_YN
		End If
		m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		If m_Editing Then
			m_Vendor_ID = m_OldVendor_ID
			m_Vendor_Name_TX = m_OldVendor_Name_TX
			m_Mfg_Type_CD = m_OldMfg_Type_CD
			m_Mod_DT = m_OldMod_DT
			m_Activ_YN = m_OldActiv_YN
		End If
		' A cancelled new object is taken out of its parent list as well as reverted. Without a
		' parent list, only the values are restored.
		If m_NewObject And Not m_ParentList Is Nothing Then
			m_ParentList.Remove(Me)
		End If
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

	Public Property Vendor_ID() As Decimal?
		Get
			If m_Vendor_ID.HasValue Then
				Return m_Vendor_ID
			Else
				Return Nothing
			End If
		End Get
		Set(ByVal Value As Decimal?)
			' The three branches cover Nothing to value, value to Nothing, and two differing
			' values. Setting 5 over 5, or Nothing over Nothing, changes nothing and raises no
			' notification.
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

	Public Property Vendor_Name_TX() As String
		Get
			Return m_Vendor_Name_TX
		End Get
		Set(ByVal Value As String)
			' Nothing and "" are treated alike, so setting Nothing over "" leaves "" in place
			' silently. The comparison is ordinal and case-sensitive, so "a" to "A" counts as a
			' change.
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

	Public Property Mfg_Type_CD() As Decimal?
		Get
			If m_Mfg_Type_CD.HasValue Then
				Return m_Mfg_Type_CD
			Else
				Return Nothing
			End If
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue And Not m_Mfg_Type_CD.HasValue Then
				m_Mfg_Type_CD = Value
				NotifyPropertyChanged("Mfg_Type_CD")
			ElseIf m_Mfg_Type_CD.HasValue And Not Value.HasValue Then
				m_Mfg_Type_CD = Value
				NotifyPropertyChanged("Mfg_Type_CD")
			ElseIf Value.HasValue AndAlso m_Mfg_Type_CD.HasValue AndAlso Not Value.Equals(m_Mfg_Type_CD) Then
				m_Mfg_Type_CD = Value
				NotifyPropertyChanged("Mfg_Type_CD")
			End If
		End Set
	End Property

	Public Property Mod_DT() As DateTime?
		Get
			If m_Mod_DT.HasValue Then
				Return m_Mod_DT
			Else
				Return Nothing
			End If
		End Get
		Set(ByVal Value As DateTime?)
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

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			' Same rules as Vendor_Name_TX: "Y" replaced by "y" notifies, while "" replaced by
			' Nothing does not.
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

	Public ReadOnly Property OriginalVendor_ID() As Decimal?
		Get
			Return m_OrgVendor_ID
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Name_TX() As String
		Get
			Return m_OrgVendor_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalMfg_Type_CD() As Decimal?
		Get
			Return m_OrgMfg_Type_CD
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT() As DateTime?
		Get
			Return m_OrgMod_DT
		End Get
	End Property

	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

	''' <summary>
	''' The key is the boxed Vendor_ID, so an object without an ID reports Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Vendor_ID
		End Get
	End Property

	Public Sub LoadDataFromDto(ByVal dto As dtoV_Mfg_Lov)
		LoadDataFromDto(dto, True)
	End Sub

	Public Sub LoadDataFromDto(ByVal dto As dtoV_Mfg_Lov, ByVal Accept As Boolean)
		StartDataLoad()
		m_Dto = dto
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		' Values pass through the setters, so a DTO field equal to the current value raises no
		' notification. A Nothing string over "" is not applied.
		Vendor_ID = dto.Vendor_ID
		Vendor_Name_TX = dto.Vendor_Name_TX
		Mfg_Type_CD = dto.Mfg_Type_CD
		Mod_DT = dto.Mod_DT
		Activ_YN = dto.Activ_YN
		EndDataLoad()
		' With Accept False, the Original properties keep their earlier values, so the loaded data
		' reads as a change against them.
		If Accept Then
			AcceptChanges()
		End If
		LoadDataInChildDtos()
	End Sub

	Public Function GetDto() As dtoV_Mfg_Lov
		m_Dto = New dtoV_Mfg_Lov
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' IsInserted wins: an inserted object that was also edited sends only IsInserted, not
		' HasChanges.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Vendor_ID = Vendor_ID
		m_Dto.Vendor_Name_TX = Vendor_Name_TX
		m_Dto.Mfg_Type_CD = Mfg_Type_CD
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Activ_YN = Activ_YN
		GetChildDtos()
		Return m_Dto
	End Function

	Public Function GetClone() As V_Mfg_Lov
		Dim clone As New V_Mfg_Lov
		' The clone gets a fresh GUID and copies only the five data values through its setters.
		' The parent list, deleted flag and accepted originals are not carried over.
		clone.DtoGUID = Guid.NewGuid
		clone.Vendor_ID = Vendor_ID
		clone.Vendor_Name_TX = Vendor_Name_TX
		clone.Mfg_Type_CD = Mfg_Type_CD
		clone.Mod_DT = Mod_DT
		clone.Activ_YN = Activ_YN
		Return clone
	End Function

End Class
