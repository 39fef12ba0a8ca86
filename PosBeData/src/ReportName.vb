' Holds one report record as eleven field values and keeps up to three copies of them: the current
' values, an Old copy used for edit and undo, and an Org baseline shown through the Original
' properties. LoadDataFromDto fills the current values through the property setters between
' StartDataLoad and EndDataLoad. It can then call AcceptChanges to copy them into the baseline.
' GetDto and GetClone read the current values back out. BeginEdit saves a snapshot and CancelEdit
' restores it, also removing a new object from its ParentList. Each setter calls
' NotifyPropertyChanged only when the stored value actually changes.
Imports GalriVik
Imports PosCommon
Public Class ReportName
	Inherits BaseBizDataObject
	'StartFullPropertyGroup
	Private m_ReportSecurity As Boolean
	Public Property ReportSecurity() As Boolean
		Get
			Return m_ReportSecurity
		End Get
		Set(ByVal value As Boolean)
			m_ReportSecurity = value
		End Set
	End Property
	'End PropertyGroup
	Public Sub New()
		MyBase.New()
		Me.LoadNew()
	End Sub
	Public Sub New(ByVal nReport_ID As Decimal?, ByVal nReport_Name_TX As String, ByVal nReport_Category_CD As String, ByVal nCreat_DT As DateTime?, ByVal nCreat_BY As String, ByVal nMod_DT As DateTime?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nDefault_YN As String, ByVal nReport_Type_CD As String, ByVal nReport_FileName_TX As String)
		' This constructor writes the backing fields directly, so no NotifyPropertyChanged calls
		' are made. The Old and Org copies stay empty, so the Original properties return Nothing
		' until AcceptChanges runs.
		MyBase.New()
		Me.m_Report_ID = nReport_ID
		Me.m_Report_Name_TX = nReport_Name_TX
		Me.m_Report_Category_CD = nReport_Category_CD
		Me.m_Creat_DT = nCreat_DT
		Me.m_Creat_BY = nCreat_BY
		Me.m_Mod_DT = nMod_DT
		Me.m_Mod_BY = nMod_BY
		Me.m_Activ_YN = nActiv_YN
		Me.m_Default_YN = nDefault_YN
		Me.m_Report_Type_CD = nReport_Type_CD
		Me.m_Report_FileName_TX = nReport_FileName_TX
	End Sub
	''' <summary>
	''' Declared Friend so code in the same assembly can set it without the property. CancelEdit
	''' uses it to take an unsaved new object out of its collection.
	''' </summary>
	Friend m_ParentList As ReportNameCollection
	Public Property ParentList As ReportNameCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As ReportNameCollection)
			m_ParentList = value
		End Set
	End Property
	Public Overrides Sub AcceptChanges()
		' Copies every current value into the baseline before the base AcceptChanges runs, so the
		' Original properties match the values accepted at that moment.
		m_OrgReport_ID = m_Report_ID
		m_OrgReport_Name_TX = m_Report_Name_TX
		m_OrgReport_Category_CD = m_Report_Category_CD
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgDefault_YN = m_Default_YN
		m_OrgReport_Type_CD = m_Report_Type_CD
		m_OrgReport_FileName_TX = m_Report_FileName_TX
		MyBase.AcceptChanges()
	End Sub
	Public Overrides Sub BeginEdit()
		' The guard stops a second BeginEdit from overwriting the first snapshot. With BeginEdit,
		' a change, BeginEdit, another change and then CancelEdit, the values from before the
		' first BeginEdit come back.
		If Not m_Editing Then
			'StartBeginEdit
			Me.m_OldReport_ID = Me.m_Report_ID
			Me.m_OldReport_Name_TX = Me.m_Report_Name_TX
			Me.m_OldReport_Category_CD = Me.m_Report_Category_CD
			Me.m_OldCreat_DT = Me.m_Creat_DT
			Me.m_OldCreat_BY = Me.m_Creat_BY
			Me.m_OldMod_DT = Me.m_Mod_DT
			Me.m_OldMod_BY = Me.m_Mod_BY
			Me.m_OldActiv_YN = Me.m_Activ_YN
			Me.m_OldDefault_YN = Me.m_Default_YN
			Me.m_OldReport_Type_CD = Me.m_Report_Type_CD
			Me.m_OldReport_FileName_TX = Me.m_Report_FileName_TX
			'End BeginEdit
		End If
		m_Editing = True
	End Sub
	Public Overrides Sub CancelEdit()
		' Values are restored only while editing. The removal below runs whether or not an edit
		' was open, so cancelling a new object that is still in a collection always detaches it.
		If m_Editing Then
			'StartCancelEdit
			Me.m_Report_ID = Me.m_OldReport_ID
			Me.m_Report_Name_TX = Me.m_OldReport_Name_TX
			Me.m_Report_Category_CD = Me.m_OldReport_Category_CD
			Me.m_Creat_DT = Me.m_OldCreat_DT
			Me.m_Creat_BY = Me.m_OldCreat_BY
			Me.m_Mod_DT = Me.m_OldMod_DT
			Me.m_Mod_BY = Me.m_OldMod_BY
			Me.m_Activ_YN = Me.m_OldActiv_YN
			Me.m_Default_YN = Me.m_OldDefault_YN
			Me.m_Report_Type_CD = Me.m_OldReport_Type_CD
			Me.m_Report_FileName_TX = Me.m_OldReport_FileName_TX
			'End CancelEdit
		End If
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub
	' Instance Property declarations
	Private m_DtoGUID As Guid
	''' <summary>
	''' Holds the last DTO passed to LoadDataFromDto or built by GetDto. Each GetDto call replaces
	''' it.
	''' </summary>
	Private m_Dto As dtoReportName
	Private m_Report_ID As Decimal?
	Private m_Report_Name_TX As String
	Private m_Report_Category_CD As String
	Private m_Creat_DT As DateTime?
	Private m_Creat_BY As String
	Private m_Mod_DT As DateTime?
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Default_YN As String
	Private m_Report_Type_CD As String
	Private m_Report_FileName_TX As String
	''' <summary>
	''' Old fields are written only by BeginEdit and read only by CancelEdit.
	''' </summary>
	Private m_OldReport_ID As Decimal?
	Private m_OldReport_Name_TX As String
	Private m_OldReport_Category_CD As String
	Private m_OldCreat_DT As DateTime?
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As DateTime?
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldDefault_YN As String
	Private m_OldReport_Type_CD As String
	Private m_OldReport_FileName_TX As String
	''' <summary>
	''' Org fields are written only by AcceptChanges and exposed unchanged by the read-only Original
	''' properties.
	''' </summary>
	Private m_OrgReport_ID As Decimal?
	Private m_OrgReport_Name_TX As String
	Private m_OrgReport_Category_CD As String
	Private m_OrgCreat_DT As DateTime?
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As DateTime?
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgDefault_YN As String
	Private m_OrgReport_Type_CD As String
	Private m_OrgReport_FileName_TX As String
	' Instance Property Definitions
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As Guid)
			m_DtoGUID = Value
		End Set
	End Property
	Public Property Report_ID() As Decimal?
		Get
			' Returns a new nullable that wraps the same value, or Nothing when the ID is unset.
			' For a value type this gives the same result as returning the field.
			If Not m_Report_ID.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Report_ID.Value)
			End If
		End Get
		Set(ByVal Value As Decimal?)
			' Three branches cover the only real changes: unset to set, set to unset, and one
			' value to a different one. With a stored 5, setting 5 matches no branch and raises
			' nothing, and setting Nothing takes the second branch. Setting Nothing when already
			' unset does nothing.
			If Value.HasValue And Not m_Report_ID.HasValue Then
				m_Report_ID = Value
				NotifyPropertyChanged("Report_ID")
			ElseIf m_Report_ID.HasValue And Not Value.HasValue Then
				m_Report_ID = Value
				NotifyPropertyChanged("Report_ID")
			ElseIf Value.HasValue AndAlso m_Report_ID.HasValue AndAlso Not Value.Equals(m_Report_ID) Then
				m_Report_ID = Value
				NotifyPropertyChanged("Report_ID")
			End If
		End Set
	End Property
	Public Property Report_Name_TX() As String
		Get
			Return m_Report_Name_TX
		End Get
		Set(ByVal Value As String)
			' String setters treat Nothing and "" as the same empty state. With the field Nothing,
			' assigning "" matches no branch, so the field stays Nothing. With the field "A",
			' assigning "" stores "" and notifies. String.Equals is ordinal and case-sensitive, so
			' changing "a" to "A" counts as a change.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Report_Name_TX) Then
				m_Report_Name_TX = Value
				NotifyPropertyChanged("Report_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Report_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Report_Name_TX = Value
				NotifyPropertyChanged("Report_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Report_Name_TX) AndAlso Not Value.Equals(m_Report_Name_TX) Then
				m_Report_Name_TX = Value
				NotifyPropertyChanged("Report_Name_TX")
			End If
		End Set
	End Property
	Public Property Report_Category_CD() As String
		Get
			Return m_Report_Category_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Report_Category_CD) Then
				m_Report_Category_CD = Value
				NotifyPropertyChanged("Report_Category_CD")
			ElseIf Not String.IsNullOrEmpty(m_Report_Category_CD) And String.IsNullOrEmpty(Value) Then
				m_Report_Category_CD = Value
				NotifyPropertyChanged("Report_Category_CD")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Report_Category_CD) AndAlso Not Value.Equals(m_Report_Category_CD) Then
				m_Report_Category_CD = Value
				NotifyPropertyChanged("Report_Category_CD")
			End If
		End Set
	End Property
	Public Property Creat_DT() As DateTime?
		Get
			If Not m_Creat_DT.HasValue Then
				Return Nothing
			Else
				Return New DateTime?(m_Creat_DT.Value)
			End If
		End Get
		Set(ByVal Value As DateTime?)
			' Nullable DateTime equality uses DateTime.Equals, which compares ticks only. Two
			' values at the same tick count but with different Kind are therefore treated as
			' equal, and the setter leaves the stored value alone.
			If Value.HasValue And Not m_Creat_DT.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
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
	Public Property Mod_DT() As DateTime?
		Get
			If Not m_Mod_DT.HasValue Then
				Return Nothing
			Else
				Return New DateTime?(m_Mod_DT.Value)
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
	''' <summary>
	''' Any non-empty string is stored here. The setter does not limit the value to particular
	''' letters.
	''' </summary>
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
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property
	Public Property Default_YN() As String
		Get
			Return m_Default_YN
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Default_YN) Then
				m_Default_YN = Value
				NotifyPropertyChanged("Default_YN")
			ElseIf Not String.IsNullOrEmpty(m_Default_YN) And String.IsNullOrEmpty(Value) Then
				m_Default_YN = Value
				NotifyPropertyChanged("Default_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Default_YN) AndAlso Not Value.Equals(m_Default_YN) Then
				m_Default_YN = Value
				NotifyPropertyChanged("Default_YN")
			End If
		End Set
	End Property
	Public Property Report_Type_CD() As String
		Get
			Return m_Report_Type_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Report_Type_CD) Then
				m_Report_Type_CD = Value
				NotifyPropertyChanged("Report_Type_CD")
			ElseIf Not String.IsNullOrEmpty(m_Report_Type_CD) And String.IsNullOrEmpty(Value) Then
				m_Report_Type_CD = Value
				NotifyPropertyChanged("Report_Type_CD")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Report_Type_CD) AndAlso Not Value.Equals(m_Report_Type_CD) Then
				m_Report_Type_CD = Value
				NotifyPropertyChanged("Report_Type_CD")
			End If
		End Set
	End Property
	Public Property Report_FileName_TX() As String
		Get
			Return m_Report_FileName_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Report_FileName_TX) Then
				m_Report_FileName_TX = Value
				NotifyPropertyChanged("Report_FileName_TX")
			ElseIf Not String.IsNullOrEmpty(m_Report_FileName_TX) And String.IsNullOrEmpty(Value) Then
				m_Report_FileName_TX = Value
				NotifyPropertyChanged("Report_FileName_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Report_FileName_TX) AndAlso Not Value.Equals(m_Report_FileName_TX) Then
				m_Report_FileName_TX = Value
				NotifyPropertyChanged("Report_FileName_TX")
			End If
		End Set
	End Property
	' Original Property Definitions
	Public ReadOnly Property OriginalReport_ID() As Decimal?
		Get
			' Returns the value as it stood at the last AcceptChanges, or Nothing if AcceptChanges
			' has never run on this object.
			Return m_OrgReport_ID
		End Get
	End Property
	Public ReadOnly Property OriginalReport_Name_TX() As String
		Get
			Return m_OrgReport_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalReport_Category_CD() As String
		Get
			Return m_OrgReport_Category_CD
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_DT() As DateTime?
		Get
			Return m_OrgCreat_DT
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property
	Public ReadOnly Property OriginalMod_DT() As DateTime?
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
	Public ReadOnly Property OriginalDefault_YN() As String
		Get
			Return m_OrgDefault_YN
		End Get
	End Property
	Public ReadOnly Property OriginalReport_Type_CD() As String
		Get
			Return m_OrgReport_Type_CD
		End Get
	End Property
	Public ReadOnly Property OriginalReport_FileName_TX() As String
		Get
			Return m_OrgReport_FileName_TX
		End Get
	End Property
	Public Overrides ReadOnly Property PkId As Object
		Get
			' Boxes Report_ID, so an unset ID gives Nothing rather than a boxed empty nullable.
			Return Report_ID
		End Get
	End Property
	Public Overloads Sub LoadDataFromDto(ByVal dto As dtoReportName)
		' The one-argument overload always accepts the loaded values as the new baseline.
		Me.LoadDataFromDto(dto, True)
	End Sub
	Public Overloads Sub LoadDataFromDto(ByVal dto As dtoReportName, ByVal Accept As Boolean)
		' The dto must not be Nothing, because its members are read without a check. Values go
		' through the property setters, so the setter rules apply: a DTO field of "" leaves an
		' existing Nothing untouched, while a DTO field of Nothing clears a stored value.
		StartDataLoad()
		m_Dto = dto
		'StartLoadFromDto()
		Me.DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		Me.Report_ID = dto.Report_ID
		Me.Report_Name_TX = dto.Report_Name_TX
		Me.Report_Category_CD = dto.Report_Category_CD
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Default_YN = dto.Default_YN
		Me.Report_Type_CD = dto.Report_Type_CD
		Me.Report_FileName_TX = dto.Report_FileName_TX
		'End LoadFromDto
		EndDataLoad()
		' AcceptChanges runs after EndDataLoad so the baseline holds the loaded values. Passing
		' False leaves the earlier Org values in place. Child DTOs are loaded in both cases, after
		' this step.
		If Accept Then AcceptChanges()
		LoadDataInChildDtos()
	End Sub
	Public Function GetDto() As dtoReportName
		' Each call builds a new DTO rather than reusing an earlier one. IsInserted takes
		' priority: an inserted object gets IsInserted set to True, and HasChanges is not set on
		' the DTO even when there are changes. GetChildDtos runs only after all fields have been
		' copied.
		m_Dto = New dtoReportName
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If
		m_Dto.Report_ID = Me.Report_ID
		m_Dto.Report_Name_TX = Me.Report_Name_TX
		m_Dto.Report_Category_CD = Me.Report_Category_CD
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Default_YN = Me.Default_YN
		m_Dto.Report_Type_CD = Me.Report_Type_CD
		m_Dto.Report_FileName_TX = Me.Report_FileName_TX
		GetChildDtos()
		Return m_Dto
	End Function
	Public Function GetClone() As ReportName
		' The clone starts from the parameterless constructor and gets a new DtoGUID, so its DTO
		' identity differs from the source. Field values go through the setters, and Report_ID is
		' copied as well, so the clone returns the same PkId. ReportSecurity, ParentList,
		' IsDeleted and the Org baseline are not copied.
		Dim Clone As New ReportName
		Clone.DtoGUID = Guid.NewGuid()
		Clone.Report_ID = Me.Report_ID
		Clone.Report_Name_TX = Me.Report_Name_TX
		Clone.Report_Category_CD = Me.Report_Category_CD
		Clone.Creat_DT = Me.Creat_DT
		Clone.Creat_BY = Me.Creat_BY
		Clone.Mod_DT = Me.Mod_DT
		Clone.Mod_BY = Me.Mod_BY
		Clone.Activ_YN = Me.Activ_YN
		Clone.Default_YN = Me.Default_YN
		Clone.Report_Type_CD = Me.Report_Type_CD
		Clone.Report_FileName_TX = Me.Report_FileName_TX
		Return Clone
	End Function
End Class
