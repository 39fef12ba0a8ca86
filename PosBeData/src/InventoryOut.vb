' Keeps one inventory-out record as an editable business object with three copies of every column:
' the current values behind the public properties, an Old set that BeginEdit captures for
' CancelEdit to restore, and an Org set that AcceptChanges captures and the Original properties
' expose. Data comes in through LoadDataFromDto, which writes each column through its property
' setter and by default accepts the result as the original state. GetDto goes the other way,
' packing current values and insert or change flags into a fresh dtoInventoryOut. Setters raise
' NotifyPropertyChanged only when a value really changes, and a cancelled item flagged as new
' removes itself from its ParentList. Option Strict Off lets this file compile implicit narrowing
' conversions and late-bound calls.
Option Strict Off

Imports GalriVik
Imports PosCommon

Partial Public Class InventoryOut
	Inherits BaseBizDataObject

	''' <summary>
	''' LoadDataFromDto and GetDto copy this to and from each dto's DtoGUID; GetClone leaves it at
	''' its default.
	''' </summary>
	Dim m_DtoGUID As Guid
	''' <summary>
	''' Holds the dto most recently passed to LoadDataFromDto or built by GetDto; each GetDto call
	''' replaces it with a new instance.
	''' </summary>
	Dim m_Dto As dtoInventoryOut
	''' <summary>
	''' Current column values. The property setters change them with change notification, while the
	''' parameterised constructor and CancelEdit write them directly without it.
	''' </summary>
	Dim m_Inventory_Out_ID As Nullable(Of Decimal)
	Dim m_Inventory_In_ID As Nullable(Of Decimal)
	Dim m_Qty_NR As Nullable(Of Decimal)
	Dim m_Sale_Dtl_ID As Nullable(Of Decimal)
	Dim m_Inventory_Out_DT As Nullable(Of Date)
	Dim m_Creat_DT As Nullable(Of Date)
	Dim m_Creat_BY As String
	Dim m_Mod_DT As Nullable(Of Date)
	Dim m_Mod_BY As String
	Dim m_Activ_YN As String
	Dim m_Transfer_Dtl_ID As Nullable(Of Decimal)
	Dim m_Inventory_Adjust_Dtl_ID As Nullable(Of Decimal)
	Dim m_Inventory_Count_Dtl_ID As Nullable(Of Decimal)
	Dim m_Mfg_Order_Dtl_ID As Nullable(Of Decimal)
	Dim m_Inventory_Receive_Dtl_ID As Nullable(Of Decimal)
	Dim m_Lot_Dtl_ID As Nullable(Of Decimal)
	''' <summary>
	''' BeginEdit fills this snapshot and only CancelEdit reads it back, so it matters only while
	''' m_Editing is True.
	''' </summary>
	Dim m_OldInventory_Out_ID As Nullable(Of Decimal)
	Dim m_OldInventory_In_ID As Nullable(Of Decimal)
	Dim m_OldQty_NR As Nullable(Of Decimal)
	Dim m_OldSale_Dtl_ID As Nullable(Of Decimal)
	Dim m_OldInventory_Out_DT As Nullable(Of Date)
	Dim m_OldCreat_DT As Nullable(Of Date)
	Dim m_OldCreat_BY As String
	Dim m_OldMod_DT As Nullable(Of Date)
	Dim m_OldMod_BY As String
	Dim m_OldActiv_YN As String
	Dim m_OldTransfer_Dtl_ID As Nullable(Of Decimal)
	Dim m_OldInventory_Adjust_Dtl_ID As Nullable(Of Decimal)
	Dim m_OldInventory_Count_Dtl_ID As Nullable(Of Decimal)
	Dim m_OldMfg_Order_Dtl_ID As Nullable(Of Decimal)
	Dim m_OldInventory_Receive_Dtl_ID As Nullable(Of Decimal)
	Dim m_OldLot_Dtl_ID As Nullable(Of Decimal)
	''' <summary>
	''' AcceptChanges fills this snapshot and the Original properties return it; no code here sets
	''' it before the first AcceptChanges.
	''' </summary>
	Dim m_OrgInventory_Out_ID As Nullable(Of Decimal)
	Dim m_OrgInventory_In_ID As Nullable(Of Decimal)
	Dim m_OrgQty_NR As Nullable(Of Decimal)
	Dim m_OrgSale_Dtl_ID As Nullable(Of Decimal)
	Dim m_OrgInventory_Out_DT As Nullable(Of Date)
	Dim m_OrgCreat_DT As Nullable(Of Date)
	Dim m_OrgCreat_BY As String
	Dim m_OrgMod_DT As Nullable(Of Date)
	Dim m_OrgMod_BY As String
	Dim m_OrgActiv_YN As String
	Dim m_OrgTransfer_Dtl_ID As Nullable(Of Decimal)
	Dim m_OrgInventory_Adjust_Dtl_ID As Nullable(Of Decimal)
	Dim m_OrgInventory_Count_Dtl_ID As Nullable(Of Decimal)
	Dim m_OrgMfg_Order_Dtl_ID As Nullable(Of Decimal)
	Dim m_OrgInventory_Receive_Dtl_ID As Nullable(Of Decimal)
	Dim m_OrgLot_Dtl_ID As Nullable(Of Decimal)

	''' <summary>
	''' CancelEdit removes a new, cancelled item from this list; Nothing means there is no list to
	''' remove it from.
	''' </summary>
	Friend m_ParentList As InventoryOutCollection

	''' <summary>
	''' Initialisation is left to LoadNew; GetClone builds its copy through this constructor.
	''' </summary>
	Public Sub New()
		LoadNew()
	End Sub

	''' <summary>
	''' Assigns the fields directly, bypassing the setters, so no NotifyPropertyChanged is raised
	''' and LoadNew is not called. The Org and Old snapshots stay unset until AcceptChanges or
	''' BeginEdit runs.
	''' </summary>
	Public Sub New(ByVal nInventory_Out_ID As Nullable(Of Decimal), ByVal nInventory_In_ID As Nullable(Of Decimal), ByVal nQty_NR As Nullable(Of Decimal), ByVal nSale_Dtl_ID As Nullable(Of Decimal), ByVal nInventory_Out_DT As Nullable(Of Date), ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nTransfer_Dtl_ID As Nullable(Of Decimal), ByVal nInventory_Adjust_Dtl_ID As Nullable(Of Decimal), ByVal nInventory_Count_Dtl_ID As Nullable(Of Decimal), ByVal nMfg_Order_Dtl_ID As Nullable(Of Decimal), ByVal nInventory_Receive_Dtl_ID As Nullable(Of Decimal), ByVal nLot_Dtl_ID As Nullable(Of Decimal))
		m_Inventory_Out_ID = nInventory_Out_ID
		m_Inventory_In_ID = nInventory_In_ID
		m_Qty_NR = nQty_NR
		m_Sale_Dtl_ID = nSale_Dtl_ID
		m_Inventory_Out_DT = nInventory_Out_DT
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Transfer_Dtl_ID = nTransfer_Dtl_ID
		m_Inventory_Adjust_Dtl_ID = nInventory_Adjust_Dtl_ID
		m_Inventory_Count_Dtl_ID = nInventory_Count_Dtl_ID
		m_Mfg_Order_Dtl_ID = nMfg_Order_Dtl_ID
		m_Inventory_Receive_Dtl_ID = nInventory_Receive_Dtl_ID
		m_Lot_Dtl_ID = nLot_Dtl_ID
	End Sub

	Public Property ParentList() As InventoryOutCollection
		Get
			Return m_ParentList
		End Get
		Set
			m_ParentList = Value
		End Set
	End Property

	''' <summary>
	''' Marks the current values as the baseline. For example, Qty_NR loaded as 5 and accepted, then
	''' set to 3, reads 3 while OriginalQty_NR still reads 5 until the next AcceptChanges.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgInventory_Out_ID = m_Inventory_Out_ID
		m_OrgInventory_In_ID = m_Inventory_In_ID
		m_OrgQty_NR = m_Qty_NR
		m_OrgSale_Dtl_ID = m_Sale_Dtl_ID
		m_OrgInventory_Out_DT = m_Inventory_Out_DT
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgTransfer_Dtl_ID = m_Transfer_Dtl_ID
		m_OrgInventory_Adjust_Dtl_ID = m_Inventory_Adjust_Dtl_ID
		m_OrgInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
		m_OrgMfg_Order_Dtl_ID = m_Mfg_Order_Dtl_ID
		m_OrgInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
		m_OrgLot_Dtl_ID = m_Lot_Dtl_ID
		' The base call runs last, after every Org copy is in place.
		MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()
		' The snapshot is taken only on the first call of an edit, so a repeated or nested
		' BeginEdit cannot overwrite the values CancelEdit will restore.
		If (Not m_Editing) Then
			m_OldInventory_Out_ID = m_Inventory_Out_ID
			m_OldInventory_In_ID = m_Inventory_In_ID
			m_OldQty_NR = m_Qty_NR
			m_OldSale_Dtl_ID = m_Sale_Dtl_ID
			m_OldInventory_Out_DT = m_Inventory_Out_DT
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldTransfer_Dtl_ID = m_Transfer_Dtl_ID
			m_OldInventory_Adjust_Dtl_ID = m_Inventory_Adjust_Dtl_ID
			m_OldInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
			m_OldMfg_Order_Dtl_ID = m_Mfg_Order_Dtl_ID
			m_OldInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
			m_OldLot_Dtl_ID = m_Lot_Dtl_ID
		End If
		m_Editing = True
	End Sub

	''' <summary>
	''' Restores values from the Old snapshot only while an edit is open; the restore writes fields
	''' directly, so the reverted columns raise no change notifications.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			m_Inventory_Out_ID = m_OldInventory_Out_ID
			m_Inventory_In_ID = m_OldInventory_In_ID
			m_Qty_NR = m_OldQty_NR
			m_Sale_Dtl_ID = m_OldSale_Dtl_ID
			m_Inventory_Out_DT = m_OldInventory_Out_DT
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Transfer_Dtl_ID = m_OldTransfer_Dtl_ID
			m_Inventory_Adjust_Dtl_ID = m_OldInventory_Adjust_Dtl_ID
			m_Inventory_Count_Dtl_ID = m_OldInventory_Count_Dtl_ID
			m_Mfg_Order_Dtl_ID = m_OldMfg_Order_Dtl_ID
			m_Inventory_Receive_Dtl_ID = m_OldInventory_Receive_Dtl_ID
			m_Lot_Dtl_ID = m_OldLot_Dtl_ID
		End If
		' This runs whether or not an edit was open, so cancelling a just-added row that has a
		' parent list drops it from that list. The non-short-circuit And is harmless here because
		' both operands are Booleans.
		If (m_NewObject And m_ParentList IsNot Nothing) Then
			m_ParentList.Remove(Me)
		End If
		' Cleared last so that the next BeginEdit takes a fresh snapshot.
		m_Editing = False
	End Sub

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set
			m_DtoGUID = Value
		End Set
	End Property

	''' <summary>
	''' The getter hands back an equal Nullable, which is empty when the field has no value.
	''' </summary>
	Public Property Inventory_Out_ID() As Nullable(Of Decimal)
		Get
			If Not m_Inventory_Out_ID.HasValue Then
				Return New Nullable(Of Decimal)
			End If
			Return (New Nullable(Of Decimal)(m_Inventory_Out_ID.Value))
		End Get
		Set
			' AndAlso binds tighter than OrElse, so the value is stored and announced when exactly
			' one side is empty, or when both have values that differ. Setting 5 over 5, or
			' Nothing over Nothing, does nothing, while 7 over 5 or Nothing over 5 raises
			' Inventory_Out_ID. The other Nullable properties below use the same test.
			If (Value.HasValue And Not m_Inventory_Out_ID.HasValue) OrElse (m_Inventory_Out_ID.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Inventory_Out_ID.HasValue) AndAlso Not Value.Equals(m_Inventory_Out_ID) Then
				m_Inventory_Out_ID = Value
				NotifyPropertyChanged("Inventory_Out_ID")
			End If
		End Set
	End Property

	Public Property Inventory_In_ID() As Nullable(Of Decimal)
		Get
			If Not m_Inventory_In_ID.HasValue Then
				Return New Nullable(Of Decimal)
			End If
			Return (New Nullable(Of Decimal)(m_Inventory_In_ID.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Inventory_In_ID.HasValue) OrElse (m_Inventory_In_ID.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Inventory_In_ID.HasValue) AndAlso Not Value.Equals(m_Inventory_In_ID) Then
				m_Inventory_In_ID = Value
				NotifyPropertyChanged("Inventory_In_ID")
			End If
		End Set
	End Property

	Public Property Qty_NR() As Nullable(Of Decimal)
		Get
			If Not m_Qty_NR.HasValue Then
				Return New Nullable(Of Decimal)
			End If
			Return (New Nullable(Of Decimal)(m_Qty_NR.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Qty_NR.HasValue) OrElse (m_Qty_NR.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Qty_NR.HasValue) AndAlso Not Value.Equals(m_Qty_NR) Then
				m_Qty_NR = Value
				NotifyPropertyChanged("Qty_NR")
			End If
		End Set
	End Property

	Public Property Sale_Dtl_ID() As Nullable(Of Decimal)
		Get
			If Not m_Sale_Dtl_ID.HasValue Then
				Return New Nullable(Of Decimal)
			End If
			Return (New Nullable(Of Decimal)(m_Sale_Dtl_ID.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Sale_Dtl_ID.HasValue) OrElse (m_Sale_Dtl_ID.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Sale_Dtl_ID.HasValue) AndAlso Not Value.Equals(m_Sale_Dtl_ID) Then
				m_Sale_Dtl_ID = Value
				NotifyPropertyChanged("Sale_Dtl_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' Date columns use the same change test, and Equals compares the full Date value including its
	''' time part.
	''' </summary>
	Public Property Inventory_Out_DT() As Nullable(Of Date)
		Get
			If Not m_Inventory_Out_DT.HasValue Then
				Return New Nullable(Of Date)
			End If
			Return (New Nullable(Of Date)(m_Inventory_Out_DT.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Inventory_Out_DT.HasValue) OrElse (m_Inventory_Out_DT.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Inventory_Out_DT.HasValue) AndAlso Not Value.Equals(m_Inventory_Out_DT) Then
				m_Inventory_Out_DT = Value
				NotifyPropertyChanged("Inventory_Out_DT")
			End If
		End Set
	End Property

	Public Property Creat_DT() As Nullable(Of Date)
		Get
			If Not m_Creat_DT.HasValue Then
				Return New Nullable(Of Date)
			End If
			Return (New Nullable(Of Date)(m_Creat_DT.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Creat_DT.HasValue) OrElse (m_Creat_DT.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Creat_DT.HasValue) AndAlso Not Value.Equals(m_Creat_DT) Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set
			' String form of the same test, in which Nothing and "" both count as empty, so a
			' change between them is ignored and the field keeps whichever it had. For example,
			' Nothing stays Nothing when "" is assigned. Non-empty values compare with
			' String.Equals, which is ordinal and case-sensitive, so "abc" to "ABC" counts as a
			' change. Mod_BY and Activ_YN follow the same rule.
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) OrElse (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso Not Value.Equals(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	Public Property Mod_DT() As Nullable(Of Date)
		Get
			If Not m_Mod_DT.HasValue Then
				Return New Nullable(Of Date)
			End If
			Return (New Nullable(Of Date)(m_Mod_DT.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Mod_DT.HasValue) OrElse (m_Mod_DT.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Mod_DT.HasValue) AndAlso Not Value.Equals(m_Mod_DT) Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) OrElse (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso Not Value.Equals(m_Mod_BY) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) OrElse (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso Not Value.Equals(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

	Public Property Transfer_Dtl_ID() As Nullable(Of Decimal)
		Get
			If Not m_Transfer_Dtl_ID.HasValue Then
				Return New Nullable(Of Decimal)
			End If
			Return (New Nullable(Of Decimal)(m_Transfer_Dtl_ID.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Transfer_Dtl_ID.HasValue) OrElse (m_Transfer_Dtl_ID.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Transfer_Dtl_ID.HasValue) AndAlso Not Value.Equals(m_Transfer_Dtl_ID) Then
				m_Transfer_Dtl_ID = Value
				NotifyPropertyChanged("Transfer_Dtl_ID")
			End If
		End Set
	End Property

	Public Property Inventory_Adjust_Dtl_ID() As Nullable(Of Decimal)
		Get
			If Not m_Inventory_Adjust_Dtl_ID.HasValue Then
				Return New Nullable(Of Decimal)
			End If
			Return (New Nullable(Of Decimal)(m_Inventory_Adjust_Dtl_ID.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Inventory_Adjust_Dtl_ID.HasValue) OrElse (m_Inventory_Adjust_Dtl_ID.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Inventory_Adjust_Dtl_ID.HasValue) AndAlso Not Value.Equals(m_Inventory_Adjust_Dtl_ID) Then
				m_Inventory_Adjust_Dtl_ID = Value
				NotifyPropertyChanged("Inventory_Adjust_Dtl_ID")
			End If
		End Set
	End Property

	Public Property Inventory_Count_Dtl_ID() As Nullable(Of Decimal)
		Get
			If Not m_Inventory_Count_Dtl_ID.HasValue Then
				Return New Nullable(Of Decimal)
			End If
			Return (New Nullable(Of Decimal)(m_Inventory_Count_Dtl_ID.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Inventory_Count_Dtl_ID.HasValue) OrElse (m_Inventory_Count_Dtl_ID.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Inventory_Count_Dtl_ID.HasValue) AndAlso Not Value.Equals(m_Inventory_Count_Dtl_ID) Then
				m_Inventory_Count_Dtl_ID = Value
				NotifyPropertyChanged("Inventory_Count_Dtl_ID")
			End If
		End Set
	End Property

	Public Property Mfg_Order_Dtl_ID() As Nullable(Of Decimal)
		Get
			If Not m_Mfg_Order_Dtl_ID.HasValue Then
				Return New Nullable(Of Decimal)
			End If
			Return (New Nullable(Of Decimal)(m_Mfg_Order_Dtl_ID.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Mfg_Order_Dtl_ID.HasValue) OrElse (m_Mfg_Order_Dtl_ID.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Mfg_Order_Dtl_ID.HasValue) AndAlso Not Value.Equals(m_Mfg_Order_Dtl_ID) Then
				m_Mfg_Order_Dtl_ID = Value
				NotifyPropertyChanged("Mfg_Order_Dtl_ID")
			End If
		End Set
	End Property

	Public Property Inventory_Receive_Dtl_ID() As Nullable(Of Decimal)
		Get
			If Not m_Inventory_Receive_Dtl_ID.HasValue Then
				Return New Nullable(Of Decimal)
			End If
			Return (New Nullable(Of Decimal)(m_Inventory_Receive_Dtl_ID.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Inventory_Receive_Dtl_ID.HasValue) OrElse (m_Inventory_Receive_Dtl_ID.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Inventory_Receive_Dtl_ID.HasValue) AndAlso Not Value.Equals(m_Inventory_Receive_Dtl_ID) Then
				m_Inventory_Receive_Dtl_ID = Value
				NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
			End If
		End Set
	End Property

	Public Property Lot_Dtl_ID() As Nullable(Of Decimal)
		Get
			If Not m_Lot_Dtl_ID.HasValue Then
				Return New Nullable(Of Decimal)
			End If
			Return (New Nullable(Of Decimal)(m_Lot_Dtl_ID.Value))
		End Get
		Set
			If (Value.HasValue And Not m_Lot_Dtl_ID.HasValue) OrElse (m_Lot_Dtl_ID.HasValue And Not Value.HasValue) OrElse (Value.HasValue AndAlso m_Lot_Dtl_ID.HasValue) AndAlso Not Value.Equals(m_Lot_Dtl_ID) Then
				m_Lot_Dtl_ID = Value
				NotifyPropertyChanged("Lot_Dtl_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' The Original properties return the Org snapshot as it stands, and only AcceptChanges
	''' refreshes it.
	''' </summary>
	Public ReadOnly Property OriginalInventory_Out_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgInventory_Out_ID
		End Get
	End Property

	Public ReadOnly Property OriginalInventory_In_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgInventory_In_ID
		End Get
	End Property

	Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgQty_NR
		End Get
	End Property

	Public ReadOnly Property OriginalSale_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgSale_Dtl_ID
		End Get
	End Property

	Public ReadOnly Property OriginalInventory_Out_DT() As Nullable(Of Date)
		Get
			Return m_OrgInventory_Out_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
		Get
			Return m_OrgMod_DT
		End Get
	End Property

	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property

	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

	Public ReadOnly Property OriginalTransfer_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgTransfer_Dtl_ID
		End Get
	End Property

	Public ReadOnly Property OriginalInventory_Adjust_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgInventory_Adjust_Dtl_ID
		End Get
	End Property

	Public ReadOnly Property OriginalInventory_Count_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgInventory_Count_Dtl_ID
		End Get
	End Property

	Public ReadOnly Property OriginalMfg_Order_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgMfg_Order_Dtl_ID
		End Get
	End Property

	Public ReadOnly Property OriginalInventory_Receive_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgInventory_Receive_Dtl_ID
		End Get
	End Property

	Public ReadOnly Property OriginalLot_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgLot_Dtl_ID
		End Get
	End Property

	''' <summary>
	''' Overrides the base key with Inventory_Out_ID; when that has no value, boxing it to Object
	''' yields Nothing rather than an empty Nullable.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Inventory_Out_ID
		End Get
	End Property

	''' <summary>
	''' Loads and then accepts, so the loaded values also become the Original values.
	''' </summary>
	Public Overloads Sub LoadDataFromDto(ByVal dto As dtoInventoryOut)
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' The dto must not be Nothing, since its DtoGUID is read at once. Columns go through the
	''' property setters between StartDataLoad and EndDataLoad, so the same change tests apply: a
	''' column that is empty in both the object and the dto keeps its old value, and so does a
	''' string changed only between Nothing and "". With Accept False the Org snapshot is left
	''' untouched, so the Original properties still show the values from before the load.
	''' </summary>
	Public Overloads Sub LoadDataFromDto(ByVal dto As dtoInventoryOut, ByVal Accept As Boolean)
		StartDataLoad()
		m_Dto = dto
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		Inventory_Out_ID = dto.Inventory_Out_ID
		Inventory_In_ID = dto.Inventory_In_ID
		Qty_NR = dto.Qty_NR
		Sale_Dtl_ID = dto.Sale_Dtl_ID
		Inventory_Out_DT = dto.Inventory_Out_DT
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Mod_DT = dto.Mod_DT
		Mod_BY = dto.Mod_BY
		Activ_YN = dto.Activ_YN
		Transfer_Dtl_ID = dto.Transfer_Dtl_ID
		Inventory_Adjust_Dtl_ID = dto.Inventory_Adjust_Dtl_ID
		Inventory_Count_Dtl_ID = dto.Inventory_Count_Dtl_ID
		Mfg_Order_Dtl_ID = dto.Mfg_Order_Dtl_ID
		Inventory_Receive_Dtl_ID = dto.Inventory_Receive_Dtl_ID
		Lot_Dtl_ID = dto.Lot_Dtl_ID
		EndDataLoad()
		' AcceptChanges comes after EndDataLoad, so the baseline is taken from the fully loaded
		' values.
		If Accept Then
			AcceptChanges()
		End If
		' Child dtos load only after this row's own columns, and any acceptance, are in place.
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Builds a new dto from the current property values, with the flags chosen by precedence. An
	''' inserted object sets only IsInserted; otherwise HasChanges is set when the object has
	''' changes, and for an unchanged, non-inserted object this code sets neither flag.
	''' </summary>
	Public Function GetDto() As dtoInventoryOut
		m_Dto = New dtoInventoryOut()
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		If IsInserted Then
			m_Dto.IsInserted = True
		Else
			If HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If
		' Values are read through the getters, so the dto carries the current values, not the Org
		' snapshot.
		m_Dto.Inventory_Out_ID = Inventory_Out_ID
		m_Dto.Inventory_In_ID = Inventory_In_ID
		m_Dto.Qty_NR = Qty_NR
		m_Dto.Sale_Dtl_ID = Sale_Dtl_ID
		m_Dto.Inventory_Out_DT = Inventory_Out_DT
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Transfer_Dtl_ID = Transfer_Dtl_ID
		m_Dto.Inventory_Adjust_Dtl_ID = Inventory_Adjust_Dtl_ID
		m_Dto.Inventory_Count_Dtl_ID = Inventory_Count_Dtl_ID
		m_Dto.Mfg_Order_Dtl_ID = Mfg_Order_Dtl_ID
		m_Dto.Inventory_Receive_Dtl_ID = Inventory_Receive_Dtl_ID
		m_Dto.Lot_Dtl_ID = Lot_Dtl_ID
		' Runs last, once m_Dto holds the new, fully filled instance.
		GetChildDtos()
		Return m_Dto
	End Function

	''' <summary>
	''' Copies only the sixteen column values, through the setters of an object made by the default
	''' constructor. DtoGUID, IsDeleted, ParentList and the Old and Org snapshots are not copied
	''' from this object, and no AcceptChanges is called here.
	''' </summary>
	Public Function GetClone() As InventoryOut
		Return New InventoryOut() With {.Inventory_Out_ID = Inventory_Out_ID, .Inventory_In_ID = Inventory_In_ID, .Qty_NR = Qty_NR,
		.Sale_Dtl_ID = Sale_Dtl_ID, .Inventory_Out_DT = Inventory_Out_DT, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY,
		.Activ_YN = Activ_YN, .Transfer_Dtl_ID = Transfer_Dtl_ID, .Inventory_Adjust_Dtl_ID = Inventory_Adjust_Dtl_ID, .Inventory_Count_Dtl_ID = Inventory_Count_Dtl_ID,
		.Mfg_Order_Dtl_ID = Mfg_Order_Dtl_ID, .Inventory_Receive_Dtl_ID = Inventory_Receive_Dtl_ID, .Lot_Dtl_ID = Lot_Dtl_ID}
	End Function

End Class
