' Holds one nutrition facts reference row as an editable object that is filled from, and turned
' back into, a PosCommon DTO. Each of the fourteen columns is kept three times. The current value
' sits behind a property that raises a change notice. An m_Old copy is taken by BeginEdit and
' restored by CancelEdit. An m_Org copy is taken by AcceptChanges and read through the Original
' properties. LoadDataFromDto writes the current values through the property setters and accepts
' them by default, while GetDto builds a fresh DTO from them with an inserted or changed flag.
Imports GalriVik

Public Class HQRefNutritionFacts
	Inherits BaseBizDataObject

	''' <summary>
	''' Identity carried to and from the DTO; it is not part of the edit or original snapshots, so
	''' CancelEdit leaves it as it is.
	''' </summary>
	Dim m_DtoGUID As System.Guid
	''' <summary>
	''' Last DTO loaded or built; GetDto replaces it with a new instance on every call.
	''' </summary>
	Dim m_Dto As PosCommon.dtoHQRefNutritionFacts
	Dim m_Ref_Nutrition_Facts_ID As Nullable(Of Decimal)
	Dim m_Name_TX As String
	Dim m_Zenviria_CD As String
	Dim m_Value_YN As String
	Dim m_Percentage_Value_YN As String
	Dim m_Unit_Of_Measure_TX As String
	Dim m_Daily_NR As Nullable(Of Decimal)
	Dim m_Sort_Order_TX As Nullable(Of Decimal)
	Dim m_Creat_DT As Nullable(Of Date)
	Dim m_Creat_BY As String
	Dim m_Mod_DT As Nullable(Of Date)
	Dim m_Mod_BY As String
	Dim m_Activ_YN As String
	Dim m_Eplum_CD As String
	''' <summary>
	''' Edit snapshot: written only by BeginEdit when no edit is open and read back only by
	''' CancelEdit.
	''' </summary>
	Dim m_OldRef_Nutrition_Facts_ID As Nullable(Of Decimal)
	Dim m_OldName_TX As String
	Dim m_OldZenviria_CD As String
	Dim m_OldValue_YN As String
	Dim m_OldPercentage_Value_YN As String
	Dim m_OldUnit_Of_Measure_TX As String
	Dim m_OldDaily_NR As Nullable(Of Decimal)
	Dim m_OldSort_Order_TX As Nullable(Of Decimal)
	Dim m_OldCreat_DT As Nullable(Of Date)
	Dim m_OldCreat_BY As String
	Dim m_OldMod_DT As Nullable(Of Date)
	Dim m_OldMod_BY As String
	Dim m_OldActiv_YN As String
	Dim m_OldEplum_CD As String
	''' <summary>
	''' Accepted snapshot: written only by AcceptChanges and stays Nothing until it first runs, so a
	''' row built by either constructor reports Nothing from every Original property until then.
	''' </summary>
	Dim m_OrgRef_Nutrition_Facts_ID As Nullable(Of Decimal)
	Dim m_OrgName_TX As String
	Dim m_OrgZenviria_CD As String
	Dim m_OrgValue_YN As String
	Dim m_OrgPercentage_Value_YN As String
	Dim m_OrgUnit_Of_Measure_TX As String
	Dim m_OrgDaily_NR As Nullable(Of Decimal)
	Dim m_OrgSort_Order_TX As Nullable(Of Decimal)
	Dim m_OrgCreat_DT As Nullable(Of Date)
	Dim m_OrgCreat_BY As String
	Dim m_OrgMod_DT As Nullable(Of Date)
	Dim m_OrgMod_BY As String
	Dim m_OrgActiv_YN As String
	Dim m_OrgEplum_CD As String

	''' <summary>
	''' Owning collection; CancelEdit uses it to drop a new row, and it may stay Nothing.
	''' </summary>
	Friend m_ParentList As HQRefNutritionFactsCollection

	Public Sub New()
		' Unlike the other constructor, this one goes through the base's LoadNew.
		Call LoadNew()
	End Sub

	''' <summary>
	''' Assigns the fields directly, so no change notices are raised and the null/empty rules of the
	''' setters are skipped; an empty string passed here stays empty.
	''' </summary>
	Public Sub New(nRef_Nutrition_Facts_ID As Nullable(Of Decimal), nName_TX As String, nZenviria_CD As String, nValue_YN As String, nPercentage_Value_YN As String, nUnit_Of_Measure_TX As String, nDaily_NR As Nullable(Of Decimal), nSort_Order_TX As Nullable(Of Decimal), nCreat_DT As Nullable(Of Date), nCreat_BY As String, nMod_DT As Nullable(Of Date), nMod_BY As String, nActiv_YN As String, nEplum_CD As String)
		MyBase.New()
		m_Ref_Nutrition_Facts_ID = nRef_Nutrition_Facts_ID
		m_Name_TX = nName_TX
		m_Zenviria_CD = nZenviria_CD
		m_Value_YN = nValue_YN
		m_Percentage_Value_YN = nPercentage_Value_YN
		m_Unit_Of_Measure_TX = nUnit_Of_Measure_TX
		m_Daily_NR = nDaily_NR
		m_Sort_Order_TX = nSort_Order_TX
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Eplum_CD = nEplum_CD
	End Sub

	Public Property ParentList() As HQRefNutritionFactsCollection
		Get
			Return m_ParentList
		End Get
		Set(value As HQRefNutritionFactsCollection)
			m_ParentList = value
		End Set
	End Property

	Public Overrides Sub AcceptChanges()
		' Copies the fields, not the properties, so the originals match exactly what is stored
		' now, before the base does its own accept step.
		m_OrgRef_Nutrition_Facts_ID = m_Ref_Nutrition_Facts_ID
		m_OrgName_TX = m_Name_TX
		m_OrgZenviria_CD = m_Zenviria_CD
		m_OrgValue_YN = m_Value_YN
		m_OrgPercentage_Value_YN = m_Percentage_Value_YN
		m_OrgUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
		m_OrgDaily_NR = m_Daily_NR
		m_OrgSort_Order_TX = m_Sort_Order_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgEplum_CD = m_Eplum_CD
		Call MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()
		' Only the first BeginEdit of an open edit takes the snapshot, so a second call before
		' CancelEdit keeps the earlier values and a cancel returns to the state before the first
		' call.
		If m_editing = False Then
			m_OldRef_Nutrition_Facts_ID = m_Ref_Nutrition_Facts_ID
			m_OldName_TX = m_Name_TX
			m_OldZenviria_CD = m_Zenviria_CD
			m_OldValue_YN = m_Value_YN
			m_OldPercentage_Value_YN = m_Percentage_Value_YN
			m_OldUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
			m_OldDaily_NR = m_Daily_NR
			m_OldSort_Order_TX = m_Sort_Order_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldEplum_CD = m_Eplum_CD
		End If
		m_editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		' Restores straight into the fields, so no change notices are raised for the rolled-back
		' values.
		If m_editing = True Then
			m_Ref_Nutrition_Facts_ID = m_OldRef_Nutrition_Facts_ID
			m_Name_TX = m_OldName_TX
			m_Zenviria_CD = m_OldZenviria_CD
			m_Value_YN = m_OldValue_YN
			m_Percentage_Value_YN = m_OldPercentage_Value_YN
			m_Unit_Of_Measure_TX = m_OldUnit_Of_Measure_TX
			m_Daily_NR = m_OldDaily_NR
			m_Sort_Order_TX = m_OldSort_Order_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Eplum_CD = m_OldEplum_CD
		End If
		' Runs even when no edit was open, so cancelling a new row that sits in a parent list
		' always removes it from that list.
		If m_Newobject = True And (m_ParentList Is Nothing) = False Then
			m_ParentList.Remove(Me)
		End If
		m_editing = False
	End Sub

	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As System.Guid)
			m_DtoGUID = value
		End Set
	End Property
	Public Property Ref_Nutrition_Facts_ID() As Nullable(Of Decimal)
		Get
			' Same result as returning the field itself: Nothing when empty, otherwise the stored
			' decimal.
			If m_Ref_Nutrition_Facts_ID.HasValue = False Then
				Return Nothing
			Else
				Return m_Ref_Nutrition_Facts_ID.Value
			End If
		End Get
		Set(value As Nullable(Of Decimal))
			' Notifies only on a real change: null to value, value to null, or two different
			' values; null to null falls through every branch and does nothing. VB And evaluates
			' both sides here, which is harmless because HasValue never throws.
			If value.HasValue = True And m_Ref_Nutrition_Facts_ID.HasValue = False Then
				m_Ref_Nutrition_Facts_ID = value
				Call NotifyPropertyChanged("Ref_Nutrition_Facts_ID")
			ElseIf m_Ref_Nutrition_Facts_ID.HasValue = True And value.HasValue = False Then
				m_Ref_Nutrition_Facts_ID = value
				Call NotifyPropertyChanged("Ref_Nutrition_Facts_ID")
			ElseIf (value.HasValue = True And m_Ref_Nutrition_Facts_ID.HasValue = True) Then
				' Decimal equality ignores scale, so setting 5.00 over a stored 5.0 counts as no
				' change and the field keeps 5.0.
				If value.Equals(m_Ref_Nutrition_Facts_ID) = False Then
					m_Ref_Nutrition_Facts_ID = value
					Call NotifyPropertyChanged("Ref_Nutrition_Facts_ID")
				End If
			End If
		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(value As String)
			' Null and empty are treated as the same value: setting "" over Nothing, or Nothing
			' over "", matches no branch, so the field keeps what it had and nothing is raised.
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Name_TX) = True Then
				m_Name_TX = value
				Call NotifyPropertyChanged("Name_TX")
			ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Name_TX = value
				Call NotifyPropertyChanged("Name_TX")
			ElseIf (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Name_TX) = False) Then
				' Reached only when both sides are non-empty, so value cannot be Nothing here;
				' String.Equals is ordinal and case-sensitive.
				If value.Equals(m_Name_TX) = False Then
					m_Name_TX = value
					Call NotifyPropertyChanged("Name_TX")
				End If
			End If
		End Set
	End Property
	Public Property Zenviria_CD() As String
		Get
			Return m_Zenviria_CD
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Zenviria_CD) = True Then
				m_Zenviria_CD = value
				Call NotifyPropertyChanged("Zenviria_CD")
			ElseIf String.IsNullOrEmpty(m_Zenviria_CD) = False And String.IsNullOrEmpty(value) = True Then
				m_Zenviria_CD = value
				Call NotifyPropertyChanged("Zenviria_CD")
			ElseIf (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Zenviria_CD) = False) Then
				If value.Equals(m_Zenviria_CD) = False Then
					m_Zenviria_CD = value
					Call NotifyPropertyChanged("Zenviria_CD")
				End If
			End If
		End Set
	End Property
	Public Property Value_YN() As String
		Get
			Return m_Value_YN
		End Get
		Set(value As String)
			' Same null/empty rule as Name_TX: a flag cleared to "" after being Nothing stays
			' Nothing.
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Value_YN) = True Then
				m_Value_YN = value
				Call NotifyPropertyChanged("Value_YN")
			ElseIf String.IsNullOrEmpty(m_Value_YN) = False And String.IsNullOrEmpty(value) = True Then
				m_Value_YN = value
				Call NotifyPropertyChanged("Value_YN")
			ElseIf (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Value_YN) = False) Then
				If value.Equals(m_Value_YN) = False Then
					m_Value_YN = value
					Call NotifyPropertyChanged("Value_YN")
				End If
			End If
		End Set
	End Property
	Public Property Percentage_Value_YN() As String
		Get
			Return m_Percentage_Value_YN
		End Get
		Set(value As String)
			' Because the comparison is case-sensitive, changing "y" to "Y" counts as a change and
			' raises a notice.
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Percentage_Value_YN) = True Then
				m_Percentage_Value_YN = value
				Call NotifyPropertyChanged("Percentage_Value_YN")
			ElseIf String.IsNullOrEmpty(m_Percentage_Value_YN) = False And String.IsNullOrEmpty(value) = True Then
				m_Percentage_Value_YN = value
				Call NotifyPropertyChanged("Percentage_Value_YN")
			ElseIf (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Percentage_Value_YN) = False) Then
				If value.Equals(m_Percentage_Value_YN) = False Then
					m_Percentage_Value_YN = value
					Call NotifyPropertyChanged("Percentage_Value_YN")
				End If
			End If
		End Set
	End Property
	Public Property Unit_Of_Measure_TX() As String
		Get
			Return m_Unit_Of_Measure_TX
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Unit_Of_Measure_TX) = True Then
				m_Unit_Of_Measure_TX = value
				Call NotifyPropertyChanged("Unit_Of_Measure_TX")
			ElseIf String.IsNullOrEmpty(m_Unit_Of_Measure_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Unit_Of_Measure_TX = value
				Call NotifyPropertyChanged("Unit_Of_Measure_TX")
			ElseIf (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Unit_Of_Measure_TX) = False) Then
				If value.Equals(m_Unit_Of_Measure_TX) = False Then
					m_Unit_Of_Measure_TX = value
					Call NotifyPropertyChanged("Unit_Of_Measure_TX")
				End If
			End If
		End Set
	End Property
	Public Property Daily_NR() As Nullable(Of Decimal)
		Get
			If m_Daily_NR.HasValue = False Then
				Return Nothing
			Else
				Return m_Daily_NR.Value
			End If
		End Get
		Set(value As Nullable(Of Decimal))
			' Same three-way rule as the key: clearing a stored 20 with Nothing raises a notice,
			' and setting 20.0 over 20 does not.
			If value.HasValue = True And m_Daily_NR.HasValue = False Then
				m_Daily_NR = value
				Call NotifyPropertyChanged("Daily_NR")
			ElseIf m_Daily_NR.HasValue = True And value.HasValue = False Then
				m_Daily_NR = value
				Call NotifyPropertyChanged("Daily_NR")
			ElseIf (value.HasValue = True And m_Daily_NR.HasValue = True) Then
				If value.Equals(m_Daily_NR) = False Then
					m_Daily_NR = value
					Call NotifyPropertyChanged("Daily_NR")
				End If
			End If
		End Set
	End Property
	Public Property Sort_Order_TX() As Nullable(Of Decimal)
		Get
			If m_Sort_Order_TX.HasValue = False Then
				Return Nothing
			Else
				Return m_Sort_Order_TX.Value
			End If
		End Get
		Set(value As Nullable(Of Decimal))
			' Although the name ends in _TX, this column holds a nullable decimal and is compared
			' by numeric value.
			If value.HasValue = True And m_Sort_Order_TX.HasValue = False Then
				m_Sort_Order_TX = value
				Call NotifyPropertyChanged("Sort_Order_TX")
			ElseIf m_Sort_Order_TX.HasValue = True And value.HasValue = False Then
				m_Sort_Order_TX = value
				Call NotifyPropertyChanged("Sort_Order_TX")
			ElseIf (value.HasValue = True And m_Sort_Order_TX.HasValue = True) Then
				If value.Equals(m_Sort_Order_TX) = False Then
					m_Sort_Order_TX = value
					Call NotifyPropertyChanged("Sort_Order_TX")
				End If
			End If
		End Set
	End Property
	Public Property Creat_DT() As Nullable(Of Date)
		Get
			If m_Creat_DT.HasValue = False Then
				Return Nothing
			Else
				Return m_Creat_DT.Value
			End If
		End Get
		Set(value As Nullable(Of Date))
			If value.HasValue = True And m_Creat_DT.HasValue = False Then
				m_Creat_DT = value
				Call NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT.HasValue = True And value.HasValue = False Then
				m_Creat_DT = value
				Call NotifyPropertyChanged("Creat_DT")
			ElseIf (value.HasValue = True And m_Creat_DT.HasValue = True) Then
				' Nullable Date equality compares the full date and time, so the same day with a
				' different time of day counts as a change.
				If value.Equals(m_Creat_DT) = False Then
					m_Creat_DT = value
					Call NotifyPropertyChanged("Creat_DT")
				End If
			End If
		End Set
	End Property
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Creat_BY) = True Then
				m_Creat_BY = value
				Call NotifyPropertyChanged("Creat_BY")
			ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(value) = True Then
				m_Creat_BY = value
				Call NotifyPropertyChanged("Creat_BY")
			ElseIf (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Creat_BY) = False) Then
				If value.Equals(m_Creat_BY) = False Then
					m_Creat_BY = value
					Call NotifyPropertyChanged("Creat_BY")
				End If
			End If
		End Set
	End Property
	Public Property Mod_DT() As Nullable(Of Date)
		Get
			If m_Mod_DT.HasValue = False Then
				Return Nothing
			Else
				Return m_Mod_DT.Value
			End If
		End Get
		Set(value As Nullable(Of Date))
			If value.HasValue = True And m_Mod_DT.HasValue = False Then
				m_Mod_DT = value
				Call NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT.HasValue = True And value.HasValue = False Then
				m_Mod_DT = value
				Call NotifyPropertyChanged("Mod_DT")
			ElseIf (value.HasValue = True And m_Mod_DT.HasValue = True) Then
				If value.Equals(m_Mod_DT) = False Then
					m_Mod_DT = value
					Call NotifyPropertyChanged("Mod_DT")
				End If
			End If
		End Set
	End Property
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Mod_BY) = True Then
				m_Mod_BY = value
				Call NotifyPropertyChanged("Mod_BY")
			ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(value) = True Then
				m_Mod_BY = value
				Call NotifyPropertyChanged("Mod_BY")
			ElseIf (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Mod_BY) = False) Then
				If value.Equals(m_Mod_BY) = False Then
					m_Mod_BY = value
					Call NotifyPropertyChanged("Mod_BY")
				End If
			End If
		End Set
	End Property
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(value As String)
			' An active flag set to "" over an existing "Y" is stored as "" and notified, because
			' the stored value is non-empty.
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Activ_YN) = True Then
				m_Activ_YN = value
				Call NotifyPropertyChanged("Activ_YN")
			ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(value) = True Then
				m_Activ_YN = value
				Call NotifyPropertyChanged("Activ_YN")
			ElseIf (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Activ_YN) = False) Then
				If value.Equals(m_Activ_YN) = False Then
					m_Activ_YN = value
					Call NotifyPropertyChanged("Activ_YN")
				End If
			End If
		End Set
	End Property
	Public Property Eplum_CD() As String
		Get
			Return m_Eplum_CD
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Eplum_CD) = True Then
				m_Eplum_CD = value
				Call NotifyPropertyChanged("Eplum_CD")
			ElseIf String.IsNullOrEmpty(m_Eplum_CD) = False And String.IsNullOrEmpty(value) = True Then
				m_Eplum_CD = value
				Call NotifyPropertyChanged("Eplum_CD")
			ElseIf (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Eplum_CD) = False) Then
				If value.Equals(m_Eplum_CD) = False Then
					m_Eplum_CD = value
					Call NotifyPropertyChanged("Eplum_CD")
				End If
			End If
		End Set
	End Property

	''' <summary>
	''' Returns the value as of the last AcceptChanges, which gives callers the before-image to
	''' compare with the current property.
	''' </summary>
	Public ReadOnly Property OriginalRef_Nutrition_Facts_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgRef_Nutrition_Facts_ID
		End Get
	End Property
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property
	Public ReadOnly Property OriginalZenviria_CD() As String
		Get
			Return m_OrgZenviria_CD
		End Get
	End Property
	Public ReadOnly Property OriginalValue_YN() As String
		Get
			Return m_OrgValue_YN
		End Get
	End Property
	Public ReadOnly Property OriginalPercentage_Value_YN() As String
		Get
			Return m_OrgPercentage_Value_YN
		End Get
	End Property
	Public ReadOnly Property OriginalUnit_Of_Measure_TX() As String
		Get
			Return m_OrgUnit_Of_Measure_TX
		End Get
	End Property
	Public ReadOnly Property OriginalDaily_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgDaily_NR
		End Get
	End Property
	Public ReadOnly Property OriginalSort_Order_TX() As Nullable(Of Decimal)
		Get
			Return m_OrgSort_Order_TX
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property
	Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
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
	Public ReadOnly Property OriginalEplum_CD() As String
		Get
			Return m_OrgEplum_CD
		End Get
	End Property
	''' <summary>
	''' Boxes the current key, so a row with no key yet yields Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Ref_Nutrition_Facts_ID
		End Get
	End Property

	''' <summary>
	''' Shorthand that always accepts the loaded values as the new originals.
	''' </summary>
	Public Sub LoadDataFromDto(dto As PosCommon.dtoHQRefNutritionFacts)
		Call LoadDataFromDto(dto, True)
	End Sub
	Public Sub LoadDataFromDto(dto As PosCommon.dtoHQRefNutritionFacts, Accept As Boolean)
		' The fields are set through the property setters between StartDataLoad and EndDataLoad.
		' This means the setters' null/empty and equality rules still decide what is stored, for
		' example a DTO "" over a Nothing field stays Nothing.
		Call MyBase.StartDataLoad()
		m_Dto = dto
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		Ref_Nutrition_Facts_ID = dto.Ref_Nutrition_Facts_ID
		Name_TX = dto.Name_TX
		' The DTO names this code column differently, and GetDto maps it back the same way.
		Zenviria_CD = dto.Invatron_CD
		Value_YN = dto.Value_YN
		Percentage_Value_YN = dto.Percentage_Value_YN
		Unit_Of_Measure_TX = dto.Unit_Of_Measure_TX
		Daily_NR = dto.Daily_NR
		Sort_Order_TX = dto.Sort_Order_TX
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Mod_DT = dto.Mod_DT
		Mod_BY = dto.Mod_BY
		Activ_YN = dto.Activ_YN
		Eplum_CD = dto.Eplum_CD
		Call MyBase.EndDataLoad()
		' With Accept False the originals keep their earlier values, so the loaded values show up
		' as differences against the Original properties.
		If Accept = True Then
			AcceptChanges()
		End If
		' Runs after the accept step, whichever way Accept is set.
		Call LoadDataInChildDtos()
	End Sub
	Public Function GetDto() As PosCommon.dtoHQRefNutritionFacts
		m_Dto = New PosCommon.dtoHQRefNutritionFacts()
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' The flags exclude each other: an inserted row sends only IsInserted, even when it also
		' has changes, and a row that is neither leaves both flags at the DTO's defaults.
		If IsInserted = True Then
			m_Dto.IsInserted = True
		ElseIf HasChanges = True Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Ref_Nutrition_Facts_ID = Ref_Nutrition_Facts_ID
		m_Dto.Name_TX = Name_TX
		m_Dto.Invatron_CD = Zenviria_CD
		m_Dto.Value_YN = Value_YN
		m_Dto.Percentage_Value_YN = Percentage_Value_YN
		m_Dto.Unit_Of_Measure_TX = Unit_Of_Measure_TX
		m_Dto.Daily_NR = Daily_NR
		m_Dto.Sort_Order_TX = Sort_Order_TX
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Eplum_CD = Eplum_CD
		' Runs after every column is written, against the newly created m_Dto.
		Call GetChildDtos()
		Return m_Dto
	End Function
	Public Function GetClone() As HQRefNutritionFacts
		' Built with the default constructor, so the copy starts through LoadNew rather than from
		' this row's base state.
		Dim tmp As HQRefNutritionFacts = New HQRefNutritionFacts()
		' A fresh GUID makes the copy a separate DTO identity. IsDeleted, ParentList, the edit
		' snapshot and the originals are not copied.
		tmp.DtoGUID = System.Guid.NewGuid()
		' Values go through the setters onto an empty object, so an empty string here is copied as
		' Nothing rather than as "".
		tmp.Ref_Nutrition_Facts_ID = Ref_Nutrition_Facts_ID
		tmp.Name_TX = Name_TX
		tmp.Zenviria_CD = Zenviria_CD
		tmp.Value_YN = Value_YN
		tmp.Percentage_Value_YN = Percentage_Value_YN
		tmp.Unit_Of_Measure_TX = Unit_Of_Measure_TX
		tmp.Daily_NR = Daily_NR
		tmp.Sort_Order_TX = Sort_Order_TX
		tmp.Creat_DT = Creat_DT
		tmp.Creat_BY = Creat_BY
		tmp.Mod_DT = Mod_DT
		tmp.Mod_BY = Mod_BY
		tmp.Activ_YN = Activ_YN
		tmp.Eplum_CD = Eplum_CD
		Return tmp
	End Function
End Class
