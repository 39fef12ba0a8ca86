' Holds one house-charge accounting row as an editable business object that keeps three copies of
' every column: the current values, a snapshot taken when editing begins, and the values last
' accepted as stored. Rows arrive through LoadDataFromDto, which pushes each DTO value through the
' property setters between StartDataLoad and EndDataLoad and then, by default, calls
' AcceptChanges. Edits are bracketed by BeginEdit and CancelEdit, which save and restore the
' snapshot, and CancelEdit also drops a new row from its parent collection. GetDto builds a fresh
' DTO from the current values with an insert or change flag, and GetClone copies the values into a
' new instance with a new GUID.
Imports GalriVik
Imports PosCommon

''' <summary>
''' The edit flag m_Editing, the new-row flag m_NewObject, NotifyPropertyChanged, StartDataLoad,
''' EndDataLoad, IsInserted, HasChanges and IsDeleted all come from BaseBizDataObject; this class
''' only reads, sets or calls them.
''' </summary>
Public Class V_AccountingHouseCharge
	Inherits BaseBizDataObject
#Region "    Member Variables"
	''' <summary>
	''' Copied from the DTO on load and written back into every DTO that GetDto builds, so a row
	''' keeps the same GUID across a load and save round trip; GetClone gives its copy a new GUID
	''' instead.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Holds the DTO passed to the last LoadDataFromDto call, or the one built by the last GetDto
	''' call; GetDto points it at a new instance on each call rather than refilling the previous
	''' one.
	''' </summary>
	Private m_Dto As dtoV_AccountingHouseCharge
	''' <summary>
	''' Current column values. In the nullable setters below, Nothing is a distinct state from any
	''' number or date, while the string setters treat Nothing and an empty string as the same empty
	''' state.
	''' </summary>
	Private m_Debit_Accounting_Item_ID As Decimal?
	Private m_Amnt_NR As Decimal?
	Private m_Accounting_Batch_ID As Decimal?
	Private m_Imported_YN As String
	Private m_Debit_Item_TX As String
	Private m_Debit_Item_Name_TX As String
	Private m_Debit_Accounting_Dept_ID As Decimal?
	Private m_Accounting_List_TX As String
	Private m_Bill_To_Name_TX As String
	Private m_Address_TX As String
	Private m_City_TX As String
	Private m_State_TX As String
	Private m_Zip_TX As String
	Private m_Country_TX As String
	Private m_Name_TX As String
	Private m_Ship_To_Name_TX As String
	Private m_ShipAddress As String
	Private m_ShipCity As String
	Private m_ShipState As String
	Private m_ShipZipCode As String
	Private m_ShipCountry As String
	Private m_Cust_ID As Decimal?
	Private m_Cust_Accounting_Link_ID As String
	Private m_Terms_Accounting_Link_ID As String
	Private m_Cust_PO_TX As String
	Private m_Ship_DT As DateTime?
	Private m_Invoice_ID As Decimal?
	Private m_Note_TX As String
	Private m_Invoice_DT As DateTime?
	Private m_InvoiceNo_TX As String
	Private m_LinkTo_Vendor_ID As Decimal?
	Private m_Store_ID As Decimal?
	Private m_House_Charge_Pymt_ID As Decimal?
	' Holds old values during edits
	Private m_OldDebit_Accounting_Item_ID As Decimal?
	Private m_OldAmnt_NR As Decimal?
	Private m_OldAccounting_Batch_ID As Decimal?
	Private m_OldImported_YN As String
	Private m_OldDebit_Item_TX As String
	Private m_OldDebit_Item_Name_TX As String
	Private m_OldDebit_Accounting_Dept_ID As Decimal?
	Private m_OldAccounting_List_TX As String
	Private m_OldBill_To_Name_TX As String
	Private m_OldAddress_TX As String
	Private m_OldCity_TX As String
	Private m_OldState_TX As String
	Private m_OldZip_TX As String
	Private m_OldCountry_TX As String
	Private m_OldName_TX As String
	Private m_OldShip_To_Name_TX As String
	Private m_OldShipAddress As String
	Private m_OldShipCity As String
	Private m_OldShipState As String
	Private m_OldShipZipCode As String
	Private m_OldShipCountry As String
	Private m_OldCust_ID As Decimal?
	Private m_OldCust_Accounting_Link_ID As String
	Private m_OldTerms_Accounting_Link_ID As String
	Private m_OldCust_PO_TX As String
	Private m_OldShip_DT As DateTime?
	Private m_OldInvoice_ID As Decimal?
	Private m_OldNote_TX As String
	Private m_OldInvoice_DT As DateTime?
	Private m_OldInvoiceNo_TX As String
	Private m_OldLinkTo_Vendor_ID As Decimal?
	Private m_OldStore_ID As Decimal?
	Private m_OldHouse_Charge_Pymt_ID As Decimal?
	''' <summary>
	''' Holds values that have been accepted at the data base level
	''' </summary>
	Private m_OrgDebit_Accounting_Item_ID As Decimal?
	Private m_OrgAmnt_NR As Decimal?
	Private m_OrgAccounting_Batch_ID As Decimal?
	Private m_OrgImported_YN As String
	Private m_OrgDebit_Item_TX As String
	Private m_OrgDebit_Item_Name_TX As String
	Private m_OrgDebit_Accounting_Dept_ID As Decimal?
	Private m_OrgAccounting_List_TX As String
	Private m_OrgBill_To_Name_TX As String
	Private m_OrgAddress_TX As String
	Private m_OrgCity_TX As String
	Private m_OrgState_TX As String
	Private m_OrgZip_TX As String
	Private m_OrgCountry_TX As String
	Private m_OrgName_TX As String
	Private m_OrgShip_To_Name_TX As String
	Private m_OrgShipAddress As String
	Private m_OrgShipCity As String
	Private m_OrgShipState As String
	Private m_OrgShipZipCode As String
	Private m_OrgShipCountry As String
	Private m_OrgCust_ID As Decimal?
	Private m_OrgCust_Accounting_Link_ID As String
	Private m_OrgTerms_Accounting_Link_ID As String
	Private m_OrgCust_PO_TX As String
	Private m_OrgShip_DT As DateTime?
	Private m_OrgInvoice_ID As Decimal?
	Private m_OrgNote_TX As String
	Private m_OrgInvoice_DT As DateTime?
	Private m_OrgInvoiceNo_TX As String
	Private m_OrgLinkTo_Vendor_ID As Decimal?
	Private m_OrgStore_ID As Decimal?
	Private m_OrgHouse_Charge_Pymt_ID As Decimal?
	''' <summary>
	''' CancelEdit uses this reference to take a new row out of its list; it is Friend so the
	''' collection can set it directly, and GetClone does not copy it to the new instance.
	''' </summary>
	Friend m_ParentList As V_AccountingHouseChargeCollection	 '  Reference to the parent list object (if the object is in a list when changes occur)
