' Holds one inventory receiving record, made of header fields and a collection of detail lines,
' and moves it to and from its transfer object. Each header field is kept three times: the current
' value behind a property that raises change notifications, an Old copy that BeginEdit takes and
' CancelEdit restores, and an Org copy that AcceptChanges takes and the Original properties
' expose. LoadDataFromDto fills the fields through the property setters, accepts them by default,
' and then merges the detail transfer objects. GetDto works the other way: it flags the record as
' inserted or changed and appends only the detail lines that need saving. Both constructors must
' create the detail collection before LoadNew registers it as a child collection.
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon
Imports Microsoft.VisualBasic

''' <summary>
''' Several members used here come from BaseBizDataObject and are only read or called by this class:
''' m_Editing, m_NewObject, IsInserted, HasChanges, IsDeleted, ChildCollections,
''' NotifyPropertyChanged, StartDataLoad and EndDataLoad.
''' </summary>
Public Class InventoryReceive
	Inherits BaseBizDataObject

	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'This section handles the child objects that are contained by this property
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private m_InventoryReceiveDtls As InventoryReceiveDtlCollection

	''' <summary>
	''' Each value is assigned through its property setter, so every default that differs from the
	''' current value raises a change notification. Today is the local date at midnight, so a record
	''' started at 14:30 gets a receive date of that day at 00:00. Neither constructor calls this
	''' method.
	''' </summary>
	Public Overrides Sub LoadDefaults()
		Ref_Receive_Sts_CD = "OPEN"
		Inventory_Receive_DT = Today
		Activ_YN = "Y"
	End Sub

	''' <summary>
	''' Adds whatever m_InventoryReceiveDtls holds at the moment of the call. Both constructors
	''' create the collection first for this reason; if this ran before that, it would register
	''' Nothing.
	''' </summary>
	Public Overrides Sub LoadNew()
		ChildCollections.Add(m_InventoryReceiveDtls)
	End Sub

	''' <summary>
	''' Reads m_Dto, so it only works after GetDto has created the new header transfer object, which
	''' is where it is called. Unchanged detail lines are left out. Example: with one edited line,
	''' one new line, one untouched line and one removed line, the array holds three entries: the
	''' edited and new lines in collection order, then the removed one.
	''' </summary>
	Public Overrides Sub GetChildDtos()
		Dim CollDto As New List(Of dtoInventoryReceiveDtl)
		' The filter runs once per line, so a line that is both inserted and changed appears only
		' once.
		CollDto.AddRange(
			From d In InventoryReceiveDtls
			Where d.HasChanges Or d.IsInserted
			Select d.GetDto())
		' Removed lines come from DeletedItems rather than the live collection, so lines no longer
		' in the list are still sent.
		CollDto.AddRange((From d In InventoryReceiveDtls.DeletedItems Select d.GetDto()))
		m_Dto.InventoryReceiveDtls = CollDto.ToArray
	End Sub

	''' <summary>
	''' When the transfer object carries no detail array, the current detail lines are kept as they
	''' are rather than cleared.
	''' </summary>
	Public Overrides Sub LoadDataInChildDtos()
		If m_Dto.InventoryReceiveDtls IsNot Nothing Then
			InventoryReceiveDtls.MergeDtos(m_Dto.InventoryReceiveDtls)
		End If
	End Sub

	''' <summary>
	''' Setting this only swaps the field. The entry that LoadNew placed in ChildCollections stays
	''' the collection created in the constructor.
	''' </summary>
	Public Property InventoryReceiveDtls() As InventoryReceiveDtlCollection
		Get
			Return m_InventoryReceiveDtls
		End Get
		Set(ByVal Value As InventoryReceiveDtlCollection)
			m_InventoryReceiveDtls = Value
		End Set
	End Property

