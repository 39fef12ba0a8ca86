' Holds one department record as a data object that tracks its edits. Each field exists in three
' copies: the current value, an "Old" snapshot taken by BeginEdit and restored by CancelEdit, and
' an "Org" baseline set by AcceptChanges and exposed through the Original* properties. Values
' arrive from a dtoHQDept through LoadDataFromDto and leave through GetDto, which builds a fresh
' dto carrying the inserted or changed flag. Every public setter stores a value and raises
' NotifyPropertyChanged only when the value really changes, and treats a null string the same as
' an empty one.
Imports PosCommon
Imports GalriVik

Partial Public Class HQDept
	Inherits BaseBizDataObject

#Region "Standard Propeties"
	''' <summary>
	''' Carries the dto's identifier both ways: LoadDataFromDto copies it in, GetDto copies it out,
	''' and GetClone gives the copy a new one.
	''' </summary>
	Private m_DtoGUID As Guid

#End Region

#Region "Parent and Child List Properties"
	''' <summary>
	''' Holds the last dto passed to LoadDataFromDto, or the one most recently built by GetDto,
	''' which replaces it on every call.
	''' </summary>
	Private m_Dto As dtoHQDept

#End Region

#Region "Properties"

	''' <summary>
	''' Current values, read and written through the public properties below.
	''' </summary>
	Private m_Dept_ID As Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Creat_DT As Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Sq_Ft_NR As Nullable(Of Decimal)
	Private m_Account_Set_ID As Nullable(Of Decimal)
	Private m_StoreLiveCloud_Dept_ID As Nullable(Of Decimal)
	Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)

#End Region

#Region "Original Properties"


	''' <summary>
	''' Snapshot taken on the first BeginEdit, used only by CancelEdit to roll back.
	''' </summary>
	Private m_OldDept_ID As Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldCreat_DT As Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldSq_Ft_NR As Nullable(Of Decimal)
	Private m_OldAccount_Set_ID As Nullable(Of Decimal)
	Private m_OldStoreLiveCloud_Dept_ID As Nullable(Of Decimal)
	Private m_OldStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)

	''' <summary>
	''' Baseline written by AcceptChanges; it stays Nothing until AcceptChanges first runs.
	''' </summary>
	Private m_OrgDept_ID As Nullable(Of Decimal)
	Private m_OrgName_TX As String
	Private m_OrgCreat_DT As Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgSq_Ft_NR As Nullable(Of Decimal)
	Private m_OrgAccount_Set_ID As Nullable(Of Decimal)
	Private m_OrgStoreLiveCloud_Dept_ID As Nullable(Of Decimal)
	Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)

#End Region

#Region "Constructors"

	''' <summary>
	''' Only this constructor calls LoadNew; GetClone creates its copies through it.
	''' </summary>
	Public Sub New()
		' This is the New constructor
		LoadNew()
	End Sub

	' Constructor that requires at minumum what is necessary to make a valid new item
	Public Sub New(ByVal nDept_ID As Nullable(Of Decimal), _
								ByVal nName_TX As String, _
								ByVal nCreat_DT As Nullable(Of DateTime), _
								ByVal nCreat_BY As String, _
								ByVal nMod_DT As Nullable(Of DateTime), _
								ByVal nMod_BY As String, _
								ByVal nActiv_YN As String, _
								ByVal nSq_Ft_NR As Nullable(Of Decimal), _
								ByVal nAccount_Set_ID As Nullable(Of Decimal), _
								ByVal nStoreLiveCloud_Dept_ID As Nullable(Of Decimal), _
								ByVal nStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime))

		' Fields are written directly, not through the setters, so no change notification fires
		' and LoadNew is not called. An empty string is kept as given here, whereas the setters
		' would not store "" over Nothing. The Org baseline stays unset until AcceptChanges.
		m_Dept_ID = nDept_ID
		m_Name_TX = nName_TX
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Sq_Ft_NR = nSq_Ft_NR
		m_Account_Set_ID = nAccount_Set_ID
		m_StoreLiveCloud_Dept_ID = nStoreLiveCloud_Dept_ID
		m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
	End Sub

#End Region

