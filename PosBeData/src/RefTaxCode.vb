' Holds one tax code record as an editable business object that keeps three copies of its values.
' The m_ fields hold the current values. BeginEdit copies them into the m_Old set so CancelEdit
' can roll back. AcceptChanges copies them into the m_Org set, which the Original properties
' expose. Data comes in through the constructors or LoadDataFromDto, which sends every value
' through the property setters, and goes out through GetDto, which builds a fresh dtoRefTaxCode
' carrying an insert or change flag. When ParentList is set, CancelEdit can remove an object
' flagged as new from that RefTaxCodeCollection.
Option Strict Off

Imports System
Imports GalriVik
Imports PosCommon

Public Class RefTaxCode
	Inherits BaseBizDataObject 

#Region "Private Variables"

	''' <summary>
	''' Identity carried to and from the dto in both directions; GetClone gives the copy a fresh
	''' value instead of this one.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Holds the dto most recently loaded or built; each GetDto call replaces it with a new
	''' instance.
	''' </summary>
	Private m_Dto As dtoRefTaxCode

	Private m_Tax_Code_ID As System.Nullable(Of decimal)
	Private m_Ref_Tax_CD As String
	Private m_Code_Name_TX As String
	Private m_Code_Description_TX As String
	Private m_Creat_DT As System.Nullable(Of Date)
	Private m_Creat_BY As String
	Private m_Mod_DT As System.Nullable(Of Date)
	Private m_Mod_BY As String
	Private m_Activ_YN As String

	''' <summary>
	''' Snapshot taken by the first BeginEdit of an edit and written back by CancelEdit; nothing
	''' else reads it.
	''' </summary>
	Private m_OldTax_Code_ID As System.Nullable(Of decimal)
	Private m_OldRef_Tax_CD As String
	Private m_OldCode_Name_TX As String
	Private m_OldCode_Description_TX As String
	Private m_OldCreat_DT As System.Nullable(Of Date)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of Date)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String

	''' <summary>
	''' Written only by AcceptChanges. The parameterized constructor does not call it, so the
	''' Original properties return Nothing until AcceptChanges runs.
	''' </summary>
	Private m_OrgTax_Code_ID As System.Nullable(Of decimal)
	Private m_OrgRef_Tax_CD As String
	Private m_OrgCode_Name_TX As String
	Private m_OrgCode_Description_TX As String
	Private m_OrgCreat_DT As System.Nullable(Of Date)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As System.Nullable(Of Date)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
#End Region

#Region "Constructor(s)"

	Public Sub New()
		MyBase.New()
		LoadNew()
	End Sub

	''' <summary>
	''' Assigns the fields directly instead of going through the setters. No change notifications
	''' are raised, and an empty string is stored as given rather than being treated like Nothing.
	''' Unlike the parameterless constructor, it does not call LoadNew.
	''' </summary>
	Public Sub New( _
			 ByVal nTax_Code_ID As System.Nullable(Of decimal), _
			 ByVal nRef_Tax_CD As String, _
			 ByVal nCode_Name_TX As String, _
			 ByVal nCode_Description_TX As String, _
			 ByVal nCreat_DT As System.Nullable(Of Date), _
			 ByVal nCreat_BY As String, _
			 ByVal nMod_DT As System.Nullable(Of Date), _
			 ByVal nMod_BY As String, _
			 ByVal nActiv_YN As String _
			 )
		MyBase.New()
		m_Tax_Code_ID = nTax_Code_ID
		m_Ref_Tax_CD = nRef_Tax_CD
		m_Code_Name_TX = nCode_Name_TX
		m_Code_Description_TX = nCode_Description_TX
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
	End Sub

#End Region

#Region "Parent List"
	''' <summary>
	''' Declared Friend so collection code in the same assembly can set the back-reference without
	''' the public property; CancelEdit uses it to remove a new object.
	''' </summary>
	Friend m_ParentList As RefTaxCodeCollection
	Public Property ParentList() As RefTaxCodeCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As RefTaxCodeCollection)
			m_ParentList = value
		End Set
	End Property
#End Region