#Region " Constructors "
	''' <summary>
	''' The record starts with an empty detail collection. No defaults are applied here.
	''' </summary>
	Public Sub New()
		m_InventoryReceiveDtls = New InventoryReceiveDtlCollection(Me)
		LoadNew()
	End Sub

	''' <summary>
	''' Fields are assigned directly, so no notifications are raised and the Old and Org copies
	''' stay empty until BeginEdit or AcceptChanges. Like the parameterless constructor, this one
	''' calls LoadNew, so the detail collection is added to ChildCollections.
	''' </summary>
	Public Sub New(ByVal nInventory_Receive_ID As System.Nullable(Of Decimal), ByVal nVendor_ID As System.Nullable(Of Decimal), ByVal nInventory_Receive_DT As System.Nullable(Of DateTime), ByVal nPO_ID As System.Nullable(Of Decimal), ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nRef_Receive_Sts_CD As String, ByVal nStatus As String, ByVal nVendor_Name_TX As String, ByVal nPO_No_TX As String, ByVal nWarehouse_ID As System.Nullable(Of Decimal), ByVal nWarehouse_Name_TX As String, ByVal nLast_Computer_Name_TX As String, ByVal nDefault_Warehouse_ID As System.Nullable(Of Decimal), ByVal nDefault_Warehouse_Name_TX As String, ByVal nPO_Memo_TX As String, ByVal nTotalValue As System.Nullable(Of Decimal))
		m_InventoryReceiveDtls = New InventoryReceiveDtlCollection(Me)
		LoadNew()
		m_Inventory_Receive_ID = nInventory_Receive_ID
		m_Vendor_ID = nVendor_ID
		m_Inventory_Receive_DT = nInventory_Receive_DT
		m_PO_ID = nPO_ID
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Ref_Receive_Sts_CD = nRef_Receive_Sts_CD
		m_Status = nStatus
		m_Vendor_Name_TX = nVendor_Name_TX
		m_PO_No_TX = nPO_No_TX
		m_Warehouse_ID = nWarehouse_ID
		m_Warehouse_Name_TX = nWarehouse_Name_TX
		m_Last_Computer_Name_TX = nLast_Computer_Name_TX
		m_Default_Warehouse_ID = nDefault_Warehouse_ID
		m_Default_Warehouse_Name_TX = nDefault_Warehouse_Name_TX
		m_PO_Memo_TX = nPO_Memo_TX
		m_TotalValue = nTotalValue
	End Sub

#End Region

	''' <summary>
	''' CancelEdit uses this to drop a new record from its list. The field is also Friend, so code
	''' in the same assembly can set it without going through this property.
	''' </summary>
	Public Property ParentList() As InventoryReceiveCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As InventoryReceiveCollection)
			m_ParentList = Value
		End Set
	End Property