#Region "ParentListProperty"

	''' <summary>
	''' Friend so that HQDeptCollection code in the same assembly can set it directly; CancelEdit
	''' uses it to drop a new item.
	''' </summary>
	Friend m_ParentList As HQDeptCollection

	Public Property ParentList() As HQDeptCollection
		Get
			Return m_ParentList
		End Get
		Set(value As HQDeptCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Overrides"

	Public Overrides Sub AcceptChanges()
		' Makes the current values the new baseline. After this, Original* equals the live
		' properties until the next edit.
		m_OrgDept_ID = m_Dept_ID
		m_OrgName_TX = m_Name_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgSq_Ft_NR = m_Sq_Ft_NR
		m_OrgAccount_Set_ID = m_Account_Set_ID
		m_OrgStoreLiveCloud_Dept_ID = m_StoreLiveCloud_Dept_ID
		m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT

		MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()
		' The snapshot is taken only when not already editing, so a second BeginEdit before
		' CancelEdit keeps the first snapshot rather than overwriting it with edited values.
		If Not m_Editing Then
			m_OldDept_ID = m_Dept_ID
			m_OldName_TX = m_Name_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldSq_Ft_NR = m_Sq_Ft_NR
			m_OldAccount_Set_ID = m_Account_Set_ID
			m_OldStoreLiveCloud_Dept_ID = m_StoreLiveCloud_Dept_ID
			m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT

		End If
		m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		' Restores the snapshot by writing fields directly, so no property change notifications
		' fire for the rolled-back values.
		If m_Editing Then
			m_Dept_ID = m_OldDept_ID
			m_Name_TX = m_OldName_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Sq_Ft_NR = m_OldSq_Ft_NR
			m_Account_Set_ID = m_OldAccount_Set_ID
			m_StoreLiveCloud_Dept_ID = m_OldStoreLiveCloud_Dept_ID
			m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT

		End If
		' A new item is removed from its parent list whether or not an edit was in progress, which
		' lets a grid discard an added row it cancels.
		If m_NewObject Then
			If m_ParentList IsNot Nothing Then
				m_ParentList.Remove(CType(Me, HQDept))
			End If
		End If
		m_Editing = False
	End Sub

#End Region

#Region "Public Properties"

	Public Property DtoGUID() As Guid
		Get
			Return Me.m_DtoGUID
		End Get
		Set(value As Guid)
			Me.m_DtoGUID = value
		End Set
	End Property

	Public Property Dept_ID() As Nullable(Of Decimal)
		Get
			Dim ReadOnly_res As Nullable(Of Decimal)
			' Nothing is returned when no value is held; otherwise the value is unwrapped and
			' rewrapped unchanged.
			If Not m_Dept_ID.HasValue Then
				ReadOnly_res = Nothing
			Else
				ReadOnly_res = CDec(m_Dept_ID)
			End If
			Return (ReadOnly_res)
		End Get
		Set(value As Nullable(Of Decimal))
			' The three branches cover null to value, value to null, and value to a different
			' value, so assigning the same value or Nothing over Nothing stores nothing and raises
			' no notification. Nullable Equals compares the decimals by value, so 5 and 5.00 count
			' as equal and the stored 5 keeps its scale.
			If value.HasValue And Not m_Dept_ID.HasValue Then
				m_Dept_ID = value
				Me.NotifyPropertyChanged("Dept_ID")
			ElseIf Not value.HasValue And m_Dept_ID.HasValue Then
				m_Dept_ID = value
				Me.NotifyPropertyChanged("Dept_ID")
			ElseIf value.HasValue And m_Dept_ID.HasValue AndAlso (Not value.Equals(m_Dept_ID)) Then
				m_Dept_ID = value
				Me.NotifyPropertyChanged("Dept_ID")
			End If
		End Set
	End Property

	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(value As String)
			' Null and "" are treated alike. Assigning "" over Nothing matches no branch, so the
			' field stays Nothing, and assigning Nothing over "" also leaves "". The comparison is
			' ordinal and case-sensitive, so "Meat" replacing "MEAT" stores the new text and
			' notifies.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = value
				Me.NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Name_TX = value
				Me.NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso (Not value.Equals(m_Name_TX)) Then
				m_Name_TX = value
				Me.NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property

	Public Property Creat_DT() As Nullable(Of DateTime)
		Get
			Dim ReadOnly_res As Nullable(Of DateTime)
			If Not m_Creat_DT.HasValue Then
				ReadOnly_res = Nothing
			Else
				ReadOnly_res = CDate(m_Creat_DT)
			End If
			Return (ReadOnly_res)
		End Get
		Set(value As Nullable(Of DateTime))
			' DateTime equality compares ticks only, so two values differing by one millisecond
			' notify, while the same instant with a different Kind does not.
			If value.HasValue And Not m_Creat_DT.HasValue Then
				m_Creat_DT = value
				Me.NotifyPropertyChanged("Creat_DT")
			ElseIf Not value.HasValue And m_Creat_DT.HasValue Then
				m_Creat_DT = value
				Me.NotifyPropertyChanged("Creat_DT")
			ElseIf value.HasValue And m_Creat_DT.HasValue AndAlso (Not value.Equals(m_Creat_DT)) Then
				m_Creat_DT = value
				Me.NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(value As String)
			' Same null-equals-empty rule as Name_TX.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = value
				Me.NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
				m_Creat_BY = value
				Me.NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso (Not value.Equals(m_Creat_BY)) Then
				m_Creat_BY = value
				Me.NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	Public Property Mod_DT() As Nullable(Of DateTime)
		Get
			Dim ReadOnly_res As Nullable(Of DateTime)
			If Not m_Mod_DT.HasValue Then
				ReadOnly_res = Nothing
			Else
				ReadOnly_res = CDate(m_Mod_DT)
			End If
			Return (ReadOnly_res)
		End Get
		Set(value As Nullable(Of DateTime))
			' Same three-branch rule as Creat_DT.
			If value.HasValue And Not m_Mod_DT.HasValue Then
				m_Mod_DT = value
				Me.NotifyPropertyChanged("Mod_DT")
			ElseIf Not value.HasValue And m_Mod_DT.HasValue Then
				m_Mod_DT = value
				Me.NotifyPropertyChanged("Mod_DT")
			ElseIf value.HasValue And m_Mod_DT.HasValue AndAlso (Not value.Equals(m_Mod_DT)) Then
				m_Mod_DT = value
				Me.NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(value As String)
			' Same null-equals-empty rule as Name_TX.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
				m_Mod_BY = value
				Me.NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
				m_Mod_BY = value
				Me.NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso (Not value.Equals(m_Mod_BY)) Then
				m_Mod_BY = value
				Me.NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(value As String)
			' Same rule as Name_TX; the setter does not check which text is stored, so any
			' non-empty string is accepted.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
				m_Activ_YN = value
				Me.NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
				m_Activ_YN = value
				Me.NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso (Not value.Equals(m_Activ_YN)) Then
				m_Activ_YN = value
				Me.NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

	Public Property Sq_Ft_NR() As Nullable(Of Decimal)
		Get
			Dim ReadOnly_res As Nullable(Of Decimal)
			If Not m_Sq_Ft_NR.HasValue Then
				ReadOnly_res = Nothing
			Else
				ReadOnly_res = CDec(m_Sq_Ft_NR)
			End If
			Return (ReadOnly_res)
		End Get
		Set(value As Nullable(Of Decimal))
			' Decimal comparison is by value: assigning 1500.00 over a stored 1500 matches no
			' branch, raises no notification and keeps 1500.
			If value.HasValue And Not m_Sq_Ft_NR.HasValue Then
				m_Sq_Ft_NR = value
				Me.NotifyPropertyChanged("Sq_Ft_NR")
			ElseIf Not value.HasValue And m_Sq_Ft_NR.HasValue Then
				m_Sq_Ft_NR = value
				Me.NotifyPropertyChanged("Sq_Ft_NR")
			ElseIf value.HasValue And m_Sq_Ft_NR.HasValue AndAlso (Not value.Equals(m_Sq_Ft_NR)) Then
				m_Sq_Ft_NR = value
				Me.NotifyPropertyChanged("Sq_Ft_NR")
			End If
		End Set
	End Property

	Public Property Account_Set_ID() As Nullable(Of Decimal)
		Get
			Dim ReadOnly_res As Nullable(Of Decimal)
			If Not m_Account_Set_ID.HasValue Then
				ReadOnly_res = Nothing
			Else
				ReadOnly_res = CDec(m_Account_Set_ID)
			End If
			Return (ReadOnly_res)
		End Get
		Set(value As Nullable(Of Decimal))
			' Same three-branch nullable rule as Dept_ID.
			If value.HasValue And Not m_Account_Set_ID.HasValue Then
				m_Account_Set_ID = value
				Me.NotifyPropertyChanged("Account_Set_ID")
			ElseIf Not value.HasValue And m_Account_Set_ID.HasValue Then
				m_Account_Set_ID = value
				Me.NotifyPropertyChanged("Account_Set_ID")
			ElseIf value.HasValue And m_Account_Set_ID.HasValue AndAlso (Not value.Equals(m_Account_Set_ID)) Then
				m_Account_Set_ID = value
				Me.NotifyPropertyChanged("Account_Set_ID")
			End If
		End Set
	End Property

	Public Property StoreLiveCloud_Dept_ID() As Nullable(Of Decimal)
		Get
			Dim ReadOnly_res As Nullable(Of Decimal)
			If Not m_StoreLiveCloud_Dept_ID.HasValue Then
				ReadOnly_res = Nothing
			Else
				ReadOnly_res = CDec(m_StoreLiveCloud_Dept_ID)
			End If
			Return (ReadOnly_res)
		End Get
		Set(value As Nullable(Of Decimal))
			' Same three-branch nullable rule as Dept_ID.
			If value.HasValue And Not m_StoreLiveCloud_Dept_ID.HasValue Then
				m_StoreLiveCloud_Dept_ID = value
				Me.NotifyPropertyChanged("StoreLiveCloud_Dept_ID")
			ElseIf Not value.HasValue And m_StoreLiveCloud_Dept_ID.HasValue Then
				m_StoreLiveCloud_Dept_ID = value
				Me.NotifyPropertyChanged("StoreLiveCloud_Dept_ID")
			ElseIf value.HasValue And m_StoreLiveCloud_Dept_ID.HasValue AndAlso (Not value.Equals(m_StoreLiveCloud_Dept_ID)) Then
				m_StoreLiveCloud_Dept_ID = value
				Me.NotifyPropertyChanged("StoreLiveCloud_Dept_ID")
			End If
		End Set
	End Property

	Public Property StoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of DateTime)
		Get
			Dim ReadOnly_res As Nullable(Of DateTime)
			If Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
				ReadOnly_res = Nothing
			Else
				ReadOnly_res = CDate(m_StoreLiveCloud_LastLocalUpdate_DT)
			End If
			Return (ReadOnly_res)
		End Get
		Set(value As Nullable(Of DateTime))
			' Same tick-based comparison as Creat_DT.
			If value.HasValue And Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
				m_StoreLiveCloud_LastLocalUpdate_DT = value
				Me.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
			ElseIf Not value.HasValue And m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
				m_StoreLiveCloud_LastLocalUpdate_DT = value
				Me.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
			ElseIf value.HasValue And m_StoreLiveCloud_LastLocalUpdate_DT.HasValue AndAlso (Not value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT)) Then
				m_StoreLiveCloud_LastLocalUpdate_DT = value
				Me.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
			End If
		End Set
	End Property