#Region "State Management (Begin, Cancel, Accept, TrackChanges)"

	''' <summary>
	''' Copies the current values into the Org set before the base class runs its own accept step,
	''' so Original properties match the state at the moment of acceptance.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		'Record Original Value 
		m_OrgTax_Code_ID = m_Tax_Code_ID
		m_OrgRef_Tax_CD = m_Ref_Tax_CD
		m_OrgCode_Name_TX = m_Code_Name_TX
		m_OrgCode_Description_TX = m_Code_Description_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN

		MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()

		' Only the first BeginEdit takes a snapshot. Repeated calls keep the earlier copy, so
		' CancelEdit returns to the state before the first BeginEdit, not the latest one.
		If m_Editing = False Then
			'Record Current Values
			m_OldTax_Code_ID = m_Tax_Code_ID
			m_OldRef_Tax_CD = m_Ref_Tax_CD
			m_OldCode_Name_TX = m_Code_Name_TX
			m_OldCode_Description_TX = m_Code_Description_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
		End If
		m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()

		If m_Editing = True Then
			'Restore Original Values
			m_Tax_Code_ID = m_OldTax_Code_ID
			m_Ref_Tax_CD = m_OldRef_Tax_CD
			m_Code_Name_TX = m_OldCode_Name_TX
			m_Code_Description_TX = m_OldCode_Description_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
		End If

		' Runs whether or not an edit was in progress, so cancelling an object flagged as new
		' always detaches it from a parent list if one is set.
		If m_NewObject = True Then
			If m_ParentList IsNot Nothing Then
				'We have a parent list. Call its remove method passing ourself
				'so that we get removed from the list.
				m_ParentList.Remove(Me)
			End If
		End If

		m_Editing = False
	End Sub

#End Region

#Region "Public Propertes"

	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As System.Guid)
			m_DtoGUID = value
		End Set
	End Property

	Public Property Tax_Code_ID() As System.Nullable(Of decimal)
		Get
			If m_Tax_Code_ID Is Nothing Then
				Return Nothing
			Else
				Return New Nullable(Of decimal)(m_Tax_Code_ID.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of decimal))
			' Three cases store the value and notify: setting a value over Nothing, clearing a
			' value to Nothing, or replacing one value with a different one. Equal values fall
			' through silently. For example, with 1.0 stored, setting 1.00 counts as equal under
			' decimal equality, so 1.0 is kept and no event is raised.
			If Value.HasValue = True And m_Tax_Code_ID Is Nothing Then
				m_Tax_Code_ID = Value
				NotifyPropertyChanged("Tax_Code_ID")
			ElseIf m_Tax_Code_ID IsNot Nothing And Value.HasValue = False Then
				m_Tax_Code_ID = Value
				NotifyPropertyChanged("Tax_Code_ID")
			ElseIf Value.HasValue = True _
				AndAlso m_Tax_Code_ID IsNot Nothing _
			   AndAlso Not Value.Equals(m_Tax_Code_ID) Then
				m_Tax_Code_ID = Value
				NotifyPropertyChanged("Tax_Code_ID")
			End If
		End Set
	End Property

	Public Property Ref_Tax_CD() As String
		Get
			Return m_Ref_Tax_CD
		End Get
		Set(ByVal Value As String)
			' Null and empty strings count as the same. With Nothing stored, setting "" matches no
			' branch and the field stays Nothing. With "A" stored, setting "" clears it and
			' notifies. Setting "a" over "A" notifies, because Equals is case-sensitive. Every
			' string setter below follows this rule.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Tax_CD) Then
				m_Ref_Tax_CD = Value
				NotifyPropertyChanged("Ref_Tax_CD")
			ElseIf Not String.IsNullOrEmpty(m_Ref_Tax_CD) And String.IsNullOrEmpty(Value) Then
				m_Ref_Tax_CD = Value
				NotifyPropertyChanged("Ref_Tax_CD")
			ElseIf Not String.IsNullOrEmpty(Value) _
				AndAlso Not String.IsNullOrEmpty(m_Ref_Tax_CD) _
				AndAlso Not Value.Equals(m_Ref_Tax_CD) Then
				m_Ref_Tax_CD = Value
				NotifyPropertyChanged("Ref_Tax_CD")
			End If
		End Set
	End Property

	Public Property Code_Name_TX() As String
		Get
			Return m_Code_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Code_Name_TX) Then
				m_Code_Name_TX = Value
				NotifyPropertyChanged("Code_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Code_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Code_Name_TX = Value
				NotifyPropertyChanged("Code_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) _
				AndAlso Not String.IsNullOrEmpty(m_Code_Name_TX) _
				AndAlso Not Value.Equals(m_Code_Name_TX) Then
				m_Code_Name_TX = Value
				NotifyPropertyChanged("Code_Name_TX")
			End If
		End Set
	End Property

	Public Property Code_Description_TX() As String
		Get
			Return m_Code_Description_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Code_Description_TX) Then
				m_Code_Description_TX = Value
				NotifyPropertyChanged("Code_Description_TX")
			ElseIf Not String.IsNullOrEmpty(m_Code_Description_TX) And String.IsNullOrEmpty(Value) Then
				m_Code_Description_TX = Value
				NotifyPropertyChanged("Code_Description_TX")
			ElseIf Not String.IsNullOrEmpty(Value) _
				AndAlso Not String.IsNullOrEmpty(m_Code_Description_TX) _
				AndAlso Not Value.Equals(m_Code_Description_TX) Then
				m_Code_Description_TX = Value
				NotifyPropertyChanged("Code_Description_TX")
			End If
		End Set
	End Property

	Public Property Creat_DT() As System.Nullable(Of Date)
		Get
			If m_Creat_DT Is Nothing Then
				Return Nothing
			Else
				Return New Nullable(Of Date)(m_Creat_DT.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Date))
			' DateTime equality compares ticks only. Two values for the same instant that differ
			' only in Kind count as unchanged, and the stored Kind is kept.
			If Value.HasValue = True And m_Creat_DT Is Nothing Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT IsNot Nothing And Value.HasValue = False Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf Value.HasValue = True _
				AndAlso m_Creat_DT IsNot Nothing _
			   AndAlso Not Value.Equals(m_Creat_DT) Then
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
			ElseIf Not String.IsNullOrEmpty(Value) _
				AndAlso Not String.IsNullOrEmpty(m_Creat_BY) _
				AndAlso Not Value.Equals(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	Public Property Mod_DT() As System.Nullable(Of Date)
		Get
			If m_Mod_DT Is Nothing Then
				Return Nothing
			Else
				Return New Nullable(Of Date)(m_Mod_DT.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Date))
			If Value.HasValue = True And m_Mod_DT Is Nothing Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT IsNot Nothing And Value.HasValue = False Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf Value.HasValue = True _
				AndAlso m_Mod_DT IsNot Nothing _
			   AndAlso Not Value.Equals(m_Mod_DT) Then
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
			ElseIf Not String.IsNullOrEmpty(Value) _
				AndAlso Not String.IsNullOrEmpty(m_Mod_BY) _
				AndAlso Not Value.Equals(m_Mod_BY) Then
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
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(Value) _
				AndAlso Not String.IsNullOrEmpty(m_Activ_YN) _
				AndAlso Not Value.Equals(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

#End Region

#Region "Public Original Property (Read Only)"

	Public ReadOnly Property OriginalTax_Code_ID() As System.Nullable(Of decimal)
		Get
			Return m_OrgTax_Code_ID
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Tax_CD() As String
		Get
			Return m_OrgRef_Tax_CD
		End Get
	End Property

	Public ReadOnly Property OriginalCode_Name_TX() As String
		Get
			Return m_OrgCode_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalCode_Description_TX() As String
		Get
			Return m_OrgCode_Description_TX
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

	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

#End Region

#Region "Public PK Value (Read Only)"

	''' <summary>
	''' Returns the id boxed as Object, or Nothing when no id is set; a clone reports the same key
	''' as its source.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Tax_Code_ID
		End Get
	End Property

