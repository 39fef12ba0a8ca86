' Holds one tax record as an editable business object that keeps three copies of its eleven
' fields: the live values, a snapshot taken by BeginEdit for CancelEdit to restore, and a baseline
' taken by AcceptChanges that the Original properties return. Data comes in through
' LoadDataFromDto, which sets the live values through the property setters between StartDataLoad
' and EndDataLoad and then, by default, accepts them as the baseline. GetDto goes the other way,
' building a fresh dtoHQTax from the live values and marking it inserted or changed. Each setter
' raises NotifyPropertyChanged only when the value really differs, so loading equal data again
' raises nothing for these fields.
Imports System.Collections.Generic
Imports PosCommon


Public Class HQTax
	Inherits GalriVik.BaseBizDataObject


	''' <summary>
	''' Identifies the dto this object was loaded from, or a clone's own new identity. It is copied
	''' to and from dtoHQTax and is separate from Tax_ID.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Holds the last dto passed to LoadDataFromDto or built by GetDto; GetDto replaces it on every
	''' call.
	''' </summary>
	Private m_Dto As PosCommon.dtoHQTax


	Private m_Tax_ID As Nullable(Of Decimal)
	Private m_Tax_CD As String
	Private m_Name_TX As String
	Private m_Tax_Rate_NR As Nullable(Of Decimal)
	Private m_Creat_DT As Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Accounting_Item_ID As Nullable(Of Decimal)
	Private m_Min_Taxable_NR As Nullable(Of Decimal)

	''' <summary>
	''' Snapshot taken by the first BeginEdit of an edit and written back by CancelEdit;
	''' AcceptChanges does not touch it.
	''' </summary>
	Private m_OldTax_ID As Nullable(Of Decimal)
	Private m_OldTax_CD As String
	Private m_OldName_TX As String
	Private m_OldTax_Rate_NR As Nullable(Of Decimal)
	Private m_OldCreat_DT As Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldAccounting_Item_ID As Nullable(Of Decimal)
	Private m_OldMin_Taxable_NR As Nullable(Of Decimal)

	''' <summary>
	''' Baseline written by AcceptChanges and returned by the Original properties; it stays Nothing
	''' until AcceptChanges first runs.
	''' </summary>
	Private m_OrgTax_ID As Nullable(Of Decimal)
	Private m_OrgTax_CD As String
	Private m_OrgName_TX As String
	Private m_OrgTax_Rate_NR As Nullable(Of Decimal)
	Private m_OrgCreat_DT As Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgAccounting_Item_ID As Nullable(Of Decimal)
	Private m_OrgMin_Taxable_NR As Nullable(Of Decimal)

	''' <summary>
	''' Collection that holds this object, if any; CancelEdit removes a new object from it. Because
	''' it is Friend, code in this assembly can set it without going through the property.
	''' </summary>
	Friend m_ParentList As HQTaxCollection

	''' <summary>
	''' Calls the inherited LoadNew after the base constructor; GetClone builds its copies through
	''' this constructor.
	''' </summary>
	Public Sub New()
		MyBase.New()
		LoadNew()
	End Sub

	''' <summary>
	''' Assigns the fields directly and skips the setters, so no change notification is raised and
	''' LoadNew is not called. DtoGUID is not set here, and the Original values stay Nothing until
	''' AcceptChanges runs.
	''' </summary>
	Public Sub New( _
			ByVal nTax_ID As Nullable(Of Decimal), _
			ByVal nTax_CD As String, _
			ByVal nName_TX As String, _
			ByVal nTax_Rate_NR As Nullable(Of Decimal), _
			ByVal nCreat_DT As Nullable(Of DateTime), _
			ByVal nCreat_BY As String, _
			ByVal nMod_DT As Nullable(Of DateTime), _
			ByVal nMod_BY As String, _
			ByVal nActiv_YN As String, _
			ByVal nAccounting_Item_ID As Nullable(Of Decimal), _
			ByVal nMin_Taxable_NR As Nullable(Of Decimal))

		m_Tax_ID = nTax_ID
		m_Tax_CD = nTax_CD
		m_Name_TX = nName_TX
		m_Tax_Rate_NR = nTax_Rate_NR
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Accounting_Item_ID = nAccounting_Item_ID
		m_Min_Taxable_NR = nMin_Taxable_NR
	End Sub


	Public Property ParentList() As HQTaxCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As HQTaxCollection)
			m_ParentList = Value
		End Set
	End Property

	''' <summary>
	''' Makes the current values the new baseline before the base class runs its own accept step, so
	''' afterwards each Original property matches its live value.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgTax_ID = m_Tax_ID
		m_OrgTax_CD = m_Tax_CD
		m_OrgName_TX = m_Name_TX
		m_OrgTax_Rate_NR = m_Tax_Rate_NR
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgAccounting_Item_ID = m_Accounting_Item_ID
		m_OrgMin_Taxable_NR = m_Min_Taxable_NR
		MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()
		' Only the first BeginEdit takes the snapshot. A second call while editing keeps the
		' earlier snapshot, so CancelEdit returns to the state from before the whole edit.
		If Not m_Editing Then
			m_OldTax_ID = m_Tax_ID
			m_OldTax_CD = m_Tax_CD
			m_OldName_TX = m_Name_TX
			m_OldTax_Rate_NR = m_Tax_Rate_NR
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldAccounting_Item_ID = m_Accounting_Item_ID
			m_OldMin_Taxable_NR = m_Min_Taxable_NR
		End If
		m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		' Without an open edit the live values are left as they are.
		If m_Editing Then
			m_Tax_ID = m_OldTax_ID
			m_Tax_CD = m_OldTax_CD
			m_Name_TX = m_OldName_TX
			m_Tax_Rate_NR = m_OldTax_Rate_NR
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Accounting_Item_ID = m_OldAccounting_Item_ID
			m_Min_Taxable_NR = m_OldMin_Taxable_NR
		End If

		' Runs whether or not an edit was open, so cancelling a new object that belongs to a list
		' drops it from that list. And evaluates both sides, which is harmless here because both
		' are plain fields.
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If

		m_Editing = False
	End Sub

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As Guid)
			m_DtoGUID = Value
		End Set
	End Property

	Public Property Tax_ID() As Nullable(Of Decimal)
		Get
			' Returns Nothing for an empty value and otherwise the wrapped Decimal, which converts
			' back to the same Nullable, so the getter acts as a plain read.
			If Not m_Tax_ID.HasValue Then
				Return Nothing
			Else
				Return m_Tax_ID.Value
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Three cases notify: empty to value, value to empty, and one value to a different
			' value. Equal values or two empties change nothing. Equals compares Decimal values,
			' so with 0.08 stored, setting 0.0800 counts as equal and the stored 0.08 keeps its
			' scale.
			If Value.HasValue And Not m_Tax_ID.HasValue Then
				m_Tax_ID = Value
				NotifyPropertyChanged("Tax_ID")
			ElseIf m_Tax_ID.HasValue And Not Value.HasValue Then
				m_Tax_ID = Value
				NotifyPropertyChanged("Tax_ID")
			ElseIf Value.HasValue AndAlso m_Tax_ID.HasValue AndAlso Not Value.Equals((m_Tax_ID)) Then
				m_Tax_ID = Value
				NotifyPropertyChanged("Tax_ID")
			End If
		End Set
	End Property

	Public Property Tax_CD() As String
		Get
			Return m_Tax_CD
		End Get
		Set(ByVal Value As String)
			' IsNullOrEmpty treats Nothing and an empty string as the same. Setting "" over
			' Nothing leaves Nothing stored, and setting Nothing over "" leaves "". Non-empty
			' values compare with ordinal, case-sensitive Equals, so setting "abc" over "ABC"
			' stores it and notifies.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_CD) Then
				m_Tax_CD = Value
				NotifyPropertyChanged("Tax_CD")
			ElseIf Not String.IsNullOrEmpty(m_Tax_CD) And String.IsNullOrEmpty(Value) Then
				m_Tax_CD = Value
				NotifyPropertyChanged("Tax_CD")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_CD) AndAlso Not Value.Equals(m_Tax_CD) Then
				m_Tax_CD = Value
				NotifyPropertyChanged("Tax_CD")
			End If
		End Set
	End Property

	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)
			' Follows the same empty and case rules as Tax_CD.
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

	Public Property Tax_Rate_NR() As Nullable(Of Decimal)
		Get
			If Not m_Tax_Rate_NR.HasValue Then
				Return Nothing
			Else
				Return m_Tax_Rate_NR.Value
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Follows the same rules as Tax_ID, so a rate that differs only in trailing zeros is
			' not stored.
			If Value.HasValue And Not m_Tax_Rate_NR.HasValue Then
				m_Tax_Rate_NR = Value
				NotifyPropertyChanged("Tax_Rate_NR")
			ElseIf m_Tax_Rate_NR.HasValue And Not Value.HasValue Then
				m_Tax_Rate_NR = Value
				NotifyPropertyChanged("Tax_Rate_NR")
			ElseIf Value.HasValue AndAlso m_Tax_Rate_NR.HasValue AndAlso Not Value.Equals((m_Tax_Rate_NR)) Then
				m_Tax_Rate_NR = Value
				NotifyPropertyChanged("Tax_Rate_NR")
			End If
		End Set
	End Property

	Public Property Creat_DT() As Nullable(Of DateTime)
		Get
			If Not m_Creat_DT.HasValue Then
				Return Nothing
			Else
				Return m_Creat_DT.Value
			End If
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			' DateTime equality compares ticks only, so a value with the same ticks but a
			' different Kind counts as equal, is not stored and raises nothing.
			If Value.HasValue And Not m_Creat_DT.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals((m_Creat_DT)) Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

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

	Public Property Mod_DT() As Nullable(Of DateTime)
		Get
			If Not m_Mod_DT.HasValue Then
				Return Nothing
			Else
				Return m_Mod_DT.Value
			End If
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			If Value.HasValue And Not m_Mod_DT.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals((m_Mod_DT)) Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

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

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			' Any non-empty string is accepted; nothing here limits it to particular letters.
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

	Public Property Accounting_Item_ID() As Nullable(Of Decimal)
		Get
			If Not m_Accounting_Item_ID.HasValue Then
				Return Nothing
			Else
				Return m_Accounting_Item_ID.Value
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Follows the same three-case rule as Tax_ID.
			If Value.HasValue And Not m_Accounting_Item_ID.HasValue Then
				m_Accounting_Item_ID = Value
				NotifyPropertyChanged("Accounting_Item_ID")
			ElseIf m_Accounting_Item_ID.HasValue And Not Value.HasValue Then
				m_Accounting_Item_ID = Value
				NotifyPropertyChanged("Accounting_Item_ID")
			ElseIf Value.HasValue AndAlso m_Accounting_Item_ID.HasValue AndAlso Not Value.Equals((m_Accounting_Item_ID)) Then
				m_Accounting_Item_ID = Value
				NotifyPropertyChanged("Accounting_Item_ID")
			End If
		End Set
	End Property

	Public Property Min_Taxable_NR() As Nullable(Of Decimal)
		Get
			If Not m_Min_Taxable_NR.HasValue Then
				Return Nothing
			Else
				Return m_Min_Taxable_NR.Value
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Follows the same three-case rule as Tax_ID; zero is a real value and differs from
			' Nothing.
			If Value.HasValue And Not m_Min_Taxable_NR.HasValue Then
				m_Min_Taxable_NR = Value
				NotifyPropertyChanged("Min_Taxable_NR")
			ElseIf m_Min_Taxable_NR.HasValue And Not Value.HasValue Then
				m_Min_Taxable_NR = Value
				NotifyPropertyChanged("Min_Taxable_NR")
			ElseIf Value.HasValue AndAlso m_Min_Taxable_NR.HasValue AndAlso Not Value.Equals((m_Min_Taxable_NR)) Then
				m_Min_Taxable_NR = Value
				NotifyPropertyChanged("Min_Taxable_NR")
			End If
		End Set
	End Property


	''' <summary>
	''' Reads the AcceptChanges baseline, not the BeginEdit snapshot.
	''' </summary>
	Public ReadOnly Property OriginalTax_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgTax_ID
		End Get
	End Property

	Public ReadOnly Property OriginalTax_CD() As String
		Get
			Return m_OrgTax_CD
		End Get
	End Property

	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property

	Public ReadOnly Property OriginalTax_Rate_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgTax_Rate_NR
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
		Get
			Return m_OrgMod_DT
		End Get
	End Property

	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property

	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

	Public ReadOnly Property OriginalAccounting_Item_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgAccounting_Item_ID
		End Get
	End Property

	Public ReadOnly Property OriginalMin_Taxable_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgMin_Taxable_NR
		End Get
	End Property


	''' <summary>
	''' The primary key is Tax_ID, boxed as Object; a record with no Tax_ID yields Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Tax_ID
		End Get
	End Property

	''' <summary>
	''' Loads and accepts in one step.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoHQTax)
		LoadDataFromDto(dto, True)
	End Sub

	Public Sub LoadDataFromDto(ByVal dto As dtoHQTax, ByVal Accept As Boolean)
		' Fields go through the setters, so the notification and empty-string rules above apply.
		' For example, an empty Tax_CD in the dto over a field holding Nothing leaves Nothing in
		' place.
		StartDataLoad()
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		Me.Tax_ID = dto.Tax_ID
		Me.Tax_CD = dto.Tax_CD
		Me.Name_TX = dto.Name_TX
		Me.Tax_Rate_NR = dto.Tax_Rate_NR
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Accounting_Item_ID = dto.Accounting_Item_ID
		Me.Min_Taxable_NR = dto.Min_Taxable_NR
		EndDataLoad()
		' With Accept False, the loaded values stay as live changes against the earlier baseline.
		If Accept Then
			AcceptChanges()
		End If

		' Runs after the accept step, so this record's baseline is already set when child data
		' loads.
		LoadDataInChildDtos()

	End Sub

	Public Function GetDto() As dtoHQTax
		' Builds a new dto on every call, so dtos returned earlier by GetDto are not updated.
		m_Dto = New dtoHQTax
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' IsInserted takes priority over HasChanges, so at most one of the two flags is set on the
		' dto; when neither applies, both keep the dto's defaults.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Tax_ID = Me.Tax_ID
		m_Dto.Tax_CD = Me.Tax_CD
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Tax_Rate_NR = Me.Tax_Rate_NR
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Accounting_Item_ID = Me.Accounting_Item_ID
		m_Dto.Min_Taxable_NR = Me.Min_Taxable_NR
		' Runs against the new m_Dto after all fields are filled.
		GetChildDtos()
		Return m_Dto

	End Function

	Public Function GetClone() As HQTax
		' Make sure to update this function as fields are added.
		Dim clone As New HQTax
		' A new GUID gives the clone its own dto identity while Tax_ID is still copied, so the
		' clone and its source share the same PkId.
		clone.DtoGUID = Guid.NewGuid
		' Values go through the clone's setters, so each non-empty value raises a notification on
		' the clone. IsDeleted, ParentList and the Original baseline are not copied.
		clone.Tax_ID = Me.Tax_ID
		clone.Tax_CD = Me.Tax_CD
		clone.Name_TX = Me.Name_TX
		clone.Tax_Rate_NR = Me.Tax_Rate_NR
		clone.Creat_DT = Me.Creat_DT
		clone.Creat_BY = Me.Creat_BY
		clone.Mod_DT = Me.Mod_DT
		clone.Mod_BY = Me.Mod_BY
		clone.Activ_YN = Me.Activ_YN
		clone.Accounting_Item_ID = Me.Accounting_Item_ID
		clone.Min_Taxable_NR = Me.Min_Taxable_NR
		Return clone

	End Function

End Class
