''' <summary>
''' One card payment total of a register balance: the amount the POS recorded (Pos_Amnt_NR) and
''' an adjustment, both summed by RegBal.TotalCardPayments.
''' </summary>
Public Class RegBalCardPymt
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' Holds the DTO most recently loaded by LoadDataFromDto or built by GetDto. GetDto replaces it
	''' with a new instance on every call, so after a save it no longer points at the DTO that was
	''' loaded.
	''' </summary>
	Private m_Dto As PosCommon.dtoRegBalCardPymt

#End Region

#Region "Class Overrides"

	''' <summary>
	''' Both amounts feed the parent balance's card total, so a change to either tells the list,
	''' which passes it on to the parent's over/short figure.
	''' </summary>
	Protected Overrides Sub Validate(ByVal prop As String)

		' The base check runs first, for every property name; the parent list is told only
		' afterwards.
		MyBase.Validate(prop)

		' The null test is needed because an item made with New has no parent list until a
		' collection sets one, and its amount changes then go nowhere. Reg_Bal_Amnt_NR and the
		' other fields are not in this test, so changing them does not reach the parent. For
		' example, moving Pos_Amnt_NR from 10 to 12 calls NotifyParent once.
		If (prop = "Pos_Amnt_NR" Or prop = "Adjustment_Amount_NR") AndAlso m_ParentList IsNot Nothing Then
			m_ParentList.NotifyParent()
		End If

	End Sub

#End Region

#Region "Constructors"

	Public Sub New()

		' Every instance goes through the base class's LoadNew setup. No constructor takes a DTO,
		' so stored values are filled in afterwards through LoadDataFromDto.
		LoadNew()

	End Sub

#End Region

#Region "Parent List"

	''' <summary>
	''' Friend, so the owning collection can set it directly. It stays Nothing for a free-standing
	''' item, and both Validate and CancelEdit check for that.
	''' </summary>
	Friend m_ParentList As RegBalCardPymtCollection

	''' <summary>
	''' Setting this only records the reference; it neither adds the item to the collection nor
	''' removes it from the old one.
	''' </summary>
	Public Property ParentList As RegBalCardPymtCollection
		Get
			Return m_ParentList
		End Get
		Set(value As RegBalCardPymtCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' Example: BeginEdit, then Pos_Amnt_NR goes from 10 to 12, then BeginEdit again.
		' CancelEdit restores 10. DtoGUID and IsDeleted are not in the snapshot, so a cancel never
		' reverts them.
		If Not m_Editing Then

			m_OldReg_Bal_Pymt_ID = m_Reg_Bal_Pymt_ID
			m_OldReg_Bal_ID = m_Reg_Bal_ID
			m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
			m_OldRef_Card_Co_CD = m_Ref_Card_Co_CD
			m_OldPos_Amnt_NR = m_Pos_Amnt_NR
			m_OldReg_Bal_Amnt_NR = m_Reg_Bal_Amnt_NR
			m_OldCreat_BY = m_Creat_BY
			m_OldCreat_DT = m_Creat_DT
			m_OldMod_BY = m_Mod_BY
			m_OldMod_DT = m_Mod_DT
			m_OldReg_Bal_Batch_Settle_ID = m_Reg_Bal_Batch_Settle_ID
			m_OldReg_Bal_Batch_Deposit_ID = m_Reg_Bal_Batch_Deposit_ID
			m_OldCardCoName_TX = m_CardCoName_TX
			m_OldName_TX = m_Name_TX
			m_OldAdjustment_Amount_NR = m_Adjustment_Amount_NR
		End If

		' Set even when the snapshot was skipped. In this file, only CancelEdit clears it.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without a prior BeginEdit, nothing is restored. The new-object removal below still runs.
		If m_Editing Then

			m_Reg_Bal_Pymt_ID = m_OldReg_Bal_Pymt_ID
			m_Reg_Bal_ID = m_OldReg_Bal_ID
			m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD
			m_Ref_Card_Co_CD = m_OldRef_Card_Co_CD
			m_Pos_Amnt_NR = m_OldPos_Amnt_NR
			m_Reg_Bal_Amnt_NR = m_OldReg_Bal_Amnt_NR
			m_Creat_BY = m_OldCreat_BY
			m_Creat_DT = m_OldCreat_DT
			m_Mod_BY = m_OldMod_BY
			m_Mod_DT = m_OldMod_DT
			m_Reg_Bal_Batch_Settle_ID = m_OldReg_Bal_Batch_Settle_ID
			m_Reg_Bal_Batch_Deposit_ID = m_OldReg_Bal_Batch_Deposit_ID
			m_CardCoName_TX = m_OldCardCoName_TX
			m_Name_TX = m_OldName_TX
			m_Adjustment_Amount_NR = m_OldAdjustment_Amount_NR
		End If

		' This runs whether or not an edit was open. m_ParentList is not cleared afterwards, so
		' the item still refers to the collection it was removed from.
		If m_NewObject And m_ParentList IsNot Nothing Then

			m_ParentList.Remove(Me)

		End If

		' Cleared so that the next BeginEdit takes a fresh snapshot of the current values.
		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	''' <summary>
	''' Plain setter with no change notification. It is outside the BeginEdit snapshot, so
	''' CancelEdit leaves it as set.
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


	''' <summary>
	''' Backs PkId. A new object keeps this empty until a loaded DTO supplies a value.
	''' </summary>
	Private m_Reg_Bal_Pymt_ID As System.Nullable(Of Decimal)
	Public Property Reg_Bal_Pymt_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_Bal_Pymt_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Reg_Bal_Pymt_ID) Then
				Me.m_Reg_Bal_Pymt_ID = value
				Me.NotifyPropertyChanged("Reg_Bal_Pymt_ID")
			End If
		End Set
	End Property


	Private m_Reg_Bal_ID As System.Nullable(Of Decimal)
	Public Property Reg_Bal_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_Bal_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Reg_Bal_ID) Then
				Me.m_Reg_Bal_ID = value
				Me.NotifyPropertyChanged("Reg_Bal_ID")
			End If
		End Set
	End Property


	Private m_Ref_Sale_Pay_CD As String
	Public Property Ref_Sale_Pay_CD() As String
		Get
			Return Me.m_Ref_Sale_Pay_CD
		End Get
		Set(ByVal value As String)
			' VB string comparison counts Nothing and "" as equal, so neither replaces the other.
			If value <> Me.m_Ref_Sale_Pay_CD Then
				Me.m_Ref_Sale_Pay_CD = value
				Me.NotifyPropertyChanged("Ref_Sale_Pay_CD")
			End If
		End Set
	End Property


	Private m_Ref_Card_Co_CD As String
	Public Property Ref_Card_Co_CD() As String
		Get
			Return Me.m_Ref_Card_Co_CD
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Ref_Card_Co_CD Then
				Me.m_Ref_Card_Co_CD = value
				Me.NotifyPropertyChanged("Ref_Card_Co_CD")
			End If
		End Set
	End Property


	Private m_Pos_Amnt_NR As System.Nullable(Of Decimal)
	Public Property Pos_Amnt_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Pos_Amnt_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Validate looks for the exact text "Pos_Amnt_NR". If this property is renamed, both
			' strings must change together, or the parent total stops updating.
			If Not Nullable.Equals(value, Me.m_Pos_Amnt_NR) Then
				Me.m_Pos_Amnt_NR = value
				Me.NotifyPropertyChanged("Pos_Amnt_NR")
			End If
		End Set
	End Property


	Private m_Reg_Bal_Amnt_NR As System.Nullable(Of Decimal)
	Public Property Reg_Bal_Amnt_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_Bal_Amnt_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Unlike the POS and adjustment amounts, a change here is not listed in Validate, so
			' it is not passed on to the parent list.
			If Not Nullable.Equals(value, Me.m_Reg_Bal_Amnt_NR) Then
				Me.m_Reg_Bal_Amnt_NR = value
				Me.NotifyPropertyChanged("Reg_Bal_Amnt_NR")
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


	Private m_Reg_Bal_Batch_Settle_ID As System.Nullable(Of Decimal)
	Public Property Reg_Bal_Batch_Settle_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_Bal_Batch_Settle_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Reg_Bal_Batch_Settle_ID) Then
				Me.m_Reg_Bal_Batch_Settle_ID = value
				Me.NotifyPropertyChanged("Reg_Bal_Batch_Settle_ID")
			End If
		End Set
	End Property


	Private m_Reg_Bal_Batch_Deposit_ID As System.Nullable(Of Decimal)
	Public Property Reg_Bal_Batch_Deposit_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_Bal_Batch_Deposit_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Reg_Bal_Batch_Deposit_ID) Then
				Me.m_Reg_Bal_Batch_Deposit_ID = value
				Me.NotifyPropertyChanged("Reg_Bal_Batch_Deposit_ID")
			End If
		End Set
	End Property


	Private m_CardCoName_TX As String
	Public Property CardCoName_TX() As String
		Get
			Return Me.m_CardCoName_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_CardCoName_TX Then
				Me.m_CardCoName_TX = value
				Me.NotifyPropertyChanged("CardCoName_TX")
			End If
		End Set
	End Property


	Private m_Name_TX As String
	Public Property Name_TX() As String
		Get
			Return Me.m_Name_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Name_TX Then
				Me.m_Name_TX = value
				Me.NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property


	Private m_Adjustment_Amount_NR As System.Nullable(Of Decimal)
	Public Property Adjustment_Amount_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Adjustment_Amount_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' The second of the two names Validate reacts to. Setting Nothing after a value counts
			' as a change and also reaches the parent.
			If Not Nullable.Equals(value, Me.m_Adjustment_Amount_NR) Then
				Me.m_Adjustment_Amount_NR = value
				Me.NotifyPropertyChanged("Adjustment_Amount_NR")
			End If
		End Set
	End Property


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldReg_Bal_Pymt_ID As System.Nullable(Of Decimal)
	Private m_OldReg_Bal_ID As System.Nullable(Of Decimal)
	Private m_OldRef_Sale_Pay_CD As String
	Private m_OldRef_Card_Co_CD As String
	Private m_OldPos_Amnt_NR As System.Nullable(Of Decimal)
	Private m_OldReg_Bal_Amnt_NR As System.Nullable(Of Decimal)
	Private m_OldCreat_BY As String
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldReg_Bal_Batch_Settle_ID As System.Nullable(Of Decimal)
	Private m_OldReg_Bal_Batch_Deposit_ID As System.Nullable(Of Decimal)
	Private m_OldCardCoName_TX As String
	Private m_OldName_TX As String
	Private m_OldAdjustment_Amount_NR As System.Nullable(Of Decimal)


	''' <summary>
	''' When Reg_Bal_Pymt_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' Reads through the property rather than the field, so it returns the same value a
			' caller of Reg_Bal_Pymt_ID would see.
			Return Me.Reg_Bal_Pymt_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalCardPymt)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalCardPymt, ByVal Accept As Boolean)

		StartDataLoad()

		' Kept so that LoadDataInChildDtos, called at the end, runs after this DTO has been
		' stored.
		m_Dto = dto

		Me.DtoGUID = dto.DtoGUID
		' IsDeleted comes from the DTO, so loading a DTO marked deleted marks this object deleted
		' too.
		Me.IsDeleted = dto.IsDeleted
		Me.Reg_Bal_Pymt_ID = dto.Reg_Bal_Pymt_ID
		Me.Reg_Bal_ID = dto.Reg_Bal_ID
		Me.Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
		Me.Ref_Card_Co_CD = dto.Ref_Card_Co_CD
		Me.Pos_Amnt_NR = dto.Pos_Amnt_NR
		Me.Reg_Bal_Amnt_NR = dto.Reg_Bal_Amnt_NR
		Me.Creat_BY = dto.Creat_BY
		Me.Creat_DT = dto.Creat_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Reg_Bal_Batch_Settle_ID = dto.Reg_Bal_Batch_Settle_ID
		Me.Reg_Bal_Batch_Deposit_ID = dto.Reg_Bal_Batch_Deposit_ID
		Me.CardCoName_TX = dto.CardCoName_TX
		Me.Name_TX = dto.Name_TX
		Me.Adjustment_Amount_NR = dto.Adjustment_Amount_NR

		EndDataLoad()

		' With Accept False, AcceptChanges is skipped, and the loaded values stay as pending
		' changes against whatever baseline the base class already held.
		If Accept Then
			AcceptChanges()
		End If

		' Runs for both values of Accept, and only after this object's own fields and baseline are
		' settled.
		LoadDataInChildDtos()

	End Sub


	Public Function GetDto() As PosCommon.dtoRegBalCardPymt

		' A new DTO on every call, so repeated calls return separate objects. Each carries the
		' current values and flags.
		m_Dto = New PosCommon.dtoRegBalCardPymt()

		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			' A record that is neither inserted nor changed gets neither flag. A deleted record
			' still carries IsDeleted from the assignment above.
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		m_Dto.Reg_Bal_Pymt_ID = Me.Reg_Bal_Pymt_ID
		m_Dto.Reg_Bal_ID = Me.Reg_Bal_ID
		m_Dto.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
		m_Dto.Ref_Card_Co_CD = Me.Ref_Card_Co_CD
		m_Dto.Pos_Amnt_NR = Me.Pos_Amnt_NR
		m_Dto.Reg_Bal_Amnt_NR = Me.Reg_Bal_Amnt_NR
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Reg_Bal_Batch_Settle_ID = Me.Reg_Bal_Batch_Settle_ID
		m_Dto.Reg_Bal_Batch_Deposit_ID = Me.Reg_Bal_Batch_Deposit_ID
		m_Dto.CardCoName_TX = Me.CardCoName_TX
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Adjustment_Amount_NR = Me.Adjustment_Amount_NR

		' Called after every field of m_Dto is filled and before it is returned, so the child DTOs
		' are added to the finished object.
		GetChildDtos()

		Return m_Dto

	End Function


#End Region

End Class
