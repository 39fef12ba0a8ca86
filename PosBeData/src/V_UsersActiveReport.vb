' Holds one row of a user activity report as an editable object that keeps three copies of each of
' its seven values: the current value, an undo copy taken by BeginEdit and an accepted copy taken
' by AcceptChanges. Values arrive through LoadDataFromDto, which sets them between StartDataLoad
' and EndDataLoad and then, by default, accepts them. Values leave through GetDto, which builds a
' fresh dto carrying the values plus the insert or change flags. Each setter assigns and raises
' NotifyPropertyChanged only when the value really differs. CancelEdit restores the undo copy and
' drops a new object from its ParentList.
Imports GalriVik
Imports PosCommon

Public Class V_UsersActiveReport
	Inherits BaseBizDataObject
	'
	Private m_DtoGUID As Guid
	''' <summary>
	''' Replaced on every LoadDataFromDto and every GetDto call, so it holds whichever dto was
	''' loaded or built last.
	''' </summary>
	Private m_Dto As dtoV_UsersActiveReport
	''' <summary>
	''' Current values read and written by the public properties.
	''' </summary>
	Private m_users_userid As Nullable(Of Decimal)
	Private m_User_Name_TX As String
	Private m_Total_NR As Nullable(Of Decimal)
	Private m_Store_ID As Nullable(Of Decimal)
	Private m_Sale_DT As Nullable(Of DateTime)
	Private m_UserNum As String
	Private m_Sale_Count As Nullable(Of Decimal)
	'
	Private m_Oldusers_userid As Nullable(Of Decimal)
	''' <summary>
	''' With m_Oldusers_userid, this group is the undo copy written by BeginEdit and copied back by
	''' CancelEdit.
	''' </summary>
	Private m_OldUser_Name_TX As String
	Private m_OldTotal_NR As Nullable(Of Decimal)
	Private m_OldStore_ID As Nullable(Of Decimal)
	Private m_OldSale_DT As Nullable(Of DateTime)
	Private m_OldUserNum As String
	Private m_OldSale_Count As Nullable(Of Decimal)
	'
	Private m_Orgusers_userid As Nullable(Of Decimal)
	''' <summary>
	''' With m_Orgusers_userid, this group is written only by AcceptChanges and exposed through the
	''' Original* properties.
	''' </summary>
	Private m_OrgUser_Name_TX As String
	Private m_OrgTotal_NR As Nullable(Of Decimal)
	Private m_OrgStore_ID As Nullable(Of Decimal)
	Private m_OrgSale_DT As Nullable(Of DateTime)
	Private m_OrgUserNum As String
	Private m_OrgSale_Count As Nullable(Of Decimal)
	'
	Public Sub New()
		' The constructor with parameters below does not call LoadNew.
		LoadNew()
	End Sub
	'
	Public Sub New(ByVal nusers_userid As Nullable(Of Decimal), ByVal nUser_Name_TX As String, ByVal nTotal_NR As Nullable(Of Decimal), ByVal nStore_ID As Nullable(Of Decimal), ByVal nSale_DT As Nullable(Of DateTime), ByVal nUserNum As String, ByVal nSale_Count As Nullable(Of Decimal))
		' These assignments write the fields directly instead of going through the setters, so no
		' change notifications fire. The Org values stay Nothing until AcceptChanges runs.
		m_users_userid = nusers_userid
		m_User_Name_TX = nUser_Name_TX
		m_Total_NR = nTotal_NR
		m_Store_ID = nStore_ID
		m_Sale_DT = nSale_DT
		m_UserNum = nUserNum
		m_Sale_Count = nSale_Count
	End Sub
	'
	Friend m_ParentList As V_UsersActiveReportCollection

	Public Property ParentList() As V_UsersActiveReportCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As V_UsersActiveReportCollection)
			m_ParentList = value
		End Set
	End Property
	'
	Public Overrides Sub AcceptChanges()
		' After this runs, each Original* property returns the value as it stood at acceptance.
		m_Orgusers_userid = m_users_userid
		m_OrgUser_Name_TX = m_User_Name_TX
		m_OrgTotal_NR = m_Total_NR
		m_OrgStore_ID = m_Store_ID
		m_OrgSale_DT = m_Sale_DT
		m_OrgUserNum = m_UserNum
		m_OrgSale_Count = m_Sale_Count
		' Call base class
		MyBase.AcceptChanges()
	End Sub
	'
	Public Overrides Sub BeginEdit()
		' Turn on Editing State
		' This allows PropertyChange Events to be Logged
		' otherwise the call is ignored
		If Not m_Editing Then
			' Save Current Value for Undo
			m_Oldusers_userid = m_users_userid
			m_OldUser_Name_TX = m_User_Name_TX
			m_OldTotal_NR = m_Total_NR
			m_OldStore_ID = m_Store_ID
			m_OldSale_DT = m_Sale_DT
			m_OldUserNum = m_UserNum
			m_OldSale_Count = m_Sale_Count
		End If
		' Set only after the check, so a second BeginEdit before CancelEdit keeps the first undo
		' copy instead of overwriting it with edited values.
		m_Editing = True
	End Sub
	'
	' Use the Value stored at the Begin Edit to restore Original value. 
	' Force the Editing State to False
	Public Overrides Sub CancelEdit()
		' Values are restored only while editing, because outside an edit the Old fields may hold
		' a copy from an earlier edit.
		If m_Editing Then
			m_users_userid = m_Oldusers_userid
			m_User_Name_TX = m_OldUser_Name_TX
			m_Total_NR = m_OldTotal_NR
			m_Store_ID = m_OldStore_ID
			m_Sale_DT = m_OldSale_DT
			m_UserNum = m_OldUserNum
			m_Sale_Count = m_OldSale_Count
		End If
		' A new object is removed from its parent list even when no edit was in progress.
		If m_NewObject Then
			If m_ParentList IsNot Nothing Then
				m_ParentList.Remove(Me)
			End If
		End If
		m_Editing = False
	End Sub
	'
	' Unique GUID
	' That can be used to find a specific instance 
	' if there are more than one instance of this Dto
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property 
	' System.Nullable<decimal>
	Public Property users_userid() As Nullable(Of Decimal)
		Get
			' Both branches return Nothing when no value is set, so the getter behaves the same as
			' returning the field.
			If Not m_users_userid.HasValue Then Return Nothing Else Return m_users_userid
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' There are three cases. For example, going from Nothing to 5, or from 5 to Nothing,
			' assigns and notifies. Going from 5 to 5 does nothing. Going from Nothing to Nothing
			' matches no branch, so nothing happens.
			If Value.HasValue = True And m_users_userid.HasValue = False Then
				m_users_userid = Value
				NotifyPropertyChanged("users_userid")
			ElseIf m_users_userid.HasValue = True And Value.HasValue = False Then
				m_users_userid = Value
				NotifyPropertyChanged("users_userid")
			ElseIf Value.HasValue And m_users_userid.HasValue Then
				If Not Value.Equals(m_users_userid) Then
					m_users_userid = Value
					NotifyPropertyChanged("users_userid")
				End If
			End If
		End Set
	End Property
	'
	Public Property User_Name_TX() As String
		Get
			Return m_User_Name_TX
		End Get
		Set(ByVal Value As String)
			' Nothing and "" count as the same here. Setting "" when the field is Nothing matches
			' no branch, so the field stays Nothing and no event fires.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_User_Name_TX) Then
				m_User_Name_TX = Value
				NotifyPropertyChanged("User_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_User_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_User_Name_TX = Value
				NotifyPropertyChanged("User_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_User_Name_TX) Then
				' String.Equals compares ordinally and case-sensitively, so changing "ann" to
				' "Ann" counts as a change.
				If Not Value.Equals(m_User_Name_TX) Then
					m_User_Name_TX = Value
					NotifyPropertyChanged("User_Name_TX")
				End If
			End If
		End Set
	End Property 
	' System.Nullable<decimal>
	Public Property Total_NR() As Nullable(Of Decimal)
		Get
			If Not m_Total_NR.HasValue Then Return Nothing Else Return m_Total_NR
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue = True And m_Total_NR.HasValue = False Then
				m_Total_NR = Value
				NotifyPropertyChanged("Total_NR")
			ElseIf m_Total_NR.HasValue = True And Value.HasValue = False Then
				m_Total_NR = Value
				NotifyPropertyChanged("Total_NR")
			ElseIf Value.HasValue And m_Total_NR.HasValue Then
				If Not Value.Equals(m_Total_NR) Then
					m_Total_NR = Value
					NotifyPropertyChanged("Total_NR")
				End If
			End If
		End Set
	End Property 
	' System.Nullable<decimal>
	Public Property Store_ID() As Nullable(Of Decimal)
		Get
			If Not m_Store_ID.HasValue Then Return Nothing Else Return m_Store_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue = True And m_Store_ID.HasValue = False Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf m_Store_ID.HasValue = True And Value.HasValue = False Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf Value.HasValue And m_Store_ID.HasValue Then
				If Not Value.Equals(m_Store_ID) Then
					m_Store_ID = Value
					NotifyPropertyChanged("Store_ID")
				End If
			End If
		End Set
	End Property 
	' System.Nullable<DateTime>
	Public Property Sale_DT() As Nullable(Of DateTime)
		Get
			If Not m_Sale_DT.HasValue Then Return Nothing Else Return m_Sale_DT
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			If Value.HasValue = True And m_Sale_DT.HasValue = False Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
			ElseIf m_Sale_DT.HasValue = True And Value.HasValue = False Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
			ElseIf Value.HasValue And m_Sale_DT.HasValue Then
				If Not Value.Equals(m_Sale_DT) Then
					m_Sale_DT = Value
					NotifyPropertyChanged("Sale_DT")
				End If
			End If
		End Set
	End Property
	'
	Public Property UserNum() As String
		Get
			Return m_UserNum
		End Get
		Set(ByVal Value As String)
			' This follows the same rules as User_Name_TX: Nothing and "" are equal, and other
			' values compare case-sensitively.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UserNum) Then
				m_UserNum = Value
				NotifyPropertyChanged("UserNum")
			ElseIf Not String.IsNullOrEmpty(m_UserNum) And String.IsNullOrEmpty(Value) Then
				m_UserNum = Value
				NotifyPropertyChanged("UserNum")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UserNum) Then
				If Not Value.Equals(m_UserNum) Then
					m_UserNum = Value
					NotifyPropertyChanged("UserNum")
				End If
			End If
		End Set
	End Property 
	' System.Nullable<decimal>
	Public Property Sale_Count() As Nullable(Of Decimal)
		Get
			If Not m_Sale_Count.HasValue Then Return Nothing Else Return m_Sale_Count
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' The same three-case rule as users_userid applies: a notification fires only on a
			' switch between set and unset, or on a different value.
			If Value.HasValue = True And m_Sale_Count.HasValue = False Then
				m_Sale_Count = Value
				NotifyPropertyChanged("Sale_Count")
			ElseIf m_Sale_Count.HasValue = True And Value.HasValue = False Then
				m_Sale_Count = Value
				NotifyPropertyChanged("Sale_Count")
			ElseIf Value.HasValue And m_Sale_Count.HasValue Then
				If Not Value.Equals(m_Sale_Count) Then
					m_Sale_Count = Value
					NotifyPropertyChanged("Sale_Count")
				End If
			End If
		End Set
	End Property
	' Return Original Value for
	' System.Nullable<decimal>
	Public ReadOnly Property Originalusers_userid() As Nullable(Of Decimal)
		Get
			Return m_Orgusers_userid
		End Get
	End Property
	'
	Public ReadOnly Property OriginalUser_Name_TX() As String
		Get
			Return m_OrgUser_Name_TX
		End Get
	End Property
	' Return Original Value for
	' System.Nullable<decimal>
	Public ReadOnly Property OriginalTotal_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgTotal_NR
		End Get
	End Property
	' Return Original Value for
	' System.Nullable<decimal>
	Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgStore_ID
		End Get
	End Property
	' Return Original Value for
	' System.Nullable<DateTime>
	Public ReadOnly Property OriginalSale_DT() As Nullable(Of DateTime)
		Get
			Return m_OrgSale_DT
		End Get
	End Property
	'
	Public ReadOnly Property OriginalUserNum() As String
		Get
			Return m_OrgUserNum
		End Get
	End Property
	' Return Original Value for
	' System.Nullable<decimal>
	Public ReadOnly Property OriginalSale_Count() As Nullable(Of Decimal)
		Get
			Return m_OrgSale_Count
		End Get
	End Property
	' 
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' This row has no primary key value.
			Return Nothing
		End Get
	End Property
	'
	Public Sub LoadDataFromDto(dto as dtoV_UsersActiveReport)
		' Loads the values and then accepts them, so the Original* properties match the dto.
		LoadDataFromDto(dto, True)
	End Sub
	Public Sub LoadDataFromDto(dto as dtoV_UsersActiveReport, ByVal Accept as Boolean)
		'
		' Starting Sub
		'
		MyBase.StartDataLoad()
		'
		' Save Dto Values
		'
		m_Dto = dto
		' Each assignment goes through its setter. A dto value equal to the current one, or an
		' empty string where the field is Nothing, leaves the field untouched.
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		users_userid = dto.users_userid
		User_Name_TX = dto.User_Name_TX
		Total_NR = dto.Total_NR
		Store_ID = dto.Store_ID
		Sale_DT = dto.Sale_DT
		UserNum = dto.UserNum
		Sale_Count = dto.Sale_Count
		' Loading Data has Completed
		MyBase.EndDataLoad()
		' When Accept is False, the Org values are not refreshed, so the Original* properties
		' still return what was accepted before this load.
		If Accept Then
			Me.AcceptChanges()
		End If
		'
		' Notify All Child Dtos to reload their data
		'
		LoadDataInChildDtos()
	End Sub
	'
	Public Function GetDto() As dtoV_UsersActiveReport
		'
		' Create New Instance of Dto
		'
		m_Dto = New dtoV_UsersActiveReport
		'
		' Set Properties on Dto that can help Upstream Processing
		'
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' IsInserted takes precedence. An inserted object's dto never has HasChanges set by this
		' method.
		If IsInserted Then
			m_Dto.IsInserted = True
		Else
			If HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If
		'
		' Move Changed Data to Dto Class
		'
		m_Dto.users_userid = users_userid
		' The getters are used here, so the dto receives exactly what the public properties
		' report.
		m_Dto.User_Name_TX = User_Name_TX
		m_Dto.Total_NR = Total_NR
		m_Dto.Store_ID = Store_ID
		m_Dto.Sale_DT = Sale_DT
		m_Dto.UserNum = UserNum
		m_Dto.Sale_Count = Sale_Count
		' Obtain Child Dtos
		GetChildDtos()
		' All Done
		Return m_Dto
	End Function
	''' <summary>
	''' Builds a copy through the parameterless constructor, so LoadNew runs for the copy.
	''' </summary>
	Public Function GetClone() As V_UsersActiveReport
		' Only the seven values and a newly generated GUID are set on the copy. ParentList,
		' IsDeleted and the Old and Org values are not copied.
		Dim newDto As V_UsersActiveReport = New V_UsersActiveReport()
		'
		newDto.DtoGUID = Guid.NewGuid()
		' users_userid
		newDto.users_userid = users_userid
		' User_Name_TX
		newDto.User_Name_TX = User_Name_TX
		' Total_NR
		newDto.Total_NR = Total_NR
		' Store_ID
		newDto.Store_ID = Store_ID
		' Sale_DT
		newDto.Sale_DT = Sale_DT
		' UserNum
		newDto.UserNum = UserNum
		' Sale_Count
		newDto.Sale_Count = Sale_Count
		'
		Return newDto
	End Function
End Class
