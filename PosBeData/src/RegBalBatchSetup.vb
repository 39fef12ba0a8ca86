''' <summary>
''' Business record for one register balance batch setup with its detail rows.
''' </summary>
Public Class RegBalBatchSetup
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' The detail rows of this setup. The constructor creates it and LoadNew registers it in
	''' ChildCollections. GetChildDtos reads its changed, new and deleted rows, and
	''' LoadDataInChildDtos merges incoming rows into it.
	''' </summary>
	Private m_SetupDtls As RegBalBatchSetupDtlCollection
	''' <summary>
	''' The transfer object last built by GetDto or last passed to LoadDataFromDto. GetChildDtos
	''' writes the child array into it and LoadDataInChildDtos reads the child array from it, so
	''' both work on whichever of those two calls ran last.
	''' </summary>
	Private m_Dto As PosCommon.dtoRegBalBatchSetup

#End Region

#Region "Class Overrides"

	''' <summary>
	''' A new batch setup starts active ("Y").
	''' </summary>
	Public Overrides Sub LoadDefaults()

		' This goes through the property setter, so a notification is raised only when Activ_YN is
		' not already "Y".
		Activ_YN = "Y"

	End Sub

	''' <summary>
	''' The constructor calls this once, right after it creates m_SetupDtls. Its only step is to
	''' register the details collection with the base class's ChildCollections.
	''' </summary>
	Public Overrides Sub LoadNew()

		ChildCollections.Add(m_SetupDtls)

	End Sub

	''' <summary>
	''' Only inserted or changed rows, plus those in DeletedItems, go into the transfer object.
	''' This writes into m_Dto, so GetDto creates m_Dto before calling it.
	''' </summary>
	Public Overrides Sub GetChildDtos()

		Dim dSetupDtls As New List(Of PosCommon.dtoRegBalBatchSetupDtl)
		' Or evaluates both flags, and a row is taken when either is True. Saved rows that have
		' not changed are left out. Example: rows A (changed), B (untouched) and C (new) give two
		' transfer objects, A and C, in collection order.
		dSetupDtls.AddRange((From d As RegBalBatchSetupDtl In SetupDtls Where d.HasChanges = True Or d.IsInserted = True Select d.GetDto()))
		' Deleted rows come after the changed ones, and each is built by its own GetDto.
		' Continuing the example, one deleted row D makes the array A, C, D.
		dSetupDtls.AddRange((From d As RegBalBatchSetupDtl In SetupDtls.DeletedItems Select d.GetDto()))
		' This is always an array, even an empty one when no row qualifies. It replaces whatever
		' child array m_Dto held before.
		m_Dto.SetupDtls = dSetupDtls.ToArray()

	End Sub

	''' <summary>
	''' This reads m_Dto, so m_Dto must be set before it runs. LoadDataFromDto assigns m_Dto before
	''' it calls here.
	''' </summary>
	Public Overrides Sub LoadDataInChildDtos()

		' A transfer object without a child array leaves the current rows untouched.
		If m_Dto.SetupDtls IsNot Nothing Then SetupDtls.MergeDtos(m_Dto.SetupDtls)

	End Sub

	''' <summary>
	''' The setter only replaces the field. The collection that LoadNew registered in
	''' ChildCollections is not swapped for the new one.
	''' </summary>
	Public Property SetupDtls() As RegBalBatchSetupDtlCollection
		Get
			Return m_SetupDtls
		End Get
		Set(value As RegBalBatchSetupDtlCollection)
			m_SetupDtls = value
		End Set
	End Property

#End Region

