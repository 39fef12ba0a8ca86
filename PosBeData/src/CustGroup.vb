' Represents one customer group record as ten column values kept in three parallel sets: the
' current values behind the public properties, a snapshot taken by BeginEdit for CancelEdit to
' restore, and the originals fixed by AcceptChanges and exposed through the Original properties.
' Data comes in through LoadDataFromDto, which assigns through the property setters and can then
' accept the result as original. Data goes out through GetDto, which also flags the object as
' inserted or changed. The setters store a value and raise NotifyPropertyChanged only when it
' really differs from the stored one.
Imports GalriVik

Partial Public Class CustGroup
    Inherits BaseBizDataObject

	''' <summary>
	''' Carried to and from the DTO; GetClone assigns a fresh Guid so a clone does not share this
	''' identifier.
	''' </summary>
	Private m_DtoGUID As Guid

	''' <summary>
	''' Holds the DTO last passed to LoadDataFromDto or last built by GetDto; each GetDto call
	''' replaces it.
	''' </summary>
	Private m_Dto As PosCommon.dtoCustGroup

	''' <summary>
	''' Current values, read and written by the public properties.
	''' </summary>
	Private m_Cust_Group_ID As System.Nullable(Of Decimal)
	Private m_Activ_YN As String
	Private m_Creat_BY As String
	Private m_Creat_DT As System.Nullable(Of Date)
	Private m_Mod_BY As String
	Private m_Mod_DT As System.Nullable(Of Date)
	Private m_Cust_ID As System.Nullable(Of Decimal)
	Private m_Ref_Cust_Group_ID As System.Nullable(Of Decimal)
	Private m_Formula_TX As String
	Private m_Name_TX As String

	''' <summary>
	''' Snapshot taken on the first BeginEdit of an edit and copied back by CancelEdit.
	''' </summary>
	Private m_OldCust_Group_ID As System.Nullable(Of Decimal)
	Private m_OldActiv_YN As String
	Private m_OldCreat_BY As String
	Private m_OldCreat_DT As System.Nullable(Of Date)
	Private m_OldMod_BY As String
	Private m_OldMod_DT As System.Nullable(Of Date)
	Private m_OldCust_ID As System.Nullable(Of Decimal)
	Private m_OldRef_Cust_Group_ID As System.Nullable(Of Decimal)
	Private m_OldFormula_TX As String
	Private m_OldName_TX As String

	''' <summary>
	''' Values as of the last AcceptChanges, which the Original properties return; they stay Nothing
	''' until AcceptChanges first runs.
	''' </summary>
	Private m_OrgCust_Group_ID As System.Nullable(Of Decimal)
	Private m_OrgActiv_YN As String
	Private m_OrgCreat_BY As String
	Private m_OrgCreat_DT As System.Nullable(Of Date)
	Private m_OrgMod_BY As String
	Private m_OrgMod_DT As System.Nullable(Of Date)
	Private m_OrgCust_ID As System.Nullable(Of Decimal)
	Private m_OrgRef_Cust_Group_ID As System.Nullable(Of Decimal)
	Private m_OrgFormula_TX As String
	Private m_OrgName_TX As String


	''' <summary>
	''' CancelEdit uses this to drop an unsaved new object from its collection.
	''' </summary>
	Friend m_ParentList As CustGroupCollection

	Public Overrides Sub LoadDefaults()
		' Assigned through the property rather than the field, so the usual change check and
		' notification apply.
		Me.Activ_YN = "Y"
	End Sub

	''' <summary>
	''' The default constructor, automatically calls the new object
	''' defaults function if it exists.
	''' </summary>
	Public Sub New()
		LoadNew()
	End Sub

	''' <summary>
	''' A constructor that accepts every field of the object as a parameter.
	''' It is not recommended to build this object this way, because the database
	''' schema may change in the future.  Instead use the default constructor, which
	''' automatically builds the object with the most current fields.
	''' </summary>
	Public Sub New(nCust_Group_ID As System.Nullable(Of Decimal), nActiv_YN As String, nCreat_BY As String, nCreat_DT As System.Nullable(Of Date), nMod_BY As String, nMod_DT As System.Nullable(Of Date), nCust_ID As System.Nullable(Of Decimal), nRef_Cust_Group_ID As System.Nullable(Of Decimal), nFormula_TX As String, nName_TX As String)
		' Fields are written directly, so no notifications are raised, LoadNew is not called, and
		' the Original and edit-snapshot sets stay Nothing until AcceptChanges or BeginEdit.
		m_Cust_Group_ID = nCust_Group_ID
		m_Activ_YN = nActiv_YN
		m_Creat_BY = nCreat_BY
		m_Creat_DT = nCreat_DT
		m_Mod_BY = nMod_BY
		m_Mod_DT = nMod_DT
		m_Cust_ID = nCust_ID
		m_Ref_Cust_Group_ID = nRef_Cust_Group_ID
		m_Formula_TX = nFormula_TX
		m_Name_TX = nName_TX

	End Sub

	Public Property ParentList() As CustGroupCollection
		Get
			Return m_ParentList
		End Get
		Set(value As CustGroupCollection)
			m_ParentList = value
		End Set
	End Property

	Public Overrides Sub AcceptChanges()

		' make the original values match the new values
		m_OrgCust_Group_ID = m_Cust_Group_ID
		m_OrgActiv_YN = m_Activ_YN
		m_OrgCreat_BY = m_Creat_BY
		m_OrgCreat_DT = m_Creat_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgCust_ID = m_Cust_ID
		m_OrgRef_Cust_Group_ID = m_Ref_Cust_Group_ID
		m_OrgFormula_TX = m_Formula_TX
		m_OrgName_TX = m_Name_TX
		MyBase.AcceptChanges()

	End Sub

	Public Overrides Sub BeginEdit()
		' The guard keeps a repeated BeginEdit from overwriting the snapshot: after BeginEdit,
		' Name_TX "A" to "B", and a second BeginEdit, CancelEdit still restores "A".
		If Not m_Editing Then
			' make a copy of the original values
			m_OldCust_Group_ID = m_Cust_Group_ID
			m_OldActiv_YN = m_Activ_YN
			m_OldCreat_BY = m_Creat_BY
			m_OldCreat_DT = m_Creat_DT
			m_OldMod_BY = m_Mod_BY
			m_OldMod_DT = m_Mod_DT
			m_OldCust_ID = m_Cust_ID
			m_OldRef_Cust_Group_ID = m_Ref_Cust_Group_ID
			m_OldFormula_TX = m_Formula_TX
			m_OldName_TX = m_Name_TX
		End If
		m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		If m_Editing Then
			' return to the original values
			m_Cust_Group_ID = m_OldCust_Group_ID
			m_Activ_YN = m_OldActiv_YN
			m_Creat_BY = m_OldCreat_BY
			m_Creat_DT = m_OldCreat_DT
			m_Mod_BY = m_OldMod_BY
			m_Mod_DT = m_OldMod_DT
			m_Cust_ID = m_OldCust_ID
			m_Ref_Cust_Group_ID = m_OldRef_Cust_Group_ID
			m_Formula_TX = m_OldFormula_TX
			m_Name_TX = m_OldName_TX
		End If
		' This check runs whether or not an edit was in progress, so calling CancelEdit on a new
		' object that has a parent list removes it from that list.
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	Public Property Cust_Group_ID() As System.Nullable(Of Decimal)
		Get
			' Both branches yield the same result; an unset field comes back as an empty Nullable.
			If Not m_Cust_Group_ID.HasValue Then
				Return Nothing
			Else
				Return m_Cust_Group_ID
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' There are three cases: empty to value, value to empty, and value to a different
			' value. Only these store and notify, so empty to empty does nothing, 5 to 5 raises
			' nothing, and 5 to Nothing raises Cust_Group_ID.
			If value.HasValue And Not m_Cust_Group_ID.HasValue Then
				m_Cust_Group_ID = value
				NotifyPropertyChanged("Cust_Group_ID")
			ElseIf m_Cust_Group_ID.HasValue And Not value.HasValue Then
				m_Cust_Group_ID = value
				NotifyPropertyChanged("Cust_Group_ID")
			ElseIf value.HasValue AndAlso m_Cust_Group_ID.HasValue Then
				If Not value.Equals(m_Cust_Group_ID) Then
					m_Cust_Group_ID = value
					NotifyPropertyChanged("Cust_Group_ID")
				End If
			End If
		End Set
	End Property

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			' Nothing and "" count as the same empty state, so setting "" over Nothing changes
			' nothing and the field stays Nothing. Setting "" over "Y" stores "" rather than
			' Nothing. String.Equals here is ordinal and case-sensitive, so "y" replacing "Y"
			' counts as a change.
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

	Public Property Creat_BY() As String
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

	Public Property Creat_DT() As System.Nullable(Of Date)
		Get
			If Not m_Creat_DT.HasValue Then
				Return Nothing
			Else
				Return m_Creat_DT
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			' Nullable date equality compares the underlying ticks, so values one tick apart count
			' as a change and raise Creat_DT.
			If value.HasValue And Not m_Creat_DT.HasValue Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			ElseIf value.HasValue AndAlso m_Creat_DT.HasValue Then
				If Not value.Equals(m_Creat_DT) Then
					m_Creat_DT = value
					NotifyPropertyChanged("Creat_DT")
				End If
			End If
		End Set
	End Property

	Public Property Mod_BY() As String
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

	Public Property Mod_DT() As System.Nullable(Of Date)
		Get
			If Not m_Mod_DT.HasValue Then
				Return Nothing
			Else
				Return m_Mod_DT
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			' The same three-case rule as the other nullable setters means clearing a set Mod_DT
			' to Nothing notifies, while assigning Nothing to an unset one does not.
			If value.HasValue And Not m_Mod_DT.HasValue Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf value.HasValue AndAlso m_Mod_DT.HasValue Then
				If Not value.Equals(m_Mod_DT) Then
					m_Mod_DT = value
					NotifyPropertyChanged("Mod_DT")
				End If
			End If
		End Set
	End Property

	Public Property Cust_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Cust_ID.HasValue Then
				Return Nothing
			Else
				Return m_Cust_ID
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Follows the same three-case change rule as Cust_Group_ID.
			If value.HasValue And Not m_Cust_ID.HasValue Then
				m_Cust_ID = value
				NotifyPropertyChanged("Cust_ID")
			ElseIf m_Cust_ID.HasValue And Not value.HasValue Then
				m_Cust_ID = value
				NotifyPropertyChanged("Cust_ID")
			ElseIf value.HasValue AndAlso m_Cust_ID.HasValue Then
				If Not value.Equals(m_Cust_ID) Then
					m_Cust_ID = value
					NotifyPropertyChanged("Cust_ID")
				End If
			End If
		End Set
	End Property

	Public Property Ref_Cust_Group_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Ref_Cust_Group_ID.HasValue Then
				Return Nothing
			Else
				Return m_Ref_Cust_Group_ID
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Follows the same three-case change rule as Cust_Group_ID; assigning the same value
			' raises nothing.
			If value.HasValue And Not m_Ref_Cust_Group_ID.HasValue Then
				m_Ref_Cust_Group_ID = value
				NotifyPropertyChanged("Ref_Cust_Group_ID")
			ElseIf m_Ref_Cust_Group_ID.HasValue And Not value.HasValue Then
				m_Ref_Cust_Group_ID = value
				NotifyPropertyChanged("Ref_Cust_Group_ID")
			ElseIf value.HasValue AndAlso m_Ref_Cust_Group_ID.HasValue Then
				If Not value.Equals(m_Ref_Cust_Group_ID) Then
					m_Ref_Cust_Group_ID = value
					NotifyPropertyChanged("Ref_Cust_Group_ID")
				End If
			End If
		End Set
	End Property

	Public Property Formula_TX() As String
		Get
			Return m_Formula_TX
		End Get
		Set(ByVal value As String)
			' Follows the same empty-equivalence rule as Activ_YN, so a formula cleared to "" is
			' stored as "" and not as Nothing.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Formula_TX) Then
				m_Formula_TX = value
				NotifyPropertyChanged("Formula_TX")
			ElseIf Not String.IsNullOrEmpty(m_Formula_TX) And String.IsNullOrEmpty(value) Then
				m_Formula_TX = value
				NotifyPropertyChanged("Formula_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Formula_TX) Then
				If Not value.Equals(m_Formula_TX) Then
					m_Formula_TX = value
					NotifyPropertyChanged("Formula_TX")
				End If
			End If
		End Set
	End Property

	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal value As String)
			' Follows the same empty-equivalence and case-sensitive comparison rule as Activ_YN.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) Then
				If Not value.Equals(m_Name_TX) Then
					m_Name_TX = value
					NotifyPropertyChanged("Name_TX")
				End If
			End If
		End Set
	End Property

	Public ReadOnly Property OriginalCust_Group_ID() As System.Nullable(Of Decimal)
		Get
			' Returns the value captured by the last AcceptChanges, or Nothing if it has never
			' run.
			Return m_OrgCust_Group_ID
		End Get
	End Property

	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgMod_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgCust_ID
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Cust_Group_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgRef_Cust_Group_ID
		End Get
	End Property

	Public ReadOnly Property OriginalFormula_TX() As String
		Get
			Return m_OrgFormula_TX
		End Get
	End Property

	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property

	''' <summary>
	''' The primary key value of the object.
	''' (Read-only)
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' Boxing an unset Nullable yields Nothing, so an object whose Cust_Group_ID is empty
			' reports no key.
			Return Me.Cust_Group_ID
		End Get
	End Property


	Public Sub LoadDataFromDto(dto As PosCommon.dtoCustGroup)
		' This overload always accepts the loaded values as the originals.
		LoadDataFromDto(dto, True)
	End Sub

	Public Sub LoadDataFromDto(dto As PosCommon.dtoCustGroup, Accept As Boolean)
		' Values go through the property setters between StartDataLoad and EndDataLoad, so the
		' same change checks apply, and a "" from the DTO leaves a Nothing field as Nothing.
		StartDataLoad()
		m_Dto = dto
		' The dto must not be Nothing; its first member access here would throw.
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		Me.Cust_Group_ID = dto.Cust_Group_ID
		Me.Activ_YN = dto.Activ_YN
		Me.Creat_BY = dto.Creat_BY
		Me.Creat_DT = dto.Creat_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Cust_ID = dto.Cust_ID
		Me.Ref_Cust_Group_ID = dto.Ref_Cust_Group_ID
		Me.Formula_TX = dto.Formula_TX
		Me.Name_TX = dto.Name_TX
		EndDataLoad()

		' When Accept is False, the Original properties keep their earlier values, so they can
		' still be compared with the freshly loaded ones.
		If Accept Then
			AcceptChanges()
		End If

		' Child DTOs are loaded after any accept and regardless of the Accept flag.
		LoadDataInChildDtos()

	End Sub

	Public Function GetDto() As PosCommon.dtoCustGroup
		' A new DTO is built on each call, so earlier returned DTOs are not updated by later
		' calls.
		m_Dto = New PosCommon.dtoCustGroup
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' Inserted takes precedence, so an inserted object that also has changes sets only
		' IsInserted and leaves HasChanges at its default.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If

		m_Dto.Cust_Group_ID = Me.Cust_Group_ID
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Cust_ID = Me.Cust_ID
		m_Dto.Ref_Cust_Group_ID = Me.Ref_Cust_Group_ID
		m_Dto.Formula_TX = Me.Formula_TX
		m_Dto.Name_TX = Me.Name_TX
		' Child DTOs are gathered only after all scalar fields are copied.
		GetChildDtos()

		Return m_Dto
	End Function

	Public Function GetClone() As CustGroup
		' The clone starts from the default constructor and receives its values through the
		' setters. Its Original values, edit snapshot, deleted flag and parent list are not
		' copied, but it keeps the same Cust_Group_ID.
		Dim oClone As New CustGroup
		oClone.DtoGUID = System.Guid.NewGuid
		oClone.Cust_Group_ID = Me.Cust_Group_ID
		oClone.Activ_YN = Me.Activ_YN
		oClone.Creat_BY = Me.Creat_BY
		oClone.Creat_DT = Me.Creat_DT
		oClone.Mod_BY = Me.Mod_BY
		oClone.Mod_DT = Me.Mod_DT
		oClone.Cust_ID = Me.Cust_ID
		oClone.Ref_Cust_Group_ID = Me.Ref_Cust_Group_ID
		oClone.Formula_TX = Me.Formula_TX
		oClone.Name_TX = Me.Name_TX
		Return oClone
	End Function

End Class