#Region " Member Variables "

	''' <summary>
	''' Copied to and from the transfer object unchanged. GetClone gives the copy a fresh value.
	''' </summary>
	Dim m_DtoGUID As Guid
	''' <summary>
	''' The last transfer object loaded or built. GetDto replaces it on every call, GetChildDtos
	''' writes the detail array into it, and LoadDataInChildDtos reads the array from it.
	''' </summary>
	Dim m_Dto As dtoInventoryReceive
	''' <summary>
	''' Current values. Both constructors assign these fields directly, while LoadDefaults,
	''' LoadDataFromDto and GetClone go through the property setters.
	''' </summary>
	Dim m_Inventory_Receive_ID As System.Nullable(Of Decimal)
	Dim m_Vendor_ID As System.Nullable(Of Decimal)
	Dim m_Inventory_Receive_DT As System.Nullable(Of DateTime)
	Dim m_PO_ID As System.Nullable(Of Decimal)
	Dim m_Creat_DT As System.Nullable(Of DateTime)
	Dim m_Creat_BY As String
	Dim m_Mod_DT As System.Nullable(Of DateTime)
	Dim m_Mod_BY As String
	Dim m_Activ_YN As String
	Dim m_Ref_Receive_Sts_CD As String
	Dim m_Status As String
	Dim m_Vendor_Name_TX As String
	Dim m_PO_No_TX As String
	Dim m_Warehouse_ID As System.Nullable(Of Decimal)
	Dim m_Warehouse_Name_TX As String
	Dim m_Last_Computer_Name_TX As String
	Dim m_Default_Warehouse_ID As System.Nullable(Of Decimal)
	Dim m_Default_Warehouse_Name_TX As String
	Dim m_PO_Memo_TX As String
	Dim m_TotalValue As System.Nullable(Of Decimal)

	''' <summary>
	''' Snapshot that BeginEdit takes and CancelEdit restores. AcceptChanges does not touch it.
	''' </summary>
	Private m_OldInventory_Receive_ID As System.Nullable(Of Decimal)
	Private m_OldVendor_ID As System.Nullable(Of Decimal)
	Private m_OldInventory_Receive_DT As System.Nullable(Of DateTime)
	Private m_OldPO_ID As System.Nullable(Of Decimal)
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldRef_Receive_Sts_CD As String
	Private m_OldStatus As String
	Private m_OldVendor_Name_TX As String
	Private m_OldPO_No_TX As String
	Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
	Private m_OldWarehouse_Name_TX As String
	Private m_OldLast_Computer_Name_TX As String
	Private m_OldDefault_Warehouse_ID As System.Nullable(Of Decimal)
	Private m_OldDefault_Warehouse_Name_TX As String
	Private m_OldPO_Memo_TX As String
	Private m_OldTotalValue As System.Nullable(Of Decimal)

	''' <summary>
	''' Snapshot that AcceptChanges takes and the Original properties read. Each field is Nothing
	''' until the first AcceptChanges.
	''' </summary>
	Private m_OrgInventory_Receive_ID As System.Nullable(Of Decimal)
	Private m_OrgVendor_ID As System.Nullable(Of Decimal)
	Private m_OrgInventory_Receive_DT As System.Nullable(Of DateTime)
	Private m_OrgPO_ID As System.Nullable(Of Decimal)
	Private m_OrgCreat_DT As System.Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As System.Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgRef_Receive_Sts_CD As String
	Private m_OrgStatus As String
	Private m_OrgVendor_Name_TX As String
	Private m_OrgPO_No_TX As String
	Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
	Private m_OrgWarehouse_Name_TX As String
	Private m_OrgLast_Computer_Name_TX As String
	Private m_OrgDefault_Warehouse_ID As System.Nullable(Of Decimal)
	Private m_OrgDefault_Warehouse_Name_TX As String
	Private m_OrgPO_Memo_TX As String
	Private m_OrgTotalValue As System.Nullable(Of Decimal)

	Friend m_ParentList As InventoryReceiveCollection
#End Region