#End Region

#Region "Public Original Properties"

	Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
		Get
			' Returns Nothing until AcceptChanges has run, even when the live Dept_ID has a value.
			Return (m_OrgDept_ID)
		End Get
	End Property

	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return (m_OrgName_TX)
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
		Get
			Return (m_OrgCreat_DT)
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return (m_OrgCreat_BY)
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
		Get
			Return (m_OrgMod_DT)
		End Get
	End Property

	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return (m_OrgMod_BY)
		End Get
	End Property

	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return (m_OrgActiv_YN)
		End Get
	End Property

	Public ReadOnly Property OriginalSq_Ft_NR() As Nullable(Of Decimal)
		Get
			Return (m_OrgSq_Ft_NR)
		End Get
	End Property

	Public ReadOnly Property OriginalAccount_Set_ID() As Nullable(Of Decimal)
		Get
			Return (m_OrgAccount_Set_ID)
		End Get
	End Property

	Public ReadOnly Property OriginalStoreLiveCloud_Dept_ID() As Nullable(Of Decimal)
		Get
			Return (m_OrgStoreLiveCloud_Dept_ID)
		End Get
	End Property

	Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of DateTime)
		Get
			Return (m_OrgStoreLiveCloud_LastLocalUpdate_DT)
		End Get
	End Property

