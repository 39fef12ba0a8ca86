''' <summary>
''' Business record for one user's work timer. Like its transfer object it only stores the times;
''' nothing here ticks.
''' </summary>
Public Class StoreLiveTimer
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' Holds the DTO last passed to LoadDataFromDto or last built by GetDto. Both methods set it
	''' before they call into the child-DTO methods. GetDto swaps in a new object on every call, so
	''' a DTO it returned earlier is never written by later calls.
	''' </summary>
	Private m_Dto As PosCommon.dtoStoreLiveTimer

#End Region

#Region "Class Overrides"

	''' <summary>
	''' A new timer starts active ("Y").
	''' </summary>
	Public Overrides Sub LoadDefaults()

		' This goes through the property setter, not the backing field. Starting from Nothing, "Y"
		' counts as a change and raises a notification for Activ_YN.
		Activ_YN = "Y"

	End Sub

#End Region

#Region "Constructors"

	Public Sub New()

		LoadNew()

	End Sub

#End Region

#Region "Parent List"

	''' <summary>
	''' Friend, so collection code in the same assembly can set it directly. When it is Nothing the
	''' record stands alone, and CancelEdit skips the removal step.
	''' </summary>
	Friend m_ParentList As StoreLiveTimerCollection

	Public Property ParentList As StoreLiveTimerCollection
		Get
			Return m_ParentList
		End Get
		Set(value As StoreLiveTimerCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' The snapshot covers the twenty data fields only. DtoGUID and IsDeleted are not captured,
		' so CancelEdit never rolls them back.
		If Not m_Editing Then

			m_OldTime_NR = m_Time_NR
			m_OldPrev_Time_NR = m_Prev_Time_NR
			m_OldTimer_Index_NR = m_Timer_Index_NR
			m_OldName_TX = m_Name_TX
			m_OldIs_Running_YN = m_Is_Running_YN
			m_OldStart_Time_DT = m_Start_Time_DT
			m_OldAccount_NR = m_Account_NR
			m_OldIssue_ID = m_Issue_ID
			m_OldIssue_Key_TX = m_Issue_Key_TX
			m_OldWork_Log_TX = m_Work_Log_TX
			m_OldUserID = m_UserID
			m_OldTimer_ID = m_Timer_ID
			m_OldActiv_YN = m_Activ_YN
			m_OldMod_DT = m_Mod_DT
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_BY = m_Mod_BY
			m_OldCust_ID = m_Cust_ID
			m_OldPhone_TX = m_Phone_TX
			m_OldContact_Name_TX = m_Contact_Name_TX
		End If

		' Set only after the snapshot, so the guard above is False just on the first call of an
		' edit, and repeat calls leave the saved values untouched.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without an open edit the fields stay as they are. The Old fields may still hold values
		' from an earlier edit, and restoring them now would roll back to stale data.
		If m_Editing Then

			m_Time_NR = m_OldTime_NR
			m_Prev_Time_NR = m_OldPrev_Time_NR
			m_Timer_Index_NR = m_OldTimer_Index_NR
			m_Name_TX = m_OldName_TX
			m_Is_Running_YN = m_OldIs_Running_YN
			m_Start_Time_DT = m_OldStart_Time_DT
			m_Account_NR = m_OldAccount_NR
			m_Issue_ID = m_OldIssue_ID
			m_Issue_Key_TX = m_OldIssue_Key_TX
			m_Work_Log_TX = m_OldWork_Log_TX
			m_UserID = m_OldUserID
			m_Timer_ID = m_OldTimer_ID
			m_Activ_YN = m_OldActiv_YN
			m_Mod_DT = m_OldMod_DT
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_BY = m_OldMod_BY
			m_Cust_ID = m_OldCust_ID
			m_Phone_TX = m_OldPhone_TX
			m_Contact_Name_TX = m_OldContact_Name_TX
		End If

		' This check does not depend on m_Editing. A new record held by a list is removed whether
		' or not an edit was open, for example a row added through AddNewCore and then cancelled.
		If m_NewObject And m_ParentList IsNot Nothing Then

			m_ParentList.Remove(Me)

		End If

		' Cleared so the next BeginEdit takes a fresh snapshot instead of keeping this one.
		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	''' <summary>
	''' DtoGUID ties this record to its DTOs across save round trips. Collections match returned
	''' records by this value. Unlike the data properties, its setter raises no change notification.
	''' </summary>
	Private m_DtoGUID As Guid
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property


	Private m_Time_NR As System.Nullable(Of Decimal)
	Public Property Time_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Time_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Time_NR) Then
				' Decimal equality ignores trailing zeros. Setting 5.0 over a stored 5.00 counts
				' as no change, and the stored value keeps its 5.00 scale.
				Me.m_Time_NR = value
				Me.NotifyPropertyChanged("Time_NR")
			End If
		End Set
	End Property


	Private m_Prev_Time_NR As System.Nullable(Of Decimal)
	Public Property Prev_Time_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Prev_Time_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Prev_Time_NR) Then
				Me.m_Prev_Time_NR = value
				Me.NotifyPropertyChanged("Prev_Time_NR")
			End If
		End Set
	End Property


	Private m_Timer_Index_NR As System.Nullable(Of Decimal)
	Public Property Timer_Index_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Timer_Index_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Timer_Index_NR) Then
				Me.m_Timer_Index_NR = value
				Me.NotifyPropertyChanged("Timer_Index_NR")
			End If
		End Set
	End Property


	Private m_Name_TX As String
	Public Property Name_TX() As String
		Get
			Return Me.m_Name_TX
		End Get
		Set(ByVal value As String)
			' VB string comparison counts Nothing and "" as equal, so neither replaces the other.
			If value <> Me.m_Name_TX Then
				Me.m_Name_TX = value
				Me.NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property


	Private m_Is_Running_YN As String
	Public Property Is_Running_YN() As String
		Get
			Return Me.m_Is_Running_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Is_Running_YN Then
				Me.m_Is_Running_YN = value
				Me.NotifyPropertyChanged("Is_Running_YN")
			End If
		End Set
	End Property


	Private m_Start_Time_DT As System.Nullable(Of DateTime)
	Public Property Start_Time_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Start_Time_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Start_Time_DT) Then
				' DateTime equality compares ticks and ignores Kind. A UTC value and a Local value
				' with the same ticks count as equal here, so the stored Kind is kept and no
				' notification is raised.
				Me.m_Start_Time_DT = value
				Me.NotifyPropertyChanged("Start_Time_DT")
			End If
		End Set
	End Property


	Private m_Account_NR As System.Nullable(Of Decimal)
	Public Property Account_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Account_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Account_NR) Then
				Me.m_Account_NR = value
				Me.NotifyPropertyChanged("Account_NR")
			End If
		End Set
	End Property


	Private m_Issue_ID As System.Nullable(Of Decimal)
	Public Property Issue_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Issue_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Issue_ID) Then
				Me.m_Issue_ID = value
				Me.NotifyPropertyChanged("Issue_ID")
			End If
		End Set
	End Property


	Private m_Issue_Key_TX As String
	Public Property Issue_Key_TX() As String
		Get
			Return Me.m_Issue_Key_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Issue_Key_TX Then
				Me.m_Issue_Key_TX = value
				Me.NotifyPropertyChanged("Issue_Key_TX")
			End If
		End Set
	End Property


	Private m_Work_Log_TX As String
	Public Property Work_Log_TX() As String
		Get
			Return Me.m_Work_Log_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Work_Log_TX Then
				Me.m_Work_Log_TX = value
				Me.NotifyPropertyChanged("Work_Log_TX")
			End If
		End Set
	End Property


	Private m_UserID As System.Nullable(Of Decimal)
	Public Property UserID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_UserID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_UserID) Then
				Me.m_UserID = value
				Me.NotifyPropertyChanged("UserID")
			End If
		End Set
	End Property


	Private m_Timer_ID As System.Nullable(Of Decimal)
	Public Property Timer_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Timer_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Timer_ID) Then
				Me.m_Timer_ID = value
				Me.NotifyPropertyChanged("Timer_ID")
			End If
		End Set
	End Property


	Private m_Activ_YN As String
	Public Property Activ_YN() As String
		Get
			Return Me.m_Activ_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Activ_YN Then
				Me.m_Activ_YN = value
				Me.NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property


	Private m_Mod_DT As System.Nullable(Of DateTime)
	Public Property Mod_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Mod_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Mod_DT) Then
				Me.m_Mod_DT = value
				Me.NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property


	Private m_Creat_DT As System.Nullable(Of DateTime)
	Public Property Creat_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Creat_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Creat_DT) Then
				Me.m_Creat_DT = value
				Me.NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property


	Private m_Creat_BY As String
	Public Property Creat_BY() As String
		Get
			Return Me.m_Creat_BY
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Creat_BY Then
				Me.m_Creat_BY = value
				Me.NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property


	Private m_Mod_BY As String
	Public Property Mod_BY() As String
		Get
			Return Me.m_Mod_BY
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Mod_BY Then
				Me.m_Mod_BY = value
				Me.NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property


	Private m_Cust_ID As System.Nullable(Of Decimal)
	Public Property Cust_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Cust_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Cust_ID) Then
				Me.m_Cust_ID = value
				Me.NotifyPropertyChanged("Cust_ID")
			End If
		End Set
	End Property


	Private m_Phone_TX As String
	Public Property Phone_TX() As String
		Get
			Return Me.m_Phone_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Phone_TX Then
				Me.m_Phone_TX = value
				Me.NotifyPropertyChanged("Phone_TX")
			End If
		End Set
	End Property


	Private m_Contact_Name_TX As String
	Public Property Contact_Name_TX() As String
		Get
			Return Me.m_Contact_Name_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Contact_Name_TX Then
				Me.m_Contact_Name_TX = value
				Me.NotifyPropertyChanged("Contact_Name_TX")
			End If
		End Set
	End Property


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldTime_NR As System.Nullable(Of Decimal)
	Private m_OldPrev_Time_NR As System.Nullable(Of Decimal)
	Private m_OldTimer_Index_NR As System.Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldIs_Running_YN As String
	Private m_OldStart_Time_DT As System.Nullable(Of DateTime)
	Private m_OldAccount_NR As System.Nullable(Of Decimal)
	Private m_OldIssue_ID As System.Nullable(Of Decimal)
	Private m_OldIssue_Key_TX As String
	Private m_OldWork_Log_TX As String
	Private m_OldUserID As System.Nullable(Of Decimal)
	Private m_OldTimer_ID As System.Nullable(Of Decimal)
	Private m_OldActiv_YN As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_BY As String
	Private m_OldCust_ID As System.Nullable(Of Decimal)
	Private m_OldPhone_TX As String
	Private m_OldContact_Name_TX As String


	''' <summary>
	''' When Timer_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' Reads through the Timer_ID property. A clone made by GetClone therefore reports the
			' same PkId as its source.
			Return Me.Timer_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoStoreLiveTimer)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoStoreLiveTimer, ByVal Accept As Boolean)

		' Must come before the first setter call, so that the assignments below raise no change
		' notifications.
		StartDataLoad()

		' Keeps a reference to the caller's DTO, not a copy.
		m_Dto = dto

		' The record takes on the DTO's GUID. This is why collections create records for loading
		' without defaults: the GUID comes from here.
		Me.DtoGUID = dto.DtoGUID
		' IsDeleted is set outside the snapshot fields, so a later CancelEdit does not undo it.
		Me.IsDeleted = dto.IsDeleted
		Me.Time_NR = dto.Time_NR
		Me.Prev_Time_NR = dto.Prev_Time_NR
		Me.Timer_Index_NR = dto.Timer_Index_NR
		Me.Name_TX = dto.Name_TX
		Me.Is_Running_YN = dto.Is_Running_YN
		Me.Start_Time_DT = dto.Start_Time_DT
		Me.Account_NR = dto.Account_NR
		Me.Issue_ID = dto.Issue_ID
		Me.Issue_Key_TX = dto.Issue_Key_TX
		Me.Work_Log_TX = dto.Work_Log_TX
		Me.UserID = dto.UserID
		Me.Timer_ID = dto.Timer_ID
		Me.Activ_YN = dto.Activ_YN
		Me.Mod_DT = dto.Mod_DT
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_BY = dto.Mod_BY
		Me.Cust_ID = dto.Cust_ID
		Me.Phone_TX = dto.Phone_TX
		Me.Contact_Name_TX = dto.Contact_Name_TX

		' Paired with StartDataLoad above. Any setter called after this point notifies again.
		EndDataLoad()

		' When False, the loaded values are not made the new baseline.
		If Accept Then
			AcceptChanges()
		End If

		' Runs last, after the fields are filled and m_Dto points at the loaded DTO.
		LoadDataInChildDtos()

	End Sub


	Public Function GetDto() As PosCommon.dtoStoreLiveTimer

		' A new DTO on every call, so repeated calls give independent objects. It copies the
		' current values, not the values at the last load.
		m_Dto = New PosCommon.dtoStoreLiveTimer()

		m_Dto.DtoGUID = Me.DtoGUID
		' The deleted flag travels on the DTO, which lets a delete ride in the same update batch
		' as edits.
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			' For an unchanged record, neither IsInserted nor HasChanges is set on the DTO.
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		m_Dto.Time_NR = Me.Time_NR
		m_Dto.Prev_Time_NR = Me.Prev_Time_NR
		m_Dto.Timer_Index_NR = Me.Timer_Index_NR
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Is_Running_YN = Me.Is_Running_YN
		m_Dto.Start_Time_DT = Me.Start_Time_DT
		m_Dto.Account_NR = Me.Account_NR
		m_Dto.Issue_ID = Me.Issue_ID
		m_Dto.Issue_Key_TX = Me.Issue_Key_TX
		m_Dto.Work_Log_TX = Me.Work_Log_TX
		m_Dto.UserID = Me.UserID
		m_Dto.Timer_ID = Me.Timer_ID
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Cust_ID = Me.Cust_ID
		m_Dto.Phone_TX = Me.Phone_TX
		m_Dto.Contact_Name_TX = Me.Contact_Name_TX

		' Called only after every field of m_Dto has been filled, just before the DTO is returned.
		GetChildDtos()

		Return m_Dto

	End Function


	''' <summary>
	''' The clone gets its own DtoGUID. IsDeleted, ParentList and the edit snapshot are not
	''' copied.
	''' </summary>
	Public Function GetClone() As StoreLiveTimer

		' The constructor runs LoadNew, so the clone starts as a new record. The property copies
		' below go through the setters, with no data-load bracket, so each value that differs from
		' the fresh default raises a notification.
		Dim Clone As StoreLiveTimer = New StoreLiveTimer()

		' A fresh GUID keeps a GUID merge from mixing up the clone with its source.
		Clone.DtoGUID = Guid.NewGuid()
		Clone.Time_NR = Me.Time_NR
		Clone.Prev_Time_NR = Me.Prev_Time_NR
		Clone.Timer_Index_NR = Me.Timer_Index_NR
		Clone.Name_TX = Me.Name_TX
		Clone.Is_Running_YN = Me.Is_Running_YN
		Clone.Start_Time_DT = Me.Start_Time_DT
		Clone.Account_NR = Me.Account_NR
		Clone.Issue_ID = Me.Issue_ID
		Clone.Issue_Key_TX = Me.Issue_Key_TX
		Clone.Work_Log_TX = Me.Work_Log_TX
		Clone.UserID = Me.UserID
		' Timer_ID is copied as is. Clone and source share a PkId even though their DtoGUIDs
		' differ.
		Clone.Timer_ID = Me.Timer_ID
		Clone.Activ_YN = Me.Activ_YN
		Clone.Mod_DT = Me.Mod_DT
		Clone.Creat_DT = Me.Creat_DT
		Clone.Creat_BY = Me.Creat_BY
		Clone.Mod_BY = Me.Mod_BY
		Clone.Cust_ID = Me.Cust_ID
		Clone.Phone_TX = Me.Phone_TX
		Clone.Contact_Name_TX = Me.Contact_Name_TX

		Return Clone

	End Function


#End Region

End Class