#Region " IEditableObject methods "
	''' <summary>
	''' Copies every current value into the Org fields before the base class runs, so the Original
	''' properties report the accepted state. The Old fields are left as they are.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
		m_OrgVendor_ID = m_Vendor_ID
		m_OrgInventory_Receive_DT = m_Inventory_Receive_DT
		m_OrgPO_ID = m_PO_ID
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
		m_OrgStatus = m_Status
		m_OrgVendor_Name_TX = m_Vendor_Name_TX
		m_OrgPO_No_TX = m_PO_No_TX
		m_OrgWarehouse_ID = m_Warehouse_ID
		m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
		m_OrgLast_Computer_Name_TX = m_Last_Computer_Name_TX
		m_OrgDefault_Warehouse_ID = m_Default_Warehouse_ID
		m_OrgDefault_Warehouse_Name_TX = m_Default_Warehouse_Name_TX
		m_OrgPO_Memo_TX = m_PO_Memo_TX
		m_OrgTotalValue = m_TotalValue
		MyBase.AcceptChanges()
	End Sub

	''' <summary>
	''' Only the first call of an edit takes the snapshot. Repeated BeginEdit calls, such as
	''' data-binding controls may make, keep the values from the start of the edit, so CancelEdit
	''' can still return to them.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not m_Editing Then
			m_OldInventory_Receive_ID = m_Inventory_Receive_ID
			m_OldVendor_ID = m_Vendor_ID
			m_OldInventory_Receive_DT = m_Inventory_Receive_DT
			m_OldPO_ID = m_PO_ID
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
			m_OldStatus = m_Status
			m_OldVendor_Name_TX = m_Vendor_Name_TX
			m_OldPO_No_TX = m_PO_No_TX
			m_OldWarehouse_ID = m_Warehouse_ID
			m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
			m_OldLast_Computer_Name_TX = m_Last_Computer_Name_TX
			m_OldDefault_Warehouse_ID = m_Default_Warehouse_ID
			m_OldDefault_Warehouse_Name_TX = m_Default_Warehouse_Name_TX
			m_OldPO_Memo_TX = m_PO_Memo_TX
			m_OldTotalValue = m_TotalValue
		End If
		m_Editing = True
	End Sub

	''' <summary>
	''' Restores the Old snapshot only while an edit is open. The fields are assigned directly, so
	''' no change notifications are raised. The check that removes a new record from its parent list
	''' does not depend on m_Editing, so it runs even when no edit was open.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			m_Inventory_Receive_ID = m_OldInventory_Receive_ID
			m_Vendor_ID = m_OldVendor_ID
			m_Inventory_Receive_DT = m_OldInventory_Receive_DT
			m_PO_ID = m_OldPO_ID
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Ref_Receive_Sts_CD = m_OldRef_Receive_Sts_CD
			m_Status = m_OldStatus
			m_Vendor_Name_TX = m_OldVendor_Name_TX
			m_PO_No_TX = m_OldPO_No_TX
			m_Warehouse_ID = m_OldWarehouse_ID
			m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
			m_Last_Computer_Name_TX = m_OldLast_Computer_Name_TX
			m_Default_Warehouse_ID = m_OldDefault_Warehouse_ID
			m_Default_Warehouse_Name_TX = m_OldDefault_Warehouse_Name_TX
			m_PO_Memo_TX = m_OldPO_Memo_TX
			m_TotalValue = m_OldTotalValue
		End If
		' A record still flagged as new is dropped from its list when its edit is cancelled. The
		' Nothing check keeps a record that was never placed in a list from calling Remove.
		If m_NewObject And (Not m_ParentList Is Nothing) Then
			Me.m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub
#End Region

#Region " Public Properties "
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As Guid)
			m_DtoGUID = Value
		End Set
	End Property

	Public Property Inventory_Receive_ID() As System.Nullable(Of Decimal)
		Get
			' Returning Nothing for an empty value gives the same result as returning the field;
			' the branch only makes the empty case explicit.
			If Not m_Inventory_Receive_ID.HasValue Then
				Return Nothing
			Else
				Return m_Inventory_Receive_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' A notification fires only on a real change, tested as three cases: empty to value,
			' value to empty, and value to a different value. Decimal equality compares numeric
			' value, so setting 5.00 over a stored 5.0 takes no branch, raises nothing and keeps
			' the stored 5.0.
			If Value.HasValue And Not m_Inventory_Receive_ID.HasValue Then
				m_Inventory_Receive_ID = Value
				NotifyPropertyChanged("Inventory_Receive_ID")
			ElseIf m_Inventory_Receive_ID.HasValue And Not Value.HasValue Then
				m_Inventory_Receive_ID = Value
				NotifyPropertyChanged("Inventory_Receive_ID")
			ElseIf Value.HasValue AndAlso m_Inventory_Receive_ID.HasValue AndAlso Not Value.Equals(m_Inventory_Receive_ID) Then
				m_Inventory_Receive_ID = Value
				NotifyPropertyChanged("Inventory_Receive_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' Uses the same three-case change test as Inventory_Receive_ID, so assigning the vendor it
	''' already holds raises no notification.
	''' </summary>
	Public Property Vendor_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Vendor_ID.HasValue Then
				Return Nothing
			Else
				Return m_Vendor_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue And Not m_Vendor_ID.HasValue Then
				m_Vendor_ID = Value
				NotifyPropertyChanged("Vendor_ID")
			ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
				m_Vendor_ID = Value
				NotifyPropertyChanged("Vendor_ID")
			ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
				m_Vendor_ID = Value
				NotifyPropertyChanged("Vendor_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' DateTime equality compares ticks only, so a new value that differs only in its Kind counts
	''' as unchanged and is not stored.
	''' </summary>
	Public Property Inventory_Receive_DT() As System.Nullable(Of DateTime)
		Get
			If Not m_Inventory_Receive_DT.HasValue Then
				Return Nothing
			Else
				Return m_Inventory_Receive_DT
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			If Value.HasValue And Not m_Inventory_Receive_DT.HasValue Then
				m_Inventory_Receive_DT = Value
				NotifyPropertyChanged("Inventory_Receive_DT")
			ElseIf m_Inventory_Receive_DT.HasValue And Not Value.HasValue Then
				m_Inventory_Receive_DT = Value
				NotifyPropertyChanged("Inventory_Receive_DT")
			ElseIf Value.HasValue AndAlso m_Inventory_Receive_DT.HasValue AndAlso Not Value.Equals(m_Inventory_Receive_DT) Then
				m_Inventory_Receive_DT = Value
				NotifyPropertyChanged("Inventory_Receive_DT")
			End If
		End Set
	End Property

	Public Property PO_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_PO_ID.HasValue Then
				Return Nothing
			Else
				Return m_PO_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue And Not m_PO_ID.HasValue Then
				m_PO_ID = Value
				NotifyPropertyChanged("PO_ID")
			ElseIf m_PO_ID.HasValue And Not Value.HasValue Then
				m_PO_ID = Value
				NotifyPropertyChanged("PO_ID")
			ElseIf Value.HasValue AndAlso m_PO_ID.HasValue AndAlso Not Value.Equals(m_PO_ID) Then
				m_PO_ID = Value
				NotifyPropertyChanged("PO_ID")
			End If
		End Set
	End Property

	Public Property Creat_DT() As System.Nullable(Of DateTime)
		Get
			If Not m_Creat_DT.HasValue Then
				Return Nothing
			Else
				Return m_Creat_DT
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			If Value.HasValue And Not m_Creat_DT.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
			' Nothing and the empty string count as the same empty state, so setting "" over
			' Nothing, or Nothing over "", takes no branch. Setting "" over "ABC" takes the second
			' branch and stores "", not Nothing. The third test uses String.Equals, which is
			' ordinal and case-sensitive, so "abc" over "ABC" counts as a change. Every string
			' property in this class follows this rule.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	Public Property Mod_DT() As System.Nullable(Of DateTime)
		Get
			If Not m_Mod_DT.HasValue Then
				Return Nothing
			Else
				Return m_Mod_DT
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			If Value.HasValue And Not m_Mod_DT.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	''' <summary>
	''' LoadDefaults sets this to Y. Values are stored as given, with no check that they are Y or N.
	''' </summary>
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

	''' <summary>
	''' LoadDefaults sets this to OPEN. Because the comparison is case-sensitive, open and OPEN
	''' count as different values here.
	''' </summary>
	Public Property Ref_Receive_Sts_CD() As String
		Get
			Return m_Ref_Receive_Sts_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) Then
				m_Ref_Receive_Sts_CD = Value
				NotifyPropertyChanged("Ref_Receive_Sts_CD")
			ElseIf Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) And String.IsNullOrEmpty(Value) Then
				m_Ref_Receive_Sts_CD = Value
				NotifyPropertyChanged("Ref_Receive_Sts_CD")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) AndAlso Not Value.Equals(m_Ref_Receive_Sts_CD) Then
				m_Ref_Receive_Sts_CD = Value
				NotifyPropertyChanged("Ref_Receive_Sts_CD")
			End If
		End Set
	End Property

	''' <summary>
	''' Kept separately from Ref_Receive_Sts_CD; nothing in this class links the two.
	''' </summary>
	Public Property Status() As String
		Get
			Return m_Status
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Status) Then
				m_Status = Value
				NotifyPropertyChanged("Status")
			ElseIf Not String.IsNullOrEmpty(m_Status) And String.IsNullOrEmpty(Value) Then
				m_Status = Value
				NotifyPropertyChanged("Status")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Status) AndAlso Not Value.Equals(m_Status) Then
				m_Status = Value
				NotifyPropertyChanged("Status")
			End If
		End Set
	End Property

	Public Property Vendor_Name_TX() As String
		Get
			Return m_Vendor_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
				m_Vendor_Name_TX = Value
				NotifyPropertyChanged("Vendor_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Vendor_Name_TX = Value
				NotifyPropertyChanged("Vendor_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX) Then
				m_Vendor_Name_TX = Value
				NotifyPropertyChanged("Vendor_Name_TX")
			End If
		End Set
	End Property

	Public Property PO_No_TX() As String
		Get
			Return m_PO_No_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PO_No_TX) Then
				m_PO_No_TX = Value
				NotifyPropertyChanged("PO_No_TX")
			ElseIf Not String.IsNullOrEmpty(m_PO_No_TX) And String.IsNullOrEmpty(Value) Then
				m_PO_No_TX = Value
				NotifyPropertyChanged("PO_No_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PO_No_TX) AndAlso Not Value.Equals(m_PO_No_TX) Then
				m_PO_No_TX = Value
				NotifyPropertyChanged("PO_No_TX")
			End If
		End Set
	End Property

	''' <summary>
	''' Separate from Default_Warehouse_ID; no code in this class copies one into the other.
	''' </summary>
	Public Property Warehouse_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Warehouse_ID.HasValue Then
				Return Nothing
			Else
				Return m_Warehouse_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue And Not m_Warehouse_ID.HasValue Then
				m_Warehouse_ID = Value
				NotifyPropertyChanged("Warehouse_ID")
			ElseIf m_Warehouse_ID.HasValue And Not Value.HasValue Then
				m_Warehouse_ID = Value
				NotifyPropertyChanged("Warehouse_ID")
			ElseIf Value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_ID) Then
				m_Warehouse_ID = Value
				NotifyPropertyChanged("Warehouse_ID")
			End If
		End Set
	End Property

	Public Property Warehouse_Name_TX() As String
		Get
			Return m_Warehouse_Name_TX
		End Get
		Set(ByVal Value As String)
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

	Public Property Last_Computer_Name_TX() As String
		Get
			Return m_Last_Computer_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Last_Computer_Name_TX) Then
				m_Last_Computer_Name_TX = Value
				NotifyPropertyChanged("Last_Computer_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Last_Computer_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Last_Computer_Name_TX = Value
				NotifyPropertyChanged("Last_Computer_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Last_Computer_Name_TX) AndAlso Not Value.Equals(m_Last_Computer_Name_TX) Then
				m_Last_Computer_Name_TX = Value
				NotifyPropertyChanged("Last_Computer_Name_TX")
			End If
		End Set
	End Property

	Public Property Default_Warehouse_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Default_Warehouse_ID.HasValue Then
				Return Nothing
			Else
				Return m_Default_Warehouse_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue And Not m_Default_Warehouse_ID.HasValue Then
				m_Default_Warehouse_ID = Value
				NotifyPropertyChanged("Default_Warehouse_ID")
			ElseIf m_Default_Warehouse_ID.HasValue And Not Value.HasValue Then
				m_Default_Warehouse_ID = Value
				NotifyPropertyChanged("Default_Warehouse_ID")
			ElseIf Value.HasValue AndAlso m_Default_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Default_Warehouse_ID) Then
				m_Default_Warehouse_ID = Value
				NotifyPropertyChanged("Default_Warehouse_ID")
			End If
		End Set
	End Property

	Public Property Default_Warehouse_Name_TX() As String
		Get
			Return m_Default_Warehouse_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Default_Warehouse_Name_TX) Then
				m_Default_Warehouse_Name_TX = Value
				NotifyPropertyChanged("Default_Warehouse_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Default_Warehouse_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Default_Warehouse_Name_TX = Value
				NotifyPropertyChanged("Default_Warehouse_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Default_Warehouse_Name_TX) AndAlso Not Value.Equals(m_Default_Warehouse_Name_TX) Then
				m_Default_Warehouse_Name_TX = Value
				NotifyPropertyChanged("Default_Warehouse_Name_TX")
			End If
		End Set
	End Property

	Public Property PO_Memo_TX() As String
		Get
			Return m_PO_Memo_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PO_Memo_TX) Then
				m_PO_Memo_TX = Value
				NotifyPropertyChanged("PO_Memo_TX")
			ElseIf Not String.IsNullOrEmpty(m_PO_Memo_TX) And String.IsNullOrEmpty(Value) Then
				m_PO_Memo_TX = Value
				NotifyPropertyChanged("PO_Memo_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PO_Memo_TX) AndAlso Not Value.Equals(m_PO_Memo_TX) Then
				m_PO_Memo_TX = Value
				NotifyPropertyChanged("PO_Memo_TX")
			End If
		End Set
	End Property

	''' <summary>
	''' Stored as supplied; this class does not compute it from the detail lines.
	''' </summary>
	Public Property TotalValue() As System.Nullable(Of Decimal)
		Get
			If Not m_TotalValue.HasValue Then
				Return Nothing
			Else
				Return m_TotalValue
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue And Not m_TotalValue.HasValue Then
				m_TotalValue = Value
				NotifyPropertyChanged("TotalValue")
			ElseIf m_TotalValue.HasValue And Not Value.HasValue Then
				m_TotalValue = Value
				NotifyPropertyChanged("TotalValue")
			ElseIf Value.HasValue AndAlso m_TotalValue.HasValue AndAlso Not Value.Equals(m_TotalValue) Then
				m_TotalValue = Value
				NotifyPropertyChanged("TotalValue")
			End If
		End Set
	End Property

	''' <summary>
	''' Read-only views of the Org snapshot. They change only when AcceptChanges runs, including the
	''' call LoadDataFromDto makes by default.
	''' </summary>
	Public ReadOnly Property OriginalInventory_Receive_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgInventory_Receive_ID
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgVendor_ID
		End Get
	End Property

	Public ReadOnly Property OriginalInventory_Receive_DT() As System.Nullable(Of DateTime)
		Get
			Return m_OrgInventory_Receive_DT
		End Get
	End Property

	Public ReadOnly Property OriginalPO_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgPO_ID
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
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

	Public ReadOnly Property OriginalRef_Receive_Sts_CD() As String
		Get
			Return m_OrgRef_Receive_Sts_CD
		End Get
	End Property

	Public ReadOnly Property OriginalStatus() As String
		Get
			Return m_OrgStatus
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Name_TX() As String
		Get
			Return m_OrgVendor_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalPO_No_TX() As String
		Get
			Return m_OrgPO_No_TX
		End Get
	End Property

	Public ReadOnly Property OriginalWarehouse_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgWarehouse_ID
		End Get
	End Property

	Public ReadOnly Property OriginalWarehouse_Name_TX() As String
		Get
			Return m_OrgWarehouse_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalLast_Computer_Name_TX() As String
		Get
			Return m_OrgLast_Computer_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalDefault_Warehouse_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgDefault_Warehouse_ID
		End Get
	End Property

	Public ReadOnly Property OriginalDefault_Warehouse_Name_TX() As String
		Get
			Return m_OrgDefault_Warehouse_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalPO_Memo_TX() As String
		Get
			Return m_OrgPO_Memo_TX
		End Get
	End Property

	Public ReadOnly Property OriginalTotalValue() As System.Nullable(Of Decimal)
		Get
			Return m_OrgTotalValue
		End Get
	End Property
#End Region

	''' <summary>
	''' Boxing a Nullable with no value gives Nothing, so a record without an ID reports a Nothing
	''' key, while one with ID 12 reports a boxed Decimal 12.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Inventory_Receive_ID
		End Get
	End Property

	''' <summary>
	''' Loads and accepts in one step, so the loaded values also become the Original values.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoInventoryReceive)
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' Each value goes through its property setter between StartDataLoad and EndDataLoad, so it
	''' passes the same change test as a user edit. Because the string setters treat Nothing and
	''' empty alike, a dto value of Nothing leaves a stored empty string in place. With Accept set
	''' to False, the Org copies keep their earlier values. Details are merged last, after the
	''' header has been accepted.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoInventoryReceive, ByVal Accept As Boolean)
		StartDataLoad()
		' Must be stored before the details are merged, because LoadDataInChildDtos reads the
		' detail array from m_Dto.
		m_Dto = dto
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		Inventory_Receive_ID = dto.Inventory_Receive_ID
		Vendor_ID = dto.Vendor_ID
		Inventory_Receive_DT = dto.Inventory_Receive_DT
		PO_ID = dto.PO_ID
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Mod_DT = dto.Mod_DT
		Mod_BY = dto.Mod_BY
		Activ_YN = dto.Activ_YN
		Ref_Receive_Sts_CD = dto.Ref_Receive_Sts_CD
		Status = dto.Status
		Vendor_Name_TX = dto.Vendor_Name_TX
		PO_No_TX = dto.PO_No_TX
		Warehouse_ID = dto.Warehouse_ID
		Warehouse_Name_TX = dto.Warehouse_Name_TX
		Last_Computer_Name_TX = dto.Last_Computer_Name_TX
		Default_Warehouse_ID = dto.Default_Warehouse_ID
		Default_Warehouse_Name_TX = dto.Default_Warehouse_Name_TX
		PO_Memo_TX = dto.PO_Memo_TX
		TotalValue = dto.TotalValue
		EndDataLoad()
		' Accepting here copies the loaded header into the Org fields before LoadDataInChildDtos
		' merges the detail lines.
		If Accept Then
			AcceptChanges()
		End If
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Builds a fresh transfer object on each call and leaves it in m_Dto for GetChildDtos.
	''' </summary>
	Public Function GetDto() As dtoInventoryReceive
		m_Dto = New dtoInventoryReceive
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' IsInserted takes priority: a new record that was also edited is sent with only
		' IsInserted set. An unchanged record sets neither flag, so both keep the transfer
		' object's defaults.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Inventory_Receive_ID = Inventory_Receive_ID
		m_Dto.Vendor_ID = Vendor_ID
		m_Dto.Inventory_Receive_DT = Inventory_Receive_DT
		m_Dto.PO_ID = PO_ID
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Ref_Receive_Sts_CD = Ref_Receive_Sts_CD
		m_Dto.Status = Status
		m_Dto.Vendor_Name_TX = Vendor_Name_TX
		m_Dto.PO_No_TX = PO_No_TX
		m_Dto.Warehouse_ID = Warehouse_ID
		m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
		m_Dto.Last_Computer_Name_TX = Last_Computer_Name_TX
		m_Dto.Default_Warehouse_ID = Default_Warehouse_ID
		m_Dto.Default_Warehouse_Name_TX = Default_Warehouse_Name_TX
		m_Dto.PO_Memo_TX = PO_Memo_TX
		m_Dto.TotalValue = TotalValue
		' Must come after m_Dto is assigned, since it writes the detail array into that object.
		GetChildDtos()
		Return m_Dto
	End Function

	''' <summary>
	''' The copy is built with the parameterless constructor, so its detail collection is empty, and
	''' its header values go through the setters, raising notifications on the new object. It gets a
	''' new DtoGUID. IsDeleted, ParentList, the Org values and the stored transfer object are not
	''' carried over.
	''' </summary>
	Public Function GetClone() As InventoryReceive
		Return New InventoryReceive With {.DtoGUID = Guid.NewGuid, .Inventory_Receive_ID = Inventory_Receive_ID, .Vendor_ID = Vendor_ID, .Inventory_Receive_DT = Inventory_Receive_DT, .PO_ID = PO_ID, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Ref_Receive_Sts_CD = Ref_Receive_Sts_CD, .Status = Status, .Vendor_Name_TX = Vendor_Name_TX, .PO_No_TX = PO_No_TX, .Warehouse_ID = Warehouse_ID, .Warehouse_Name_TX = Warehouse_Name_TX, .Last_Computer_Name_TX = Last_Computer_Name_TX, .Default_Warehouse_ID = Default_Warehouse_ID, .Default_Warehouse_Name_TX = Default_Warehouse_Name_TX, .PO_Memo_TX = PO_Memo_TX, .TotalValue = TotalValue}
	End Function

End Class
