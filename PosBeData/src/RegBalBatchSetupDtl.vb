''' <summary>
''' One detail row of a register balance batch setup (pay code, card company, store and register).
''' </summary>
Public Class RegBalBatchSetupDtl
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' The transfer object last built by GetDto or last passed to LoadDataFromDto. It is private,
	''' and this class adds no child handling of its own.
	''' </summary>
	Private m_Dto As PosCommon.dtoRegBalBatchSetupDtl

#End Region

#Region "Class Overrides"

#End Region

#Region "Constructors"

	''' <summary>
	''' Unlike RegBalBatchSetup, there is no child collection to create first. LoadNew is the base
	''' class's version, since this class does not override it.
	''' </summary>
	Public Sub New()

		LoadNew()

	End Sub

#End Region

#Region "Parent List"

	''' <summary>
	''' This is Friend so that collection code in the same assembly can set it. CancelEdit removes a
	''' new, cancelled row from this list.
	''' </summary>
	Friend m_ParentList As RegBalBatchSetupDtlCollection

	Public Property ParentList As RegBalBatchSetupDtlCollection
		Get
			Return m_ParentList
		End Get
		Set(value As RegBalBatchSetupDtlCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' All eleven data fields are snapshotted; DtoGUID is not among them. Example: BeginEdit
		' with Store_ID 4, then Store_ID set to 9 and BeginEdit called again; the snapshot still
		' holds 4.
		If Not m_Editing Then

			m_OldReg_Bal_Batch_Setup_Dtl_ID = m_Reg_Bal_Batch_Setup_Dtl_ID
			m_OldReg_Bal_Batch_Setup_ID = m_Reg_Bal_Batch_Setup_ID
			m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
			m_OldRef_Card_Co_CD = m_Ref_Card_Co_CD
			m_OldStore_ID = m_Store_ID
			m_OldReg_No_Nr = m_Reg_No_Nr
			m_OldOrder_NR = m_Order_NR
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
		End If

		' The flag is set on every call, even when the snapshot was skipped.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without a prior BeginEdit nothing is restored, but the removal below still runs.
		If m_Editing Then

			m_Reg_Bal_Batch_Setup_Dtl_ID = m_OldReg_Bal_Batch_Setup_Dtl_ID
			m_Reg_Bal_Batch_Setup_ID = m_OldReg_Bal_Batch_Setup_ID
			m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD
			m_Ref_Card_Co_CD = m_OldRef_Card_Co_CD
			m_Store_ID = m_OldStore_ID
			m_Reg_No_Nr = m_OldReg_No_Nr
			m_Order_NR = m_OldOrder_NR
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
		End If

		' This check sits outside the restore block, so a new row in a list is removed even when
		' no edit was begun.
		If m_NewObject And m_ParentList IsNot Nothing Then

			m_ParentList.Remove(Me)

		End If

		' The next BeginEdit will take a fresh snapshot.
		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	''' <summary>
	''' DtoGUID raises no notification when set and is not in the edit snapshot. GetClone gives the
	''' clone a new one.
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


	Private m_Reg_Bal_Batch_Setup_Dtl_ID As System.Nullable(Of Decimal)
	Public Property Reg_Bal_Batch_Setup_Dtl_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_Bal_Batch_Setup_Dtl_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Reg_Bal_Batch_Setup_Dtl_ID) Then
				Me.m_Reg_Bal_Batch_Setup_Dtl_ID = value
				Me.NotifyPropertyChanged("Reg_Bal_Batch_Setup_Dtl_ID")
			End If
		End Set
	End Property


	''' <summary>
	''' This links the row to a setup by id only. This class never fills it from a RegBalBatchSetup
	''' object, only from a dto, a clone or a caller.
	''' </summary>
	Private m_Reg_Bal_Batch_Setup_ID As System.Nullable(Of Decimal)
	Public Property Reg_Bal_Batch_Setup_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_Bal_Batch_Setup_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Reg_Bal_Batch_Setup_ID) Then
				Me.m_Reg_Bal_Batch_Setup_ID = value
				Me.NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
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


	Private m_Store_ID As System.Nullable(Of Decimal)
	Public Property Store_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Store_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Store_ID) Then
				Me.m_Store_ID = value
				Me.NotifyPropertyChanged("Store_ID")
			End If
		End Set
	End Property


	Private m_Reg_No_Nr As System.Nullable(Of Decimal)
	Public Property Reg_No_Nr() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_No_Nr
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Reg_No_Nr) Then
				Me.m_Reg_No_Nr = value
				Me.NotifyPropertyChanged("Reg_No_Nr")
			End If
		End Set
	End Property


	Private m_Order_NR As System.Nullable(Of Decimal)
	Public Property Order_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Order_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Order_NR) Then
				Me.m_Order_NR = value
				Me.NotifyPropertyChanged("Order_NR")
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


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldReg_Bal_Batch_Setup_Dtl_ID As System.Nullable(Of Decimal)
	Private m_OldReg_Bal_Batch_Setup_ID As System.Nullable(Of Decimal)
	Private m_OldRef_Sale_Pay_CD As String
	Private m_OldRef_Card_Co_CD As String
	Private m_OldStore_ID As System.Nullable(Of Decimal)
	Private m_OldReg_No_Nr As System.Nullable(Of Decimal)
	Private m_OldOrder_NR As System.Nullable(Of Decimal)
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String


	''' <summary>
	''' When Reg_Bal_Batch_Setup_Dtl_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Reg_Bal_Batch_Setup_Dtl_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalBatchSetupDtl)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalBatchSetupDtl, ByVal Accept As Boolean)

		StartDataLoad()

		' The dto is kept as the last transfer object; GetDto later replaces it with a new one.
		m_Dto = dto

		' dto must not be Nothing, because its members are read without a check.
		Me.DtoGUID = dto.DtoGUID
		' IsDeleted comes from the dto, so a row sent as deleted loads as deleted.
		Me.IsDeleted = dto.IsDeleted
		Me.Reg_Bal_Batch_Setup_Dtl_ID = dto.Reg_Bal_Batch_Setup_Dtl_ID
		Me.Reg_Bal_Batch_Setup_ID = dto.Reg_Bal_Batch_Setup_ID
		Me.Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
		Me.Ref_Card_Co_CD = dto.Ref_Card_Co_CD
		Me.Store_ID = dto.Store_ID
		Me.Reg_No_Nr = dto.Reg_No_Nr
		Me.Order_NR = dto.Order_NR
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY

		EndDataLoad()

		' With Accept False, AcceptChanges is skipped and the loaded values are not made the
		' baseline.
		If Accept Then
			AcceptChanges()
		End If

		' This class does not override LoadDataInChildDtos, so the base class's version runs.
		LoadDataInChildDtos()

	End Sub


	Public Function GetDto() As PosCommon.dtoRegBalBatchSetupDtl

		' A new transfer object is made on every call, so RegBalBatchSetup.GetChildDtos gets a
		' separate one for each row it selects.
		m_Dto = New PosCommon.dtoRegBalBatchSetupDtl()

		m_Dto.DtoGUID = Me.DtoGUID
		' IsDeleted is copied apart from the flags below, so a row can carry both IsDeleted and
		' IsInserted.
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		m_Dto.Reg_Bal_Batch_Setup_Dtl_ID = Me.Reg_Bal_Batch_Setup_Dtl_ID
		m_Dto.Reg_Bal_Batch_Setup_ID = Me.Reg_Bal_Batch_Setup_ID
		m_Dto.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
		m_Dto.Ref_Card_Co_CD = Me.Ref_Card_Co_CD
		m_Dto.Store_ID = Me.Store_ID
		m_Dto.Reg_No_Nr = Me.Reg_No_Nr
		m_Dto.Order_NR = Me.Order_NR
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY

		' This class does not override GetChildDtos, so the base class's version runs after all
		' fields are set.
		GetChildDtos()

		Return m_Dto

	End Function


	''' <summary>
	''' The clone gets its own DtoGUID. IsDeleted, ParentList and the edit snapshot are not
	''' copied.
	''' </summary>
	Public Function GetClone() As RegBalBatchSetupDtl

		' The constructor runs LoadNew for the clone. The values below go through the setters
		' outside StartDataLoad, so each one that differs from the clone's starting value raises a
		' notification on the clone.
		Dim Clone As RegBalBatchSetupDtl = New RegBalBatchSetupDtl()

		Clone.DtoGUID = Guid.NewGuid()
		' The primary key is copied too, so the clone and the original report the same PkId.
		' Example: cloning the row with Reg_Bal_Batch_Setup_Dtl_ID 7 gives a clone whose PkId is
		' also 7.
		Clone.Reg_Bal_Batch_Setup_Dtl_ID = Me.Reg_Bal_Batch_Setup_Dtl_ID
		Clone.Reg_Bal_Batch_Setup_ID = Me.Reg_Bal_Batch_Setup_ID
		Clone.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
		Clone.Ref_Card_Co_CD = Me.Ref_Card_Co_CD
		Clone.Store_ID = Me.Store_ID
		Clone.Reg_No_Nr = Me.Reg_No_Nr
		Clone.Order_NR = Me.Order_NR
		Clone.Creat_DT = Me.Creat_DT
		Clone.Creat_BY = Me.Creat_BY
		Clone.Mod_DT = Me.Mod_DT
		Clone.Mod_BY = Me.Mod_BY

		' The clone is not added to any list, so the caller decides where it goes.
		Return Clone

	End Function


#End Region

End Class