#End Region

#Region "Load Data From Dto"

	Public Sub LoadDataFromDto(ByVal dto As dtoRefTaxCode)
		LoadDataFromDto(dto, True)
	End Sub

	Public Sub LoadDataFromDto(ByVal dto As dtoRefTaxCode, ByVal Accept As Boolean)
		' Every value below passes through the property setters between StartDataLoad and
		' EndDataLoad. Values equal to the current ones raise no notification, and an empty dto
		' string does not replace a stored Nothing.
		StartDataLoad()
		m_Dto = dto

		Me.DtoGUID = dto.DtoGUID
		' The deleted flag is taken from the dto as it is, so loading a dto that is marked deleted
		' marks this object deleted too.
		Me.IsDeleted = dto.IsDeleted
		Me.Tax_Code_ID = dto.Tax_Code_ID
		Me.Ref_Tax_CD = dto.Ref_Tax_CD
		Me.Code_Name_TX = dto.Code_Name_TX
		Me.Code_Description_TX = dto.Code_Description_TX
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN

		EndDataLoad()

		' Accepting after EndDataLoad makes the loaded values the Original values. With Accept
		' False, the Original properties keep their earlier values, so the loaded data can be
		' compared against them.
		If Accept = True Then AcceptChanges()

		' Child dtos load only after this object's own values, and its acceptance when Accept is
		' True, are complete.
		LoadDataInChildDtos()

	End Sub

#End Region

#Region "Get Dto From Data"

	Public Function GetDto() As dtoRefTaxCode
		m_Dto = New dtoRefTaxCode

		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' Inserted takes precedence over changed. An inserted object's dto carries only
		' IsInserted, and HasChanges is left at its default.
		If Me.IsInserted = True Then
			m_Dto.IsInserted = True
		ElseIf Me.HasChanges = True Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Tax_Code_ID = Me.Tax_Code_ID
		m_Dto.Ref_Tax_CD = Me.Ref_Tax_CD
		m_Dto.Code_Name_TX = Me.Code_Name_TX
		m_Dto.Code_Description_TX = Me.Code_Description_TX
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		' Called only after m_Dto holds the fully filled dto that this function returns.
		GetChildDtos()
		Return m_Dto
	End Function

	Public Function GetClone() As RefTaxCode
		Dim n As New RefTaxCode()

		' A new GUID keeps the copy's dto identity separate from its source.
		n.DtoGUID = System.Guid.NewGuid
		' Values are copied through the setters. IsDeleted, the parent list, the Original and Old
		' snapshots and the dto reference are not copied, and Tax_Code_ID is kept, so the clone
		' has the same PkId as its source.
		n.Tax_Code_ID = Me.Tax_Code_ID
		n.Ref_Tax_CD = Me.Ref_Tax_CD
		n.Code_Name_TX = Me.Code_Name_TX
		n.Code_Description_TX = Me.Code_Description_TX
		n.Creat_DT = Me.Creat_DT
		n.Creat_BY = Me.Creat_BY
		n.Mod_DT = Me.Mod_DT
		n.Mod_BY = Me.Mod_BY
		n.Activ_YN = Me.Activ_YN
		Return n
	End Function

#End Region

End Class
