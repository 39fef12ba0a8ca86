' Holds one security log row, together with joined store and user columns, as an editable bound
' object that can be loaded from and turned back into a PosCommon.dtoV_SecurityLog. Each column
' lives in three fields: the current value, an m_Old copy taken by BeginEdit for CancelEdit to
' restore, and an m_Org copy taken by AcceptChanges and exposed through the Original properties.
' LoadDataFromDto fills the current values through the property setters between StartDataLoad and
' EndDataLoad and, by default, accepts them as the baseline. GetDto and GetClone read the current
' values back out. The setters raise NotifyPropertyChanged only when the stored value actually
' changes, with Nothing and the empty string counted as equal for text columns.
Imports GalriVik

Public Class V_SecurityLog
	Inherits GalriVik.BaseBizDataObject

	''' <summary>
	''' Identity carried to and from the dto. GetClone gives each clone a fresh one instead of
	''' copying it.
	''' </summary>
	Dim m_DtoGUID As Guid
	''' <summary>
	''' Last dto passed to LoadDataFromDto or built by GetDto. GetDto replaces it with a new
	''' instance on every call.
	''' </summary>
	Dim m_Dto As PosCommon.dtoV_SecurityLog
	''' <summary>
	''' Current column values, read and written by the public properties and copied out by GetDto
	''' and GetClone.
	''' </summary>
	Dim m_Security_Log_ID As Decimal?
	Dim m_Store_ID As Decimal?
	Dim m_User_ID As Decimal?
	Dim m_UserName_TX As String
	Dim m_Log_Date_Time_DT As Date?
	Dim m_Event_TX As String
	Dim m_Description_TX As String
	Dim m_Result_TX As String
	Dim m_Reg_NR As Decimal?
	Dim m_IP_Address_TX As String
	Dim m_Cashier_Time_ID As Decimal?
	Dim m_Log_ID As Decimal?
	Dim m_Creat_DT As Date?
	Dim m_Creat_BY As String
	Dim m_Mod_DT As Date?
	Dim m_Mod_BY As String
	Dim m_Activ_YN As String
	Dim m_Store_Name_TX As String
	Dim m_Store_Number_TX As String
	Dim m_Users_UserID As Decimal?
	Dim m_Users_Name_TX As String
	Dim m_Users_UserName_TX As String
	Dim m_Users_UserNum As String
	''' <summary>
	''' Snapshot taken by the first BeginEdit of an edit and written back by CancelEdit. Outside an
	''' edit these values are not read.
	''' </summary>
	Dim m_OldSecurity_Log_ID As Decimal?
	Dim m_OldStore_ID As Decimal?
	Dim m_OldUser_ID As Decimal?
	Dim m_OldUserName_TX As String
	Dim m_OldLog_Date_Time_DT As Date?
	Dim m_OldEvent_TX As String
	Dim m_OldDescription_TX As String
	Dim m_OldResult_TX As String
	Dim m_OldReg_NR As Decimal?
	Dim m_OldIP_Address_TX As String
	Dim m_OldCashier_Time_ID As Decimal?
	Dim m_OldLog_ID As Decimal?
	Dim m_OldCreat_DT As Date?
	Dim m_OldCreat_BY As String
	Dim m_OldMod_DT As Date?
	Dim m_OldMod_BY As String
	Dim m_OldActiv_YN As String
	Dim m_OldStore_Name_TX As String
	Dim m_OldStore_Number_TX As String
	Dim m_OldUsers_UserID As Decimal?
	Dim m_OldUsers_Name_TX As String
	Dim m_OldUsers_UserName_TX As String
	Dim m_OldUsers_UserNum As String
	''' <summary>
	''' Accepted baseline, set by AcceptChanges and returned by the Original properties. Every one
	''' of these stays Nothing until AcceptChanges first runs.
	''' </summary>
	Dim m_OrgSecurity_Log_ID As Decimal?
	Dim m_OrgStore_ID As Decimal?
	Dim m_OrgUser_ID As Decimal?
	Dim m_OrgUserName_TX As String
	Dim m_OrgLog_Date_Time_DT As Date?
	Dim m_OrgEvent_TX As String
	Dim m_OrgDescription_TX As String
	Dim m_OrgResult_TX As String
	Dim m_OrgReg_NR As Decimal?
	Dim m_OrgIP_Address_TX As String
	Dim m_OrgCashier_Time_ID As Decimal?
	Dim m_OrgLog_ID As Decimal?
	Dim m_OrgCreat_DT As Date?
	Dim m_OrgCreat_BY As String
	Dim m_OrgMod_DT As Date?
	Dim m_OrgMod_BY As String
	Dim m_OrgActiv_YN As String
	Dim m_OrgStore_Name_TX As String
	Dim m_OrgStore_Number_TX As String
	Dim m_OrgUsers_UserID As Decimal?
	Dim m_OrgUsers_Name_TX As String
	Dim m_OrgUsers_UserName_TX As String
	Dim m_OrgUsers_UserNum As String
	''' <summary>
	''' Collection holding this object, if any. CancelEdit uses it to drop a new object. Declared
	''' Friend, so code in the same assembly can set it directly as well as through ParentList.
	''' </summary>
	Friend m_ParentList As V_SecurityLogCollection

	''' <summary>
	''' Creates an empty object and runs LoadNew. GetClone also starts from this constructor.
	''' </summary>
	Public Sub New()
		MyBase.New()

		LoadNew()
	End Sub

	''' <summary>
	''' Writes every column straight into its field, bypassing the setters, so no change
	''' notifications are raised. Unlike the empty constructor it does not call LoadNew, and VB
	''' implicitly runs the base class's parameterless constructor. The Org baseline, and so every
	''' Original property, stays Nothing until AcceptChanges is called.
	''' </summary>
	Public Sub New(ByVal nSecurity_Log_ID As Decimal?,
					ByVal nStore_ID As Decimal?,
					ByVal nUser_ID As Decimal?,
					ByVal nUserName_TX As String,
					ByVal nLog_Date_Time_DT As Date?,
					ByVal nEvent_TX As String,
					ByVal nDescription_TX As String,
					ByVal nResult_TX As String,
					ByVal nReg_NR As Decimal?,
					ByVal nIP_Address_TX As String,
					ByVal nCashier_Time_ID As Decimal?,
					ByVal nLog_ID As Decimal?,
					ByVal nCreat_DT As Date?,
					ByVal nCreat_BY As String,
					ByVal nMod_DT As Date?,
					ByVal nMod_BY As String,
					ByVal nActiv_YN As String,
					ByVal nStore_Name_TX As String,
					ByVal nStore_Number_TX As String,
					ByVal nUsers_UserID As Decimal?,
					ByVal nUsers_Name_TX As String,
					ByVal nUsers_UserName_TX As String,
					ByVal nUsers_UserNum As String)

		m_Security_Log_ID = nSecurity_Log_ID
		m_Store_ID = nStore_ID
		m_User_ID = nUser_ID
		m_UserName_TX = nUserName_TX
		m_Log_Date_Time_DT = nLog_Date_Time_DT
		m_Event_TX = nEvent_TX
		m_Description_TX = nDescription_TX
		m_Result_TX = nResult_TX
		m_Reg_NR = nReg_NR
		m_IP_Address_TX = nIP_Address_TX
		m_Cashier_Time_ID = nCashier_Time_ID
		m_Log_ID = nLog_ID
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Store_Name_TX = nStore_Name_TX
		m_Store_Number_TX = nStore_Number_TX
		m_Users_UserID = nUsers_UserID
		m_Users_Name_TX = nUsers_Name_TX
		m_Users_UserName_TX = nUsers_UserName_TX
		m_Users_UserNum = nUsers_UserNum
	End Sub

	''' <summary>
	''' Exposes m_ParentList. CancelEdit removes this object from a list only when this is set.
	''' </summary>
	Property ParentList As V_SecurityLogCollection
		Get
			Return m_ParentList
		End Get
		Set(value As V_SecurityLogCollection)
			m_ParentList = value
		End Set
	End Property

	''' <summary>
	''' Makes the current values the new baseline. Afterwards each Original property returns what
	''' its current property returns; for example, Store_ID 12 gives OriginalStore_ID 12. The base
	''' class call runs only after every column has been copied.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgSecurity_Log_ID = m_Security_Log_ID
		m_OrgStore_ID = m_Store_ID
		m_OrgUser_ID = m_User_ID
		m_OrgUserName_TX = m_UserName_TX
		m_OrgLog_Date_Time_DT = m_Log_Date_Time_DT
		m_OrgEvent_TX = m_Event_TX
		m_OrgDescription_TX = m_Description_TX
		m_OrgResult_TX = m_Result_TX
		m_OrgReg_NR = m_Reg_NR
		m_OrgIP_Address_TX = m_IP_Address_TX
		m_OrgCashier_Time_ID = m_Cashier_Time_ID
		m_OrgLog_ID = m_Log_ID
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgStore_Name_TX = m_Store_Name_TX
		m_OrgStore_Number_TX = m_Store_Number_TX
		m_OrgUsers_UserID = m_Users_UserID
		m_OrgUsers_Name_TX = m_Users_Name_TX
		m_OrgUsers_UserName_TX = m_Users_UserName_TX
		m_OrgUsers_UserNum = m_Users_UserNum

		MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()
		' This code saves the original values of the bound properties so that CancelEdit can
		' restore original values in the event that the client application invokes CancelEdit.
		If m_Editing = False Then
			m_OldSecurity_Log_ID = m_Security_Log_ID
			m_OldStore_ID = m_Store_ID
			m_OldUser_ID = m_User_ID
			m_OldUserName_TX = m_UserName_TX
			m_OldLog_Date_Time_DT = m_Log_Date_Time_DT
			m_OldEvent_TX = m_Event_TX
			m_OldDescription_TX = m_Description_TX
			m_OldResult_TX = m_Result_TX
			m_OldReg_NR = m_Reg_NR
			m_OldIP_Address_TX = m_IP_Address_TX
			m_OldCashier_Time_ID = m_Cashier_Time_ID
			m_OldLog_ID = m_Log_ID
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldStore_Name_TX = m_Store_Name_TX
			m_OldStore_Number_TX = m_Store_Number_TX
			m_OldUsers_UserID = m_Users_UserID
			m_OldUsers_Name_TX = m_Users_Name_TX
			m_OldUsers_UserName_TX = m_Users_UserName_TX
			m_OldUsers_UserNum = m_Users_UserNum
		End If
		' Set after the snapshot whether or not one was taken, so later BeginEdit calls in the
		' same edit keep the first snapshot. For example: set Store_ID to 1, call BeginEdit, set
		' it to 2, call BeginEdit again, then CancelEdit restores 1, not 2.
		m_Editing = True

	End Sub

	Public Overrides Sub CancelEdit()
		' This code restores the original values of the bound properties in the
		' event that the client application calls CancelEdit.
		If m_Editing Then
			' Restores by writing the fields directly, so columns changed back here raise no
			' NotifyPropertyChanged.
			m_Security_Log_ID = m_OldSecurity_Log_ID
			m_Store_ID = m_OldStore_ID
			m_User_ID = m_OldUser_ID
			m_UserName_TX = m_OldUserName_TX
			m_Log_Date_Time_DT = m_OldLog_Date_Time_DT
			m_Event_TX = m_OldEvent_TX
			m_Description_TX = m_OldDescription_TX
			m_Result_TX = m_OldResult_TX
			m_Reg_NR = m_OldReg_NR
			m_IP_Address_TX = m_OldIP_Address_TX
			m_Cashier_Time_ID = m_OldCashier_Time_ID
			m_Log_ID = m_OldLog_ID
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Store_Name_TX = m_OldStore_Name_TX
			m_Store_Number_TX = m_OldStore_Number_TX
			m_Users_UserID = m_OldUsers_UserID
			m_Users_Name_TX = m_OldUsers_Name_TX
			m_Users_UserName_TX = m_OldUsers_UserName_TX
			m_Users_UserNum = m_OldUsers_UserNum
		End If
		' Remove from parent list
		If Me.m_NewObject And Me.m_ParentList IsNot Nothing Then
			' Sits outside the m_Editing check, so a new object with a parent list is removed on
			' any CancelEdit, even one with no edit in progress.
			Me.m_ParentList.Remove(Me)
		End If
		' Ends the edit, so the next BeginEdit takes a fresh snapshot and a repeated CancelEdit
		' restores nothing.
		m_Editing = False
	End Sub

	''' <summary>
	''' Copied from the dto by LoadDataFromDto and into it by GetDto.
	''' </summary>
	Property DtoGUID As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	''' <summary>
	''' Pattern shared by every Decimal? and Date? property. The getter returns the stored value or
	''' Nothing. The setter stores and notifies in only three cases: Nothing to a value, a value to
	''' Nothing, or one value to a different one.
	''' </summary>
	Public Property Security_Log_ID As Decimal?
		Get
			If m_Security_Log_ID.HasValue = False Then Return Nothing
			Return m_Security_Log_ID.Value
		End Get
		Set(value As Decimal?)
			' Setting Nothing over Nothing, or a value equal to the stored one, matches no branch,
			' so nothing is stored and no event is raised. Decimal equality ignores scale: with
			' 1.0 stored, setting 1.00 counts as equal and the field keeps 1.0.
			If value.HasValue And m_Security_Log_ID.HasValue = False Then
				m_Security_Log_ID = value
				NotifyPropertyChanged("Security_Log_ID")
			ElseIf m_Security_Log_ID.HasValue And value.HasValue = False Then
				m_Security_Log_ID = value
				NotifyPropertyChanged("Security_Log_ID")
			ElseIf value.HasValue AndAlso m_Security_Log_ID.HasValue AndAlso value.Equals(m_Security_Log_ID) = False Then
				m_Security_Log_ID = value
				NotifyPropertyChanged("Security_Log_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Store key. Store_Name_TX and Store_Number_TX are set on their own, so changing this does not
	''' update them.
	''' </summary>
	Public Property Store_ID As Decimal?
		Get
			If m_Store_ID.HasValue = False Then Return Nothing
			Return m_Store_ID.Value
		End Get
		Set(value As Decimal?)
			If value.HasValue And m_Store_ID.HasValue = False Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			ElseIf m_Store_ID.HasValue And value.HasValue = False Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso value.Equals(m_Store_ID) = False Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Kept apart from Users_UserID, which has its own dto column. Nothing in this class keeps the
	''' two in step.
	''' </summary>
	Public Property User_ID As Decimal?
		Get
			If m_User_ID.HasValue = False Then Return Nothing
			Return m_User_ID.Value
		End Get
		Set(value As Decimal?)
			If value.HasValue And m_User_ID.HasValue = False Then
				m_User_ID = value
				NotifyPropertyChanged("User_ID")
			ElseIf m_User_ID.HasValue And value.HasValue = False Then
				m_User_ID = value
				NotifyPropertyChanged("User_ID")
			ElseIf value.HasValue AndAlso m_User_ID.HasValue AndAlso value.Equals(m_User_ID) = False Then
				m_User_ID = value
				NotifyPropertyChanged("User_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Pattern shared by every String property: Nothing and the empty string count as the same
	''' value. With Nothing stored, setting "" matches no branch, so the field stays Nothing and no
	''' event fires. Likewise, setting Nothing over "" leaves "".
	''' </summary>
	Public Property UserName_TX As String
		Get
			Return m_UserName_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UserName_TX) Then
				m_UserName_TX = value
				NotifyPropertyChanged("UserName_TX")
			ElseIf Not String.IsNullOrEmpty(m_UserName_TX) And String.IsNullOrEmpty(value) Then
				m_UserName_TX = value
				NotifyPropertyChanged("UserName_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UserName_TX) AndAlso value.Equals(m_UserName_TX) = False Then
				m_UserName_TX = value
				NotifyPropertyChanged("UserName_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' DateTime equality compares ticks, so two times that differ only by one millisecond count as
	''' different and trigger a notification.
	''' </summary>
	Public Property Log_Date_Time_DT As Date?
		Get
			If m_Log_Date_Time_DT.HasValue = False Then Return Nothing
			Return m_Log_Date_Time_DT.Value
		End Get
		Set(value As Date?)
			If value.HasValue And m_Log_Date_Time_DT.HasValue = False Then
				m_Log_Date_Time_DT = value
				NotifyPropertyChanged("Log_Date_Time_DT")
			ElseIf m_Log_Date_Time_DT.HasValue And value.HasValue = False Then
				m_Log_Date_Time_DT = value
				NotifyPropertyChanged("Log_Date_Time_DT")
			ElseIf value.HasValue AndAlso m_Log_Date_Time_DT.HasValue AndAlso value.Equals(m_Log_Date_Time_DT) = False Then
				m_Log_Date_Time_DT = value
				NotifyPropertyChanged("Log_Date_Time_DT")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules as UserName_TX. Whitespace is not trimmed, so " " is a non-empty value
	''' distinct from "".
	''' </summary>
	Public Property Event_TX As String
		Get
			Return m_Event_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Event_TX) Then
				m_Event_TX = value
				NotifyPropertyChanged("Event_TX")
			ElseIf Not String.IsNullOrEmpty(m_Event_TX) And String.IsNullOrEmpty(value) Then
				m_Event_TX = value
				NotifyPropertyChanged("Event_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Event_TX) AndAlso value.Equals(m_Event_TX) = False Then
				m_Event_TX = value
				NotifyPropertyChanged("Event_TX")
			End If
		End Set
	End Property
	Public Property Description_TX As String
		Get
			Return m_Description_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Description_TX) Then
				m_Description_TX = value
				NotifyPropertyChanged("Description_TX")
			ElseIf Not String.IsNullOrEmpty(m_Description_TX) And String.IsNullOrEmpty(value) Then
				m_Description_TX = value
				NotifyPropertyChanged("Description_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Description_TX) AndAlso value.Equals(m_Description_TX) = False Then
				m_Description_TX = value
				NotifyPropertyChanged("Description_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Free text with no check against a fixed set of results.
	''' </summary>
	Public Property Result_TX As String
		Get
			Return m_Result_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Result_TX) Then
				m_Result_TX = value
				NotifyPropertyChanged("Result_TX")
			ElseIf Not String.IsNullOrEmpty(m_Result_TX) And String.IsNullOrEmpty(value) Then
				m_Result_TX = value
				NotifyPropertyChanged("Result_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Result_TX) AndAlso value.Equals(m_Result_TX) = False Then
				m_Result_TX = value
				NotifyPropertyChanged("Result_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same nullable rules. Zero is a real value distinct from Nothing, so moving from Nothing to 0
	''' stores it and notifies.
	''' </summary>
	Public Property Reg_NR As Decimal?
		Get
			If m_Reg_NR.HasValue = False Then Return Nothing
			Return m_Reg_NR.Value
		End Get
		Set(value As Decimal?)
			If value.HasValue And m_Reg_NR.HasValue = False Then
				m_Reg_NR = value
				NotifyPropertyChanged("Reg_NR")
			ElseIf m_Reg_NR.HasValue And value.HasValue = False Then
				m_Reg_NR = value
				NotifyPropertyChanged("Reg_NR")
			ElseIf value.HasValue AndAlso m_Reg_NR.HasValue AndAlso value.Equals(m_Reg_NR) = False Then
				m_Reg_NR = value
				NotifyPropertyChanged("Reg_NR")
			End If
		End Set
	End Property
	''' <summary>
	''' Stored as plain text with no format check. Any non-empty string is accepted.
	''' </summary>
	Public Property IP_Address_TX As String
		Get
			Return m_IP_Address_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_IP_Address_TX) Then
				m_IP_Address_TX = value
				NotifyPropertyChanged("IP_Address_TX")
			ElseIf Not String.IsNullOrEmpty(m_IP_Address_TX) And String.IsNullOrEmpty(value) Then
				m_IP_Address_TX = value
				NotifyPropertyChanged("IP_Address_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_IP_Address_TX) AndAlso value.Equals(m_IP_Address_TX) = False Then
				m_IP_Address_TX = value
				NotifyPropertyChanged("IP_Address_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same nullable rules as Security_Log_ID. No link to any other column is checked here.
	''' </summary>
	Public Property Cashier_Time_ID As Decimal?
		Get
			If m_Cashier_Time_ID.HasValue = False Then Return Nothing
			Return m_Cashier_Time_ID.Value
		End Get
		Set(value As Decimal?)
			If value.HasValue And m_Cashier_Time_ID.HasValue = False Then
				m_Cashier_Time_ID = value
				NotifyPropertyChanged("Cashier_Time_ID")
			ElseIf m_Cashier_Time_ID.HasValue And value.HasValue = False Then
				m_Cashier_Time_ID = value
				NotifyPropertyChanged("Cashier_Time_ID")
			ElseIf value.HasValue AndAlso m_Cashier_Time_ID.HasValue AndAlso value.Equals(m_Cashier_Time_ID) = False Then
				m_Cashier_Time_ID = value
				NotifyPropertyChanged("Cashier_Time_ID")
			End If
		End Set
	End Property
	Public Property Log_ID As Decimal?
		Get
			If m_Log_ID.HasValue = False Then Return Nothing
			Return m_Log_ID.Value
		End Get
		Set(value As Decimal?)
			If value.HasValue And m_Log_ID.HasValue = False Then
				m_Log_ID = value
				NotifyPropertyChanged("Log_ID")
			ElseIf m_Log_ID.HasValue And value.HasValue = False Then
				m_Log_ID = value
				NotifyPropertyChanged("Log_ID")
			ElseIf value.HasValue AndAlso m_Log_ID.HasValue AndAlso value.Equals(m_Log_ID) = False Then
				m_Log_ID = value
				NotifyPropertyChanged("Log_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Nothing in this class stamps the audit columns. They change only when a caller, a dto load
	''' or a clone sets them.
	''' </summary>
	Public Property Creat_DT As Date?
		Get
			If m_Creat_DT.HasValue = False Then Return Nothing
			Return m_Creat_DT.Value
		End Get
		Set(value As Date?)
			If value.HasValue And m_Creat_DT.HasValue = False Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT.HasValue And value.HasValue = False Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso value.Equals(m_Creat_DT) = False Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property
	Public Property Creat_BY As String
		Get
			Return m_Creat_BY
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso value.Equals(m_Creat_BY) = False Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property
	''' <summary>
	''' Like Creat_DT, set only from outside or by loading. Edits to other columns do not touch it.
	''' </summary>
	Public Property Mod_DT As Date?
		Get
			If m_Mod_DT.HasValue = False Then Return Nothing
			Return m_Mod_DT.Value
		End Get
		Set(value As Date?)
			If value.HasValue And m_Mod_DT.HasValue = False Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT.HasValue And value.HasValue = False Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso value.Equals(m_Mod_DT) = False Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property
	Public Property Mod_BY As String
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
	''' <summary>
	''' Accepts any string. No check here limits it to particular values.
	''' </summary>
	Public Property Activ_YN As String
		Get
			Return m_Activ_YN
		End Get
		Set(value As String)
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
	''' <summary>
	''' Joined store column, set independently of Store_ID.
	''' </summary>
	Public Property Store_Name_TX As String
		Get
			Return m_Store_Name_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Name_TX) Then
				m_Store_Name_TX = value
				NotifyPropertyChanged("Store_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Store_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Store_Name_TX = value
				NotifyPropertyChanged("Store_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso value.Equals(m_Store_Name_TX) = False Then
				m_Store_Name_TX = value
				NotifyPropertyChanged("Store_Name_TX")
			End If
		End Set
	End Property
	Public Property Store_Number_TX As String
		Get
			Return m_Store_Number_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Number_TX) Then
				m_Store_Number_TX = value
				NotifyPropertyChanged("Store_Number_TX")
			ElseIf Not String.IsNullOrEmpty(m_Store_Number_TX) And String.IsNullOrEmpty(value) Then
				m_Store_Number_TX = value
				NotifyPropertyChanged("Store_Number_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Number_TX) AndAlso value.Equals(m_Store_Number_TX) = False Then
				m_Store_Number_TX = value
				NotifyPropertyChanged("Store_Number_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same nullable rules as the other keys. Its value comes from the dto and is never derived
	''' from User_ID.
	''' </summary>
	Public Property Users_UserID As Decimal?
		Get
			If m_Users_UserID.HasValue = False Then Return Nothing
			Return m_Users_UserID.Value
		End Get
		Set(value As Decimal?)
			If value.HasValue And m_Users_UserID.HasValue = False Then
				m_Users_UserID = value
				NotifyPropertyChanged("Users_UserID")
			ElseIf m_Users_UserID.HasValue And value.HasValue = False Then
				m_Users_UserID = value
				NotifyPropertyChanged("Users_UserID")
			ElseIf value.HasValue AndAlso m_Users_UserID.HasValue AndAlso value.Equals(m_Users_UserID) = False Then
				m_Users_UserID = value
				NotifyPropertyChanged("Users_UserID")
			End If
		End Set
	End Property
	''' <summary>
	''' Joined user column. Like the store columns, it is copied in and out but never derived here.
	''' </summary>
	Public Property Users_Name_TX As String
		Get
			Return m_Users_Name_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Users_Name_TX) Then
				m_Users_Name_TX = value
				NotifyPropertyChanged("Users_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Users_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Users_Name_TX = value
				NotifyPropertyChanged("Users_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Users_Name_TX) AndAlso value.Equals(m_Users_Name_TX) = False Then
				m_Users_Name_TX = value
				NotifyPropertyChanged("Users_Name_TX")
			End If
		End Set
	End Property
	Public Property Users_UserName_TX As String
		Get
			Return m_Users_UserName_TX
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Users_UserName_TX) Then
				m_Users_UserName_TX = value
				NotifyPropertyChanged("Users_UserName_TX")
			ElseIf Not String.IsNullOrEmpty(m_Users_UserName_TX) And String.IsNullOrEmpty(value) Then
				m_Users_UserName_TX = value
				NotifyPropertyChanged("Users_UserName_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Users_UserName_TX) AndAlso value.Equals(m_Users_UserName_TX) = False Then
				m_Users_UserName_TX = value
				NotifyPropertyChanged("Users_UserName_TX")
			End If
		End Set
	End Property
	Public Property Users_UserNum As String
		Get
			Return m_Users_UserNum
		End Get
		Set(value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Users_UserNum) Then
				m_Users_UserNum = value
				NotifyPropertyChanged("Users_UserNum")
			ElseIf Not String.IsNullOrEmpty(m_Users_UserNum) And String.IsNullOrEmpty(value) Then
				m_Users_UserNum = value
				NotifyPropertyChanged("Users_UserNum")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Users_UserNum) AndAlso value.Equals(m_Users_UserNum) = False Then
				m_Users_UserNum = value
				NotifyPropertyChanged("Users_UserNum")
			End If
		End Set
	End Property

	''' <summary>
	''' The Original properties return the AcceptChanges baseline, not the BeginEdit snapshot. They
	''' return Nothing before the first AcceptChanges, including after the full-argument
	''' constructor.
	''' </summary>
	Public ReadOnly Property OriginalSecurity_Log_ID As Decimal?
		Get
			Return m_OrgSecurity_Log_ID
		End Get
	End Property
	Public ReadOnly Property OriginalStore_ID As Decimal?
		Get
			Return m_OrgStore_ID
		End Get
	End Property
	Public ReadOnly Property OriginalUser_ID As Decimal?
		Get
			Return m_OrgUser_ID
		End Get
	End Property
	Public ReadOnly Property OriginalUserName_TX As String
		Get
			Return m_OrgUserName_TX
		End Get
	End Property
	Public ReadOnly Property OriginalLog_Date_Time_DT As Date?
		Get
			Return m_OrgLog_Date_Time_DT
		End Get
	End Property
	Public ReadOnly Property OriginalEvent_TX As String
		Get
			Return m_OrgEvent_TX
		End Get
	End Property
	Public ReadOnly Property OriginalDescription_TX As String
		Get
			Return m_OrgDescription_TX
		End Get
	End Property
	Public ReadOnly Property OriginalResult_TX As String
		Get
			Return m_OrgResult_TX
		End Get
	End Property
	Public ReadOnly Property OriginalReg_NR As Decimal?
		Get
			Return m_OrgReg_NR
		End Get
	End Property
	Public ReadOnly Property OriginalIP_Address_TX As String
		Get
			Return m_OrgIP_Address_TX
		End Get
	End Property
	Public ReadOnly Property OriginalCashier_Time_ID As Decimal?
		Get
			Return m_OrgCashier_Time_ID
		End Get
	End Property
	Public ReadOnly Property OriginalLog_ID As Decimal?
		Get
			Return m_OrgLog_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_DT As Date?
		Get
			Return m_OrgCreat_DT
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_BY As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property
	Public ReadOnly Property OriginalMod_DT As Date?
		Get
			Return m_OrgMod_DT
		End Get
	End Property
	Public ReadOnly Property OriginalMod_BY As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property
	Public ReadOnly Property OriginalActiv_YN As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property
	Public ReadOnly Property OriginalStore_Name_TX As String
		Get
			Return m_OrgStore_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalStore_Number_TX As String
		Get
			Return m_OrgStore_Number_TX
		End Get
	End Property
	Public ReadOnly Property OriginalUsers_UserID As Decimal?
		Get
			Return m_OrgUsers_UserID
		End Get
	End Property
	Public ReadOnly Property OriginalUsers_Name_TX As String
		Get
			Return m_OrgUsers_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalUsers_UserName_TX As String
		Get
			Return m_OrgUsers_UserName_TX
		End Get
	End Property
	Public ReadOnly Property OriginalUsers_UserNum As String
		Get
			Return m_OrgUsers_UserNum
		End Get
	End Property
	''' <summary>
	''' Key the base class sees for this row. It is Nothing whenever Security_Log_ID is unset.
	''' </summary>
	Public Overrides ReadOnly Property PkId As Object
		Get
			Return Me.Security_Log_ID
		End Get
	End Property

	''' <summary>
	''' Loads and accepts in one step, so the loaded values become the Original baseline.
	''' </summary>
	Public Sub LoadDataFromDto(dto As PosCommon.dtoV_SecurityLog)
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' If dto is Nothing, the first member access throws after StartDataLoad has run and m_Dto has
	''' been set, and EndDataLoad is never reached.
	''' </summary>
	Public Sub LoadDataFromDto(dto As PosCommon.dtoV_SecurityLog, Accept As Boolean)
		StartDataLoad()
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		' IsDeleted is taken from the dto before any column is set.
		Me.IsDeleted = dto.IsDeleted
		' Columns go through the setters, so only values that differ from the current ones are
		' written and notified. Because Nothing and "" count as equal, loading a Nothing string
		' over "" keeps "".
		Me.Security_Log_ID = dto.Security_Log_ID
		Me.Store_ID = dto.Store_ID
		Me.User_ID = dto.User_ID
		Me.UserName_TX = dto.UserName_TX
		Me.Log_Date_Time_DT = dto.Log_Date_Time_DT
		Me.Event_TX = dto.Event_TX
		Me.Description_TX = dto.Description_TX
		Me.Result_TX = dto.Result_TX
		Me.Reg_NR = dto.Reg_NR
		Me.IP_Address_TX = dto.IP_Address_TX
		Me.Cashier_Time_ID = dto.Cashier_Time_ID
		Me.Log_ID = dto.Log_ID
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Store_Name_TX = dto.Store_Name_TX
		Me.Store_Number_TX = dto.Store_Number_TX
		Me.Users_UserID = dto.Users_UserID
		Me.Users_Name_TX = dto.Users_Name_TX
		Me.Users_UserName_TX = dto.Users_UserName_TX
		Me.Users_UserNum = dto.Users_UserNum
		EndDataLoad()
		' Accepting after EndDataLoad makes the loaded values the baseline. Passing False leaves
		' the earlier baseline in the Original properties, so they can be compared with what was
		' just loaded.
		If Accept Then AcceptChanges()

		' Child dtos load after the accept, so this row's baseline is already set when that call
		' runs.
		LoadDataInChildDtos()
	End Sub


	''' <summary>
	''' Builds a new dto from the current property values on every call and keeps it in m_Dto in
	''' place of the previous one.
	''' </summary>
	Public Function GetDto() As PosCommon.dtoV_SecurityLog

		m_Dto = New PosCommon.dtoV_SecurityLog

		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' Inserted wins over changed. An inserted row sets only IsInserted and leaves HasChanges
		' at the dto's own default, and a row with neither state sets neither flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			m_Dto.HasChanges = True
		End If

		m_Dto.Security_Log_ID = Me.Security_Log_ID
		m_Dto.Store_ID = Me.Store_ID
		m_Dto.User_ID = Me.User_ID
		m_Dto.UserName_TX = Me.UserName_TX
		m_Dto.Log_Date_Time_DT = Me.Log_Date_Time_DT
		m_Dto.Event_TX = Me.Event_TX
		m_Dto.Description_TX = Me.Description_TX
		m_Dto.Result_TX = Me.Result_TX
		m_Dto.Reg_NR = Me.Reg_NR
		m_Dto.IP_Address_TX = Me.IP_Address_TX
		m_Dto.Cashier_Time_ID = Me.Cashier_Time_ID
		m_Dto.Log_ID = Me.Log_ID
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Store_Name_TX = Me.Store_Name_TX
		m_Dto.Store_Number_TX = Me.Store_Number_TX
		m_Dto.Users_UserID = Me.Users_UserID
		m_Dto.Users_Name_TX = Me.Users_Name_TX
		m_Dto.Users_UserName_TX = Me.Users_UserName_TX
		m_Dto.Users_UserNum = Me.Users_UserNum
		' Runs only after m_Dto holds this call's filled dto, so anything it reads there sees the
		' values just copied.
		GetChildDtos()

		' Returns the same instance now held in m_Dto, so changes made to it by the caller are
		' visible through m_Dto until the next GetDto or load.
		Return m_Dto
	End Function

	''' <summary>
	''' Starts from the empty constructor, so LoadNew runs first, and then copies the columns
	''' through the setters. IsDeleted, ParentList, the Original baseline and any edit snapshot are
	''' not copied.
	''' </summary>
	Public Function GetClone() As V_SecurityLog
		Dim cln As New V_SecurityLog()
		' A new GUID keeps the clone's dto identity separate from the source's, so GetDto on each
		' yields distinct DtoGUID values.
		cln.DtoGUID = Guid.NewGuid()
		cln.Security_Log_ID = Me.Security_Log_ID
		cln.Store_ID = Me.Store_ID
		cln.User_ID = Me.User_ID
		cln.UserName_TX = Me.UserName_TX
		cln.Log_Date_Time_DT = Me.Log_Date_Time_DT
		cln.Event_TX = Me.Event_TX
		cln.Description_TX = Me.Description_TX
		cln.Result_TX = Me.Result_TX
		cln.Reg_NR = Me.Reg_NR
		cln.IP_Address_TX = Me.IP_Address_TX
		cln.Cashier_Time_ID = Me.Cashier_Time_ID
		cln.Log_ID = Me.Log_ID
		cln.Creat_DT = Me.Creat_DT
		cln.Creat_BY = Me.Creat_BY
		cln.Mod_DT = Me.Mod_DT
		cln.Mod_BY = Me.Mod_BY
		cln.Activ_YN = Me.Activ_YN
		cln.Store_Name_TX = Me.Store_Name_TX
		cln.Store_Number_TX = Me.Store_Number_TX
		cln.Users_UserID = Me.Users_UserID
		cln.Users_Name_TX = Me.Users_Name_TX
		cln.Users_UserName_TX = Me.Users_UserName_TX
		cln.Users_UserNum = Me.Users_UserNum

		Return cln
	End Function

End Class
