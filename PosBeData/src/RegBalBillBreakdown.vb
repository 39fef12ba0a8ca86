''' <summary>
''' The bills and coins counted in a register drawer for one register balance. Total_NR gives
''' its cash value to RegBal's drawer totals.
''' </summary>
Public Class RegBalBillBreakdown
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' The transfer object last built by GetDto or last passed to LoadDataFromDto. This class has
	''' no child collection of its own.
	''' </summary>
	Private m_Dto As PosCommon.dtoRegBalBillBreakDown

#End Region

#Region "Class Overrides"

	''' <summary>
	''' The cash value of this breakdown, as V_UserStartingCash.Total counts it: bill counts times
	''' their face value, plus Loose_Coins_NR, Rolled_Coins_NR and Other_NR, which hold amounts. A
	''' missing field counts as 0. Example: One_NR 3, Five_Nr 2, Twenty_NR 1 and Loose_Coins_NR 1.25
	''' give 34.25.
	''' </summary>
	Public ReadOnly Property Total_NR As Decimal
		Get
			' Total_NR is computed on each read and is never stored or sent in GetDto. The
			' denomination setters notify only their own names, so nothing announces a change to
			' Total_NR, and a listener that shows it has to reread it. One_NR is added as is,
			' Two_NR is doubled, and so on up to Hundred_NR times 100. With every field Nothing
			' the result is 0. Negative values are not rejected and lower the total.
			Return One_NR.GetValueOrDefault() + Two_NR.GetValueOrDefault() * 2 + Five_Nr.GetValueOrDefault() * 5 + Ten_Nr.GetValueOrDefault() * 10 _
				+ Twenty_NR.GetValueOrDefault() * 20 + Fifty_NR.GetValueOrDefault() * 50 + Hundred_NR.GetValueOrDefault() * 100 _
				+ Loose_Coins_NR.GetValueOrDefault() + Rolled_Coins_NR.GetValueOrDefault() + Other_NR.GetValueOrDefault()
		End Get
	End Property

#End Region

#Region "Constructors"

	''' <summary>
	''' No child collection is created here. LoadNew is the base class's version, since this class
	''' does not override it.
	''' </summary>
	Public Sub New()

		LoadNew()

	End Sub

#End Region

