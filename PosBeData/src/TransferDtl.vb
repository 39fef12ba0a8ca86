''' <summary>
''' Business record for one line of a warehouse transfer, held by the Transfer's TransferDtlCollection.
''' </summary>
Public Class TransferDtl
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' The last dto this record was loaded from, or the dto GetDto built most recently.
	''' LoadDataFromDto keeps the caller's reference, and GetDto replaces it with a new instance on
	''' each call. Both methods set it before LoadDataInChildDtos or GetChildDtos runs.
	''' </summary>
	Private m_Dto As PosCommon.dtoTransferDtl

#End Region

#Region "Class Overrides"

	''' <summary>
	''' A new transfer line starts active ("Y").
	''' </summary>
	Public Overrides Sub LoadDefaults()

		' The default goes through the property setter, so it passes the same change check as any
		' other assignment. Rebuilding the line from a dto or cloning it overwrites this value
		' with the source's value.
		Activ_YN = "Y"

	End Sub

#End Region

#Region "Constructors"

	Public Sub New()

		' Construction does nothing beyond LoadNew. Every Nullable field starts without a value
		' and every string starts as Nothing, except what LoadNew and LoadDefaults assign.
		LoadNew()

	End Sub

#End Region

#Region "Parent List"

	''' <summary>
	''' Friend so that code in the same assembly, such as the collection, can attach the line
	''' without going through the property. CancelEdit reads this field to remove a new line from
	''' its list.
	''' </summary>
	Friend m_ParentList As TransferDtlCollection

	''' <summary>
	''' Neither accessor keeps the list's contents in step. Setting this property does not add the
	''' line to the list, and clearing it does not remove the line.
	''' </summary>
	Public Property ParentList As TransferDtlCollection
		Get
			Return m_ParentList
		End Get
		Set(value As TransferDtlCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' m_Editing guards the snapshot so that repeated BeginEdit calls keep the first state.
		' Example: BeginEdit with Qty_NR 5, set Qty_NR to 7, call BeginEdit again, then
		' CancelEdit; Qty_NR is back to 5, not 7.
		If Not m_Editing Then

			' Each data field except DtoGUID is copied, so CancelEdit never rolls back DtoGUID.
			' IsDeleted and ParentList are not part of the snapshot either.
			m_OldTransfer_Dtl_ID = m_Transfer_Dtl_ID
			m_OldTransfer_ID = m_Transfer_ID
			m_OldItem_ID = m_Item_ID
			m_OldQty_NR = m_Qty_NR
			m_OldSource_Location_ID = m_Source_Location_ID
			m_OldDestination_Location_ID = m_Destination_Location_ID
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
			m_OldSourceLocation = m_SourceLocation
			m_OldDestinationLocation = m_DestinationLocation
			m_OldOrdered_NR = m_Ordered_NR
			m_OldWholesale_YN = m_Wholesale_YN
			m_OldFinished_YN = m_Finished_YN
			m_OldCost_NR = m_Cost_NR
			m_OldCurrent_Invetory_NR = m_Current_Invetory_NR
			m_OldCase_Qty_NR = m_Case_Qty_NR
			m_OldInventoryTransfered_YN = m_InventoryTransfered_YN
		End If

		' This is set on every call, but the snapshot is taken only on the first call after the
		' last CancelEdit.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without a prior BeginEdit the snapshot fields may be stale or empty, so the restore is
		' skipped. The list removal and the reset below still run.
		If m_Editing Then

			' Strings are restored by reference and nullables by value. The list of restored
			' fields must match the one in BeginEdit field for field, or a cancelled edit leaves
			' that field changed.
			m_Transfer_Dtl_ID = m_OldTransfer_Dtl_ID
			m_Transfer_ID = m_OldTransfer_ID
			m_Item_ID = m_OldItem_ID
			m_Qty_NR = m_OldQty_NR
			m_Source_Location_ID = m_OldSource_Location_ID
			m_Destination_Location_ID = m_OldDestination_Location_ID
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
			m_SourceLocation = m_OldSourceLocation
			m_DestinationLocation = m_OldDestinationLocation
			m_Ordered_NR = m_OldOrdered_NR
			m_Wholesale_YN = m_OldWholesale_YN
			m_Finished_YN = m_OldFinished_YN
			m_Cost_NR = m_OldCost_NR
			m_Current_Invetory_NR = m_OldCurrent_Invetory_NR
			m_Case_Qty_NR = m_OldCase_Qty_NR
			m_InventoryTransfered_YN = m_OldInventoryTransfered_YN
		End If

		' Removal does not depend on m_Editing. A new line is dropped from its list even when
		' CancelEdit is called without BeginEdit. A line that is not new stays in the list with
		' its restored values.
		If m_NewObject And m_ParentList IsNot Nothing Then

			m_ParentList.Remove(Me)

		End If

		' Clearing the flag lets the next BeginEdit take a fresh snapshot of the values as they
		' are now.
		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	Private m_DtoGUID As Guid
	''' <summary>
	''' The setter has no change check and raises no notification, unlike every other data property.
	''' LoadDataFromDto and GetDto carry this value in both directions, and GetClone replaces it
	''' with a new Guid.
	''' </summary>
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property


	Private m_Transfer_Dtl_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' PkId reads this value, so a line without an id yet reports Nothing as its key.
	''' </summary>
	Public Property Transfer_Dtl_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Transfer_Dtl_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Transfer_Dtl_ID) Then
				Me.m_Transfer_Dtl_ID = value
				Me.NotifyPropertyChanged("Transfer_Dtl_ID")
			End If
		End Set
	End Property


	Private m_Transfer_ID As System.Nullable(Of Decimal)
	Public Property Transfer_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Transfer_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Transfer_ID) Then
				Me.m_Transfer_ID = value
				Me.NotifyPropertyChanged("Transfer_ID")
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


	Private m_Qty_NR As System.Nullable(Of Decimal)
	''' <summary>
	''' No range check is made, so zero, negative or fractional quantities are stored as given.
	''' Decimal equality ignores scale: with 5 stored, assigning 5.00 is treated as no change, so
	''' the stored value keeps scale 0 and no notification is raised.
	''' </summary>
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


	Private m_Source_Location_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' This id and SourceLocation are separate fields. Setting one never updates the other, so a
	''' caller that changes the id must also set the name if the two are to agree.
	''' </summary>
	Public Property Source_Location_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Source_Location_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Source_Location_ID) Then
				Me.m_Source_Location_ID = value
				Me.NotifyPropertyChanged("Source_Location_ID")
			End If
		End Set
	End Property


	Private m_Destination_Location_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' This id is kept apart from DestinationLocation in the same way. Nothing compares it with
	''' Source_Location_ID, so a line may name the same location on both sides.
	''' </summary>
	Public Property Destination_Location_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Destination_Location_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Destination_Location_ID) Then
				Me.m_Destination_Location_ID = value
				Me.NotifyPropertyChanged("Destination_Location_ID")
			End If
		End Set
	End Property


	Private m_Creat_DT As System.Nullable(Of DateTime)
	''' <summary>
	''' Nullable DateTime equality compares only ticks and ignores Kind. A UTC and a local value
	''' with the same ticks count as no change, and the old Kind is kept.
	''' </summary>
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
	''' <summary>
	''' Any string is accepted, not just "Y" or "N". Comparisons elsewhere against "Y" would treat
	''' "y" or "Yes" as a different value.
	''' </summary>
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
	''' <summary>
	''' Color_ID and Color_Name_TX are set independently, and neither setter looks the other one up.
	''' </summary>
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


	Private m_SourceLocation As String
	Public Property SourceLocation() As String
		Get
			Return Me.m_SourceLocation
		End Get
		Set(ByVal value As String)
			If value <> Me.m_SourceLocation Then
				Me.m_SourceLocation = value
				Me.NotifyPropertyChanged("SourceLocation")
			End If
		End Set
	End Property


	Private m_DestinationLocation As String
	Public Property DestinationLocation() As String
		Get
			Return Me.m_DestinationLocation
		End Get
		Set(ByVal value As String)
			If value <> Me.m_DestinationLocation Then
				Me.m_DestinationLocation = value
				Me.NotifyPropertyChanged("DestinationLocation")
			End If
		End Set
	End Property


	Private m_Ordered_NR As System.Nullable(Of Decimal)
	''' <summary>
	''' Ordered_NR, Qty_NR and Case_Qty_NR are separate values. Nothing here derives one from
	''' another or checks that they agree.
	''' </summary>
	Public Property Ordered_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Ordered_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Ordered_NR) Then
				Me.m_Ordered_NR = value
				Me.NotifyPropertyChanged("Ordered_NR")
			End If
		End Set
	End Property


	Private m_Wholesale_YN As String
	Public Property Wholesale_YN() As String
		Get
			Return Me.m_Wholesale_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Wholesale_YN Then
				Me.m_Wholesale_YN = value
				Me.NotifyPropertyChanged("Wholesale_YN")
			End If
		End Set
	End Property


	Private m_Finished_YN As String
	Public Property Finished_YN() As String
		Get
			Return Me.m_Finished_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Finished_YN Then
				Me.m_Finished_YN = value
				Me.NotifyPropertyChanged("Finished_YN")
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


	Private m_Current_Invetory_NR As System.Nullable(Of Decimal)
	''' <summary>
	''' The stored value is not read from or pushed to any inventory source by this class. It
	''' changes only through this setter, a dto load, a clone or CancelEdit.
	''' </summary>
	Public Property Current_Invetory_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Current_Invetory_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Current_Invetory_NR) Then
				Me.m_Current_Invetory_NR = value
				Me.NotifyPropertyChanged("Current_Invetory_NR")
			End If
		End Set
	End Property


	Private m_Case_Qty_NR As System.Nullable(Of Decimal)
	Public Property Case_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Case_Qty_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Case_Qty_NR) Then
				Me.m_Case_Qty_NR = value
				Me.NotifyPropertyChanged("Case_Qty_NR")
			End If
		End Set
	End Property


	Private m_InventoryTransfered_YN As String
	''' <summary>
	''' This flag is stored as a string like the other _YN fields. Its setter, like theirs, accepts
	''' any value.
	''' </summary>
	Public Property InventoryTransfered_YN() As String
		Get
			Return Me.m_InventoryTransfered_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_InventoryTransfered_YN Then
				Me.m_InventoryTransfered_YN = value
				Me.NotifyPropertyChanged("InventoryTransfered_YN")
			End If
		End Set
	End Property


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldTransfer_Dtl_ID As System.Nullable(Of Decimal)
	Private m_OldTransfer_ID As System.Nullable(Of Decimal)
	Private m_OldItem_ID As System.Nullable(Of Decimal)
	Private m_OldQty_NR As System.Nullable(Of Decimal)
	Private m_OldSource_Location_ID As System.Nullable(Of Decimal)
	Private m_OldDestination_Location_ID As System.Nullable(Of Decimal)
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
	Private m_OldSourceLocation As String
	Private m_OldDestinationLocation As String
	Private m_OldOrdered_NR As System.Nullable(Of Decimal)
	Private m_OldWholesale_YN As String
	Private m_OldFinished_YN As String
	Private m_OldCost_NR As System.Nullable(Of Decimal)
	Private m_OldCurrent_Invetory_NR As System.Nullable(Of Decimal)
	Private m_OldCase_Qty_NR As System.Nullable(Of Decimal)
	Private m_OldInventoryTransfered_YN As String


	''' <summary>
	''' When Transfer_Dtl_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' The value is read through the property, so it reflects an uncommitted edit made
			' after BeginEdit.
			Return Me.Transfer_Dtl_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoTransferDtl)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoTransferDtl, ByVal Accept As Boolean)

		' The values below are assigned through the property setters, so the equality checks still
		' decide which fields change. StartDataLoad must come before the first assignment and
		' EndDataLoad after the last one.
		StartDataLoad()

		' A dto of Nothing fails here or on the next line, because members of the dto are read
		' directly.
		m_Dto = dto

		Me.DtoGUID = dto.DtoGUID
		' IsDeleted is taken from the dto even though CancelEdit does not restore it, so a load is
		' the way to reset it from stored data.
		Me.IsDeleted = dto.IsDeleted
		Me.Transfer_Dtl_ID = dto.Transfer_Dtl_ID
		Me.Transfer_ID = dto.Transfer_ID
		Me.Item_ID = dto.Item_ID
		Me.Qty_NR = dto.Qty_NR
		Me.Source_Location_ID = dto.Source_Location_ID
		Me.Destination_Location_ID = dto.Destination_Location_ID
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
		Me.SourceLocation = dto.SourceLocation
		Me.DestinationLocation = dto.DestinationLocation
		Me.Ordered_NR = dto.Ordered_NR
		Me.Wholesale_YN = dto.Wholesale_YN
		Me.Finished_YN = dto.Finished_YN
		Me.Cost_NR = dto.Cost_NR
		Me.Current_Invetory_NR = dto.Current_Invetory_NR
		Me.Case_Qty_NR = dto.Case_Qty_NR
		Me.InventoryTransfered_YN = dto.InventoryTransfered_YN

		' EndDataLoad runs before AcceptChanges, so the accept applies to the fully loaded values.
		EndDataLoad()

		' With Accept False, this method does not make the loaded values the baseline. This lets
		' the loaded data stand as pending changes.
		If Accept Then
			AcceptChanges()
		End If

		' Child loading runs last and runs whether or not Accept is True, once every field and
		' m_Dto hold the new values.
		LoadDataInChildDtos()

	End Sub


	Public Function GetDto() As PosCommon.dtoTransferDtl

		' Each call builds a new dto, so a dto returned earlier is not altered by later edits to
		' this line or by the next GetDto.
		m_Dto = New PosCommon.dtoTransferDtl()

		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		' The copy must list the same fields as LoadDataFromDto, so that a dto passed through
		' GetDto and back through LoadDataFromDto round-trips every field.
		m_Dto.Transfer_Dtl_ID = Me.Transfer_Dtl_ID
		m_Dto.Transfer_ID = Me.Transfer_ID
		m_Dto.Item_ID = Me.Item_ID
		m_Dto.Qty_NR = Me.Qty_NR
		m_Dto.Source_Location_ID = Me.Source_Location_ID
		m_Dto.Destination_Location_ID = Me.Destination_Location_ID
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
		m_Dto.SourceLocation = Me.SourceLocation
		m_Dto.DestinationLocation = Me.DestinationLocation
		m_Dto.Ordered_NR = Me.Ordered_NR
		m_Dto.Wholesale_YN = Me.Wholesale_YN
		m_Dto.Finished_YN = Me.Finished_YN
		m_Dto.Cost_NR = Me.Cost_NR
		m_Dto.Current_Invetory_NR = Me.Current_Invetory_NR
		m_Dto.Case_Qty_NR = Me.Case_Qty_NR
		m_Dto.InventoryTransfered_YN = Me.InventoryTransfered_YN

		' Child dtos are gathered after the fields are copied and before the dto is returned.
		GetChildDtos()

		Return m_Dto

	End Function


	''' <summary>
	''' The clone gets its own DtoGUID. IsDeleted, ParentList and the edit snapshot are not
	''' copied.
	''' </summary>
	Public Function GetClone() As TransferDtl

		' The constructor runs LoadNew, so the clone starts as a new object before the values are
		' copied in.
		Dim Clone As TransferDtl = New TransferDtl()

		' The fresh Guid is the only field on which the clone and the original differ after
		' copying.
		Clone.DtoGUID = Guid.NewGuid()
		' The primary key is copied too, so PkId returns the same value for the clone as for the
		' original.
		Clone.Transfer_Dtl_ID = Me.Transfer_Dtl_ID
		Clone.Transfer_ID = Me.Transfer_ID
		Clone.Item_ID = Me.Item_ID
		Clone.Qty_NR = Me.Qty_NR
		Clone.Source_Location_ID = Me.Source_Location_ID
		Clone.Destination_Location_ID = Me.Destination_Location_ID
		Clone.Creat_DT = Me.Creat_DT
		Clone.Creat_BY = Me.Creat_BY
		Clone.Mod_DT = Me.Mod_DT
		Clone.Mod_BY = Me.Mod_BY
		Clone.Activ_YN = Me.Activ_YN
		Clone.Style_TX = Me.Style_TX
		Clone.Size_TX = Me.Size_TX
		Clone.Mfg_ID = Me.Mfg_ID
		Clone.Color_ID = Me.Color_ID
		Clone.Vendor_Name_TX = Me.Vendor_Name_TX
		Clone.Color_Name_TX = Me.Color_Name_TX
		Clone.ItemNum = Me.ItemNum
		Clone.Ref_Unit_CD = Me.Ref_Unit_CD
		Clone.Name_TX = Me.Name_TX
		Clone.SourceLocation = Me.SourceLocation
		Clone.DestinationLocation = Me.DestinationLocation
		Clone.Ordered_NR = Me.Ordered_NR
		Clone.Wholesale_YN = Me.Wholesale_YN
		Clone.Finished_YN = Me.Finished_YN
		Clone.Cost_NR = Me.Cost_NR
		Clone.Current_Invetory_NR = Me.Current_Invetory_NR
		Clone.Case_Qty_NR = Me.Case_Qty_NR
		Clone.InventoryTransfered_YN = Me.InventoryTransfered_YN

		' The clone is returned with no ParentList. It is not added to any collection, and a
		' CancelEdit on it cannot remove it from one.
		Return Clone

	End Function


#End Region

End Class
