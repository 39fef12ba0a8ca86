''' <summary>
''' Business record for one vendor invoice detail line, held by VendorInvoiceDtlCollection.
''' </summary>
Public Class VendorInvoiceDtl
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' Holds the dto last passed to LoadDataFromDto or last built by GetDto. Each of those methods
	''' sets it before calling LoadDataInChildDtos or GetChildDtos.
	''' </summary>
	Private m_Dto As PosCommon.dtoVendorInvoiceDtl

#End Region

#Region "Class Overrides"

	''' <summary>
	''' A new detail line starts active ("Y").
	''' </summary>
	Public Overrides Sub LoadDefaults()

		' The value goes through the property setter rather than the backing field, so a change
		' notification is raised unless Activ_YN already holds "Y".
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
	''' This is Friend so the owning collection can set it directly. CancelEdit reads it to drop a
	''' new, unsaved line from that collection.
	''' </summary>
	Friend m_ParentList As VendorInvoiceDtlCollection

	Public Property ParentList As VendorInvoiceDtlCollection
		Get
			Return m_ParentList
		End Get
		Set(value As VendorInvoiceDtlCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' Example: BeginEdit, set Qty_NR from 5 to 7, call BeginEdit again, then set it to 9.
		' CancelEdit restores 5, because the second call finds m_Editing already True and keeps
		' the first snapshot.
		If Not m_Editing Then

			m_OldVendor_Invoice_Dtl_ID = m_Vendor_Invoice_Dtl_ID
			m_OldVendor_Invoice_ID = m_Vendor_Invoice_ID
			m_OldInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
			m_OldQty_NR = m_Qty_NR
			m_OldCost_NR = m_Cost_NR
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldStyle_TX = m_Style_TX
			m_OldSize_TX = m_Size_TX
			m_OldMfg_ID = m_Mfg_ID
			m_OldColor_ID = m_Color_ID
			m_OldVendor_Name_TX = m_Vendor_Name_TX
			m_OldColor_Name_TX = m_Color_Name_TX
			m_OldItemNum = m_ItemNum
			m_OldRef_Unit_CD = m_Ref_Unit_CD
			m_OldName_TX = m_Name_TX
			m_OldOpenInvoiceQty = m_OpenInvoiceQty
			m_OldAvailableInvoiceQty = m_AvailableInvoiceQty
			m_OldItem_ID = m_Item_ID
		End If

		' The flag is set on both paths, so it stays True until CancelEdit clears it.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without an earlier BeginEdit nothing is restored, but the removal of a new object below
		' still runs.
		If m_Editing Then

			m_Vendor_Invoice_Dtl_ID = m_OldVendor_Invoice_Dtl_ID
			m_Vendor_Invoice_ID = m_OldVendor_Invoice_ID
			m_Inventory_Receive_Dtl_ID = m_OldInventory_Receive_Dtl_ID
			m_Qty_NR = m_OldQty_NR
			m_Cost_NR = m_OldCost_NR
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Style_TX = m_OldStyle_TX
			m_Size_TX = m_OldSize_TX
			m_Mfg_ID = m_OldMfg_ID
			m_Color_ID = m_OldColor_ID
			m_Vendor_Name_TX = m_OldVendor_Name_TX
			m_Color_Name_TX = m_OldColor_Name_TX
			m_ItemNum = m_OldItemNum
			m_Ref_Unit_CD = m_OldRef_Unit_CD
			m_Name_TX = m_OldName_TX
			m_OpenInvoiceQty = m_OldOpenInvoiceQty
			m_AvailableInvoiceQty = m_OldAvailableInvoiceQty
			m_Item_ID = m_OldItem_ID
		End If

		' This check does not depend on m_Editing, so a new line in a list leaves that list on any
		' CancelEdit. The m_ParentList reference itself is kept.
		If m_NewObject And m_ParentList IsNot Nothing Then

			m_ParentList.Remove(Me)

		End If

		' Clearing the flag lets the next BeginEdit take a fresh snapshot of the current values.
		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	Private m_DtoGUID As Guid
	''' <summary>
	''' Unlike the other data properties, this setter neither compares nor notifies. DtoGUID has no
	''' snapshot twin, so CancelEdit never restores it.
	''' </summary>
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property


	''' <summary>
	''' PkId boxes this field, so it serves as the record's key.
	''' </summary>
	Private m_Vendor_Invoice_Dtl_ID As System.Nullable(Of Decimal)
	Public Property Vendor_Invoice_Dtl_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Vendor_Invoice_Dtl_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Vendor_Invoice_Dtl_ID) Then
				Me.m_Vendor_Invoice_Dtl_ID = value
				Me.NotifyPropertyChanged("Vendor_Invoice_Dtl_ID")
			End If
		End Set
	End Property


	Private m_Vendor_Invoice_ID As System.Nullable(Of Decimal)
	Public Property Vendor_Invoice_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Vendor_Invoice_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Vendor_Invoice_ID) Then
				Me.m_Vendor_Invoice_ID = value
				Me.NotifyPropertyChanged("Vendor_Invoice_ID")
			End If
		End Set
	End Property


	Private m_Inventory_Receive_Dtl_ID As System.Nullable(Of Decimal)
	Public Property Inventory_Receive_Dtl_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Inventory_Receive_Dtl_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Inventory_Receive_Dtl_ID) Then
				Me.m_Inventory_Receive_Dtl_ID = value
				Me.NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
			End If
		End Set
	End Property


	''' <summary>
	''' Decimal equality compares numeric value, not scale. Setting 5.0 while the field holds 5
	''' counts as no change, so the field keeps 5 and no notification is raised.
	''' </summary>
	Private m_Qty_NR As System.Nullable(Of Decimal)
	Public Property Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Qty_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Qty_NR) Then
				Me.m_Qty_NR = value
				Me.NotifyPropertyChanged("Qty_NR")
			End If
		End Set
	End Property


	Private m_Cost_NR As System.Nullable(Of Decimal)
	Public Property Cost_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Cost_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Cost_NR) Then
				Me.m_Cost_NR = value
				Me.NotifyPropertyChanged("Cost_NR")
			End If
		End Set
	End Property


	''' <summary>
	''' DateTime equality compares ticks and ignores Kind. A Utc and a Local value with the same
	''' ticks count as equal and do not replace each other.
	''' </summary>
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
			' VB string comparison counts Nothing and "" as equal, so neither replaces the other.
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


	Private m_Style_TX As String
	Public Property Style_TX() As String
		Get
			Return Me.m_Style_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Style_TX Then
				Me.m_Style_TX = value
				Me.NotifyPropertyChanged("Style_TX")
			End If
		End Set
	End Property


	Private m_Size_TX As String
	Public Property Size_TX() As String
		Get
			Return Me.m_Size_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Size_TX Then
				Me.m_Size_TX = value
				Me.NotifyPropertyChanged("Size_TX")
			End If
		End Set
	End Property


	Private m_Mfg_ID As System.Nullable(Of Decimal)
	Public Property Mfg_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Mfg_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Mfg_ID) Then
				Me.m_Mfg_ID = value
				Me.NotifyPropertyChanged("Mfg_ID")
			End If
		End Set
	End Property


	Private m_Color_ID As System.Nullable(Of Decimal)
	Public Property Color_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Color_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Color_ID) Then
				Me.m_Color_ID = value
				Me.NotifyPropertyChanged("Color_ID")
			End If
		End Set
	End Property


	Private m_Vendor_Name_TX As String
	Public Property Vendor_Name_TX() As String
		Get
			Return Me.m_Vendor_Name_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Vendor_Name_TX Then
				Me.m_Vendor_Name_TX = value
				Me.NotifyPropertyChanged("Vendor_Name_TX")
			End If
		End Set
	End Property


	Private m_Color_Name_TX As String
	Public Property Color_Name_TX() As String
		Get
			Return Me.m_Color_Name_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Color_Name_TX Then
				Me.m_Color_Name_TX = value
				Me.NotifyPropertyChanged("Color_Name_TX")
			End If
		End Set
	End Property


	Private m_ItemNum As String
	Public Property ItemNum() As String
		Get
			Return Me.m_ItemNum
		End Get
		Set(ByVal value As String)
			If value <> Me.m_ItemNum Then
				Me.m_ItemNum = value
				Me.NotifyPropertyChanged("ItemNum")
			End If
		End Set
	End Property


	Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
	Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Ref_Unit_CD
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Ref_Unit_CD) Then
				Me.m_Ref_Unit_CD = value
				Me.NotifyPropertyChanged("Ref_Unit_CD")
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


	Private m_OpenInvoiceQty As System.Nullable(Of Decimal)
	Public Property OpenInvoiceQty() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OpenInvoiceQty
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_OpenInvoiceQty) Then
				Me.m_OpenInvoiceQty = value
				Me.NotifyPropertyChanged("OpenInvoiceQty")
			End If
		End Set
	End Property


	Private m_AvailableInvoiceQty As System.Nullable(Of Decimal)
	Public Property AvailableInvoiceQty() As System.Nullable(Of Decimal)
		Get
			Return Me.m_AvailableInvoiceQty
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_AvailableInvoiceQty) Then
				Me.m_AvailableInvoiceQty = value
				Me.NotifyPropertyChanged("AvailableInvoiceQty")
			End If
		End Set
	End Property


	Private m_Item_ID As System.Nullable(Of Decimal)
	Public Property Item_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Item_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Item_ID) Then
				Me.m_Item_ID = value
				Me.NotifyPropertyChanged("Item_ID")
			End If
		End Set
	End Property


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldVendor_Invoice_Dtl_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Each data property except DtoGUID has a twin here. A new data property needs its twin, plus
	''' matching lines in BeginEdit, CancelEdit, LoadDataFromDto and GetDto. Without them an undo
	''' leaves it at its edited value and it never reaches the dto.
	''' </summary>
	Private m_OldVendor_Invoice_ID As System.Nullable(Of Decimal)
	Private m_OldInventory_Receive_Dtl_ID As System.Nullable(Of Decimal)
	Private m_OldQty_NR As System.Nullable(Of Decimal)
	Private m_OldCost_NR As System.Nullable(Of Decimal)
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldStyle_TX As String
	Private m_OldSize_TX As String
	Private m_OldMfg_ID As System.Nullable(Of Decimal)
	Private m_OldColor_ID As System.Nullable(Of Decimal)
	Private m_OldVendor_Name_TX As String
	Private m_OldColor_Name_TX As String
	Private m_OldItemNum As String
	Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldOpenInvoiceQty As System.Nullable(Of Decimal)
	Private m_OldAvailableInvoiceQty As System.Nullable(Of Decimal)
	Private m_OldItem_ID As System.Nullable(Of Decimal)


	''' <summary>
	''' When Vendor_Invoice_Dtl_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Vendor_Invoice_Dtl_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoVendorInvoiceDtl)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoVendorInvoiceDtl, ByVal Accept As Boolean)

		StartDataLoad()

		' The dto is stored before any property is set, so LoadDataInChildDtos at the end runs
		' with it in place.
		m_Dto = dto

		Me.DtoGUID = dto.DtoGUID
		' IsDeleted is copied from the dto along with the values, so a line loaded as deleted
		' stays marked that way here.
		Me.IsDeleted = dto.IsDeleted
		Me.Vendor_Invoice_Dtl_ID = dto.Vendor_Invoice_Dtl_ID
		Me.Vendor_Invoice_ID = dto.Vendor_Invoice_ID
		Me.Inventory_Receive_Dtl_ID = dto.Inventory_Receive_Dtl_ID
		Me.Qty_NR = dto.Qty_NR
		Me.Cost_NR = dto.Cost_NR
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Style_TX = dto.Style_TX
		Me.Size_TX = dto.Size_TX
		Me.Mfg_ID = dto.Mfg_ID
		Me.Color_ID = dto.Color_ID
		Me.Vendor_Name_TX = dto.Vendor_Name_TX
		Me.Color_Name_TX = dto.Color_Name_TX
		Me.ItemNum = dto.ItemNum
		Me.Ref_Unit_CD = dto.Ref_Unit_CD
		Me.Name_TX = dto.Name_TX
		Me.OpenInvoiceQty = dto.OpenInvoiceQty
		Me.AvailableInvoiceQty = dto.AvailableInvoiceQty
		Me.Item_ID = dto.Item_ID

		' The load window is closed before AcceptChanges, so the baseline is taken only after
		' every property holds its loaded value.
		EndDataLoad()

		' With Accept False, AcceptChanges is skipped. The loaded values are then not made the
		' baseline, and whatever the base class counts as pending stays pending.
		If Accept Then
			AcceptChanges()
		End If

		' Child dtos are loaded whether or not the values were accepted, and always after this
		' object's own fields are set.
		LoadDataInChildDtos()

	End Sub


	Public Function GetDto() As PosCommon.dtoVendorInvoiceDtl

		' A fresh dto is built on every call and replaces the one held from LoadDataFromDto. Flags
		' not set below keep the new dto's defaults.
		m_Dto = New PosCommon.dtoVendorInvoiceDtl()

		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			' HasChanges is set only when true. An unchanged, non-inserted line goes out with the
			' dto's default for both flags.
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		' Values are read through the properties at this moment, so an edit still open after
		' BeginEdit is sent as it stands.
		m_Dto.Vendor_Invoice_Dtl_ID = Me.Vendor_Invoice_Dtl_ID
		m_Dto.Vendor_Invoice_ID = Me.Vendor_Invoice_ID
		m_Dto.Inventory_Receive_Dtl_ID = Me.Inventory_Receive_Dtl_ID
		m_Dto.Qty_NR = Me.Qty_NR
		m_Dto.Cost_NR = Me.Cost_NR
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Style_TX = Me.Style_TX
		m_Dto.Size_TX = Me.Size_TX
		m_Dto.Mfg_ID = Me.Mfg_ID
		m_Dto.Color_ID = Me.Color_ID
		m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
		m_Dto.Color_Name_TX = Me.Color_Name_TX
		m_Dto.ItemNum = Me.ItemNum
		m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.OpenInvoiceQty = Me.OpenInvoiceQty
		m_Dto.AvailableInvoiceQty = Me.AvailableInvoiceQty
		m_Dto.Item_ID = Me.Item_ID

		' Child dtos are gathered only after every field of m_Dto is filled, and before it is
		' returned.
		GetChildDtos()

		Return m_Dto

	End Function


#End Region

End Class
