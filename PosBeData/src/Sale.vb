''' <summary>
''' Business record for one sale header, loaded and saved through SaleCollection. Its lines,
''' payments and taxes are handled by V_Sale and its child lists, not here.
''' </summary>
Public Class Sale
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' Points at the dto most recently handled by this object. LoadDataFromDto stores the incoming
	''' one and GetDto stores the one it builds. Both set it before they call LoadDataInChildDtos or
	''' GetChildDtos, so that dto is in place when those calls run.
	''' </summary>
	Private m_Dto As PosCommon.dtoSale

#End Region

#Region "Class Overrides"

	''' <summary>
	''' A new sale starts active ("Y").
	''' </summary>
	Public Overrides Sub LoadDefaults()

		' Goes through the Activ_YN setter, so that setter's change check applies. Sales loaded by
		' SaleCollection are created with NewSale(False), which skips this method. Their Activ_YN
		' is therefore whatever the dto holds, not "Y".
		Activ_YN = "Y"

	End Sub

#End Region

#Region "Constructors"

	Public Sub New()

		' Every Sale passes through LoadNew before any property is set. This includes rows made by
		' SaleCollection.NewSale and copies made by GetClone.
		LoadNew()

	End Sub

#End Region

#Region "Parent List"

	''' <summary>
	''' Friend, so SaleCollection can reach it; NewSale sets it through ParentList. GetClone does
	''' not copy it, and SaleCollection.GetClone adds its copies with Add. Those copies have no
	''' ParentList, so CancelEdit never removes them from a list.
	''' </summary>
	Friend m_ParentList As SaleCollection

	Public Property ParentList As SaleCollection
		Get
			Return m_ParentList
		End Get
		Set(value As SaleCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' A later BeginEdit before CancelEdit keeps the first snapshot. Example: Total_NR is 10;
		' BeginEdit, set 12, BeginEdit again, set 15, CancelEdit. The field returns to 10, not 12.
		If Not m_Editing Then

			' The snapshot copies backing fields, not properties. DtoGUID and IsDeleted are not in
			' it, so CancelEdit leaves both as they are.
			m_OldSale_ID = m_Sale_ID
			m_OldStore_ID = m_Store_ID
			m_OldReg_Num_NR = m_Reg_Num_NR
			m_OldUser_ID = m_User_ID
			m_OldPOS_Sale_NR = m_POS_Sale_NR
			m_OldTrans_DT = m_Trans_DT
			m_OldSale_DT = m_Sale_DT
			m_OldVoid_YN = m_Void_YN
			m_OldTotal_NR = m_Total_NR
			m_OldTrans_Complete_DT = m_Trans_Complete_DT
			m_OldTrans_UID = m_Trans_UID
			m_OldCust_Card_CD = m_Cust_Card_CD
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldUsers_UserID = m_Users_UserID
			m_OldCust_ID = m_Cust_ID
			m_OldCard_No_TX = m_Card_No_TX
			m_OldInvoice_ID = m_Invoice_ID
			m_OldTotal_Points_Earned_NR = m_Total_Points_Earned_NR
			m_OldSale_Sts_CD = m_Sale_Sts_CD
			m_OldSuspendSale_ID = m_SuspendSale_ID
			m_OldCust_Info_TX = m_Cust_Info_TX
		End If

		' Set even when the snapshot was skipped. Within this class, only CancelEdit sets it back
		' to False.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without an earlier BeginEdit no field is restored. The list removal and the reset of
		' m_Editing below still run.
		If m_Editing Then

			m_Sale_ID = m_OldSale_ID
			m_Store_ID = m_OldStore_ID
			m_Reg_Num_NR = m_OldReg_Num_NR
			m_User_ID = m_OldUser_ID
			m_POS_Sale_NR = m_OldPOS_Sale_NR
			m_Trans_DT = m_OldTrans_DT
			m_Sale_DT = m_OldSale_DT
			m_Void_YN = m_OldVoid_YN
			m_Total_NR = m_OldTotal_NR
			m_Trans_Complete_DT = m_OldTrans_Complete_DT
			m_Trans_UID = m_OldTrans_UID
			m_Cust_Card_CD = m_OldCust_Card_CD
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Users_UserID = m_OldUsers_UserID
			m_Cust_ID = m_OldCust_ID
			m_Card_No_TX = m_OldCard_No_TX
			m_Invoice_ID = m_OldInvoice_ID
			m_Total_Points_Earned_NR = m_OldTotal_Points_Earned_NR
			m_Sale_Sts_CD = m_OldSale_Sts_CD
			m_SuspendSale_ID = m_OldSuspendSale_ID
			m_Cust_Info_TX = m_OldCust_Info_TX
		End If

		' And evaluates both operands; with two Booleans the result is the same as AndAlso. The
		' removal depends only on m_NewObject and the list, not on whether an edit was open.
		If m_NewObject And m_ParentList IsNot Nothing Then

			m_ParentList.Remove(Me)

		End If

		' Cleared last, so the next BeginEdit takes a fresh snapshot of the values as they are
		' then.
		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	''' <summary>
	''' The key that SaleCollection.MergeDtos and GetMatchingOrNewMemberByGUID use to match returned
	''' dtos to items. The setter has no change check and raises no notification, and the value is
	''' outside the edit snapshot. NewSale(False) assigns none; LoadDataFromDto takes it from the
	''' dto.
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


	Private m_Sale_ID As System.Nullable(Of Decimal)
	Public Property Sale_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Sale_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Sale_ID) Then
				Me.m_Sale_ID = value
				' The string must match the property name exactly; renaming the property means
				' changing this text as well.
				Me.NotifyPropertyChanged("Sale_ID")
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


	Private m_Reg_Num_NR As System.Nullable(Of Decimal)
	Public Property Reg_Num_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_Num_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Reg_Num_NR) Then
				Me.m_Reg_Num_NR = value
				Me.NotifyPropertyChanged("Reg_Num_NR")
			End If
		End Set
	End Property


	Private m_User_ID As System.Nullable(Of Decimal)
	Public Property User_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_User_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_User_ID) Then
				Me.m_User_ID = value
				Me.NotifyPropertyChanged("User_ID")
			End If
		End Set
	End Property


	Private m_POS_Sale_NR As System.Nullable(Of Decimal)
	Public Property POS_Sale_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_POS_Sale_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_POS_Sale_NR) Then
				Me.m_POS_Sale_NR = value
				Me.NotifyPropertyChanged("POS_Sale_NR")
			End If
		End Set
	End Property


	Private m_Trans_DT As System.Nullable(Of DateTime)
	Public Property Trans_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Trans_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Trans_DT) Then
				Me.m_Trans_DT = value
				Me.NotifyPropertyChanged("Trans_DT")
			End If
		End Set
	End Property


	Private m_Sale_DT As System.Nullable(Of DateTime)
	Public Property Sale_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Sale_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Sale_DT) Then
				Me.m_Sale_DT = value
				Me.NotifyPropertyChanged("Sale_DT")
			End If
		End Set
	End Property


	Private m_Void_YN As String
	Public Property Void_YN() As String
		Get
			Return Me.m_Void_YN
		End Get
		Set(ByVal value As String)
			' VB string comparison counts Nothing and "" as equal, so neither replaces the other.
			If value <> Me.m_Void_YN Then
				Me.m_Void_YN = value
				Me.NotifyPropertyChanged("Void_YN")
			End If
		End Set
	End Property


	Private m_Total_NR As System.Nullable(Of Decimal)
	Public Property Total_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Total_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Nullable.Equals compares Decimal values, so 10.5 and 10.50 count as equal. Setting
			' Total_NR to 10.50 when it holds 10.5 keeps the stored 10.5 and raises no
			' notification.
			If Not Nullable.Equals(value, Me.m_Total_NR) Then
				Me.m_Total_NR = value
				Me.NotifyPropertyChanged("Total_NR")
			End If
		End Set
	End Property


	Private m_Trans_Complete_DT As System.Nullable(Of DateTime)
	Public Property Trans_Complete_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Trans_Complete_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Trans_Complete_DT) Then
				Me.m_Trans_Complete_DT = value
				Me.NotifyPropertyChanged("Trans_Complete_DT")
			End If
		End Set
	End Property


	Private m_Trans_UID As String
	Public Property Trans_UID() As String
		Get
			Return Me.m_Trans_UID
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Trans_UID Then
				Me.m_Trans_UID = value
				Me.NotifyPropertyChanged("Trans_UID")
			End If
		End Set
	End Property


	Private m_Cust_Card_CD As String
	Public Property Cust_Card_CD() As String
		Get
			Return Me.m_Cust_Card_CD
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Cust_Card_CD Then
				Me.m_Cust_Card_CD = value
				Me.NotifyPropertyChanged("Cust_Card_CD")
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


	Private m_Users_UserID As System.Nullable(Of Decimal)
	Public Property Users_UserID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Users_UserID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Users_UserID) Then
				Me.m_Users_UserID = value
				Me.NotifyPropertyChanged("Users_UserID")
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


	Private m_Card_No_TX As String
	Public Property Card_No_TX() As String
		Get
			Return Me.m_Card_No_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Card_No_TX Then
				Me.m_Card_No_TX = value
				Me.NotifyPropertyChanged("Card_No_TX")
			End If
		End Set
	End Property


	Private m_Invoice_ID As System.Nullable(Of Decimal)
	Public Property Invoice_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Invoice_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Invoice_ID) Then
				Me.m_Invoice_ID = value
				Me.NotifyPropertyChanged("Invoice_ID")
			End If
		End Set
	End Property


	Private m_Total_Points_Earned_NR As System.Nullable(Of Decimal)
	Public Property Total_Points_Earned_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Total_Points_Earned_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Total_Points_Earned_NR) Then
				Me.m_Total_Points_Earned_NR = value
				Me.NotifyPropertyChanged("Total_Points_Earned_NR")
			End If
		End Set
	End Property


	Private m_Sale_Sts_CD As String
	Public Property Sale_Sts_CD() As String
		Get
			Return Me.m_Sale_Sts_CD
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Sale_Sts_CD Then
				Me.m_Sale_Sts_CD = value
				Me.NotifyPropertyChanged("Sale_Sts_CD")
			End If
		End Set
	End Property


	Private m_SuspendSale_ID As String
	Public Property SuspendSale_ID() As String
		Get
			Return Me.m_SuspendSale_ID
		End Get
		Set(ByVal value As String)
			If value <> Me.m_SuspendSale_ID Then
				Me.m_SuspendSale_ID = value
				Me.NotifyPropertyChanged("SuspendSale_ID")
			End If
		End Set
	End Property


	Private m_Cust_Info_TX As String
	Public Property Cust_Info_TX() As String
		Get
			Return Me.m_Cust_Info_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Cust_Info_TX Then
				Me.m_Cust_Info_TX = value
				Me.NotifyPropertyChanged("Cust_Info_TX")
			End If
		End Set
	End Property


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldSale_ID As System.Nullable(Of Decimal)
	Private m_OldStore_ID As System.Nullable(Of Decimal)
	Private m_OldReg_Num_NR As System.Nullable(Of Decimal)
	Private m_OldUser_ID As System.Nullable(Of Decimal)
	Private m_OldPOS_Sale_NR As System.Nullable(Of Decimal)
	Private m_OldTrans_DT As System.Nullable(Of DateTime)
	Private m_OldSale_DT As System.Nullable(Of DateTime)
	Private m_OldVoid_YN As String
	Private m_OldTotal_NR As System.Nullable(Of Decimal)
	Private m_OldTrans_Complete_DT As System.Nullable(Of DateTime)
	Private m_OldTrans_UID As String
	Private m_OldCust_Card_CD As String
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldUsers_UserID As System.Nullable(Of Decimal)
	Private m_OldCust_ID As System.Nullable(Of Decimal)
	Private m_OldCard_No_TX As String
	Private m_OldInvoice_ID As System.Nullable(Of Decimal)
	Private m_OldTotal_Points_Earned_NR As System.Nullable(Of Decimal)
	Private m_OldSale_Sts_CD As String
	Private m_OldSuspendSale_ID As String
	Private m_OldCust_Info_TX As String


	''' <summary>
	''' When Sale_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' When Sale_ID has a value, the box holds a plain Decimal, not a Nullable(Of Decimal).
			Return Me.Sale_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	''' <summary>
	''' Used by SaleCollection's LoadDataUsingQuery, LoadDataWithDetails and MergeDtos. Every sale
	''' loaded or merged there therefore becomes the new baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoSale)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoSale, ByVal Accept As Boolean)

		StartDataLoad()

		m_Dto = dto

		' dto must not be Nothing: this first read would throw, and EndDataLoad, AcceptChanges and
		' the child load below would not run.
		Me.DtoGUID = dto.DtoGUID
		' When called from SaleCollection.MergeDtos, only dtos whose IsDeleted is False reach
		' here, so merged items always end with IsDeleted False.
		Me.IsDeleted = dto.IsDeleted
		Me.Sale_ID = dto.Sale_ID
		Me.Store_ID = dto.Store_ID
		Me.Reg_Num_NR = dto.Reg_Num_NR
		Me.User_ID = dto.User_ID
		Me.POS_Sale_NR = dto.POS_Sale_NR
		Me.Trans_DT = dto.Trans_DT
		Me.Sale_DT = dto.Sale_DT
		Me.Void_YN = dto.Void_YN
		Me.Total_NR = dto.Total_NR
		Me.Trans_Complete_DT = dto.Trans_Complete_DT
		Me.Trans_UID = dto.Trans_UID
		Me.Cust_Card_CD = dto.Cust_Card_CD
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Users_UserID = dto.Users_UserID
		Me.Cust_ID = dto.Cust_ID
		Me.Card_No_TX = dto.Card_No_TX
		Me.Invoice_ID = dto.Invoice_ID
		Me.Total_Points_Earned_NR = dto.Total_Points_Earned_NR
		Me.Sale_Sts_CD = dto.Sale_Sts_CD
		Me.SuspendSale_ID = dto.SuspendSale_ID
		Me.Cust_Info_TX = dto.Cust_Info_TX

		EndDataLoad()

		' Only the two-argument call with False skips AcceptChanges. SaleCollection uses the
		' one-argument overload, so its loads always accept.
		If Accept Then
			AcceptChanges()
		End If

		' Runs last, after the baseline is accepted, with m_Dto already pointing at this dto.
		LoadDataInChildDtos()

	End Sub


	Public Function GetDto() As PosCommon.dtoSale

		' A new dto is built on every call; an earlier GetDto result is never reused or updated.
		m_Dto = New PosCommon.dtoSale()

		m_Dto.DtoGUID = Me.DtoGUID
		' IsDeleted travels with the dto. SaleCollection.Update sends its DeletedItems through
		' here, and MergeDtos uses the returned flag to drop the matching entry from DeletedItems.
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		' Fields are copied in the same order LoadDataFromDto reads them. A new field has to be
		' added there, here, in GetClone and in BeginEdit/CancelEdit for it to round-trip and be
		' restored.
		m_Dto.Sale_ID = Me.Sale_ID
		m_Dto.Store_ID = Me.Store_ID
		m_Dto.Reg_Num_NR = Me.Reg_Num_NR
		m_Dto.User_ID = Me.User_ID
		m_Dto.POS_Sale_NR = Me.POS_Sale_NR
		m_Dto.Trans_DT = Me.Trans_DT
		m_Dto.Sale_DT = Me.Sale_DT
		m_Dto.Void_YN = Me.Void_YN
		m_Dto.Total_NR = Me.Total_NR
		m_Dto.Trans_Complete_DT = Me.Trans_Complete_DT
		m_Dto.Trans_UID = Me.Trans_UID
		m_Dto.Cust_Card_CD = Me.Cust_Card_CD
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Users_UserID = Me.Users_UserID
		m_Dto.Cust_ID = Me.Cust_ID
		m_Dto.Card_No_TX = Me.Card_No_TX
		m_Dto.Invoice_ID = Me.Invoice_ID
		m_Dto.Total_Points_Earned_NR = Me.Total_Points_Earned_NR
		m_Dto.Sale_Sts_CD = Me.Sale_Sts_CD
		m_Dto.SuspendSale_ID = Me.SuspendSale_ID
		m_Dto.Cust_Info_TX = Me.Cust_Info_TX

		' Runs after every field is set, so m_Dto is complete when GetChildDtos is called.
		GetChildDtos()

		Return m_Dto

	End Function


	''' <summary>
	''' The clone gets its own DtoGUID. IsDeleted, ParentList and the edit snapshot are not
	''' copied.
	''' </summary>
	Public Function GetClone() As Sale

		Dim Clone As Sale = New Sale()

		' A new GUID keeps the copy distinct in SaleCollection.MergeDtos. If it reused the
		' source's, GetMatchingOrNewMemberByGUID would send the reply for both to whichever came
		' first in the list.
		Clone.DtoGUID = Guid.NewGuid()
		' Sale_ID is copied, so the copy and the source report the same PkId.
		Clone.Sale_ID = Me.Sale_ID
		Clone.Store_ID = Me.Store_ID
		Clone.Reg_Num_NR = Me.Reg_Num_NR
		Clone.User_ID = Me.User_ID
		Clone.POS_Sale_NR = Me.POS_Sale_NR
		Clone.Trans_DT = Me.Trans_DT
		Clone.Sale_DT = Me.Sale_DT
		Clone.Void_YN = Me.Void_YN
		Clone.Total_NR = Me.Total_NR
		Clone.Trans_Complete_DT = Me.Trans_Complete_DT
		Clone.Trans_UID = Me.Trans_UID
		Clone.Cust_Card_CD = Me.Cust_Card_CD
		Clone.Creat_DT = Me.Creat_DT
		Clone.Creat_BY = Me.Creat_BY
		Clone.Mod_DT = Me.Mod_DT
		Clone.Mod_BY = Me.Mod_BY
		Clone.Activ_YN = Me.Activ_YN
		Clone.Users_UserID = Me.Users_UserID
		Clone.Cust_ID = Me.Cust_ID
		Clone.Card_No_TX = Me.Card_No_TX
		Clone.Invoice_ID = Me.Invoice_ID
		Clone.Total_Points_Earned_NR = Me.Total_Points_Earned_NR
		Clone.Sale_Sts_CD = Me.Sale_Sts_CD
		Clone.SuspendSale_ID = Me.SuspendSale_ID
		Clone.Cust_Info_TX = Me.Cust_Info_TX

		' The copy is returned without being added to any list.
		Return Clone

	End Function


#End Region

End Class
