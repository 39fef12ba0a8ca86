' Wraps one payouts-report row as an editable object that moves its six columns to and from a
' dtoV_PayoutsReport. Each column is kept three times: the current value, an Old copy taken by
' BeginEdit for CancelEdit to restore, and an Org copy taken by AcceptChanges and read through the
' Original properties. LoadDataFromDto fills the current values through the property setters and
' by default then accepts them. GetDto builds a fresh DTO from the current values plus an insert
' or change flag. The setters raise NotifyPropertyChanged only when a value really differs, and
' PkId reports no key for this row.
Imports GalriVik
Imports PosCommon
Partial Public Class V_PayoutsReport
	Inherits GalriVik.BaseBizDataObject
#Region "Member Variables"
	''' <summary>
	''' Identity carried to and from the DTO; GetClone gives the copy a new one instead of sharing
	''' it.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Last DTO loaded or built; GetDto replaces it on every call, so it does not follow later
	''' edits.
	''' </summary>
	Private m_Dto As PosCommon.dtoV_PayoutsReport
	Private m_Store_ID As Nullable(Of Decimal)
	Private m_Reg_Num_NR As Nullable(Of Decimal)
	Private m_POS_Sale_NR As Nullable(Of Decimal)
	Private m_Amnt_Nr As Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Sale_DT As Nullable(Of DateTime)
	''' <summary>
	''' Old fields hold the snapshot from the first BeginEdit and are read back only by CancelEdit.
	''' </summary>
	Private m_OldStore_ID As Nullable(Of Decimal)
	Private m_OldReg_Num_NR As Nullable(Of Decimal)
	Private m_OldPOS_Sale_NR As Nullable(Of Decimal)
	Private m_OldAmnt_Nr As Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldSale_DT As Nullable(Of DateTime)
	''' <summary>
	''' Org fields hold the snapshot from AcceptChanges and are returned by the Original properties.
	''' </summary>
	Private m_OrgStore_ID As Nullable(Of Decimal)
	Private m_OrgReg_Num_NR As Nullable(Of Decimal)
	Private m_OrgPOS_Sale_NR As Nullable(Of Decimal)
	Private m_OrgAmnt_Nr As Nullable(Of Decimal)
	Private m_OrgName_TX As String
	Private m_OrgSale_DT As Nullable(Of DateTime)

	''' <summary>
	''' CancelEdit removes a new, cancelled row from this list when it is set; Friend lets code in
	''' the same assembly set it without the property.
	''' </summary>
	Friend m_ParentList As V_PayoutsReportCollection
#End Region
#Region "Constructor"
	Sub New()
		MyBase.new() 	'Performs new BusinessBase object creation.
		' LoadNew is called only by this constructor; the keyed constructor below skips it.
		LoadNew()
	End Sub
	'Constructor with Keys
	Sub New(ByVal nStore_ID As Nullable(Of Decimal), _
		   ByVal nReg_Num_NR As Nullable(Of Decimal), _
		   ByVal nPOS_Sale_NR As Nullable(Of Decimal), _
		   ByVal nAmnt_Nr As Nullable(Of Decimal), _
		   ByVal nName_TX As String, _
		   ByVal nSale_DT As Nullable(Of DateTime))
		' Fields are written directly, so no NotifyPropertyChanged is raised and the Org and Old
		' copies stay empty until AcceptChanges or BeginEdit runs.
		m_Store_ID = nStore_ID
		m_Reg_Num_NR = nReg_Num_NR
		m_POS_Sale_NR = nPOS_Sale_NR
		m_Amnt_Nr = nAmnt_Nr
		m_Name_TX = nName_TX
		m_Sale_DT = nSale_DT
	End Sub
#End Region
#Region "Parent BO List"
	Public Property ParentList() As V_PayoutsReportCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_PayoutsReportCollection)
			m_ParentList = Value
		End Set
	End Property
#End Region
#Region "Accept, Begin, Cancel Edit"
	'Copy current values to original values
	Public Overrides Sub AcceptChanges()
		' After this, the Original properties keep these values until the next AcceptChanges; for
		' example OriginalAmnt_Nr stays 10 after Amnt_Nr is set to 12.
		m_OrgStore_ID = m_Store_ID
		m_OrgReg_Num_NR = m_Reg_Num_NR
		m_OrgPOS_Sale_NR = m_POS_Sale_NR
		m_OrgAmnt_Nr = m_Amnt_Nr
		m_OrgName_TX = m_Name_TX
		m_OrgSale_DT = m_Sale_DT
		MyBase.AcceptChanges()
	End Sub

	'Save current values before editing. 
	Public Overrides Sub BeginEdit()
		' Only the first BeginEdit takes the snapshot; a second call while editing keeps the
		' earlier values, so CancelEdit rolls back to the state before the first call.
		If Not m_Editing Then
			m_OldStore_ID = m_Store_ID
			m_OldReg_Num_NR = m_Reg_Num_NR
			m_OldPOS_Sale_NR = m_POS_Sale_NR
			m_OldAmnt_Nr = m_Amnt_Nr
			m_OldName_TX = m_Name_TX
			m_OldSale_DT = m_Sale_DT
		End If
		m_Editing = True
	End Sub

	'Re-establish original values from old variables
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			' Restores by writing fields directly, so listeners get no change notification for the
			' rolled-back values.
			m_Store_ID = m_OldStore_ID
			m_Reg_Num_NR = m_OldReg_Num_NR
			m_POS_Sale_NR = m_OldPOS_Sale_NR
			m_Amnt_Nr = m_OldAmnt_Nr
			m_Name_TX = m_OldName_TX
			m_Sale_DT = m_OldSale_DT
		End If
		' A new row that is cancelled is taken out of its parent list; this runs even when no edit
		' was open.
		If m_NewObject And Not m_ParentList Is Nothing Then
			m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub
#End Region

#Region "Public Properties"
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As Guid)
			m_DtoGUID = Value
		End Set
	End Property

	Public Property Store_ID() As Nullable(Of Decimal)
		Get
			If Not m_Store_ID.HasValue Then
				Return Nothing
			Else
				Return m_Store_ID.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Three cases notify: no value to a value, a value to none, and one value to a
			' different one. Example: Nothing to 5 notifies, 5 to 5 does nothing, 5 to 7 notifies.
			If Value.HasValue And Not m_Store_ID.HasValue Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			Else
				' Decimal equality ignores scale, so setting 5.00 while 5 is held changes nothing
				' and the stored 5 is kept.
				If Not Value Is Nothing AndAlso Not m_Store_ID Is Nothing AndAlso _
					Not Value.Equals(m_Store_ID) Then
					m_Store_ID = Value
					NotifyPropertyChanged("Store_ID")
				End If
			End If
		End Set
	End Property
	Public Property Reg_Num_NR() As Nullable(Of Decimal)
		Get
			If Not m_Reg_Num_NR.HasValue Then
				Return Nothing
			Else
				Return m_Reg_Num_NR.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_Reg_Num_NR.HasValue Then
				m_Reg_Num_NR = Value
				NotifyPropertyChanged("Reg_Num_NR")
			ElseIf m_Reg_Num_NR.HasValue And Not Value.HasValue Then
				m_Reg_Num_NR = Value
				NotifyPropertyChanged("Reg_Num_NR")
			Else
				If Not Value Is Nothing AndAlso Not m_Reg_Num_NR Is Nothing AndAlso _
					Not Value.Equals(m_Reg_Num_NR) Then
					m_Reg_Num_NR = Value
					NotifyPropertyChanged("Reg_Num_NR")
				End If
			End If
		End Set
	End Property
	Public Property POS_Sale_NR() As Nullable(Of Decimal)
		Get
			If Not m_POS_Sale_NR.HasValue Then
				Return Nothing
			Else
				Return m_POS_Sale_NR.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_POS_Sale_NR.HasValue Then
				m_POS_Sale_NR = Value
				NotifyPropertyChanged("POS_Sale_NR")
			ElseIf m_POS_Sale_NR.HasValue And Not Value.HasValue Then
				m_POS_Sale_NR = Value
				NotifyPropertyChanged("POS_Sale_NR")
			Else
				If Not Value Is Nothing AndAlso Not m_POS_Sale_NR Is Nothing AndAlso _
					Not Value.Equals(m_POS_Sale_NR) Then
					m_POS_Sale_NR = Value
					NotifyPropertyChanged("POS_Sale_NR")
				End If
			End If
		End Set
	End Property
	Public Property Amnt_Nr() As Nullable(Of Decimal)
		Get
			If Not m_Amnt_Nr.HasValue Then
				Return Nothing
			Else
				Return m_Amnt_Nr.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_Amnt_Nr.HasValue Then
				m_Amnt_Nr = Value
				NotifyPropertyChanged("Amnt_Nr")
			ElseIf m_Amnt_Nr.HasValue And Not Value.HasValue Then
				m_Amnt_Nr = Value
				NotifyPropertyChanged("Amnt_Nr")
			Else
				If Not Value Is Nothing AndAlso Not m_Amnt_Nr Is Nothing AndAlso _
					Not Value.Equals(m_Amnt_Nr) Then
					m_Amnt_Nr = Value
					NotifyPropertyChanged("Amnt_Nr")
				End If
			End If
		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)
			' Nothing and empty string count alike, so switching between them leaves the stored
			' value as it was and raises nothing.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			Else
				If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso _
					Not Value.Equals(m_Name_TX) Then
					m_Name_TX = Value
					NotifyPropertyChanged("Name_TX")
				End If
			End If
		End Set
	End Property
	Public Property Sale_DT() As Nullable(Of DateTime)
		Get
			If Not m_Sale_DT.HasValue Then
				Return Nothing
			Else
				Return m_Sale_DT.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			If Value.HasValue And Not m_Sale_DT.HasValue Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
			ElseIf m_Sale_DT.HasValue And Not Value.HasValue Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
			Else
				If Not Value Is Nothing AndAlso Not m_Sale_DT Is Nothing AndAlso _
					Not Value.Equals(m_Sale_DT) Then
					m_Sale_DT = Value
					NotifyPropertyChanged("Sale_DT")
				End If
			End If
		End Set
	End Property

	Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgStore_ID
		End Get
	End Property
	Public ReadOnly Property OriginalReg_Num_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgReg_Num_NR
		End Get
	End Property
	Public ReadOnly Property OriginalPOS_Sale_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgPOS_Sale_NR
		End Get
	End Property
	Public ReadOnly Property OriginalAmnt_Nr() As Nullable(Of Decimal)
		Get
			Return m_OrgAmnt_Nr
		End Get
	End Property
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property
	Public ReadOnly Property OriginalSale_DT() As Nullable(Of DateTime)
		Get
			Return m_OrgSale_DT
		End Get
	End Property

	''' <summary>
	''' Returns Nothing, so this row exposes no key through PkId.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Nothing
		End Get
	End Property


#End Region
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PayoutsReport)
		' Short form that always accepts the loaded values.
		LoadDataFromDto(dto, True)
	End Sub

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PayoutsReport, ByVal Accept As Boolean)
		' Values go in through the setters, which compare against what the object already holds,
		' between StartDataLoad and EndDataLoad.
		StartDataLoad()
		m_Dto = dto
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted

		Store_ID = dto.Store_ID
		Reg_Num_NR = dto.Reg_Num_NR
		POS_Sale_NR = dto.POS_Sale_NR
		Amnt_Nr = dto.Amnt_Nr
		Name_TX = dto.Name_TX
		Sale_DT = dto.Sale_DT

		EndDataLoad()
		' With Accept True the loaded values become the Original ones; with False the previous
		' Original values stay.
		If Accept Then
			AcceptChanges()
		End If
		' load child object (s)
		LoadDataInChildDtos()
	End Sub

	Public Function GetDto() As PosCommon.dtoV_PayoutsReport
		m_Dto = New PosCommon.dtoV_PayoutsReport()
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' IsInserted wins over HasChanges: a row that is both inserted and changed is sent with
		' only IsInserted set.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If

		m_Dto.Store_ID = Store_ID
		m_Dto.Reg_Num_NR = Reg_Num_NR
		m_Dto.POS_Sale_NR = POS_Sale_NR
		m_Dto.Amnt_Nr = Amnt_Nr
		m_Dto.Name_TX = Name_TX
		m_Dto.Sale_DT = Sale_DT

		' Child DTOs are gathered after m_Dto has been replaced with the new DTO.
		GetChildDtos()
		Return m_Dto
	End Function

	Public Function GetClone() As V_PayoutsReport
		' The copy is built through the parameterless constructor and the setters; IsDeleted, the
		' Original values and ParentList are not carried over.
		Dim V_PayoutsReport As New V_PayoutsReport()
		V_PayoutsReport.DtoGUID = Guid.NewGuid
		V_PayoutsReport.Store_ID = Store_ID
		V_PayoutsReport.Reg_Num_NR = Reg_Num_NR
		V_PayoutsReport.POS_Sale_NR = POS_Sale_NR
		V_PayoutsReport.Amnt_Nr = Amnt_Nr
		V_PayoutsReport.Name_TX = Name_TX
		V_PayoutsReport.Sale_DT = Sale_DT

		Return V_PayoutsReport
	End Function

End Class
