' Holds one row of a punch audit report view as a bindable object with three copies of every
' field: the current value, an edit snapshot (m_Old*) and an accepted snapshot (m_Org*, exposed as
' Original*). Values arrive through the full constructor or through LoadDataFromDto, which routes
' them through the property setters between StartDataLoad and EndDataLoad and then, by default,
' accepts them as the original state. BeginEdit and CancelEdit give a single level of rollback
' using the m_Old* fields, and CancelEdit also detaches the row from its parent collection when
' m_NewObject is set. GetDto and GetClone copy the current values out again, to a fresh DTO or to
' a new object with its own DtoGUID.
Imports Newtonsoft.Json
Imports PosCommon

Partial Public Class V_PunchAuditReport
    Inherits GalriVik.BaseBizDataObject
    Public Property Init_Punch_DT As DateTime

	''' <summary>
	''' Parameterless constructor used by GetClone's object initializer; all setup is handed to the
	''' base LoadNew before any property is assigned.
	''' </summary>
	Sub New()
		LoadNew()
	End Sub

	''' <summary>
	''' Writes every argument straight into its backing field, so no setter logic or
	''' NotifyPropertyChanged runs. LoadNew and AcceptChanges are not called, so the Original*
	''' properties stay Nothing until AcceptChanges is called separately.
	''' </summary>
	Sub New(nPunch_ID As Decimal?, nActiv_YN As String, nPunch_DT As DateTime?, nuserid As Decimal?, nUserNum As String, nUserName As String, nName As String, nRef_Punch_CD As String, nRef_Punch_Type_CD As String, nRef_Punch_Type_Name_TX As String, nMod_DT As DateTime?, nMod_Client_DT As DateTime?, nMod_UTC_DT As DateTime?, nMod_BY_User As String, nMod_BY As String, nClient_TX As String, nClient_Address_TX As String, nChange_From_ID As Decimal?, nOld_Punch_DT As DateTime?, nOld_Ref_Punch_CD As String, nOld_Ref_Punch_Type_Name_TX As String, nOld_Ref_Punch_Type_CD As String, nHour_Diff As Decimal?)
		m_Punch_ID = nPunch_ID
		m_Activ_YN = nActiv_YN
		m_Punch_DT = nPunch_DT
		m_userid = nuserid
		m_UserNum = nUserNum
		m_UserName = nUserName
		m_Name = nName
		m_Ref_Punch_CD = nRef_Punch_CD
		m_Ref_Punch_Type_CD = nRef_Punch_Type_CD
		m_Ref_Punch_Type_Name_TX = nRef_Punch_Type_Name_TX
		m_Mod_DT = nMod_DT
		m_Mod_Client_DT = nMod_Client_DT
		m_Mod_UTC_DT = nMod_UTC_DT
		m_Mod_BY_User = nMod_BY_User
		m_Mod_BY = nMod_BY
		m_Client_TX = nClient_TX
		m_Client_Address_TX = nClient_Address_TX
		m_Change_From_ID = nChange_From_ID
		m_Old_Punch_DT = nOld_Punch_DT
		m_Old_Ref_Punch_CD = nOld_Ref_Punch_CD
		m_Old_Ref_Punch_Type_Name_TX = nOld_Ref_Punch_Type_Name_TX
		m_Old_Ref_Punch_Type_CD = nOld_Ref_Punch_Type_CD
		m_Hour_Diff = nHour_Diff
	End Sub

	''' <summary>
	''' Back-reference to the owning collection; CancelEdit uses it to remove a new row from that
	''' collection.
	''' </summary>
	Friend m_ParentList As V_PunchAuditReportCollection
	''' <summary>
	''' Excluded from JSON so that serializing a row does not also serialize the collection holding
	''' it.
	''' </summary>
	<JsonIgnore>
	Public Property ParentList() As V_PunchAuditReportCollection
		Get
			Return m_ParentList
		End Get
		Set(Value As V_PunchAuditReportCollection)
			m_ParentList = Value
		End Set
	End Property

	''' <summary>
	''' Copies every current value into the m_Org* fields that back the Original* properties, and
	''' only then calls the base AcceptChanges. DtoGUID and IsDeleted are not snapshotted. After
	''' this call, each Original* property equals its current counterpart until a setter changes one
	''' side.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgPunch_ID = m_Punch_ID
		m_OrgActiv_YN = m_Activ_YN
		m_OrgPunch_DT = m_Punch_DT
		m_Orguserid = m_userid
		m_OrgUserNum = m_UserNum
		m_OrgUserName = m_UserName
		m_OrgName = m_Name
		m_OrgRef_Punch_CD = m_Ref_Punch_CD
		m_OrgRef_Punch_Type_CD = m_Ref_Punch_Type_CD
		m_OrgRef_Punch_Type_Name_TX = m_Ref_Punch_Type_Name_TX
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_Client_DT = m_Mod_Client_DT
		m_OrgMod_UTC_DT = m_Mod_UTC_DT
		m_OrgMod_BY_User = m_Mod_BY_User
		m_OrgMod_BY = m_Mod_BY
		m_OrgClient_TX = m_Client_TX
		m_OrgClient_Address_TX = m_Client_Address_TX
		m_OrgChange_From_ID = m_Change_From_ID
		m_OrgOld_Punch_DT = m_Old_Punch_DT
		m_OrgOld_Ref_Punch_CD = m_Old_Ref_Punch_CD
		m_OrgOld_Ref_Punch_Type_Name_TX = m_Old_Ref_Punch_Type_Name_TX
		m_OrgOld_Ref_Punch_Type_CD = m_Old_Ref_Punch_Type_CD
		m_OrgHour_Diff = m_Hour_Diff
		' The base call runs after the snapshot, so anything it does already sees the Original*
		' values matching the current ones.
		MyBase.AcceptChanges()
	End Sub

	''' <summary>
	''' Edit snapshot filled by BeginEdit and restored by CancelEdit; it is separate from the m_Org*
	''' accepted snapshot. Fields whose names already begin with Old_ get the doubled prefix
	''' m_OldOld_.
	''' </summary>
	Dim m_OldPunch_ID As Decimal?
	Dim m_OldActiv_YN As String
	Dim m_OldPunch_DT As DateTime?
	Dim m_Olduserid As Decimal?
	Dim m_OldUserNum As String
	Dim m_OldUserName As String
	Dim m_OldName As String
	Dim m_OldRef_Punch_CD As String
	Dim m_OldRef_Punch_Type_CD As String
	Dim m_OldRef_Punch_Type_Name_TX As String
	Dim m_OldMod_DT As DateTime?
	Dim m_OldMod_Client_DT As DateTime?
	Dim m_OldMod_UTC_DT As DateTime?
	Dim m_OldMod_BY_User As String
	Dim m_OldMod_BY As String
	Dim m_OldClient_TX As String
	Dim m_OldClient_Address_TX As String
	Dim m_OldChange_From_ID As Decimal?
	Dim m_OldOld_Punch_DT As DateTime?
	Dim m_OldOld_Ref_Punch_CD As String
	Dim m_OldOld_Ref_Punch_Type_Name_TX As String
	Dim m_OldOld_Ref_Punch_Type_CD As String
	Dim m_OldHour_Diff As Decimal?

	''' <summary>
	''' The snapshot is taken only when no edit is in progress, so repeated BeginEdit calls keep the
	''' first snapshot. For example: BeginEdit with Name "A", set Name to "B", call BeginEdit again,
	''' then CancelEdit, and Name is back to "A", not "B".
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not m_Editing Then
			m_OldPunch_ID = m_Punch_ID
			m_OldActiv_YN = m_Activ_YN
			m_OldPunch_DT = m_Punch_DT
			m_Olduserid = m_userid
			m_OldUserNum = m_UserNum
			m_OldUserName = m_UserName
			m_OldName = m_Name
			m_OldRef_Punch_CD = m_Ref_Punch_CD
			m_OldRef_Punch_Type_CD = m_Ref_Punch_Type_CD
			m_OldRef_Punch_Type_Name_TX = m_Ref_Punch_Type_Name_TX
			m_OldMod_DT = m_Mod_DT
			m_OldMod_Client_DT = m_Mod_Client_DT
			m_OldMod_UTC_DT = m_Mod_UTC_DT
			m_OldMod_BY_User = m_Mod_BY_User
			m_OldMod_BY = m_Mod_BY
			m_OldClient_TX = m_Client_TX
			m_OldClient_Address_TX = m_Client_Address_TX
			m_OldChange_From_ID = m_Change_From_ID
			m_OldOld_Punch_DT = m_Old_Punch_DT
			m_OldOld_Ref_Punch_CD = m_Old_Ref_Punch_CD
			m_OldOld_Ref_Punch_Type_Name_TX = m_Old_Ref_Punch_Type_Name_TX
			m_OldOld_Ref_Punch_Type_CD = m_Old_Ref_Punch_Type_CD
			m_OldHour_Diff = m_Hour_Diff
		End If
		' Set after the snapshot on every call, including calls that skipped the copy because an
		' edit was already open.
		m_Editing = True
	End Sub

	''' <summary>
	''' Restores the m_Old* snapshot only while an edit is open. The restore writes the backing
	''' fields directly, so the setters are skipped and no NotifyPropertyChanged is raised for the
	''' values that change back.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			m_Punch_ID = m_OldPunch_ID
			m_Activ_YN = m_OldActiv_YN
			m_Punch_DT = m_OldPunch_DT
			m_userid = m_Olduserid
			m_UserNum = m_OldUserNum
			m_UserName = m_OldUserName
			m_Name = m_OldName
			m_Ref_Punch_CD = m_OldRef_Punch_CD
			m_Ref_Punch_Type_CD = m_OldRef_Punch_Type_CD
			m_Ref_Punch_Type_Name_TX = m_OldRef_Punch_Type_Name_TX
			m_Mod_DT = m_OldMod_DT
			m_Mod_Client_DT = m_OldMod_Client_DT
			m_Mod_UTC_DT = m_OldMod_UTC_DT
			m_Mod_BY_User = m_OldMod_BY_User
			m_Mod_BY = m_OldMod_BY
			m_Client_TX = m_OldClient_TX
			m_Client_Address_TX = m_OldClient_Address_TX
			m_Change_From_ID = m_OldChange_From_ID
			m_Old_Punch_DT = m_OldOld_Punch_DT
			m_Old_Ref_Punch_CD = m_OldOld_Ref_Punch_CD
			m_Old_Ref_Punch_Type_Name_TX = m_OldOld_Ref_Punch_Type_Name_TX
			m_Old_Ref_Punch_Type_CD = m_OldOld_Ref_Punch_Type_CD
			m_Hour_Diff = m_OldHour_Diff
		End If
		' This check runs whether or not an edit was open, so a CancelEdit on a row with
		' m_NewObject set removes it from ParentList even without a prior BeginEdit. When
		' ParentList is Nothing, the removal is skipped.
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If
		' Closes the edit, so the next BeginEdit takes a fresh snapshot.
		m_Editing = False
	End Sub

	''' <summary>
	''' Links this object to its DTO: LoadDataFromDto copies it in, GetDto copies it out, and
	''' GetClone replaces it with a new Guid. Setting it raises no change notification, and no
	''' snapshot method touches it.
	''' </summary>
	Private m_DtoGUID As System.Guid
	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As System.Guid)
			m_DtoGUID = value
		End Set
	End Property

	''' <summary>
	''' Holds the DTO last passed to LoadDataFromDto or last built by GetDto; each GetDto call
	''' replaces it.
	''' </summary>
	Private m_Dto As dtoV_PunchAuditReport
	Private m_Punch_ID As Decimal?
	Public Property Punch_ID() As Decimal?
		Get
			' Returns Nothing when the field has no value, otherwise the same value rewrapped as a
			' nullable; the result equals m_Punch_ID in both cases.
			Punch_ID = If(m_Punch_ID.HasValue = False, CType(Nothing, Decimal?), CType(m_Punch_ID.Value, Decimal?))
		End Get
		Set(value As Decimal?)
			' Each nullable setter has three branches: Nothing to a value, a value to Nothing, and
			' a value to a different value. Each branch stores the value and raises
			' NotifyPropertyChanged. When both sides are Nothing or the values are equal, nothing
			' is stored and nothing is raised, so setting 5 over 5 stays silent.
			If value.HasValue And Not m_Punch_ID.HasValue Then
				m_Punch_ID = value
				NotifyPropertyChanged("Punch_ID")
			ElseIf m_Punch_ID.HasValue And Not value.HasValue Then
				m_Punch_ID = value
				NotifyPropertyChanged("Punch_ID")
			ElseIf value.HasValue AndAlso m_Punch_ID.HasValue AndAlso value.Equals(m_Punch_ID) = False Then
				m_Punch_ID= value
				NotifyPropertyChanged("Punch_ID")
			End If
		End Set
	End Property

	Private m_Activ_YN As String
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(value As String)
			' String setters treat Nothing and "" as the same empty state. Assigning "" to a field
			' holding Nothing matches no branch and the field stays Nothing. Assigning "" over "Y"
			' takes the second branch and stores "". The comparison in the third branch is ordinal
			' and case-sensitive, so "y" replacing "Y" counts as a change.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso value.Equals(m_Activ_YN) = False Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

	Private m_Punch_DT As DateTime?
	Public Property Punch_DT() As DateTime?
		Get
			Punch_DT = If(m_Punch_DT.HasValue = False, CType(Nothing, DateTime?), CType(m_Punch_DT.Value, DateTime?))
		End Get
		Set(value As DateTime?)
			' Same three-branch pattern as Punch_ID, applied to a nullable DateTime.
			If value.HasValue And Not m_Punch_DT.HasValue Then
				m_Punch_DT = value
				NotifyPropertyChanged("Punch_DT")
			ElseIf m_Punch_DT.HasValue And Not value.HasValue Then
				m_Punch_DT = value
				NotifyPropertyChanged("Punch_DT")
			ElseIf value.HasValue AndAlso m_Punch_DT.HasValue AndAlso value.Equals(m_Punch_DT) = False Then
				m_Punch_DT= value
				NotifyPropertyChanged("Punch_DT")
			End If
		End Set
	End Property

	Private m_userid As Decimal?
	Public Property userid() As Decimal?
		Get
			userid = If(m_userid.HasValue = False, CType(Nothing, Decimal?), CType(m_userid.Value, Decimal?))
		End Get
		Set(value As Decimal?)
			' Same nullable pattern as Punch_ID; no notification is raised when the decimal value
			' is equal.
			If value.HasValue And Not m_userid.HasValue Then
				m_userid = value
				NotifyPropertyChanged("userid")
			ElseIf m_userid.HasValue And Not value.HasValue Then
				m_userid = value
				NotifyPropertyChanged("userid")
			ElseIf value.HasValue AndAlso m_userid.HasValue AndAlso value.Equals(m_userid) = False Then
				m_userid= value
				NotifyPropertyChanged("userid")
			End If
		End Set
	End Property

	Private m_UserNum As String
	Public Property UserNum() As String
		Get
			Return m_UserNum
		End Get
		Set(value As String)
			' Same empty-equivalence rules as Activ_YN: Nothing and "" never trigger a change
			' against each other.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UserNum) Then
				m_UserNum = value
				NotifyPropertyChanged("UserNum")
			ElseIf Not String.IsNullOrEmpty(m_UserNum) And String.IsNullOrEmpty(value) Then
				m_UserNum = value
				NotifyPropertyChanged("UserNum")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UserNum) AndAlso value.Equals(m_UserNum) = False Then
				m_UserNum = value
				NotifyPropertyChanged("UserNum")
			End If
		End Set
	End Property

	Private m_UserName As String
	Public Property UserName() As String
		Get
			Return m_UserName
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UserName) Then
				m_UserName = value
				NotifyPropertyChanged("UserName")
			ElseIf Not String.IsNullOrEmpty(m_UserName) And String.IsNullOrEmpty(value) Then
				m_UserName = value
				NotifyPropertyChanged("UserName")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UserName) AndAlso value.Equals(m_UserName) = False Then
				m_UserName = value
				NotifyPropertyChanged("UserName")
			End If
		End Set
	End Property

	Private m_Name As String
	Public Property Name() As String
		Get
			Return m_Name
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name) Then
				m_Name = value
				NotifyPropertyChanged("Name")
			ElseIf Not String.IsNullOrEmpty(m_Name) And String.IsNullOrEmpty(value) Then
				m_Name = value
				NotifyPropertyChanged("Name")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name) AndAlso value.Equals(m_Name) = False Then
				m_Name = value
				NotifyPropertyChanged("Name")
			End If
		End Set
	End Property

	Private m_Ref_Punch_CD As String
	Public Property Ref_Punch_CD() As String
		Get
			Return m_Ref_Punch_CD
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Punch_CD) Then
				m_Ref_Punch_CD = value
				NotifyPropertyChanged("Ref_Punch_CD")
			ElseIf Not String.IsNullOrEmpty(m_Ref_Punch_CD) And String.IsNullOrEmpty(value) Then
				m_Ref_Punch_CD = value
				NotifyPropertyChanged("Ref_Punch_CD")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Punch_CD) AndAlso value.Equals(m_Ref_Punch_CD) = False Then
				m_Ref_Punch_CD = value
				NotifyPropertyChanged("Ref_Punch_CD")
			End If
		End Set
	End Property

	Private m_Ref_Punch_Type_CD As String
	Public Property Ref_Punch_Type_CD() As String
		Get
			Return m_Ref_Punch_Type_CD
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Punch_Type_CD) Then
				m_Ref_Punch_Type_CD = value
				NotifyPropertyChanged("Ref_Punch_Type_CD")
			ElseIf Not String.IsNullOrEmpty(m_Ref_Punch_Type_CD) And String.IsNullOrEmpty(value) Then
				m_Ref_Punch_Type_CD = value
				NotifyPropertyChanged("Ref_Punch_Type_CD")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Punch_Type_CD) AndAlso value.Equals(m_Ref_Punch_Type_CD) = False Then
				m_Ref_Punch_Type_CD = value
				NotifyPropertyChanged("Ref_Punch_Type_CD")
			End If
		End Set
	End Property

	Private m_Ref_Punch_Type_Name_TX As String
	Public Property Ref_Punch_Type_Name_TX() As String
		Get
			Return m_Ref_Punch_Type_Name_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Punch_Type_Name_TX) Then
				m_Ref_Punch_Type_Name_TX = value
				NotifyPropertyChanged("Ref_Punch_Type_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Ref_Punch_Type_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Ref_Punch_Type_Name_TX = value
				NotifyPropertyChanged("Ref_Punch_Type_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Punch_Type_Name_TX) AndAlso value.Equals(m_Ref_Punch_Type_Name_TX) = False Then
				m_Ref_Punch_Type_Name_TX = value
				NotifyPropertyChanged("Ref_Punch_Type_Name_TX")
			End If
		End Set
	End Property

	Private m_Mod_DT As DateTime?
	Public Property Mod_DT() As DateTime?
		Get
			Mod_DT = If(m_Mod_DT.HasValue = False, CType(Nothing, DateTime?), CType(m_Mod_DT.Value, DateTime?))
		End Get
		Set(value As DateTime?)
			' The three timestamp properties Mod_DT, Mod_Client_DT and Mod_UTC_DT follow the same
			' tick-only comparison as Punch_DT.
			If value.HasValue And Not m_Mod_DT.HasValue Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso value.Equals(m_Mod_DT) = False Then
				m_Mod_DT= value
				NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	Private m_Mod_Client_DT As DateTime?
	Public Property Mod_Client_DT() As DateTime?
		Get
			Mod_Client_DT = If(m_Mod_Client_DT.HasValue = False, CType(Nothing, DateTime?), CType(m_Mod_Client_DT.Value, DateTime?))
		End Get
		Set(value As DateTime?)
			If value.HasValue And Not m_Mod_Client_DT.HasValue Then
				m_Mod_Client_DT = value
				NotifyPropertyChanged("Mod_Client_DT")
			ElseIf m_Mod_Client_DT.HasValue And Not value.HasValue Then
				m_Mod_Client_DT = value
				NotifyPropertyChanged("Mod_Client_DT")
			ElseIf value.HasValue AndAlso m_Mod_Client_DT.HasValue AndAlso value.Equals(m_Mod_Client_DT) = False Then
				m_Mod_Client_DT= value
				NotifyPropertyChanged("Mod_Client_DT")
			End If
		End Set
	End Property

	Private m_Mod_UTC_DT As DateTime?
	Public Property Mod_UTC_DT() As DateTime?
		Get
			Mod_UTC_DT = If(m_Mod_UTC_DT.HasValue = False, CType(Nothing, DateTime?), CType(m_Mod_UTC_DT.Value, DateTime?))
		End Get
		Set(value As DateTime?)
			If value.HasValue And Not m_Mod_UTC_DT.HasValue Then
				m_Mod_UTC_DT = value
				NotifyPropertyChanged("Mod_UTC_DT")
			ElseIf m_Mod_UTC_DT.HasValue And Not value.HasValue Then
				m_Mod_UTC_DT = value
				NotifyPropertyChanged("Mod_UTC_DT")
			ElseIf value.HasValue AndAlso m_Mod_UTC_DT.HasValue AndAlso value.Equals(m_Mod_UTC_DT) = False Then
				m_Mod_UTC_DT= value
				NotifyPropertyChanged("Mod_UTC_DT")
			End If
		End Set
	End Property

	Private m_Mod_BY_User As String
	Public Property Mod_BY_User() As String
		Get
			Return m_Mod_BY_User
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY_User) Then
				m_Mod_BY_User = value
				NotifyPropertyChanged("Mod_BY_User")
			ElseIf Not String.IsNullOrEmpty(m_Mod_BY_User) And String.IsNullOrEmpty(value) Then
				m_Mod_BY_User = value
				NotifyPropertyChanged("Mod_BY_User")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY_User) AndAlso value.Equals(m_Mod_BY_User) = False Then
				m_Mod_BY_User = value
				NotifyPropertyChanged("Mod_BY_User")
			End If
		End Set
	End Property

	Private m_Mod_BY As String
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso value.Equals(m_Mod_BY) = False Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	Private m_Client_TX As String
	Public Property Client_TX() As String
		Get
			Return m_Client_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Client_TX) Then
				m_Client_TX = value
				NotifyPropertyChanged("Client_TX")
			ElseIf Not String.IsNullOrEmpty(m_Client_TX) And String.IsNullOrEmpty(value) Then
				m_Client_TX = value
				NotifyPropertyChanged("Client_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Client_TX) AndAlso value.Equals(m_Client_TX) = False Then
				m_Client_TX = value
				NotifyPropertyChanged("Client_TX")
			End If
		End Set
	End Property

	Private m_Client_Address_TX As String
	Public Property Client_Address_TX() As String
		Get
			Return m_Client_Address_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Client_Address_TX) Then
				m_Client_Address_TX = value
				NotifyPropertyChanged("Client_Address_TX")
			ElseIf Not String.IsNullOrEmpty(m_Client_Address_TX) And String.IsNullOrEmpty(value) Then
				m_Client_Address_TX = value
				NotifyPropertyChanged("Client_Address_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Client_Address_TX) AndAlso value.Equals(m_Client_Address_TX) = False Then
				m_Client_Address_TX = value
				NotifyPropertyChanged("Client_Address_TX")
			End If
		End Set
	End Property

	Private m_Change_From_ID As Decimal?
	Public Property Change_From_ID() As Decimal?
		Get
			Change_From_ID = If(m_Change_From_ID.HasValue = False, CType(Nothing, Decimal?), CType(m_Change_From_ID.Value, Decimal?))
		End Get
		Set(value As Decimal?)
			' Nullable decimal setter with the same equality and scale behaviour as Punch_ID.
			If value.HasValue And Not m_Change_From_ID.HasValue Then
				m_Change_From_ID = value
				NotifyPropertyChanged("Change_From_ID")
			ElseIf m_Change_From_ID.HasValue And Not value.HasValue Then
				m_Change_From_ID = value
				NotifyPropertyChanged("Change_From_ID")
			ElseIf value.HasValue AndAlso m_Change_From_ID.HasValue AndAlso value.Equals(m_Change_From_ID) = False Then
				m_Change_From_ID= value
				NotifyPropertyChanged("Change_From_ID")
			End If
		End Set
	End Property

	Private m_Old_Punch_DT As DateTime?
	Public Property Old_Punch_DT() As DateTime?
		Get
			Old_Punch_DT = If(m_Old_Punch_DT.HasValue = False, CType(Nothing, DateTime?), CType(m_Old_Punch_DT.Value, DateTime?))
		End Get
		Set(value As DateTime?)
			' Stored and compared like Punch_DT; the m_Old* edit snapshot keeps its own separate
			' copy in m_OldOld_Punch_DT.
			If value.HasValue And Not m_Old_Punch_DT.HasValue Then
				m_Old_Punch_DT = value
				NotifyPropertyChanged("Old_Punch_DT")
			ElseIf m_Old_Punch_DT.HasValue And Not value.HasValue Then
				m_Old_Punch_DT = value
				NotifyPropertyChanged("Old_Punch_DT")
			ElseIf value.HasValue AndAlso m_Old_Punch_DT.HasValue AndAlso value.Equals(m_Old_Punch_DT) = False Then
				m_Old_Punch_DT= value
				NotifyPropertyChanged("Old_Punch_DT")
			End If
		End Set
	End Property

	Private m_Old_Ref_Punch_CD As String
	Public Property Old_Ref_Punch_CD() As String
		Get
			Return m_Old_Ref_Punch_CD
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Old_Ref_Punch_CD) Then
				m_Old_Ref_Punch_CD = value
				NotifyPropertyChanged("Old_Ref_Punch_CD")
			ElseIf Not String.IsNullOrEmpty(m_Old_Ref_Punch_CD) And String.IsNullOrEmpty(value) Then
				m_Old_Ref_Punch_CD = value
				NotifyPropertyChanged("Old_Ref_Punch_CD")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Old_Ref_Punch_CD) AndAlso value.Equals(m_Old_Ref_Punch_CD) = False Then
				m_Old_Ref_Punch_CD = value
				NotifyPropertyChanged("Old_Ref_Punch_CD")
			End If
		End Set
	End Property

	Private m_Old_Ref_Punch_Type_Name_TX As String
	Public Property Old_Ref_Punch_Type_Name_TX() As String
		Get
			Return m_Old_Ref_Punch_Type_Name_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Old_Ref_Punch_Type_Name_TX) Then
				m_Old_Ref_Punch_Type_Name_TX = value
				NotifyPropertyChanged("Old_Ref_Punch_Type_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Old_Ref_Punch_Type_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Old_Ref_Punch_Type_Name_TX = value
				NotifyPropertyChanged("Old_Ref_Punch_Type_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Old_Ref_Punch_Type_Name_TX) AndAlso value.Equals(m_Old_Ref_Punch_Type_Name_TX) = False Then
				m_Old_Ref_Punch_Type_Name_TX = value
				NotifyPropertyChanged("Old_Ref_Punch_Type_Name_TX")
			End If
		End Set
	End Property

	Private m_Old_Ref_Punch_Type_CD As String
	Public Property Old_Ref_Punch_Type_CD() As String
		Get
			Return m_Old_Ref_Punch_Type_CD
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Old_Ref_Punch_Type_CD) Then
				m_Old_Ref_Punch_Type_CD = value
				NotifyPropertyChanged("Old_Ref_Punch_Type_CD")
			ElseIf Not String.IsNullOrEmpty(m_Old_Ref_Punch_Type_CD) And String.IsNullOrEmpty(value) Then
				m_Old_Ref_Punch_Type_CD = value
				NotifyPropertyChanged("Old_Ref_Punch_Type_CD")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Old_Ref_Punch_Type_CD) AndAlso value.Equals(m_Old_Ref_Punch_Type_CD) = False Then
				m_Old_Ref_Punch_Type_CD = value
				NotifyPropertyChanged("Old_Ref_Punch_Type_CD")
			End If
		End Set
	End Property

	Private m_Hour_Diff As Decimal?
	Public Property Hour_Diff() As Decimal?
		Get
			Hour_Diff = If(m_Hour_Diff.HasValue = False, CType(Nothing, Decimal?), CType(m_Hour_Diff.Value, Decimal?))
		End Get
		Set(value As Decimal?)
			' Same nullable decimal pattern; for example, a stored 1.5 replaced by 1.50 stays 1.5
			' with no notification.
			If value.HasValue And Not m_Hour_Diff.HasValue Then
				m_Hour_Diff = value
				NotifyPropertyChanged("Hour_Diff")
			ElseIf m_Hour_Diff.HasValue And Not value.HasValue Then
				m_Hour_Diff = value
				NotifyPropertyChanged("Hour_Diff")
			ElseIf value.HasValue AndAlso m_Hour_Diff.HasValue AndAlso value.Equals(m_Hour_Diff) = False Then
				m_Hour_Diff= value
				NotifyPropertyChanged("Hour_Diff")
			End If
		End Set
	End Property

	''' <summary>
	''' The m_Org* fields are written only by AcceptChanges and are Nothing until its first call.
	''' Comparing Original* with the current properties shows what changed since the last accept.
	''' </summary>
	Private m_OrgPunch_ID As Decimal?
	Public ReadOnly Property OriginalPunch_ID() As Decimal?
		Get
			OriginalPunch_ID = m_OrgPunch_ID
		End Get
	End Property

	Private m_OrgActiv_YN As String
	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			OriginalActiv_YN = m_OrgActiv_YN
		End Get
	End Property

	Private m_OrgPunch_DT As DateTime?
	Public ReadOnly Property OriginalPunch_DT() As DateTime?
		Get
			OriginalPunch_DT = m_OrgPunch_DT
		End Get
	End Property

	Private m_Orguserid As Decimal?
	Public ReadOnly Property Originaluserid() As Decimal?
		Get
			Originaluserid = m_Orguserid
		End Get
	End Property

	Private m_OrgUserNum As String
	Public ReadOnly Property OriginalUserNum() As String
		Get
			OriginalUserNum = m_OrgUserNum
		End Get
	End Property

	Private m_OrgUserName As String
	Public ReadOnly Property OriginalUserName() As String
		Get
			OriginalUserName = m_OrgUserName
		End Get
	End Property

	Private m_OrgName As String
	Public ReadOnly Property OriginalName() As String
		Get
			OriginalName = m_OrgName
		End Get
	End Property

	Private m_OrgRef_Punch_CD As String
	Public ReadOnly Property OriginalRef_Punch_CD() As String
		Get
			OriginalRef_Punch_CD = m_OrgRef_Punch_CD
		End Get
	End Property

	Private m_OrgRef_Punch_Type_CD As String
	Public ReadOnly Property OriginalRef_Punch_Type_CD() As String
		Get
			OriginalRef_Punch_Type_CD = m_OrgRef_Punch_Type_CD
		End Get
	End Property

	Private m_OrgRef_Punch_Type_Name_TX As String
	Public ReadOnly Property OriginalRef_Punch_Type_Name_TX() As String
		Get
			OriginalRef_Punch_Type_Name_TX = m_OrgRef_Punch_Type_Name_TX
		End Get
	End Property

	Private m_OrgMod_DT As DateTime?
	Public ReadOnly Property OriginalMod_DT() As DateTime?
		Get
			OriginalMod_DT = m_OrgMod_DT
		End Get
	End Property

	Private m_OrgMod_Client_DT As DateTime?
	Public ReadOnly Property OriginalMod_Client_DT() As DateTime?
		Get
			OriginalMod_Client_DT = m_OrgMod_Client_DT
		End Get
	End Property

	Private m_OrgMod_UTC_DT As DateTime?
	Public ReadOnly Property OriginalMod_UTC_DT() As DateTime?
		Get
			OriginalMod_UTC_DT = m_OrgMod_UTC_DT
		End Get
	End Property

	Private m_OrgMod_BY_User As String
	Public ReadOnly Property OriginalMod_BY_User() As String
		Get
			OriginalMod_BY_User = m_OrgMod_BY_User
		End Get
	End Property

	Private m_OrgMod_BY As String
	Public ReadOnly Property OriginalMod_BY() As String
		Get
			OriginalMod_BY = m_OrgMod_BY
		End Get
	End Property

	Private m_OrgClient_TX As String
	Public ReadOnly Property OriginalClient_TX() As String
		Get
			OriginalClient_TX = m_OrgClient_TX
		End Get
	End Property

	Private m_OrgClient_Address_TX As String
	Public ReadOnly Property OriginalClient_Address_TX() As String
		Get
			OriginalClient_Address_TX = m_OrgClient_Address_TX
		End Get
	End Property

	Private m_OrgChange_From_ID As Decimal?
	Public ReadOnly Property OriginalChange_From_ID() As Decimal?
		Get
			OriginalChange_From_ID = m_OrgChange_From_ID
		End Get
	End Property

	Private m_OrgOld_Punch_DT As DateTime?
	Public ReadOnly Property OriginalOld_Punch_DT() As DateTime?
		Get
			OriginalOld_Punch_DT = m_OrgOld_Punch_DT
		End Get
	End Property

	Private m_OrgOld_Ref_Punch_CD As String
	Public ReadOnly Property OriginalOld_Ref_Punch_CD() As String
		Get
			OriginalOld_Ref_Punch_CD = m_OrgOld_Ref_Punch_CD
		End Get
	End Property

	Private m_OrgOld_Ref_Punch_Type_Name_TX As String
	Public ReadOnly Property OriginalOld_Ref_Punch_Type_Name_TX() As String
		Get
			OriginalOld_Ref_Punch_Type_Name_TX = m_OrgOld_Ref_Punch_Type_Name_TX
		End Get
	End Property

	Private m_OrgOld_Ref_Punch_Type_CD As String
	Public ReadOnly Property OriginalOld_Ref_Punch_Type_CD() As String
		Get
			OriginalOld_Ref_Punch_Type_CD = m_OrgOld_Ref_Punch_Type_CD
		End Get
	End Property

	Private m_OrgHour_Diff As Decimal?
	Public ReadOnly Property OriginalHour_Diff() As Decimal?
		Get
			OriginalHour_Diff = m_OrgHour_Diff
		End Get
	End Property

	Public Overrides ReadOnly Property PkId() As Object
		Get
			' Returns Nothing for every instance; Punch_ID is not reported as the key.
			Return Nothing 											' Primary key property 
		End Get
	End Property

	''' <summary>
	''' Loads and accepts in one step, so the loaded values also become the Original* values.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoV_PunchAuditReport)
		Me.LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' The dto must not be Nothing, because its DtoGUID is read before anything else. Values go
	''' through the property setters, so the empty-equivalence rules apply: loading "" into a field
	''' that holds Nothing leaves it Nothing. With Accept False, the m_Org* snapshot keeps its
	''' earlier values, so the loaded values show up as differences from Original*.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoV_PunchAuditReport, Accept As Boolean)
		Me.StartDataLoad()
		m_Dto = dto
		' DtoGUID and IsDeleted are copied before the data fields, and neither takes part in the
		' m_Org* snapshot.
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		Punch_ID = dto.Punch_ID
		Activ_YN = dto.Activ_YN
		Punch_DT = dto.Punch_DT
		userid = dto.userid
		UserNum = dto.UserNum
		UserName = dto.UserName
		Name = dto.Name
		Ref_Punch_CD = dto.Ref_Punch_CD
		Ref_Punch_Type_CD = dto.Ref_Punch_Type_CD
		Ref_Punch_Type_Name_TX = dto.Ref_Punch_Type_Name_TX
		Mod_DT = dto.Mod_DT
		Mod_Client_DT = dto.Mod_Client_DT
		Mod_UTC_DT = dto.Mod_UTC_DT
		Mod_BY_User = dto.Mod_BY_User
		Mod_BY = dto.Mod_BY
		Client_TX = dto.Client_TX
		Client_Address_TX = dto.Client_Address_TX
		Change_From_ID = dto.Change_From_ID
		Old_Punch_DT = dto.Old_Punch_DT
		Old_Ref_Punch_CD = dto.Old_Ref_Punch_CD
		Old_Ref_Punch_Type_Name_TX = dto.Old_Ref_Punch_Type_Name_TX
		Old_Ref_Punch_Type_CD = dto.Old_Ref_Punch_Type_CD
		Hour_Diff = dto.Hour_Diff

		' EndDataLoad runs before AcceptChanges, so the accept happens after the load bracket has
		' closed.
		Me.EndDataLoad()
		If Accept Then
			AcceptChanges()
		End If
		' Child DTO loading runs last, after the optional accept, on every call of either
		' overload.
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Builds a new DTO on every call and stores it in m_Dto. IsInserted takes precedence: an
	''' inserted row that was also edited gets IsInserted True, and its HasChanges flag is left at
	''' the DTO's default. Values are read through the public getters, so nullable fields pass
	''' through as Nothing or their value.
	''' </summary>
	Public Function GetDto() As dtoV_PunchAuditReport
		m_Dto = New dtoV_PunchAuditReport
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		
		m_Dto.Punch_ID = Punch_ID
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Punch_DT = Punch_DT
		m_Dto.userid = userid
		m_Dto.UserNum = UserNum
		m_Dto.UserName = UserName
		m_Dto.Name = Name
		m_Dto.Ref_Punch_CD = Ref_Punch_CD
		m_Dto.Ref_Punch_Type_CD = Ref_Punch_Type_CD
		m_Dto.Ref_Punch_Type_Name_TX = Ref_Punch_Type_Name_TX
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_Client_DT = Mod_Client_DT
		m_Dto.Mod_UTC_DT = Mod_UTC_DT
		m_Dto.Mod_BY_User = Mod_BY_User
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Client_TX = Client_TX
		m_Dto.Client_Address_TX = Client_Address_TX
		m_Dto.Change_From_ID = Change_From_ID
		m_Dto.Old_Punch_DT = Old_Punch_DT
		m_Dto.Old_Ref_Punch_CD = Old_Ref_Punch_CD
		m_Dto.Old_Ref_Punch_Type_Name_TX = Old_Ref_Punch_Type_Name_TX
		m_Dto.Old_Ref_Punch_Type_CD = Old_Ref_Punch_Type_CD
		m_Dto.Hour_Diff = Hour_Diff
		
		' Called after m_Dto has been assigned and filled, so the fresh DTO already holds every
		' scalar field when child DTOs are gathered.
		GetChildDtos()
		
		Return m_Dto
	End Function

''' <summary>
''' Produces a new object with a fresh DtoGUID and the current field values, assigned through the
''' setters after LoadNew. IsDeleted, ParentList, the m_Org* and m_Old* snapshots and edit state are
''' not copied, so the clone's Original* values stay Nothing until AcceptChanges is called on it.
''' </summary>
Public Function GetClone() As V_PunchAuditReport
   ' Each initializer entry is a setter call on the new object, so an empty string copied onto a
   ' field still holding Nothing leaves that field Nothing in the clone.
   Return New V_PunchAuditReport With {
 		.DtoGUID = Guid.NewGuid(), 	
 		.Punch_ID = Punch_ID, 
 		.Activ_YN = Activ_YN, 
 		.Punch_DT = Punch_DT, 
 		.userid = userid, 
 		.UserNum = UserNum, 
 		.UserName = UserName, 
 		.Name = Name, 
 		.Ref_Punch_CD = Ref_Punch_CD, 
 		.Ref_Punch_Type_CD = Ref_Punch_Type_CD, 
 		.Ref_Punch_Type_Name_TX = Ref_Punch_Type_Name_TX, 
 		.Mod_DT = Mod_DT, 
 		.Mod_Client_DT = Mod_Client_DT, 
 		.Mod_UTC_DT = Mod_UTC_DT, 
 		.Mod_BY_User = Mod_BY_User, 
 		.Mod_BY = Mod_BY, 
 		.Client_TX = Client_TX, 
 		.Client_Address_TX = Client_Address_TX, 
 		.Change_From_ID = Change_From_ID, 
 		.Old_Punch_DT = Old_Punch_DT, 
 		.Old_Ref_Punch_CD = Old_Ref_Punch_CD, 
 		.Old_Ref_Punch_Type_Name_TX = Old_Ref_Punch_Type_Name_TX, 
 		.Old_Ref_Punch_Type_CD = Old_Ref_Punch_Type_CD, 
 		.Hour_Diff = Hour_Diff}

End Function

End Class
