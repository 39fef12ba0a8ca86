''' <summary>
''' Holds one punches-report row as an editable business object that keeps three copies of each
''' column. The three copies are the current value, an edit snapshot that BeginEdit takes and
''' CancelEdit restores, and a baseline that AcceptChanges sets and the Original properties return.
''' Rows normally arrive through LoadDataFromDto, which writes through the change-detecting setters
''' and by default accepts the result. They leave through GetDto, which builds a fresh transfer
''' object flagged as inserted or changed. GetClone copies current values into a new instance with
''' its own GUID, and PkId reports Punch_ID as the row key.
''' </summary>
Public Class V_PunchesListReport
	Inherits GalriVik.BaseBizDataObject
	Private m_DtoGUID As Guid
	''' <summary>
	''' Last transfer object received by LoadDataFromDto or built by GetDto; each GetDto call
	''' replaces it with a new instance.
	''' </summary>
	Private m_Dto As PosCommon.dtoV_PunchesListReport
	Private m_Punch_DT As Nullable(Of Date)
	Private m_userid As Nullable(Of Decimal)
	Private m_UserNum As String
	Private m_UserName As String
	Private m_Name As String
	Private m_Ref_Punch_CD As String
	Private m_Ref_Punch_Type_CD As String
	Private m_Ref_Punch_Type_Name_TX As String
	Private m_Punch_ID As Nullable(Of Decimal)
	Private m_Mod_DT As Nullable(Of Date)
	''' <summary>
	''' Edit snapshot: the m_Old fields are filled by the first BeginEdit of an edit session and
	''' copied back by CancelEdit.
	''' </summary>
	Private m_OldPunch_DT As Nullable(Of Date)
	Private m_Olduserid As Nullable(Of Decimal)
	Private m_OldUserNum As String
	Private m_OldUserName As String
	Private m_OldName As String
	Private m_OldRef_Punch_CD As String
	Private m_OldRef_Punch_Type_CD As String
	Private m_OldRef_Punch_Type_Name_TX As String
	Private m_OldPunch_ID As Nullable(Of Decimal)
	Private m_OldMod_DT As Nullable(Of Date)
	''' <summary>
	''' Accepted baseline: the m_Org fields change only in AcceptChanges and are what the Original
	''' properties return, so they stay Nothing until the first AcceptChanges.
	''' </summary>
	Private m_OrgPunch_DT As Nullable(Of Date)
	Private m_Orguserid As Nullable(Of Decimal)
	Private m_OrgUserNum As String
	Private m_OrgUserName As String
	Private m_OrgName As String
	Private m_OrgRef_Punch_CD As String
	Private m_OrgRef_Punch_Type_CD As String
	Private m_OrgRef_Punch_Type_Name_TX As String
	Private m_OrgPunch_ID As Nullable(Of Decimal)
	Private m_OrgMod_DT As Nullable(Of Date)
	''' <summary>
	''' Collection holding this row; CancelEdit removes a new row from it, and it stays Nothing
	''' unless set through ParentList or by code in the same assembly.
	''' </summary>
	Friend m_ParentList As V_PunchesListReportCollection
	Public Sub New()
		LoadNew
	End Sub
	''' <summary>
	''' Writes the fields directly instead of through the property setters, so no change
	''' notifications are raised and LoadNew is not called. The Original and snapshot fields stay
	''' Nothing until AcceptChanges or BeginEdit runs.
	''' </summary>
	Public Sub New(ByVal nPunch_DT As Nullable(Of Date), ByVal nuserid As Nullable(Of Decimal), ByVal nUserNum As String, ByVal nUserName As String, ByVal nName As String, ByVal nRef_Punch_CD As String, ByVal nRef_Punch_Type_CD As String, ByVal nRef_Punch_Type_Name_TX As String, ByVal nPunch_ID As Nullable(Of Decimal), ByVal nMod_DT As Nullable(Of Date))
		m_Punch_DT = nPunch_DT
		m_userid = nuserid
		m_UserNum = nUserNum
		m_UserName = nUserName
		m_Name = nName
		m_Ref_Punch_CD = nRef_Punch_CD
		m_Ref_Punch_Type_CD = nRef_Punch_Type_CD
		m_Ref_Punch_Type_Name_TX = nRef_Punch_Type_Name_TX
		m_Punch_ID = nPunch_ID
		m_Mod_DT = nMod_DT
	End Sub
	Public Property ParentList() As V_PunchesListReportCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_PunchesListReportCollection)
			m_ParentList = Value
		End Set
	End Property
	''' <summary>
	''' Copies every current column into its m_Org field before the base accept step, so afterwards
	''' the Original properties report exactly the values just accepted.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgPunch_DT = m_Punch_DT
		m_Orguserid = m_userid
		m_OrgUserNum = m_UserNum
		m_OrgUserName = m_UserName
		m_OrgName = m_Name
		m_OrgRef_Punch_CD = m_Ref_Punch_CD
		m_OrgRef_Punch_Type_CD = m_Ref_Punch_Type_CD
		m_OrgRef_Punch_Type_Name_TX = m_Ref_Punch_Type_Name_TX
		m_OrgPunch_ID = m_Punch_ID
		m_OrgMod_DT = m_Mod_DT
		MyBase.AcceptChanges
	End Sub
	Public Overrides Sub BeginEdit()
		' The snapshot is taken only when no edit is open, so a second BeginEdit before CancelEdit
		' keeps the values from the first call rather than the partly edited ones.
		If (Not(Me.m_Editing)) Then
			Me.m_OldPunch_DT = Me.m_Punch_DT
			Me.m_Olduserid = Me.m_userid
			Me.m_OldUserNum = Me.m_UserNum
			Me.m_OldUserName = Me.m_UserName
			Me.m_OldName = Me.m_Name
			Me.m_OldRef_Punch_CD = Me.m_Ref_Punch_CD
			Me.m_OldRef_Punch_Type_CD = Me.m_Ref_Punch_Type_CD
			Me.m_OldRef_Punch_Type_Name_TX = Me.m_Ref_Punch_Type_Name_TX
			Me.m_OldPunch_ID = Me.m_Punch_ID
			Me.m_OldMod_DT = Me.m_Mod_DT
		End If
		Me.m_Editing = True
	End Sub
	Public Overrides Sub CancelEdit()
		' Restores the fields directly rather than through the setters, so rolling back raises no
		' property change notifications.
		If Me.m_Editing Then
			Me.m_Punch_DT = Me.m_OldPunch_DT
			Me.m_userid = Me.m_Olduserid
			Me.m_UserNum = Me.m_OldUserNum
			Me.m_UserName = Me.m_OldUserName
			Me.m_Name = Me.m_OldName
			Me.m_Ref_Punch_CD = Me.m_OldRef_Punch_CD
			Me.m_Ref_Punch_Type_CD = Me.m_OldRef_Punch_Type_CD
			Me.m_Ref_Punch_Type_Name_TX = Me.m_OldRef_Punch_Type_Name_TX
			Me.m_Punch_ID = Me.m_OldPunch_ID
			Me.m_Mod_DT = Me.m_OldMod_DT
		End If
		' This test sits outside the m_Editing check, so a new row that has a parent list is
		' removed from it on any CancelEdit call, even one with no open edit.
		If (m_NewObject And (Not(Me.m_ParentList) Is Nothing)) Then
			Me.m_ParentList.Remove(Me)
		End If
		Me.m_Editing = False
	End Sub
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As Guid)
			m_DtoGUID = Value
		End Set
	End Property
	Public Property Punch_DT() As Nullable(Of Date)
		Get
			' Returns an empty Nullable when nothing is held and otherwise one wrapping the same
			' date, so callers see the stored value unchanged.
			If (Not(m_Punch_DT.HasValue)) Then
				Return New Nullable(Of Date)
			Else
				Return New Nullable(Of Date)(m_Punch_DT.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Date))
			' The three tests together assign and notify only on a real change: Nothing to a date,
			' a date to Nothing, or two different dates. Setting the same date again, or Nothing
			' over Nothing, does nothing.
			If (Value.HasValue And (Not(m_Punch_DT.HasValue))) Then
				m_Punch_DT = Value
				Me.NotifyPropertyChanged("Punch_DT")
				Return
			End If
			If (m_Punch_DT.HasValue And (Not(Value.HasValue))) Then
				m_Punch_DT = Value
				Me.NotifyPropertyChanged("Punch_DT")
				Return
			End If
			' Equals on the two Nullable values compares the wrapped dates, so 10:00 replaced by
			' 10:00 is skipped while 10:00 replaced by 10:01 notifies.
			If ((Value.HasValue AndAlso m_Punch_DT.HasValue) AndAlso (Not(Value.Equals(m_Punch_DT)))) Then
				m_Punch_DT = Value
				Me.NotifyPropertyChanged("Punch_DT")
			End If
		End Set
	End Property
	Public Property userid() As Nullable(Of Decimal)
		Get
			If (Not(m_userid.HasValue)) Then
				Return New Nullable(Of Decimal)
			Else
				Return New Nullable(Of Decimal)(m_userid.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If (Value.HasValue And (Not(m_userid.HasValue))) Then
				m_userid = Value
				Me.NotifyPropertyChanged("userid")
				Return
			End If
			If (m_userid.HasValue And (Not(Value.HasValue))) Then
				m_userid = Value
				Me.NotifyPropertyChanged("userid")
				Return
			End If
			If ((Value.HasValue AndAlso m_userid.HasValue) AndAlso (Not(Value.Equals(m_userid)))) Then
				m_userid = Value
				Me.NotifyPropertyChanged("userid")
			End If
		End Set
	End Property
	Public Property UserNum() As String
		Get
			Return m_UserNum
		End Get
		Set(ByVal Value As String)
			' String.IsNullOrEmpty treats Nothing and an empty string alike, so assigning an empty
			' string over Nothing matches none of the three tests and the field stays Nothing with
			' no notification.
			If ((Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_UserNum))) Then
				m_UserNum = Value
				Me.NotifyPropertyChanged("UserNum")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(m_UserNum)) And String.IsNullOrEmpty(Value))) Then
				m_UserNum = Value
				Me.NotifyPropertyChanged("UserNum")
				Return
			End If
			' String.Equals here is ordinal and case-sensitive, so changing "a" to "A" stores the
			' new value and notifies.
			If ((Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(m_UserNum))) AndAlso (Not(Value.Equals(m_UserNum)))) Then
				m_UserNum = Value
				Me.NotifyPropertyChanged("UserNum")
			End If
		End Set
	End Property
	Public Property UserName() As String
		Get
			Return m_UserName
		End Get
		Set(ByVal Value As String)
			If ((Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_UserName))) Then
				m_UserName = Value
				Me.NotifyPropertyChanged("UserName")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(m_UserName)) And String.IsNullOrEmpty(Value))) Then
				m_UserName = Value
				Me.NotifyPropertyChanged("UserName")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(m_UserName))) AndAlso (Not(Value.Equals(m_UserName)))) Then
				m_UserName = Value
				Me.NotifyPropertyChanged("UserName")
			End If
		End Set
	End Property
	Public Property Name() As String
		Get
			Return m_Name
		End Get
		Set(ByVal Value As String)
			If ((Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Name))) Then
				m_Name = Value
				Me.NotifyPropertyChanged("Name")
				Return
			End If
			' Clearing a set name to either Nothing or an empty string goes through this branch
			' and stores exactly the value passed.
			If ((Not(String.IsNullOrEmpty(m_Name)) And String.IsNullOrEmpty(Value))) Then
				m_Name = Value
				Me.NotifyPropertyChanged("Name")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(m_Name))) AndAlso (Not(Value.Equals(m_Name)))) Then
				m_Name = Value
				Me.NotifyPropertyChanged("Name")
			End If
		End Set
	End Property
	Public Property Ref_Punch_CD() As String
		Get
			Return m_Ref_Punch_CD
		End Get
		Set(ByVal Value As String)
			If ((Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ref_Punch_CD))) Then
				m_Ref_Punch_CD = Value
				Me.NotifyPropertyChanged("Ref_Punch_CD")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(m_Ref_Punch_CD)) And String.IsNullOrEmpty(Value))) Then
				m_Ref_Punch_CD = Value
				Me.NotifyPropertyChanged("Ref_Punch_CD")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(m_Ref_Punch_CD))) AndAlso (Not(Value.Equals(m_Ref_Punch_CD)))) Then
				m_Ref_Punch_CD = Value
				Me.NotifyPropertyChanged("Ref_Punch_CD")
			End If
		End Set
	End Property
	Public Property Ref_Punch_Type_CD() As String
		Get
			Return m_Ref_Punch_Type_CD
		End Get
		Set(ByVal Value As String)
			If ((Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ref_Punch_Type_CD))) Then
				m_Ref_Punch_Type_CD = Value
				Me.NotifyPropertyChanged("Ref_Punch_Type_CD")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(m_Ref_Punch_Type_CD)) And String.IsNullOrEmpty(Value))) Then
				m_Ref_Punch_Type_CD = Value
				Me.NotifyPropertyChanged("Ref_Punch_Type_CD")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(m_Ref_Punch_Type_CD))) AndAlso (Not(Value.Equals(m_Ref_Punch_Type_CD)))) Then
				m_Ref_Punch_Type_CD = Value
				Me.NotifyPropertyChanged("Ref_Punch_Type_CD")
			End If
		End Set
	End Property
	Public Property Ref_Punch_Type_Name_TX() As String
		Get
			Return m_Ref_Punch_Type_Name_TX
		End Get
		Set(ByVal Value As String)
			If ((Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ref_Punch_Type_Name_TX))) Then
				m_Ref_Punch_Type_Name_TX = Value
				Me.NotifyPropertyChanged("Ref_Punch_Type_Name_TX")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(m_Ref_Punch_Type_Name_TX)) And String.IsNullOrEmpty(Value))) Then
				m_Ref_Punch_Type_Name_TX = Value
				Me.NotifyPropertyChanged("Ref_Punch_Type_Name_TX")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(m_Ref_Punch_Type_Name_TX))) AndAlso (Not(Value.Equals(m_Ref_Punch_Type_Name_TX)))) Then
				m_Ref_Punch_Type_Name_TX = Value
				Me.NotifyPropertyChanged("Ref_Punch_Type_Name_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' This value is also what PkId returns, so changing it changes the key the row reports.
	''' </summary>
	Public Property Punch_ID() As Nullable(Of Decimal)
		Get
			If (Not(m_Punch_ID.HasValue)) Then
				Return New Nullable(Of Decimal)
			Else
				Return New Nullable(Of Decimal)(m_Punch_ID.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If (Value.HasValue And (Not(m_Punch_ID.HasValue))) Then
				m_Punch_ID = Value
				Me.NotifyPropertyChanged("Punch_ID")
				Return
			End If
			If (m_Punch_ID.HasValue And (Not(Value.HasValue))) Then
				m_Punch_ID = Value
				Me.NotifyPropertyChanged("Punch_ID")
				Return
			End If
			If ((Value.HasValue AndAlso m_Punch_ID.HasValue) AndAlso (Not(Value.Equals(m_Punch_ID)))) Then
				m_Punch_ID = Value
				Me.NotifyPropertyChanged("Punch_ID")
			End If
		End Set
	End Property
	Public Property Mod_DT() As Nullable(Of Date)
		Get
			If (Not(m_Mod_DT.HasValue)) Then
				Return New Nullable(Of Date)
			Else
				Return New Nullable(Of Date)(m_Mod_DT.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Date))
			If (Value.HasValue And (Not(m_Mod_DT.HasValue))) Then
				m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
				Return
			End If
			If (m_Mod_DT.HasValue And (Not(Value.HasValue))) Then
				m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
				Return
			End If
			If ((Value.HasValue AndAlso m_Mod_DT.HasValue) AndAlso (Not(Value.Equals(m_Mod_DT)))) Then
				m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property
	''' <summary>
	''' Returns the baseline from the last AcceptChanges, not the value at BeginEdit, so comparing
	''' it with Punch_DT shows every change since the last load or accept, including changes inside
	''' an open edit.
	''' </summary>
	Public ReadOnly Property OriginalPunch_DT() As Nullable(Of Date)
		Get
			Return m_OrgPunch_DT
		End Get
	End Property
	Public ReadOnly Property Originaluserid() As Nullable(Of Decimal)
		Get
			Return m_Orguserid
		End Get
	End Property
	Public ReadOnly Property OriginalUserNum() As String
		Get
			Return m_OrgUserNum
		End Get
	End Property
	Public ReadOnly Property OriginalUserName() As String
		Get
			Return m_OrgUserName
		End Get
	End Property
	Public ReadOnly Property OriginalName() As String
		Get
			Return m_OrgName
		End Get
	End Property
	Public ReadOnly Property OriginalRef_Punch_CD() As String
		Get
			Return m_OrgRef_Punch_CD
		End Get
	End Property
	Public ReadOnly Property OriginalRef_Punch_Type_CD() As String
		Get
			Return m_OrgRef_Punch_Type_CD
		End Get
	End Property
	Public ReadOnly Property OriginalRef_Punch_Type_Name_TX() As String
		Get
			Return m_OrgRef_Punch_Type_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalPunch_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgPunch_ID
		End Get
	End Property
	Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
		Get
			Return m_OrgMod_DT
		End Get
	End Property
	''' <summary>
	''' Reports Punch_ID as the key, which is Nothing while Punch_ID holds no value.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Punch_ID
		End Get
	End Property
	''' <summary>
	''' Loads and accepts in one step, so the loaded values become the Original baseline.
	''' </summary>
	Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PunchesListReport)
		LoadDataFromDto(dto, True)
	End Sub
	Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PunchesListReport, ByVal Accept As Boolean)
		Me.StartDataLoad
		Me.m_Dto = dto
		' The dto's members are read without a check, so passing Nothing raises a
		' NullReferenceException here, after m_Dto has already been set to Nothing.
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		' Each column goes through its setter, so the change tests still apply; for example, an
		' empty UserNum in the dto leaves a field that is Nothing as Nothing.
		Me.Punch_DT = dto.Punch_DT
		Me.userid = dto.userid
		Me.UserNum = dto.UserNum
		Me.UserName = dto.UserName
		Me.Name = dto.Name
		Me.Ref_Punch_CD = dto.Ref_Punch_CD
		Me.Ref_Punch_Type_CD = dto.Ref_Punch_Type_CD
		Me.Ref_Punch_Type_Name_TX = dto.Ref_Punch_Type_Name_TX
		Me.Punch_ID = dto.Punch_ID
		Me.Mod_DT = dto.Mod_DT
		Me.EndDataLoad
		' Acceptance runs after EndDataLoad so the baseline is taken from the fully loaded values.
		' With Accept False, the m_Org fields keep their earlier contents.
		If Accept Then
			Me.AcceptChanges
		End If
		Me.LoadDataInChildDtos
	End Sub
	''' <summary>
	''' Builds a new transfer object on every call and keeps it in m_Dto, copying the current values
	''' rather than the Original ones.
	''' </summary>
	Public Function GetDto() As PosCommon.dtoV_PunchesListReport
		Me.m_Dto = New PosCommon.dtoV_PunchesListReport
		Me.m_Dto.DtoGUID = Me.DtoGUID
		Me.m_Dto.IsDeleted = Me.IsDeleted
		' IsInserted takes priority over HasChanges, so an inserted row is sent with only
		' IsInserted set even when it also has changes; a row that is neither inserted nor changed
		' sets neither flag.
		If Me.IsInserted Then
			Me.m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			Me.m_Dto.HasChanges = True
		End If
		Me.m_Dto.Punch_DT = Me.Punch_DT
		Me.m_Dto.userid = Me.userid
		Me.m_Dto.UserNum = Me.UserNum
		Me.m_Dto.UserName = Me.UserName
		Me.m_Dto.Name = Me.Name
		Me.m_Dto.Ref_Punch_CD = Me.Ref_Punch_CD
		Me.m_Dto.Ref_Punch_Type_CD = Me.Ref_Punch_Type_CD
		Me.m_Dto.Ref_Punch_Type_Name_TX = Me.Ref_Punch_Type_Name_TX
		Me.m_Dto.Punch_ID = Me.Punch_ID
		Me.m_Dto.Mod_DT = Me.Mod_DT
		' Child dtos are gathered only after all columns are copied, just before the dto is
		' returned.
		Me.GetChildDtos
		Return Me.m_Dto
	End Function
	''' <summary>
	''' The clone is built with the parameterless constructor, and its values are set through the
	''' setters. It gets a fresh GUID rather than the source's. IsDeleted, ParentList and the
	''' Original and snapshot fields are not copied.
	''' </summary>
	Public Function GetClone() As V_PunchesListReport
		Dim dtoClone As V_PunchesListReport = New V_PunchesListReport
		dtoClone.DtoGUID = Guid.NewGuid
		dtoClone.Punch_DT = Me.Punch_DT
		dtoClone.userid = Me.userid
		dtoClone.UserNum = Me.UserNum
		dtoClone.UserName = Me.UserName
		dtoClone.Name = Me.Name
		dtoClone.Ref_Punch_CD = Me.Ref_Punch_CD
		dtoClone.Ref_Punch_Type_CD = Me.Ref_Punch_Type_CD
		dtoClone.Ref_Punch_Type_Name_TX = Me.Ref_Punch_Type_Name_TX
		dtoClone.Punch_ID = Me.Punch_ID
		dtoClone.Mod_DT = Me.Mod_DT
		Return dtoClone
	End Function
End Class
