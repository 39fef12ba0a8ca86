' Holds one row of quantities in and out, unit and extended cost, an activity date, and warehouse,
' location, item and department identifiers and names as an editable object that tracks changes.
' Each value lives in three field sets: the current value behind its public property, an edit
' snapshot that BeginEdit takes and CancelEdit restores, and a baseline that AcceptChanges sets
' and the read-only Original properties expose. Data comes in through LoadDataFromDto, which
' writes through the property setters between StartDataLoad and EndDataLoad and then usually
' accepts the values as the baseline. Data goes out through GetDto or GetClone. Setters raise
' NotifyPropertyChanged only when the stored value really changes.
Option Strict Off
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports GalriVik 
Imports PosCommon
''' <summary>
''' Members used here but not declared here, such as m_Editing, m_NewObject, IsDeleted, IsInserted,
''' HasChanges and NotifyPropertyChanged, come from the base class BaseBizDataObject.
''' </summary>
Public Class V_InventoryTransferActivity
	Inherits GalriVik.BaseBizDataObject 
#Region "Data" 
    ''' <summary>
    ''' Carried to and from the dto unchanged, while GetClone gives each copy a new one.
    ''' </summary>
    Dim m_DtoGUID As System.Guid
	''' <summary>
	''' Holds the dto most recently loaded or built, and GetDto replaces it with a new instance on
	''' every call.
	''' </summary>
	Dim m_Dto As dtoV_InventoryTransferActivity
	Dim m_Qty_In_NR as Decimal?
	Dim m_Qty_Out_NR as Decimal?
	Dim m_Cost_NR as Decimal?
	Dim m_ExtCost_NR as Decimal?
	Dim m_Activity_DT as Date?
	Dim m_Name_TX As String
	Dim m_action As String
	Dim m_Warehouse_Name_TX As String
	Dim m_Location_ID as Decimal?
	Dim m_Location_Name_TX As String
	Dim m_Item_ID as Decimal?
	Dim m_Warehouse_ID as Decimal?
	Dim m_Dept_ID as Decimal?
	Dim m_Dept_Name_TX As String

	'OldData - old values when user editing record
	Dim m_OldQty_In_NR as Decimal?
	Dim m_OldQty_Out_NR as Decimal?
	Dim m_OldCost_NR as Decimal?
	Dim m_OldExtCost_NR as Decimal?
	Dim m_OldActivity_DT as Date?
	Dim m_OldName_TX As String
	Dim m_Oldaction As String
	Dim m_OldWarehouse_Name_TX As String
	Dim m_OldLocation_ID as Decimal?
	Dim m_OldLocation_Name_TX As String
	Dim m_OldItem_ID as Decimal?
	Dim m_OldWarehouse_ID as Decimal?
	Dim m_OldDept_ID as Decimal?
	Dim m_OldDept_Name_TX As String

	'Original data - values from DB
	Dim m_OrgQty_In_NR as Decimal?
	Dim m_OrgQty_Out_NR as Decimal?
	Dim m_OrgCost_NR as Decimal?
	Dim m_OrgExtCost_NR as Decimal?
	Dim m_OrgActivity_DT as Date?
	Dim m_OrgName_TX As String
	Dim m_Orgaction As String
	Dim m_OrgWarehouse_Name_TX As String
	Dim m_OrgLocation_ID as Decimal?
	Dim m_OrgLocation_Name_TX As String
	Dim m_OrgItem_ID as Decimal?
	Dim m_OrgWarehouse_ID as Decimal?
	Dim m_OrgDept_ID as Decimal?
	Dim m_OrgDept_Name_TX As String

#End Region 

''' <summary>
''' Declared Friend so a collection in the same assembly can assign it directly, and CancelEdit uses
''' it to drop a new row whose add was canceled.
''' </summary>
Friend m_ParentList As V_InventoryTransferActivityCollection 

#Region "Constructors" 
	''' <summary>
	''' The parameterless constructor runs LoadNew, and GetClone builds its copy through this path.
	''' </summary>
	Public Sub New()
		MyBase.New()
		LoadNew()
	End Sub

	''' <summary>
	''' Writes the fields directly instead of through the setters, so no change notifications are
	''' raised and LoadNew is not called; the edit snapshot and baseline fields stay Nothing until
	''' BeginEdit or AcceptChanges runs.
	''' </summary>
	Public Sub New(ByVal nQty_In_NR as Decimal?,ByVal nQty_Out_NR as Decimal?,ByVal nCost_NR as Decimal?,ByVal nExtCost_NR as Decimal?,ByVal nActivity_DT as Date?,ByVal nName_TX as string,ByVal naction as string,ByVal nWarehouse_Name_TX as string,ByVal nLocation_ID as Decimal?,ByVal nLocation_Name_TX as string,ByVal nItem_ID as Decimal?,ByVal nWarehouse_ID as Decimal?,ByVal nDept_ID as Decimal?,ByVal nDept_Name_TX as string)
		MyBase.New
		m_Qty_In_NR = nQty_In_NR
		m_Qty_Out_NR = nQty_Out_NR
		m_Cost_NR = nCost_NR
		m_ExtCost_NR = nExtCost_NR
		m_Activity_DT = nActivity_DT
		m_Name_TX = nName_TX
		m_action = naction
		m_Warehouse_Name_TX = nWarehouse_Name_TX
		m_Location_ID = nLocation_ID
		m_Location_Name_TX = nLocation_Name_TX
		m_Item_ID = nItem_ID
		m_Warehouse_ID = nWarehouse_ID
		m_Dept_ID = nDept_ID
		m_Dept_Name_TX = nDept_Name_TX
	End Sub

#End Region 

#Region "Collection functions" 
	Public Property ParentList As V_InventoryTransferActivityCollection
		Get
			Return m_ParentList
		End Get
		Set (ByVal Value As V_InventoryTransferActivityCollection)
			m_ParentList = Value
		End Set
	End Property
#End Region 

#Region "Accept Changes functions" 
	''' <summary>
	''' Copies every current value into the baseline, so each Original property reports that value
	''' afterwards; the base call runs only after the copy is complete.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgQty_In_NR = m_Qty_In_NR
		m_OrgQty_Out_NR = m_Qty_Out_NR
		m_OrgCost_NR = m_Cost_NR
		m_OrgExtCost_NR = m_ExtCost_NR
		m_OrgActivity_DT = m_Activity_DT
		m_OrgName_TX = m_Name_TX
		m_Orgaction = m_action
		m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
		m_OrgLocation_ID = m_Location_ID
		m_OrgLocation_Name_TX = m_Location_Name_TX
		m_OrgItem_ID = m_Item_ID
		m_OrgWarehouse_ID = m_Warehouse_ID
		m_OrgDept_ID = m_Dept_ID
		m_OrgDept_Name_TX = m_Dept_Name_TX
		Mybase.AcceptChanges
	End Sub

	Public Overrides Sub BeginEdit()
		' Only the first BeginEdit takes a snapshot, so repeated calls keep the earliest state;
		' for example, BeginEdit with Qty_In_NR at 5, set it to 7, call BeginEdit again, then
		' CancelEdit, and the value returns to 5.
		If Not m_Editing then
			m_OldQty_In_NR = m_Qty_In_NR
			m_OldQty_Out_NR = m_Qty_Out_NR
			m_OldCost_NR = m_Cost_NR
			m_OldExtCost_NR = m_ExtCost_NR
			m_OldActivity_DT = m_Activity_DT
			m_OldName_TX = m_Name_TX
			m_Oldaction = m_action
			m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
			m_OldLocation_ID = m_Location_ID
			m_OldLocation_Name_TX = m_Location_Name_TX
			m_OldItem_ID = m_Item_ID
			m_OldWarehouse_ID = m_Warehouse_ID
			m_OldDept_ID = m_Dept_ID
			m_OldDept_Name_TX = m_Dept_Name_TX
		End If
		m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		' Restores straight into the fields, bypassing the setters, so no notifications fire for
		' restored values; the guard stops never-filled snapshot fields from wiping the current
		' values when no edit was begun.
		If m_Editing Then 
			m_Qty_In_NR = m_OldQty_In_NR
			m_Qty_Out_NR = m_OldQty_Out_NR
			m_Cost_NR = m_OldCost_NR
			m_ExtCost_NR = m_OldExtCost_NR
			m_Activity_DT = m_OldActivity_DT
			m_Name_TX = m_OldName_TX
			m_action = m_Oldaction
			m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
			m_Location_ID = m_OldLocation_ID
			m_Location_Name_TX = m_OldLocation_Name_TX
			m_Item_ID = m_OldItem_ID
			m_Warehouse_ID = m_OldWarehouse_ID
			m_Dept_ID = m_OldDept_ID
			m_Dept_Name_TX = m_OldDept_Name_TX
		End If

		'Remove from List if adding canceled
		If m_NewObject And Not m_ParentList Is Nothing Then 
			m_ParentList.Remove(Me)
		End If

		m_Editing = false
	End Sub