#End Region
#Region "  Constructors"
	''' <summary>
	''' The parameterless form, also used by GetClone, hands setup to the inherited LoadNew and
	''' assigns no column itself.
	''' </summary>
	Public Sub New()
		MyBase.New()
		LoadNew()
	End Sub
	''' <summary>
	''' Fields are assigned directly instead of through the setters, so no change notification is
	''' raised, and AcceptChanges is not called, leaving every Original property at Nothing until
	''' the caller accepts the row.
	''' </summary>
	Public Sub New(ByVal nDebit_Accounting_Item_ID As Decimal?, ByVal nAmnt_NR As Decimal?, ByVal nAccounting_Batch_ID As Decimal?, ByVal nImported_YN As String, ByVal nDebit_Item_TX As String, ByVal nDebit_Item_Name_TX As String, ByVal nDebit_Accounting_Dept_ID As Decimal?, ByVal nAccounting_List_TX As String, ByVal nBill_To_Name_TX As String, ByVal nAddress_TX As String, ByVal nCity_TX As String, ByVal nState_TX As String, ByVal nZip_TX As String, ByVal nCountry_TX As String, ByVal nName_TX As String, ByVal nShip_To_Name_TX As String, ByVal nShipAddress As String, ByVal nShipCity As String, ByVal nShipState As String, ByVal nShipZipCode As String, ByVal nShipCountry As String, ByVal nCust_ID As Decimal?, ByVal nCust_Accounting_Link_ID As String, ByVal nTerms_Accounting_Link_ID As String, ByVal nCust_PO_TX As String, ByVal nShip_DT As DateTime?, ByVal nInvoice_ID As Decimal?, ByVal nNote_TX As String, ByVal nInvoice_DT As DateTime?, ByVal nInvoiceNo_TX As String, ByVal nLinkTo_Vendor_ID As Decimal?, ByVal nStore_ID As Decimal?, ByVal nHouse_Charge_Pymt_ID As Decimal?)
		MyBase.New()
		m_Debit_Accounting_Item_ID = nDebit_Accounting_Item_ID
		m_Amnt_NR = nAmnt_NR
		m_Accounting_Batch_ID = nAccounting_Batch_ID
		m_Imported_YN = nImported_YN
		m_Debit_Item_TX = nDebit_Item_TX
		m_Debit_Item_Name_TX = nDebit_Item_Name_TX
		m_Debit_Accounting_Dept_ID = nDebit_Accounting_Dept_ID
		m_Accounting_List_TX = nAccounting_List_TX
		m_Bill_To_Name_TX = nBill_To_Name_TX
		m_Address_TX = nAddress_TX
		m_City_TX = nCity_TX
		m_State_TX = nState_TX
		m_Zip_TX = nZip_TX
		m_Country_TX = nCountry_TX
		m_Name_TX = nName_TX
		m_Ship_To_Name_TX = nShip_To_Name_TX
		m_ShipAddress = nShipAddress
		m_ShipCity = nShipCity
		m_ShipState = nShipState
		m_ShipZipCode = nShipZipCode
		m_ShipCountry = nShipCountry
		m_Cust_ID = nCust_ID
		m_Cust_Accounting_Link_ID = nCust_Accounting_Link_ID
		m_Terms_Accounting_Link_ID = nTerms_Accounting_Link_ID
		m_Cust_PO_TX = nCust_PO_TX
		m_Ship_DT = nShip_DT
		m_Invoice_ID = nInvoice_ID
		m_Note_TX = nNote_TX
		m_Invoice_DT = nInvoice_DT
		m_InvoiceNo_TX = nInvoiceNo_TX
		m_LinkTo_Vendor_ID = nLinkTo_Vendor_ID
		m_Store_ID = nStore_ID
		m_House_Charge_Pymt_ID = nHouse_Charge_Pymt_ID
	End Sub
#End Region
#Region " ParentList "
	''' <summary>
	''' Reads and writes the same field as the Friend m_ParentList; assigning Nothing means a later
	''' CancelEdit on a new row removes it from no list.
	''' </summary>
	Public Property ParentList() As V_AccountingHouseChargeCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_AccountingHouseChargeCollection)
			m_ParentList = Value
		End Set
	End Property
#End Region
#Region "   Public Methods"
	''' <summary>
	''' Called when a record has updated in the data base.
	''' Sets the Original fields that match the current fields
	''' attributes.
	''' </summary>
	''' <remarks></remarks>
	Public Overrides Sub AcceptChanges()
		' Each current value is copied into its accepted slot; for example, with Amnt_NR at 40 and
		' OriginalAmnt_NR at 25, both read 40 afterwards. The edit snapshot is not touched, so a
		' later CancelEdit can still restore pre-edit values.
		m_OrgDebit_Accounting_Item_ID = m_Debit_Accounting_Item_ID
		m_OrgAmnt_NR = m_Amnt_NR
		m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
		m_OrgImported_YN = m_Imported_YN
		m_OrgDebit_Item_TX = m_Debit_Item_TX
		m_OrgDebit_Item_Name_TX = m_Debit_Item_Name_TX
		m_OrgDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
		m_OrgAccounting_List_TX = m_Accounting_List_TX
		m_OrgBill_To_Name_TX = m_Bill_To_Name_TX
		m_OrgAddress_TX = m_Address_TX
		m_OrgCity_TX = m_City_TX
		m_OrgState_TX = m_State_TX
		m_OrgZip_TX = m_Zip_TX
		m_OrgCountry_TX = m_Country_TX
		m_OrgName_TX = m_Name_TX
		m_OrgShip_To_Name_TX = m_Ship_To_Name_TX
		m_OrgShipAddress = m_ShipAddress
		m_OrgShipCity = m_ShipCity
		m_OrgShipState = m_ShipState
		m_OrgShipZipCode = m_ShipZipCode
		m_OrgShipCountry = m_ShipCountry
		m_OrgCust_ID = m_Cust_ID
		m_OrgCust_Accounting_Link_ID = m_Cust_Accounting_Link_ID
		m_OrgTerms_Accounting_Link_ID = m_Terms_Accounting_Link_ID
		m_OrgCust_PO_TX = m_Cust_PO_TX
		m_OrgShip_DT = m_Ship_DT
		m_OrgInvoice_ID = m_Invoice_ID
		m_OrgNote_TX = m_Note_TX
		m_OrgInvoice_DT = m_Invoice_DT
		m_OrgInvoiceNo_TX = m_InvoiceNo_TX
		m_OrgLinkTo_Vendor_ID = m_LinkTo_Vendor_ID
		m_OrgStore_ID = m_Store_ID
		m_OrgHouse_Charge_Pymt_ID = m_House_Charge_Pymt_ID
		' The base call comes after all accepted copies are written, so they are already in place
		' when the base class runs its part.
		MyBase.AcceptChanges()
	End Sub
	''' <summary>
	''' Called from  the user interface when a record  may be changed.
	''' Puts the record into edit mode so rows can be added or changed.
	''' </summary>
	''' <remarks></remarks>
	Public Overrides Sub BeginEdit()
		' The guard preserves the first snapshot: BeginEdit, change Cust_ID from 3 to 4, BeginEdit
		' again, and the snapshot still holds 3, so CancelEdit returns the row to 3.
		If Not m_Editing Then
			m_OldDebit_Accounting_Item_ID = m_Debit_Accounting_Item_ID
			m_OldAmnt_NR = m_Amnt_NR
			m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
			m_OldImported_YN = m_Imported_YN
			m_OldDebit_Item_TX = m_Debit_Item_TX
			m_OldDebit_Item_Name_TX = m_Debit_Item_Name_TX
			m_OldDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
			m_OldAccounting_List_TX = m_Accounting_List_TX
			m_OldBill_To_Name_TX = m_Bill_To_Name_TX
			m_OldAddress_TX = m_Address_TX
			m_OldCity_TX = m_City_TX
			m_OldState_TX = m_State_TX
			m_OldZip_TX = m_Zip_TX
			m_OldCountry_TX = m_Country_TX
			m_OldName_TX = m_Name_TX
			m_OldShip_To_Name_TX = m_Ship_To_Name_TX
			m_OldShipAddress = m_ShipAddress
			m_OldShipCity = m_ShipCity
			m_OldShipState = m_ShipState
			m_OldShipZipCode = m_ShipZipCode
			m_OldShipCountry = m_ShipCountry
			m_OldCust_ID = m_Cust_ID
			m_OldCust_Accounting_Link_ID = m_Cust_Accounting_Link_ID
			m_OldTerms_Accounting_Link_ID = m_Terms_Accounting_Link_ID
			m_OldCust_PO_TX = m_Cust_PO_TX
			m_OldShip_DT = m_Ship_DT
			m_OldInvoice_ID = m_Invoice_ID
			m_OldNote_TX = m_Note_TX
			m_OldInvoice_DT = m_Invoice_DT
			m_OldInvoiceNo_TX = m_InvoiceNo_TX
			m_OldLinkTo_Vendor_ID = m_LinkTo_Vendor_ID
			m_OldStore_ID = m_Store_ID
			m_OldHouse_Charge_Pymt_ID = m_House_Charge_Pymt_ID
		End If
		' Set on every call, including repeated ones; CancelEdit checks this flag before it
		' restores the snapshot.
		m_Editing = True
	End Sub
	''' <summary>
	''' Called from the user interface when the user cancels editing.
	''' Cancels any row level edits.
	''' </summary>
	''' <remarks></remarks>
	Public Overrides Sub CancelEdit()
		' Only an active edit has a snapshot to restore; otherwise the values stay as they are.
		' The restore writes fields directly, so no change notification is raised for the reverted
		' columns.
		If m_Editing Then
			m_Debit_Accounting_Item_ID = m_OldDebit_Accounting_Item_ID
			m_Amnt_NR = m_OldAmnt_NR
			m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
			m_Imported_YN = m_OldImported_YN
			m_Debit_Item_TX = m_OldDebit_Item_TX
			m_Debit_Item_Name_TX = m_OldDebit_Item_Name_TX
			m_Debit_Accounting_Dept_ID = m_OldDebit_Accounting_Dept_ID
			m_Accounting_List_TX = m_OldAccounting_List_TX
			m_Bill_To_Name_TX = m_OldBill_To_Name_TX
			m_Address_TX = m_OldAddress_TX
			m_City_TX = m_OldCity_TX
			m_State_TX = m_OldState_TX
			m_Zip_TX = m_OldZip_TX
			m_Country_TX = m_OldCountry_TX
			m_Name_TX = m_OldName_TX
			m_Ship_To_Name_TX = m_OldShip_To_Name_TX
			m_ShipAddress = m_OldShipAddress
			m_ShipCity = m_OldShipCity
			m_ShipState = m_OldShipState
			m_ShipZipCode = m_OldShipZipCode
			m_ShipCountry = m_OldShipCountry
			m_Cust_ID = m_OldCust_ID
			m_Cust_Accounting_Link_ID = m_OldCust_Accounting_Link_ID
			m_Terms_Accounting_Link_ID = m_OldTerms_Accounting_Link_ID
			m_Cust_PO_TX = m_OldCust_PO_TX
			m_Ship_DT = m_OldShip_DT
			m_Invoice_ID = m_OldInvoice_ID
			m_Note_TX = m_OldNote_TX
			m_Invoice_DT = m_OldInvoice_DT
			m_InvoiceNo_TX = m_OldInvoiceNo_TX
			m_LinkTo_Vendor_ID = m_OldLinkTo_Vendor_ID
			m_Store_ID = m_OldStore_ID
			m_House_Charge_Pymt_ID = m_OldHouse_Charge_Pymt_ID
		End If
		' This test sits outside the editing check, so cancelling a new row removes it from its
		' parent list whether or not BeginEdit ran first. And evaluates both operands, which is
		' harmless because each is a plain flag or reference test.
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If
		' Cleared last, so the next BeginEdit takes a fresh snapshot of whatever values are
		' current then.
		m_Editing = False
	End Sub
#End Region
#Region "   Public Properties    "
	''' <summary>
	''' During the LoadDataFromDto method the DtoGUID of the Data Transfer Object
	''' is assigned to this object.
	''' </summary>
	''' <remarks>This ID is needed for saving updates to the data base.</remarks>
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As Guid)
			' Plain assignment with no change notification, unlike the column setters that follow.
			m_DtoGUID = Value
		End Set
	End Property
	''' <summary>
	''' Every Decimal? and DateTime? setter in this class stores and notifies in exactly three
	''' cases: Nothing to a value, a value to Nothing, or two different values. Nothing to Nothing
	''' and equal values do nothing; for example, 10 then 10 raises nothing, while 10 then 11 raises
	''' one notification.
	''' </summary>
	Public Property Debit_Accounting_Item_ID() As Decimal?
		Get
			Return m_Debit_Accounting_Item_ID
		End Get
		Set(ByVal Value As Decimal?)
			' And evaluates both operands here, which is fine because each one is a HasValue test
			' that cannot throw.
			If Value.HasValue And Not m_Debit_Accounting_Item_ID.HasValue Then
				m_Debit_Accounting_Item_ID = Value
				NotifyPropertyChanged("Debit_Accounting_Item_ID")
			ElseIf m_Debit_Accounting_Item_ID.HasValue And Not Value.HasValue Then
				m_Debit_Accounting_Item_ID = Value
				NotifyPropertyChanged("Debit_Accounting_Item_ID")
			ElseIf Value.HasValue AndAlso _
			 m_Debit_Accounting_Item_ID.HasValue AndAlso _
			 Not Value.Equals(m_Debit_Accounting_Item_ID) Then
				m_Debit_Accounting_Item_ID = Value
				NotifyPropertyChanged("Debit_Accounting_Item_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' The comparison uses decimal value equality, so 12.5 replacing 12.50 counts as unchanged: the
	''' field keeps 12.50 with its scale and no notification is raised.
	''' </summary>
	Public Property Amnt_NR() As Decimal?
		Get
			Return m_Amnt_NR
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue And Not m_Amnt_NR.HasValue Then
				m_Amnt_NR = Value
				NotifyPropertyChanged("Amnt_NR")
			ElseIf m_Amnt_NR.HasValue And Not Value.HasValue Then
				m_Amnt_NR = Value
				NotifyPropertyChanged("Amnt_NR")
			ElseIf Value.HasValue AndAlso _
			 m_Amnt_NR.HasValue AndAlso _
			 Not Value.Equals(m_Amnt_NR) Then
				m_Amnt_NR = Value
				NotifyPropertyChanged("Amnt_NR")
			End If
		End Set
	End Property
	''' <summary>
	''' Clearing is handled by the second branch: a batch id of 7 set to Nothing stores Nothing and
	''' notifies, whereas setting Nothing again afterwards does nothing.
	''' </summary>
	Public Property Accounting_Batch_ID() As Decimal?
		Get
			Return m_Accounting_Batch_ID
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue And Not m_Accounting_Batch_ID.HasValue Then
				m_Accounting_Batch_ID = Value
				NotifyPropertyChanged("Accounting_Batch_ID")
			ElseIf m_Accounting_Batch_ID.HasValue And Not Value.HasValue Then
				m_Accounting_Batch_ID = Value
				NotifyPropertyChanged("Accounting_Batch_ID")
			ElseIf Value.HasValue AndAlso _
			 m_Accounting_Batch_ID.HasValue AndAlso _
			 Not Value.Equals(m_Accounting_Batch_ID) Then
				m_Accounting_Batch_ID = Value
				NotifyPropertyChanged("Accounting_Batch_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Every string setter in this class treats Nothing and an empty string as the same empty
	''' state, so moving between them is ignored: a field holding Nothing keeps Nothing when given
	''' an empty string. Between two non-empty strings, Equals is ordinal and case-sensitive, so
	''' changing a to A is stored and notifies.
	''' </summary>
	Public Property Imported_YN() As String
		Get
			Return m_Imported_YN
		End Get
		Set(ByVal Value As String)
			' And does not short-circuit, but both operands are IsNullOrEmpty calls, which accept
			' Nothing, so no operand can throw.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Imported_YN) Then
				m_Imported_YN = Value
				NotifyPropertyChanged("Imported_YN")
			ElseIf Not String.IsNullOrEmpty(m_Imported_YN) And String.IsNullOrEmpty(Value) Then
				m_Imported_YN = Value
				NotifyPropertyChanged("Imported_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Imported_YN) AndAlso _
			 Not Value.Equals(m_Imported_YN) Then
				m_Imported_YN = Value
				NotifyPropertyChanged("Imported_YN")
			End If
		End Set
	End Property
	''' <summary>
	''' Whitespace counts as content: a single space replacing Nothing is stored and notifies,
	''' because IsNullOrEmpty only tests for Nothing or length zero.
	''' </summary>
	Public Property Debit_Item_TX() As String
		Get
			Return m_Debit_Item_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Debit_Item_TX) Then
				m_Debit_Item_TX = Value
				NotifyPropertyChanged("Debit_Item_TX")
			ElseIf Not String.IsNullOrEmpty(m_Debit_Item_TX) And String.IsNullOrEmpty(Value) Then
				m_Debit_Item_TX = Value
				NotifyPropertyChanged("Debit_Item_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Debit_Item_TX) AndAlso _
			 Not Value.Equals(m_Debit_Item_TX) Then
				m_Debit_Item_TX = Value
				NotifyPropertyChanged("Debit_Item_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Replacing a non-empty name with an empty string takes the second branch and stores the empty
	''' string, so a cleared field can hold either Nothing or an empty string, depending on which
	''' value cleared it.
	''' </summary>
	Public Property Debit_Item_Name_TX() As String
		Get
			Return m_Debit_Item_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Debit_Item_Name_TX) Then
				m_Debit_Item_Name_TX = Value
				NotifyPropertyChanged("Debit_Item_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Debit_Item_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Debit_Item_Name_TX = Value
				NotifyPropertyChanged("Debit_Item_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Debit_Item_Name_TX) AndAlso _
			 Not Value.Equals(m_Debit_Item_Name_TX) Then
				m_Debit_Item_Name_TX = Value
				NotifyPropertyChanged("Debit_Item_Name_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Zero is a value, not an empty state: a Nothing department replaced by 0 takes the first
	''' branch, stores 0 and notifies.
	''' </summary>
	Public Property Debit_Accounting_Dept_ID() As Decimal?
		Get
			Return m_Debit_Accounting_Dept_ID
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue And Not m_Debit_Accounting_Dept_ID.HasValue Then
				m_Debit_Accounting_Dept_ID = Value
				NotifyPropertyChanged("Debit_Accounting_Dept_ID")
			ElseIf m_Debit_Accounting_Dept_ID.HasValue And Not Value.HasValue Then
				m_Debit_Accounting_Dept_ID = Value
				NotifyPropertyChanged("Debit_Accounting_Dept_ID")
			ElseIf Value.HasValue AndAlso _
			 m_Debit_Accounting_Dept_ID.HasValue AndAlso _
			 Not Value.Equals(m_Debit_Accounting_Dept_ID) Then
				m_Debit_Accounting_Dept_ID = Value
				NotifyPropertyChanged("Debit_Accounting_Dept_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Stored exactly as given; the setter does no trimming, length check or format check on the
	''' text.
	''' </summary>
	Public Property Accounting_List_TX() As String
		Get
			Return m_Accounting_List_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_List_TX) Then
				m_Accounting_List_TX = Value
				NotifyPropertyChanged("Accounting_List_TX")
			ElseIf Not String.IsNullOrEmpty(m_Accounting_List_TX) And String.IsNullOrEmpty(Value) Then
				m_Accounting_List_TX = Value
				NotifyPropertyChanged("Accounting_List_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Accounting_List_TX) AndAlso _
			 Not Value.Equals(m_Accounting_List_TX) Then
				m_Accounting_List_TX = Value
				NotifyPropertyChanged("Accounting_List_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Case differences count under the ordinal comparison: ABC replacing abc is stored and
	''' notifies.
	''' </summary>
	Public Property Bill_To_Name_TX() As String
		Get
			Return m_Bill_To_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Bill_To_Name_TX) Then
				m_Bill_To_Name_TX = Value
				NotifyPropertyChanged("Bill_To_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Bill_To_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Bill_To_Name_TX = Value
				NotifyPropertyChanged("Bill_To_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Bill_To_Name_TX) AndAlso _
			 Not Value.Equals(m_Bill_To_Name_TX) Then
				m_Bill_To_Name_TX = Value
				NotifyPropertyChanged("Bill_To_Name_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Trailing spaces count as well: abc followed by a space differs from abc, so it is stored and
	''' notifies.
	''' </summary>
	Public Property Address_TX() As String
		Get
			Return m_Address_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Address_TX) Then
				m_Address_TX = Value
				NotifyPropertyChanged("Address_TX")
			ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(Value) Then
				m_Address_TX = Value
				NotifyPropertyChanged("Address_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Address_TX) AndAlso _
			 Not Value.Equals(m_Address_TX) Then
				m_Address_TX = Value
				NotifyPropertyChanged("Address_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules as above; equal text, including the same case, leaves the field untouched
	''' and raises nothing.
	''' </summary>
	Public Property City_TX() As String
		Get
			Return m_City_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_City_TX) Then
				m_City_TX = Value
				NotifyPropertyChanged("City_TX")
			ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(Value) Then
				m_City_TX = Value
				NotifyPropertyChanged("City_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_City_TX) AndAlso _
			 Not Value.Equals(m_City_TX) Then
				m_City_TX = Value
				NotifyPropertyChanged("City_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules; a one-letter change in case, such as ab to AB, is treated as a new value.
	''' </summary>
	Public Property State_TX() As String
		Get
			Return m_State_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_State_TX) Then
				m_State_TX = Value
				NotifyPropertyChanged("State_TX")
			ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(Value) Then
				m_State_TX = Value
				NotifyPropertyChanged("State_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_State_TX) AndAlso _
			 Not Value.Equals(m_State_TX) Then
				m_State_TX = Value
				NotifyPropertyChanged("State_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Held as text, so leading zeros survive and matter: 01234 and 1234 are different values, and
	''' one replacing the other notifies.
	''' </summary>
	Public Property Zip_TX() As String
		Get
			Return m_Zip_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Zip_TX) Then
				m_Zip_TX = Value
				NotifyPropertyChanged("Zip_TX")
			ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(Value) Then
				m_Zip_TX = Value
				NotifyPropertyChanged("Zip_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Zip_TX) AndAlso _
			 Not Value.Equals(m_Zip_TX) Then
				m_Zip_TX = Value
				NotifyPropertyChanged("Zip_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules; an empty string arriving while the field is Nothing leaves it Nothing,
	''' which LoadDataFromDto and GetClone both rely on through these setters.
	''' </summary>
	Public Property Country_TX() As String
		Get
			Return m_Country_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Country_TX) Then
				m_Country_TX = Value
				NotifyPropertyChanged("Country_TX")
			ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(Value) Then
				m_Country_TX = Value
				NotifyPropertyChanged("Country_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Country_TX) AndAlso _
			 Not Value.Equals(m_Country_TX) Then
				m_Country_TX = Value
				NotifyPropertyChanged("Country_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules as the other text columns; only an actual change of content raises the
	''' Name_TX notification.
	''' </summary>
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Name_TX) AndAlso _
			 Not Value.Equals(m_Name_TX) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules; the shipping name is tracked independently of Bill_To_Name_TX, and no
	''' setter copies one into the other.
	''' </summary>
	Public Property Ship_To_Name_TX() As String
		Get
			Return m_Ship_To_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Name_TX) Then
				m_Ship_To_Name_TX = Value
				NotifyPropertyChanged("Ship_To_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Ship_To_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Ship_To_Name_TX = Value
				NotifyPropertyChanged("Ship_To_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Ship_To_Name_TX) AndAlso _
			 Not Value.Equals(m_Ship_To_Name_TX) Then
				m_Ship_To_Name_TX = Value
				NotifyPropertyChanged("Ship_To_Name_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules; the setter compares the whole text, so any added line or character counts
	''' as a change.
	''' </summary>
	Public Property ShipAddress() As String
		Get
			Return m_ShipAddress
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipAddress) Then
				m_ShipAddress = Value
				NotifyPropertyChanged("ShipAddress")
			ElseIf Not String.IsNullOrEmpty(m_ShipAddress) And String.IsNullOrEmpty(Value) Then
				m_ShipAddress = Value
				NotifyPropertyChanged("ShipAddress")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_ShipAddress) AndAlso _
			 Not Value.Equals(m_ShipAddress) Then
				m_ShipAddress = Value
				NotifyPropertyChanged("ShipAddress")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules as City_TX, applied to the shipping city field.
	''' </summary>
	Public Property ShipCity() As String
		Get
			Return m_ShipCity
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipCity) Then
				m_ShipCity = Value
				NotifyPropertyChanged("ShipCity")
			ElseIf Not String.IsNullOrEmpty(m_ShipCity) And String.IsNullOrEmpty(Value) Then
				m_ShipCity = Value
				NotifyPropertyChanged("ShipCity")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_ShipCity) AndAlso _
			 Not Value.Equals(m_ShipCity) Then
				m_ShipCity = Value
				NotifyPropertyChanged("ShipCity")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules; case-sensitive, so a state written in lower case replacing the same
	''' letters in upper case notifies.
	''' </summary>
	Public Property ShipState() As String
		Get
			Return m_ShipState
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipState) Then
				m_ShipState = Value
				NotifyPropertyChanged("ShipState")
			ElseIf Not String.IsNullOrEmpty(m_ShipState) And String.IsNullOrEmpty(Value) Then
				m_ShipState = Value
				NotifyPropertyChanged("ShipState")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_ShipState) AndAlso _
			 Not Value.Equals(m_ShipState) Then
				m_ShipState = Value
				NotifyPropertyChanged("ShipState")
			End If
		End Set
	End Property
	''' <summary>
	''' Same text handling as Zip_TX: leading zeros are kept, and 01234 replacing 1234 is a change.
	''' </summary>
	Public Property ShipZipCode() As String
		Get
			Return m_ShipZipCode
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipZipCode) Then
				m_ShipZipCode = Value
				NotifyPropertyChanged("ShipZipCode")
			ElseIf Not String.IsNullOrEmpty(m_ShipZipCode) And String.IsNullOrEmpty(Value) Then
				m_ShipZipCode = Value
				NotifyPropertyChanged("ShipZipCode")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_ShipZipCode) AndAlso _
			 Not Value.Equals(m_ShipZipCode) Then
				m_ShipZipCode = Value
				NotifyPropertyChanged("ShipZipCode")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules; the last shipping column, and like the others it is copied through this
	''' setter by LoadDataFromDto and GetClone.
	''' </summary>
	Public Property ShipCountry() As String
		Get
			Return m_ShipCountry
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipCountry) Then
				m_ShipCountry = Value
				NotifyPropertyChanged("ShipCountry")
			ElseIf Not String.IsNullOrEmpty(m_ShipCountry) And String.IsNullOrEmpty(Value) Then
				m_ShipCountry = Value
				NotifyPropertyChanged("ShipCountry")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_ShipCountry) AndAlso _
			 Not Value.Equals(m_ShipCountry) Then
				m_ShipCountry = Value
				NotifyPropertyChanged("ShipCountry")
			End If
		End Set
	End Property
	''' <summary>
	''' Decimal value equality applies here too: 5 replacing 5.0 is treated as unchanged and raises
	''' nothing.
	''' </summary>
	Public Property Cust_ID() As Decimal?
		Get
			Return m_Cust_ID
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue And Not m_Cust_ID.HasValue Then
				m_Cust_ID = Value
				NotifyPropertyChanged("Cust_ID")
			ElseIf m_Cust_ID.HasValue And Not Value.HasValue Then
				m_Cust_ID = Value
				NotifyPropertyChanged("Cust_ID")
			ElseIf Value.HasValue AndAlso _
			 m_Cust_ID.HasValue AndAlso _
			 Not Value.Equals(m_Cust_ID) Then
				m_Cust_ID = Value
				NotifyPropertyChanged("Cust_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Held as text rather than a number, so 1 and 01 are different values, and one replacing the
	''' other notifies.
	''' </summary>
	Public Property Cust_Accounting_Link_ID() As String
		Get
			Return m_Cust_Accounting_Link_ID
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_Accounting_Link_ID) Then
				m_Cust_Accounting_Link_ID = Value
				NotifyPropertyChanged("Cust_Accounting_Link_ID")
			ElseIf Not String.IsNullOrEmpty(m_Cust_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
				m_Cust_Accounting_Link_ID = Value
				NotifyPropertyChanged("Cust_Accounting_Link_ID")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Cust_Accounting_Link_ID) AndAlso _
			 Not Value.Equals(m_Cust_Accounting_Link_ID) Then
				m_Cust_Accounting_Link_ID = Value
				NotifyPropertyChanged("Cust_Accounting_Link_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules; like Cust_Accounting_Link_ID it is compared as text, so formatting
	''' differences count as changes.
	''' </summary>
	Public Property Terms_Accounting_Link_ID() As String
		Get
			Return m_Terms_Accounting_Link_ID
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) Then
				m_Terms_Accounting_Link_ID = Value
				NotifyPropertyChanged("Terms_Accounting_Link_ID")
			ElseIf Not String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
				m_Terms_Accounting_Link_ID = Value
				NotifyPropertyChanged("Terms_Accounting_Link_ID")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) AndAlso _
			 Not Value.Equals(m_Terms_Accounting_Link_ID) Then
				m_Terms_Accounting_Link_ID = Value
				NotifyPropertyChanged("Terms_Accounting_Link_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules; the text is stored as given, and only a change of content raises the
	''' Cust_PO_TX notification.
	''' </summary>
	Public Property Cust_PO_TX() As String
		Get
			Return m_Cust_PO_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_PO_TX) Then
				m_Cust_PO_TX = Value
				NotifyPropertyChanged("Cust_PO_TX")
			ElseIf Not String.IsNullOrEmpty(m_Cust_PO_TX) And String.IsNullOrEmpty(Value) Then
				m_Cust_PO_TX = Value
				NotifyPropertyChanged("Cust_PO_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Cust_PO_TX) AndAlso _
			 Not Value.Equals(m_Cust_PO_TX) Then
				m_Cust_PO_TX = Value
				NotifyPropertyChanged("Cust_PO_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' DateTime equality compares ticks only, so a value that differs only in DateTimeKind counts
	''' as unchanged and is not stored.
	''' </summary>
	Public Property Ship_DT() As DateTime?
		Get
			Return m_Ship_DT
		End Get
		Set(ByVal Value As DateTime?)
			If Value.HasValue And Not m_Ship_DT.HasValue Then
				m_Ship_DT = Value
				NotifyPropertyChanged("Ship_DT")
			ElseIf m_Ship_DT.HasValue And Not Value.HasValue Then
				m_Ship_DT = Value
				NotifyPropertyChanged("Ship_DT")
			ElseIf Value.HasValue AndAlso _
			 m_Ship_DT.HasValue AndAlso _
			 Not Value.Equals(m_Ship_DT) Then
				m_Ship_DT = Value
				NotifyPropertyChanged("Ship_DT")
			End If
		End Set
	End Property
	''' <summary>
	''' Same three-way nullable test; clearing an invoice id of 100 to Nothing is stored and
	''' notifies.
	''' </summary>
	Public Property Invoice_ID() As Decimal?
		Get
			Return m_Invoice_ID
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue And Not m_Invoice_ID.HasValue Then
				m_Invoice_ID = Value
				NotifyPropertyChanged("Invoice_ID")
			ElseIf m_Invoice_ID.HasValue And Not Value.HasValue Then
				m_Invoice_ID = Value
				NotifyPropertyChanged("Invoice_ID")
			ElseIf Value.HasValue AndAlso _
			 m_Invoice_ID.HasValue AndAlso _
			 Not Value.Equals(m_Invoice_ID) Then
				m_Invoice_ID = Value
				NotifyPropertyChanged("Invoice_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Same string rules; a note cleared to an empty string is stored as the empty string, while
	''' one cleared to Nothing is stored as Nothing.
	''' </summary>
	Public Property Note_TX() As String
		Get
			Return m_Note_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Note_TX) Then
				m_Note_TX = Value
				NotifyPropertyChanged("Note_TX")
			ElseIf Not String.IsNullOrEmpty(m_Note_TX) And String.IsNullOrEmpty(Value) Then
				m_Note_TX = Value
				NotifyPropertyChanged("Note_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_Note_TX) AndAlso _
			 Not Value.Equals(m_Note_TX) Then
				m_Note_TX = Value
				NotifyPropertyChanged("Note_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' The time of day is part of the comparison: the same date at midnight and at noon differ, so
	''' the second value is stored and notifies.
	''' </summary>
	Public Property Invoice_DT() As DateTime?
		Get
			Return m_Invoice_DT
		End Get
		Set(ByVal Value As DateTime?)
			If Value.HasValue And Not m_Invoice_DT.HasValue Then
				m_Invoice_DT = Value
				NotifyPropertyChanged("Invoice_DT")
			ElseIf m_Invoice_DT.HasValue And Not Value.HasValue Then
				m_Invoice_DT = Value
				NotifyPropertyChanged("Invoice_DT")
			ElseIf Value.HasValue AndAlso _
			 m_Invoice_DT.HasValue AndAlso _
			 Not Value.Equals(m_Invoice_DT) Then
				m_Invoice_DT = Value
				NotifyPropertyChanged("Invoice_DT")
			End If
		End Set
	End Property
	''' <summary>
	''' Text, not a number: 0042 and 42 differ and are both kept exactly as given.
	''' </summary>
	Public Property InvoiceNo_TX() As String
		Get
			Return m_InvoiceNo_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_InvoiceNo_TX) Then
				m_InvoiceNo_TX = Value
				NotifyPropertyChanged("InvoiceNo_TX")
			ElseIf Not String.IsNullOrEmpty(m_InvoiceNo_TX) And String.IsNullOrEmpty(Value) Then
				m_InvoiceNo_TX = Value
				NotifyPropertyChanged("InvoiceNo_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			 Not String.IsNullOrEmpty(m_InvoiceNo_TX) AndAlso _
			 Not Value.Equals(m_InvoiceNo_TX) Then
				m_InvoiceNo_TX = Value
				NotifyPropertyChanged("InvoiceNo_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same three-way nullable test as the other id columns; Nothing means no vendor value is held.
	''' </summary>
	Public Property LinkTo_Vendor_ID() As Decimal?
		Get
			Return m_LinkTo_Vendor_ID
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue And Not m_LinkTo_Vendor_ID.HasValue Then
				m_LinkTo_Vendor_ID = Value
				NotifyPropertyChanged("LinkTo_Vendor_ID")
			ElseIf m_LinkTo_Vendor_ID.HasValue And Not Value.HasValue Then
				m_LinkTo_Vendor_ID = Value
				NotifyPropertyChanged("LinkTo_Vendor_ID")
			ElseIf Value.HasValue AndAlso _
			 m_LinkTo_Vendor_ID.HasValue AndAlso _
			 Not Value.Equals(m_LinkTo_Vendor_ID) Then
				m_LinkTo_Vendor_ID = Value
				NotifyPropertyChanged("LinkTo_Vendor_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Same three-way nullable test; for example, 2 replaced by 3 notifies, and 3 replaced by 3
	''' does not.
	''' </summary>
	Public Property Store_ID() As Decimal?
		Get
			Return m_Store_ID
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue And Not m_Store_ID.HasValue Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf Value.HasValue AndAlso _
			 m_Store_ID.HasValue AndAlso _
			 Not Value.Equals(m_Store_ID) Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' The last column setter; it follows the same three-way nullable test as the other Decimal?
	''' columns.
	''' </summary>
	Public Property House_Charge_Pymt_ID() As Decimal?
		Get
			Return m_House_Charge_Pymt_ID
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue And Not m_House_Charge_Pymt_ID.HasValue Then
				m_House_Charge_Pymt_ID = Value
				NotifyPropertyChanged("House_Charge_Pymt_ID")
			ElseIf m_House_Charge_Pymt_ID.HasValue And Not Value.HasValue Then
				m_House_Charge_Pymt_ID = Value
				NotifyPropertyChanged("House_Charge_Pymt_ID")
			ElseIf Value.HasValue AndAlso _
			 m_House_Charge_Pymt_ID.HasValue AndAlso _
			 Not Value.Equals(m_House_Charge_Pymt_ID) Then
				m_House_Charge_Pymt_ID = Value
				NotifyPropertyChanged("House_Charge_Pymt_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' The Original properties are read-only views of the accepted copies. Comparing, for example,
	''' OriginalAmnt_NR with Amnt_NR shows whether a column moved since the last AcceptChanges; all
	''' of them read Nothing before that first runs.
	''' </summary>
	Public ReadOnly Property OriginalDebit_Accounting_Item_ID() As Decimal?
		Get
			Return m_OrgDebit_Accounting_Item_ID
		End Get
	End Property
	Public ReadOnly Property OriginalAmnt_NR() As Decimal?
		Get
			Return m_OrgAmnt_NR
		End Get
	End Property
	Public ReadOnly Property OriginalAccounting_Batch_ID() As Decimal?
		Get
			Return m_OrgAccounting_Batch_ID
		End Get
	End Property
	Public ReadOnly Property OriginalImported_YN() As String
		Get
			Return m_OrgImported_YN
		End Get
	End Property
	Public ReadOnly Property OriginalDebit_Item_TX() As String
		Get
			Return m_OrgDebit_Item_TX
		End Get
	End Property
	Public ReadOnly Property OriginalDebit_Item_Name_TX() As String
		Get
			Return m_OrgDebit_Item_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As Decimal?
		Get
			Return m_OrgDebit_Accounting_Dept_ID
		End Get
	End Property
	Public ReadOnly Property OriginalAccounting_List_TX() As String
		Get
			Return m_OrgAccounting_List_TX
		End Get
	End Property
	Public ReadOnly Property OriginalBill_To_Name_TX() As String
		Get
			Return m_OrgBill_To_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalAddress_TX() As String
		Get
			Return m_OrgAddress_TX
		End Get
	End Property
	Public ReadOnly Property OriginalCity_TX() As String
		Get
			Return m_OrgCity_TX
		End Get
	End Property
	Public ReadOnly Property OriginalState_TX() As String
		Get
			Return m_OrgState_TX
		End Get
	End Property
	Public ReadOnly Property OriginalZip_TX() As String
		Get
			Return m_OrgZip_TX
		End Get
	End Property
	Public ReadOnly Property OriginalCountry_TX() As String
		Get
			Return m_OrgCountry_TX
		End Get
	End Property
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property
	Public ReadOnly Property OriginalShip_To_Name_TX() As String
		Get
			Return m_OrgShip_To_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalShipAddress() As String
		Get
			Return m_OrgShipAddress
		End Get
	End Property
	Public ReadOnly Property OriginalShipCity() As String
		Get
			Return m_OrgShipCity
		End Get
	End Property
	Public ReadOnly Property OriginalShipState() As String
		Get
			Return m_OrgShipState
		End Get
	End Property
	Public ReadOnly Property OriginalShipZipCode() As String
		Get
			Return m_OrgShipZipCode
		End Get
	End Property
	Public ReadOnly Property OriginalShipCountry() As String
		Get
			Return m_OrgShipCountry
		End Get
	End Property
	Public ReadOnly Property OriginalCust_ID() As Decimal?
		Get
			Return m_OrgCust_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCust_Accounting_Link_ID() As String
		Get
			Return m_OrgCust_Accounting_Link_ID
		End Get
	End Property
	Public ReadOnly Property OriginalTerms_Accounting_Link_ID() As String
		Get
			Return m_OrgTerms_Accounting_Link_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCust_PO_TX() As String
		Get
			Return m_OrgCust_PO_TX
		End Get
	End Property
	''' <summary>
	''' DateTime? accepted copies are stored as the value last accepted, so a Ship_DT change made
	''' after AcceptChanges shows here as the earlier date.
	''' </summary>
	Public ReadOnly Property OriginalShip_DT() As DateTime?
		Get
			Return m_OrgShip_DT
		End Get
	End Property
	Public ReadOnly Property OriginalInvoice_ID() As Decimal?
		Get
			Return m_OrgInvoice_ID
		End Get
	End Property
	Public ReadOnly Property OriginalNote_TX() As String
		Get
			Return m_OrgNote_TX
		End Get
	End Property
	Public ReadOnly Property OriginalInvoice_DT() As DateTime?
		Get
			Return m_OrgInvoice_DT
		End Get
	End Property
	Public ReadOnly Property OriginalInvoiceNo_TX() As String
		Get
			Return m_OrgInvoiceNo_TX
		End Get
	End Property
	Public ReadOnly Property OriginalLinkTo_Vendor_ID() As Decimal?
		Get
			Return m_OrgLinkTo_Vendor_ID
		End Get
	End Property
	Public ReadOnly Property OriginalStore_ID() As Decimal?
		Get
			Return m_OrgStore_ID
		End Get
	End Property
	''' <summary>
	''' Last accepted copy; as with the others, it changes only when AcceptChanges runs, not when
	''' the current value or the edit snapshot changes.
	''' </summary>
	Public ReadOnly Property OriginalHouse_Charge_Pymt_ID() As Decimal?
		Get
			Return m_OrgHouse_Charge_Pymt_ID
		End Get
	End Property
#End Region
#Region "Data Transport Methods and Properties"
	''' <summary>
	''' Returns Nothing for every instance, so no key value can be obtained from this object through
	''' PkId.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Nothing
		End Get
	End Property
	''' <summary>
	''' The short form always accepts the loaded values, so afterwards each Original property equals
	''' the value just loaded.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_AccountingHouseCharge)
		LoadDataFromDto(dto, True)
	End Sub
	Public Sub LoadDataFromDto(ByVal dto As dtoV_AccountingHouseCharge, ByVal Accept As Boolean)
		' StartDataLoad and EndDataLoad bracket the setter calls, and the base class decides what
		' happens between them. A Nothing dto fails at its first member read, after StartDataLoad
		' has run but before EndDataLoad.
		StartDataLoad()
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		' IsDeleted comes from the DTO as is; the later GetDto sends it back unchanged unless
		' something sets it in between.
		Me.IsDeleted = dto.IsDeleted
		' Values go through the setters, so their rules apply: an empty string from the DTO
		' landing on a field that holds Nothing leaves Nothing, and reloading a row that already
		' has values only stores and notifies for the columns that actually differ.
		Me.Debit_Accounting_Item_ID = dto.Debit_Accounting_Item_ID
		Me.Amnt_NR = dto.Amnt_NR
		Me.Accounting_Batch_ID = dto.Accounting_Batch_ID
		Me.Imported_YN = dto.Imported_YN
		Me.Debit_Item_TX = dto.Debit_Item_TX
		Me.Debit_Item_Name_TX = dto.Debit_Item_Name_TX
		Me.Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
		Me.Accounting_List_TX = dto.Accounting_List_TX
		Me.Bill_To_Name_TX = dto.Bill_To_Name_TX
		Me.Address_TX = dto.Address_TX
		Me.City_TX = dto.City_TX
		Me.State_TX = dto.State_TX
		Me.Zip_TX = dto.Zip_TX
		Me.Country_TX = dto.Country_TX
		Me.Name_TX = dto.Name_TX
		Me.Ship_To_Name_TX = dto.Ship_To_Name_TX
		Me.ShipAddress = dto.ShipAddress
		Me.ShipCity = dto.ShipCity
		Me.ShipState = dto.ShipState
		Me.ShipZipCode = dto.ShipZipCode
		Me.ShipCountry = dto.ShipCountry
		Me.Cust_ID = dto.Cust_ID
		Me.Cust_Accounting_Link_ID = dto.Cust_Accounting_Link_ID
		Me.Terms_Accounting_Link_ID = dto.Terms_Accounting_Link_ID
		Me.Cust_PO_TX = dto.Cust_PO_TX
		Me.Ship_DT = dto.Ship_DT
		Me.Invoice_ID = dto.Invoice_ID
		Me.Note_TX = dto.Note_TX
		Me.Invoice_DT = dto.Invoice_DT
		Me.InvoiceNo_TX = dto.InvoiceNo_TX
		Me.LinkTo_Vendor_ID = dto.LinkTo_Vendor_ID
		Me.Store_ID = dto.Store_ID
		Me.House_Charge_Pymt_ID = dto.House_Charge_Pymt_ID
		EndDataLoad()
		' With Accept False the accepted copies keep their earlier values, so Original and current
		' may differ afterwards, e.g. OriginalAmnt_NR 25 against a loaded Amnt_NR of 40.
		If Accept Then AcceptChanges()
		' Runs last, after this row's own columns are loaded and, when requested, accepted.
		LoadDataInChildDtos()
	End Sub
	''' <summary>
	''' Builds a new DTO from the current values on each call and stores it in m_Dto; the same
	''' instance is returned to the caller.
	''' </summary>
	Public Function GetDto() As dtoV_AccountingHouseCharge
		' Create instance of Dto 
		m_Dto = New dtoV_AccountingHouseCharge
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' IsInserted takes precedence over HasChanges, so an inserted row goes out with only
		' IsInserted set; a row with neither flag leaves both DTO flags at their defaults.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			m_Dto.HasChanges = True
		End If
		' Values are read through the getters, so the DTO carries the current values, including
		' uncommitted edits, rather than the accepted copies.
		m_Dto.Debit_Accounting_Item_ID = Me.Debit_Accounting_Item_ID
		m_Dto.Amnt_NR = Me.Amnt_NR
		m_Dto.Accounting_Batch_ID = Me.Accounting_Batch_ID
		m_Dto.Imported_YN = Me.Imported_YN
		m_Dto.Debit_Item_TX = Me.Debit_Item_TX
		m_Dto.Debit_Item_Name_TX = Me.Debit_Item_Name_TX
		m_Dto.Debit_Accounting_Dept_ID = Me.Debit_Accounting_Dept_ID
		m_Dto.Accounting_List_TX = Me.Accounting_List_TX
		m_Dto.Bill_To_Name_TX = Me.Bill_To_Name_TX
		m_Dto.Address_TX = Me.Address_TX
		m_Dto.City_TX = Me.City_TX
		m_Dto.State_TX = Me.State_TX
		m_Dto.Zip_TX = Me.Zip_TX
		m_Dto.Country_TX = Me.Country_TX
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Ship_To_Name_TX = Me.Ship_To_Name_TX
		m_Dto.ShipAddress = Me.ShipAddress
		m_Dto.ShipCity = Me.ShipCity
		m_Dto.ShipState = Me.ShipState
		m_Dto.ShipZipCode = Me.ShipZipCode
		m_Dto.ShipCountry = Me.ShipCountry
		m_Dto.Cust_ID = Me.Cust_ID
		m_Dto.Cust_Accounting_Link_ID = Me.Cust_Accounting_Link_ID
		m_Dto.Terms_Accounting_Link_ID = Me.Terms_Accounting_Link_ID
		m_Dto.Cust_PO_TX = Me.Cust_PO_TX
		m_Dto.Ship_DT = Me.Ship_DT
		m_Dto.Invoice_ID = Me.Invoice_ID
		m_Dto.Note_TX = Me.Note_TX
		m_Dto.Invoice_DT = Me.Invoice_DT
		m_Dto.InvoiceNo_TX = Me.InvoiceNo_TX
		m_Dto.LinkTo_Vendor_ID = Me.LinkTo_Vendor_ID
		m_Dto.Store_ID = Me.Store_ID
		m_Dto.House_Charge_Pymt_ID = Me.House_Charge_Pymt_ID
		' Child DTOs are gathered after every column is filled, and the return value is the same
		' m_Dto instance.
		GetChildDtos()
		GetDto = m_Dto
	End Function
#End Region
#Region "    Data Cloning Methods"
	''' <summary>
	''' Returns an independent copy of the current column values with its own identity.
	''' </summary>
	Public Function GetClone() As V_AccountingHouseCharge
		' The parameterless constructor runs first, then the initializer calls each setter, so
		' notifications fire on the clone, and a source empty string arrives as Nothing because
		' the setter ignores that move. A new GUID is made, and IsDeleted, ParentList and the
		' accepted copies are not taken from the source, so the clone's Original properties are
		' not set from this row.
		Return New V_AccountingHouseCharge() With {.DtoGUID = Guid.NewGuid, _
		.Debit_Accounting_Item_ID = Me.Debit_Accounting_Item_ID, _
		.Amnt_NR = Me.Amnt_NR, _
		.Accounting_Batch_ID = Me.Accounting_Batch_ID, _
		.Imported_YN = Me.Imported_YN, _
		.Debit_Item_TX = Me.Debit_Item_TX, _
		.Debit_Item_Name_TX = Me.Debit_Item_Name_TX, _
		.Debit_Accounting_Dept_ID = Me.Debit_Accounting_Dept_ID, _
		.Accounting_List_TX = Me.Accounting_List_TX, _
		.Bill_To_Name_TX = Me.Bill_To_Name_TX, _
		.Address_TX = Me.Address_TX, _
		.City_TX = Me.City_TX, _
		.State_TX = Me.State_TX, _
		.Zip_TX = Me.Zip_TX, _
		.Country_TX = Me.Country_TX, _
		.Name_TX = Me.Name_TX, _
		.Ship_To_Name_TX = Me.Ship_To_Name_TX, _
		.ShipAddress = Me.ShipAddress, _
		.ShipCity = Me.ShipCity, _
		.ShipState = Me.ShipState, _
		.ShipZipCode = Me.ShipZipCode, _
		.ShipCountry = Me.ShipCountry, _
		.Cust_ID = Me.Cust_ID, _
		.Cust_Accounting_Link_ID = Me.Cust_Accounting_Link_ID, _
		.Terms_Accounting_Link_ID = Me.Terms_Accounting_Link_ID, _
		.Cust_PO_TX = Me.Cust_PO_TX, _
		.Ship_DT = Me.Ship_DT, _
		.Invoice_ID = Me.Invoice_ID, _
		.Note_TX = Me.Note_TX, _
		.Invoice_DT = Me.Invoice_DT, _
		.InvoiceNo_TX = Me.InvoiceNo_TX, _
		.LinkTo_Vendor_ID = Me.LinkTo_Vendor_ID, _
		.Store_ID = Me.Store_ID, _
		.House_Charge_Pymt_ID = Me.House_Charge_Pymt_ID}
	End Function
#End Region
End Class
