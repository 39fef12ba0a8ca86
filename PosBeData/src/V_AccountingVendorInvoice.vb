' Represents one vendor-invoice record as an editable, change-notifying business object built on
' GalriVik.BaseBizDataObject. Each column is held three times: the live value, an Old copy taken
' when an edit begins, and an Org copy taken when changes are accepted. Data normally arrives
' through LoadDataFromDto, which runs each column through its property setter between
' StartDataLoad and EndDataLoad. By default it then calls AcceptChanges, so the Original*
' properties match what was loaded. BeginEdit and CancelEdit use the Old copies to roll back an
' edit, and GetDto and GetClone copy the live values out into a fresh DTO or a fresh object.
Option Strict On
Option Explicit On

Imports PosCommon

Partial Public Class V_AccountingVendorInvoice
	Inherits GalriVik.BaseBizDataObject

	''' <summary>
	''' Identifier that travels between this object and its DTO. LoadDataFromDto sets it from the
	''' DTO and GetDto writes it back. The field-by-field constructor does not set it, and GetClone
	''' does not copy it.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Last DTO this object handled. LoadDataFromDto stores the one passed in, and GetDto replaces
	''' it with the one it builds, so it refers to whichever of those two calls ran most recently.
	''' </summary>
	Private m_Dto As dtoV_AccountingVendorInvoice
	''' <summary>
	''' Live column values, read and written through the public properties below. The field-by-field
	''' constructor and CancelEdit write these fields directly, which skips the setters' change
	''' checks and notifications.
	''' </summary>
	Private m_Debit_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_Debit_Accounting_Item_ID As System.Nullable(Of Decimal)
	Private m_Amnt_NR As System.Nullable(Of Decimal)
	Private m_Accounting_Batch_ID As System.Nullable(Of Decimal)
	Private m_Imported_YN As String
	Private m_Debit_Account_TX As String
	Private m_Debit_Name_TX As String
	Private m_Debit_Item_TX As String
	Private m_Debit_Item_Name_TX As String
	Private m_Debit_Accounting_Dept_ID As System.Nullable(Of Decimal)
	Private m_Debit_Dept_TX As String
	Private m_Vendor_Invoice_ID As System.Nullable(Of Decimal)
	Private m_Ref_Terms_ID As System.Nullable(Of Decimal)
	Private m_Remit_To_Name_TX As String
	Private m_Remit_To_Address_ID As System.Nullable(Of Decimal)
	Private m_Comments_TX As String
	Private m_Due_DT As System.Nullable(Of Date)
	Private m_Vendor_PO_TX As String
	Private m_Invoice_DT As System.Nullable(Of Date)
	Private m_Vendor_ID As System.Nullable(Of Decimal)
	Private m_Accounting_Link_ID As String
	Private m_Address_TX As String
	Private m_City_TX As String
	Private m_State_TX As String
	Private m_Zip_TX As String
	Private m_Country_TX As String
	Private m_Name_TX As String
	Private m_Terms_Accounting_Link_ID As String
	Private m_Vendor_Invoice_No_TX As String
	
	''' <summary>
	''' Edit snapshot, filled by BeginEdit only on the first call of an edit and copied back by
	''' CancelEdit. Outside an edit these still hold whatever the last BeginEdit captured.
	''' </summary>
	Private m_OldDebit_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_OldDebit_Accounting_Item_ID As System.Nullable(Of Decimal)
	Private m_OldAmnt_NR As System.Nullable(Of Decimal)
	Private m_OldAccounting_Batch_ID As System.Nullable(Of Decimal)
	Private m_OldImported_YN As String
	Private m_OldDebit_Account_TX As String
	Private m_OldDebit_Name_TX As String
	Private m_OldDebit_Item_TX As String
	Private m_OldDebit_Item_Name_TX As String
	Private m_OldDebit_Accounting_Dept_ID As System.Nullable(Of Decimal)
	Private m_OldDebit_Dept_TX As String
	Private m_OldVendor_Invoice_ID As System.Nullable(Of Decimal)
	Private m_OldRef_Terms_ID As System.Nullable(Of Decimal)
	Private m_OldRemit_To_Name_TX As String
	Private m_OldRemit_To_Address_ID As System.Nullable(Of Decimal)
	Private m_OldComments_TX As String
	Private m_OldDue_DT As System.Nullable(Of Date)
	Private m_OldVendor_PO_TX As String
	Private m_OldInvoice_DT As System.Nullable(Of Date)
	Private m_OldVendor_ID As System.Nullable(Of Decimal)
	Private m_OldAccounting_Link_ID As String
	Private m_OldAddress_TX As String
	Private m_OldCity_TX As String
	Private m_OldState_TX As String
	Private m_OldZip_TX As String
	Private m_OldCountry_TX As String
	Private m_OldName_TX As String
	Private m_OldTerms_Accounting_Link_ID As String
	Private m_OldVendor_Invoice_No_TX As String
	
	''' <summary>
	''' Acceptance snapshot, exposed read-only through the Original* properties so callers can
	''' compare live values with the last accepted state. In this class only AcceptChanges writes
	''' these fields.
	''' </summary>
	Private m_OrgDebit_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_OrgDebit_Accounting_Item_ID As System.Nullable(Of Decimal)
	Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
	Private m_OrgAccounting_Batch_ID As System.Nullable(Of Decimal)
	Private m_OrgImported_YN As String
	Private m_OrgDebit_Account_TX As String
	Private m_OrgDebit_Name_TX As String
	Private m_OrgDebit_Item_TX As String
	Private m_OrgDebit_Item_Name_TX As String
	Private m_OrgDebit_Accounting_Dept_ID As System.Nullable(Of Decimal)
	Private m_OrgDebit_Dept_TX As String
	Private m_OrgVendor_Invoice_ID As System.Nullable(Of Decimal)
	Private m_OrgRef_Terms_ID As System.Nullable(Of Decimal)
	Private m_OrgRemit_To_Name_TX As String
	Private m_OrgRemit_To_Address_ID As System.Nullable(Of Decimal)
	Private m_OrgComments_TX As String
	Private m_OrgDue_DT As System.Nullable(Of Date)
	Private m_OrgVendor_PO_TX As String
	Private m_OrgInvoice_DT As System.Nullable(Of Date)
	Private m_OrgVendor_ID As System.Nullable(Of Decimal)
	Private m_OrgAccounting_Link_ID As String
	Private m_OrgAddress_TX As String
	Private m_OrgCity_TX As String
	Private m_OrgState_TX As String
	Private m_OrgZip_TX As String
	Private m_OrgCountry_TX As String
	Private m_OrgName_TX As String
	Private m_OrgTerms_Accounting_Link_ID As String
	Private m_OrgVendor_Invoice_No_TX As String
	
	''' <summary>
	''' Collection that holds this object, if any. CancelEdit uses it to drop a still-new object,
	''' and GetClone does not carry it over to the copy. Being Friend, it can also be set directly
	''' by code in the same assembly, not only through ParentList.
	''' </summary>
	Friend m_ParentList As V_AccountingVendorInvoiceCollection
	
	''' <summary>
	''' Parameterless constructor, also used by GetClone. Unlike the field-by-field constructor
	''' below, it calls LoadNew after the base constructor.
	''' </summary>
	Public Sub New()
		
		MyBase.New()
		
		LoadNew()
		
	End Sub
	
	''' <summary>
	''' Builds an object from one value per column. The values are stored straight into the live
	''' fields in parameter order. Because no setter runs, no property-change notification is raised
	''' and LoadNew is not called. The Org snapshot is also left empty, so every Original* property
	''' reads Nothing until AcceptChanges runs.
	''' </summary>
	Public Sub New	( _
		ByVal nDebit_Accounting_Account_ID As System.Nullable(Of Decimal), _
		ByVal nDebit_Accounting_Item_ID As System.Nullable(Of Decimal), _
		ByVal nAmnt_NR As System.Nullable(Of Decimal), _
		ByVal nAccounting_Batch_ID As System.Nullable(Of Decimal), _
		ByVal nImported_YN As String, _
		ByVal nDebit_Account_TX As String, _
		ByVal nDebit_Name_TX As String, _
		ByVal nDebit_Item_TX As String, _
		ByVal nDebit_Item_Name_TX As String, _
		ByVal nDebit_Accounting_Dept_ID As System.Nullable(Of Decimal), _
		ByVal nDebit_Dept_TX As String, _
		ByVal nVendor_Invoice_ID As System.Nullable(Of Decimal), _
		ByVal nRef_Terms_ID As System.Nullable(Of Decimal), _
		ByVal nRemit_To_Name_TX As String, _
		ByVal nRemit_To_Address_ID As System.Nullable(Of Decimal), _
		ByVal nComments_TX As String, _
		ByVal nDue_DT As System.Nullable(Of Date), _
		ByVal nVendor_PO_TX As String, _
		ByVal nInvoice_DT As System.Nullable(Of Date), _
		ByVal nVendor_ID As System.Nullable(Of Decimal), _
		ByVal nAccounting_Link_ID As String, _
		ByVal nAddress_TX As String, _
		ByVal nCity_TX As String, _
		ByVal nState_TX As String, _
		ByVal nZip_TX As String, _
		ByVal nCountry_TX As String, _
		ByVal nName_TX As String, _
		ByVal nTerms_Accounting_Link_ID As String, _
		ByVal nVendor_Invoice_No_TX As String _
		)
		
		MyBase.New()
		
		' Values are stored exactly as given, including "" and Nothing, because the setters'
		' empty-string rule is not applied on this path.
		m_Debit_Accounting_Account_ID = nDebit_Accounting_Account_ID
		m_Debit_Accounting_Item_ID = nDebit_Accounting_Item_ID
		m_Amnt_NR = nAmnt_NR
		m_Accounting_Batch_ID = nAccounting_Batch_ID
		m_Imported_YN = nImported_YN
		m_Debit_Account_TX = nDebit_Account_TX
		m_Debit_Name_TX = nDebit_Name_TX
		m_Debit_Item_TX = nDebit_Item_TX
		m_Debit_Item_Name_TX = nDebit_Item_Name_TX
		m_Debit_Accounting_Dept_ID = nDebit_Accounting_Dept_ID
		m_Debit_Dept_TX = nDebit_Dept_TX
		m_Vendor_Invoice_ID = nVendor_Invoice_ID
		m_Ref_Terms_ID = nRef_Terms_ID
		m_Remit_To_Name_TX = nRemit_To_Name_TX
		m_Remit_To_Address_ID = nRemit_To_Address_ID
		m_Comments_TX = nComments_TX
		m_Due_DT = nDue_DT
		m_Vendor_PO_TX = nVendor_PO_TX
		m_Invoice_DT = nInvoice_DT
		m_Vendor_ID = nVendor_ID
		m_Accounting_Link_ID = nAccounting_Link_ID
		m_Address_TX = nAddress_TX
		m_City_TX = nCity_TX
		m_State_TX = nState_TX
		m_Zip_TX = nZip_TX
		m_Country_TX = nCountry_TX
		m_Name_TX = nName_TX
		m_Terms_Accounting_Link_ID = nTerms_Accounting_Link_ID
		m_Vendor_Invoice_No_TX = nVendor_Invoice_No_TX
	End Sub
	
	''' <summary>
	''' Gives outside code read and write access to the owning collection. The setter only stores
	''' the reference; it neither adds this object to the new list nor removes it from the old one.
	''' </summary>
	Public Property ParentList() As V_AccountingVendorInvoiceCollection
		Get
			Return m_ParentList
		End Get
		Set
			m_ParentList = Value
		End Set
	End Property
	
	
	' AcceptChanges - marks object as not new and not modified
	Public Overrides Sub AcceptChanges()
		
		' Copies every live value into its Org twin before the base AcceptChanges runs, so the
		' Original* properties report the values as they stood at acceptance.
		m_OrgDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
		m_OrgDebit_Accounting_Item_ID = m_Debit_Accounting_Item_ID
		m_OrgAmnt_NR = m_Amnt_NR
		m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
		m_OrgImported_YN = m_Imported_YN
		m_OrgDebit_Account_TX = m_Debit_Account_TX
		m_OrgDebit_Name_TX = m_Debit_Name_TX
		m_OrgDebit_Item_TX = m_Debit_Item_TX
		m_OrgDebit_Item_Name_TX = m_Debit_Item_Name_TX
		m_OrgDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
		m_OrgDebit_Dept_TX = m_Debit_Dept_TX
		m_OrgVendor_Invoice_ID = m_Vendor_Invoice_ID
		m_OrgRef_Terms_ID = m_Ref_Terms_ID
		m_OrgRemit_To_Name_TX = m_Remit_To_Name_TX
		m_OrgRemit_To_Address_ID = m_Remit_To_Address_ID
		m_OrgComments_TX = m_Comments_TX
		m_OrgDue_DT = m_Due_DT
		m_OrgVendor_PO_TX = m_Vendor_PO_TX
		m_OrgInvoice_DT = m_Invoice_DT
		m_OrgVendor_ID = m_Vendor_ID
		m_OrgAccounting_Link_ID = m_Accounting_Link_ID
		m_OrgAddress_TX = m_Address_TX
		m_OrgCity_TX = m_City_TX
		m_OrgState_TX = m_State_TX
		m_OrgZip_TX = m_Zip_TX
		m_OrgCountry_TX = m_Country_TX
		m_OrgName_TX = m_Name_TX
		m_OrgTerms_Accounting_Link_ID = m_Terms_Accounting_Link_ID
		m_OrgVendor_Invoice_No_TX = m_Vendor_Invoice_No_TX
		
		MyBase.AcceptChanges()
		
	End Sub
	
	''' <summary>
	''' Starts an edit by saving the live values into the Old fields. Further calls while an edit is
	''' open do not retake the snapshot, so a nested BeginEdit keeps the values from the first call.
	''' </summary>
	Public Overrides Sub BeginEdit()
		
		If Not m_Editing Then
			m_OldDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
			m_OldDebit_Accounting_Item_ID = m_Debit_Accounting_Item_ID
			m_OldAmnt_NR = m_Amnt_NR
			m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
			m_OldImported_YN = m_Imported_YN
			m_OldDebit_Account_TX = m_Debit_Account_TX
			m_OldDebit_Name_TX = m_Debit_Name_TX
			m_OldDebit_Item_TX = m_Debit_Item_TX
			m_OldDebit_Item_Name_TX = m_Debit_Item_Name_TX
			m_OldDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
			m_OldDebit_Dept_TX = m_Debit_Dept_TX
			m_OldVendor_Invoice_ID = m_Vendor_Invoice_ID
			m_OldRef_Terms_ID = m_Ref_Terms_ID
			m_OldRemit_To_Name_TX = m_Remit_To_Name_TX
			m_OldRemit_To_Address_ID = m_Remit_To_Address_ID
			m_OldComments_TX = m_Comments_TX
			m_OldDue_DT = m_Due_DT
			m_OldVendor_PO_TX = m_Vendor_PO_TX
			m_OldInvoice_DT = m_Invoice_DT
			m_OldVendor_ID = m_Vendor_ID
			m_OldAccounting_Link_ID = m_Accounting_Link_ID
			m_OldAddress_TX = m_Address_TX
			m_OldCity_TX = m_City_TX
			m_OldState_TX = m_State_TX
			m_OldZip_TX = m_Zip_TX
			m_OldCountry_TX = m_Country_TX
			m_OldName_TX = m_Name_TX
			m_OldTerms_Accounting_Link_ID = m_Terms_Accounting_Link_ID
			m_OldVendor_Invoice_No_TX = m_Vendor_Invoice_No_TX
			
		End If
		
		' Set after the copy, so the guard above is true only for the first call of an edit. It
		' stays True until something clears it, such as CancelEdit.
		m_Editing = True
	End Sub
	
	''' <summary>
	''' Rolls back an open edit by copying the Old values straight into the live fields. The setters
	''' are bypassed, so no property-change notification is raised for the restored values.
	''' </summary>
	Public Overrides Sub CancelEdit()
		
		' Without an open edit the values are left alone. Otherwise a CancelEdit with no BeginEdit
		' would restore a stale snapshot left over from an earlier edit.
		If m_Editing Then
			m_Debit_Accounting_Account_ID = m_OldDebit_Accounting_Account_ID
			m_Debit_Accounting_Item_ID = m_OldDebit_Accounting_Item_ID
			m_Amnt_NR = m_OldAmnt_NR
			m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
			m_Imported_YN = m_OldImported_YN
			m_Debit_Account_TX = m_OldDebit_Account_TX
			m_Debit_Name_TX = m_OldDebit_Name_TX
			m_Debit_Item_TX = m_OldDebit_Item_TX
			m_Debit_Item_Name_TX = m_OldDebit_Item_Name_TX
			m_Debit_Accounting_Dept_ID = m_OldDebit_Accounting_Dept_ID
			m_Debit_Dept_TX = m_OldDebit_Dept_TX
			m_Vendor_Invoice_ID = m_OldVendor_Invoice_ID
			m_Ref_Terms_ID = m_OldRef_Terms_ID
			m_Remit_To_Name_TX = m_OldRemit_To_Name_TX
			m_Remit_To_Address_ID = m_OldRemit_To_Address_ID
			m_Comments_TX = m_OldComments_TX
			m_Due_DT = m_OldDue_DT
			m_Vendor_PO_TX = m_OldVendor_PO_TX
			m_Invoice_DT = m_OldInvoice_DT
			m_Vendor_ID = m_OldVendor_ID
			m_Accounting_Link_ID = m_OldAccounting_Link_ID
			m_Address_TX = m_OldAddress_TX
			m_City_TX = m_OldCity_TX
			m_State_TX = m_OldState_TX
			m_Zip_TX = m_OldZip_TX
			m_Country_TX = m_OldCountry_TX
			m_Name_TX = m_OldName_TX
			m_Terms_Accounting_Link_ID = m_OldTerms_Accounting_Link_ID
			m_Vendor_Invoice_No_TX = m_OldVendor_Invoice_No_TX
			
		End If
		
		' Separately from the rollback, a still-new object that sits in a collection is removed
		' from it, so cancelling a freshly added row discards that row. This check runs even when
		' no edit was open.
		If m_NewObject And Not m_ParentList Is Nothing Then
			m_ParentList.Remove(Me)
		End If
		
		' Cleared last, after any removal from the parent list, so the next BeginEdit takes a
		' fresh snapshot.
		m_Editing = False
	End Sub
	
	''' <summary>
	''' A plain pass-through with no change check and no notification, unlike the column properties
	''' below.
	''' </summary>
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set
			m_DtoGUID = value
		End Set
	End Property
	
	''' <summary>
	''' Nullable column property; the other numeric and date columns repeat this pattern. The getter
	''' returns Nothing when the field is empty and otherwise the stored value unchanged. The setter
	''' stores and notifies only on a real change: empty to a value, a value to empty, or one value
	''' to a different one. Assigning the same value, or Nothing onto Nothing, does nothing.
	''' </summary>
	Public Property Debit_Accounting_Account_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Debit_Accounting_Account_ID.HasValue Then Return Nothing
			Return CType(m_Debit_Accounting_Account_ID.Value, System.Nullable(Of Decimal))
		End Get
		Set
			' Example: with the field empty, assigning 5 takes this branch and notifies. Assigning
			' 5 again fails all three tests, so nothing is stored and no notification is raised.
			If value.HasValue And m_Debit_Accounting_Account_ID.HasValue = False Then
				m_Debit_Accounting_Account_ID = value
				NotifyPropertyChanged("Debit_Accounting_Account_ID")
			ElseIf m_Debit_Accounting_Account_ID.HasValue And value.HasValue = False Then
				m_Debit_Accounting_Account_ID = value
				NotifyPropertyChanged("Debit_Accounting_Account_ID")
			ElseIf value.HasValue AndAlso m_Debit_Accounting_Account_ID.HasValue AndAlso Not value.Equals(m_Debit_Accounting_Account_ID) Then
				' Nullable Equals compares the underlying values, so this branch runs only when
				' both sides hold a value and those values differ.
				m_Debit_Accounting_Account_ID = value
				NotifyPropertyChanged("Debit_Accounting_Account_ID")
			End If
		End Set
	End Property
	
	Public Property Debit_Accounting_Item_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Debit_Accounting_Item_ID.HasValue Then Return Nothing
			Return CType(m_Debit_Accounting_Item_ID.Value, System.Nullable(Of Decimal))
		End Get
		Set
			If value.HasValue And m_Debit_Accounting_Item_ID.HasValue = False Then
				m_Debit_Accounting_Item_ID = value
				NotifyPropertyChanged("Debit_Accounting_Item_ID")
			ElseIf m_Debit_Accounting_Item_ID.HasValue And value.HasValue = False Then
				m_Debit_Accounting_Item_ID = value
				NotifyPropertyChanged("Debit_Accounting_Item_ID")
			ElseIf value.HasValue AndAlso m_Debit_Accounting_Item_ID.HasValue AndAlso Not value.Equals(m_Debit_Accounting_Item_ID) Then
				m_Debit_Accounting_Item_ID = value
				NotifyPropertyChanged("Debit_Accounting_Item_ID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same change rule as above. Decimal equality ignores scale, so setting 12.50 when the field
	''' holds 12.5 counts as no change: the field keeps 12.5 and no notification is raised.
	''' </summary>
	Public Property Amnt_NR() As System.Nullable(Of Decimal)
		Get
			If Not m_Amnt_NR.HasValue Then Return Nothing
			Return CType(m_Amnt_NR.Value, System.Nullable(Of Decimal))
		End Get
		Set
			If value.HasValue And m_Amnt_NR.HasValue = False Then
				m_Amnt_NR = value
				NotifyPropertyChanged("Amnt_NR")
			ElseIf m_Amnt_NR.HasValue And value.HasValue = False Then
				m_Amnt_NR = value
				NotifyPropertyChanged("Amnt_NR")
			ElseIf value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR) Then
				m_Amnt_NR = value
				NotifyPropertyChanged("Amnt_NR")
			End If
		End Set
	End Property
	
	Public Property Accounting_Batch_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Accounting_Batch_ID.HasValue Then Return Nothing
			Return CType(m_Accounting_Batch_ID.Value, System.Nullable(Of Decimal))
		End Get
		Set
			If value.HasValue And m_Accounting_Batch_ID.HasValue = False Then
				m_Accounting_Batch_ID = value
				NotifyPropertyChanged("Accounting_Batch_ID")
			ElseIf m_Accounting_Batch_ID.HasValue And value.HasValue = False Then
				m_Accounting_Batch_ID = value
				NotifyPropertyChanged("Accounting_Batch_ID")
			ElseIf value.HasValue AndAlso m_Accounting_Batch_ID.HasValue AndAlso Not value.Equals(m_Accounting_Batch_ID) Then
				m_Accounting_Batch_ID = value
				NotifyPropertyChanged("Accounting_Batch_ID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Text column property; the other text columns repeat this pattern. The setter treats Nothing
	''' and "" as the same empty state. It notifies when going from empty to text, from text to
	''' empty, or from one text to a different text.
	''' </summary>
	Public Property Imported_YN() As String
		Get
			Return m_Imported_YN
		End Get
		Set
			' Example: field Nothing, assign "": no branch matches, so the field stays Nothing.
			' Field "", assign Nothing: no branch matches, so the field stays "". Field "x",
			' assign "": the second branch stores "" and notifies.
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Imported_YN) ) Then
				m_Imported_YN = value
				NotifyPropertyChanged("Imported_YN")
			ElseIf ( Not String.IsNullOrEmpty(m_Imported_YN) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Imported_YN = value
				NotifyPropertyChanged("Imported_YN")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Imported_YN) AndAlso Not value.Equals(m_Imported_YN) Then
				m_Imported_YN = value
				NotifyPropertyChanged("Imported_YN")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same empty-aware rule as Imported_YN. The getter returns whatever is stored, so an empty
	''' value can read as either Nothing or "", depending on how the field was first set.
	''' </summary>
	Public Property Debit_Account_TX() As String
		Get
			Return m_Debit_Account_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Debit_Account_TX) ) Then
				m_Debit_Account_TX = value
				NotifyPropertyChanged("Debit_Account_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Debit_Account_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Debit_Account_TX = value
				NotifyPropertyChanged("Debit_Account_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Account_TX) AndAlso Not value.Equals(m_Debit_Account_TX) Then
				m_Debit_Account_TX = value
				NotifyPropertyChanged("Debit_Account_TX")
			End If
		End Set
	End Property
	
	Public Property Debit_Name_TX() As String
		Get
			Return m_Debit_Name_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Debit_Name_TX) ) Then
				m_Debit_Name_TX = value
				NotifyPropertyChanged("Debit_Name_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Debit_Name_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Debit_Name_TX = value
				NotifyPropertyChanged("Debit_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Name_TX) AndAlso Not value.Equals(m_Debit_Name_TX) Then
				m_Debit_Name_TX = value
				NotifyPropertyChanged("Debit_Name_TX")
			End If
		End Set
	End Property
	
	Public Property Debit_Item_TX() As String
		Get
			Return m_Debit_Item_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Debit_Item_TX) ) Then
				m_Debit_Item_TX = value
				NotifyPropertyChanged("Debit_Item_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Debit_Item_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Debit_Item_TX = value
				NotifyPropertyChanged("Debit_Item_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Item_TX) AndAlso Not value.Equals(m_Debit_Item_TX) Then
				m_Debit_Item_TX = value
				NotifyPropertyChanged("Debit_Item_TX")
			End If
		End Set
	End Property
	
	Public Property Debit_Item_Name_TX() As String
		Get
			Return m_Debit_Item_Name_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Debit_Item_Name_TX) ) Then
				m_Debit_Item_Name_TX = value
				NotifyPropertyChanged("Debit_Item_Name_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Debit_Item_Name_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Debit_Item_Name_TX = value
				NotifyPropertyChanged("Debit_Item_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Item_Name_TX) AndAlso Not value.Equals(m_Debit_Item_Name_TX) Then
				m_Debit_Item_Name_TX = value
				NotifyPropertyChanged("Debit_Item_Name_TX")
			End If
		End Set
	End Property
	
	Public Property Debit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Debit_Accounting_Dept_ID.HasValue Then Return Nothing
			Return CType(m_Debit_Accounting_Dept_ID.Value, System.Nullable(Of Decimal))
		End Get
		Set
			If value.HasValue And m_Debit_Accounting_Dept_ID.HasValue = False Then
				m_Debit_Accounting_Dept_ID = value
				NotifyPropertyChanged("Debit_Accounting_Dept_ID")
			ElseIf m_Debit_Accounting_Dept_ID.HasValue And value.HasValue = False Then
				m_Debit_Accounting_Dept_ID = value
				NotifyPropertyChanged("Debit_Accounting_Dept_ID")
			ElseIf value.HasValue AndAlso m_Debit_Accounting_Dept_ID.HasValue AndAlso Not value.Equals(m_Debit_Accounting_Dept_ID) Then
				m_Debit_Accounting_Dept_ID = value
				NotifyPropertyChanged("Debit_Accounting_Dept_ID")
			End If
		End Set
	End Property
	
	Public Property Debit_Dept_TX() As String
		Get
			Return m_Debit_Dept_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Debit_Dept_TX) ) Then
				m_Debit_Dept_TX = value
				NotifyPropertyChanged("Debit_Dept_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Debit_Dept_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Debit_Dept_TX = value
				NotifyPropertyChanged("Debit_Dept_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Dept_TX) AndAlso Not value.Equals(m_Debit_Dept_TX) Then
				m_Debit_Dept_TX = value
				NotifyPropertyChanged("Debit_Dept_TX")
			End If
		End Set
	End Property
	
	Public Property Vendor_Invoice_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Vendor_Invoice_ID.HasValue Then Return Nothing
			Return CType(m_Vendor_Invoice_ID.Value, System.Nullable(Of Decimal))
		End Get
		Set
			If value.HasValue And m_Vendor_Invoice_ID.HasValue = False Then
				m_Vendor_Invoice_ID = value
				NotifyPropertyChanged("Vendor_Invoice_ID")
			ElseIf m_Vendor_Invoice_ID.HasValue And value.HasValue = False Then
				m_Vendor_Invoice_ID = value
				NotifyPropertyChanged("Vendor_Invoice_ID")
			ElseIf value.HasValue AndAlso m_Vendor_Invoice_ID.HasValue AndAlso Not value.Equals(m_Vendor_Invoice_ID) Then
				m_Vendor_Invoice_ID = value
				NotifyPropertyChanged("Vendor_Invoice_ID")
			End If
		End Set
	End Property
	
	Public Property Ref_Terms_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Ref_Terms_ID.HasValue Then Return Nothing
			Return CType(m_Ref_Terms_ID.Value, System.Nullable(Of Decimal))
		End Get
		Set
			If value.HasValue And m_Ref_Terms_ID.HasValue = False Then
				m_Ref_Terms_ID = value
				NotifyPropertyChanged("Ref_Terms_ID")
			ElseIf m_Ref_Terms_ID.HasValue And value.HasValue = False Then
				m_Ref_Terms_ID = value
				NotifyPropertyChanged("Ref_Terms_ID")
			ElseIf value.HasValue AndAlso m_Ref_Terms_ID.HasValue AndAlso Not value.Equals(m_Ref_Terms_ID) Then
				m_Ref_Terms_ID = value
				NotifyPropertyChanged("Ref_Terms_ID")
			End If
		End Set
	End Property
	
	Public Property Remit_To_Name_TX() As String
		Get
			Return m_Remit_To_Name_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Remit_To_Name_TX) ) Then
				m_Remit_To_Name_TX = value
				NotifyPropertyChanged("Remit_To_Name_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Remit_To_Name_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Remit_To_Name_TX = value
				NotifyPropertyChanged("Remit_To_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Remit_To_Name_TX) AndAlso Not value.Equals(m_Remit_To_Name_TX) Then
				m_Remit_To_Name_TX = value
				NotifyPropertyChanged("Remit_To_Name_TX")
			End If
		End Set
	End Property
	
	Public Property Remit_To_Address_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Remit_To_Address_ID.HasValue Then Return Nothing
			Return CType(m_Remit_To_Address_ID.Value, System.Nullable(Of Decimal))
		End Get
		Set
			If value.HasValue And m_Remit_To_Address_ID.HasValue = False Then
				m_Remit_To_Address_ID = value
				NotifyPropertyChanged("Remit_To_Address_ID")
			ElseIf m_Remit_To_Address_ID.HasValue And value.HasValue = False Then
				m_Remit_To_Address_ID = value
				NotifyPropertyChanged("Remit_To_Address_ID")
			ElseIf value.HasValue AndAlso m_Remit_To_Address_ID.HasValue AndAlso Not value.Equals(m_Remit_To_Address_ID) Then
				m_Remit_To_Address_ID = value
				NotifyPropertyChanged("Remit_To_Address_ID")
			End If
		End Set
	End Property
	
	Public Property Comments_TX() As String
		Get
			Return m_Comments_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Comments_TX) ) Then
				m_Comments_TX = value
				NotifyPropertyChanged("Comments_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Comments_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Comments_TX = value
				NotifyPropertyChanged("Comments_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Comments_TX) AndAlso Not value.Equals(m_Comments_TX) Then
				m_Comments_TX = value
				NotifyPropertyChanged("Comments_TX")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Date columns follow the nullable rule. Date equality compares ticks only, so two values at
	''' the same instant that differ only in Kind count as equal, and the stored one is kept.
	''' </summary>
	Public Property Due_DT() As System.Nullable(Of Date)
		Get
			If Not m_Due_DT.HasValue Then Return Nothing
			Return CType(m_Due_DT.Value, System.Nullable(Of Date))
		End Get
		Set
			If value.HasValue And m_Due_DT.HasValue = False Then
				m_Due_DT = value
				NotifyPropertyChanged("Due_DT")
			ElseIf m_Due_DT.HasValue And value.HasValue = False Then
				m_Due_DT = value
				NotifyPropertyChanged("Due_DT")
			ElseIf value.HasValue AndAlso m_Due_DT.HasValue AndAlso Not value.Equals(m_Due_DT) Then
				m_Due_DT = value
				NotifyPropertyChanged("Due_DT")
			End If
		End Set
	End Property
	
	Public Property Vendor_PO_TX() As String
		Get
			Return m_Vendor_PO_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Vendor_PO_TX) ) Then
				m_Vendor_PO_TX = value
				NotifyPropertyChanged("Vendor_PO_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Vendor_PO_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Vendor_PO_TX = value
				NotifyPropertyChanged("Vendor_PO_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_PO_TX) AndAlso Not value.Equals(m_Vendor_PO_TX) Then
				m_Vendor_PO_TX = value
				NotifyPropertyChanged("Vendor_PO_TX")
			End If
		End Set
	End Property
	
	Public Property Invoice_DT() As System.Nullable(Of Date)
		Get
			If Not m_Invoice_DT.HasValue Then Return Nothing
			Return CType(m_Invoice_DT.Value, System.Nullable(Of Date))
		End Get
		Set
			If value.HasValue And m_Invoice_DT.HasValue = False Then
				m_Invoice_DT = value
				NotifyPropertyChanged("Invoice_DT")
			ElseIf m_Invoice_DT.HasValue And value.HasValue = False Then
				m_Invoice_DT = value
				NotifyPropertyChanged("Invoice_DT")
			ElseIf value.HasValue AndAlso m_Invoice_DT.HasValue AndAlso Not value.Equals(m_Invoice_DT) Then
				m_Invoice_DT = value
				NotifyPropertyChanged("Invoice_DT")
			End If
		End Set
	End Property
	
	Public Property Vendor_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Vendor_ID.HasValue Then Return Nothing
			Return CType(m_Vendor_ID.Value, System.Nullable(Of Decimal))
		End Get
		Set
			If value.HasValue And m_Vendor_ID.HasValue = False Then
				m_Vendor_ID = value
				NotifyPropertyChanged("Vendor_ID")
			ElseIf m_Vendor_ID.HasValue And value.HasValue = False Then
				m_Vendor_ID = value
				NotifyPropertyChanged("Vendor_ID")
			ElseIf value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not value.Equals(m_Vendor_ID) Then
				m_Vendor_ID = value
				NotifyPropertyChanged("Vendor_ID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Held as text rather than a number, so the string rule applies: an empty link and a missing
	''' link are not told apart by the setter.
	''' </summary>
	Public Property Accounting_Link_ID() As String
		Get
			Return m_Accounting_Link_ID
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Accounting_Link_ID) ) Then
				m_Accounting_Link_ID = value
				NotifyPropertyChanged("Accounting_Link_ID")
			ElseIf ( Not String.IsNullOrEmpty(m_Accounting_Link_ID) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Accounting_Link_ID = value
				NotifyPropertyChanged("Accounting_Link_ID")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) AndAlso Not value.Equals(m_Accounting_Link_ID) Then
				m_Accounting_Link_ID = value
				NotifyPropertyChanged("Accounting_Link_ID")
			End If
		End Set
	End Property
	
	Public Property Address_TX() As String
		Get
			Return m_Address_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Address_TX) ) Then
				m_Address_TX = value
				NotifyPropertyChanged("Address_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Address_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Address_TX = value
				NotifyPropertyChanged("Address_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) AndAlso Not value.Equals(m_Address_TX) Then
				m_Address_TX = value
				NotifyPropertyChanged("Address_TX")
			End If
		End Set
	End Property
	
	Public Property City_TX() As String
		Get
			Return m_City_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_City_TX) ) Then
				m_City_TX = value
				NotifyPropertyChanged("City_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_City_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_City_TX = value
				NotifyPropertyChanged("City_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_City_TX) AndAlso Not value.Equals(m_City_TX) Then
				m_City_TX = value
				NotifyPropertyChanged("City_TX")
			End If
		End Set
	End Property
	
	Public Property State_TX() As String
		Get
			Return m_State_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_State_TX) ) Then
				m_State_TX = value
				NotifyPropertyChanged("State_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_State_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_State_TX = value
				NotifyPropertyChanged("State_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_State_TX) AndAlso Not value.Equals(m_State_TX) Then
				m_State_TX = value
				NotifyPropertyChanged("State_TX")
			End If
		End Set
	End Property
	
	Public Property Zip_TX() As String
		Get
			Return m_Zip_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Zip_TX) ) Then
				m_Zip_TX = value
				NotifyPropertyChanged("Zip_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Zip_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Zip_TX = value
				NotifyPropertyChanged("Zip_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) AndAlso Not value.Equals(m_Zip_TX) Then
				m_Zip_TX = value
				NotifyPropertyChanged("Zip_TX")
			End If
		End Set
	End Property
	
	Public Property Country_TX() As String
		Get
			Return m_Country_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Country_TX) ) Then
				m_Country_TX = value
				NotifyPropertyChanged("Country_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Country_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Country_TX = value
				NotifyPropertyChanged("Country_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) AndAlso Not value.Equals(m_Country_TX) Then
				m_Country_TX = value
				NotifyPropertyChanged("Country_TX")
			End If
		End Set
	End Property
	
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Name_TX) ) Then
				m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Name_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
				m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property
	
	Public Property Terms_Accounting_Link_ID() As String
		Get
			Return m_Terms_Accounting_Link_ID
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) ) Then
				m_Terms_Accounting_Link_ID = value
				NotifyPropertyChanged("Terms_Accounting_Link_ID")
			ElseIf ( Not String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Terms_Accounting_Link_ID = value
				NotifyPropertyChanged("Terms_Accounting_Link_ID")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) AndAlso Not value.Equals(m_Terms_Accounting_Link_ID) Then
				m_Terms_Accounting_Link_ID = value
				NotifyPropertyChanged("Terms_Accounting_Link_ID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The third branch uses ordinal, case-sensitive String.Equals, so changing only the letter
	''' case of this value counts as a change and notifies.
	''' </summary>
	Public Property Vendor_Invoice_No_TX() As String
		Get
			Return m_Vendor_Invoice_No_TX
		End Get
		Set
			If ( Not String.IsNullOrEmpty(value) ) And ( String.IsNullOrEmpty(m_Vendor_Invoice_No_TX) ) Then
				m_Vendor_Invoice_No_TX = value
				NotifyPropertyChanged("Vendor_Invoice_No_TX")
			ElseIf ( Not String.IsNullOrEmpty(m_Vendor_Invoice_No_TX) ) And ( String.IsNullOrEmpty(value) ) Then
				m_Vendor_Invoice_No_TX = value
				NotifyPropertyChanged("Vendor_Invoice_No_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Invoice_No_TX) AndAlso Not value.Equals(m_Vendor_Invoice_No_TX) Then
				m_Vendor_Invoice_No_TX = value
				NotifyPropertyChanged("Vendor_Invoice_No_TX")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Read-only view of the value captured by the latest AcceptChanges. BeginEdit and CancelEdit
	''' do not affect it, because they use the separate Old fields.
	''' </summary>
	Public ReadOnly Property OriginalDebit_Accounting_Account_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgDebit_Accounting_Account_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalDebit_Accounting_Item_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgDebit_Accounting_Item_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
		Get
			Return m_OrgAmnt_NR
		End Get
	End Property
	
	Public ReadOnly Property OriginalAccounting_Batch_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgAccounting_Batch_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalImported_YN() As String
		Get
			Return m_OrgImported_YN
		End Get
	End Property
	
	Public ReadOnly Property OriginalDebit_Account_TX() As String
		Get
			Return m_OrgDebit_Account_TX
		End Get
	End Property
	
	Public ReadOnly Property OriginalDebit_Name_TX() As String
		Get
			Return m_OrgDebit_Name_TX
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
	
	Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgDebit_Accounting_Dept_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalDebit_Dept_TX() As String
		Get
			Return m_OrgDebit_Dept_TX
		End Get
	End Property
	
	Public ReadOnly Property OriginalVendor_Invoice_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgVendor_Invoice_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalRef_Terms_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgRef_Terms_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalRemit_To_Name_TX() As String
		Get
			Return m_OrgRemit_To_Name_TX
		End Get
	End Property
	
	Public ReadOnly Property OriginalRemit_To_Address_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgRemit_To_Address_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalComments_TX() As String
		Get
			Return m_OrgComments_TX
		End Get
	End Property
	
	Public ReadOnly Property OriginalDue_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgDue_DT
		End Get
	End Property
	
	Public ReadOnly Property OriginalVendor_PO_TX() As String
		Get
			Return m_OrgVendor_PO_TX
		End Get
	End Property
	
	Public ReadOnly Property OriginalInvoice_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgInvoice_DT
		End Get
	End Property
	
	Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgVendor_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalAccounting_Link_ID() As String
		Get
			Return m_OrgAccounting_Link_ID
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
	
	Public ReadOnly Property OriginalTerms_Accounting_Link_ID() As String
		Get
			Return m_OrgTerms_Accounting_Link_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalVendor_Invoice_No_TX() As String
		Get
			Return m_OrgVendor_Invoice_No_TX
		End Get
	End Property
	
	''' <summary>
	''' This object reports no primary key: PkId returns Nothing for every instance, so any code
	''' that reads PkId gets Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
	Get
		Return Nothing
	End Get
	End Property
	
	''' <summary>
	''' Loads from a DTO and accepts the result, so the Original* properties equal the loaded values
	''' afterwards.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_AccountingVendorInvoice)
		LoadDataFromDto(dto, True )
	End Sub
	
	
	''' <summary>
	''' Copies a DTO's values into this object. dto must not be Nothing, because its members are
	''' read without a check. With Accept False the Org snapshot keeps its earlier values, so the
	''' loaded values show up as differences from the Original* properties.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_AccountingVendorInvoice, Accept as Boolean )
		
		' StartDataLoad and EndDataLoad bracket the assignments below. Each assignment still goes
		' through its property setter, so the change rules apply during the load.
		StartDataLoad()
		
		m_Dto = dto
		
		DtoGUID = dto.DtoGUID
		' The deletion mark is taken from the DTO, so a DTO flagged as deleted produces an object
		' flagged the same way.
		IsDeleted = dto.IsDeleted
		Debit_Accounting_Account_ID = dto.Debit_Accounting_Account_ID
		Debit_Accounting_Item_ID = dto.Debit_Accounting_Item_ID
		Amnt_NR = dto.Amnt_NR
		Accounting_Batch_ID = dto.Accounting_Batch_ID
		' Because loading goes through the setters, a DTO value of "" over a field holding Nothing
		' (or the reverse) leaves the field as it was. A DTO value equal to the current one raises
		' no notification.
		Imported_YN = dto.Imported_YN
		Debit_Account_TX = dto.Debit_Account_TX
		Debit_Name_TX = dto.Debit_Name_TX
		Debit_Item_TX = dto.Debit_Item_TX
		Debit_Item_Name_TX = dto.Debit_Item_Name_TX
		Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
		Debit_Dept_TX = dto.Debit_Dept_TX
		Vendor_Invoice_ID = dto.Vendor_Invoice_ID
		Ref_Terms_ID = dto.Ref_Terms_ID
		Remit_To_Name_TX = dto.Remit_To_Name_TX
		Remit_To_Address_ID = dto.Remit_To_Address_ID
		Comments_TX = dto.Comments_TX
		Due_DT = dto.Due_DT
		Vendor_PO_TX = dto.Vendor_PO_TX
		Invoice_DT = dto.Invoice_DT
		Vendor_ID = dto.Vendor_ID
		Accounting_Link_ID = dto.Accounting_Link_ID
		Address_TX = dto.Address_TX
		City_TX = dto.City_TX
		State_TX = dto.State_TX
		Zip_TX = dto.Zip_TX
		Country_TX = dto.Country_TX
		Name_TX = dto.Name_TX
		Terms_Accounting_Link_ID = dto.Terms_Accounting_Link_ID
		Vendor_Invoice_No_TX = dto.Vendor_Invoice_No_TX
		' Closes the load bracket before acceptance and before the child DTOs are loaded.
		EndDataLoad()
		
		' Acceptance runs after EndDataLoad, so the Org snapshot is taken from the fully loaded
		' values.
		If Accept Then
			AcceptChanges()
		End If
		
		' Runs whether or not Accept is True, after the scalar values and any acceptance are
		' complete.
		LoadDataInChildDtos()
		
	End Sub
	
	''' <summary>
	''' Builds a new DTO from the current property values on every call and keeps it in m_Dto. DTOs
	''' returned by earlier calls are not updated afterwards.
	''' </summary>
	Public Function GetDto() As dtoV_AccountingVendorInvoice
		
		m_Dto = New dtoV_AccountingVendorInvoice()
		
		
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' IsInserted takes precedence over HasChanges. An inserted object's DTO gets only
		' IsInserted, a modified existing object's DTO gets only HasChanges, and an unchanged
		' object sets neither flag, leaving both as the new DTO starts.
		If IsInserted Then
			m_Dto.IsInserted = True
		Elseif HasChanges Then
			m_Dto.HasChanges = True
		End If
		' Values are read through the getters, which return the stored values as they are. An
		' empty text column therefore goes out as Nothing or "", exactly as it is held.
		m_Dto.Debit_Accounting_Account_ID = Debit_Accounting_Account_ID
		m_Dto.Debit_Accounting_Item_ID = Debit_Accounting_Item_ID
		m_Dto.Amnt_NR = Amnt_NR
		m_Dto.Accounting_Batch_ID = Accounting_Batch_ID
		m_Dto.Imported_YN = Imported_YN
		m_Dto.Debit_Account_TX = Debit_Account_TX
		m_Dto.Debit_Name_TX = Debit_Name_TX
		m_Dto.Debit_Item_TX = Debit_Item_TX
		m_Dto.Debit_Item_Name_TX = Debit_Item_Name_TX
		m_Dto.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID
		m_Dto.Debit_Dept_TX = Debit_Dept_TX
		m_Dto.Vendor_Invoice_ID = Vendor_Invoice_ID
		m_Dto.Ref_Terms_ID = Ref_Terms_ID
		m_Dto.Remit_To_Name_TX = Remit_To_Name_TX
		m_Dto.Remit_To_Address_ID = Remit_To_Address_ID
		m_Dto.Comments_TX = Comments_TX
		m_Dto.Due_DT = Due_DT
		m_Dto.Vendor_PO_TX = Vendor_PO_TX
		m_Dto.Invoice_DT = Invoice_DT
		m_Dto.Vendor_ID = Vendor_ID
		m_Dto.Accounting_Link_ID = Accounting_Link_ID
		m_Dto.Address_TX = Address_TX
		m_Dto.City_TX = City_TX
		m_Dto.State_TX = State_TX
		m_Dto.Zip_TX = Zip_TX
		m_Dto.Country_TX = Country_TX
		m_Dto.Name_TX = Name_TX
		m_Dto.Terms_Accounting_Link_ID = Terms_Accounting_Link_ID
		m_Dto.Vendor_Invoice_No_TX = Vendor_Invoice_No_TX
		
		' Child DTOs are gathered after the scalar columns are copied and before the DTO is
		' returned.
		GetChildDtos()
		
		Return m_Dto
	End Function
	
	''' <summary>
	''' Makes a detached copy of the live column values. DtoGUID, IsDeleted, ParentList, the Old
	''' snapshot and the Org snapshot are not copied.
	''' </summary>
	Public Function GetClone() As V_AccountingVendorInvoice
		
		' The copy starts from the parameterless constructor, so LoadNew runs first. Each value is
		' then assigned through its setter, so the change rules compare it against whatever the
		' new object already holds, and a notification is raised for each column that differs.
		Dim newObj As V_AccountingVendorInvoice = New V_AccountingVendorInvoice() With { _
			.Debit_Accounting_Account_ID = Debit_Accounting_Account_ID, _
			.Debit_Accounting_Item_ID = Debit_Accounting_Item_ID, _
			.Amnt_NR = Amnt_NR, _
			.Accounting_Batch_ID = Accounting_Batch_ID, _
			.Imported_YN = Imported_YN, _
			.Debit_Account_TX = Debit_Account_TX, _
			.Debit_Name_TX = Debit_Name_TX, _
			.Debit_Item_TX = Debit_Item_TX, _
			.Debit_Item_Name_TX = Debit_Item_Name_TX, _
			.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID, _
			.Debit_Dept_TX = Debit_Dept_TX, _
			.Vendor_Invoice_ID = Vendor_Invoice_ID, _
			.Ref_Terms_ID = Ref_Terms_ID, _
			.Remit_To_Name_TX = Remit_To_Name_TX, _
			.Remit_To_Address_ID = Remit_To_Address_ID, _
			.Comments_TX = Comments_TX, _
			.Due_DT = Due_DT, _
			.Vendor_PO_TX = Vendor_PO_TX, _
			.Invoice_DT = Invoice_DT, _
			.Vendor_ID = Vendor_ID, _
			.Accounting_Link_ID = Accounting_Link_ID, _
			.Address_TX = Address_TX, _
			.City_TX = City_TX, _
			.State_TX = State_TX, _
			.Zip_TX = Zip_TX, _
			.Country_TX = Country_TX, _
			.Name_TX = Name_TX, _
			.Terms_Accounting_Link_ID = Terms_Accounting_Link_ID, _
			.Vendor_Invoice_No_TX = Vendor_Invoice_No_TX _
			}
		
		
		Return newObj
		
	End Function
	
	
End Class