#Region "Parent List"

	''' <summary>
	''' This is Friend so that collection code in the same assembly can set it. CancelEdit removes a
	''' new, cancelled breakdown from this list.
	''' </summary>
	Friend m_ParentList As RegBalBillBreakDownCollection

	Public Property ParentList As RegBalBillBreakDownCollection
		Get
			Return m_ParentList
		End Get
		Set(value As RegBalBillBreakDownCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' All eighteen stored fields are snapshotted. Total_NR needs no snapshot because it is
		' computed from the restored counts. Example: BeginEdit with Twenty_NR 2, then Twenty_NR
		' set to 5, raises Total_NR by 60, and CancelEdit brings it back down by 60.
		If Not m_Editing Then

			m_OldBill_Breakdown_ID = m_Bill_Breakdown_ID
			m_OldReg_Bal_ID = m_Reg_Bal_ID
			m_OldOne_NR = m_One_NR
			m_OldTwo_NR = m_Two_NR
			m_OldFive_Nr = m_Five_Nr
			m_OldTen_Nr = m_Ten_Nr
			m_OldTwenty_NR = m_Twenty_NR
			m_OldFifty_NR = m_Fifty_NR
			m_OldHundred_NR = m_Hundred_NR
			m_OldLoose_Coins_NR = m_Loose_Coins_NR
			m_OldRolled_Coins_NR = m_Rolled_Coins_NR
			m_OldOther_NR = m_Other_NR
			m_OldName_TX = m_Name_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldDefault_YN = m_Default_YN
		End If

		' The flag is set on every call, whether or not a snapshot was taken.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without a prior BeginEdit nothing is restored. After a restore, Total_NR reads the
		' restored counts at once, though no notification is raised for it.
		If m_Editing Then

			m_Bill_Breakdown_ID = m_OldBill_Breakdown_ID
			m_Reg_Bal_ID = m_OldReg_Bal_ID
			m_One_NR = m_OldOne_NR
			m_Two_NR = m_OldTwo_NR
			m_Five_Nr = m_OldFive_Nr
			m_Ten_Nr = m_OldTen_Nr
			m_Twenty_NR = m_OldTwenty_NR
			m_Fifty_NR = m_OldFifty_NR
			m_Hundred_NR = m_OldHundred_NR
			m_Loose_Coins_NR = m_OldLoose_Coins_NR
			m_Rolled_Coins_NR = m_OldRolled_Coins_NR
			m_Other_NR = m_OldOther_NR
			m_Name_TX = m_OldName_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Default_YN = m_OldDefault_YN
		End If

		' This check sits outside the restore block, so a new breakdown in a list is removed even
		' when no edit was begun.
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


	Private m_Bill_Breakdown_ID As System.Nullable(Of Decimal)
	Public Property Bill_Breakdown_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Bill_Breakdown_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Bill_Breakdown_ID) Then
				Me.m_Bill_Breakdown_ID = value
				Me.NotifyPropertyChanged("Bill_Breakdown_ID")
			End If
		End Set
	End Property


	''' <summary>
	''' This links the breakdown to a register balance by id only. This class never fills it from
	''' another object, only from a dto, a clone or a caller.
	''' </summary>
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


	''' <summary>
	''' This is a count of one-unit bills, added to Total_NR as is. The other denomination counts
	''' below are multiplied by their face value there.
	''' </summary>
	Private m_One_NR As System.Nullable(Of Decimal)
	Public Property One_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_One_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_One_NR) Then
				Me.m_One_NR = value
				Me.NotifyPropertyChanged("One_NR")
			End If
		End Set
	End Property


	''' <summary>
	''' Each unit here adds 2 to Total_NR; for example, Two_NR 4 adds 8.
	''' </summary>
	Private m_Two_NR As System.Nullable(Of Decimal)
	Public Property Two_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Two_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Two_NR) Then
				Me.m_Two_NR = value
				Me.NotifyPropertyChanged("Two_NR")
			End If
		End Set
	End Property


	''' <summary>
	''' Five_Nr and Ten_Nr are spelled with a lower-case r, matching the dto members they load from
	''' and write to.
	''' </summary>
	Private m_Five_Nr As System.Nullable(Of Decimal)
	Public Property Five_Nr() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Five_Nr
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Five_Nr) Then
				Me.m_Five_Nr = value
				Me.NotifyPropertyChanged("Five_Nr")
			End If
		End Set
	End Property


	Private m_Ten_Nr As System.Nullable(Of Decimal)
	Public Property Ten_Nr() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Ten_Nr
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Ten_Nr) Then
				Me.m_Ten_Nr = value
				Me.NotifyPropertyChanged("Ten_Nr")
			End If
		End Set
	End Property


	Private m_Twenty_NR As System.Nullable(Of Decimal)
	Public Property Twenty_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Twenty_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Twenty_NR) Then
				Me.m_Twenty_NR = value
				Me.NotifyPropertyChanged("Twenty_NR")
			End If
		End Set
	End Property


	Private m_Fifty_NR As System.Nullable(Of Decimal)
	Public Property Fifty_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Fifty_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Fifty_NR) Then
				Me.m_Fifty_NR = value
				Me.NotifyPropertyChanged("Fifty_NR")
			End If
		End Set
	End Property


	''' <summary>
	''' This is the largest multiplier in Total_NR: each unit adds 100.
	''' </summary>
	Private m_Hundred_NR As System.Nullable(Of Decimal)
	Public Property Hundred_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Hundred_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Hundred_NR) Then
				Me.m_Hundred_NR = value
				Me.NotifyPropertyChanged("Hundred_NR")
			End If
		End Set
	End Property


	''' <summary>
	''' Total_NR adds this value unmultiplied, together with Rolled_Coins_NR and Other_NR. Example:
	''' 1.25 loose, 10 rolled and 0.50 other add 11.75.
	''' </summary>
	Private m_Loose_Coins_NR As System.Nullable(Of Decimal)
	Public Property Loose_Coins_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Loose_Coins_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Loose_Coins_NR) Then
				Me.m_Loose_Coins_NR = value
				Me.NotifyPropertyChanged("Loose_Coins_NR")
			End If
		End Set
	End Property


	Private m_Rolled_Coins_NR As System.Nullable(Of Decimal)
	Public Property Rolled_Coins_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Rolled_Coins_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Rolled_Coins_NR) Then
				Me.m_Rolled_Coins_NR = value
				Me.NotifyPropertyChanged("Rolled_Coins_NR")
			End If
		End Set
	End Property


	Private m_Other_NR As System.Nullable(Of Decimal)
	Public Property Other_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Other_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Other_NR) Then
				Me.m_Other_NR = value
				Me.NotifyPropertyChanged("Other_NR")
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
	''' This class gives it no default and does not check what it holds. Unlike
	''' RegBalBatchSetup.Activ_YN, no LoadDefaults sets it.
	''' </summary>
	Private m_Default_YN As String
	Public Property Default_YN() As String
		Get
			Return Me.m_Default_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Default_YN Then
				Me.m_Default_YN = value
				Me.NotifyPropertyChanged("Default_YN")
			End If
		End Set
	End Property


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldBill_Breakdown_ID As System.Nullable(Of Decimal)
	Private m_OldReg_Bal_ID As System.Nullable(Of Decimal)
	Private m_OldOne_NR As System.Nullable(Of Decimal)
	Private m_OldTwo_NR As System.Nullable(Of Decimal)
	Private m_OldFive_Nr As System.Nullable(Of Decimal)
	Private m_OldTen_Nr As System.Nullable(Of Decimal)
	Private m_OldTwenty_NR As System.Nullable(Of Decimal)
	Private m_OldFifty_NR As System.Nullable(Of Decimal)
	Private m_OldHundred_NR As System.Nullable(Of Decimal)
	Private m_OldLoose_Coins_NR As System.Nullable(Of Decimal)
	Private m_OldRolled_Coins_NR As System.Nullable(Of Decimal)
	Private m_OldOther_NR As System.Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldDefault_YN As String


	''' <summary>
	''' When Bill_Breakdown_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Bill_Breakdown_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalBillBreakDown)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalBillBreakDown, ByVal Accept As Boolean)

		StartDataLoad()

		' The dto is kept as the last transfer object; GetDto later replaces it with a new one.
		m_Dto = dto

		' dto must not be Nothing, because its members are read without a check.
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		Me.Bill_Breakdown_ID = dto.Bill_Breakdown_ID
		Me.Reg_Bal_ID = dto.Reg_Bal_ID
		' Every count is overwritten, even with Nothing, so a count missing from the dto makes
		' that denomination add 0 to Total_NR.
		Me.One_NR = dto.One_NR
		Me.Two_NR = dto.Two_NR
		Me.Five_Nr = dto.Five_Nr
		Me.Ten_Nr = dto.Ten_Nr
		Me.Twenty_NR = dto.Twenty_NR
		Me.Fifty_NR = dto.Fifty_NR
		Me.Hundred_NR = dto.Hundred_NR
		Me.Loose_Coins_NR = dto.Loose_Coins_NR
		Me.Rolled_Coins_NR = dto.Rolled_Coins_NR
		Me.Other_NR = dto.Other_NR
		Me.Name_TX = dto.Name_TX
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Default_YN = dto.Default_YN

		EndDataLoad()

		' With Accept False, AcceptChanges is skipped and the loaded values are not made the
		' baseline.
		If Accept Then
			AcceptChanges()
		End If

		' This class does not override LoadDataInChildDtos, so the base class's version runs.
		LoadDataInChildDtos()

	End Sub


	Public Function GetDto() As PosCommon.dtoRegBalBillBreakDown

		' A new transfer object is made on every call. Only the stored fields are copied; Total_NR
		' is not sent.
		m_Dto = New PosCommon.dtoRegBalBillBreakDown()

		m_Dto.DtoGUID = Me.DtoGUID
		' IsDeleted is copied apart from the flags below, so a breakdown can carry both IsDeleted
		' and IsInserted.
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		m_Dto.Bill_Breakdown_ID = Me.Bill_Breakdown_ID
		m_Dto.Reg_Bal_ID = Me.Reg_Bal_ID
		m_Dto.One_NR = Me.One_NR
		m_Dto.Two_NR = Me.Two_NR
		m_Dto.Five_Nr = Me.Five_Nr
		m_Dto.Ten_Nr = Me.Ten_Nr
		m_Dto.Twenty_NR = Me.Twenty_NR
		m_Dto.Fifty_NR = Me.Fifty_NR
		m_Dto.Hundred_NR = Me.Hundred_NR
		m_Dto.Loose_Coins_NR = Me.Loose_Coins_NR
		m_Dto.Rolled_Coins_NR = Me.Rolled_Coins_NR
		m_Dto.Other_NR = Me.Other_NR
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Default_YN = Me.Default_YN

		' This class does not override GetChildDtos, so the base class's version runs.
		GetChildDtos()

		Return m_Dto

	End Function


	''' <summary>
	''' The clone gets its own DtoGUID. IsDeleted, ParentList and the edit snapshot are not
	''' copied.
	''' </summary>
	Public Function GetClone() As RegBalBillBreakdown

		' The constructor runs LoadNew for the clone. The values below go through the setters, so
		' each one that differs from the clone's starting value raises a notification on the
		' clone.
		Dim Clone As RegBalBillBreakdown = New RegBalBillBreakdown()

		Clone.DtoGUID = Guid.NewGuid()
		' The primary key and Reg_Bal_ID are copied too, so the clone reports the same PkId and
		' holds the same register balance id. Its Total_NR equals the original's.
		Clone.Bill_Breakdown_ID = Me.Bill_Breakdown_ID
		Clone.Reg_Bal_ID = Me.Reg_Bal_ID
		Clone.One_NR = Me.One_NR
		Clone.Two_NR = Me.Two_NR
		Clone.Five_Nr = Me.Five_Nr
		Clone.Ten_Nr = Me.Ten_Nr
		Clone.Twenty_NR = Me.Twenty_NR
		Clone.Fifty_NR = Me.Fifty_NR
		Clone.Hundred_NR = Me.Hundred_NR
		Clone.Loose_Coins_NR = Me.Loose_Coins_NR
		Clone.Rolled_Coins_NR = Me.Rolled_Coins_NR
		Clone.Other_NR = Me.Other_NR
		Clone.Name_TX = Me.Name_TX
		Clone.Creat_DT = Me.Creat_DT
		Clone.Creat_BY = Me.Creat_BY
		Clone.Mod_DT = Me.Mod_DT
		Clone.Mod_BY = Me.Mod_BY
		Clone.Default_YN = Me.Default_YN

		Return Clone

	End Function


#End Region

End Class