#Region "Constructors"

	''' <summary>
	''' The child collections must exist before LoadNew, which registers them.
	''' </summary>
	Public Sub New()

		Me.m_SetupDtls = New RegBalBatchSetupDtlCollection(Me)
		LoadNew()

	End Sub

#End Region

#Region "Parent List"

	''' <summary>
	''' This is Friend so that collection code in the same assembly can set it directly. CancelEdit
	''' removes a new, cancelled setup from this list; while the field is Nothing, no removal
	''' happens.
	''' </summary>
	Friend m_ParentList As RegBalBatchSetupCollection

	Public Property ParentList As RegBalBatchSetupCollection
		Get
			Return m_ParentList
		End Get
		Set(value As RegBalBatchSetupCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' Example: BeginEdit, then Name_TX changed from A to B, then BeginEdit again, then
		' CancelEdit restores A, not B. DtoGUID and the detail rows are not part of the snapshot,
		' so CancelEdit leaves them as they are.
		If Not m_Editing Then

			m_OldReg_Bal_Batch_Setup_ID = m_Reg_Bal_Batch_Setup_ID
			m_OldName_TX = m_Name_TX
			m_OldDesc_TX = m_Desc_TX
			m_OldUrl_TX = m_Url_TX
			m_OldOrder_NR = m_Order_NR
			m_OldRef_Reg_Bal_Batch_Setup_CD = m_Ref_Reg_Bal_Batch_Setup_CD
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldSource_Accounting_Account_ID = m_Source_Accounting_Account_ID
			m_OldDest_Accounting_Account_ID = m_Dest_Accounting_Account_ID
			m_OldVendor_ID = m_Vendor_ID
		End If

		' This flag is set on every call, whether or not a snapshot was taken.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without a prior BeginEdit nothing is restored, but the removal step below still runs.
		If m_Editing Then

			m_Reg_Bal_Batch_Setup_ID = m_OldReg_Bal_Batch_Setup_ID
			m_Name_TX = m_OldName_TX
			m_Desc_TX = m_OldDesc_TX
			m_Url_TX = m_OldUrl_TX
			m_Order_NR = m_OldOrder_NR
			m_Ref_Reg_Bal_Batch_Setup_CD = m_OldRef_Reg_Bal_Batch_Setup_CD
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Source_Accounting_Account_ID = m_OldSource_Accounting_Account_ID
			m_Dest_Accounting_Account_ID = m_OldDest_Accounting_Account_ID
			m_Vendor_ID = m_OldVendor_ID
		End If

		' This check sits outside the restore block, so a new object in a list is removed even
		' when CancelEdit comes without a BeginEdit.
		If m_NewObject And m_ParentList IsNot Nothing Then

			m_ParentList.Remove(Me)

		End If

		' Clearing the flag lets the next BeginEdit take a fresh snapshot.
		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	''' <summary>
	''' DtoGUID is copied to and from the transfer object. Unlike the data properties below, it
	''' raises no notification when set, and it is not in the edit snapshot.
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


	Private m_Reg_Bal_Batch_Setup_ID As System.Nullable(Of Decimal)
	Public Property Reg_Bal_Batch_Setup_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_Bal_Batch_Setup_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Reg_Bal_Batch_Setup_ID) Then
				Me.m_Reg_Bal_Batch_Setup_ID = value
				Me.NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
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


	Private m_Desc_TX As String
	Public Property Desc_TX() As String
		Get
			Return Me.m_Desc_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Desc_TX Then
				Me.m_Desc_TX = value
				Me.NotifyPropertyChanged("Desc_TX")
			End If
		End Set
	End Property


	Private m_Url_TX As String
	Public Property Url_TX() As String
		Get
			Return Me.m_Url_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Url_TX Then
				Me.m_Url_TX = value
				Me.NotifyPropertyChanged("Url_TX")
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


	Private m_Ref_Reg_Bal_Batch_Setup_CD As String
	Public Property Ref_Reg_Bal_Batch_Setup_CD() As String
		Get
			Return Me.m_Ref_Reg_Bal_Batch_Setup_CD
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Ref_Reg_Bal_Batch_Setup_CD Then
				Me.m_Ref_Reg_Bal_Batch_Setup_CD = value
				Me.NotifyPropertyChanged("Ref_Reg_Bal_Batch_Setup_CD")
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


	Private m_Source_Accounting_Account_ID As System.Nullable(Of Decimal)
	Public Property Source_Accounting_Account_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Source_Accounting_Account_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Source_Accounting_Account_ID) Then
				Me.m_Source_Accounting_Account_ID = value
				Me.NotifyPropertyChanged("Source_Accounting_Account_ID")
			End If
		End Set
	End Property


	Private m_Dest_Accounting_Account_ID As System.Nullable(Of Decimal)
	Public Property Dest_Accounting_Account_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Dest_Accounting_Account_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Dest_Accounting_Account_ID) Then
				Me.m_Dest_Accounting_Account_ID = value
				Me.NotifyPropertyChanged("Dest_Accounting_Account_ID")
			End If
		End Set
	End Property


	Private m_Vendor_ID As System.Nullable(Of Decimal)
	Public Property Vendor_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Vendor_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Vendor_ID) Then
				Me.m_Vendor_ID = value
				Me.NotifyPropertyChanged("Vendor_ID")
			End If
		End Set
	End Property


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldReg_Bal_Batch_Setup_ID As System.Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldDesc_TX As String
	Private m_OldUrl_TX As String
	Private m_OldOrder_NR As System.Nullable(Of Decimal)
	Private m_OldRef_Reg_Bal_Batch_Setup_CD As String
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldSource_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_OldDest_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_OldVendor_ID As System.Nullable(Of Decimal)


	''' <summary>
	''' When Reg_Bal_Batch_Setup_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Reg_Bal_Batch_Setup_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalBatchSetup)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline. Child rows are merged last.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalBatchSetup, ByVal Accept As Boolean)

		StartDataLoad()

		' The dto is kept so that LoadDataInChildDtos, which runs last, reads this dto's child
		' array.
		m_Dto = dto

		' dto must not be Nothing, because its members are read without a check. The object takes
		' the sender's DtoGUID.
		Me.DtoGUID = dto.DtoGUID
		' IsDeleted is taken from the dto too, so a transfer object marked deleted yields a
		' deleted business object.
		Me.IsDeleted = dto.IsDeleted
		Me.Reg_Bal_Batch_Setup_ID = dto.Reg_Bal_Batch_Setup_ID
		Me.Name_TX = dto.Name_TX
		Me.Desc_TX = dto.Desc_TX
		Me.Url_TX = dto.Url_TX
		Me.Order_NR = dto.Order_NR
		Me.Ref_Reg_Bal_Batch_Setup_CD = dto.Ref_Reg_Bal_Batch_Setup_CD
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Source_Accounting_Account_ID = dto.Source_Accounting_Account_ID
		Me.Dest_Accounting_Account_ID = dto.Dest_Accounting_Account_ID
		Me.Vendor_ID = dto.Vendor_ID

		EndDataLoad()

		' With Accept False, AcceptChanges is skipped and the loaded values are not made the
		' baseline.
		If Accept Then
			AcceptChanges()
		End If

		' This runs after the parent's AcceptChanges step, so child rows are merged whether or not
		' Accept was True.
		LoadDataInChildDtos()

	End Sub


	Public Function GetDto() As PosCommon.dtoRegBalBatchSetup

		' A fresh object is made on each call. It replaces the dto kept by LoadDataFromDto or by
		' an earlier GetDto, so a later LoadDataInChildDtos reads this one.
		m_Dto = New PosCommon.dtoRegBalBatchSetup()

		m_Dto.DtoGUID = Me.DtoGUID
		' IsDeleted is copied apart from the flags below, so a record can be sent with both
		' IsDeleted and IsInserted.
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		m_Dto.Reg_Bal_Batch_Setup_ID = Me.Reg_Bal_Batch_Setup_ID
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Desc_TX = Me.Desc_TX
		m_Dto.Url_TX = Me.Url_TX
		m_Dto.Order_NR = Me.Order_NR
		m_Dto.Ref_Reg_Bal_Batch_Setup_CD = Me.Ref_Reg_Bal_Batch_Setup_CD
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Source_Accounting_Account_ID = Me.Source_Accounting_Account_ID
		m_Dto.Dest_Accounting_Account_ID = Me.Dest_Accounting_Account_ID
		m_Dto.Vendor_ID = Me.Vendor_ID

		' This fills m_Dto.SetupDtls with the changed, new and deleted detail rows. By this point
		' all the header fields are set.
		GetChildDtos()

		Return m_Dto

	End Function


#End Region

End Class