#End Region

#Region "Public Read Only Properties"

	Public Overrides ReadOnly Property PkId() As Object
		Get
			' The key is the boxed Dept_ID, so it is Nothing for an item whose Dept_ID has not
			' been assigned yet.
			Return Me.Dept_ID
		End Get
	End Property

#End Region

#Region "Shared Collection Load Functions"

	Public Sub LoadDataFromDto(ByVal dto As dtoHQDept)
		' Loading by default also accepts the changes, so freshly loaded values become the
		' Original* baseline.
		LoadDataFromDto(dto, True)
	End Sub

	Public Sub LoadDataFromDto(ByVal dto As dtoHQDept, Accept As Boolean)
		' Values go through the public setters between StartDataLoad and EndDataLoad, so the same
		' skip-if-unchanged and null-equals-empty rules apply. A dto holding "" over a current
		' Nothing leaves the field Nothing.
		StartDataLoad()
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		' IsDeleted is set before the field values, taking the dto's flag as given.
		Me.IsDeleted = dto.IsDeleted
		Me.Dept_ID = dto.Dept_ID
		Me.Name_TX = dto.Name_TX
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Sq_Ft_NR = dto.Sq_Ft_NR
		Me.Account_Set_ID = dto.Account_Set_ID
		Me.StoreLiveCloud_Dept_ID = dto.StoreLiveCloud_Dept_ID
		Me.StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT

		EndDataLoad()
		' Passing False keeps the earlier baseline, so the Original* values still show what the
		' loaded dto changed.
		If Accept Then
			AcceptChanges()
		End If
		' Child dtos are loaded last, after the accept step, and are not part of the accept step.
		LoadDataInChildDtos()
	End Sub