#End Region 

#Region "Public Properties" 
 	Public Property DtoGUID As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set (ByVal Value As System.Guid)
			m_DtoGUID = Value
		End Set
	End Property

	Public Property Qty_In_NR As Decimal?
		Get 
			' Yields the same result as returning the field itself: Nothing when unset, otherwise
			' the stored number.
			If m_Qty_In_NR Is Nothing Then
				Return Nothing
			Else
				Return m_Qty_In_NR.Value
			End If
		End Get
		Set (ByVal Value As Decimal?)
			' The three branches cover Nothing to a value, a value to Nothing, and one value to a
			' different value, so assigning Nothing over Nothing or an equal number never
			' notifies; Decimal equality is numeric, so setting 5.0 over 5 keeps 5 and raises
			' nothing.
			If Not Value Is Nothing And m_Qty_In_NR Is Nothing Then 
				m_Qty_In_NR = Value
				NotifyPropertyChanged("Qty_In_NR")
			ElseIf Not m_Qty_In_NR Is Nothing And Value Is Nothing Then
				m_Qty_In_NR = Value
				NotifyPropertyChanged("Qty_In_NR")
			ElseIf Not Value Is Nothing AndAlso Not m_Qty_In_NR Is Nothing AndAlso Not Value.Equals(m_Qty_In_NR) Then 
				m_Qty_In_NR = Value
				NotifyPropertyChanged("Qty_In_NR")
			End If
		End Set
	End Property

	Public Property Qty_Out_NR As Decimal?
		Get 
			If m_Qty_Out_NR Is Nothing Then
				Return Nothing
			Else
				Return m_Qty_Out_NR.Value
			End If
		End Get
		Set (ByVal Value As Decimal?)
			' Same three-way comparison as Qty_In_NR, with the field name passed to the
			' notification.
			If Not Value Is Nothing And m_Qty_Out_NR Is Nothing Then 
				m_Qty_Out_NR = Value
				NotifyPropertyChanged("Qty_Out_NR")
			ElseIf Not m_Qty_Out_NR Is Nothing And Value Is Nothing Then
				m_Qty_Out_NR = Value
				NotifyPropertyChanged("Qty_Out_NR")
			ElseIf Not Value Is Nothing AndAlso Not m_Qty_Out_NR Is Nothing AndAlso Not Value.Equals(m_Qty_Out_NR) Then 
				m_Qty_Out_NR = Value
				NotifyPropertyChanged("Qty_Out_NR")
			End If
		End Set
	End Property

	Public Property Cost_NR As Decimal?
		Get 
			If m_Cost_NR Is Nothing Then
				Return Nothing
			Else
				Return m_Cost_NR.Value
			End If
		End Get
		Set (ByVal Value As Decimal?)
			' Same comparison rules; a change from 2.50 to 2.5 counts as equal and is ignored.
			If Not Value Is Nothing And m_Cost_NR Is Nothing Then 
				m_Cost_NR = Value
				NotifyPropertyChanged("Cost_NR")
			ElseIf Not m_Cost_NR Is Nothing And Value Is Nothing Then
				m_Cost_NR = Value
				NotifyPropertyChanged("Cost_NR")
			ElseIf Not Value Is Nothing AndAlso Not m_Cost_NR Is Nothing AndAlso Not Value.Equals(m_Cost_NR) Then 
				m_Cost_NR = Value
				NotifyPropertyChanged("Cost_NR")
			End If
		End Set
	End Property

	Public Property ExtCost_NR As Decimal?
		Get 
			If m_ExtCost_NR Is Nothing Then
				Return Nothing
			Else
				Return m_ExtCost_NR.Value
			End If
		End Get
		Set (ByVal Value As Decimal?)
			' Nothing in this class derives this value from Cost_NR and the quantities; it is
			' stored exactly as given.
			If Not Value Is Nothing And m_ExtCost_NR Is Nothing Then 
				m_ExtCost_NR = Value
				NotifyPropertyChanged("ExtCost_NR")
			ElseIf Not m_ExtCost_NR Is Nothing And Value Is Nothing Then
				m_ExtCost_NR = Value
				NotifyPropertyChanged("ExtCost_NR")
			ElseIf Not Value Is Nothing AndAlso Not m_ExtCost_NR Is Nothing AndAlso Not Value.Equals(m_ExtCost_NR) Then 
				m_ExtCost_NR = Value
				NotifyPropertyChanged("ExtCost_NR")
			End If
		End Set
	End Property

	Public Property Activity_DT As Date?
		Get 
			If m_Activity_DT Is Nothing Then
				Return Nothing
			Else
				Return m_Activity_DT.Value
			End If
		End Get
		Set (ByVal Value As Date?)
			' Date equality compares ticks only, so two dates with the same ticks but a different
			' Kind count as unchanged and the old one is kept.
			If Not Value Is Nothing And m_Activity_DT Is Nothing Then 
				m_Activity_DT = Value
				NotifyPropertyChanged("Activity_DT")
			ElseIf Not m_Activity_DT Is Nothing And Value Is Nothing Then
				m_Activity_DT = Value
				NotifyPropertyChanged("Activity_DT")
			ElseIf Not Value Is Nothing AndAlso Not m_Activity_DT Is Nothing AndAlso Not Value.Equals(m_Activity_DT) Then 
				m_Activity_DT = Value
				NotifyPropertyChanged("Activity_DT")
			End If
		End Set
	End Property

	Public Property Name_TX As String
		Get 
			Return m_Name_TX
		End Get
		Set (ByVal Value As String)
			' IsNullOrEmpty treats Nothing and an empty string alike, so setting "" over Nothing
			' changes nothing and the field stays Nothing, while setting Nothing or "" over "A"
			' stores the new value and notifies.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then 
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then 
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property

	Public Property action As String
		Get 
			Return m_action
		End Get
		Set (ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_action) Then 
				m_action = Value
				NotifyPropertyChanged("action")
			ElseIf Not String.IsNullOrEmpty(m_action) And String.IsNullOrEmpty(Value) Then
				m_action = Value
				NotifyPropertyChanged("action")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_action) AndAlso Not Value.Equals(m_action) Then 
				m_action = Value
				NotifyPropertyChanged("action")
			End If
		End Set
	End Property

	Public Property Warehouse_Name_TX As String
		Get 
			Return m_Warehouse_Name_TX
		End Get
		Set (ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then 
				m_Warehouse_Name_TX = Value
				NotifyPropertyChanged("Warehouse_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Warehouse_Name_TX = Value
				NotifyPropertyChanged("Warehouse_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not Value.Equals(m_Warehouse_Name_TX) Then 
				m_Warehouse_Name_TX = Value
				NotifyPropertyChanged("Warehouse_Name_TX")
			End If
		End Set
	End Property

	''' <summary>
	''' Same nullable comparison rules as the other numeric properties.
	''' </summary>
	Public Property Location_ID As Decimal?
		Get 
			If m_Location_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Location_ID.Value
			End If
		End Get
		Set (ByVal Value As Decimal?)
			If Not Value Is Nothing And m_Location_ID Is Nothing Then 
				m_Location_ID = Value
				NotifyPropertyChanged("Location_ID")
			ElseIf Not m_Location_ID Is Nothing And Value Is Nothing Then
				m_Location_ID = Value
				NotifyPropertyChanged("Location_ID")
			ElseIf Not Value Is Nothing AndAlso Not m_Location_ID Is Nothing AndAlso Not Value.Equals(m_Location_ID) Then 
				m_Location_ID = Value
				NotifyPropertyChanged("Location_ID")
			End If
		End Set
	End Property

	Public Property Location_Name_TX As String
		Get 
			Return m_Location_Name_TX
		End Get
		Set (ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Location_Name_TX) Then 
				m_Location_Name_TX = Value
				NotifyPropertyChanged("Location_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Location_Name_TX = Value
				NotifyPropertyChanged("Location_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not Value.Equals(m_Location_Name_TX) Then 
				m_Location_Name_TX = Value
				NotifyPropertyChanged("Location_Name_TX")
			End If
		End Set
	End Property

	''' <summary>
	''' Same nullable comparison rules; Item_ID plays no part in PkId.
	''' </summary>
	Public Property Item_ID As Decimal?
		Get 
			If m_Item_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Item_ID.Value
			End If
		End Get
		Set (ByVal Value As Decimal?)
			If Not Value Is Nothing And m_Item_ID Is Nothing Then 
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			ElseIf Not m_Item_ID Is Nothing And Value Is Nothing Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			ElseIf Not Value Is Nothing AndAlso Not m_Item_ID Is Nothing AndAlso Not Value.Equals(m_Item_ID) Then 
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			End If
		End Set
	End Property

	Public Property Warehouse_ID As Decimal?
		Get 
			If m_Warehouse_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Warehouse_ID.Value
			End If
		End Get
		Set (ByVal Value As Decimal?)
			If Not Value Is Nothing And m_Warehouse_ID Is Nothing Then 
				m_Warehouse_ID = Value
				NotifyPropertyChanged("Warehouse_ID")
			ElseIf Not m_Warehouse_ID Is Nothing And Value Is Nothing Then
				m_Warehouse_ID = Value
				NotifyPropertyChanged("Warehouse_ID")
			ElseIf Not Value Is Nothing AndAlso Not m_Warehouse_ID Is Nothing AndAlso Not Value.Equals(m_Warehouse_ID) Then 
				m_Warehouse_ID = Value
				NotifyPropertyChanged("Warehouse_ID")
			End If
		End Set
	End Property

	Public Property Dept_ID As Decimal?
		Get 
			If m_Dept_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Dept_ID.Value
			End If
		End Get
		Set (ByVal Value As Decimal?)
			If Not Value Is Nothing And m_Dept_ID Is Nothing Then 
				m_Dept_ID = Value
				NotifyPropertyChanged("Dept_ID")
			ElseIf Not m_Dept_ID Is Nothing And Value Is Nothing Then
				m_Dept_ID = Value
				NotifyPropertyChanged("Dept_ID")
			ElseIf Not Value Is Nothing AndAlso Not m_Dept_ID Is Nothing AndAlso Not Value.Equals(m_Dept_ID) Then 
				m_Dept_ID = Value
				NotifyPropertyChanged("Dept_ID")
			End If
		End Set
	End Property

	Public Property Dept_Name_TX As String
		Get 
			Return m_Dept_Name_TX
		End Get
		Set (ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then 
				m_Dept_Name_TX = Value
				NotifyPropertyChanged("Dept_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Dept_Name_TX = Value
				NotifyPropertyChanged("Dept_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not Value.Equals(m_Dept_Name_TX) Then 
				m_Dept_Name_TX = Value
				NotifyPropertyChanged("Dept_Name_TX")
			End If
		End Set
	End Property


	''' <summary>
	''' The baseline properties return Nothing until AcceptChanges has run at least once.
	''' </summary>
	Public ReadOnly Property OriginalQty_In_NR As Decimal?
		Get 
			Return m_OrgQty_In_NR
		End Get
	End Property

	Public ReadOnly Property OriginalQty_Out_NR As Decimal?
		Get 
			Return m_OrgQty_Out_NR
		End Get
	End Property

	Public ReadOnly Property OriginalCost_NR As Decimal?
		Get 
			Return m_OrgCost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalExtCost_NR As Decimal?
		Get 
			Return m_OrgExtCost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalActivity_DT As Date?
		Get 
			Return m_OrgActivity_DT
		End Get
	End Property

	Public ReadOnly Property OriginalName_TX As String
		Get 
			Return m_OrgName_TX
		End Get
	End Property

	Public ReadOnly Property Originalaction As String
		Get 
			Return m_Orgaction
		End Get
	End Property

	Public ReadOnly Property OriginalWarehouse_Name_TX As String
		Get 
			Return m_OrgWarehouse_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalLocation_ID As Decimal?
		Get 
			Return m_OrgLocation_ID
		End Get
	End Property

	Public ReadOnly Property OriginalLocation_Name_TX As String
		Get 
			Return m_OrgLocation_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalItem_ID As Decimal?
		Get 
			Return m_OrgItem_ID
		End Get
	End Property

	Public ReadOnly Property OriginalWarehouse_ID As Decimal?
		Get 
			Return m_OrgWarehouse_ID
		End Get
	End Property

	Public ReadOnly Property OriginalDept_ID As Decimal?
		Get 
			Return m_OrgDept_ID
		End Get
	End Property

	Public ReadOnly Property OriginalDept_Name_TX As String
		Get 
			Return m_OrgDept_Name_TX
		End Get
	End Property

#End Region 

#Region "Methods" 
	''' <summary>
	''' The key is Warehouse_ID, so it is Nothing while the warehouse is unset and matches for any
	''' two rows that share a warehouse.
	''' </summary>
	Public Overrides ReadOnly Property PkId As Object
		Get
			Return Warehouse_ID
		End Get
	End Property

	''' <summary>
	''' This overload always accepts the loaded values as the new baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto as dtoV_InventoryTransferActivity)
		LoadDataFromDto(dto, true)
	End Sub

	''' <summary>
	''' dto must not be Nothing, because reading dto.DtoGUID would throw before any field is set;
	''' values go through the setters, so those that match the current state raise no notification.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto as dtoV_InventoryTransferActivity, ByVal Accept As Boolean)
		Mybase.StartDataLoad()
		m_Dto = dto
		DtoGUID = dto.DtoGUID
		' IsDeleted is taken from the dto as well, while IsInserted and HasChanges are not read
		' here.
		IsDeleted = dto.IsDeleted
		Qty_In_NR = dto.Qty_In_NR
		Qty_Out_NR = dto.Qty_Out_NR
		Cost_NR = dto.Cost_NR
		ExtCost_NR = dto.ExtCost_NR
		Activity_DT = dto.Activity_DT
		Name_TX = dto.Name_TX
		action = dto.action
		Warehouse_Name_TX = dto.Warehouse_Name_TX
		Location_ID = dto.Location_ID
		Location_Name_TX = dto.Location_Name_TX
		Item_ID = dto.Item_ID
		Warehouse_ID = dto.Warehouse_ID
		Dept_ID = dto.Dept_ID
		Dept_Name_TX = dto.Dept_Name_TX

		Mybase.EndDataLoad()
		' When Accept is False the baseline stays as it was, so the Original properties still
		' report the values from before this load.
		If Accept Then
			AcceptChanges()
		End If
		' Child data is loaded after acceptance and after EndDataLoad.
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Builds a fresh dto on every call, so earlier returned dtos are not updated by later edits.
	''' </summary>
	Public Function GetDto() As dtoV_InventoryTransferActivity
		m_Dto = New dtoV_InventoryTransferActivity
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' IsInserted wins over HasChanges: an inserted row is sent with only IsInserted set, even
		' if it was edited later.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_dto.Qty_In_NR = Qty_In_NR
		m_dto.Qty_Out_NR = Qty_Out_NR
		m_dto.Cost_NR = Cost_NR
		m_dto.ExtCost_NR = ExtCost_NR
		m_dto.Activity_DT = Activity_DT
		m_dto.Name_TX = Name_TX
		m_dto.action = action
		m_dto.Warehouse_Name_TX = Warehouse_Name_TX
		m_dto.Location_ID = Location_ID
		m_dto.Location_Name_TX = Location_Name_TX
		m_dto.Item_ID = Item_ID
		m_dto.Warehouse_ID = Warehouse_ID
		m_dto.Dept_ID = Dept_ID
		m_dto.Dept_Name_TX = Dept_Name_TX

		' Runs after every field is filled, so child dto gathering sees the finished parent dto.
		GetChildDtos()


		Return m_Dto
	End Function

	''' <summary>
	''' The copy gets a new GUID and is built through the parameterless constructor and the setters;
	''' IsDeleted, ParentList and the baseline are not copied, so its Original properties stay
	''' Nothing until AcceptChanges.
	''' </summary>
	Public Function GetClone() As V_InventoryTransferActivity
		Dim nObj As New V_InventoryTransferActivity
		nObj.DtoGUID = System.Guid.NewGuid()
		nObj.Qty_In_NR = Qty_In_NR
		nObj.Qty_Out_NR = Qty_Out_NR
		nObj.Cost_NR = Cost_NR
		nObj.ExtCost_NR = ExtCost_NR
		nObj.Activity_DT = Activity_DT
		nObj.Name_TX = Name_TX
		nObj.action = action
		nObj.Warehouse_Name_TX = Warehouse_Name_TX
		nObj.Location_ID = Location_ID
		nObj.Location_Name_TX = Location_Name_TX
		nObj.Item_ID = Item_ID
		nObj.Warehouse_ID = Warehouse_ID
		nObj.Dept_ID = Dept_ID
		nObj.Dept_Name_TX = Dept_Name_TX
		Return nObj
	End Function

#End Region 

End Class
