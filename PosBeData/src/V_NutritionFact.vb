' Holds one nutrition-fact row as an editable object and converts it to and from
' dtoV_NutritionFact. Each column has three private copies: the current value behind a public
' property, an Old copy taken by BeginEdit and restored by CancelEdit, and an Org copy taken by
' AcceptChanges and returned by the read-only Original properties. Data usually enters through
' LoadDataFromDto, which writes through the property setters between StartDataLoad and EndDataLoad
' and then, by default, accepts the result. GetDto and GetClone read the properties back out.
' Every setter raises NotifyPropertyChanged only when the stored value changes, while the
' parameterized constructor and CancelEdit write fields directly and raise none.
Imports PosCommon
Imports GalriVik

Partial Public Class V_NutritionFact
	Inherits BaseBizDataObject

	''' <summary>
	''' Identifier carried to and from the DTO. LoadDataFromDto copies it in, GetDto copies it out,
	''' and GetClone gives the clone a fresh one so it is not shared with the source.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Last DTO used. LoadDataFromDto sets it to the dto being loaded, and each GetDto call
	''' replaces it with a newly built instance.
	''' </summary>
	Private m_Dto As dtoV_NutritionFact
	''' <summary>
	''' Current values, read and written by the public properties below. The parameterized
	''' constructor and CancelEdit assign these fields directly, bypassing the setters' change
	''' checks and notifications.
	''' </summary>
	Private m_Nutrition_Facts_ID As Nullable(Of Decimal)
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Ref_Nutrition_Facts_ID As Nullable(Of Decimal)
	Private m_Value_TX As String
	Private m_Percentage_Value_TX As String
	Private m_Creat_DT As Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Ref_Name_TX As String
	Private m_Value_YN As String
	Private m_Percentage_Value_YN As String
	Private m_Unit_Of_Measure_TX As String
	Private m_Daily_NR As Nullable(Of Decimal)
	Private m_Sort_Order_TX As Nullable(Of Decimal)
	Private m_Ref_Nutrition_Facts_Activ_YN As String
	Private m_Invatron_CD As String
	Private m_Eplum_CD As String

	''' <summary>
	''' Snapshot taken by the first BeginEdit of an edit session and copied back by CancelEdit.
	''' Nothing else in this file reads these fields.
	''' </summary>
	Private m_OldNutrition_Facts_ID As Nullable(Of Decimal)
	Private m_OldItem_ID As Nullable(Of Decimal)
	Private m_OldRef_Nutrition_Facts_ID As Nullable(Of Decimal)
	Private m_OldValue_TX As String
	Private m_OldPercentage_Value_TX As String
	Private m_OldCreat_DT As Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldRef_Name_TX As String
	Private m_OldValue_YN As String
	Private m_OldPercentage_Value_YN As String
	Private m_OldUnit_Of_Measure_TX As String
	Private m_OldDaily_NR As Nullable(Of Decimal)
	Private m_OldSort_Order_TX As Nullable(Of Decimal)
	Private m_OldRef_Nutrition_Facts_Activ_YN As String
	Private m_OldInvatron_CD As String
	Private m_OldEplum_CD As String

	''' <summary>
	''' Values as of the last AcceptChanges, returned read-only by the Original properties. In this
	''' file only AcceptChanges assigns them.
	''' </summary>
	Private m_OrgNutrition_Facts_ID As Nullable(Of Decimal)
	Private m_OrgItem_ID As Nullable(Of Decimal)
	Private m_OrgRef_Nutrition_Facts_ID As Nullable(Of Decimal)
	Private m_OrgValue_TX As String
	Private m_OrgPercentage_Value_TX As String
	Private m_OrgCreat_DT As Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgRef_Name_TX As String
	Private m_OrgValue_YN As String
	Private m_OrgPercentage_Value_YN As String
	Private m_OrgUnit_Of_Measure_TX As String
	Private m_OrgDaily_NR As Nullable(Of Decimal)
	Private m_OrgSort_Order_TX As Nullable(Of Decimal)
	Private m_OrgRef_Nutrition_Facts_Activ_YN As String
	Private m_OrgInvatron_CD As String
	Private m_OrgEplum_CD As String


	''' <summary>
	''' Collection this object belongs to, if any. It is Friend, so code in the same assembly can
	''' set it directly, and CancelEdit uses it to drop a new object from its list.
	''' </summary>
	Friend m_ParentList As V_NutritionFactCollection

	''' <summary>
	''' Assigns "Y" through the Activ_YN property rather than the field, so a notification is raised
	''' whenever the current value was empty or different.
	''' </summary>
	Public Overrides Sub LoadDefaults()
		Me.Activ_YN = "Y"
	End Sub

	''' <summary>
	''' Runs the base constructor and then LoadNew; the parameterized constructor does not call
	''' LoadNew.
	''' </summary>
	Public Sub New()
		MyBase.New
		Me.LoadNew
	End Sub

	''' <summary>
	''' Builds an object straight from column values by assigning the backing fields, so no
	''' property-change notifications fire. The Old and Org snapshots are left untouched, and only
	''' the implicit parameterless base constructor runs. Call AcceptChanges afterwards if the
	''' Original properties should report these values.
	''' </summary>
	Public Sub New(nNutrition_Facts_ID As Nullable(Of Decimal), nItem_ID As Nullable(Of Decimal), nRef_Nutrition_Facts_ID As Nullable(Of Decimal), nValue_TX As String, nPercentage_Value_TX As String, nCreat_DT As Nullable(Of DateTime), nCreat_BY As String, nMod_DT As Nullable(Of DateTime), nMod_BY As String, nActiv_YN As String, nRef_Name_TX As String, nValue_YN As String, nPercentage_Value_YN As String, nUnit_Of_Measure_TX As String, nDaily_NR As Nullable(Of Decimal), nSort_Order_TX As Nullable(Of Decimal), nRef_Nutrition_Facts_Activ_YN As String, nInvatron_CD As String, nEplum_CD As String)
		Me.m_Nutrition_Facts_ID = nNutrition_Facts_ID
		Me.m_Item_ID = nItem_ID
		Me.m_Ref_Nutrition_Facts_ID = nRef_Nutrition_Facts_ID
		Me.m_Value_TX = nValue_TX
		Me.m_Percentage_Value_TX = nPercentage_Value_TX
		Me.m_Creat_DT = nCreat_DT
		Me.m_Creat_BY = nCreat_BY
		Me.m_Mod_DT = nMod_DT
		Me.m_Mod_BY = nMod_BY
		Me.m_Activ_YN = nActiv_YN
		Me.m_Ref_Name_TX = nRef_Name_TX
		Me.m_Value_YN = nValue_YN
		Me.m_Percentage_Value_YN = nPercentage_Value_YN
		Me.m_Unit_Of_Measure_TX = nUnit_Of_Measure_TX
		Me.m_Daily_NR = nDaily_NR
		Me.m_Sort_Order_TX = nSort_Order_TX
		Me.m_Ref_Nutrition_Facts_Activ_YN = nRef_Nutrition_Facts_Activ_YN
		Me.m_Invatron_CD = nInvatron_CD
		Me.m_Eplum_CD = nEplum_CD
	End Sub

	''' <summary>
	''' The setter only stores the reference; it does not add this object to the collection.
	''' </summary>
	Public Property ParentList() As V_NutritionFactCollection
		Get
			Return Me.m_ParentList
		End Get
		Set
			Me.m_ParentList = Value
		End Set
	End Property

	''' <summary>
	''' Copies every current value into the Org fields before calling the base AcceptChanges, so the
	''' Original properties report the values accepted now. The Old fields are not touched here.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		Me.m_OrgNutrition_Facts_ID = m_Nutrition_Facts_ID
		Me.m_OrgItem_ID = m_Item_ID
		Me.m_OrgRef_Nutrition_Facts_ID = m_Ref_Nutrition_Facts_ID
		Me.m_OrgValue_TX = m_Value_TX
		Me.m_OrgPercentage_Value_TX = m_Percentage_Value_TX
		Me.m_OrgCreat_DT = m_Creat_DT
		Me.m_OrgCreat_BY = m_Creat_BY
		Me.m_OrgMod_DT = m_Mod_DT
		Me.m_OrgMod_BY = m_Mod_BY
		Me.m_OrgActiv_YN = m_Activ_YN
		Me.m_OrgRef_Name_TX = m_Ref_Name_TX
		Me.m_OrgValue_YN = m_Value_YN
		Me.m_OrgPercentage_Value_YN = m_Percentage_Value_YN
		Me.m_OrgUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
		Me.m_OrgDaily_NR = m_Daily_NR
		Me.m_OrgSort_Order_TX = m_Sort_Order_TX
		Me.m_OrgRef_Nutrition_Facts_Activ_YN = m_Ref_Nutrition_Facts_Activ_YN
		Me.m_OrgInvatron_CD = m_Invatron_CD
		Me.m_OrgEplum_CD = m_Eplum_CD
		MyBase.AcceptChanges
	End Sub

	''' <summary>
	''' Takes the Old snapshot only when no edit is open. A second BeginEdit before CancelEdit keeps
	''' the first snapshot, so cancelling rolls back to the state at the outermost BeginEdit.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not Me.m_Editing Then
			Me.m_OldNutrition_Facts_ID = m_Nutrition_Facts_ID
			Me.m_OldItem_ID = m_Item_ID
			Me.m_OldRef_Nutrition_Facts_ID = m_Ref_Nutrition_Facts_ID
			Me.m_OldValue_TX = m_Value_TX
			Me.m_OldPercentage_Value_TX = m_Percentage_Value_TX
			Me.m_OldCreat_DT = m_Creat_DT
			Me.m_OldCreat_BY = m_Creat_BY
			Me.m_OldMod_DT = m_Mod_DT
			Me.m_OldMod_BY = m_Mod_BY
			Me.m_OldActiv_YN = m_Activ_YN
			Me.m_OldRef_Name_TX = m_Ref_Name_TX
			Me.m_OldValue_YN = m_Value_YN
			Me.m_OldPercentage_Value_YN = m_Percentage_Value_YN
			Me.m_OldUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
			Me.m_OldDaily_NR = m_Daily_NR
			Me.m_OldSort_Order_TX = m_Sort_Order_TX
			Me.m_OldRef_Nutrition_Facts_Activ_YN = m_Ref_Nutrition_Facts_Activ_YN
			Me.m_OldInvatron_CD = m_Invatron_CD
			Me.m_OldEplum_CD = m_Eplum_CD
		End If
		Me.m_Editing = true
	End Sub

	''' <summary>
	''' Restores from Old only when an edit is open. Fields are written directly, so no
	''' notifications are raised for the rolled-back values.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If Me.m_Editing Then
			Me.m_Nutrition_Facts_ID = Me.m_OldNutrition_Facts_ID
			Me.m_Item_ID = Me.m_OldItem_ID
			Me.m_Ref_Nutrition_Facts_ID = Me.m_OldRef_Nutrition_Facts_ID
			Me.m_Value_TX = Me.m_OldValue_TX
			Me.m_Percentage_Value_TX = Me.m_OldPercentage_Value_TX
			Me.m_Creat_DT = Me.m_OldCreat_DT
			Me.m_Creat_BY = Me.m_OldCreat_BY
			Me.m_Mod_DT = Me.m_OldMod_DT
			Me.m_Mod_BY = Me.m_OldMod_BY
			Me.m_Activ_YN = Me.m_OldActiv_YN
			Me.m_Ref_Name_TX = Me.m_OldRef_Name_TX
			Me.m_Value_YN = Me.m_OldValue_YN
			Me.m_Percentage_Value_YN = Me.m_OldPercentage_Value_YN
			Me.m_Unit_Of_Measure_TX = Me.m_OldUnit_Of_Measure_TX
			Me.m_Daily_NR = Me.m_OldDaily_NR
			Me.m_Sort_Order_TX = Me.m_OldSort_Order_TX
			Me.m_Ref_Nutrition_Facts_Activ_YN = Me.m_OldRef_Nutrition_Facts_Activ_YN
			Me.m_Invatron_CD = Me.m_OldInvatron_CD
			Me.m_Eplum_CD = Me.m_OldEplum_CD
		End If
		' This runs whether or not an edit was open, so a new object that has a parent list is
		' removed from it on any cancel. Example: an object with m_NewObject true is added to a
		' collection, then cancelled without a prior BeginEdit; it is still removed.
		If Me.m_NewObject And Not (Me.m_ParentList Is Nothing) Then
			Me.m_ParentList.Remove(Me)
		End If
		' Closes the session so the next BeginEdit takes a fresh snapshot.
		Me.m_Editing = false
	End Sub

	Public Property DtoGUID As Guid
		Get
			Return Me.m_DtoGUID
		End Get
		Set
			Me.m_DtoGUID = Value
		End Set
	End Property

	''' <summary>
	''' The getter returns an empty Nullable when no value is held, otherwise a new Nullable holding
	''' the same Decimal.
	''' </summary>
	Public Property Nutrition_Facts_ID As Nullable(Of Decimal)
		Get
			If Not (Me.m_Nutrition_Facts_ID.HasValue) Then
				Return New Nullable(Of Decimal)
			End If
			Return New Nullable(Of Decimal)(Me.m_Nutrition_Facts_ID.Value)
		End Get
		Set
			' The setter has three cases, each storing and notifying: empty to a value, a value to
			' empty, or a value to a different value. Setting the same value, or empty over empty,
			' does nothing. Example: with 5 stored, setting 5 raises no event, setting 6 stores
			' and notifies, and setting Nothing clears and notifies. The other Nullable properties
			' follow the same pattern.
			If Value.HasValue And Not(Me.m_Nutrition_Facts_ID.HasValue) Then
				Me.m_Nutrition_Facts_ID = Value 
				Me.NotifyPropertyChanged("Nutrition_Facts_ID")

				Return
			End If
			If Me.m_Nutrition_Facts_ID.HasValue And Not(Value.HasValue) Then
				Me.m_Nutrition_Facts_ID = Value 
				Me.NotifyPropertyChanged("Nutrition_Facts_ID")

				Return
			End If
			' Decimal equality is numeric, so replacing 1.0 with 1.00 counts as no change and
			' neither stores nor notifies.
			If (Value.HasValue AndAlso Me.m_Nutrition_Facts_ID.HasValue AndAlso Not(Value.Equals(Me.m_Nutrition_Facts_ID))) Then
				Me.m_Nutrition_Facts_ID = Value
				Me.NotifyPropertyChanged("Nutrition_Facts_ID")
			End If
		End Set
	End Property

	Public Property Item_ID As Nullable(Of Decimal)
		Get
			If Not (Me.m_Item_ID.HasValue) Then
				Return New Nullable(Of Decimal)
			End If
			Return New Nullable(Of Decimal)(Me.m_Item_ID.Value)
		End Get
		Set
			If Value.HasValue And Not(Me.m_Item_ID.HasValue) Then
				Me.m_Item_ID = Value 
				Me.NotifyPropertyChanged("Item_ID")

				Return
			End If
			If Me.m_Item_ID.HasValue And Not(Value.HasValue) Then
				Me.m_Item_ID = Value 
				Me.NotifyPropertyChanged("Item_ID")

				Return
			End If
			If (Value.HasValue AndAlso Me.m_Item_ID.HasValue AndAlso Not(Value.Equals(Me.m_Item_ID))) Then
				Me.m_Item_ID = Value
				Me.NotifyPropertyChanged("Item_ID")
			End If
		End Set
	End Property

	Public Property Ref_Nutrition_Facts_ID As Nullable(Of Decimal)
		Get
			If Not (Me.m_Ref_Nutrition_Facts_ID.HasValue) Then
				Return New Nullable(Of Decimal)
			End If
			Return New Nullable(Of Decimal)(Me.m_Ref_Nutrition_Facts_ID.Value)
		End Get
		Set
			If Value.HasValue And Not(Me.m_Ref_Nutrition_Facts_ID.HasValue) Then
				Me.m_Ref_Nutrition_Facts_ID = Value 
				Me.NotifyPropertyChanged("Ref_Nutrition_Facts_ID")

				Return
			End If
			If Me.m_Ref_Nutrition_Facts_ID.HasValue And Not(Value.HasValue) Then
				Me.m_Ref_Nutrition_Facts_ID = Value 
				Me.NotifyPropertyChanged("Ref_Nutrition_Facts_ID")

				Return
			End If
			If (Value.HasValue AndAlso Me.m_Ref_Nutrition_Facts_ID.HasValue AndAlso Not(Value.Equals(Me.m_Ref_Nutrition_Facts_ID))) Then
				Me.m_Ref_Nutrition_Facts_ID = Value
				Me.NotifyPropertyChanged("Ref_Nutrition_Facts_ID")
			End If
		End Set
	End Property

	Public Property Value_TX As String
		Get
			Return Me.m_Value_TX
		End Get
		Set
			' String setters treat Nothing and "" alike through IsNullOrEmpty. Example: with
			' Nothing stored, setting "" matches no case, so the field stays Nothing and nothing
			' fires; with "" stored, setting Nothing likewise leaves "". The other String
			' properties follow the same pattern.
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Value_TX) Then
				Me.m_Value_TX = Value 
				Me.NotifyPropertyChanged("Value_TX")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Value_TX)) And String.IsNullOrEmpty(Value) Then
				Me.m_Value_TX = Value 
				Me.NotifyPropertyChanged("Value_TX")

				Return
			End If
			' AndAlso guarantees Value is non-empty before Value.Equals is called, so Nothing
			' never reaches the call. String.Equals is ordinal and case-sensitive, so "y"
			' replacing "Y" counts as a change.
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Value_TX)) AndAlso Not(Value.Equals(Me.m_Value_TX))) Then
				Me.m_Value_TX = Value
				Me.NotifyPropertyChanged("Value_TX")
			End If
		End Set
	End Property

	Public Property Percentage_Value_TX As String
		Get
			Return Me.m_Percentage_Value_TX
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Percentage_Value_TX) Then
				Me.m_Percentage_Value_TX = Value 
				Me.NotifyPropertyChanged("Percentage_Value_TX")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Percentage_Value_TX)) And String.IsNullOrEmpty(Value) Then
				Me.m_Percentage_Value_TX = Value 
				Me.NotifyPropertyChanged("Percentage_Value_TX")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Percentage_Value_TX)) AndAlso Not(Value.Equals(Me.m_Percentage_Value_TX))) Then
				Me.m_Percentage_Value_TX = Value
				Me.NotifyPropertyChanged("Percentage_Value_TX")
			End If
		End Set
	End Property

	Public Property Creat_DT As Nullable(Of DateTime)
		Get
			If Not (Me.m_Creat_DT.HasValue) Then
				Return New Nullable(Of DateTime)
			End If
			Return New Nullable(Of DateTime)(Me.m_Creat_DT.Value)
		End Get
		Set
			If Value.HasValue And Not(Me.m_Creat_DT.HasValue) Then
				Me.m_Creat_DT = Value 
				Me.NotifyPropertyChanged("Creat_DT")

				Return
			End If
			If Me.m_Creat_DT.HasValue And Not(Value.HasValue) Then
				Me.m_Creat_DT = Value 
				Me.NotifyPropertyChanged("Creat_DT")

				Return
			End If
			' DateTime equality compares ticks and ignores Kind, so a value that differs only in
			' Kind is treated as unchanged and raises no notification.
			If (Value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not(Value.Equals(Me.m_Creat_DT))) Then
				Me.m_Creat_DT = Value
				Me.NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

	Public Property Creat_BY As String
		Get
			Return Me.m_Creat_BY
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
				Me.m_Creat_BY = Value 
				Me.NotifyPropertyChanged("Creat_BY")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Creat_BY)) And String.IsNullOrEmpty(Value) Then
				Me.m_Creat_BY = Value 
				Me.NotifyPropertyChanged("Creat_BY")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Creat_BY)) AndAlso Not(Value.Equals(Me.m_Creat_BY))) Then
				Me.m_Creat_BY = Value
				Me.NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	Public Property Mod_DT As Nullable(Of DateTime)
		Get
			If Not (Me.m_Mod_DT.HasValue) Then
				Return New Nullable(Of DateTime)
			End If
			Return New Nullable(Of DateTime)(Me.m_Mod_DT.Value)
		End Get
		Set
			If Value.HasValue And Not(Me.m_Mod_DT.HasValue) Then
				Me.m_Mod_DT = Value 
				Me.NotifyPropertyChanged("Mod_DT")

				Return
			End If
			If Me.m_Mod_DT.HasValue And Not(Value.HasValue) Then
				Me.m_Mod_DT = Value 
				Me.NotifyPropertyChanged("Mod_DT")

				Return
			End If
			If (Value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not(Value.Equals(Me.m_Mod_DT))) Then
				Me.m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	Public Property Mod_BY As String
		Get
			Return Me.m_Mod_BY
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
				Me.m_Mod_BY = Value 
				Me.NotifyPropertyChanged("Mod_BY")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Mod_BY)) And String.IsNullOrEmpty(Value) Then
				Me.m_Mod_BY = Value 
				Me.NotifyPropertyChanged("Mod_BY")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Mod_BY)) AndAlso Not(Value.Equals(Me.m_Mod_BY))) Then
				Me.m_Mod_BY = Value
				Me.NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	''' <summary>
	''' LoadDefaults sets this to "Y". As with the other strings, assigning "" while it holds
	''' Nothing changes nothing.
	''' </summary>
	Public Property Activ_YN As String
		Get
			Return Me.m_Activ_YN
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
				Me.m_Activ_YN = Value 
				Me.NotifyPropertyChanged("Activ_YN")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Activ_YN)) And String.IsNullOrEmpty(Value) Then
				Me.m_Activ_YN = Value 
				Me.NotifyPropertyChanged("Activ_YN")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Activ_YN)) AndAlso Not(Value.Equals(Me.m_Activ_YN))) Then
				Me.m_Activ_YN = Value
				Me.NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

	Public Property Ref_Name_TX As String
		Get
			Return Me.m_Ref_Name_TX
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Ref_Name_TX) Then
				Me.m_Ref_Name_TX = Value 
				Me.NotifyPropertyChanged("Ref_Name_TX")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Ref_Name_TX)) And String.IsNullOrEmpty(Value) Then
				Me.m_Ref_Name_TX = Value 
				Me.NotifyPropertyChanged("Ref_Name_TX")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Ref_Name_TX)) AndAlso Not(Value.Equals(Me.m_Ref_Name_TX))) Then
				Me.m_Ref_Name_TX = Value
				Me.NotifyPropertyChanged("Ref_Name_TX")
			End If
		End Set
	End Property

	Public Property Value_YN As String
		Get
			Return Me.m_Value_YN
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Value_YN) Then
				Me.m_Value_YN = Value 
				Me.NotifyPropertyChanged("Value_YN")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Value_YN)) And String.IsNullOrEmpty(Value) Then
				Me.m_Value_YN = Value 
				Me.NotifyPropertyChanged("Value_YN")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Value_YN)) AndAlso Not(Value.Equals(Me.m_Value_YN))) Then
				Me.m_Value_YN = Value
				Me.NotifyPropertyChanged("Value_YN")
			End If
		End Set
	End Property

	Public Property Percentage_Value_YN As String
		Get
			Return Me.m_Percentage_Value_YN
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Percentage_Value_YN) Then
				Me.m_Percentage_Value_YN = Value 
				Me.NotifyPropertyChanged("Percentage_Value_YN")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Percentage_Value_YN)) And String.IsNullOrEmpty(Value) Then
				Me.m_Percentage_Value_YN = Value 
				Me.NotifyPropertyChanged("Percentage_Value_YN")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Percentage_Value_YN)) AndAlso Not(Value.Equals(Me.m_Percentage_Value_YN))) Then
				Me.m_Percentage_Value_YN = Value
				Me.NotifyPropertyChanged("Percentage_Value_YN")
			End If
		End Set
	End Property

	Public Property Unit_Of_Measure_TX As String
		Get
			Return Me.m_Unit_Of_Measure_TX
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Unit_Of_Measure_TX) Then
				Me.m_Unit_Of_Measure_TX = Value 
				Me.NotifyPropertyChanged("Unit_Of_Measure_TX")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Unit_Of_Measure_TX)) And String.IsNullOrEmpty(Value) Then
				Me.m_Unit_Of_Measure_TX = Value 
				Me.NotifyPropertyChanged("Unit_Of_Measure_TX")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Unit_Of_Measure_TX)) AndAlso Not(Value.Equals(Me.m_Unit_Of_Measure_TX))) Then
				Me.m_Unit_Of_Measure_TX = Value
				Me.NotifyPropertyChanged("Unit_Of_Measure_TX")
			End If
		End Set
	End Property

	Public Property Daily_NR As Nullable(Of Decimal)
		Get
			If Not (Me.m_Daily_NR.HasValue) Then
				Return New Nullable(Of Decimal)
			End If
			Return New Nullable(Of Decimal)(Me.m_Daily_NR.Value)
		End Get
		Set
			If Value.HasValue And Not(Me.m_Daily_NR.HasValue) Then
				Me.m_Daily_NR = Value 
				Me.NotifyPropertyChanged("Daily_NR")

				Return
			End If
			If Me.m_Daily_NR.HasValue And Not(Value.HasValue) Then
				Me.m_Daily_NR = Value 
				Me.NotifyPropertyChanged("Daily_NR")

				Return
			End If
			If (Value.HasValue AndAlso Me.m_Daily_NR.HasValue AndAlso Not(Value.Equals(Me.m_Daily_NR))) Then
				Me.m_Daily_NR = Value
				Me.NotifyPropertyChanged("Daily_NR")
			End If
		End Set
	End Property

	''' <summary>
	''' Although typed as Nullable(Of Decimal), it is compared numerically like the other Decimal
	''' columns, not as text.
	''' </summary>
	Public Property Sort_Order_TX As Nullable(Of Decimal)
		Get
			If Not (Me.m_Sort_Order_TX.HasValue) Then
				Return New Nullable(Of Decimal)
			End If
			Return New Nullable(Of Decimal)(Me.m_Sort_Order_TX.Value)
		End Get
		Set
			If Value.HasValue And Not(Me.m_Sort_Order_TX.HasValue) Then
				Me.m_Sort_Order_TX = Value 
				Me.NotifyPropertyChanged("Sort_Order_TX")

				Return
			End If
			If Me.m_Sort_Order_TX.HasValue And Not(Value.HasValue) Then
				Me.m_Sort_Order_TX = Value 
				Me.NotifyPropertyChanged("Sort_Order_TX")

				Return
			End If
			If (Value.HasValue AndAlso Me.m_Sort_Order_TX.HasValue AndAlso Not(Value.Equals(Me.m_Sort_Order_TX))) Then
				Me.m_Sort_Order_TX = Value
				Me.NotifyPropertyChanged("Sort_Order_TX")
			End If
		End Set
	End Property

	Public Property Ref_Nutrition_Facts_Activ_YN As String
		Get
			Return Me.m_Ref_Nutrition_Facts_Activ_YN
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Ref_Nutrition_Facts_Activ_YN) Then
				Me.m_Ref_Nutrition_Facts_Activ_YN = Value 
				Me.NotifyPropertyChanged("Ref_Nutrition_Facts_Activ_YN")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Ref_Nutrition_Facts_Activ_YN)) And String.IsNullOrEmpty(Value) Then
				Me.m_Ref_Nutrition_Facts_Activ_YN = Value 
				Me.NotifyPropertyChanged("Ref_Nutrition_Facts_Activ_YN")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Ref_Nutrition_Facts_Activ_YN)) AndAlso Not(Value.Equals(Me.m_Ref_Nutrition_Facts_Activ_YN))) Then
				Me.m_Ref_Nutrition_Facts_Activ_YN = Value
				Me.NotifyPropertyChanged("Ref_Nutrition_Facts_Activ_YN")
			End If
		End Set
	End Property

	Public Property Invatron_CD As String
		Get
			Return Me.m_Invatron_CD
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Invatron_CD) Then
				Me.m_Invatron_CD = Value 
				Me.NotifyPropertyChanged("Invatron_CD")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Invatron_CD)) And String.IsNullOrEmpty(Value) Then
				Me.m_Invatron_CD = Value 
				Me.NotifyPropertyChanged("Invatron_CD")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Invatron_CD)) AndAlso Not(Value.Equals(Me.m_Invatron_CD))) Then
				Me.m_Invatron_CD = Value
				Me.NotifyPropertyChanged("Invatron_CD")
			End If
		End Set
	End Property

	Public Property Eplum_CD As String
		Get
			Return Me.m_Eplum_CD
		End Get
		Set
			If Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Eplum_CD) Then
				Me.m_Eplum_CD = Value 
				Me.NotifyPropertyChanged("Eplum_CD")

				Return
			End If
			If Not(String.IsNullOrEmpty(Me.m_Eplum_CD)) And String.IsNullOrEmpty(Value) Then
				Me.m_Eplum_CD = Value 
				Me.NotifyPropertyChanged("Eplum_CD")

				Return
			End If
			If (Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(Me.m_Eplum_CD)) AndAlso Not(Value.Equals(Me.m_Eplum_CD))) Then
				Me.m_Eplum_CD = Value
				Me.NotifyPropertyChanged("Eplum_CD")
			End If
		End Set
	End Property

	''' <summary>
	''' Original properties return the Org fields directly, giving each value as of the last
	''' AcceptChanges rather than the current one. Example: comparing Item_ID with OriginalItem_ID
	''' shows whether the item changed since then.
	''' </summary>
	Public ReadOnly Property OriginalNutrition_Facts_ID As Nullable(Of Decimal)
		Get
			Return Me.m_OrgNutrition_Facts_ID
		End Get
	End Property

	Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
		Get
			Return Me.m_OrgItem_ID
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Nutrition_Facts_ID As Nullable(Of Decimal)
		Get
			Return Me.m_OrgRef_Nutrition_Facts_ID
		End Get
	End Property

	Public ReadOnly Property OriginalValue_TX As String
		Get
			Return Me.m_OrgValue_TX
		End Get
	End Property

	Public ReadOnly Property OriginalPercentage_Value_TX As String
		Get
			Return Me.m_OrgPercentage_Value_TX
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT As Nullable(Of DateTime)
		Get
			Return Me.m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY As String
		Get
			Return Me.m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT As Nullable(Of DateTime)
		Get
			Return Me.m_OrgMod_DT
		End Get
	End Property

	Public ReadOnly Property OriginalMod_BY As String
		Get
			Return Me.m_OrgMod_BY
		End Get
	End Property

	Public ReadOnly Property OriginalActiv_YN As String
		Get
			Return Me.m_OrgActiv_YN
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Name_TX As String
		Get
			Return Me.m_OrgRef_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalValue_YN As String
		Get
			Return Me.m_OrgValue_YN
		End Get
	End Property

	Public ReadOnly Property OriginalPercentage_Value_YN As String
		Get
			Return Me.m_OrgPercentage_Value_YN
		End Get
	End Property

	Public ReadOnly Property OriginalUnit_Of_Measure_TX As String
		Get
			Return Me.m_OrgUnit_Of_Measure_TX
		End Get
	End Property

	Public ReadOnly Property OriginalDaily_NR As Nullable(Of Decimal)
		Get
			Return Me.m_OrgDaily_NR
		End Get
	End Property

	Public ReadOnly Property OriginalSort_Order_TX As Nullable(Of Decimal)
		Get
			Return Me.m_OrgSort_Order_TX
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Nutrition_Facts_Activ_YN As String
		Get
			Return Me.m_OrgRef_Nutrition_Facts_Activ_YN
		End Get
	End Property

	Public ReadOnly Property OriginalInvatron_CD As String
		Get
			Return Me.m_OrgInvatron_CD
		End Get
	End Property

	Public ReadOnly Property OriginalEplum_CD As String
		Get
			Return Me.m_OrgEplum_CD
		End Get
	End Property

	''' <summary>
	''' Boxes the Nutrition_Facts_ID value as Object. Boxing an empty Nullable yields Nothing, so an
	''' object without an id reports a Nothing key.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Nutrition_Facts_ID
		End Get
	End Property

	''' <summary>
	''' Loads and accepts in one step, the same as passing True for Accept.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoV_NutritionFact)
		Me.LoadDataFromDto(dto, true)
	End Sub

	''' <summary>
	''' Copies every column from dto through the property setters, so only columns that differ from
	''' the current values change and notify. A Nothing dto fails at its first member access.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoV_NutritionFact, Accept As Boolean)
		Me.StartDataLoad
		Me.m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		' IsDeleted is taken from the dto, while the dto's IsInserted and HasChanges are not read
		' here.
		Me.IsDeleted = dto.IsDeleted

		Me.Nutrition_Facts_ID = dto.Nutrition_Facts_ID
		Me.Item_ID = dto.Item_ID
		Me.Ref_Nutrition_Facts_ID = dto.Ref_Nutrition_Facts_ID
		' Because strings go through the setters, a dto value of "" does not overwrite a field
		' that holds Nothing, and vice versa.
		Me.Value_TX = dto.Value_TX
		Me.Percentage_Value_TX = dto.Percentage_Value_TX
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Ref_Name_TX = dto.Ref_Name_TX
		Me.Value_YN = dto.Value_YN
		Me.Percentage_Value_YN = dto.Percentage_Value_YN
		Me.Unit_Of_Measure_TX = dto.Unit_Of_Measure_TX
		Me.Daily_NR = dto.Daily_NR
		Me.Sort_Order_TX = dto.Sort_Order_TX
		Me.Ref_Nutrition_Facts_Activ_YN = dto.Ref_Nutrition_Facts_Activ_YN
		Me.Invatron_CD = dto.Invatron_CD
		Me.Eplum_CD = dto.Eplum_CD

		MyBase.EndDataLoad
		' AcceptChanges runs after EndDataLoad, so the Org snapshot holds the loaded values. With
		' Accept False, the Original properties keep what they held before, so the loaded values
		' can be compared against them.
		If Accept Then
			Me.AcceptChanges
		End If
		' This runs after the optional accept, whatever Accept was.
		Me.LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Builds a fresh dto on every call and stores it in m_Dto, replacing any dto kept from
	''' LoadDataFromDto.
	''' </summary>
	Public Function GetDto() As dtoV_NutritionFact
		Me.m_Dto = New dtoV_NutritionFact()
		Me.m_Dto.DtoGUID = DtoGUID
		Me.m_Dto.IsDeleted = Me.IsDeleted
		' Inserted takes precedence. An inserted object sends IsInserted, and HasChanges is not
		' set on the dto even if there are edits. Otherwise HasChanges is set only when it is
		' true.
		If Me.IsInserted Then
			Me.m_Dto.IsInserted = True
		Else 
			If Me.HasChanges Then
				Me.m_Dto.HasChanges = true
			End If
		End If

		' Values are read through the getters, so Nullable columns without a value go out as empty
		' Nullables.
		Me.m_Dto.Nutrition_Facts_ID = Nutrition_Facts_ID
		Me.m_Dto.Item_ID = Item_ID
		Me.m_Dto.Ref_Nutrition_Facts_ID = Ref_Nutrition_Facts_ID
		Me.m_Dto.Value_TX = Value_TX
		Me.m_Dto.Percentage_Value_TX = Percentage_Value_TX
		Me.m_Dto.Creat_DT = Creat_DT
		Me.m_Dto.Creat_BY = Creat_BY
		Me.m_Dto.Mod_DT = Mod_DT
		Me.m_Dto.Mod_BY = Mod_BY
		Me.m_Dto.Activ_YN = Activ_YN
		Me.m_Dto.Ref_Name_TX = Ref_Name_TX
		Me.m_Dto.Value_YN = Value_YN
		Me.m_Dto.Percentage_Value_YN = Percentage_Value_YN
		Me.m_Dto.Unit_Of_Measure_TX = Unit_Of_Measure_TX
		Me.m_Dto.Daily_NR = Daily_NR
		Me.m_Dto.Sort_Order_TX = Sort_Order_TX
		Me.m_Dto.Ref_Nutrition_Facts_Activ_YN = Ref_Nutrition_Facts_Activ_YN
		Me.m_Dto.Invatron_CD = Invatron_CD
		Me.m_Dto.Eplum_CD = Eplum_CD

		' This is called only after every column has been copied into the new m_Dto.
		Me.GetChildDtos()
		Return Me.m_Dto
	End Function

	''' <summary>
	''' Produces a separate object with the same column values. It uses the parameterless
	''' constructor, so LoadNew also runs for the clone.
	''' </summary>
	Public Function GetClone() As V_NutritionFact
		Dim clone As new V_NutritionFact()
		' A fresh GUID keeps the clone's dto identity distinct from the source's.
		clone.DtoGUID = Guid.NewGuid

		' Copies go through the clone's setters, each raising a notification on the clone where
		' its value changes. ParentList, IsDeleted, m_Dto and the Old and Org snapshots are not
		' copied. Where the clone's string field is still Nothing, a source value of "" leaves it
		' Nothing.
		clone.Nutrition_Facts_ID = Me.Nutrition_Facts_ID
		clone.Item_ID = Me.Item_ID
		clone.Ref_Nutrition_Facts_ID = Me.Ref_Nutrition_Facts_ID
		clone.Value_TX = Me.Value_TX
		clone.Percentage_Value_TX = Me.Percentage_Value_TX
		clone.Creat_DT = Me.Creat_DT
		clone.Creat_BY = Me.Creat_BY
		clone.Mod_DT = Me.Mod_DT
		clone.Mod_BY = Me.Mod_BY
		clone.Activ_YN = Me.Activ_YN
		clone.Ref_Name_TX = Me.Ref_Name_TX
		clone.Value_YN = Me.Value_YN
		clone.Percentage_Value_YN = Me.Percentage_Value_YN
		clone.Unit_Of_Measure_TX = Me.Unit_Of_Measure_TX
		clone.Daily_NR = Me.Daily_NR
		clone.Sort_Order_TX = Me.Sort_Order_TX
		clone.Ref_Nutrition_Facts_Activ_YN = Me.Ref_Nutrition_Facts_Activ_YN
		clone.Invatron_CD = Me.Invatron_CD
		clone.Eplum_CD = Me.Eplum_CD
		' The clone is returned without AcceptChanges, so its Original properties are not set from
		' these values here.
		Return clone
	End Function

End Class