#End Region

#Region "Shared functions to return DTO"

	Public Function GetDto() As dtoHQDept
		' A new dto is built on every call and replaces m_Dto, so a dto returned earlier is not
		' updated by later edits.
		m_Dto = New dtoHQDept
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' The flags exclude each other: an inserted item reports only IsInserted, and HasChanges
		' is set only for an existing item that changed; an unchanged item sets neither.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Dept_ID = Me.Dept_ID
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Sq_Ft_NR = Me.Sq_Ft_NR
		m_Dto.Account_Set_ID = Me.Account_Set_ID
		m_Dto.StoreLiveCloud_Dept_ID = Me.StoreLiveCloud_Dept_ID
		m_Dto.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT
		' Runs after m_Dto holds the new dto and all of its field values.
		GetChildDtos()
		Return (m_Dto)
	End Function

#End Region

#Region "Clone function "

	Public Function GetClone() As HQDept
		' The copy is built through the parameterless constructor and its setters; IsDeleted, the
		' parent list and the Old and Org values are not copied, and AcceptChanges is not called
		' on it.
		Dim aClone As New HQDept
		' A fresh GUID keeps the copy's dto identity apart from the source; Dept_ID, however, is
		' copied as is.
		aClone.DtoGUID = System.Guid.NewGuid
		aClone.Dept_ID = Me.Dept_ID
		aClone.Name_TX = Me.Name_TX
		aClone.Creat_DT = Me.Creat_DT
		aClone.Creat_BY = Me.Creat_BY
		aClone.Mod_DT = Me.Mod_DT
		aClone.Mod_BY = Me.Mod_BY
		aClone.Activ_YN = Me.Activ_YN
		aClone.Sq_Ft_NR = Me.Sq_Ft_NR
		aClone.Account_Set_ID = Me.Account_Set_ID
		aClone.StoreLiveCloud_Dept_ID = Me.StoreLiveCloud_Dept_ID
		aClone.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT

		Return (aClone)
	End Function

#End Region

End Class
